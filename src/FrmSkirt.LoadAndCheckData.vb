' Prepares a storage-bin and skirt-support input form and checks its entries before calculation.
' On load, the handler centres the form on the primary screen and fills the fixed option lists. It
' also fills the material, bulk-material, nozzle and angle-steel lists from the database, hides
' three group boxes, and leaves only the first tab enabled. The Button4 handler reads every
' numeric box through InputTxt into shared fields, then picks the error form or a success message
' from the Txterror flag. Three TextChanged handlers show one row of controls per segment, from 1
' to 10, for the main body, skirt and cone.
Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form
    Private Sub FrmSkirt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myscr = Screen.PrimaryScreen
        ' Dividing with "/" gives a Double, which is rounded when stored in Left; for a working
        ' area ending at 1920 and a width of 800, Left becomes 560.
        Left = (myscr.WorkingArea.Right - Width) / 2
        Top = (myscr.WorkingArea.Bottom - Height) / 2
        '初始置错误标志为假
        Txterror = False
        CobSeisDuNB.Items.Add("0.1g")
        CobSeisDuNB.Items.Add("0.15g")
        CobSeisDuNB.Items.Add("0.2g")
        CobSeisDuNB.Items.Add("0.3g")
        CobSeisDuNB.Items.Add("0.4g")
        ' DropDownList stops the user typing free text, so the selection can only be one of the
        ' items added above.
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

        '读取材料数据库中的钢板选项
        MaterialList = FindMatName("钢板", "材料类别")
        '回写整理好的数据到combobox
        FillCob(CobMattop)
        ' These calls take only the target combo box, so they must run after MaterialList is
        ' loaded above.
        FillCob(CobMatBase)
        FillCob(CobMatJin)
        FillCob(CobMatGai)


        '读取松散物料数据库
        MediaList = ReadMediaName("松散物料参数", "名称")
        '回写整理好的数据到combobox
        FillCobMedia(CobMat)

        ' Loaded before the two FillCobTube calls, in the same pattern as the material and
        ' bulk-material lists.
        TubeList = ReadTubeName("接管", "接管规格")
        '回写整理好的数据到combobox
        FillCobTube(CobTopTube)
        FillCobTube(CobBotTube)


        '读取角钢表
        LsteelList = ReadLsteelName("角钢", "规格")
        FillCobLsteel(CobLsteel)

        '设置分割data visible 为 false
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox10.Visible = False

        '设置有些tab不可用
        TabControl1.TabPages(1).Enabled = False
        ' Only the first tab page, index 0, stays usable. The control must have at least six
        ' pages, or indexing page 5 throws.
        TabControl1.TabPages(2).Enabled = False
        TabControl1.TabPages(3).Enabled = False
        TabControl1.TabPages(4).Enabled = False
        TabControl1.TabPages(5).Enabled = False
        ' Set last, after every list has been filled.
        ChBRib.Checked = True
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        '检查所有输入数据

        Dim FRMERR As FrmError

        ' Cleared before any field is read, so the branch at the end only reflects this check.
        Txterror = False

        Dim sw As System.IO.StreamWriter = Nothing
        Try
            ' CreateText creates the check file or empties an existing one. If it fails, the
            ' message box reports it and the check carries on without the file.
            sw = System.IO.File.CreateText(Application.StartupPath + "\数据检查.ini")
        Catch e1 As Exception
            MsgBox(e1.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")

        If sw IsNot Nothing Then
            ' Closed at once, leaving an empty file in the start-up folder. The success branch
            ' below deletes it again.
            sw.Close()
        End If


        Di = InputTxt(TxtDi, "筒体内径")
        Cmain = InputTxt(TxtCmain, "仓体腐蚀余量")
        Cskirt = InputTxt(TxtCskirt, "裙座腐蚀余量")
        If RaBCone.Checked Then
            BetaCone = InputTxt(TxtTopTheta, "锥顶母线升角")
            ' Derives the apex angle from the generatrix rise angle; for a rise of 30, TopTheta is
            ' 180 − 60 = 120.
            TopTheta = 180 - 2 * BetaCone
        ElseIf RaBArc.Checked Then
            ' The dome and flat-cover choices need no cone angle; a flat cover reads neither
            ' value.
            Rn = InputTxt(TxtRn, "拱顶半径")
        Else
            '平盖
        End If
        BotTheta = InputTxt(TxtBotTheta, "锥体锥角")
        deltntop = InputTxt(Txtdeltntop, "仓顶壁厚")
        Nmain = InputTxt(TxtNmain, "仓体分段数")
        Nskirt = InputTxt(TxtNSkirt, "裙座分段数")
        RouDui = InputTxt(TxtRouDui, "物料堆积重度")
        Posai = InputTxt(TxtAngleIn, "物料内摩擦角")

        PosaiP = InputTxt(TxtAngleWall, "物料与仓壁的摩擦角")
        Temp = InputTxt(TxtTemp, "设计温度")
        WeldFi = InputTxt(TxtWeldFi, "焊缝系数")
        P0 = InputTxt(TxtP0, "设计压力")
        Pout = InputTxt(TxtPout, "最大负压")
        ' Stores the negative pressure as a magnitude, so entering −0.5 or 0.5 both give 0.5.
        Pout = Math.Abs(Pout)
        H00 = InputTxt(TxtH00, "裙座底到地面高")
        Hmat = InputTxt(TxtHmat, "物料堆积高度")
        Mme = InputTxt(TxtMme, "偏心质量")
        Leme = InputTxt(TxtLeme, "偏心距离")
        LiveTop = InputTxt(TxtLiveTop, "仓顶活载荷")
        EquipTop = InputTxt(TxtEquipTop, "仓顶设备重")
        AngleSkirt = InputTxt(TxtAngleSkirt, "裙座半顶角")
        NBot = InputTxt(TxtNbot, "锥体分段数")
        Cbot = InputTxt(TxtCBot, "锥体腐蚀余量")
        Etop = InputTxt(TxtEtop, "仓顶弹性模量")
        SigtopA = InputTxt(TxtSigtopA, "仓顶材料许用应力")
        Routop = InputTxt(TxtRoutop, "仓顶材料密度")
        Ctop = InputTxt(TxtCtop, "仓顶腐蚀余量")
        ' The stiffener section modulus is read in both cases; the stiffener count is only read
        ' when RaBPlate is not selected.
        If RaBPlate.Checked Then
            Wbeam = InputTxt(TxtWbeam, "加强筋截面模数")
        Else
            Nbeam = InputTxt(TxtNbeam, "加强筋数量")
            Wbeam = InputTxt(TxtWbeam, "加强筋截面模数")
        End If
        ' The six reinforcing-tube values and the opening height are only read when ChkBoxRtube is
        ' ticked, so their fields otherwise keep earlier values.
        If ChkBoxRtube.Checked Then
            Hskirthh = InputTxt(TxtHskirthh, "开孔中心高度")
            Slm1 = InputTxt(TxtSlm1, "1 加强管长")
            Sbm1 = InputTxt(TxtSbm1, "1 加强管内径")
            Sdeltm1 = InputTxt(TxtSdeltm1, "1 加强管壁厚")
            Slm2 = InputTxt(TxtSlm2, "2 加强管长")
            Sbm2 = InputTxt(TxtSbm2, "2 加强管内径")
            Sdeltm2 = InputTxt(TxtSdeltm2, "2 加强管壁厚")
        End If
        EBase = InputTxt(TxtEBase, "基础环弹性模量")
        SigBaseA = InputTxt(TxtSigBaseA, "基础环材料许用应力")
        RouBase = InputTxt(TxtRouBase, "基础环材料密度")
        DiBase = InputTxt(TxtDiBase, "基础环内径")
        Dobase = InputTxt(TxtDoBase, "基础环外径")
        DeltBase = InputTxt(TxtDeltBase, "基础环厚度")
        bBase = InputTxt(TxtbBase, "环边筒距")
        Lbase = InputTxt(TxtLBase, "邻筋外距")
        SigBoltA = InputTxt(TxtSigBoltA, "地脚螺栓许用应力")
        CBolt = InputTxt(TxtCBolt, "地脚螺栓腐蚀余量")
        NBolt = InputTxt(TxtNBolt, "地脚螺栓数量")
        ' Rib modulus, rib allowable stress and cover allowable stress depend on ChBRib, but rib
        ' size and cover size are read in every case.
        If ChBRib.Checked Then
            EJin = InputTxt(TxtEJin, "筋板弹性模量")
            SigJinA = InputTxt(TxtSigJinA, "筋板许用应力")
        End If
        NJin = InputTxt(TxtNJin, "筋板数量")
        LkJin = InputTxt(TxtLkJin, "筋板长度")
        L2Jin = InputTxt(TxtL2Jin, "筋板宽度")
        DeltJin = InputTxt(TxtDeltJin, "筋板厚度")
        If ChBRib.Checked Then
            SigGaiA = InputTxt(TxtSigGaiA, "盖板许用应力")
        End If
        DeltGai = InputTxt(TxtDeltGai, "盖板厚度")
        d3 = InputTxt(Txtd3, "盖板孔径")
        L3 = InputTxt(TxtL3, "筋板间距")
        If ChBDian.Checked Then
            DeltDian = InputTxt(TxtDeltDian, "垫板厚")
            d2 = InputTxt(Txtd2, "垫板孔径")
            L4 = InputTxt(TxtL4, "垫板宽度")
        End If
        Dim Windp As Double
        Windp = InputTxt(TxtWindP, "基本风压")
        Psnow = InputTxt(TxtPsnow, "基本雪压")
        ' The logic is inverted here: when ChBMH is ticked nothing is read, and the
        ' manhole-fittings total is only read when it is unticked. The platform, insulation and
        ' internals boxes below follow the same pattern.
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
        If ChBjiaogang.Checked Then
            JiaoL1 = InputTxt(TxtJiaoL1, "包边角钢L1")
            JiaoL2 = InputTxt(TxtJiaoL2, "包边角钢L2")
            Jiaot1 = InputTxt(TxtJiaot1, "包边角钢t1")
            Jiaot2 = InputTxt(TxtJiaot2, "包边角钢t2")
        End If
        '输入数据有错
        If Txterror Then
            ' Shown modelessly, so this handler finishes straight away while the error form stays
            ' open.
            FRMERR = New FrmError

            FRMERR.Show()
        Else
            MsgBox("输入数据完整！", , "料仓计算")
            '删除检查文档
            If System.IO.File.Exists(Application.StartupPath + "\数据检查.ini") Then
                System.IO.File.Delete(Application.StartupPath + "\数据检查.ini")
            End If
        End If
    End Sub
    Private Sub TxtNmain_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNmain.TextChanged
        Dim i As Integer
        ' Empty text leaves the current row visibility unchanged, so clearing the box does not
        ' hide rows.
        If TxtNmain.Text = "" Then
        Else
            '初始设置不显示
            For i = 1 To 10
                ' Assumes each panel holds at least ten child controls, ordered so that index i −
                ' 1 is the row for segment i.
                Panel1.Controls(i - 1).Visible = False
                PanelMat.Controls(i - 1).Visible = False
            Next
            '显示分段数
            Dim nSeg As Integer
            Try
                ' CInt rounds decimals; "2.5" gives 2 and "3.5" gives 4. Text that cannot be
                ' converted shows a message and leaves nSeg at 0.
                nSeg = CInt(TxtNmain.Text)
            Catch ex As Exception
                MsgBox("数据输入有误！")
            End Try
            ' For "3", controls 0 to 2 in both panels become visible again.
            If nSeg > 0 And nSeg <= 10 Then
                For i = 1 To nSeg
                    Panel1.Controls(i - 1).Visible = True
                    PanelMat.Controls(i - 1).Visible = True
                Next
            Else
                ' Zero, negative, over-ten and unreadable input are all replaced with 10. Setting
                ' Text runs this handler again with "10", which shows all ten rows and stops
                ' there.
                TxtNmain.Text = "10"
                For i = 1 To 10
                    Panel1.Controls(i - 1).Visible = True
                    PanelMat.Controls(i - 1).Visible = True
                Next
            End If
        End If
    End Sub
    Private Sub TxtNSkirt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNSkirt.TextChanged
        Dim i As Integer
        ' Same logic as the main-body handler, applied to the skirt panels Panel2 and
        ' PanelMatSkirt.
        If TxtNSkirt.Text = "" Then
        Else
            '初始设置不显示
            For i = 1 To 10
                Panel2.Controls(i - 1).Visible = False
                PanelMatSkirt.Controls(i - 1).Visible = False
            Next
            '显示分段数
            Dim nSeg As Integer
            Try
                nSeg = CInt(TxtNSkirt.Text)
            Catch ex As Exception
                MsgBox("数据输入有误！")
            End Try
            If nSeg > 0 And nSeg <= 10 Then
                For i = 1 To nSeg
                    Panel2.Controls(i - 1).Visible = True
                    PanelMatSkirt.Controls(i - 1).Visible = True
                Next
            Else
                ' An out-of-range skirt count is reset to "10", which re-enters the handler once.
                TxtNSkirt.Text = "10"
                For i = 1 To 10
                    Panel2.Controls(i - 1).Visible = True
                    PanelMatSkirt.Controls(i - 1).Visible = True
                Next
            End If
        End If
    End Sub
    Private Sub TxtNbot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNbot.TextChanged
        Dim i As Integer
        ' Same segment-row logic again, for the cone panels Panel3 and PanelMatBot.
        If TxtNbot.Text = "" Then
        Else
            '初始设置不显示
            For i = 1 To 10
                Panel3.Controls(i - 1).Visible = False
                PanelMatBot.Controls(i - 1).Visible = False
            Next
            '显示分段数
            Dim nSeg As Integer
            Try
                nSeg = CInt(TxtNbot.Text)
            Catch ex As Exception
                MsgBox("数据输入有误！")
            End Try
            If nSeg > 0 And nSeg <= 10 Then
                For i = 1 To nSeg
                    Panel3.Controls(i - 1).Visible = True
                    PanelMatBot.Controls(i - 1).Visible = True
                Next
            Else
                ' An invalid cone count becomes 10; the rewritten text re-enters the handler,
                ' which then shows all ten cone rows.
                TxtNbot.Text = "10"
                For i = 1 To 10
                    Panel3.Controls(i - 1).Visible = True
                    PanelMatBot.Controls(i - 1).Visible = True
                Next
            End If
        End If
    End Sub
End Class
