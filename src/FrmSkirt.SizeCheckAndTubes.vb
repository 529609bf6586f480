' Event handlers on the form read cone and skirt geometry from text boxes into shared fields,
' derive totals, and offer corrections when the entered values disagree with the geometry. The
' cone button sums the segment heights, works out the height the cone diameters and angle allow,
' shows it in a separate form, and can rewrite the segment list when the total is too large or too
' small. Changing the base diameter recomputes the base ring width once every input it needs is
' filled. The tube combo boxes fill the diameter text boxes through a lookup.
Option Strict Off
Option Explicit On

Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form

#Region "裙座"

#Region "裙座信息输入"

#Region "锥体"

    '''**************************************************************************
    ''输入锥体直径、分段数、接管
    ''**************************************************************************
    Private Sub Button9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button9.Click
        Dim i As Integer
        Dim j As Integer
        Di = InputTxt(TxtDi, "筒体内径")
        NBot = InputTxt(TxtNbot, "锥体分段数")
        DoTop = InputTxt(TxtDoTop, "仓顶中心接管")
        DoBot = InputTxt(TxtDoBot, "锥体中心接管")
        HBot = DataArray(RichHbot)
        BotTheta2 = InputTxt(TxtBotTheta, "锥体半锥角")
        ' BotTheta holds the full cone angle; later the code halves it again, so Cos and Tan
        ' always receive the half angle.
        BotTheta = BotTheta2 * 2
        ' Index 0 of HBot and HLBot holds the totals, and segments run from 1 to NBot.
        HBot(0) = 0
        HLBot(0) = 0
        For i = 1 To NBot
            HBot(0) = HBot(0) + HBot(i)
            HLBot(i) = HBot(i) / Cos(BotTheta2)
            HLBot(0) = HLBot(0) + HLBot(i)
        Next i
        ' hwBot(i) is the running height of segments 1 through i.
        For i = 1 To NBot
            hwBot(i) = 0
            For j = 1 To i
                hwBot(i) = hwBot(i) + HBot(j)  'i段总高 
            Next j
        Next i
        Dim Hb As Double, Lb As Double
        ' The allowed height is the radial drop divided by the tangent of the half angle, rounded
        ' to 0.1; for example, Di 3000, DoBot 200 and a tangent of 1 give 1400.
        Hb = Math.Round(((Di - DoBot) / 2) / Tan(BotTheta / 2), 1)
        Dim f As FrmCheckBot
        f = New FrmCheckBot
        Lb = Hb / Cos(BotTheta2)
        f.TxtHbotall.Text = Hb.ToString
        f.TxtHLbotall.Text = Lb.ToString("f1")
        f.Show()

        Dim HBots(10), hs As Double, st As String
        ' Whole segments are kept while their sum stays within Hb, and one remainder segment is
        ' then added; for example, 600, 600, 600 with Hb 1400 become 600, 600, 200.
        If HBot(0) > Hb + 1.5 Then
            Dim ans As Integer, iNBot As Integer

            ans = MsgBox("总高度超限！是否自动修正？", MsgBoxStyle.YesNo, "料仓计算")
            If ans <> vbYes Then
                Exit Sub
            End If

            hs = 0
            For i = 1 To NBot
                hs = hs + HBot(i)
                If hs > Hb Then
                    hs -= HBot(i)
                    iNBot = i - 1
                    Exit For
                End If
            Next
            For i = 1 To iNBot
                HBots(i) = HBot(i)
            Next
            HBots(iNBot + 1) = Hb - hs

            st = ""
            For i = 1 To iNBot + 1
                st = st & HBots(i).ToString("f0") & vbLf
            Next i
            ' Only the text boxes change here; the fields keep their old values until the button
            ' is clicked again.
            TxtNbot.Text = CStr(iNBot + 1)
            RichHbot.Text = st
        End If

        '总高度小于实际Hb - 1， 自动修正
        If HBot(0) < Hb - 1 Then
            Dim ans As Integer

            ans = MsgBox("总高度不匹配！是否自动修正？", MsgBoxStyle.YesNo, "料仓计算")
            If ans <> vbYes Then
                Exit Sub
            End If

            ' The shortfall is added to the last segment; for example, 500, 500 with Hb 1400
            ' become 500, 900.
            For i = 1 To NBot - 1
                HBots(i) = HBot(i)
            Next
            HBots(NBot) = Hb - HBot(0) + HBot(NBot)
            st = ""
            For i = 1 To NBot
                st = st & HBots(i).ToString("f0") & vbLf
            Next i
            RichHbot.Text = st
        End If
    End Sub
#End Region

#Region "筒体"
    '''**************************************************************************
    ''输入底部直径
    ''**************************************************************************
    Private Sub TxtDoBase_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDoBase.TextChanged
        Dim SkirtLb0 As Double, i As Integer

        Dobase = InputTxt(TxtDoBase, "基础环外径")
        ' Dobase is already stored before this early exit on empty inputs.
        If TxtDi.Text = "" Or TxtAngleSkirt.Text = "" Or TxtNSkirt.Text = "" _
             Or RichSkirt.Text = "" Or RichDeltnSkirt.Text = "" Then Exit Sub

        SkirtL = DataArray(RichSkirt)
        Nskirt = InputTxt(TxtNSkirt, "裙座分段数")
        AngleSkirt = InputTxt(TxtAngleSkirt, "裙座半顶角")

        Di = InputTxt(TxtDi, "筒体内径")

        SkirtL(0) = 0
        For i = 1 To Nskirt
            SkirtL(0) = SkirtL(0) + SkirtL(i)
        Next i

        DeltnSkirt = DataArray(RichDeltnSkirt)
        ' This is the bottom skirt diameter rounded to the nearest 10; for example, Di 3000,
        ' tangent 0.1 and length 5000 give 4000.
        SkirtLb0 = Di + 2 * Tan(AngleSkirt) * SkirtL(0)
        SkirtLb0 = Math.Round(SkirtLb0 / 10, 0) * 10
        ' With Dobase 4400 and a first thickness of 10, the width is 2200 minus 2010, which is
        ' 190.
        TxtbBase.Text = (Dobase / 2 - (SkirtLb0 + 2 * DeltnSkirt(1)) / 2).ToString
    End Sub

    Private Sub Button10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button10.Click
        ' The button passes fixed arguments together with the selected material and shows the
        ' result.
        MsgBox(CDbl(CalCrMat(0.00038279, 204875.0#, 20, CobMainMat1.Text)).ToString)
    End Sub

#End Region

#Region "接管选择"
    Private Sub CobTopTube_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CobTopTube.SelectedIndexChanged
        '选择顶部接管外径
        Dim di0 As Double = ReadData("接管外径", "接管规格", CobTopTube.Text, "接管")
        TxtDoTop.Text = di0.ToString
    End Sub

    Private Sub CobBotTube_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CobBotTube.SelectedIndexChanged
        '选择锥体中心接管外径
        Dim DiBot0 As Double = ReadData("接管外径", "接管规格", CobBotTube.Text, "接管")
        TxtDoBot.Text = DiBot0.ToString
    End Sub

#End Region

#End Region

#End Region

End Class
