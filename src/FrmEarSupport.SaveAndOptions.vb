' Saves the form's input to a text file the user picks, and keeps related controls consistent as
' options change. The save handler writes one StrLock result per line in a fixed order, so
' anything reading the file must take its lines in exactly that order. The check-box handlers
' switch which of two paired inputs can be edited. The radio handlers replace MaterialList and
' refill the ten combo slots of a material panel, and the tab handler keeps the user on the first
' tab until a standard is chosen.
Option Strict Off
Option Explicit On

Imports System
Imports System.Resources
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.Vbe.Interop
Imports Microsoft.Office.Interop


Partial Public Class FrmEarSupport
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the file in one pass, and the order of the WriteLine calls is the file layout.
    ''' Inserting, removing or reordering one call shifts every later value for whatever reads the
    ''' file back. Check states are passed as their Boolean Checked values, and every other control
    ''' as its Text.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim SaveFileDialogl As New System.Windows.Forms.SaveFileDialog
        Dim straa As String
        Dim i As Integer
        SaveFileDialogl.InitialDirectory = System.Windows.Forms.Application.StartupPath
        SaveFileDialogl.FileName = "料仓"
        SaveFileDialogl.Filter = "料仓原始参数 文件 (*.lcE)|*.lcE"
        SaveFileDialogl.FilterIndex = 0
        ' Only Cancel stops here; any other dialog result goes on to write to the chosen path.
        If SaveFileDialogl.ShowDialog = DialogResult.Cancel Then Exit Sub
        straa = SaveFileDialogl.FileName
        Dim sw As System.IO.StreamWriter
        ' CreateText overwrites an existing file of the same name. An error while opening the file
        ' is shown and nothing is written.
        Try
            sw = System.IO.File.CreateText(straa)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        ' If any write throws, the error is shown and the remaining lines are skipped. The stream
        ' is still closed below, so the file keeps the lines written before the failure.
        Try
            sw.WriteLine(StrLock(Me.TxtProject.Text))
            sw.WriteLine(StrLock(Me.TxtDesigner.Text))
            sw.WriteLine(StrLock(Me.TxtEquipNum.Text))
            sw.WriteLine(StrLock(Me.RabNew.Checked))
            sw.WriteLine(StrLock(Me.RaBOld.Checked))
            sw.WriteLine(StrLock(Me.RaBMatSelFe.Checked))
            sw.WriteLine(StrLock(Me.RaBMatSelAl.Checked))

            sw.WriteLine(StrLock(Me.TxtDi.Text))
            sw.WriteLine(StrLock(Me.TxtP0.Text))
            sw.WriteLine(StrLock(Me.TxtPout.Text))
            sw.WriteLine(StrLock(Me.TxtTemp.Text))
            sw.WriteLine(StrLock(Me.TxtWeldFi.Text))
            sw.WriteLine(StrLock(Me.TxtH00.Text))
            sw.WriteLine(StrLock(Me.TxtHmat.Text))

            sw.WriteLine(StrLock(Me.TxtMme.Text))
            sw.WriteLine(StrLock(Me.TxtLeme.Text))
            sw.WriteLine(StrLock(Me.TxtLiveTop.Text))
            sw.WriteLine(StrLock(Me.TxtEquipTop.Text))
            sw.WriteLine(StrLock(Me.TxtWindP.Text))
            sw.WriteLine(StrLock(Me.CobWindABC.Text))
            sw.WriteLine(StrLock(Me.TxtPsnow.Text))
            sw.WriteLine(StrLock(Me.CobSeisDu.Text))
            sw.WriteLine(StrLock(Me.CobJinYuan.Text))
            sw.WriteLine(StrLock(Me.CobChangDi.Text))
            sw.WriteLine(StrLock(Me.CobSeisDuOld.Text))
            sw.WriteLine(StrLock(Me.CobJinYuanOld.Text))
            sw.WriteLine(StrLock(Me.CobChangDiOld.Text))
            sw.WriteLine(StrLock(Me.CobSeisDuNB.Text))
            sw.WriteLine(StrLock(Me.TxtZitaNB.Text))
            sw.WriteLine(StrLock(Me.CobINB.Text))

            sw.WriteLine(StrLock(Me.ChBMH.Checked))
            sw.WriteLine(StrLock(Me.TxtMHtotal.Text))
            sw.WriteLine(StrLock(Me.ChBPlat.Checked))
            sw.WriteLine(StrLock(Me.TxtPlattotal.Text))
            sw.WriteLine(StrLock(Me.ChBHeat.Checked))
            sw.WriteLine(StrLock(Me.TxtHeattotal.Text))
            sw.WriteLine(StrLock(Me.ChBInM.Checked))
            sw.WriteLine(StrLock(Me.TxtInMtotal.Text))

            sw.WriteLine(StrLock(Me.TxtNmain.Text))
            sw.WriteLine(StrLock(Me.RichMain.Text))
            sw.WriteLine(StrLock(Me.RichDeltnMain.Text))
            sw.WriteLine(StrLock(Me.RichMainMH.Text))
            sw.WriteLine(StrLock(Me.RichMainPlat.Text))
            sw.WriteLine(StrLock(Me.RichMainHeat.Text))
            sw.WriteLine(StrLock(Me.RichMainInM.Text))
            sw.WriteLine(StrLock(Me.CobMatMain.Text))
            sw.WriteLine(StrLock(Me.TxtCmain.Text))

            sw.WriteLine(StrLock(Me.ChBMatSame.Checked))
            sw.WriteLine(StrLock(Me.RaBFe.Checked))
            sw.WriteLine(StrLock(Me.RaBAl.Checked))
            ' Writes the panel's first ten controls by index, so the file follows the order of the
            ' panel's Controls collection. The panel must hold at least ten controls, otherwise
            ' the indexing throws and the error is caught below.
            For i = 1 To 10
                sw.WriteLine(StrLock(Me.PanelMat.Controls.Item(i - 1).Text))
            Next
            sw.WriteLine(StrLock(Me.TxtBotTheta.Text))
            sw.WriteLine(StrLock(Me.TxtCBot.Text))
            sw.WriteLine(StrLock(Me.CobMatBot.Text))
            sw.WriteLine(StrLock(Me.ChBMatSameB.Checked))
            sw.WriteLine(StrLock(Me.RaBFeBot.Checked))
            sw.WriteLine(StrLock(Me.RaBAlBot.Checked))
            ' Same ten-slot rule as the main panel, applied to the bottom material panel.
            For i = 1 To 10
                sw.WriteLine(StrLock(Me.PanelMatBot.Controls.Item(i - 1).Text))
            Next
            sw.WriteLine(StrLock(Me.TxtNbot.Text))
            sw.WriteLine(StrLock(Me.RichHbot.Text))
            sw.WriteLine(StrLock(Me.RichDeltnBot.Text))
            sw.WriteLine(StrLock(Me.CobTopTube.Text))
            sw.WriteLine(StrLock(Me.TxtDoTop.Text))
            sw.WriteLine(StrLock(Me.CobBotTube.Text))
            sw.WriteLine(StrLock(Me.TxtDoBot.Text))
            '顶盖
            sw.WriteLine(StrLock(Me.RaBCone.Checked))
            sw.WriteLine(StrLock(Me.RaBArc.Checked))
            sw.WriteLine(StrLock(Me.RaBPlate.Checked))
            sw.WriteLine(StrLock(Me.TxtTopTheta.Text))
            sw.WriteLine(StrLock(Me.CobConeName.Text))
            sw.WriteLine(StrLock(Me.TxtRn.Text))
            sw.WriteLine(StrLock(Me.CobPLname.Text))
            sw.WriteLine(StrLock(Me.Txtdeltntop.Text))
            sw.WriteLine(StrLock(Me.TxtCtop.Text))
            sw.WriteLine(StrLock(Me.TxtNbeam.Text))
            sw.WriteLine(StrLock(Me.TxtWbeam.Text))
            sw.WriteLine(StrLock(Me.CobMattop.Text))
            sw.WriteLine(StrLock(Me.CobSteelStyle.Text))
            sw.WriteLine(StrLock(Me.CobSteelID.Text))
            sw.WriteLine(StrLock(Me.CobLsteel.Text))
            sw.WriteLine(StrLock(Me.ChBjiaogang.Checked))
            sw.WriteLine(StrLock(Me.TxtJiaoL1.Text))
            sw.WriteLine(StrLock(Me.TxtJiaot1.Text))
            sw.WriteLine(StrLock(Me.TxtJiaoL2.Text))
            sw.WriteLine(StrLock(Me.TxtJiaot2.Text))
            sw.WriteLine(StrLock(Me.TxtL2ear.Text))
            sw.WriteLine(StrLock(Me.TxtS1ear.Text))
            sw.WriteLine(StrLock(Me.TxtDbrn.Text))
            sw.WriteLine(StrLock(Me.TxtNear.Text))
            sw.WriteLine(StrLock(Me.TxtHsrn.Text))

            sw.WriteLine(StrLock(Me.CobMat.Text))
            sw.WriteLine(StrLock(Me.TxtRouDui.Text))
            sw.WriteLine(StrLock(Me.TxtRouReal.Text))
            sw.WriteLine(StrLock(Me.TxtAngleAn.Text))
            sw.WriteLine(StrLock(Me.TxtAngleIn.Text))
            sw.WriteLine(StrLock(Me.TxtAngleWall.Text))
        Catch exc As Exception

            MsgBox(exc.ToString)
        End Try
        System.Console.WriteLine("The end of the stream has been reached.")
        ' Reached whether the writes succeeded or the error was caught, so the file is closed in
        ' both cases.
        sw.Close()
    End Sub
    ''' <summary>
    ''' Exactly one of the pair is left enabled: checked means the per-item rich text box is
    ''' editable, and unchecked means the single total box is. Both values are still saved whatever
    ''' the check state.
    ''' </summary>
    Private Sub ChBMH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBMH.CheckedChanged
        If Me.ChBMH.Checked Then
            Me.TxtMHtotal.Enabled = False
            Me.RichMainMH.Enabled = True
        Else
            Me.TxtMHtotal.Enabled = True
            Me.RichMainMH.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same paired switch as ChBMH, for the platform total and its per-item box.
    ''' </summary>
    Private Sub ChBPlat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBPlat.CheckedChanged
        If Me.ChBPlat.Checked Then
            Me.TxtPlattotal.Enabled = False
            Me.RichMainPlat.Enabled = True
        Else
            Me.TxtPlattotal.Enabled = True
            Me.RichMainPlat.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same paired switch, for the heating total and its per-item box.
    ''' </summary>
    Private Sub ChBHeat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBHeat.CheckedChanged
        If Me.ChBHeat.Checked Then
            Me.TxtHeattotal.Enabled = False
            Me.RichMainHeat.Enabled = True
        Else
            Me.TxtHeattotal.Enabled = True
            Me.RichMainHeat.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same paired switch, for the TxtInMtotal box and RichMainInM.
    ''' </summary>
    Private Sub ChBInM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBInM.CheckedChanged
        If Me.ChBInM.Checked Then
            Me.TxtInMtotal.Enabled = False
            Me.RichMainInM.Enabled = True
        Else
            Me.TxtInMtotal.Enabled = True
            Me.RichMainInM.Enabled = False
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' If no standard is chosen, any move off the first tab is undone. Setting SelectedIndex
        ' back to 0 raises this event again, but index 0 matches neither branch, so it stops
        ' there. Example: with RabNew and RaBOld both unchecked, clicking tab 2 shows the message,
        ' the index returns to 0, and the second call does nothing.
        If TabControl1.SelectedIndex <> 0 And RabNew.Checked = False And RaBOld.Checked = False Then
            MsgBox("请选择标准！")
            TabControl1.SelectedIndex = 0
        ElseIf TabControl1.SelectedIndex <> 0 And (RabNew.Checked = True Or RaBOld.Checked = True) Then
            ' Needs at least five tab pages. Pages 1 to 4 are enabled each time a later tab is
            ' selected with a standard chosen, and nothing in this handler disables them again.
            TabControl1.TabPages(1).Enabled = True
            TabControl1.TabPages(2).Enabled = True
            TabControl1.TabPages(3).Enabled = True
            TabControl1.TabPages(4).Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being checked, so
    ''' this guard runs the reload only for the button that is now checked.
    ''' </summary>
    Private Sub RaBFe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBFe.CheckedChanged
        Dim i As Integer
        If RaBFe.Checked Then
            ' MaterialList is replaced first, so it already holds the new list when the slots are
            ' cleared and each FillCob call runs.
            MaterialList = FindMatName("钢板", "材料类别")
            For i = 1 To 10
                ' Blanks all ten slot texts so that no selection from the previous material class
                ' is left after the refill.
                Me.PanelMat.Controls.Item(i - 1).Text = ""
            Next
            For i = 1 To 10
                FillCob(Me.PanelMat.Controls.Item(i - 1))
            Next
            FillCob(Me.CobMattop)
            ' The three top property boxes are emptied as well, and they stay blank until they are
            ' set again for the new class.
            Me.TxtEtop.Text = ""
            Me.TxtSigtopA.Text = ""
            Me.TxtRoutop.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Mirrors RaBFe_CheckedChanged for the other material class, but also blanks CobMattop's text
    ''' before the refill.
    ''' </summary>
    Private Sub RaBAl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBAl.CheckedChanged
        Dim i As Integer

        If RaBAl.Checked Then
            MaterialList = FindMatName("铝板", "材料类别")

            For i = 1 To 10
                Me.PanelMat.Controls.Item(i - 1).Text = ""
            Next
            Me.CobMattop.Text = ""
            For i = 1 To 10
                FillCob(Me.PanelMat.Controls.Item(i - 1))
            Next
            FillCob(Me.CobMattop)
            Me.TxtEtop.Text = ""
            Me.TxtSigtopA.Text = ""
            Me.TxtRoutop.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' While ChBMatSame is checked, each change to this combo is copied to panel indices 1 to 9,
    ''' and index 0 is left as it is. The copy runs on every text change, so a hand edit in another
    ''' slot is overwritten at the next change here.
    ''' </summary>
    Private Sub CobMainMat1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMainMat1.TextChanged
        Dim i As Integer

        If ChBMatSame.Checked Then
            For i = 2 To 10
                PanelMat.Controls.Item(i - 1).Text = CobMainMat1.Text
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same reload pattern as RaBFe_CheckedChanged, but only for the bottom panel; no top combo or
    ''' property box is touched.
    ''' </summary>
    Private Sub RaBFeBot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBFeBot.CheckedChanged
        Dim i As Integer
        If RaBFeBot.Checked Then
            MaterialList = FindMatName("钢板", "材料类别")
            For i = 1 To 10
                Me.PanelMatBot.Controls.Item(i - 1).Text = ""
            Next
            For i = 1 To 10
                FillCob(Me.PanelMatBot.Controls.Item(i - 1))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Bottom-panel counterpart of the RaBAl reload; it clears and refills only PanelMatBot.
    ''' </summary>
    Private Sub RaBAlBot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBAlBot.CheckedChanged
        Dim i As Integer
        If RaBAlBot.Checked Then
            MaterialList = FindMatName("铝板", "材料类别")
            For i = 1 To 10
                Me.PanelMatBot.Controls.Item(i - 1).Text = ""
            Next
            For i = 1 To 10
                FillCob(Me.PanelMatBot.Controls.Item(i - 1))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Bottom-panel version of the same-material copy, driven by ChBMatSameB. It fills indices 1 to
    ''' 9 of PanelMatBot and leaves index 0 as it is.
    ''' </summary>
    Private Sub CobBotMat1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobBotMat1.TextChanged
        Dim i As Integer
        If ChBMatSameB.Checked Then
            For i = 2 To 10
                PanelMatBot.Controls.Item(i - 1).Text = CobBotMat1.Text
            Next
        End If
    End Sub

End Class
