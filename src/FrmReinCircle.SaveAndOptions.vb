' Saves this form's inputs to a .lcR file and keeps related inputs consistent while the user edits
' them. The save handler writes each field on its own line after passing it through StrLock, in a
' fixed order that is the file's only structure. The checkbox handlers switch each load item
' between a single total box and a per-item rich text box. The tab handler keeps the user on the
' first tab until a standard is picked. The material radio buttons reload MaterialList from
' FindMatName, then clear and refill ten material combos, and the first-combo handlers copy their
' text down to the rest when the same-material box is ticked.
Partial Public Class FrmReinCircle
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "


#End Region


    ''' <summary>
    ''' Lets the user pick a target path, starting in the application folder with a default name and
    ''' the .lcR filter, and returns without writing anything if the dialog is cancelled.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Save
        Dim sfile As String
        Dim i As Integer
        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.FileName = "料仓"
        SaveFileDialog1.Filter = "料仓原始参数 " & "文件 (*.lcR)|*.lcR"
        SaveFileDialog1.FilterIndex = 0

        If SaveFileDialog1.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        Else
            sfile = SaveFileDialog1.FileName
        End If

        ' File.CreateText replaces any existing file of that name. An error while opening the
        ' file is reported here and nothing is written.
        Dim sw As IO.StreamWriter = Nothing
        Try
            sw = IO.File.CreateText(sfile)
        Catch Exp As Exception
            MsgBox(Exp.ToString)
            Exit Sub
        End Try

        ' The file has no keys or separators beyond line breaks, so each value's meaning comes
        ' only from its position. Anything reading the file back must follow exactly this order,
        ' and inserting or removing a line shifts every later field. A failure part-way through
        ' shows the error and keeps the lines already written.
        Try

            sw.WriteLine(StrLock(TxtProject.Text))
            sw.WriteLine(StrLock(TxtDesigner.Text))
            sw.WriteLine(StrLock(TxtEquipNum.Text))

            ' Checked states go through the same StrLock call as the text fields, so these lines
            ' hold StrLock's result for True or False rather than text typed by the user.
            sw.WriteLine(StrLock(RabNew.Checked))
            sw.WriteLine(StrLock(RaBOld.Checked))
            sw.WriteLine(StrLock(RaBMatSelFe.Checked))
            sw.WriteLine(StrLock(RaBMatSelAl.Checked))

            sw.WriteLine(StrLock(TxtDi.Text))
            sw.WriteLine(StrLock(TxtP0.Text))
            sw.WriteLine(StrLock(TxtPout.Text))
            sw.WriteLine(StrLock(TxtTemp.Text))
            sw.WriteLine(StrLock(TxtWeldFi.Text))
            sw.WriteLine(StrLock(TxtH00.Text))
            sw.WriteLine(StrLock(TxtHmat.Text))

            sw.WriteLine(StrLock(TxtMme.Text))
            sw.WriteLine(StrLock(TxtLeme.Text))
            sw.WriteLine(StrLock(TxtLiveTop.Text))
            sw.WriteLine(StrLock(TxtEquipTop.Text))
            sw.WriteLine(StrLock(TxtWindP.Text))
            sw.WriteLine(StrLock(CobWindABC.Text))
            sw.WriteLine(StrLock(TxtPsnow.Text))


            sw.WriteLine(StrLock(CobSeisDu.Text))
            sw.WriteLine(StrLock(CobJinYuan.Text))
            sw.WriteLine(StrLock(CobChangDi.Text))

            sw.WriteLine(StrLock(CobSeisDuOld.Text))
            sw.WriteLine(StrLock(CobJinYuanOld.Text))
            sw.WriteLine(StrLock(CobChangDiOld.Text))

            sw.WriteLine(StrLock(CobSeisDuNB.Text))
            sw.WriteLine(StrLock(TxtZitaNB.Text))
            sw.WriteLine(StrLock(CobINB.Text))

            sw.WriteLine(StrLock(ChBMH.Checked))
            sw.WriteLine(StrLock(TxtMHtotal.Text))
            sw.WriteLine(StrLock(ChBPlat.Checked))
            sw.WriteLine(StrLock(TxtPlattotal.Text))
            sw.WriteLine(StrLock(ChBHeat.Checked))
            sw.WriteLine(StrLock(TxtHeattotal.Text))
            sw.WriteLine(StrLock(ChBInM.Checked))
            sw.WriteLine(StrLock(TxtInMtotal.Text))

            sw.WriteLine(StrLock(TxtNmain.Text))
            sw.WriteLine(StrLock(RichMain.Text))
            sw.WriteLine(StrLock(RichDeltnMain.Text))

            sw.WriteLine(StrLock(RichMainMH.Text))
            sw.WriteLine(StrLock(RichMainPlat.Text))
            sw.WriteLine(StrLock(RichMainHeat.Text))
            sw.WriteLine(StrLock(RichMainInM.Text))

            sw.WriteLine(StrLock(CobMatMain.Text))
            sw.WriteLine(StrLock(TxtCmain.Text))

            sw.WriteLine(StrLock(ChBMatSame.Checked))
            sw.WriteLine(StrLock(RaBFe.Checked))
            sw.WriteLine(StrLock(RaBAl.Checked))
            ' Writes the ten main-section material combos by their index in PanelMat.Controls, 0
            ' to 9. The panel must hold at least ten child controls, and reordering its children
            ' changes which value lands on which line.
            For i = 1 To 10
                sw.WriteLine(StrLock(PanelMat.Controls(i - 1).Text))
            Next
            sw.WriteLine(StrLock(TxtBotTheta.Text))
            sw.WriteLine(StrLock(TxtCBot.Text))
            sw.WriteLine(StrLock(CobMatBot.Text))

            sw.WriteLine(StrLock(ChBMatSameB.Checked))
            sw.WriteLine(StrLock(RaBFeBot.Checked))
            sw.WriteLine(StrLock(RaBAlBot.Checked))
            ' Same positional rule for the ten bottom-section combos in PanelMatBot.
            For i = 1 To 10
                sw.WriteLine(StrLock(PanelMatBot.Controls(i - 1).Text))
            Next

            sw.WriteLine(StrLock(TxtNbot.Text))
            sw.WriteLine(StrLock(RichHbot.Text))
            sw.WriteLine(StrLock(RichDeltnBot.Text))

            sw.WriteLine(StrLock(CobTopTube.Text))
            sw.WriteLine(StrLock(TxtDoTop.Text))
            sw.WriteLine(StrLock(CobBotTube.Text))
            sw.WriteLine(StrLock(TxtDoBot.Text))

            sw.WriteLine(StrLock(RaBCone.Checked))
            sw.WriteLine(StrLock(RaBArc.Checked))
            sw.WriteLine(StrLock(RaBPlate.Checked))
            sw.WriteLine(StrLock(TxtTopTheta.Text))
            sw.WriteLine(StrLock(CobConeName.Text))
            sw.WriteLine(StrLock(TxtRn.Text))
            sw.WriteLine(StrLock(CobPLname.Text))
            sw.WriteLine(StrLock(Txtdeltntop.Text))
            sw.WriteLine(StrLock(TxtCtop.Text))
            sw.WriteLine(StrLock(TxtNbeam.Text))
            sw.WriteLine(StrLock(TxtWbeam.Text))
            sw.WriteLine(StrLock(CobMattop.Text))
            sw.WriteLine(StrLock(CobSteelStyle.Text))
            sw.WriteLine(StrLock(CobSteelID.Text))
            sw.WriteLine(StrLock(CobLsteel.Text))
            sw.WriteLine(StrLock(ChBjiaogang.Checked))
            sw.WriteLine(StrLock(TxtJiaoL1.Text))
            sw.WriteLine(StrLock(TxtJiaot1.Text))
            sw.WriteLine(StrLock(TxtJiaoL2.Text))
            sw.WriteLine(StrLock(TxtJiaot2.Text))
            sw.WriteLine(StrLock(ChBdianban.Checked))
            sw.WriteLine(StrLock(TxtDelt1nrn.Text))

            sw.WriteLine(StrLock(TxtLsnrn.Text))
            sw.WriteLine(StrLock(TxtBrn.Text))
            sw.WriteLine(StrLock(TxtTrn.Text))
            sw.WriteLine(StrLock(Txthrn.Text))
            sw.WriteLine(StrLock(TxtDeltjinrn.Text))
            sw.WriteLine(StrLock(TxtDbrn.Text))
            sw.WriteLine(StrLock(TxtNear.Text))
            sw.WriteLine(StrLock(TxtHsrn.Text))
            sw.WriteLine(StrLock(CobMatReinCircle.Text))
            sw.WriteLine(StrLock(CobMat.Text))
            sw.WriteLine(StrLock(TxtRouDui.Text))
            sw.WriteLine(StrLock(TxtRouReal.Text))
            sw.WriteLine(StrLock(TxtAngleAn.Text))
            sw.WriteLine(StrLock(TxtAngleIn.Text))
            sw.WriteLine(StrLock(TxtAngleWall.Text))
        Catch Exp As Exception
            MsgBox(Exp.ToString)
        End Try


        Console.WriteLine("The end of the stream has been reached.")
        ' Closing the writer flushes anything still buffered, including lines written before an
        ' error in the block above.
        sw.Close()
    End Sub


    ''' <summary>
    ''' Ticking the box moves input from the single total field to the per-item rich text box, and
    ''' unticking does the reverse, so only one of the two is editable at a time. The next three
    ''' checkbox handlers follow the same pattern for their own pair.
    ''' </summary>
    Private Sub ChBMH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBMH.CheckedChanged
        If ChBMH.Checked = True Then
            TxtMHtotal.Enabled = False
            RichMainMH.Enabled = True
        Else
            TxtMHtotal.Enabled = True
            RichMainMH.Enabled = False
        End If
    End Sub

    Private Sub ChBPlat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBPlat.CheckedChanged
        If ChBPlat.Checked = True Then
            TxtPlattotal.Enabled = False
            RichMainPlat.Enabled = True
        Else
            TxtPlattotal.Enabled = True
            RichMainPlat.Enabled = False
        End If
    End Sub

    Private Sub ChBHeat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBHeat.CheckedChanged
        If ChBHeat.Checked = True Then
            TxtHeattotal.Enabled = False
            RichMainHeat.Enabled = True
        Else
            TxtHeattotal.Enabled = True
            RichMainHeat.Enabled = False
        End If
    End Sub

    Private Sub ChBInM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBInM.CheckedChanged
        If ChBInM.Checked = True Then
            TxtInMtotal.Enabled = False
            RichMainInM.Enabled = True
        Else
            TxtInMtotal.Enabled = True
            RichMainInM.Enabled = False
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Leaving the first tab is refused until one of the two standard radio buttons is checked.
        ' In that case the message is shown and the selection is forced back to index 0, which
        ' raises this event again but then matches neither branch because the index is 0. Once a
        ' standard is chosen, pages 1 to 4 are enabled, so the control needs at least five pages.
        If TabControl1.SelectedIndex <> 0 And RabNew.Checked = False And RaBOld.Checked = False Then
            MsgBox("请选择标准！")
            TabControl1.SelectedIndex = 0
        ElseIf TabControl1.SelectedIndex <> 0 And (RabNew.Checked = True Or RaBOld.Checked = True) Then
            TabControl1.TabPages(1).Enabled = True
            TabControl1.TabPages(2).Enabled = True
            TabControl1.TabPages(3).Enabled = True
            TabControl1.TabPages(4).Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Only the button that becomes checked acts, since CheckedChanged also fires on the one being
    ''' unchecked. MaterialList is reassigned from FindMatName before any FillCob call. Then the ten
    ''' main combos are emptied and refilled, the top and circle material combos are refilled, and
    ''' the property boxes tied to the previous material are cleared.
    ''' </summary>
    Private Sub RaBFe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBFe.CheckedChanged
        If RaBFe.Checked = True Then
            Dim i As Integer
            MaterialList = FindMatName("钢板", "材料类别")
            For i = 1 To 10
                PanelMat.Controls(i - 1).Text = ""
            Next
            For i = 1 To 10
                FillCob(PanelMat.Controls(i - 1))
            Next
            FillCob(CobMattop)
            TxtEtop.Text = ""
            TxtSigtopA.Text = ""
            TxtRoutop.Text = ""
            FillCob(CobMatReinCircle)
            TxtSigRCA.Text = ""
            TxtEJinrn.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Follows the same sequence as the steel button, but with the "铝板" category, and also clears
    ''' CobMattop's text before refilling it.
    ''' </summary>
    Private Sub RaBAl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBAl.CheckedChanged
        If RaBAl.Checked = True Then
            Dim i As Integer
            MaterialList = FindMatName("铝板", "材料类别")
            For i = 1 To 10
                PanelMat.Controls(i - 1).Text = ""
            Next
            CobMattop.Text = ""
            For i = 1 To 10
                FillCob(PanelMat.Controls(i - 1))
            Next
            FillCob(CobMattop)
            TxtEtop.Text = ""
            TxtSigtopA.Text = ""
            TxtRoutop.Text = ""
            FillCob(CobMatReinCircle)
            TxtSigRCA.Text = ""
            TxtEJinrn.Text = ""
        End If
    End Sub

    Private Sub CobMainMat1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMainMat1.TextChanged
        ' With the same-material box ticked, a change to the first main combo is copied to panel
        ' controls 1 to 9. For example, picking a grade there sets all nine others to that text,
        ' while control 0 is left alone. With the box unticked, each combo keeps its own value.
        If ChBMatSame.Checked = True Then
            Dim i As Integer
            For i = 2 To 10
                PanelMat.Controls(i - 1).Text = CobMainMat1.Text
            Next
        End If
    End Sub

    ''' <summary>
    ''' Works like the main-section steel handler but touches only the ten bottom combos; the top
    ''' and circle combos and their property boxes are left as they are.
    ''' </summary>
    Private Sub RaBFeBot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBFeBot.CheckedChanged
        If RaBFeBot.Checked = True Then
            Dim i As Integer
            MaterialList = FindMatName("钢板", "材料类别")
            For i = 1 To 10
                PanelMatBot.Controls(i - 1).Text = ""
            Next
            For i = 1 To 10
                FillCob(PanelMatBot.Controls(i - 1))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Aluminium counterpart of the bottom handler above, loading the "铝板" category before clearing
    ''' and refilling the ten bottom combos.
    ''' </summary>
    Private Sub RaBAlBot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBAlBot.CheckedChanged
        If RaBAlBot.Checked = True Then
            Dim i As Integer
            MaterialList = FindMatName("铝板", "材料类别")
            For i = 1 To 10
                PanelMatBot.Controls(i - 1).Text = ""
            Next
            For i = 1 To 10
                FillCob(PanelMatBot.Controls(i - 1))
            Next
        End If
    End Sub

    Private Sub CobBotMat1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobBotMat1.TextChanged
        ' Bottom-section counterpart of the main copy: when ChBMatSameB is ticked, the first
        ' bottom combo's text is copied to PanelMatBot controls 1 to 9.
        If ChBMatSameB.Checked = True Then
            Dim i As Integer
            For i = 2 To 10
                PanelMatBot.Controls(i - 1).Text = CobBotMat1.Text
            Next
        End If
    End Sub

End Class
