' Fills the form's material property boxes and reloads a saved input file into the form's
' controls. The combo-box handlers look up or set elastic modulus, allowable stress and density,
' plus bulk-material properties, and store them in shared fields and text boxes. The top-material
' handler needs the design temperature and top thickness to be entered first. The open handler
' reads a .lcR text file one line per value in a fixed order, so the file layout must match that
' sequence exactly. Setting combo text during the load can fire the handlers above, and the saved
' values read later then overwrite what they filled.
Partial Public Class FrmReinCircle
    Inherits System.Windows.Forms.Form

    '选择材料时自动填写堆积密度
    Private Sub CobMat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMat.SelectedIndexChanged
        ' The manual-entry choice skips the table lookup, and the user types the five properties
        ' instead.
        If CobMat.Text <> "手动输入" Then
            ' Each property is read from the bulk-material table by matching the 名称 column to the
            ' selected text. If a returned value cannot convert to Double, CType throws.
            RouDui = CType(ReadData("堆积密度", "名称", CobMat.Text, "松散物料参数"), Double)
            Posai = CType(ReadData("内摩擦角", "名称", CobMat.Text, "松散物料参数"), Double)
            PosaiP = CType(ReadData("壁面摩擦角", "名称", CobMat.Text, "松散物料参数"), Double)
            RouReal = CType(ReadData("真密度", "名称", CobMat.Text, "松散物料参数"), Double)
            AngleAnXi = CType(ReadData("安息角", "名称", CobMat.Text, "松散物料参数"), Double)

            ' The shared fields and the text boxes are kept in step so that later calculations and
            ' the display agree.
            TxtRouDui.Text = RouDui.ToString
            TxtRouReal.Text = RouReal.ToString
            TxtAngleAn.Text = AngleAnXi.ToString
            TxtAngleIn.Text = Posai.ToString
            TxtAngleWall.Text = PosaiP.ToString
        Else
            ' Only the boxes are cleared; RouDui, Posai and the other fields keep the values from
            ' the last table selection.
            TxtRouDui.Text = ""
            TxtRouReal.Text = ""
            TxtAngleAn.Text = ""
            TxtAngleIn.Text = ""
            TxtAngleWall.Text = ""
        End If
    End Sub

    '主柱——下筒体材料变化
    Private Sub CobMatMain_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatMain.TextChanged
        ' Only these two grades are handled, and any other text leaves the three boxes unchanged.
        ' For Q235B the modulus depends on the temperature in TxtTemp, while the aluminium values
        ' are fixed constants.
        Select Case CobMatMain.Text
            Case "Q235B"
                TxtEmain.Text = CalEMatTemp("Q235B", TxtTemp)
                TxtSigMainA.Text = "130"
                TxtRouMain.Text = "7850"
            Case "5052(LF2)"
                TxtEmain.Text = "67800"
                TxtSigMainA.Text = "42"
                TxtRouMain.Text = "2700"
        End Select
    End Sub

    '仓底材料变化就检测
    Private Sub CobMatBot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatBot.TextChanged
        ' Mirrors the main-cylinder handler for the bin bottom, with the same two grades and the
        ' same values.
        Select Case CobMatBot.Text
            Case "Q235B"
                TxtEbot.Text = CalEMatTemp("Q235B", TxtTemp)
                TxtSigBotA.Text = "130"
                TxtRouBot.Text = "7850"
            Case "5052(LF2)"
                TxtEbot.Text = "67800"
                TxtSigBotA.Text = "42"
                TxtRouBot.Text = "2700"
        End Select
    End Sub

    '材料列表中顶部材料变化
    Private Sub CobMattop_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMattop.SelectedIndexChanged
        ' Both guards exit before anything is changed, so the top boxes keep their previous
        ' contents when temperature or thickness is missing.
        If TxtTemp.Text = "" Then
            MsgBox("请输入设计温度！", , "料仓计算")
            Exit Sub
        Else
            Temp = InputTxt(TxtTemp, "设计温度")
        End If
        If Txtdeltntop.Text = "" Then
            MsgBox("请输入仓顶厚度！", , "料仓计算")
            Exit Sub
        Else
            deltntop = InputTxt(Txtdeltntop, "仓顶壁厚")
        End If
        ' The ID used by every lookup below is built from the chosen name, the top thickness and
        ' whether RaBFe is checked. It is computed even when the name is empty.
        MatNameTopID = ChangeName(CobMattop.Text, deltntop, RaBFe)

        ' An empty selection clears the displayed values but leaves Etop, SigtopA and Routop as
        ' they were.
        If CobMattop.Text = "" Then
            TxtEtop.Text = ""
            TxtSigtopA.Text = ""
            TxtRoutop.Text = ""
            Exit Sub
        Else
            Etop = CType(CalE(MatNameTopID, Temp, RaBFe), Double)
            SigtopA = CType(CalSigA(MatNameTopID, Temp, RaBFe), Double)
            Routop = CType(CalRou(MatNameTopID, RaBFe), Double)

            TxtEtop.Text = Etop.ToString
            TxtSigtopA.Text = SigtopA.ToString
            TxtRoutop.Text = Routop.ToString

            ' C2Top is stored for later use but is not shown on the form.
            C2Top = CType(CalC2(MatNameTopID, RaBFe), Double)
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim fstr As String
        Dim n As Integer
        Dim fileReader As New System.Windows.Forms.OpenFileDialog()
        fileReader.InitialDirectory = System.Windows.Forms.Application.StartupPath
        fileReader.Filter = "料仓原始参数 文件 (*.lcR)|*.lcR"
        ' Only one filter is defined, so that filter is the one applied.
        fileReader.FilterIndex = 0

        If fileReader.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        fstr = fileReader.FileName
        ' The file is opened before the Try, so an exception while opening it leaves this handler
        ' instead of reaching the message box below.
        Dim sr1 As System.IO.StreamReader = System.IO.File.OpenText(fstr)
        Try
            ' Loop While False runs the body exactly once; the Do block only groups the sequential
            ' reads.
            Do
                ' Every ReadLine consumes exactly one line, so adding or removing a field shifts
                ' every later value.
                TxtProject.Text = StrPass(sr1.ReadLine)
                TxtDesigner.Text = StrPass(sr1.ReadLine)
                TxtEquipNum.Text = StrPass(sr1.ReadLine)
                ' Booleans are stored as text. A line that CType cannot turn into a Boolean
                ' throws, and every later line stays unread.
                RabNew.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                RaBOld.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                RaBMatSelFe.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                RaBMatSelAl.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                TxtDi.Text = StrPass(sr1.ReadLine)
                TxtP0.Text = StrPass(sr1.ReadLine)
                TxtPout.Text = StrPass(sr1.ReadLine)
                TxtTemp.Text = StrPass(sr1.ReadLine)
                TxtWeldFi.Text = StrPass(sr1.ReadLine)
                TxtH00.Text = StrPass(sr1.ReadLine)
                TxtHmat.Text = StrPass(sr1.ReadLine)
                TxtMme.Text = StrPass(sr1.ReadLine)
                TxtLeme.Text = StrPass(sr1.ReadLine)
                TxtLiveTop.Text = StrPass(sr1.ReadLine)
                TxtEquipTop.Text = StrPass(sr1.ReadLine)

                TxtWindP.Text = StrPass(sr1.ReadLine)
                CobWindABC.Text = StrPass(sr1.ReadLine)
                TxtPsnow.Text = StrPass(sr1.ReadLine)
                CobSeisDu.Text = StrPass(sr1.ReadLine)
                CobJinYuan.Text = StrPass(sr1.ReadLine)
                CobChangDi.Text = StrPass(sr1.ReadLine)
                CobSeisDuOld.Text = StrPass(sr1.ReadLine)
                CobJinYuanOld.Text = StrPass(sr1.ReadLine)
                CobChangDiOld.Text = StrPass(sr1.ReadLine)
                CobSeisDuNB.Text = StrPass(sr1.ReadLine)
                TxtZitaNB.Text = StrPass(sr1.ReadLine)
                CobINB.Text = StrPass(sr1.ReadLine)

                ChBMH.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                TxtMHtotal.Text = StrPass(sr1.ReadLine)
                ChBPlat.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                TxtPlattotal.Text = StrPass(sr1.ReadLine)
                ChBHeat.Checked = CType(StrPass(sr1.ReadLine), Boolean)

                TxtHeattotal.Text = StrPass(sr1.ReadLine)
                ChBInM.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                TxtInMtotal.Text = StrPass(sr1.ReadLine)

                TxtNmain.Text = StrPass(sr1.ReadLine)

                RichMain.Text = StrPass(sr1.ReadLine)
                RichDeltnMain.Text = StrPass(sr1.ReadLine)

                RichMainMH.Text = StrPass(sr1.ReadLine)
                RichMainPlat.Text = StrPass(sr1.ReadLine)
                RichMainHeat.Text = StrPass(sr1.ReadLine)
                RichMainInM.Text = StrPass(sr1.ReadLine)

                CobMatMain.Text = StrPass(sr1.ReadLine)
                TxtCmain.Text = StrPass(sr1.ReadLine)
                ChBMatSame.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                RaBFe.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                RaBAl.Checked = CType(StrPass(sr1.ReadLine), Boolean)

                ' The ten section combos are refilled with aluminium plate names before their text
                ' is set, so the saved names match items in their lists. FillCob is called after
                ' MaterialList is set.
                If RaBAl.Checked = True Then
                    MaterialList = CType(FindMatName("铝板", "材料类别"), String())
                    ' The first ten controls in PanelMat are cast to ComboBox, so any other
                    ' control type there makes CType throw.
                    For n = 1 To 10
                        FillCob(CType(PanelMat.Controls(n - 1), ComboBox))
                    Next n
                    FillCob(CobMattop)
                End If
                ' Exactly ten lines are consumed here whether or not the aluminium refill ran.
                For n = 1 To 10
                    PanelMat.Controls(n - 1).Text = StrPass(sr1.ReadLine)
                Next n
                TxtBotTheta.Text = StrPass(sr1.ReadLine)
                TxtCBot.Text = StrPass(sr1.ReadLine)
                CobMatBot.Text = StrPass(sr1.ReadLine)
                ChBMatSameB.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                RaBFeBot.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                RaBAlBot.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                If RaBAlBot.Checked = True Then
                    ' The same refill is done for the bottom section combos; CobMattop is not
                    ' refilled on this path.
                    MaterialList = CType(FindMatName("铝板", "材料类别"), String())
                    For n = 1 To 10
                        FillCob(CType(PanelMatBot.Controls(n - 1), ComboBox))
                    Next n
                End If
                For n = 1 To 10
                    PanelMatBot.Controls(n - 1).Text = StrPass(sr1.ReadLine)
                Next n
                TxtNbot.Text = StrPass(sr1.ReadLine)
                RichHbot.Text = StrPass(sr1.ReadLine)
                RichDeltnBot.Text = StrPass(sr1.ReadLine)

                CobTopTube.Text = StrPass(sr1.ReadLine)
                TxtDoTop.Text = StrPass(sr1.ReadLine)
                CobBotTube.Text = StrPass(sr1.ReadLine)
                TxtDoBot.Text = StrPass(sr1.ReadLine)

                RaBCone.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                RaBArc.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                RaBPlate.Checked = CType(StrPass(sr1.ReadLine), Boolean)

                TxtTopTheta.Text = StrPass(sr1.ReadLine)
                CobConeName.Text = StrPass(sr1.ReadLine)
                TxtRn.Text = StrPass(sr1.ReadLine)

                CobPLname.Text = StrPass(sr1.ReadLine)
                Txtdeltntop.Text = StrPass(sr1.ReadLine)
                TxtCtop.Text = StrPass(sr1.ReadLine)
                TxtNbeam.Text = StrPass(sr1.ReadLine)
                ' The beam width is held in a local variable and written after the top-material
                ' and steel-section combos are set. That way the saved value is the one left in
                ' TxtWbeam.
                Dim StrWbeam As String = StrPass(sr1.ReadLine)

                ' TxtTemp and Txtdeltntop are already loaded at this point, so the top-material
                ' handler, if it fires, passes its empty-field checks.
                CobMattop.Text = StrPass(sr1.ReadLine)

                CobSteelStyle.Text = StrPass(sr1.ReadLine)
                CobSteelID.Text = StrPass(sr1.ReadLine)
                TxtWbeam.Text = StrWbeam
                CobLsteel.Text = StrPass(sr1.ReadLine)

                ChBjiaogang.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                TxtJiaoL1.Text = StrPass(sr1.ReadLine)
                TxtJiaot1.Text = StrPass(sr1.ReadLine)
                TxtJiaoL2.Text = StrPass(sr1.ReadLine)
                TxtJiaot2.Text = StrPass(sr1.ReadLine)
                ChBdianban.Checked = CType(StrPass(sr1.ReadLine), Boolean)
                TxtDelt1nrn.Text = StrPass(sr1.ReadLine)
                TxtLsnrn.Text = StrPass(sr1.ReadLine)
                TxtBrn.Text = StrPass(sr1.ReadLine)
                TxtTrn.Text = StrPass(sr1.ReadLine)
                Txthrn.Text = StrPass(sr1.ReadLine)
                TxtDeltjinrn.Text = StrPass(sr1.ReadLine)
                TxtDbrn.Text = StrPass(sr1.ReadLine)
                TxtNear.Text = StrPass(sr1.ReadLine)
                TxtHsrn.Text = StrPass(sr1.ReadLine)
                CobMatReinCircle.Text = StrPass(sr1.ReadLine)

                ' CobMat is set before the five property boxes, so the saved values overwrite
                ' anything its selection handler fills in.
                CobMat.Text = StrPass(sr1.ReadLine)

                TxtRouDui.Text = StrPass(sr1.ReadLine)
                TxtRouReal.Text = StrPass(sr1.ReadLine)
                TxtAngleAn.Text = StrPass(sr1.ReadLine)
                TxtAngleIn.Text = StrPass(sr1.ReadLine)
                TxtAngleWall.Text = StrPass(sr1.ReadLine)

            Loop While False
        Catch ex As Exception
            ' The full exception text is shown. Controls loaded before the failing line keep their
            ' new values.
            MsgBox(ex.ToString)
        End Try
        ' This message is printed whether the read finished or stopped on an error.
        Console.WriteLine("The end of the stream has been reached.")
        ' Close runs on both success and a caught error, because the Catch handles every exception
        ' raised inside the Try.
        sr1.Close()
    End Sub

End Class
