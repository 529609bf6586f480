' Saves the form's design inputs to a user-chosen text file, one value per line, and reacts to
' option changes by enabling, disabling or showing the matching input controls. The save handler's
' fixed order of WriteLine calls is the file layout, so moving or inserting a write shifts every
' later value to a different line. Tab navigation is blocked until one of the two standard radio
' buttons is checked, and opening tab 5 may fill in default base diameters from the skirt
' geometry. The material radio-button handlers reassign the shared MaterialList and then refill
' and clear the dependent combo boxes and property fields, so those fields depend on which radio
' button changed last.
Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form

    '保存
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The dialog opens in the application's startup folder with a default file name and a
        ' single file-type filter.
        Dim SaveF As New SaveFileDialog
        SaveF.InitialDirectory = Application.StartupPath
        SaveF.FileName = "料仓"
        SaveF.Filter = "料仓原始参数 文件 (*.lcS)|*.lcS"
        SaveF.FilterIndex = 0
        ' Cancelling returns before any file is created, so nothing on disk changes.
        If SaveF.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dim Str = SaveF.FileName
        Dim writer As System.IO.StreamWriter
        ' File.CreateText creates the file or overwrites an existing one; if that fails, the
        ' message is shown and the handler exits before the write block, which would otherwise use
        ' an unassigned writer.
        Try
            writer = System.IO.File.CreateText(Str)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        ' Each value goes through StrLock and then WriteLine, giving one output line per control.
        ' Check box and radio button states are passed as their Checked Boolean, and text boxes
        ' and combo boxes as their Text.
        Try
            writer.WriteLine(StrLock(TxtProject.Text))
            writer.WriteLine(StrLock(TxtDesigner.Text))
            writer.WriteLine(StrLock(TxtEquipNum.Text))
            ' Both standard radio buttons are written, not just the selected one, so each holds
            ' its own line.
            writer.WriteLine(StrLock(RabNew.Checked))
            writer.WriteLine(StrLock(RaBOld.Checked))
            writer.WriteLine(StrLock(RaBMatSelFe.Checked))
            writer.WriteLine(StrLock(RaBMatSelAl.Checked))

            writer.WriteLine(StrLock(TxtDi.Text))
            writer.WriteLine(StrLock(TxtP0.Text))
            writer.WriteLine(StrLock(TxtPout.Text))
            writer.WriteLine(StrLock(TxtTemp.Text))
            writer.WriteLine(StrLock(TxtWeldFi.Text))
            writer.WriteLine(StrLock(TxtH00.Text))
            writer.WriteLine(StrLock(TxtHmat.Text))
            writer.WriteLine(StrLock(TxtMme.Text))
            writer.WriteLine(StrLock(TxtLeme.Text))

            writer.WriteLine(StrLock(TxtLiveTop.Text))
            writer.WriteLine(StrLock(TxtEquipTop.Text))
            writer.WriteLine(StrLock(TxtWindP.Text))
            writer.WriteLine(StrLock(CobWindABC.Text))
            writer.WriteLine(StrLock(TxtPsnow.Text))
            writer.WriteLine(StrLock(CobSeisDu.Text))
            writer.WriteLine(StrLock(CobJinYuan.Text))
            writer.WriteLine(StrLock(CobChangDi.Text))
            writer.WriteLine(StrLock(CobSeisDuOld.Text))
            writer.WriteLine(StrLock(CobJinYuanOld.Text))
            writer.WriteLine(StrLock(CobChangDiOld.Text))

            writer.WriteLine(StrLock(CobSeisDuNB.Text))
            writer.WriteLine(StrLock(TxtZitaNB.Text))
            writer.WriteLine(StrLock(CobINB.Text))

            ' Each check box state is written just before its matching total text box, so the pair
            ' sits on consecutive lines.
            writer.WriteLine(StrLock(ChBMH.Checked))
            writer.WriteLine(StrLock(TxtMHtotal.Text))
            writer.WriteLine(StrLock(ChBPlat.Checked))
            writer.WriteLine(StrLock(TxtPlattotal.Text))
            writer.WriteLine(StrLock(ChBHeat.Checked))
            writer.WriteLine(StrLock(TxtHeattotal.Text))
            writer.WriteLine(StrLock(ChBInM.Checked))
            writer.WriteLine(StrLock(TxtInMtotal.Text))

            writer.WriteLine(StrLock(TxtNmain.Text))
            writer.WriteLine(StrLock(RichMain.Text))
            writer.WriteLine(StrLock(RichDeltnMain.Text))

            writer.WriteLine(StrLock(RichMainMH.Text))
            writer.WriteLine(StrLock(RichMainPlat.Text))
            writer.WriteLine(StrLock(RichMainHeat.Text))
            writer.WriteLine(StrLock(RichMainInM.Text))

            writer.WriteLine(StrLock(CobMatMain.Text))
            writer.WriteLine(StrLock(TxtCmain.Text))
            writer.WriteLine(StrLock(ChBMatSame.Checked))
            writer.WriteLine(StrLock(RaBFe.Checked))
            writer.WriteLine(StrLock(RaBAl.Checked))
            ' Writes the first ten child controls of PanelMat in the panel's Controls collection
            ' order. If the panel holds fewer than ten, Controls(i - 1) throws, the Catch below
            ' shows the message, and the file keeps only the lines written before that point.
            Dim i As Integer
            For i = 1 To 10
                writer.WriteLine(StrLock(PanelMat.Controls(i - 1).Text))
            Next i

            writer.WriteLine(StrLock(TxtNSkirt.Text))
            writer.WriteLine(StrLock(RichSkirt.Text))
            writer.WriteLine(StrLock(RichDeltnSkirt.Text))

            writer.WriteLine(StrLock(RichSkirtMH.Text))
            writer.WriteLine(StrLock(RichSkirtPlat.Text))
            writer.WriteLine(StrLock(RichSkirtHeat.Text))
            writer.WriteLine(StrLock(RichSkirtInM.Text))

            writer.WriteLine(StrLock(TxtCskirt.Text))
            writer.WriteLine(StrLock(TxtAngleSkirt.Text))
            writer.WriteLine(StrLock(RaBduijie.Checked))
            writer.WriteLine(StrLock(RaBdajie.Checked))
            writer.WriteLine(StrLock(CobMatSkirt.Text))
            writer.WriteLine(StrLock(ChBMatSameS.Checked))
            writer.WriteLine(StrLock(RaBFeSkirt.Checked))
            writer.WriteLine(StrLock(RaBAlSkirt.Checked))
            ' Same ten-control block for the skirt material panel, in that panel's collection
            ' order.
            For i = 1 To 10
                writer.WriteLine(StrLock(PanelMatSkirt.Controls(i - 1).Text))
            Next i

            writer.WriteLine(StrLock(ChkBoxRtube.Checked))
            writer.WriteLine(StrLock(TxtHskirthh.Text))
            writer.WriteLine(StrLock(TxtSlm1.Text))
            writer.WriteLine(StrLock(TxtSbm1.Text))
            writer.WriteLine(StrLock(TxtSdeltm1.Text))
            writer.WriteLine(StrLock(TxtSlm2.Text))
            writer.WriteLine(StrLock(TxtSbm2.Text))
            writer.WriteLine(StrLock(TxtSdeltm2.Text))

            writer.WriteLine(StrLock(TxtBotTheta.Text))
            writer.WriteLine(StrLock(TxtCBot.Text))
            writer.WriteLine(StrLock(CobMatBot.Text))
            writer.WriteLine(StrLock(ChBMatSameB.Checked))
            writer.WriteLine(StrLock(RaBFeBot.Checked))
            writer.WriteLine(StrLock(RaBAlBot.Checked))
            ' Same ten-control block for the bottom material panel.
            For i = 1 To 10
                writer.WriteLine(StrLock(PanelMatBot.Controls(i - 1).Text))
            Next i

            writer.WriteLine(StrLock(TxtNbot.Text))
            writer.WriteLine(StrLock(RichHbot.Text))
            writer.WriteLine(StrLock(RichDeltnBot.Text))

            writer.WriteLine(StrLock(CobTopTube.Text))
            writer.WriteLine(StrLock(TxtDoTop.Text))
            writer.WriteLine(StrLock(CobBotTube.Text))
            writer.WriteLine(StrLock(TxtDoBot.Text))

            writer.WriteLine(StrLock(RaBCone.Checked))
            writer.WriteLine(StrLock(RaBArc.Checked))
            writer.WriteLine(StrLock(RaBPlate.Checked))
            writer.WriteLine(StrLock(TxtTopTheta.Text))
            writer.WriteLine(StrLock(CobConeName.Text))
            writer.WriteLine(StrLock(TxtRn.Text))
            writer.WriteLine(StrLock(CobPLname.Text))
            writer.WriteLine(StrLock(Txtdeltntop.Text))
            writer.WriteLine(StrLock(TxtCtop.Text))
            writer.WriteLine(StrLock(TxtNbeam.Text))
            writer.WriteLine(StrLock(TxtWbeam.Text))
            writer.WriteLine(StrLock(CobMattop.Text))

            writer.WriteLine(StrLock(CobSteelStyle.Text))
            writer.WriteLine(StrLock(CobSteelID.Text))
            writer.WriteLine(StrLock(CobLsteel.Text))
            writer.WriteLine(StrLock(ChBjiaogang.Checked))
            writer.WriteLine(StrLock(TxtJiaoL1.Text))
            writer.WriteLine(StrLock(TxtJiaot1.Text))
            writer.WriteLine(StrLock(TxtJiaoL2.Text))
            writer.WriteLine(StrLock(TxtJiaot2.Text))

            writer.WriteLine(StrLock(TxtDeltBase.Text))
            writer.WriteLine(StrLock(TxtDiBase.Text))
            writer.WriteLine(StrLock(TxtDoBase.Text))
            writer.WriteLine(StrLock(CobMatBase.Text))
            writer.WriteLine(StrLock(TxtbBase.Text))
            writer.WriteLine(StrLock(ChBRib.Checked))
            writer.WriteLine(StrLock(TxtLBase.Text))

            writer.WriteLine(StrLock(CobMatBolt.Text))
            writer.WriteLine(StrLock(TxtCBolt.Text))
            writer.WriteLine(StrLock(CobBoltID.Text))
            writer.WriteLine(StrLock(TxtNBolt.Text))

            writer.WriteLine(StrLock(CobMatJin.Text))
            writer.WriteLine(StrLock(TxtNJin.Text))
            writer.WriteLine(StrLock(TxtLkJin.Text))
            writer.WriteLine(StrLock(TxtL2Jin.Text))
            writer.WriteLine(StrLock(TxtDeltJin.Text))

            writer.WriteLine(StrLock(RaBFen.Checked))
            writer.WriteLine(StrLock(RaBHuan.Checked))

            writer.WriteLine(StrLock(CobMatGai.Text))
            writer.WriteLine(StrLock(TxtDeltGai.Text))
            writer.WriteLine(StrLock(Txtd3.Text))
            writer.WriteLine(StrLock(TxtL3.Text))

            writer.WriteLine(StrLock(ChBDian.Checked))
            writer.WriteLine(StrLock(TxtDeltDian.Text))
            writer.WriteLine(StrLock(Txtd2.Text))
            writer.WriteLine(StrLock(TxtL4.Text))

            writer.WriteLine(StrLock(TxtSigBaseA.Text))
            writer.WriteLine(StrLock(TxtSigBoltA.Text))
            writer.WriteLine(StrLock(TxtSigJinA.Text))
            writer.WriteLine(StrLock(TxtSigGaiA.Text))

            writer.WriteLine(StrLock(TxtEBase.Text))
            writer.WriteLine(StrLock(TxtEJin.Text))

            writer.WriteLine(StrLock(CobMat.Text))
            writer.WriteLine(StrLock(TxtRouDui.Text))
            writer.WriteLine(StrLock(TxtRouReal.Text))
            writer.WriteLine(StrLock(TxtAngleAn.Text))
            writer.WriteLine(StrLock(TxtAngleIn.Text))
            writer.WriteLine(StrLock(TxtAngleWall.Text))

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        Console.WriteLine("The end of the stream has been reached.")
        ' Close flushes the buffered lines and releases the file. It runs whether or not the write
        ' block failed.
        writer.Close()

    End Sub

    ''' <summary>
    ''' When checked, the overall total box is disabled and the two per-section rich text boxes are
    ''' enabled; when unchecked, the reverse. Only one way of entering this quantity is editable at
    ''' a time. The next three handlers follow the same pattern for their own controls.
    ''' </summary>
    Private Sub ChBMH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBMH.CheckedChanged
        If ChBMH.Checked Then
            Me.TxtMHtotal.Enabled = False
            Me.RichMainMH.Enabled = True
            Me.RichSkirtMH.Enabled = True
        Else
            Me.TxtMHtotal.Enabled = True
            Me.RichMainMH.Enabled = False
            Me.RichSkirtMH.Enabled = False
        End If
    End Sub
    Private Sub ChBPlat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBPlat.CheckedChanged
        If ChBPlat.Checked Then
            Me.TxtPlattotal.Enabled = False
            Me.RichMainPlat.Enabled = True
            Me.RichSkirtPlat.Enabled = True
        Else
            Me.TxtPlattotal.Enabled = True
            Me.RichMainPlat.Enabled = False
            Me.RichSkirtPlat.Enabled = False
        End If
    End Sub
    Private Sub ChBHeat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBHeat.CheckedChanged
        If ChBHeat.Checked Then
            Me.TxtHeattotal.Enabled = False
            Me.RichMainHeat.Enabled = True
            Me.RichSkirtHeat.Enabled = True
        Else
            Me.TxtHeattotal.Enabled = True
            Me.RichMainHeat.Enabled = False
            Me.RichSkirtHeat.Enabled = False
        End If
    End Sub
    Private Sub ChBInM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBInM.CheckedChanged
        If ChBInM.Checked Then
            Me.TxtInMtotal.Enabled = False
            Me.RichMainInM.Enabled = True
            Me.RichSkirtInM.Enabled = True
        Else
            Me.TxtInMtotal.Enabled = True
            Me.RichMainInM.Enabled = False
            Me.RichSkirtInM.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Checking enables the L input, relabels the check box and shows GroupBox15 and GroupBox16;
    ''' unchecking disables the input, switches to the other label and hides both group boxes.
    ''' </summary>
    Private Sub ChBRib_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBRib.CheckedChanged
        If ChBRib.Checked Then
            Me.TxtLBase.Enabled = True
            Me.ChBRib.Text = "有筋板 邻筋外距 L (mm)"
            Me.GroupBox15.Visible = True
            Me.GroupBox16.Visible = True
        Else
            Me.TxtLBase.Enabled = False
            Me.ChBRib.Text = "无筋板"
            Me.GroupBox15.Visible = False
            Me.GroupBox16.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The three inputs tied to ChBDian are enabled only while it is checked.
    ''' </summary>
    Private Sub ChBdian_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBDian.CheckedChanged
        If ChBDian.Checked Then
            Me.TxtDeltDian.Enabled = True
            Me.Txtd2.Enabled = True
            Me.TxtL4.Enabled = True
        Else
            Me.TxtDeltDian.Enabled = False
            Me.Txtd2.Enabled = False
            Me.TxtL4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' And is not short-circuited, so every operand is evaluated; this has no side effects here.
    ''' Leaving tab 0 with neither standard selected shows the prompt and forces the selection back
    ''' to 0. That assignment raises this event again with index 0, and then neither branch runs, so
    ''' the code does not loop.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex <> 0 And RabNew.Checked = False And RaBOld.Checked = False Then
            MsgBox("请选择标准！")
            TabControl1.SelectedIndex = 0
        ElseIf TabControl1.SelectedIndex <> 0 And (RabNew.Checked = True Or RaBOld.Checked = True) Then
            TabControl1.TabPages.Item(1).Enabled = True
            TabControl1.TabPages.Item(2).Enabled = True
            TabControl1.TabPages.Item(3).Enabled = True
            TabControl1.TabPages.Item(4).Enabled = True
            TabControl1.TabPages.Item(5).Enabled = True
        End If
        ' Default base diameters are computed only when tab 5 is opened and the inner diameter,
        ' skirt angle, segment count and segment lengths are all non-empty.
        If TabControl1.SelectedIndex = 5 And TxtDi.Text <> "" And TxtAngleSkirt.Text <> "" And TxtNSkirt.Text <> "" And RichSkirt.Text <> "" Then
            SkirtL = DataArray(RichSkirt)
            Nskirt = InputTxt(TxtNSkirt, "裙座分段数")
            AngleSkirt = InputTxt(TxtAngleSkirt, "裙座半顶角")
            Di = InputTxt(TxtDi, "筒体内径")
            ' SkirtL(0) is reused as the accumulator for the sum of SkirtL(1) to SkirtL(Nskirt).
            ' The array from DataArray must therefore have at least Nskirt + 1 elements, or
            ' indexing fails; with Nskirt = 0 the sum stays 0.
            SkirtL(0) = 0
            Dim p As Integer, Bottom As Double
            For p = 1 To Nskirt
                SkirtL(0) = SkirtL(0) + SkirtL(p)
            Next p
            ' The bottom diameter widens the inner diameter by the skirt's taper on both sides
            ' over the total height. For example, Di = 2000, total length 3000 and Tan(AngleSkirt)
            ' = 0.1 give 2000 + 2 * 0.1 * 3000 = 2600.
            Bottom = Di + 2 * Tan(AngleSkirt) * SkirtL(0)
            ' Rounds to the nearest 10 mm. Math.Round with no mode rounds halves to even, so
            ' 2604.7 gives 260.47, then 260, then 2600, while 2605 gives 260.5, then 260 (even),
            ' then 2600, and 2615 gives 261.5, then 262, then 2620.
            Bottom = Math.Round(Bottom / 10, 0) * 10
            ' Defaults are written only when both base diameter boxes are empty, so values the
            ' user typed are never replaced. With Bottom = 2600, the outer box gets 2800 and the
            ' inner box gets 2400.
            If TxtDoBase.Text = "" And TxtDiBase.Text = "" Then
                TxtDoBase.Text = (Bottom + 200).ToString
                TxtDiBase.Text = (Bottom - 200).ToString
            End If
        End If
    End Sub


    ''' <summary>
    ''' Only the newly checked radio button acts. The handler that fires for the button being
    ''' unchecked does nothing, so each category change runs this body once.
    ''' </summary>
    Private Sub RaBFe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBFe.CheckedChanged
        If RaBFe.Checked Then
            ' MaterialList is reassigned before any FillCob call, and the rest of this handler
            ' runs in that order.
            MaterialList = FindMatName("钢板", "材料类别")
            '主筒
            Dim i As Integer
            ' The ten panel controls are emptied first and then each is passed to FillCob, so a
            ' selection from the previous category does not stay in the box.
            For i = 1 To 10
                PanelMat.Controls(i - 1).Text = ""
            Next i
            For i = 1 To 10
                FillCob(PanelMat.Controls(i - 1))
            Next i
            FillCob(CobMattop)
            ' The top material's property fields are cleared because they belonged to the previous
            ' selection.
            TxtEtop.Text = ""
            TxtSigtopA.Text = ""
            TxtRoutop.Text = ""


        End If
    End Sub

    ''' <summary>
    ''' This mirrors the handler above for the other category and additionally clears CobMattop.Text
    ''' before refilling it.
    ''' </summary>
    Private Sub RaBAl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBAl.CheckedChanged
        If RaBAl.Checked Then
            MaterialList = FindMatName("铝板", "材料类别")
            '主筒
            Dim i As Integer
            For i = 1 To 10
                PanelMat.Controls(i - 1).Text = ""
            Next i
            CobMattop.Text = ""
            For i = 1 To 10
                FillCob(PanelMat.Controls(i - 1))
            Next i
            FillCob(CobMattop)
            TxtEtop.Text = ""
            TxtSigtopA.Text = ""
            TxtRoutop.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs only when CobMainMat1's text changes, so checking ChBMatSame alone copies nothing until
    ''' the first box is edited again.
    ''' </summary>
    Private Sub CobMainMat1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMainMat1.TextChanged
        If Me.ChBMatSame.Checked Then
            Dim i As Integer
            ' The copy starts at panel index 1 and runs to index 9, leaving index 0 untouched and
            ' overwriting whatever the other nine controls held.
            For i = 2 To 10
                PanelMat.Controls(i - 1).Text = Me.CobMainMat1.Text
            Next i
        End If
    End Sub

    ''' <summary>
    ''' This applies the same reset to the skirt panel and then to the base, ring and cover material
    ''' combos, clearing the property text boxes tied to each one.
    ''' </summary>
    Private Sub RaBFeSkirt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBFeSkirt.CheckedChanged
        If RaBFeSkirt.Checked Then
            MaterialList = FindMatName("钢板", "材料类别")
            Dim i As Integer
            ' The skirt panel's ten controls are cleared and then refilled in the same order as
            ' for the main panel.
            For i = 1 To 10
                PanelMatSkirt.Controls(i - 1).Text = ""
            Next i
            For i = 1 To 10
                FillCob(PanelMatSkirt.Controls(i - 1))
            Next i
            ' The base, ring and cover combos are each refilled, and their stress, modulus and
            ' density boxes are cleared right after.
            FillCob(CobMatBase)
            TxtEBase.Text = ""
            TxtSigBaseA.Text = ""
            TxtRouBase.Text = ""
            FillCob(CobMatJin)
            TxtEJin.Text = ""
            TxtSigJinA.Text = ""
            FillCob(CobMatGai)
            TxtSigGaiA.Text = ""
        End If
    End Sub


End Class
