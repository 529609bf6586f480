' Sets up the form on load and handles its data check and the two segment-count boxes. Load
' centres the form, fills the fixed-choice combo boxes and the material, medium, pipe and angle
' lists, and disables tab pages 1 to 4. The check button clears tXtError, reads every entry box
' into shared form fields through InputTxt, then reads the flag to choose between FrmError and a
' success message. The segment-count handlers show as many of ten rows in their panels as the
' entered count asks for.
Option Strict Off
Option Explicit On
Imports System.IO

Partial Public Class FrmEarSupport
    Inherits System.Windows.Forms.Form

    Private Sub FrmEarSupport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myscr = Screen.PrimaryScreen
        ' With Option Strict Off the Double from / is converted to Integer with banker's rounding:
        ' a right edge of 1920 and a width of 801 give 1119 / 2 = 559.5, which becomes 560.
        Me.Left = (myscr.WorkingArea.Right - Me.Width) / 2
        Me.Top = (myscr.WorkingArea.Bottom - Me.Height) / 2
        tXtError = False

        CobSeisDuNB.Items.Add("0.1g")
        CobSeisDuNB.Items.Add("0.15g")
        CobSeisDuNB.Items.Add("0.2g")
        CobSeisDuNB.Items.Add("0.3g")
        CobSeisDuNB.Items.Add("0.4g")
        ' DropDownList limits the box to the listed values, and with no item selected here
        ' SelectedIndex stays -1 until the user picks one.
        CobSeisDuNB.DropDownStyle = ComboBoxStyle.DropDownList
        CobINB.Items.Add("1.0")
        CobINB.Items.Add("1.1")
        CobINB.Items.Add("1.2")
        CobINB.DropDownStyle = ComboBoxStyle.DropDownList

        CobSeisDu.Items.Add("0.1g")
        CobSeisDu.Items.Add("0.15g")
        CobSeisDu.Items.Add("0.2g")
        CobSeisDu.Items.Add("0.3g")
        CobSeisDu.Items.Add("0.4g")
        CobSeisDu.DropDownStyle = ComboBoxStyle.DropDownList
        CobChangDi.Items.Add("Ⅰ类")
        CobChangDi.Items.Add("Ⅱ类")
        CobChangDi.Items.Add("Ⅲ类")
        CobChangDi.Items.Add("Ⅳ类")
        CobChangDi.DropDownStyle = ComboBoxStyle.DropDownList
        CobJinYuan.Items.Add("第一组")
        CobJinYuan.Items.Add("第二组")
        CobJinYuan.Items.Add("第三组")
        CobJinYuan.DropDownStyle = ComboBoxStyle.DropDownList

        CobSeisDuOld.Items.Add("7度")
        CobSeisDuOld.Items.Add("8度")
        CobSeisDuOld.Items.Add("9度")
        CobSeisDuOld.DropDownStyle = ComboBoxStyle.DropDownList
        CobChangDiOld.Items.Add("Ⅰ类")
        CobChangDiOld.Items.Add("Ⅱ类")
        CobChangDiOld.Items.Add("Ⅲ类")
        CobChangDiOld.Items.Add("Ⅳ类")
        CobChangDiOld.DropDownStyle = ComboBoxStyle.DropDownList
        CobJinYuanOld.Items.Add("近震")
        CobJinYuanOld.Items.Add("远震")
        CobJinYuanOld.DropDownStyle = ComboBoxStyle.DropDownList

        ' Each list field is assigned just before the fill calls that follow it.
        MaterialList = FindMatName("钢板", "材料类别")
        fillcob(CobMattop)
        fillcob(CobMatReinCircle)

        MediaList = ReadMediaName("松散物料参数", "名称")
        FillCobMedia(CobMat)

        TubeList = ReadTubeName("接管", "接管规格")
        FillCobTube(CobTopTube)
        FillCobTube(CobBotTube)

        LsteelList = ReadLsteelName("角钢", "规格")
        FillCobLsteel(CobLsteel)

        GroupBox5.Visible = False
        GroupBox10.Visible = False
        ' Only the first tab page stays enabled, and nothing in this file enables the other four
        ' again.
        TabControl1.TabPages(1).Enabled = False
        TabControl1.TabPages(2).Enabled = False
        TabControl1.TabPages(3).Enabled = False
        TabControl1.TabPages(4).Enabled = False
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        tXtError = False
        Dim t As Double
        Dim sw As StreamWriter = Nothing
        Try
            ' CreateText creates or truncates the check file, which is closed straight away; it is
            ' deleted below only when no error was flagged.
            sw = File.CreateText(Application.StartupPath & "\数据检查.ini")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        If sw IsNot Nothing Then sw.Close()

        Di = InputTxt(TxtDi, "筒体内径")
        Cmain = InputTxt(TxtCmain, "仓体腐蚀余量")
        ' If neither roof option is checked, no roof field is read and BetaCone, TopTheta and Rn
        ' keep their earlier values.
        If RaBCone.Checked Then
            BetaCone = InputTxt(TxtTopTheta, "锥顶母线升角")
            ' The apex angle follows from the rise angle: a BetaCone of 30 gives 180 - 60 = 150.
            TopTheta = 180.0 - 2.0 * BetaCone
        ElseIf RaBArc.Checked Then
            Rn = InputTxt(TxtRn, "拱顶半径")
        Else
        End If
        BotTheta = InputTxt(TxtBotTheta, "锥体锥角")
        deltntop = InputTxt(Txtdeltntop, "仓顶壁厚")
        Nmain = InputTxt(TxtNmain, "仓体分段数")
        RouDui = InputTxt(TxtRouDui, "物料堆积重度")
        Posai = InputTxt(TxtAngleIn, "物料内摩擦角")
        PosaiP = InputTxt(TxtAngleWall, "物料与仓壁的摩擦角")
        Temp = InputTxt(TxtTemp, "设计温度")
        WeldFi = InputTxt(TxtWeldFi, "焊缝系数")
        P0 = InputTxt(TxtP0, "设计压力")
        Pout = InputTxt(TxtPout, "最大负压")
        ' Negative pressure may be typed with either sign, since -0.02 and 0.02 both give 0.02.
        Pout = Math.Abs(Pout)
        H00 = InputTxt(TxtH00, "裙座底到地面高")
        Hmat = InputTxt(TxtHmat, "物料堆积高度")
        Mme = InputTxt(TxtMme, "偏心质量")
        Leme = InputTxt(TxtLeme, "偏心距离")
        LiveTop = InputTxt(TxtLiveTop, "仓顶活载荷")
        EquipTop = InputTxt(TxtEquipTop, "仓顶设备重")
        NBot = InputTxt(TxtNbot, "锥体分段数")
        Cbot = InputTxt(TxtCBot, "锥体腐蚀余量")
        Etop = InputTxt(TxtEtop, "仓顶弹性模量")
        SigtopA = InputTxt(TxtSigtopA, "仓顶材料许用应力")
        Routop = InputTxt(TxtRoutop, "仓顶材料密度")
        Ctop = InputTxt(TxtCtop, "仓顶腐蚀余量")
        ' Wbeam is read in both branches, Nbeam only when RaBPlate is not checked.
        If RaBPlate.Checked Then
            Wbeam = InputTxt(TxtWbeam, "加强筋截面模数")
        Else
            Nbeam = InputTxt(TxtNbeam, "加强筋数量")
            Wbeam = InputTxt(TxtWbeam, "加强筋截面模数")
        End If

        L2ear = InputTxt(TxtL2ear, "耳座筋板长度")
        S1ear = InputTxt(TxtS1ear, "底板安装尺寸")
        Dbrn = InputTxt(TxtDbrn, "螺栓中心圆直径")
        Near = InputTxt(TxtNear, "支座数量")
        Hsrn = InputTxt(TxtHsrn, "耳座定位高度")
        t = InputTxt(TxtWindP, "基本风压")
        Psnow = InputTxt(TxtPsnow, "基本雪压")
        ' A checked box skips reading its total, so this total and the three below then keep
        ' whatever value they held before.
        If ChBMH.Checked Then
        Else
            Mhtotal = InputTxt(TxtMHtotal, "人孔附件")
        End If

        If ChBPlat.Checked Then
        Else
            Plattotal = InputTxt(TxtPlattotal, "平台扶梯")
        End If

        If ChBHeat.Checked Then
        Else
            Heattotal = InputTxt(TxtHeattotal, "保温材料")
        End If

        If ChBInM.Checked Then
        Else
            InMtotal = InputTxt(TxtInMtotal, "内件质量")
        End If

        ' The flag is read only after all the fields have been read, so the outcome covers the
        ' whole form.
        If tXtError Then
            Dim frm2 As New FrmError
            frm2.Show()
        Else
            MsgBox("输入数据完整！", MsgBoxStyle.OkOnly, "料仓计算")
            ' Deleting the file on success leaves it on disk only after a run that ended with
            ' tXtError True.
            If File.Exists(Application.StartupPath & "\数据检查.ini") Then _
               File.Delete(Application.StartupPath & "\数据检查.ini")
        End If
    End Sub

    Private Sub TxtNmain_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNmain.TextChanged
        ' An empty box is ignored, so clearing the field before typing does not force it back to
        ' 10.
        If TxtNmain.Text = "" Then Exit Sub
        Dim i As Integer
        '将主柱体所有的分段隐藏
        For i = 1 To 10
            ' Rows are addressed by index, so the first ten child controls of each panel must be
            ' the segment rows in order.
            Panel1.Controls(i - 1).Visible = False
            PanelMat.Controls(i - 1).Visible = False
        Next
        Dim a As Integer
        Try
            ' Text that is not a number leaves a at 0 after the message, which falls to the reset
            ' below; CInt rounds decimals to even, so 2.5 gives 2 and 3.5 gives 4.
            a = CInt(TxtNmain.Text)
        Catch ex As Exception
            MsgBox("数据输入有误！")
        End Try
        If a > 0 And a <= 10 Then
            For i = 1 To a
                Panel1.Controls(i - 1).Visible = True
                PanelMat.Controls(i - 1).Visible = True
            Next
        Else
            ' Setting Text raises TextChanged again, so the handler runs once more with "10"
            ' before this loop; any count outside 1 to 10, such as 0 or 12, ends with all ten rows
            ' shown.
            TxtNmain.Text = "10"
            For i = 1 To 10
                Panel1.Controls(i - 1).Visible = True
                PanelMat.Controls(i - 1).Visible = True
            Next
        End If
    End Sub

    Private Sub TxtNbot_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNbot.TextChanged
        If TxtNbot.Text = "" Then Exit Sub
        Dim i As Integer
        '将锥体所有的分段隐藏
        For i = 1 To 10
            Panel3.Controls(i - 1).Visible = False
            PanelMatBot.Controls(i - 1).Visible = False
        Next
        Dim a As Integer
        Try
            ' Parsing, rounding and the fallback to 10 work as in the main-body handler, here for
            ' Panel3 and PanelMatBot.
            a = CInt(TxtNbot.Text)
        Catch ex As Exception
            MsgBox("数据输入有误！")
        End Try
        If a > 0 And a <= 10 Then
            For i = 1 To a
                Panel3.Controls(i - 1).Visible = True
                PanelMatBot.Controls(i - 1).Visible = True
            Next
        Else
            TxtNbot.Text = "10"
            For i = 1 To 10
                Panel3.Controls(i - 1).Visible = True
                PanelMatBot.Controls(i - 1).Visible = True
            Next
        End If
    End Sub
End Class
