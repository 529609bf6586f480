' Material combo boxes on this form turn a chosen material into property values. Bulk-material
' boxes look values up through ReadData. Plate and bolt boxes either write fixed numbers or call
' CalE, CalSigA, CalRou and CalC2 with the design temperature and a thickness, and the results go
' into form-level fields and text boxes. Button6 restores a saved .lcS input file by reading one
' line per control in a fixed order. Setting a combo box's Text during loading can raise these
' change handlers, so the load order matters: temperature and thickness boxes are filled before
' the material boxes that read them, and saved property values are written last so they replace
' what the handlers computed.
Imports System.IO

Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form

#Region "Event"
    ''' <summary>
    ''' Fills the bulk-material property boxes for the selected material, unless the manual-entry
    ''' item is chosen.
    ''' </summary>
    Private Sub CobMat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMat.SelectedIndexChanged
        ' Comparisons evaluate left to right, so this reads as (CobMat.Text = "手动输入") = False,
        ' which is true for every item except the manual-entry one.
        If CobMat.Text = "手动输入" = False Then
            ' Each ReadData call takes one column of the bulk-material table from the row whose
            ' name column equals the selected text; the results are kept in the form fields
            ' RouDui, Posai, PosaiP, RouReal and AngleAnXi as well as shown below.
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
        Else
            ' For manual entry only the text boxes are emptied for typing; the five fields keep
            ' whatever values they last held.
            TxtRouDui.Text = ""
            TxtRouReal.Text = ""
            TxtAngleAn.Text = ""
            TxtAngleIn.Text = ""
            TxtAngleWall.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' TextChanged fires both on typing and on programmatic assignment, including the file load;
    ''' any text other than the two listed names leaves the E, allowable stress and density boxes as
    ''' they were.
    ''' </summary>
    Private Sub CobMatMain_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatMain.TextChanged
        Select Case Me.CobMatMain.Text
            Case "Q235B"
                ' Only Q235B gets a temperature-dependent value, and CalEMatTemp receives the
                ' temperature text box itself, so TxtTemp should be filled first; the file load
                ' sets it well before CobMatMain. The 5052(LF2) case writes fixed numbers whatever
                ' the temperature.
                Me.TxtEmain.Text = CalEMatTemp("Q235B", Me.TxtTemp)
                ' Integer literals go into Text through implicit conversion, e.g. 130 becomes
                ' "130".
                Me.TxtSigMainA.Text = 130
                Me.TxtRouMain.Text = 7850
            Case "5052(LF2)"
                Me.TxtEmain.Text = 67800
                Me.TxtSigMainA.Text = 42
                Me.TxtRouMain.Text = 2700
        End Select
    End Sub

    ''' <summary>
    ''' Same fixed two-material table as CobMatMain_TextChanged, written to the skirt's boxes.
    ''' </summary>
    Private Sub CobMatSkirt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatSkirt.TextChanged
        Select Case Me.CobMatSkirt.Text
            Case "Q235B"
                Me.TxtEskirt.Text = CalEMatTemp("Q235B", Me.TxtTemp)
                Me.TxtSigSkirtA.Text = 130
                Me.TxtRouSkirt.Text = 7850
            Case "5052(LF2)"
                Me.TxtEskirt.Text = 67800
                Me.TxtSigSkirtA.Text = 42
                Me.TxtRouSkirt.Text = 2700
        End Select
    End Sub

    ''' <summary>
    ''' Same two-material table again, written to the bottom section's boxes.
    ''' </summary>
    Private Sub CobMatBot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatBot.TextChanged
        Select Case Me.CobMatBot.Text
            Case "Q235B"
                Me.TxtEbot.Text = CalEMatTemp("Q235B", Me.TxtTemp)
                Me.TxtSigBotA.Text = 130
                Me.TxtRouBot.Text = 7850
            Case "5052(LF2)"
                Me.TxtEbot.Text = 67800
                Me.TxtSigBotA.Text = 42
                Me.TxtRouBot.Text = 2700
        End Select
    End Sub

    ''' <summary>
    ''' Roof material handler: it needs both the design temperature and the roof thickness, and it
    ''' stops with a message if either box is empty, leaving the previous property values in place.
    ''' </summary>
    Private Sub CobMattop_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMattop.SelectedIndexChanged
        If Me.TxtTemp.Text = "" Then
            MsgBox("请输入设计温度！", 0, "料仓计算")
            Exit Sub
        Else
            ' Temp is a form-level field shared by all plate-material handlers; each handler
            ' refreshes it from TxtTemp instead of relying on an earlier value.
            Temp = InputTxt(Me.TxtTemp, "设计温度")
        End If
        If Me.Txtdeltntop.Text = "" Then
            MsgBox("请输入仓顶厚度！", 0, "料仓计算")
            Exit Sub
        Else
            deltntop = InputTxt(Me.Txtdeltntop, "仓顶壁厚")
        End If
        ' ChangeName combines the selected name, the thickness and the RaBFe radio button into the
        ' ID passed to every Cal* call below, so one name can yield different properties at
        ' different thicknesses.
        MatNameTopID = ChangeName(Me.CobMattop.Text, deltntop, Me.RaBFe)

        ' An empty selection clears the three boxes instead of looking up properties.
        If Me.CobMattop.Text = "" Then
            Me.TxtEtop.Text = ""
            Me.TxtSigtopA.Text = ""
            Me.TxtRoutop.Text = ""
        Else
            Etop = CalE(MatNameTopID, Temp, Me.RaBFe)
            SigtopA = CalSigA(MatNameTopID, Temp, Me.RaBFe)
            Routop = CalRou(MatNameTopID, Me.RaBFe)
            Me.TxtEtop.Text = Etop.ToString
            Me.TxtSigtopA.Text = SigtopA.ToString
            Me.TxtRoutop.Text = Routop.ToString
            ' C2Top is computed only in this handler and is not shown in any text box.
            C2Top = CalC2(MatNameTopID, Me.RaBFe)
        End If
    End Sub

    ''' <summary>
    ''' Base-ring counterpart of the roof handler, using DeltBase and RaBFeSkirt; it has no
    ''' empty-selection branch before the lookups.
    ''' </summary>
    Private Sub CobMatBase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatBase.SelectedIndexChanged
        If Me.TxtTemp.Text = "" Then
            MsgBox("请输入设计温度！", 0, "料仓计算")
            Exit Sub
        Else
            Temp = InputTxt(Me.TxtTemp, "设计温度")
        End If
        If Me.TxtDeltBase.Text = "" Then
            MsgBox("请输入基础环厚度！", 0, "料仓计算")
            Exit Sub
        Else
            DeltBase = InputTxt(Me.TxtDeltBase, "基础环厚度")
        End If
        MatNameBaseID = ChangeName(Me.CobMatBase.Text, DeltBase, Me.RaBFeSkirt)
        EBase = CalE(MatNameBaseID, Temp, Me.RaBFeSkirt)
        SigBaseA = CalSigA(MatNameBaseID, Temp, Me.RaBFeSkirt)
        RouBase = CalRou(MatNameBaseID, Me.RaBFeSkirt)
        Me.TxtEBase.Text = EBase.ToString
        Me.TxtSigBaseA.Text = SigBaseA.ToString
        Me.TxtRouBase.Text = RouBase.ToString
    End Sub

    ''' <summary>
    ''' Rib plate handler: same temperature and thickness checks, but only E and allowable stress
    ''' are looked up, with no density.
    ''' </summary>
    Private Sub CobMatJin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatJin.SelectedIndexChanged
        If Me.TxtTemp.Text = "" Then
            MsgBox("请输入设计温度！", 0, "料仓计算")
            Exit Sub
        Else
            Temp = InputTxt(Me.TxtTemp, "设计温度")
        End If
        If Me.TxtDeltJin.Text = "" Then
            MsgBox("请输入筋板厚度！", 0, "料仓计算")
            Exit Sub
        Else
            DeltJin = InputTxt(Me.TxtDeltJin, "筋板厚度")
        End If
        MatNameJinID = ChangeName(Me.CobMatJin.Text, DeltJin, Me.RaBFeSkirt)
        EJin = CalE(MatNameJinID, Temp, Me.RaBFeSkirt)
        SigJinA = CalSigA(MatNameJinID, Temp, Me.RaBFeSkirt)
        Me.TxtEJin.Text = EJin.ToString
        Me.TxtSigJinA.Text = SigJinA.ToString
    End Sub

    ''' <summary>
    ''' Cover plate handler: only the allowable stress is derived from the material ID.
    ''' </summary>
    Private Sub CobMatGai_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatGai.SelectedIndexChanged
        If Me.TxtTemp.Text = "" Then
            MsgBox("请输入设计温度！", 0, "料仓计算")
            Exit Sub
        Else
            Temp = InputTxt(Me.TxtTemp, "设计温度")
        End If
        If Me.TxtDeltGai.Text = "" Then
            MsgBox("请输入盖板厚度！", 0, "料仓计算")
            Exit Sub
        Else
            DeltGai = InputTxt(Me.TxtDeltGai, "盖板厚度")
        End If
        MatNameGaiID = ChangeName(Me.CobMatGai.Text, DeltGai, Me.RaBFeSkirt)
        SigGaiA = CalSigA(MatNameGaiID, Temp, Me.RaBFeSkirt)
        Me.TxtSigGaiA.Text = SigGaiA.ToString
    End Sub

    ''' <summary>
    ''' Bolt material sets only the allowable stress, with fixed values for Q235 and Q345; other
    ''' text leaves the box unchanged.
    ''' </summary>
    Private Sub CobMatbolt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatBolt.TextChanged
        Select Case Me.CobMatBolt.Text
            Case "Q235"
                Me.TxtSigBoltA.Text = 147
            Case "Q345"
                Me.TxtSigBoltA.Text = 170
        End Select
    End Sub


#End Region

#Region "press button and load input file"

    ''' <summary>
    ''' The .lcS file carries no field names. The k-th line always goes to the k-th control read
    ''' below, so adding, removing or reordering a read changes the file format.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim sFilePath As String
        Dim openFile As New OpenFileDialog
        Dim sr As StreamReader
        Dim i As Integer
        openFile.InitialDirectory = Application.StartupPath
        openFile.Filter = "料仓原始参数 文件 (*.lcS)|*.lcS"
        openFile.FilterIndex = 0
        If openFile.ShowDialog = DialogResult.Cancel Then
            '用户按了"取消",则退出  
            Exit Sub
        End If
        sFilePath = openFile.FileName
        ' The reader is opened before the Try, so only errors raised while reading and assigning
        ' are caught below.
        sr = System.IO.File.OpenText(sFilePath)
        Try
            ' Each line passes through StrPass before use. Lines assigned to Checked are converted
            ' implicitly from text such as "True" or "False" to Boolean.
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

            ' When the main body is aluminium, the ten plate combo boxes and the roof box are
            ' refilled with the aluminium list first, so the names read next can match items in
            ' those lists.
            If RaBAl.Checked = True Then
                MaterialList = FindMatName("铝板", "材料类别")
                For i = 1 To 10
                    FillCob(PanelMat.Controls(i - 1))
                Next
                FillCob(CobMattop)
            End If

            ' The ten lines go to PanelMat's controls at indexes 0 to 9 in its Controls collection
            ' order, which must stay in step with the file.
            For i = 1 To 10
                PanelMat.Controls(i - 1).Text = StrPass(sr.ReadLine())
            Next

            TxtNSkirt.Text = StrPass(sr.ReadLine())
            RichSkirt.Text = StrPass(sr.ReadLine())
            RichDeltnSkirt.Text = StrPass(sr.ReadLine())
            RichSkirtMH.Text = StrPass(sr.ReadLine())
            RichSkirtPlat.Text = StrPass(sr.ReadLine())
            RichSkirtHeat.Text = StrPass(sr.ReadLine())
            RichSkirtInM.Text = StrPass(sr.ReadLine())
            TxtCskirt.Text = StrPass(sr.ReadLine())

            TxtAngleSkirt.Text = StrPass(sr.ReadLine())
            RaBduijie.Checked = StrPass(sr.ReadLine())
            RaBdajie.Checked = StrPass(sr.ReadLine())

            CobMatSkirt.Text = StrPass(sr.ReadLine())
            ChBMatSameS.Checked = StrPass(sr.ReadLine())
            RaBFeSkirt.Checked = StrPass(sr.ReadLine())
            RaBAlSkirt.Checked = StrPass(sr.ReadLine())

            ' Same refill for the skirt panel and for the base, rib and cover combo boxes, whose
            ' lookups use the skirt radio buttons.
            If RaBAlSkirt.Checked = True Then
                MaterialList = FindMatName("铝板", "材料类别")
                For i = 1 To 10
                    FillCob(PanelMatSkirt.Controls(i - 1))
                Next
                FillCob(CobMatBase)
                FillCob(CobMatJin)
                FillCob(CobMatGai)
            End If

            For i = 1 To 10
                PanelMatSkirt.Controls(i - 1).Text = StrPass(sr.ReadLine())
            Next

            ChkBoxRtube.Checked = StrPass(sr.ReadLine())
            TxtHskirthh.Text = StrPass(sr.ReadLine())
            TxtSlm1.Text = StrPass(sr.ReadLine())
            TxtSbm1.Text = StrPass(sr.ReadLine())
            TxtSdeltm1.Text = StrPass(sr.ReadLine())
            TxtSlm2.Text = StrPass(sr.ReadLine())
            TxtSbm2.Text = StrPass(sr.ReadLine())
            TxtSdeltm2.Text = StrPass(sr.ReadLine())
            TxtBotTheta.Text = StrPass(sr.ReadLine())
            TxtCBot.Text = StrPass(sr.ReadLine())

            CobMatBot.Text = StrPass(sr.ReadLine())
            ChBMatSameB.Checked = StrPass(sr.ReadLine())
            RaBFeBot.Checked = StrPass(sr.ReadLine())
            RaBAlBot.Checked = StrPass(sr.ReadLine())

            ' Bottom-section refill; only the panel's ten boxes depend on it.
            If RaBAlBot.Checked = True Then
                MaterialList = FindMatName("铝板", "材料类别")
                For i = 1 To 10
                    FillCob(PanelMatBot.Controls(i - 1))
                Next
            End If

            For i = 1 To 10
                PanelMatBot.Controls(i - 1).Text = StrPass(sr.ReadLine())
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
            ' Roof thickness is set before CobMattop so the roof material handler finds it filled.
            Txtdeltntop.Text = StrPass(sr.ReadLine())
            TxtCtop.Text = StrPass(sr.ReadLine())

            TxtNbeam.Text = StrPass(sr.ReadLine())
            ' The beam value is read here but assigned to TxtWbeam only after the roof material,
            ' section style and section ID boxes are set. The file's value then remains even if
            ' changing those boxes alters TxtWbeam.
            Dim StrWbeam As String = StrPass(sr.ReadLine())
            ' Setting the roof material can raise CobMattop_SelectedIndexChanged, which by this
            ' point finds temperature and roof thickness filled.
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

            ' Base-ring thickness comes before CobMatBase so its change handler can use it.
            TxtDeltBase.Text = StrPass(sr.ReadLine())
            TxtDiBase.Text = StrPass(sr.ReadLine())
            TxtDoBase.Text = StrPass(sr.ReadLine())
            CobMatBase.Text = StrPass(sr.ReadLine())
            TxtbBase.Text = StrPass(sr.ReadLine())
            ChBRib.Checked = StrPass(sr.ReadLine())
            TxtLBase.Text = StrPass(sr.ReadLine())
            CobMatBolt.Text = StrPass(sr.ReadLine())
            TxtCBolt.Text = StrPass(sr.ReadLine())
            CobBoltID.Text = StrPass(sr.ReadLine())
            TxtNBolt.Text = StrPass(sr.ReadLine())

            ' The rib material is held back until TxtDeltJin is filled, because
            ' CobMatJin_SelectedIndexChanged exits without a rib thickness; the cover material
            ' below is delayed for the same reason.
            Dim sMatJin As String = StrPass(sr.ReadLine())
            TxtNJin.Text = StrPass(sr.ReadLine())
            TxtLkJin.Text = StrPass(sr.ReadLine())
            TxtL2Jin.Text = StrPass(sr.ReadLine())
            TxtDeltJin.Text = StrPass(sr.ReadLine())
            CobMatJin.Text = sMatJin

            RaBFen.Checked = StrPass(sr.ReadLine())
            RaBHuan.Checked = StrPass(sr.ReadLine())
            Dim sMatGai As String = StrPass(sr.ReadLine())
            TxtDeltGai.Text = StrPass(sr.ReadLine())
            CobMatGai.Text = sMatGai
            Txtd3.Text = StrPass(sr.ReadLine())
            TxtL3.Text = StrPass(sr.ReadLine())
            ChBDian.Checked = StrPass(sr.ReadLine())
            TxtDeltDian.Text = StrPass(sr.ReadLine())
            Txtd2.Text = StrPass(sr.ReadLine())
            TxtL4.Text = StrPass(sr.ReadLine())

            ' These saved allowable stresses and moduli are applied after all material boxes, so
            ' they replace values the change handlers computed or fixed above.
            TxtSigBaseA.Text = StrPass(sr.ReadLine())
            TxtSigBoltA.Text = StrPass(sr.ReadLine())
            TxtSigJinA.Text = StrPass(sr.ReadLine())
            TxtSigGaiA.Text = StrPass(sr.ReadLine())
            TxtEBase.Text = StrPass(sr.ReadLine())
            TxtEJin.Text = StrPass(sr.ReadLine())
            ' Setting CobMat can trigger the bulk-material lookup. The five saved values that
            ' follow then overwrite its results, which also restores typed values when the
            ' manual-entry item was saved.
            CobMat.Text = StrPass(sr.ReadLine())
            TxtRouDui.Text = StrPass(sr.ReadLine())
            TxtRouReal.Text = StrPass(sr.ReadLine())
            TxtAngleAn.Text = StrPass(sr.ReadLine())
            TxtAngleIn.Text = StrPass(sr.ReadLine())
            TxtAngleWall.Text = StrPass(sr.ReadLine())

        Catch ex As Exception
            ' Any failure, including a value that cannot convert, shows the exception text and
            ' skips the remaining lines; controls already set keep their loaded values.
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        ' Runs after both a normal finish and a caught exception, since the Catch does not
        ' rethrow.
        sr.Close()


    End Sub

#End Region

End Class
