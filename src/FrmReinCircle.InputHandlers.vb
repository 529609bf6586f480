' Event handlers for the reinforcing-ring and silo cone input form, a partial class of
' FrmReinCircle. Radio buttons and combo boxes switch which group boxes, labels, text boxes and
' pictures are visible. Selections look up values by name in data tables through ReadData and
' store them in shared fields such as ALsteel, SigRCA and Ejinrn. Button9_Click checks the entered
' cone segment heights against the height the diameters and half-angle require, and can rewrite
' the segment list in RichHbot. The pipe combo boxes fill TxtDoTop and TxtDoBot, which
' Button9_Click reads, so a pipe should be chosen before the check is run.
Imports Microsoft.Office.Interop
Imports System.Math

Partial Public Class FrmReinCircle
    Inherits System.Windows.Forms.Form

#Region "窗体操作"

    ''' <summary>
    ''' Each handler acts only when its button becomes checked, so the handler firing for the radio
    ''' button being unchecked changes nothing.
    ''' </summary>
    Private Sub RabNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RabNew.CheckedChanged
        If (RabNew.Checked) Then
            GpBoxNB.Visible = True
            GroupBoxOld.Visible = False
            GroupBoxNew.Visible = False
        End If
    End Sub

    Private Sub RaBOld_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBOld.CheckedChanged
        If (RaBOld.Checked) Then
            GpBoxNB.Visible = False
            GroupBoxOld.Visible = True
            GroupBoxNew.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the material choice to RaBFe/RaBAl and RaBFeBot/RaBAlBot. RaBFe is later passed to
    ''' ChangeName, CalSigA and CalE, so this choice decides which material data those calls use.
    ''' </summary>
    Private Sub RaBMatSelFe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBMatSelFe.Click
        If (RaBMatSelFe.Checked) Then
            RaBFe.Checked = True
            RaBAl.Checked = False
            RaBFeBot.Checked = True
            RaBAlBot.Checked = False
        End If

    End Sub

    Private Sub RaBMatSelAl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBMatSelAl.Click
        If (RaBMatSelAl.Checked) Then
            RaBFe.Checked = False
            RaBAl.Checked = True
            RaBFeBot.Checked = False
            RaBAlBot.Checked = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub

    ''' <summary>
    ''' Any way this form closes, including through Button7, brings the main form back.
    ''' </summary>
    Private Sub FrmReinCircle_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ModuleForm.FrmMain1.Show()
    End Sub

#End Region

#Region "刚性环"

    Private Sub CobLsteel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobLsteel.SelectedIndexChanged
        ' Looks up the cross-section area in the angle-steel table, using the selected size as the
        ' key.
        ALsteel = ReadData("截面积", "规格", CobLsteel.Text, "角钢")
    End Sub

    ''' <summary>
    ''' The cone and arc roof layouts both show the beam-count, section-modulus and angle-size
    ''' inputs. The flat-plate layout hides all of these except TxtWbeam and its label, and shows
    ''' the plate-name group instead.
    ''' </summary>
    Private Sub RaBCone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBCone.CheckedChanged
        If (RaBCone.Checked) Then
            GpBoxCone.Visible = True
            GpBoxArc.Visible = False
            GpBoxPLname.Visible = False
            Label75.Visible = True
            Label74.Visible = True
            TxtWbeam.Visible = True
            TxtNbeam.Visible = True
            Label135.Visible = True
            CobLsteel.Visible = True

            PictureBox1.Image = Image.FromFile(Application.StartupPath + "/Pictures/加强环锥顶.bmp") '显示图片
        End If
    End Sub

    Private Sub RaBArc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBArc.CheckedChanged
        If (RaBArc.Checked) Then
            GpBoxCone.Visible = False
            GpBoxPLname.Visible = False
            GpBoxArc.Visible = True

            Label75.Visible = True
            Label74.Visible = True
            TxtWbeam.Visible = True
            TxtNbeam.Visible = True
            Label135.Visible = True
            CobLsteel.Visible = True


            PictureBox1.Image = Image.FromFile(Application.StartupPath + "/Pictures/加强环拱顶.bmp") '显示图片

        End If
    End Sub

    Private Sub RaBPlate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBPlate.CheckedChanged
        If (RaBPlate.Checked) Then
            GpBoxCone.Visible = False
            GpBoxPLname.Visible = True
            GpBoxArc.Visible = False

            Label75.Visible = True
            Label74.Visible = False
            TxtWbeam.Visible = True
            TxtNbeam.Visible = False
            Label135.Visible = False
            CobLsteel.Visible = False


            PictureBox1.Image = Image.FromFile(Application.StartupPath + "/Pictures/加强环平顶.bmp") '显示图片

        End If
    End Sub

    Private Sub BtnPLname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPLname.Click
        Dim NewFrm As FrmPlateName = New FrmPlateName
        NewFrm.Show()
    End Sub

    Private Sub BtnConeName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConeName.Click
        Dim NewFrm As FrmConeName = New FrmConeName
        NewFrm.Show()
    End Sub

    Private Sub CobMatReinCircle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatReinCircle.SelectedIndexChanged
        ' Temperature and thickness are both required, because ChangeName takes the thickness and
        ' CalSigA and CalE take the temperature. A blank field stops the handler and leaves the
        ' previous results in place.
        If (TxtTemp.Text = "") Then : MsgBox("请输入设计温度！", , "料仓计算") : Exit Sub : End If
        Temp = InputTxt(TxtTemp, "设计温度")

        If (TxtTrn.Text = "") Then : MsgBox("请输入刚性环厚度！", , "料仓计算") : Exit Sub : End If
        Trn = InputTxt(TxtTrn, "刚性环厚度")

        ' The material ID is resolved before the blank-name check below, so it is also refreshed
        ' when the combo box is cleared.
        MatNameRCID = ChangeName(CobMatReinCircle.Text, Trn, RaBFe)

        ' Clearing the material clears both result boxes, so no stale stress or modulus values
        ' remain on screen.
        If (CobMatReinCircle.Text = "") Then
            TxtSigRCA.Text = ""
            TxtEJinrn.Text = ""
            Exit Sub
        End If
        ' The allowable stress and the elastic modulus both come from the same material ID and
        ' temperature, and each is shown in its own read-only box.
        SigRCA = CalSigA(MatNameRCID, Temp, RaBFe)
        TxtSigRCA.Text = SigRCA.ToString
        Ejinrn = CalE(MatNameRCID, Temp, RaBFe)
        TxtEJinrn.Text = Ejinrn.ToString
    End Sub

    Private Sub ChBdianban_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBdianban.CheckedChanged
        ' Pad-plate thickness and length inputs appear only while the pad-plate option is ticked.
        If (ChBdianban.Checked) Then
            Label17.Visible = True
            Label13.Visible = True
            TxtDelt1nrn.Visible = True
            TxtLsnrn.Visible = True
        Else
            Label17.Visible = False
            Label13.Visible = False
            TxtDelt1nrn.Visible = False
            TxtLsnrn.Visible = False
        End If
    End Sub

    '主菜单
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Closing this form also raises the Closing handler, which shows the main form again.
        ModuleForm.FrmMain1.Show()
        Me.Close()
    End Sub

    '钢材类型
    Private Sub CobSteelStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobSteelStyle.SelectedIndexChanged
        ' TxtWbeam is cleared on every style change, so a section modulus from the previous style
        ' does not carry over.
        TxtWbeam.Text = ""
        ' For flat, channel and I-beam sections the modulus is not typed in. TxtWbeam is made
        ' read-only, and CobSteelID is filled with the names for that style. Picking a name then
        ' fills TxtWbeam through CobSteelID_SelectedIndexChanged.
        If ((CobSteelStyle.Text = "扁钢") Or (CobSteelStyle.Text = "槽钢") Or (CobSteelStyle.Text = "工字钢")) Then

            PictureBox7.Visible = False : PictureBox8.Visible = False
            Label149.Visible = False
            Label145.Visible = False
            Label146.Visible = False
            Label147.Visible = False
            Label148.Visible = False
            TxtLweldL1.Visible = False
            TxtLweldL2.Visible = False
            TxtLweldt1.Visible = False
            TxtLweldt2.Visible = False

            Label75.Visible = True : Label74.Visible = True : TxtNbeam.Visible = True : TxtWbeam.Visible = True : TxtWbeam.ReadOnly = True
            Label140.Visible = True : CobSteelID.Visible = True
            SteelIDList = ReadSteelID(CobSteelStyle.Text, "名称")
            FillCobSteelID(CobSteelID)
        ElseIf ((CobSteelStyle.Text = "焊接角钢")) Then

            PictureBox7.Visible = True : PictureBox8.Visible = True
            Label149.Visible = True
            Label145.Visible = True
            Label146.Visible = True
            Label147.Visible = True
            Label148.Visible = True
            TxtLweldL1.Visible = True
            TxtLweldL2.Visible = True
            TxtLweldt1.Visible = True
            TxtLweldt2.Visible = True

            ' A welded angle shows its leg-length and thickness inputs and hides the section-name
            ' list. TxtWbeam stays read-only here.
            Label75.Visible = True : Label74.Visible = True : TxtNbeam.Visible = True : TxtWbeam.Visible = True : TxtWbeam.ReadOnly = True : Label140.Visible = False : CobSteelID.Visible = False
        ElseIf ((CobSteelStyle.Text = "输入截面模数")) Then

            PictureBox7.Visible = False : PictureBox8.Visible = False
            Label149.Visible = False
            Label145.Visible = False
            Label146.Visible = False
            Label147.Visible = False
            Label148.Visible = False
            TxtLweldL1.Visible = False
            TxtLweldL2.Visible = False
            TxtLweldt1.Visible = False
            TxtLweldt2.Visible = False

            ' Only this choice makes TxtWbeam editable, so the user can enter the section modulus
            ' directly.
            Label75.Visible = True : Label74.Visible = True : TxtNbeam.Visible = True : TxtWbeam.Visible = True : TxtWbeam.ReadOnly = False
            Label140.Visible = False : CobSteelID.Visible = False
        ElseIf (CobSteelStyle.Text = "自支承顶") Then

            PictureBox7.Visible = False : PictureBox8.Visible = False
            Label149.Visible = False
            Label145.Visible = False
            Label146.Visible = False
            Label147.Visible = False
            Label148.Visible = False
            TxtLweldL1.Visible = False
            TxtLweldL2.Visible = False
            TxtLweldt1.Visible = False
            TxtLweldt2.Visible = False

            ' A self-supporting roof hides the beam count and section modulus entirely. Any other
            ' style text leaves visibility unchanged apart from the cleared TxtWbeam.
            Label75.Visible = False : Label74.Visible = False : TxtNbeam.Visible = False : TxtWbeam.Visible = False
            Label140.Visible = False : CobSteelID.Visible = False
        End If


    End Sub

    '焊接角钢
    Private Sub ChBjiaogang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBjiaogang.CheckedChanged
        ' The welded-angle fields and the standard angle-size picker CobLsteel replace each other,
        ' so only one way of giving the angle is shown at a time.
        If (ChBjiaogang.Checked) Then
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

    Private Sub CobSteelID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobSteelID.SelectedIndexChanged
        ' CobSteelStyle.Text names the table to read, so the modulus lookup depends on the current
        ' style choice.
        Dim Wbeam As Double = ReadData("截面系数", "名称", CobSteelID.Text, CobSteelStyle.Text)
        TxtWbeam.Text = Wbeam.ToString
    End Sub

#End Region

#Region "按钮"



#Region "锥体"

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        '赋值
        Di = InputTxt(TxtDi, "筒体内径")
        NBot = InputTxt(TxtNbot, "锥体分段数")
        DoTop = InputTxt(TxtDoTop, "仓顶中心接管")
        DoBot = InputTxt(TxtDoBot, "锥体中心接管")
        ' HBot holds the segment heights read from RichHbot, one per line starting at index 1.
        ' Slot 0 is overwritten below with their sum.
        HBot = DataArray(RichHbot)
        BotTheta2 = InputTxt(TxtBotTheta, "锥体半锥角")
        BotTheta = BotTheta2 * 2

        '计算每段高度
        HBot(0) = 0
        ' Index 0 of HBot and HLBot collects the totals of the vertical and slant lengths of
        ' segments 1 to NBot.
        HLBot(0) = 0
        For J As Integer = 1 To NBot
            HBot(0) += HBot(J)
            ' Slant length of one segment is its vertical height over the cosine of the
            ' half-angle; ModuleFunction.Cos takes degrees.
            HLBot(J) = HBot(J) / Cos(BotTheta2)
            HLBot(0) += HLBot(J)
        Next

        '计算该段所在高度
        For J As Integer = 1 To NBot
            ' hwBot(J) is the running height through segment J. For example, segments 500, 500 and
            ' 400 give 500, 1000 and 1400.
            hwBot(J) = 0
            For I As Integer = 1 To J
                hwBot(J) += HBot(I)
            Next
        Next

        '总高度，斜高
        Dim HBotAll As Double = Round((Di - DoBot) / 2 / Tan(BotTheta / 2), 1)
        ' HBotAll, computed just above, is the height the cone needs to narrow from radius Di/2 to
        ' DoBot/2. BotTheta/2 equals the entered half-angle, and the result is rounded to one
        ' decimal. For example, Di 3000, DoBot 200 and a tangent of 1 give 1400.
        Dim frm As FrmCheckBot = New FrmCheckBot
        Dim HLBotAll As Double = HBotAll / Cos(BotTheta2)
        frm.TxtHbotall.Text = HBotAll.ToString
        frm.TxtHLbotall.Text = HLBotAll.ToString("f1")
        frm.Show()

        Dim HBotNew(10) As Double
        ' The sum may exceed HBotAll by up to 1.5 or fall short by up to 1 without prompting. The
        ' two checks cannot both fire.
        If (HBot(0) > (HBotAll + 1.5)) Then
            Dim Msg As Integer
            Msg = MsgBox("总高度超限！是否自动修正？", vbYesNo, "料仓计算")
            If (Msg <> vbYes) Then Exit Sub

            Dim HBotTemp As Double = 0
            Dim HBotN As Integer
            ' This adds up segments until the running total first exceeds HBotAll, then keeps the
            ' segments before that point. The loop always breaks, because the full sum already
            ' exceeds HBotAll.
            For J As Integer = 1 To NBot
                HBotTemp += HBot(J)
                If (HBotTemp > HBotAll) Then
                    HBotTemp -= HBot(J)
                    HBotN = J - 1
                    Exit For
                End If
            Next
            For I As Integer = 1 To HBotN
                HBotNew(I) = HBot(I)
            Next

            ' The remainder becomes one final segment. For example, segments 500, 500 and 600
            ' against 1400 become 500, 500 and 400, and the segment count becomes 3.
            HBotNew(HBotN + 1) = HBotAll - HBotTemp
            Dim HBotText As String = ""
            For I As Integer = 1 To (HBotN + 1)
                HBotText += HBotNew(I).ToString("f0") & vbLf
            Next
            ' Only the text boxes are rewritten. HBot and the other arrays keep the old values
            ' until the button is pressed again.
            TxtNbot.Text = (HBotN + 1).ToString
            Me.RichHbot.Text = HBotText
        End If

        If (HBot(0) < (HBotAll - 1)) Then
            Dim Msg As Integer
            Msg = MsgBox("总高度不匹配！是否自动修正？", vbYesNo, "料仓计算")
            If (Msg <> vbYes) Then Exit Sub

            For I As Integer = 1 To (NBot - 1)
                HBotNew(I) = HBot(I)
            Next
            ' If the total is too short, the last segment absorbs the shortfall. For example, 500,
            ' 500 and 300 against 1400 makes the last segment 1400 − 1300 + 300 = 400. The segment
            ' count stays the same.
            HBotNew(NBot) = HBotAll - HBot(0) + HBot(NBot)
            Dim HBotText As String = ""
            For I As Integer = 1 To NBot
                HBotText += HBotNew(I).ToString("f0") & vbLf
            Next
            Me.RichHbot.Text = HBotText
        End If

    End Sub

#End Region

#Region "接管"

    Private Sub CobTopTube_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobTopTube.SelectedIndexChanged
        ' Both pipe combo boxes read the outside diameter from the pipe table, using the chosen
        ' size as the key. They write it into the text box that Button9_Click reads.
        Dim Do1 As Double = ReadData("接管外径", "接管规格", CobTopTube.Text, "接管")
        TxtDoTop.Text = Do1.ToString
    End Sub

    Private Sub CobBotTube_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobBotTube.SelectedIndexChanged
        Dim Do1 As Double = ReadData("接管外径", "接管规格", CobBotTube.Text, "接管")
        TxtDoBot.Text = Do1.ToString
    End Sub

#End Region

#End Region
End Class
