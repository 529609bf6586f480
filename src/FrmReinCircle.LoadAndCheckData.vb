' The load handler centers the form, fills the seismic and site drop-downs with fixed choices and
' loads material, bulk-media, nozzle and angle-steel names into their combo boxes, then disables
' tabs 1 to 4. The check button re-creates a check file in the startup folder, reads each input
' text box into shared module variables through InputTxt, and then either opens FrmError or
' reports complete data and deletes the file. Txterror is shared state that is reset before the
' reads and tested after them. Two TextChanged handlers show only the first n controls of paired
' panels for the shell and cone segment counts.
Imports LiaoCang.ModuleVariable
Imports System.IO
Partial Public Class FrmReinCircle
    Inherits System.Windows.Forms.Form

    Private Sub FrmReinCircle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myscr = System.Windows.Forms.Screen.PrimaryScreen
        ' Centers the form in the primary screen's working area; for example, a right edge of 1920
        ' and a width of 800 give Left = 560.
        Me.Left = CInt((myscr.WorkingArea.Right - Me.Width) / 2)           '窗体位置控制
        Me.Top = CInt((myscr.WorkingArea.Bottom - Me.Height) / 2)
        Txterror = False

        CobSeisDuNB.Items.Add("0.1g")
        CobSeisDuNB.Items.Add("0.15g")
        CobSeisDuNB.Items.Add("0.2g")
        CobSeisDuNB.Items.Add("0.3g")
        CobSeisDuNB.Items.Add("0.4g")
        ' DropDownList style keeps the user to the listed entries, so later code sees only these
        ' strings.
        Me.CobSeisDuNB.DropDownStyle = ComboBoxStyle.DropDownList
        CobINB.Items.Add("1.0")
        CobINB.Items.Add("1.1")
        CobINB.Items.Add("1.2")
        Me.CobINB.DropDownStyle = ComboBoxStyle.DropDownList
        CobSeisDu.Items.Add("0.1g")
        CobSeisDu.Items.Add("0.15g")
        CobSeisDu.Items.Add("0.2g")
        CobSeisDu.Items.Add("0.3g")
        CobSeisDu.Items.Add("0.4g")
        Me.CobSeisDu.DropDownStyle = ComboBoxStyle.DropDownList
        CobChangDi.Items.Add("Ⅰ类")
        CobChangDi.Items.Add("Ⅱ类")
        CobChangDi.Items.Add("Ⅲ类")
        CobChangDi.Items.Add("Ⅳ类")
        Me.CobChangDi.DropDownStyle = ComboBoxStyle.DropDownList
        CobJinYuan.Items.Add("第一组")
        CobJinYuan.Items.Add("第二组")
        CobJinYuan.Items.Add("第三组")
        Me.CobJinYuan.DropDownStyle = ComboBoxStyle.DropDownList
        CobSeisDuOld.Items.Add("7度")
        CobSeisDuOld.Items.Add("8度")
        CobSeisDuOld.Items.Add("9度")
        Me.CobSeisDuOld.DropDownStyle = ComboBoxStyle.DropDownList
        CobChangDiOld.Items.Add("Ⅰ类")
        CobChangDiOld.Items.Add("Ⅱ类")
        CobChangDiOld.Items.Add("Ⅲ类")
        CobChangDiOld.Items.Add("Ⅳ类")
        Me.CobChangDiOld.DropDownStyle = ComboBoxStyle.DropDownList
        CobJinYuanOld.Items.Add("近震")
        CobJinYuanOld.Items.Add("远震")
        Me.CobJinYuanOld.DropDownStyle = ComboBoxStyle.DropDownList


        ' Each list is assigned to its shared variable before the Fill call that follows, and that
        ' call is passed only the target combo box.
        MaterialList = FindMatName("钢板", "材料类别")
        FillCob(CobMattop)
        FillCob(CobMatReinCircle)


        MediaList = ReadMediaName("松散物料参数", "名称")
        FillCobMedia(CobMat)


        TubeList = ReadTubeName("接管", "接管规格")
        FillCobTube(CobTopTube)
        FillCobTube(CobBotTube)

        LsteelList = ReadLsteelName("角钢", "规格")
        FillCobLsteel(CobLsteel)
        Me.GroupBox5.Visible = False
        Me.GroupBox10.Visible = False
        ' The pages stay visible but cannot be edited, so only the first tab accepts input after
        ' loading.
        Me.TabControl1.TabPages(1).Enabled = False
        Me.TabControl1.TabPages(2).Enabled = False
        Me.TabControl1.TabPages(3).Enabled = False
        Me.TabControl1.TabPages(4).Enabled = False
    End Sub


    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Txterror = False
        Dim checkFile As System.IO.StreamWriter
        Try
            ' CreateText truncates any existing file, so every check starts from an empty file. If
            ' creation throws, the exception text is shown, checkFile stays Nothing, and the guard
            ' below skips Close.
            checkFile = System.IO.File.CreateText(Application.StartupPath & "\数据检查.ini")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")

        If Not checkFile Is Nothing Then
            checkFile.Close()
        End If

        Di = CDbl(InputTxt(TxtDi, "筒体内径"))
        Cmain = CDbl(InputTxt(Me.TxtCmain, "仓体腐蚀余量"))

        ' Only one roof form is read: a cone gives a top angle of 180 - 2·β, so β = 30 gives 150.
        ' An arc reads the radius instead, and with neither option selected no roof geometry is
        ' read.
        If Me.RaBCone.Checked = True Then
            BetaCone = CDbl(InputTxt(Me.TxtTopTheta, "锥顶母线升角"))
            TopTheta = 180 - 2 * BetaCone
        ElseIf Me.RaBArc.Checked = True Then
            Rn = CDbl(InputTxt(Me.TxtRn, "拱顶半径"))
        Else
        End If


        BotTheta = CDbl(InputTxt(Me.TxtBotTheta, "锥体锥角"))
        deltntop = CDbl(InputTxt(Me.Txtdeltntop, "仓顶壁厚"))
        ' CInt rounds to the nearest even integer, so "2.5" becomes 2.
        Nmain = CInt(InputTxt(Me.TxtNmain, "仓体分段数"))
        RouDui = CDbl(InputTxt(Me.TxtRouDui, "物料堆积重度"))
        Posai = CDbl(InputTxt(Me.TxtAngleIn, "物料内摩擦角"))
        PosaiP = CDbl(InputTxt(Me.TxtAngleWall, "物料与仓壁的摩擦角"))
        Temp = CDbl(InputTxt(Me.TxtTemp, "设计温度"))
        WeldFi = CDbl(InputTxt(Me.TxtWeldFi, "焊缝系数"))
        P0 = CDbl(InputTxt(Me.TxtP0, "设计压力"))

        Pout = CDbl(InputTxt(Me.TxtPout, "最大负压"))
        ' The negative pressure is stored as a magnitude, so -0.5 and 0.5 both become 0.5.
        Pout = Math.Abs(Pout)
        H00 = CDbl(InputTxt(Me.TxtH00, "裙座底到地面高"))
        Hmat = CDbl(InputTxt(Me.TxtHmat, "物料堆积高度"))
        Mme = CDbl(InputTxt(Me.TxtMme, "偏心质量"))
        Leme = CDbl(InputTxt(Me.TxtLeme, "偏心距离"))
        LiveTop = CDbl(InputTxt(Me.TxtLiveTop, "仓顶活载荷"))
        EquipTop = CDbl(InputTxt(Me.TxtEquipTop, "仓顶设备重"))

        '下部锥体
        NBot = CInt(InputTxt(Me.TxtNbot, "锥体分段数"))
        Cbot = CDbl(InputTxt(Me.TxtCBot, "锥体腐蚀余量"))


        '仓顶
        Etop = CDbl(InputTxt(Me.TxtEtop, "仓顶弹性模量"))
        SigtopA = CDbl(InputTxt(Me.TxtSigtopA, "仓顶材料许用应力"))
        Routop = CDbl(InputTxt(Me.TxtRoutop, "仓顶材料密度"))
        Ctop = CDbl(InputTxt(Me.TxtCtop, "仓顶腐蚀余量"))

        '支撑圈
        If Me.RaBPlate.Checked = True Then
            Wbeam = CDbl(InputTxt(Me.TxtWbeam, "加强筋截面模数"))
        Else
            Nbeam = CInt(InputTxt(Me.TxtNbeam, "加强筋数量"))
            Wbeam = CDbl(InputTxt(Me.TxtWbeam, "加强筋截面模数"))
        End If


        '环形支座
        If ChBdianban.Checked = True Then
            Delt1nrn = CDbl(InputTxt(Me.TxtDelt1nrn, "垫板圆筒厚度"))
            Lsnrn = CDbl(InputTxt(Me.TxtLsnrn, "垫板圆筒长度"))
        End If
        Brn = CDbl(InputTxt(Me.TxtBrn, "刚性环宽度"))
        Trn = CDbl(InputTxt(Me.TxtTrn, "刚性环厚度"))
        hrn = CDbl(InputTxt(Me.Txthrn, "耳座高度"))
        Dbrn = CDbl(InputTxt(Me.TxtDbrn, "螺栓中心圆直径"))
        Near = CInt(InputTxt(Me.TxtNear, "支座数量"))
        Deltjinrn = CDbl(InputTxt(Me.TxtDeltjinrn, "耳座筋板厚度"))
        Hsrn = CDbl(InputTxt(Me.TxtHsrn, "环形支座高度"))
        SigRCA = CDbl(InputTxt(Me.TxtSigRCA, "支座材料许用应力"))
        Ejinrn = CDbl(InputTxt(Me.TxtEJinrn, "支座材料弹性模量"))


        ' WindP is local and is discarded when the handler returns, so here it only goes through
        ' the same read and check as the other fields.
        Dim WindP As Double
        WindP = CDbl(InputTxt(Me.TxtWindP, "基本风压"))
        Psnow = CDbl(InputTxt(Me.TxtPsnow, "基本雪压"))


        ' A checked box skips its text box. An unchecked one reads the manually entered total.
        If ChBMH.Checked = True Then
        Else
            Mhtotal = CDbl(InputTxt(Me.TxtMHtotal, "人孔附件"))
        End If
        If ChBPlat.Checked = True Then
        Else
            Plattotal = CDbl(InputTxt(Me.TxtPlattotal, "平台扶梯"))
        End If
        If ChBHeat.Checked = True Then

        Else
            Heattotal = CDbl(InputTxt(Me.TxtHeattotal, "保温材料"))
        End If
        If ChBInM.Checked = True Then

        Else
            InMtotal = CDbl(InputTxt(Me.TxtInMtotal, "内件质量"))
        End If


        Dim frmerr As FrmError
        ' On success the check file is deleted. When errors are flagged, the file is left in place
        ' and FrmError is shown.
        If Txterror = True Then
            frmerr = New FrmError
            frmerr.Show()
        Else
            MsgBox("输入数据完整！", , "料仓计算")
            If File.Exists(Application.StartupPath & "\数据检查.ini") Then File.Delete(Application.StartupPath & "\数据检查.ini")
        End If

    End Sub



    Private Sub TxtNmain_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNmain.TextChanged
        If TxtNmain.Text = "" Then Exit Sub
        Dim i As Integer
        ' All ten rows are hidden first and then the first n are shown again. This relies on each
        ' panel holding at least ten child controls in Controls-collection order.
        For i = 1 To 10 Step 1
            Me.Panel1.Controls(i - 1).Visible = False
            Me.PanelMat.Controls(i - 1).Visible = False
        Next
        Dim n As Integer
        Try
            ' If conversion fails, a message is shown and n stays 0, so the Else branch resets the
            ' count.
            n = CInt(Me.TxtNmain.Text)
        Catch err As Exception
            MsgBox("数据输入有误！")
        End Try
        ' Out-of-range input falls back to 10; for example, "15" or "0" becomes "10". Assigning
        ' Text raises this handler again with "10", which then shows all ten rows.
        If n > 0 And n <= 10 Then
            For i = 1 To n Step 1
                Me.Panel1.Controls(i - 1).Visible = True
                Me.PanelMat.Controls(i - 1).Visible = True
            Next
        Else
            Me.TxtNmain.Text = "10"
            For i = 1 To 10 Step 1
                Me.Panel1.Controls(i - 1).Visible = True
                Me.PanelMat.Controls(i - 1).Visible = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the shell handler for the cone segments, driving Panel3 and PanelMatBot with the
    ''' same limit of 1 to 10 and the same reset to "10".
    ''' </summary>
    Private Sub TxtNbot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNbot.TextChanged
        If TxtNbot.Text = "" Then Exit Sub
        Dim i As Integer
        For i = 1 To 10 Step 1
            Me.Panel3.Controls(i - 1).Visible = False
            Me.PanelMatBot.Controls(i - 1).Visible = False
        Next
        Dim n As Integer
        Try
            n = CInt(Me.TxtNbot.Text)
        Catch err As Exception
            MsgBox("数据输入有误！")
        End Try
        If n > 0 And n <= 10 Then
            For i = 1 To n Step 1
                Me.Panel3.Controls(i - 1).Visible = True
                Me.PanelMatBot.Controls(i - 1).Visible = True
            Next
        Else
            Me.TxtNbot.Text = "10"
            For i = 1 To 10 Step 1
                Me.Panel3.Controls(i - 1).Visible = True
                Me.PanelMatBot.Controls(i - 1).Visible = True
            Next
        End If
    End Sub

End Class
