' Event handlers switch which group boxes, labels, inputs and pictures are visible for the chosen
' options, and fill text boxes with values looked up through ReadData. The steel-ID and nozzle
' combos write into TxtWbeam, TxtDoTop and TxtDoBot, so those boxes hold catalogue values unless
' the user types over them. Button9 reads the cone geometry into shared arrays of segment heights,
' slant lengths and cumulative heights. It then compares the segment sum with the height the
' diameters and angle require, and offers to rewrite the segment list. Closing the form by any
' route shows FrmMain1 again.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class FrmEarSupport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckedChanged also fires on the button being cleared, so only the newly checked button
    ''' changes visibility.
    ''' </summary>
    Private Sub RabNew_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RabNew.CheckedChanged
        If RabNew.Checked = True Then
            GpBoxNB.Visible = True
            GroupBoxOld.Visible = False
            GroupBoxNew.Visible = False
        End If
    End Sub

    Private Sub RaBOld_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RaBOld.CheckedChanged
        If RaBOld.Checked = True Then
            GpBoxNB.Visible = False
            GroupBoxOld.Visible = True
            GroupBoxNew.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the two material radio pairs, RaBFe/RaBAl and RaBFeBot/RaBAlBot, matching the main
    ''' material choice.
    ''' </summary>
    Private Sub RaBMatSelFe_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RaBMatSelFe.Click
        If RaBMatSelFe.Checked = True Then
            RaBFe.Checked = True
            RaBAl.Checked = False
            RaBFeBot.Checked = True
            RaBAlBot.Checked = False
        End If
    End Sub

    Private Sub RaBMatSelAl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RaBMatSelAl.Click
        If RaBMatSelAl.Checked = True Then
            RaBFe.Checked = False
            RaBAl.Checked = True
            RaBFeBot.Checked = False
            RaBAlBot.Checked = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' Runs on every close, including Button7's, so the main form is always shown again.
    ''' </summary>
    Private Sub FrmEarSupport_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        FrmMain1.Show()
    End Sub

    Private Sub CobLsteel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CobLsteel.SelectedIndexChanged
        ' Stores the looked-up value in the shared ALsteel field, keyed by the combo's text.
        ALsteel = ReadData("截面积", "规格", CobLsteel.Text, "角钢")
    End Sub
    ''' <summary>
    ''' Cone and arc share the same beam controls and differ only in the group box and picture
    ''' shown. Image.FromFile throws if the picture file is missing under the startup folder.
    ''' </summary>
    Private Sub RaBCone_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RaBCone.CheckedChanged
        If RaBCone.Checked = True Then
            GpBoxCone.Visible = True
            GpBoxArc.Visible = False
            GpBoxPLname.Visible = False
            Label75.Visible = True
            Label74.Visible = True
            TxtWbeam.Visible = True
            TxtNbeam.Visible = True
            Label135.Visible = True
            CobLsteel.Visible = True
            PictureBox1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Pictures/耳座锥顶.bmp")
        End If
    End Sub

    Private Sub RaBArc_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RaBArc.CheckedChanged
        If RaBArc.Checked = True Then
            GpBoxCone.Visible = False
            GpBoxPLname.Visible = False
            GpBoxArc.Visible = True
            Label75.Visible = True
            Label74.Visible = True
            TxtWbeam.Visible = True
            TxtNbeam.Visible = True
            Label135.Visible = True
            CobLsteel.Visible = True
            PictureBox1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Pictures/耳座拱顶.bmp")
        End If
    End Sub

    ''' <summary>
    ''' The plate option keeps TxtWbeam but hides TxtNbeam, its label and the CobLsteel selector.
    ''' </summary>
    Private Sub RaBPlate_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RaBPlate.CheckedChanged
        If RaBPlate.Checked = True Then
            GpBoxCone.Visible = False
            GpBoxPLname.Visible = True
            GpBoxArc.Visible = False
            Label75.Visible = True
            Label74.Visible = False
            TxtWbeam.Visible = True
            TxtNbeam.Visible = False
            Label135.Visible = False
            CobLsteel.Visible = False
            PictureBox1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Pictures/耳座平顶.bmp")
        End If
    End Sub

    ''' <summary>
    ''' Each click opens a new, non-modal instance.
    ''' </summary>
    Private Sub BtnPLname_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnPLname.Click
        Dim iFrmPlateName As New FrmPlateName()

        Call iFrmPlateName.Show()
    End Sub

    Private Sub BtnConeName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnConeName.Click
        Dim iFrmConeName As New FrmConeName()


        Call iFrmConeName.Show()

    End Sub

    Private Sub Button7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button7.Click
        FrmMain1.Show()
        Me.Close()
    End Sub


    Private Sub CobSteelStyle_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CobSteelStyle.SelectedIndexChanged
        ' Cleared first so a value from the previously selected style is not left in the box.
        TxtWbeam.Text = ""
        ' The listed styles come from a catalogue: their IDs are loaded into CobSteelID, and
        ' TxtWbeam is read-only because CobSteelID_SelectedIndexChanged fills it.
        If CobSteelStyle.Text = "扁钢" Or CobSteelStyle.Text = "槽钢" Or CobSteelStyle.Text = "工字钢" Then
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            Label149.Visible = False
            Label145.Visible = False
            Label146.Visible = False
            Label147.Visible = False
            Label148.Visible = False
            TxtLweldL1.Visible = False
            TxtLweldL2.Visible = False
            TxtLweldt1.Visible = False
            TxtLweldt2.Visible = False
            Label75.Visible = True
            Label74.Visible = True
            TxtNbeam.Visible = True
            TxtWbeam.Visible = True
            TxtWbeam.ReadOnly = True
            Label140.Visible = True
            CobSteelID.Visible = True
            SteelIDList = ReadSteelID(CobSteelStyle.Text, "名称")
            FillCobSteelID(CobSteelID)
        ElseIf CobSteelStyle.Text = "焊接角钢" Then
            PictureBox7.Visible = True
            PictureBox8.Visible = True
            Label149.Visible = True
            Label145.Visible = True
            Label146.Visible = True
            Label147.Visible = True
            Label148.Visible = True
            TxtLweldL1.Visible = True
            TxtLweldL2.Visible = True
            TxtLweldt1.Visible = True
            TxtLweldt2.Visible = True
            Label75.Visible = True
            Label74.Visible = True
            TxtNbeam.Visible = True
            TxtWbeam.Visible = True
            TxtWbeam.ReadOnly = True
            Label140.Visible = False
            CobSteelID.Visible = False
        ElseIf CobSteelStyle.Text = "输入截面模数" Then
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            Label149.Visible = False
            Label145.Visible = False
            Label146.Visible = False
            Label147.Visible = False
            Label148.Visible = False
            TxtLweldL1.Visible = False
            TxtLweldL2.Visible = False
            TxtLweldt1.Visible = False
            TxtLweldt2.Visible = False
            Label75.Visible = True
            Label74.Visible = True
            TxtNbeam.Visible = True
            TxtWbeam.Visible = True
            TxtWbeam.ReadOnly = False
            Label140.Visible = False
            CobSteelID.Visible = False
        ElseIf CobSteelStyle.Text = "自支承顶" Then
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            Label149.Visible = False
            Label145.Visible = False
            Label146.Visible = False
            Label147.Visible = False
            Label148.Visible = False
            TxtLweldL1.Visible = False
            TxtLweldL2.Visible = False
            TxtLweldt1.Visible = False
            TxtLweldt2.Visible = False
            Label75.Visible = False
            Label74.Visible = False
            TxtNbeam.Visible = False
            TxtWbeam.Visible = False
            Label140.Visible = False
            CobSteelID.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Switches between typed dimensions and the CobLsteel catalogue selector. The cone and arc
    ''' handlers also set CobLsteel visible without checking this box, so whichever handler ran last
    ''' decides.
    ''' </summary>
    Private Sub ChBjiaogang_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChBjiaogang.CheckedChanged
        If ChBjiaogang.Checked = True Then
            Label141.Visible = True
            Label142.Visible = True
            Label143.Visible = True
            Label144.Visible = True
            TxtJiaoL1.Visible = True
            TxtJiaot1.Visible = True
            TxtJiaoL2.Visible = True
            TxtJiaot2.Visible = True
            PictureBox6.Visible = True
            Label135.Visible = False
            CobLsteel.Visible = False
        Else
            Label141.Visible = False
            Label142.Visible = False
            Label143.Visible = False
            Label144.Visible = False
            TxtJiaoL1.Visible = False
            TxtJiaot1.Visible = False
            TxtJiaoL2.Visible = False
            TxtJiaot2.Visible = False
            PictureBox6.Visible = False
            Label135.Visible = True
            CobLsteel.Visible = True
        End If
    End Sub

    Private Sub CobSteelID_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CobSteelID.SelectedIndexChanged
        Dim temp As Double
        ' The selected style text is passed as the table argument of ReadData, so the style names
        ' must match that source.
        temp = ReadData("截面系数", "名称", CobSteelID.Text, CobSteelStyle.Text)
        TxtWbeam.Text = temp.ToString
    End Sub

    Private Sub Button9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button9.Click

        Di = InputTxt(TxtDi, "筒体内径")
        NBot = InputTxt(TxtNbot, "锥体分段数")
        DoTop = InputTxt(TxtDoTop, "仓顶中心接管")
        DoBot = InputTxt(TxtDoBot, "锥体中心接管")
        ' HBot gets its segment heights from the rich text box, one per line, from index 1; index
        ' 0 is overwritten below with the total.
        HBot = DataArray(RichHbot)
        ' Cos and Tan are ModuleFunction's and take degrees. BotTheta is the full cone angle.
        BotTheta2 = InputTxt(TxtBotTheta, "锥体半锥角")
        BotTheta = BotTheta2 * 2
        '======计算锥体分段长度等======
        HBot(0) = 0
        HLBot(0) = 0
        For i As Integer = 1 To NBot
            HBot(0) = HBot(0) + HBot(i)
            HLBot(i) = HBot(i) / Cos(BotTheta2)
            HLBot(0) = HLBot(0) + HLBot(i)
        Next

        ' hwBot(i) is the cumulative height from the top through segment i, e.g. segments 600, 600
        ' and 600 give 600, 1200 and 1800.
        For i As Integer = 1 To NBot
            hwBot(i) = 0
            For j As Integer = 1 To i
                hwBot(i) = hwBot(i) + HBot(j)
            Next
        Next
        Dim Hbotall As Double
        ' Height needed to shrink the radius from Di/2 to DoBot/2 at the half angle: with Di 3000
        ' and DoBot 200 the radius change is 1400, so a half angle whose tangent is 1 gives
        ' 1400.0.
        Hbotall = Round(((Di - DoBot) / 2) / Tan(BotTheta / 2), 1)

        Dim FrmCheckBot As New FrmCheckBot()

        '===========校核锥体高度============

        Dim HLBotall As Double
        HLBotall = Hbotall / Cos(BotTheta2)
        FrmCheckBot.TxtHbotall.Text = Hbotall.ToString
        FrmCheckBot.TxtHLbotall.Text = HLBotall.ToString("f1")
        ' The check form shows the required vertical and slant heights before any correction is
        ' offered.
        Call FrmCheckBot.Show()
        ' Holds indices 0 to 10; the corrections fill it from index 1.
        Dim hMeasureBot(10) As Double
        ' No correction is offered while the sum stays between 1 below and 1.5 above the required
        ' height. Choosing No ends the handler.
        If HBot(0) > Hbotall + 1.5 Then
            Dim iresponse As Integer
            iresponse = MsgBox("总高度超限！是否自动修正？", MsgBoxStyle.YesNo, "料仓计算")
            If iresponse <> MsgBoxResult.Yes Then Exit Sub
            Dim temp As Double
            Dim tempint As Integer
            temp = 0
            ' Finds the first segment whose running total passes the required height. With 600,
            ' 600, 600 and 1400, the total passes at segment 3, so temp is 1200 and tempint is 2.
            For i As Integer = 1 To NBot
                temp = temp + HBot(i)
                If temp > Hbotall Then
                    temp = temp - HBot(i)
                    tempint = i - 1
                    Exit For
                End If
            Next
            For i As Integer = 1 To tempint
                hMeasureBot(i) = HBot(i)
            Next
            ' The last kept segment takes the remainder: 1400 - 1200 gives segments 600, 600, 200,
            ' and TxtNbot becomes 3.
            hMeasureBot(tempint + 1) = Hbotall - temp
            Dim str As String
            str = ""
            For i As Integer = 1 To tempint + 1
                ' f0 rounds each height to a whole number; entries are separated by line feeds to
                ' match the one-per-line input.
                str = str & hMeasureBot(i).ToString("f0") & Chr(10)
            Next
            TxtNbot.Text = (tempint + 1).ToString
            RichHbot.Text = str
        End If

        ' An undershoot keeps the segment count and lengthens only the last segment: with 600, 600
        ' and 1400 required, the last becomes 1400 - 1200 + 600 = 800.
        If HBot(0) < (Hbotall - 1) Then
            Dim iresponse As Integer
            iresponse = MsgBox("总高度不匹配！是否自动修正？", MsgBoxStyle.YesNo, "料仓计算")
            If iresponse <> MsgBoxResult.Yes Then Exit Sub

            For i As Integer = 1 To NBot - 1
                hMeasureBot(i) = HBot(i)
            Next
            hMeasureBot(NBot) = Hbotall - HBot(0) + HBot(NBot)
            Dim str As String
            str = ""
            For i As Integer = 1 To NBot
                str = str & hMeasureBot(i).ToString("f0") & Chr(10)
            Next
            ' Corrections are written only to the text boxes; HBot, HLBot and hwBot keep the
            ' values computed from the original input.
            RichHbot.Text = str
        End If
    End Sub

    ''' <summary>
    ''' Fills TxtDoTop, which Button9 reads as DoTop; CobBotTube does the same for TxtDoBot and
    ''' DoBot.
    ''' </summary>
    Private Sub CobTopTube_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CobTopTube.SelectedIndexChanged
        Dim temp As Double
        temp = ReadData("接管外径", "接管规格", CobTopTube.Text, "接管")
        TxtDoTop.Text = temp.ToString
    End Sub

    Private Sub CobBotTube_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CobBotTube.SelectedIndexChanged
        Dim temp As Double
        temp = ReadData("接管外径", "接管规格", CobBotTube.Text, "接管")
        TxtDoBot.Text = temp.ToString
    End Sub
End Class
