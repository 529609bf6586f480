' Fills material-property boxes from combo-box choices and reloads a saved input file into the
' form's controls. The bulk-material choice fetches five properties through ReadData. The main and
' bottom plate choices set modulus, allowable stress and density from CalEMatTemp or fixed
' numbers. The top-plate choice needs design temperature and top thickness before CalE, CalSigA,
' CalRou and CalC2 run. The open handler reads one line per control in a fixed order, so the file
' must be written in exactly that order; setting combo text while loading can fire these same
' handlers.
Partial Public Class FrmEarSupport
    Inherits System.Windows.Forms.Form

#Region "First"
    Private Sub CobMat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMat.SelectedIndexChanged
        ' The manual-entry choice empties the five boxes for typing and exits, so RouDui, Posai,
        ' PosaiP, RouReal and AngleAnXi keep whatever values they held before.
        If CobMat.Text = "手动输入" Then
            TxtRouDui.Text = ""
            TxtRouReal.Text = ""
            TxtAngleAn.Text = ""
            TxtAngleIn.Text = ""
            TxtAngleWall.Text = ""
            Exit Sub

        End If
        ' The five lookups pass the same last three arguments, the selected name included, and
        ' differ only in the first. Results go into form-level fields as well as into the boxes
        ' below.
        RouDui = ReadData("堆积密度", "名称", CobMat.Text, "松散物料参数")
        Posai = ReadData("内摩擦角", "名称", CobMat.Text, "松散物料参数")
        PosaiP = ReadData("壁面摩擦角", "名称", CobMat.Text, "松散物料参数")
        RouReal = ReadData("真密度", "名称", CobMat.Text, "松散物料参数")
        AngleAnXi = ReadData("安息角", "名称", CobMat.Text, "松散物料参数")
        TxtRouDui.Text = RouDui.ToString
        TxtRouReal.Text = RouReal.ToString
        TxtAngleAn.Text = AngleAnXi.ToString
        TxtAngleIn.Text = Posai.ToString
        TxtAngleWall.Text = PosaiP.ToString
    End Sub

#End Region

#Region "Second"

    Private Sub CobMatMain_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatMain.TextChanged
        ' Only these two names are handled; any other text leaves the three boxes as they were.
        ' For Q235B only the modulus depends on TxtTemp, through CalEMatTemp, while 130 and 7850
        ' are fixed. For 5052(LF2) all three values are fixed. The numbers are assigned to Text by
        ' implicit conversion.
        Select Case CobMatMain.Text
            Case "Q235B"
                TxtEmain.Text = CalEMatTemp("Q235B", TxtTemp)
                TxtSigMainA.Text = 130
                TxtRouMain.Text = 7850
            Case "5052(LF2)"
                TxtEmain.Text = 67800
                TxtSigMainA.Text = 42
                TxtRouMain.Text = 2700
        End Select
    End Sub
#End Region

#Region "Third"
    Private Sub CobMatBot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatBot.TextChanged
        ' Mirrors the main-plate handler but writes the bottom boxes, with the same two names and
        ' the same values.
        Select Case CobMatBot.Text
            Case "Q235B"
                TxtEbot.Text = CalEMatTemp("Q235B", TxtTemp)
                TxtSigBotA.Text = 130
                TxtRouBot.Text = 7850
            Case "5052(LF2)"
                TxtEbot.Text = 67800
                TxtSigBotA.Text = 42
                TxtRouBot.Text = 2700

        End Select
    End Sub

    Private Sub CobMattop_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMattop.SelectedIndexChanged
        ' Both temperature and top thickness must be present before ChangeName and the property
        ' functions run. Exiting here leaves the top boxes and fields unchanged.
        If TxtTemp.Text = "" Then
            MsgBox("请输入设计温度！", vbOKOnly, "料仓计算")
            Exit Sub

        End If
        Temp = InputTxt(TxtTemp, "设计温度")
        If Txtdeltntop.Text = "" Then
            MsgBox("请输入仓顶厚度！", vbOKOnly, "料仓计算")
            Exit Sub

        End If
        deltntop = InputTxt(Txtdeltntop, "仓顶壁厚")
        ' The ID comes from the chosen text, the thickness and the RaBFe state, and all four
        ' calculations below use it. The call happens even when the choice is empty.
        MatNameTopID = ChangeName(CobMattop.Text, deltntop, RaBFe)

        ' An empty choice only clears the boxes, so Etop, SigtopA, Routop and C2Top keep their
        ' earlier values.
        If CobMattop.Text = "" Then
            TxtEtop.Text = ""

            TxtSigtopA.Text = ""
            TxtRoutop.Text = ""
        Else
            Etop = CalE(MatNameTopID, Temp, RaBFe)
            SigtopA = CalSigA(MatNameTopID, Temp, RaBFe)
            Routop = CalRou(MatNameTopID, RaBFe)
            TxtEtop.Text = Etop.ToString
            TxtSigtopA.Text = SigtopA.ToString
            TxtRoutop.Text = Routop.ToString
            ' C2Top is stored for later use but is not shown on the form.
            C2Top = CalC2(MatNameTopID, RaBFe)
        End If
    End Sub
#End Region

#Region "New Add"

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim ow As New OpenFileDialog
        Dim steamname As String
        ow.InitialDirectory = Application.StartupPath
        ow.Filter = "料仓原始参数 文件 (*.lcE)|*.lcE"
        ow.FilterIndex = 0
        ' Cancel returns before any file is opened or any control is changed.
        If ow.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else

        End If
        steamname = ow.FileName
        ' The file is opened before the Try, so only errors during reading and assignment reach
        ' the message box below.
        Dim sr As System.IO.StreamReader = System.IO.File.OpenText(steamname)

        Dim ii As Integer
        Try
            ' Each ReadLine consumes exactly one line, so the position of a line in the file
            ' decides which control it fills. The Checked assignments depend on implicit
            ' string-to-Boolean conversion, so those lines must read as True or False.
            TxtProject.Text = StrPass(sr.ReadLine())
            TxtDesigner.Text = StrPass(sr.ReadLine())
            TxtEquipNum.Text = StrPass(sr.ReadLine())
            RabNew.Checked = StrPass(sr.ReadLine())
            RaBOld.Checked = StrPass(sr.ReadLine())
            RaBMatSelFe.Checked = StrPass(sr.ReadLine())
            RaBMatSelAl.Checked = StrPass(sr.ReadLine())
            TxtDi.Text = StrPass(sr.ReadLine())
            TxtP0.Text = StrPass(sr.ReadLine())
            TxtPout.Text = StrPass(sr.ReadLine())
            TxtTemp.Text = StrPass(sr.ReadLine())
            TxtWeldFi.Text = StrPass(sr.ReadLine())
            TxtH00.Text = StrPass(sr.ReadLine())
            TxtHmat.Text = StrPass(sr.ReadLine())
            TxtMme.Text = StrPass(sr.ReadLine())
            TxtLeme.Text = StrPass(sr.ReadLine())
            TxtLiveTop.Text = StrPass(sr.ReadLine())
            TxtEquipTop.Text = StrPass(sr.ReadLine())
            TxtWindP.Text = StrPass(sr.ReadLine())
            CobWindABC.Text = StrPass(sr.ReadLine())
            TxtPsnow.Text = StrPass(sr.ReadLine())
            CobSeisDu.Text = StrPass(sr.ReadLine())
            CobJinYuan.Text = StrPass(sr.ReadLine())
            CobChangDi.Text = StrPass(sr.ReadLine())
            CobSeisDuOld.Text = StrPass(sr.ReadLine())
            CobJinYuanOld.Text = StrPass(sr.ReadLine())
            CobChangDiOld.Text = StrPass(sr.ReadLine())
            CobSeisDuNB.Text = StrPass(sr.ReadLine())
            TxtZitaNB.Text = StrPass(sr.ReadLine())
            CobINB.Text = StrPass(sr.ReadLine())
            ChBMH.Checked = StrPass(sr.ReadLine())
            TxtMHtotal.Text = StrPass(sr.ReadLine())
            ChBPlat.Checked = StrPass(sr.ReadLine())
            TxtPlattotal.Text = StrPass(sr.ReadLine())
            ChBHeat.Checked = StrPass(sr.ReadLine())
            TxtHeattotal.Text = StrPass(sr.ReadLine())
            ChBInM.Checked = StrPass(sr.ReadLine())
            TxtInMtotal.Text = StrPass(sr.ReadLine())
            TxtNmain.Text = StrPass(sr.ReadLine())
            RichMain.Text = StrPass(sr.ReadLine())
            RichDeltnMain.Text = StrPass(sr.ReadLine())
            RichMainMH.Text = StrPass(sr.ReadLine())
            RichMainPlat.Text = StrPass(sr.ReadLine())
            RichMainHeat.Text = StrPass(sr.ReadLine())
            RichMainInM.Text = StrPass(sr.ReadLine())
            CobMatMain.Text = StrPass(sr.ReadLine())
            TxtCmain.Text = StrPass(sr.ReadLine())
            ChBMatSame.Checked = StrPass(sr.ReadLine())
            RaBFe.Checked = StrPass(sr.ReadLine())
            RaBAl.Checked = StrPass(sr.ReadLine())
            ' The RaBAl line has already been read at this point. When it is checked, the ten
            ' panel combos and CobMattop are refilled from the aluminium list before their text is
            ' set, so the loaded names match that list.
            If RaBAl.Checked Then
                MaterialList = FindMatName("铝板", "材料类别")
                For ii = 1 To 10
                    ' Relies on PanelMat holding at least ten controls; indices 0 to 9 follow the
                    ' panel's collection order.
                    FillCob(PanelMat.Controls(ii - 1))
                Next
                FillCob(CobMattop)

            End If
            ' Ten lines are read whatever the material type, keeping the following lines aligned.
            For ii = 1 To 10
                PanelMat.Controls(ii - 1).Text = StrPass(sr.ReadLine())
            Next
            TxtBotTheta.Text = StrPass(sr.ReadLine())
            TxtCBot.Text = StrPass(sr.ReadLine())

            CobMatBot.Text = StrPass(sr.ReadLine())
            ChBMatSameB.Checked = StrPass(sr.ReadLine())
            RaBFeBot.Checked = StrPass(sr.ReadLine())
            RaBAlBot.Checked = StrPass(sr.ReadLine())

            ' Same refill as above for the bottom panel, driven by the RaBAlBot line read just
            ' before.
            If RaBAlBot.Checked Then
                MaterialList = FindMatName("铝板", "材料类别")
                For ii = 1 To 10
                    FillCob(PanelMatBot.Controls(ii - 1))
                Next
            End If
            For ii = 1 To 10
                PanelMatBot.Controls(ii - 1).Text = StrPass(sr.ReadLine())
            Next
            TxtNbot.Text = StrPass(sr.ReadLine())
            RichHbot.Text = StrPass(sr.ReadLine())
            RichDeltnBot.Text = StrPass(sr.ReadLine())
            CobTopTube.Text = StrPass(sr.ReadLine())
            TxtDoTop.Text = StrPass(sr.ReadLine())
            CobBotTube.Text = StrPass(sr.ReadLine())
            TxtDoBot.Text = StrPass(sr.ReadLine())

            RaBCone.Checked = StrPass(sr.ReadLine())
            RaBArc.Checked = StrPass(sr.ReadLine())
            RaBPlate.Checked = StrPass(sr.ReadLine())
            TxtTopTheta.Text = StrPass(sr.ReadLine())

            CobConeName.Text = StrPass(sr.ReadLine())
            TxtRn.Text = StrPass(sr.ReadLine())
            CobPLname.Text = StrPass(sr.ReadLine())
            Txtdeltntop.Text = StrPass(sr.ReadLine())
            TxtCtop.Text = StrPass(sr.ReadLine())
            TxtNbeam.Text = StrPass(sr.ReadLine())
            ' The beam-width line is kept in a local and written only after the next three combo
            ' lines. This makes the file's value the final content of TxtWbeam even if setting
            ' those combos changes it.
            Dim StrWbeam As String = StrPass(sr.ReadLine())
            ' Setting this text can raise the top handler; TxtTemp and Txtdeltntop are already
            ' loaded, so its checks pass when the file holds both.
            CobMattop.Text = StrPass(sr.ReadLine())
            CobSteelStyle.Text = StrPass(sr.ReadLine())
            CobSteelID.Text = StrPass(sr.ReadLine())
            TxtWbeam.Text = StrWbeam
            CobLsteel.Text = StrPass(sr.ReadLine())
            ChBjiaogang.Checked = StrPass(sr.ReadLine())
            TxtJiaoL1.Text = StrPass(sr.ReadLine())
            TxtJiaot1.Text = StrPass(sr.ReadLine())
            TxtJiaoL2.Text = StrPass(sr.ReadLine())
            TxtJiaot2.Text = StrPass(sr.ReadLine())
            TxtL2ear.Text = StrPass(sr.ReadLine())
            TxtS1ear.Text = StrPass(sr.ReadLine())
            TxtDbrn.Text = StrPass(sr.ReadLine())
            TxtNear.Text = StrPass(sr.ReadLine())
            TxtHsrn.Text = StrPass(sr.ReadLine())
            ' CobMat is set before its five property lines, so the saved values overwrite anything
            ' its handler writes, including the clearing done for manual entry.
            CobMat.Text = StrPass(sr.ReadLine())
            TxtRouDui.Text = StrPass(sr.ReadLine())
            TxtRouReal.Text = StrPass(sr.ReadLine())
            TxtAngleAn.Text = StrPass(sr.ReadLine())
            TxtAngleIn.Text = StrPass(sr.ReadLine())
            TxtAngleWall.Text = StrPass(sr.ReadLine())

        Catch ex As Exception
            ' Any exception stops loading partway; controls set before the failure keep their new
            ' values.
            MsgBox(ex.ToString)
        End Try
        ' This line runs whether or not an exception occurred, and the reader is then closed.
        Console.WriteLine("The end of the stream has been reached.")
        sr.Close()
    End Sub

#End Region

End Class
