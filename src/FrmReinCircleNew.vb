' Runs one complete strength check of a bin with a cylindrical shell, a conical bottom and a cone,
' dome or flat roof, carried on a ring support, and fills RichResults with the report. Inputs are
' first read from the form into fields of the partial class, and material data is looked up for
' each segment. The values are then arranged in combined arrays: cone segments at indexes
' 1..Nskirt, shell segments at Nskirt+1..Nskirt+Nmain, and the roof at Ntotal. Masses, wind and
' seismic moments, material pressures and stresses are computed in that order, because each stage
' reads arrays filled by the one before. Each check sets a flag, the flags are merged into one
' summary message, and the last steps write data.ini and Bolt.ini.
Imports office = Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports vbe = Microsoft.Vbe.Interop
Imports Word = Microsoft.Office.Interop.Word
Imports System.IO
Imports System.Math

Partial Public Class FrmReinCircle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each early Exit Sub on bad input or a declined prompt leaves the report only partly built.
    ''' Button2 is re-enabled only when the run reaches the end.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' Every return path below resets the cursor to Default before Exit Sub, so any new early
        ' exit must do the same.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Project = TxtProject.Text : Designer = TxtDesigner.Text : EquipNum = TxtEquipNum.Text
        ' StandardName takes the caption of whichever standard button is checked. If neither is
        ' checked, it keeps the value from the previous run.
        If RabNew.Checked = True Then
            StandardName = RabNew.Text
        ElseIf RaBOld.Checked = True Then
            StandardName = RaBOld.Text
        End If

        ' The report is cleared here because every OutPut call after this appends to the same box.
        RichResults.Clear()
        ' Gravity in m/s² is used throughout to turn kilogram masses into newton forces.
        gravity = 9.81#

        '     ●●●●●●●●●●基本计算参数输入●●●●●●●●●●
        '★◆■——常规信息-筒体直径
        Di = InputTxt(TxtDi, "筒体内径")
        '★◆■——常规信息-腐蚀余量
        Cmain = InputTxt(TxtCmain, "仓体腐蚀余量")

        '★◆■——常规信息-仓顶，锥顶角
        If RaBCone.Checked = True Then
            ' The roof input is the rise angle of the cone's generatrix, and the apex angle is
            ' derived from it, e.g. 30 gives TopTheta = 180 - 60 = 120.
            BetaCone = InputTxt(TxtTopTheta, "锥顶母线升角")
            TopTheta = 180# - BetaCone * 2
        ElseIf RaBArc.Checked = True Then
            '★◆■——常规信息-仓顶，拱顶半径
            Rn = InputTxt(TxtRn, "拱顶半径")
        Else
            '平板顶
        End If
        '★◆■——常规信息-仓底，锥体半锥角
        BotTheta2 = InputTxt(TxtBotTheta, "锥体半锥角")
        ' BotTheta is the full cone angle, twice the entered half-angle (30 gives 60). Later
        ' formulas use BotTheta / 2 to get the half-angle back.
        BotTheta = BotTheta2 * 2
        deltntop = InputTxt(Txtdeltntop, "仓顶壁厚")
        Nmain = InputTxt(TxtNmain, "仓体分段数")
        wuliaoName = CobMat.Text()
        '★◆■——常规信息-物料堆积重度
        RouDui = InputTxt(TxtRouDui, "物料堆积重度")
        ' Gama is the weight density of the stored material. The pressure formulas divide it by
        ' 1e9 so it works with millimetre lengths and gives MPa.
        Gama = gravity * RouDui
        '★◆■——常规信息-物料内摩擦角
        Posai = InputTxt(TxtAngleIn, "物料内摩擦角")
        PosaiP = InputTxt(TxtAngleWall, "物料与仓壁的摩擦角")
        '★◆■——常规信息-设计温度
        Temp = InputTxt(TxtTemp, "设计温度")
        '★◆■——常规信息-焊接系数
        WeldFi = InputTxt(TxtWeldFi, "焊缝系数")
        '★◆■——常规信息-设计压力
        P0 = InputTxt(TxtP0, "设计压力")
        Pout = InputTxt(TxtPout, "最大负压")
        ' Only the magnitude of the vacuum is kept, so an entry of -0.005 or 0.005 gives the same
        ' external pressure.
        Pout = System.Math.Abs(Pout)
        '★◆■——常规信息-基础高度（地面到支座下端距离）
        Hbrn = InputTxt(TxtH00, "支座到地面高")
        '★◆■——常规信息-物料高度
        Hmat = InputTxt(TxtHmat, "物料堆积高度")

        '★◆■——常规信息-偏心载荷
        Mme = InputTxt(TxtMme, "偏心质量")
        ' The eccentric mass and its distance are combined later into the moment Mome =
        ' Mme·g·Leme, which is added only to sections above the support.
        Leme = InputTxt(TxtLeme, "偏心距离")
        '★◆■——常规信息-仓顶载荷
        LiveTop = InputTxt(TxtLiveTop, "仓顶活载荷")


        EquipTop = InputTxt(TxtEquipTop, "仓顶设备重")

        '★◆■ 锥体信息
        NBot = InputTxt(TxtNbot, "锥体分段数")

        Cbot = InputTxt(TxtCBot, "锥体腐蚀余量")

        DoTop = InputTxt(TxtDoTop, "仓顶中心接管")
        DoBot = InputTxt(TxtDoBot, "锥体中心接管")

        Etop = InputTxt(TxtEtop, "仓顶弹性模量")
        SigtopA = InputTxt(TxtSigtopA, "仓顶材料许用应力")
        Routop = InputTxt(TxtRoutop, "仓顶材料密度")

        Ctop = InputTxt(TxtCtop, "仓顶腐蚀余量")
        '★◆■——常规信息-仓顶，平板顶情况的加强筋厚度
        If RaBPlate.Checked = True Then
            ' A flat roof needs only the stiffener section modulus. The other roof types also read
            ' the stiffener count used as the divisor in Mmaxbeam.
            Wbeam = InputTxt(TxtWbeam, "加强筋截面模数")
        Else
            '★◆■——常规信息-仓顶，加强筋数量
            Nbeam = InputTxt(TxtNbeam, "加强筋数量")
            Wbeam = InputTxt(TxtWbeam, "加强筋截面模数")
        End If

        '★◆■ 环形支座相关信息
        If ChBdianban.Checked = True Then
            ' Pad thickness and length are read only when the pad box is checked. Without a pad,
            ' Delt1rn is set to 0 further down, so the pad strip adds no area or inertia.
            Delt1nrn = InputTxt(TxtDelt1nrn, "垫板圆筒厚度")
            Lsnrn = InputTxt(TxtLsnrn, "垫板圆筒长度")
        End If
        Brn = InputTxt(TxtBrn, "刚性环宽度")
        Trn = InputTxt(TxtTrn, "刚性环厚度")
        hrn = InputTxt(Txthrn, "耳座高度")
        Dbrn = InputTxt(TxtDbrn, "螺栓中心圆直径")
        Near = InputTxt(TxtNear, "支座数量")
        Deltjinrn = InputTxt(TxtDeltjinrn, "耳座筋板厚度")
        Hsrn = InputTxt(TxtHsrn, "环形支座高度")
        SigRCA = InputTxt(TxtSigRCA, "支座材料许用应力")
        Ejinrn = InputTxt(TxtEJinrn, "支座材料弹性模量")
        WindP = InputTxt(TxtWindP, "基本风压")
        Psnow = InputTxt(TxtPsnow, "基本雪压")
        Zita = InputTxt(TxtZitaNB, "一阶振型阻尼比")

        '★◆■ 试算角钢的信息
        If RaBPlate.Checked <> True Then
            ' The angle cross-section area is looked up from the angle table by the chosen size.
            ' It is replaced at the edge-angle check when a built-up angle from flats is selected.
            ALsteel = ReadData("截面积", "规格", CobLsteel.Text, "角钢")
        End If

        If ChBjiaogang.Checked = True Then
            JiaoL1 = InputTxt(TxtJiaoL1, "包边角钢L1")
            JiaoL2 = InputTxt(TxtJiaoL2, "包边角钢L2")
            Jiaot1 = InputTxt(TxtJiaot1, "包边角钢t1")
            Jiaot2 = InputTxt(TxtJiaot2, "包边角钢t2")
        End If


        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "输入数据：")

        OutPut(RichResults, "筒体内径 Di", Di.ToString())
        OutPut(RichResults, "设计压力 P", P0.ToString())
        OutPut(RichResults, "设计外压力 Po", Pout.ToString())
        OutPut(RichResults, "设计温度 T", Temp.ToString())
        OutPut(RichResults, "焊接接头系数", WeldFi.ToString())
        OutPut(RichResults, "仓体分段数 Nmain", Nmain.ToString())
        OutPut(RichResults, "锥体分段数 Nbot", NBot.ToString())
        ' The count is cone segments plus shell segments plus one roof segment, which is the
        ' Ntotal used by every combined array below.
        OutPut(RichResults, "总计算段数", (NBot + Nmain + 1).ToString())

        '将文本框中的数据，赋值到数组中
        MainL = DataArray(RichMain)
        DeltnMain = DataArray(RichDeltnMain)
        HBot = DataArray(RichHbot)
        DeltnBot = DataArray(RichDeltnBot)

        Dim Hh, Hg, Hg2, Hn, n, n2, lllkk, lllkk11 As Integer

        ' ●●●●●●●●●● 仓体各段化学成分及计算参数数据输入，并获取密度、许用应力、弹性模量
        '----------------------------------读取材料信息-----------------------------------
        For Hh = 1 To Nmain
            '检查仓体各段
            CheckCobBox(Me.PanelMat.Controls(Hh - 1))
            ' Segment Hh reads the control at position Hh-1 in PanelMat, so the panel's control
            ' order must match segment order.
            MatNameMain(Hh) = PanelMat.Controls(Hh - 1).Text
            ' The displayed material name, the segment thickness and the steel or aluminium choice
            ' are combined into the ID string that all the property lookups below use as their
            ' key.
            MatNameMainID(Hh) = ChangeName(MatNameMain(Hh), DeltnMain(Hh), RaBFe)

        Next
        '再检查锥体各段
        For Hh = 1 To NBot
            CheckCobBox(Me.PanelMatBot.Controls(Hh - 1))
            MatNameBot(Hh) = PanelMatBot.Controls(Hh - 1).Text
            MatNameBotID(Hh) = ChangeName(MatNameBot(Hh), DeltnBot(Hh), RaBFeBot)
        Next

        '------------------------------------根据不同的材料号，读取弹性模量、屈服及许用应力数据库 -----------------------------
        Try
            ' Every property lookup is inside Try, so a material ID missing from the database
            ' shows the exception text and stops the run with the cursor restored.
            For Hh = 1 To Nmain
                EmainN(Hh) = CalE(MatNameMainID(Hh), Temp, RaBFe)
                SigMainAN(Hh) = CalSigA(MatNameMainID(Hh), Temp, RaBFe)
                RouMainN(Hh) = CalRou(MatNameMainID(Hh), RaBFe)
                C2MainN(Hh) = CalC2(MatNameMainID(Hh), RaBFe)
                ReLMainN(Hh) = CalReL(MatNameMainID(Hh), RaBFe)

            Next

            '----------------------------------计算锥体信息-----------------------------------
            For Hh = 1 To NBot
                EBotN(Hh) = CalE(MatNameBotID(Hh), Temp, RaBFeBot)
                SigBotAN(Hh) = CalSigA(MatNameBotID(Hh), Temp, RaBFeBot)
                RouBotN(Hh) = CalRou(MatNameBotID(Hh), RaBFeBot)
                C2BotN(Hh) = CalC2(MatNameBotID(Hh), RaBFeBot)
                ReLBotN(Hh) = CalReL(MatNameBotID(Hh), RaBFeBot)
            Next

            ' The roof material ID is built with the shell's material-family button RaBFe, and
            ' only its C2 and ReL are looked up here.
            MatNameTopID = ChangeName(CobMattop.Text, deltntop, RaBFe)
            C2Top = CalC2(MatNameTopID, RaBFe)
            ReLTop = CalReL(MatNameTopID, RaBFe)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try

        '-----对铝板的要求--------
        If RaBMatSelAl.Checked = True Then
            ' For aluminium, any of the three corrosion allowances below 2 triggers one prompt.
            ' Answering Yes continues with the entered values, and anything else aborts.
            If Cmain < 2 Or Ctop < 2 Or Cbot < 2 Then
                Dim result As Integer = MsgBox("标准要求料仓铝材腐蚀余量最低值为2mm，输入数据过小！确定继续吗？", vbYesNo, "料仓计算")
                If result <> vbYes Then
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
            End If
        Else
            '——对钢板的要求校核腐蚀余量
            Dim UseStd As String
            ' For steel, only the first shell segment's material decides the limit: 0.5 for a GB/T
            ' 4237 plate, 2 for any other standard.
            UseStd = ReadString("使用标准", "材料名称", MatNameMainID(1), "钢板")
            If UseStd = "GB/T 4237" Then '不锈钢的腐蚀余量
                If Cmain < 0.5 Then
                    Dim result As Integer = MsgBox("标准要求料仓高合金钢腐蚀余量最低值为0.5mm，仓体腐蚀余量输入数据过小！确定继续吗？", vbYesNo, "料仓计算")
                    If result <> vbYes Then
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                End If
            Else '普通钢板的腐蚀余量
                If Cmain < 2 Then
                    Dim result As Integer = MsgBox("标准要求料仓碳钢及低合金钢腐蚀余量最低值为2mm，仓体腐蚀余量输入数据过小！确定继续吗？", vbYesNo, "料仓计算")
                    If result <> vbYes Then
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                End If
            End If
            ' The same check is applied to the roof allowance, using the roof material's standard.
            UseStd = ReadString("使用标准", "材料名称", MatNameTopID, "钢板")
            If UseStd = "GB/T 4237" Then '不锈钢的腐蚀余量
                If Ctop < 0.5 Then
                    Dim result As Integer = MsgBox("标准要求料仓高合金钢腐蚀余量最低值为0.5mm，仓顶腐蚀余量输入数据过小！确定继续吗？", vbYesNo, "料仓计算")
                    If result <> vbYes Then
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                End If
            Else '普通钢板的腐蚀余量
                If Ctop < 2 Then
                    Dim result As Integer = MsgBox("标准要求料仓碳钢及低合金钢腐蚀余量最低值为2mm，仓顶腐蚀余量输入数据过小！确定继续吗？", vbYesNo, "料仓计算")
                    If result <> vbYes Then
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                End If
            End If
            ' For the cone, the first cone segment's material, at the junction with the shell,
            ' decides the limit.
            UseStd = ReadString("使用标准", "材料名称", MatNameBotID(1), "钢板")
            If UseStd = "GB/T 4237" Then '不锈钢的腐蚀余量
                If Cbot < 0.5 Then
                    Dim result As Integer = MsgBox("标准要求料仓高合金钢腐蚀余量最低值为0.5mm，锥体腐蚀余量输入数据过小！确定继续吗？", vbYesNo, "料仓计算")
                    If result <> vbYes Then
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                End If
            Else '普通钢板的腐蚀余量
                If Cbot < 2 Then
                    Dim result As Integer = MsgBox("标准要求料仓碳钢及低合金钢腐蚀余量最低值为2mm，锥体腐蚀余量输入数据过小！确定继续吗？", vbYesNo, "料仓计算")
                    If result <> vbYes Then
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                End If
            End If
        End If

        '★◆■ 锥体段与仓体的数据共用：长度、厚度、质量等
        Nskirt = NBot
        For Hh = 1 To NBot
            ' HBot runs from the shell junction downward, and HreverBot reverses it to run
            ' bottom-up. With NBot = 3, HreverBot(1) = HBot(3) and HreverBot(3) = HBot(1).
            HreverBot(NBot - Hh + 1) = HBot(Hh)
        Next

        CalSUM(HBot, NBot, 1)

        ' The combined arrays are read from here on with the reversed cone values first and shell
        ' values after, so index 1 is the lowest cone segment.
        ShellL = ArrayTotal(HreverBot, Nskirt, MainL, Nmain)
        Deltn = ArrayTotal(DeltnSkirt, Nskirt, DeltnMain, Nmain)

        MainMsteel = 0
        For Hg = 1 To Nmain
            ' MainMsteel collects the steel mass of the shell segments only. Cone and roof steel
            ' are added separately below.
            MainM1steel(Hg) = CalSM(Di, DeltnMain(Hg), MainL(Hg), RouMainN(Hg))
            MainMsteel = MainMsteel + MainM1steel(Hg)
        Next
        m1steel = ArrayTotal(SkirtM1steel, Nskirt, MainM1steel, Nmain)

        Dim ShellLtotal As Double
        ' This total height of cone plus shell is the divisor used when the insulation mass is
        ' spread by segment length.
        ShellLtotal = 0 : For n = 1 To Nskirt + Nmain : ShellLtotal = ShellLtotal + ShellL(n) : Next

        '人孔附件，确定是人工输入还是自动计算
        If ChBMH.Checked = True Then
            ' With per-segment entry, the values are concatenated like the shell arrays and
            ' summed. Otherwise a single total is split evenly, e.g. 600 kg over 2 cone and 4
            ' shell segments gives 100 kg each.
            MainMH = DataArrayMass(RichMainMH, Nmain)
            MhMass = ArrayTotal(SkirtMH, Nskirt, MainMH, Nmain)
            Mhtotal = 0 : For Hg = 1 To Nskirt + Nmain : Mhtotal = Mhtotal + MhMass(Hg) : Next
        Else
            Mhtotal = InputTxt(TxtMHtotal, "人孔附件")
            For Hg = 1 To Nskirt + Nmain : MhMass(Hg) = Mhtotal / (Nskirt + Nmain) : Next
        End If

        '平台扶梯，确定是人工输入还是自动计算
        If ChBPlat.Checked = True Then '自动计算平台扶梯
            MainPlat = DataArrayMass(RichMainPlat, Nmain)
            PlatMass = ArrayTotal(SkirtPlat, Nskirt, MainPlat, Nmain)
            Plattotal = 0 : For Hg = 1 To Nskirt + Nmain : Plattotal = Plattotal + PlatMass(Hg) : Next
        Else
            Plattotal = InputTxt(TxtPlattotal, "平台扶梯")
            For Hg = 1 To Nskirt + Nmain : PlatMass(Hg) = Plattotal / (Nskirt + Nmain) : Next
        End If

        '保温材料质量
        If ChBHeat.Checked = True Then
            MainHeat = DataArrayMass(RichMainHeat, Nmain)
            HeatMass = ArrayTotal(SkirtHeat, Nskirt, MainHeat, Nmain)
            Heattotal = 0 : For Hg = 1 To Nskirt + Nmain : Heattotal = Heattotal + HeatMass(Hg) : Next
        Else
            Heattotal = InputTxt(TxtHeattotal, "保温材料")
            ' Insulation is shared in proportion to length rather than evenly, e.g. a 2000 mm
            ' segment out of a 10000 mm total gets 20% of Heattotal.
            For Hg = 1 To Nskirt + Nmain : HeatMass(Hg) = Heattotal * ShellL(Hg) / ShellLtotal : Next
        End If

        '内件
        If ChBInM.Checked = True Then
            MainInM = DataArrayMass(RichMainInM, Nmain)
            InMMass = ArrayTotal(SkirtInM, Nskirt, MainInM, Nmain)
            InMtotal = 0 : For Hg = 1 To Nskirt + Nmain : InMtotal = InMtotal + InMMass(Hg) : Next
        Else
            InMtotal = InputTxt(TxtInMtotal, "内件质量")
            For Hg = 1 To Nskirt + Nmain : InMMass(Hg) = InMtotal / (Nskirt + Nmain) : Next
        End If

        '对于每段的其他重量，分别求出来。
        For Hg = 1 To Nskirt + Nmain
            ' m1add holds every non-shell, non-material mass per segment. It is the same value
            ' used in the operating mass m and the seismic equivalent mass.
            m1add(Hg) = MhMass(Hg) + PlatMass(Hg) + HeatMass(Hg) + InMMass(Hg)
        Next
        Ntotal = Nskirt + Nmain + 1
        ' The roof slot carries no attachments. It holds only the eccentric mass plus the roof
        ' equipment weight.
        m1add(Ntotal) = Mme + EquipTop
        '----------------------------------计算锥体信息-----------------------------------
        '先确定锥体分段的高度
        For Hg = 1 To NBot
            hwBot(Hg) = 0
            ' hwBot(Hg) is the depth below the shell junction at the bottom of cone segment Hg,
            ' e.g. heights 1000 and 1500 give 1000 and 2500.
            For Hg2 = 1 To Hg
                hwBot(Hg) = hwBot(Hg) + HBot(Hg2)
            Next
        Next


        '第一步：检验锥体与仓体连接处直径要小于最大转变点直径
        'Di > Dobot，则锥体高度为 (Di-Dobot)/2 / tan(BotTheta/2)
        Dim Dtest2 As Double = Round(((Di - DoBot) / 2) / Tan(BotTheta / 2), 1)   '直径的判定不能要求太精确，小数点的数值会与实际计算得到的Y有偏差。

        ' The summed cone heights must lie within -1 to +1.5 of the height the cone angle allows.
        ' With Di = 6000, DoBot = 400 and a tangent of 1, the limit is 2800, so 2799 to 2801.5 is
        ' accepted.
        If hwBot(NBot) > (((Di - DoBot) / 2) / Tan(BotTheta / 2)) + 1.5 Then
            Dim Dtest3 As String = "锥体半锥角" + BotTheta2.ToString + "°时锥体极限高度为" + Dtest2.ToString
            Dtest3 = Dtest3 + "，锥体各段输入高度总和" + hwBot(NBot).ToString + "超限！请点击[检查尺寸]按钮，并重新输入"
            MsgBox(Dtest3, , "料仓计算")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        If hwBot(NBot) < (((Di - DoBot) / 2) / Tan(BotTheta / 2)) - 1 Then
            Dim Dtest3 As String = "锥体半锥角" + BotTheta2.ToString + "°时锥体高度为" + Dtest2.ToString
            Dtest3 = Dtest3 + "，锥体各段输入高度总和" + hwBot(NBot).ToString + "不匹配！请点击[检查尺寸]按钮，并重新输入"
            MsgBox(Dtest3, , "料仓计算")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' The loop runs to NBot + 1 so that DmaxBot also gets the outlet diameter at the bottom of
        ' the last segment.
        For Hg = 1 To NBot + 1
            hwBot(Hg) = 0
            For Hg2 = 1 To Hg
                hwBot(Hg) = hwBot(Hg) + HBot(Hg2)
            Next
            ' Each segment's top diameter shrinks from Di by twice the depth times the half-angle
            ' tangent, e.g. Di = 6000, a depth of 1000 and a tangent of 1 give 4000.
            DmaxBot(Hg) = Di - 2 * hwBot(Hg - 1) * Tan(BotTheta / 2)
            DelteBot(Hg) = DeltnBot(Hg) - Cbot - C2BotN(Hg)
        Next
        '计算锥体部分的质量
        mbot = 0
        For Hg = 1 To NBot
            ' Each frustum's steel mass uses its top and bottom diameters, so DmaxBot must be
            ' complete before this loop.
            mbotII(Hg) = CalSMangle(DmaxBot(Hg), DmaxBot(Hg + 1), DeltnBot(Hg), BotTheta, RouBotN(Hg))
            mbot = mbot + mbotII(Hg)
            ' hwBotall is the material height above the top of each cone segment: the fill height
            ' in the shell plus the depth into the cone.
            hwBotall(Hg) = Hmat + hwBot(Hg - 1)
        Next

        '包括顶部与锥底部的所有分段长度及质量
        For Hg = 0 To Ntotal
            ' m1, m2 and mIIbot are cleared because later steps add into them, and some of their
            ' slots are filled only in certain branches or by fewer cone segments than a run before.
            m1(Hg) = 0
            m2(Hg) = 0
            mIIbot(Hg) = 0
        Next
        For Hg = 1 To NBot
            ' Cone masses are reversed into the bottom-up combined order so they line up with the
            ' cone indexes of m1steel and ShellL.
            mIIbot(NBot - Hg + 1) = mbotII(Hg)

        Next

        '顶壁
        If RaBCone.Checked = True Then
            ' The cone roof area is its base area divided by the sine of half the apex angle. The
            ' 1e-9 factor turns mm³ into m³ for a density in kg/m³, and harc is the cone rise.
            mtop = Routop * 0.000000001 * deltntop * PI * Di ^ 2 / 4 / Sin(TopTheta / 2)
            harc = Di / 2 / Tan(TopTheta / 2)
        ElseIf RaBArc.Checked = True Then
            ' The dome roof uses the spherical cap area 2πRn·h, where h = Rn - √(Rn² - (Di/2)²) is
            ' also stored as harc.
            mtop = Routop * 0.000000001 * deltntop * 2 * PI * Rn * (Rn - (Rn ^ 2 - (Di / 2) ^ 2) ^ 0.5)
            harc = Rn - (Rn ^ 2 - (Di / 2) ^ 2) ^ 0.5
        Else
            '平顶
            mtop = 1.2 * Routop * 0.000000001 * deltntop * PI * Di ^ 2 / 4
            harc = 0
        End If

        ' The 1.8 factor applies to all three roof shapes. The scaled value is the one reported,
        ' placed in the roof slot, and used as roof self-weight pressure.
        mtop = 1.8 * mtop
        m1steel(Ntotal) = mtop
        ' The roof segment's height is its rounded rise, so a flat roof contributes zero wind area
        ' and zero volume.
        ShellL(Ntotal) = Round(harc, 0)
        Deltn(Ntotal) = deltntop


        '加上顶部与锥底部的所有分段长度及质量
        m01 = 0
        For Hg = 1 To Ntotal
            ' Each combined slot adds shell steel and cone steel. Only one of the two is non-zero
            ' for a given index, and the sum is rounded to 0.1 kg before being added to m01.
            m1(Hg) = m1(Hg) + m1steel(Hg) + mIIbot(Hg)
            m1(Hg) = Round(m1(Hg), 1)
            m01 = m01 + m1(Hg)
        Next


        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "质量计算：")
        OutPut(RichResults, "= = = = = = =", "仓壳筒体材料质量：")
        For n = NBot + 1 To Ntotal
            OutPutData(RichResults, "第" + n.ToString + "段", Round(m1steel(n), 1), "Kg")
        Next
        OutPut(RichResults, "= = = = = = =", "锥体材料质量：")
        For n = 1 To NBot
            OutPutData(RichResults, "第" + n.ToString + "段", Round(mbotII(n), 1), "Kg")
        Next
        OutPut(RichResults, "= = = = = = =", "分段仓壳质量m01-i：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "m01-" + n.ToString + "", Round(m1(n), 1), "Kg")
        Next
        OutPut(RichResults, "= = = = = = =", "仓壳总质量m01：")
        OutPutData(RichResults, "m01 ", Round(m01, 3), "Kg")
        OutPut(RichResults, "= = = = = = =", "各个部件质量：")
        OutPutData(RichResults, "仓壳筒体质量 ", Round(MainMsteel, 3), "Kg")
        OutPutData(RichResults, "仓顶质量 ", Round(mtop, 3), "Kg")
        OutPutData(RichResults, "锥体质量 ", Round(mbot, 3), "Kg")
        OutPutData(RichResults, "人孔附件质量 ", Round(Mhtotal, 3), "Kg")
        OutPutData(RichResults, "仓顶设备重 ", Round(EquipTop, 3), "Kg")
        OutPutData(RichResults, "平台扶梯质量 ", Round(Plattotal, 3), "Kg")
        OutPutData(RichResults, "保温材料质量 ", Round(Heattotal, 3), "Kg")
        OutPutData(RichResults, "内件质量 ", Round(InMtotal, 3), "Kg")
        '数组数据叠加
        CalSUM(m1steel, Ntotal, 0)
        CalSUM(mbotII, NBot, 0)
        CalSUM(PlatMass, Ntotal, 0)
        CalSUM(m1add, Ntotal, 0)


        '----------------------------------------------------物料的质量======================

        '计算锥体中物料的质量
        Dim Vstore2 As Double
        Dim mzjiao(100) As Double
        ' Only the first ten slots are cleared, which covers a cone of up to nine segments. The
        ' loops below overwrite slots 1..NBot.
        For Hg = 0 To 9
            mMatbotII(Hg) = 0 : mMatIIbot(Hg) = 0
        Next
        For Hg = 1 To NBot
            ' The material in a frustum is the full cone from its top diameter minus the full cone
            ' from its bottom diameter at the same angle, so both calls must use BotTheta.
            mMatbotII(Hg) = CalmatMangle(DmaxBot(Hg), BotTheta, RouDui) - CalmatMangle(DmaxBot(Hg + 1), BotTheta, RouDui)
        Next

        For Hg = 1 To NBot
            ' The cone material masses are reversed into the combined order, matching the reversal
            ' of the steel masses.
            mMatIIbot(Nskirt - Hg + 1) = mMatbotII(Hg)
        Next

        OutPut(RichResults, "= = = = = = =", "锥体中物料质量：")
        For n = 1 To NBot
            OutPutData(RichResults, "第" + n.ToString + "段", Round(mMatbotII(n), 1), "Kg")
        Next


        '仓顶部分的物料质量
        If RaBCone.Checked = True Then
            ' A cone roof holds π·Di²/4 · height / 3. A dome holds the cap volume π·h²·(Rn - h/3).
            ' A flat roof holds nothing.
            Vstore2 = RouDui * 0.000000001 * (PI * Di ^ 2 / 4 * (Di / 2 / Tan(TopTheta / 2)) / 3)
        ElseIf RaBArc.Checked = True Then
            Vstore2 = RouDui * 0.000000001 * (PI * harc ^ 2 * (Rn - harc / 3))
        Else
            Vstore2 = 0
        End If

        ' KmatShell is the combined index where the fill height ends. The three branches below
        ' treat the shell as empty, completely full including the roof space, or filled up to and
        ' partly into segment KmatShell.
        Dim KmatShell As Integer = CalKmat(ShellL, Nmain + Nskirt, Nskirt, Hmat)
        '物料分段  用于 m2
        If KmatShell <= Nskirt Then   '仓体部分没有物料
            For lllkk = Nskirt + 1 To Nskirt + Nmain : m2(lllkk) = 0 : Next
        ElseIf KmatShell > Nskirt + Nmain Then
            For lllkk = Nskirt + 1 To Nskirt + Nmain
                mzjiao(lllkk) = PI * Di ^ 2 / 4 * ShellL(lllkk)
                ' For a completely full segment with Di = 4000, a length of 3000 and RouDui = 800,
                ' the mass is 12.566e6 · 3000 · 1e-9 · 800 ≈ 30159 kg.
                m2(lllkk) = RouDui * mzjiao(lllkk) * 0.000000001  '仓体的全部物料
            Next
            m2(Ntotal) = Vstore2   '仓顶
        Else    '部分仓体在内

            For lllkk = Nskirt + 1 To KmatShell - 1
                mzjiao(lllkk) = PI * Di ^ 2 / 4 * ShellL(lllkk)
                m2(lllkk) = RouDui * mzjiao(lllkk) * 0.000000001  '仓体的全部物料
            Next
            ' Only the part of segment KmatShell below the fill height counts, so the segment
            ' above it and all higher segments get zero.
            m2(KmatShell) = RouDui * 0.000000001 * (PI * Di ^ 2 / 4 * CalLkmat(ShellL, Nskirt, KmatShell, Hmat))
            For lllkk = KmatShell + 1 To Nmain + Nskirt : m2(lllkk) = 0 : Next

        End If
        ' The cone slots of m2 always take the cone material masses, whichever shell case applied.
        For Hg = 1 To Nskirt : m2(Hg) = mMatIIbot(Hg) : Next

        '全料仓的质量
        m02 = 0 : For Hg = 1 To Ntotal : m02 = m02 + m2(Hg) : Next

        OutPut(RichResults, "= = = = = = =", "各段物料质量：")

        For n = 1 To Ntotal
            OutPutData(RichResults, "第" + n.ToString + "段", Round(m2(n), 1), "Kg")
        Next
        OutPutData(RichResults, "物料总质量 ", Round(m02, 1), "Kg")
        '----------------------------------------------------------------------------------'
        '-------------------------------------计算各段有效厚度-------------------------
        '
        For Hg = 1 To Nmain + Nskirt
            If Hg <= Nskirt Then
                ' Effective thickness is nominal thickness minus corrosion allowance minus C2,
                ' e.g. 10 - 2 - 0.3 = 7.7. Every stress below divides by it.
                Delte(Hg) = DeltnSkirt(Hg) - Cskirt - C2SkirtN(Hg)
            Else
                Delte(Hg) = DeltnMain(Hg - Nskirt) - Cmain - C2MainN(Hg - Nskirt)
            End If
        Next
        '------------------------------------------------------------------------------------------
        '-------------------------------------惯性矩--------------------------------------
        '
        For Hg = 1 To Nmain + Nskirt
            If Hg > Nskirt Then
                ' The moment of inertia is computed only for shell slots from the nominal
                ' thickness and allowance. Cone slots keep whatever II already holds.
                II(Hg) = CalII(Di, DeltnMain(Hg - Nskirt), Cmain)
            End If
        Next
        '------------------------------------------------------------------------------------------
        '-----------------------------------计算支座位置----------------------------------------------
        Nloc = CalKHsrn(ShellL, Ntotal, Hsrn + HBot(0))
        ' H00 is the ground clearance below the bin bottom, clamped at zero, e.g. Hbrn = 5000 and
        ' Hsrn = 3000 give 2000 when HBot(0) is 0.
        If Hbrn - Hsrn - HBot(0) < 0 Then H00 = 0 Else H00 = Hbrn - Hsrn - HBot(0)
        '----------------------------------------------------------------------------------'

        '-------------------------------------风及地震-----------------------------------------------
        '
        Hi = CalHi(ShellL, Ntotal)
        hci = Calhci(ShellL, Ntotal)
        hit = Calhit(ShellL, Ntotal)
        H00it = CalH00it(ShellL, Ntotal, H00)

        ' The total height H includes the roof rise. The wind, seismic and period formulas all
        ' divide or offset by it.
        H = 0 : For Hh = 1 To Ntotal : H = H + ShellL(Hh) : Next

        For Hh = 1 To Nmain + Nskirt
            If Hh <= Nskirt Then
                ESteel(Hh) = EskirtN(Hh)
            Else
                ESteel(Hh) = EmainN(Hh - Nskirt)
            End If
        Next

        ' Operating mass per segment combines steel, stored material and attachments. It drives
        ' the period and the distribution of seismic force.
        For Hh = 1 To Ntotal : m(Hh) = m1(Hh) + m2(Hh) + m1add(Hh) : Next
        '总操作质量
        m0 = 0 : For Hh = 1 To Ntotal : m0 = m0 + m(Hh) : Next

        OutPut(RichResults, "= = = = = = =", "分段操作质量m-i：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "m-" + n.ToString + "", Round(m(n), 1), "Kg")
        Next

        OutPut(RichResults, "= = = = = = =", "料仓总操作质量m0：")
        OutPutData(RichResults, "m0 ", Round(m0, 1), "Kg")

        OutPut(RichResults, "= = = = = = =", "料仓最小质量mmin：")
        ' The minimum mass is the operating mass minus all stored material, i.e. the empty bin
        ' with attachments.
        OutPutData(RichResults, "mmin ", Round(m0 - m02, 1), "Kg")
        '--------------------------------自振周期-----------------------------------
        Dim ET3() As Double, ET4() As Double, EILk() As Double
        ' ET3, ET4 and EILk keep their running totals in slot 0 and per-segment terms in slots
        ' 1..n. EILk starts at segment 2 because it reads the stiffness of the segment below.
        ReDim ET3(Nmain + Nskirt + 1) : ReDim ET4(Nmain + Nskirt + 1) : ReDim EILk(Nmain + Nskirt + 1)
        ET3(0) = 0 : ET4(0) = 0 : EILk(0) = 0
        For n = 1 To Nmain + Nskirt
            ET3(n) = m(n) * ((hci(n) / H) ^ 3)
            ET3(0) = ET3(0) + ET3(n)
            ET4(n) = (Hi(n) ^ 3) / ESteel(n) / II(n)
            ET4(0) = ET4(0) + ET4(n)
            If n >= 2 Then
                EILk(n) = (Hi(n) ^ 3) / ESteel(n - 1) / II(n - 1)
                EILk(0) = EILk(0) + EILk(n)
            End If

        Next
        ' Under the new standard the period is fixed at 0.707, so the sums above only affect the
        ' old-standard branch.
        If RabNew.Checked = True Then
            T1 = 0.707
        Else
            T1 = 0.1148 * (ET3(0) * (ET4(0) - EILk(0))) ^ 0.5
        End If
        ''----------------
        '先求出锥体上各段的外径
        For Hg = 1 To Nskirt : WDei(NBot - Hg + 1) = DmaxBot(Hg) + DeltnBot(Hg) * 2 : Next
        For Hg = Nskirt + 1 To Nskirt + Nmain : WDei(Hg) = Di + Deltn(Hg) * 2 : Next
        ' The roof slot uses the outer diameter of the top shell segment, even though its height
        ' may be zero.
        WDei(Ntotal) = Di + Deltn(Nskirt + Nmain) * 2
        WK1 = 0.7

        ' Up to 20000 mm the wind vibration factor is a flat 1.7. Above that it is 1 + ξ·ν·φz /
        ' fi, e.g. 1 + 2·0.8·0.5 / 1.2 ≈ 1.667.
        If H <= 20000 Then
            WKesai = WindKesai(CobWindABC.Text, WindP, T1)
            For Hg = 1 To Ntotal
                WK2i(Hg) = 1.7
                Wfi(Hg) = Windfi(CobWindABC.Text, H00it(Hg) / 1000)
                Wniu(Hg) = WindNiui(CobWindABC.Text, H00it(Hg) / 1000)
                Wfizi(Hg) = WindFizi(hit(Hg) / H)
            Next

        Else

            WKesai = WindKesai(CobWindABC.Text, WindP, T1)
            For Hg = 1 To Ntotal
                Wfi(Hg) = Windfi(CobWindABC.Text, H00it(Hg) / 1000)
                Wniu(Hg) = WindNiui(CobWindABC.Text, H00it(Hg) / 1000)
                Wfizi(Hg) = WindFizi(hit(Hg) / H)
                WK2i(Hg) = 1 + WKesai * Wniu(Hg) * Wfizi(Hg) / Wfi(Hg)
            Next
        End If
        '计算最终的风力
        For Hg = 1 To Ntotal : WindForce(Hg) = WK1 * WK2i(Hg) * WindP * Wfi(Hg) * ShellL(Hg) * WDei(Hg) * 0.000001 : Next

        '支座以上的风弯矩
        For Hg = Nloc + 1 To Ntotal
            MWind(Hg) = 0
            For Hn = Hg To Ntotal
                MWind(Hg) = MWind(Hg) + WindForce(Hn) * (hci(Hn) - (H - Hi(Hg)))
            Next
        Next

        ' Below the support the sum runs the other way. It collects the segments under section Hg,
        ' read one index lower, with the lever measured downward from H - Hi(Hg).
        For Hg = 1 To Nloc
            MWind(Hg) = 0
            For Hn = 1 To Hg
                MWind(Hg) = MWind(Hg) + WindForce(Hn - 1) * (H - Hi(Hg) - hci(Hn - 1))
            Next
        Next
        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "风及地震载荷：")

        OutPut(RichResults, "= = = = = = =", "各计算段外径：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "Do" + n.ToString, Round(WDei(n), 1), "mm")
        Next
        OutPut(RichResults, "= = = = = = =", "各计算段高度：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "H" + n.ToString, Round(ShellL(n), 1), "mm")
        Next

        OutPut(RichResults, "= = = = = = =", "风压高度变化系数：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "Wfi" + n.ToString, Round(Wfi(n), 3), "")
        Next

        OutPut(RichResults, "= = = = = = =", "脉动影响系数：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "Wniu" + n.ToString, Round(Wniu(n), 3), "")
        Next

        OutPut(RichResults, "= = = = = = =", "振型系数：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "Wfizi" + n.ToString, Round(Wfizi(n), 3), "")
        Next

        OutPut(RichResults, "= = = = = = =", "脉动增大系数：")
        OutPutData(RichResults, "ξ", Round(WKesai, 4), "")

        OutPut(RichResults, "= = = = = = =", "风振系数：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "WK2i" + n.ToString, Round(WK2i(n), 3), "")
        Next

        OutPut(RichResults, "= = = = = = =", "水平风力：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "WindForce" + n.ToString, Round(WindForce(n), 1), "N")
        Next

        OutPut(RichResults, "= = = = = = =", "风弯矩：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "MWind" + n.ToString, Round(MWind(n), 1), "N.mm")
        Next
        ''-----------------------------------------新版地震烈度------------------------------

        '计算最大的地震力矩

        If RabNew.Checked = True Then

            Dim sswwk As String = CobSeisDuNB.Text
            ' Each acceleration text maps to a maximum seismic coefficient and intensity. Text
            ' that matches none of the options leaves the previous alfmax in place.
            If sswwk = "0.1g" Then alfmax = 0.08 : SeisDegree = 7
            If sswwk = "0.15g" Then alfmax = 0.12 : SeisDegree = 7
            If sswwk = "0.2g" Then alfmax = 0.16 : SeisDegree = 8
            If sswwk = "0.3g" Then alfmax = 0.24 : SeisDegree = 8
            If sswwk = "0.4g" Then alfmax = 0.32 : SeisDegree = 9

            Dim sswwk2 As String = CobINB.Text
            If sswwk2 = "1.0" Then INB = 1.0
            If sswwk2 = "1.1" Then INB = 1.1
            If sswwk2 = "1.2" Then INB = 1.2

            ' The damping correction is 1 at a damping ratio of 0.05. At 0.02 it becomes 1 + 0.03
            ' / 0.094 ≈ 1.319.
            alf = (1 + (0.05 - Zita) / (0.06 + 1.7 * Zita)) * alfmax
            Cz = 1.0

            '-----------------------------------------新版地震烈度------------------------------
            LamdaM = 0.85 '正常工作情况
            '等效质量
            MeqHall = 0
            For Hg = 1 To Ntotal
                ' The equivalent mass counts stored material at 85%, while steel and attachments
                ' count in full.
                MeqH(Hg) = m1(Hg) + LamdaM * m2(Hg) + m1add(Hg)
                MeqHall = MeqHall + m1(Hg) + LamdaM * m2(Hg) + m1add(Hg)
            Next
            FE = Cz * INB * alf * MeqHall * gravity

            mihi(0) = 0
            For Hg = 1 To Ntotal
                mihi(Hg) = m(Hg) * hci(Hg)
                mihi(0) = mihi(0) + mihi(Hg)
            Next
            For Hg = 1 To Ntotal
                mihimkhk(Hg) = m(Hg) * hci(Hg) / mihi(0)
            Next
            For Hg = 1 To Ntotal
                ' The total force FE is distributed by each segment's share of Σm·h. With m·h
                ' values of 2e6 and 1e7, the shares are 1/6 and 5/6.
                SeisForce(Hg) = m(Hg) * hci(Hg) * FE / mihi(0)
            Next
            ' The seismic moments reuse the wind-moment structure: sections above the support sum
            ' upward and sections below sum downward.
            For Hg = Nloc + 1 To Ntotal
                MSeis(Hg) = 0
                For Hg2 = Hg To Ntotal
                    MSeis(Hg) = MSeis(Hg) + SeisForce(Hg2) * (hci(Hg2) - (H - Hi(Hg)))
                Next
            Next
            For Hg = 1 To Nloc
                MSeis(Hg) = 0
                For Hg2 = 1 To Hg
                    MSeis(Hg) = MSeis(Hg) + SeisForce(Hg2 - 1) * (H - Hi(Hg) - hci(Hg2 - 1))
                Next
            Next

        ElseIf RaBOld.Checked = True Then

            Dim ssworglthh As String = CobSeisDuOld.Text
            ' Under the old standard, alfmax comes from the intensity, and Tg from near or far
            ' field and site class. Seisalf then combines these with T1.
            If ssworglthh = "7度" Then alfmax = 0.23
            If ssworglthh = "8度" Then alfmax = 0.45
            If ssworglthh = "9度" Then alfmax = 0.9

            Dim sswJinYuan As String = CobJinYuanOld.Text
            If sswJinYuan = "近震" Then
                Dim sswChangDi As String = CobChangDiOld.Text
                If sswChangDi = "Ⅰ类" Then Tg = 0.2
                If sswChangDi = "Ⅱ类" Then Tg = 0.3
                If sswChangDi = "Ⅲ类" Then Tg = 0.4
                If sswChangDi = "Ⅳ类" Then Tg = 0.65
            End If
            If sswJinYuan = "远震" Then
                Dim sswChangDi As String = CobChangDiOld.Text
                If sswChangDi = "Ⅰ类" Then Tg = 0.25
                If sswChangDi = "Ⅱ类" Then Tg = 0.4
                If sswChangDi = "Ⅲ类" Then Tg = 0.55
                If sswChangDi = "Ⅳ类" Then Tg = 0.85
            End If
            alf = Seisalf(alfmax, Tg, T1)
            Cz = 0.5
        End If
        OutPut(RichResults, "= = = = = = =", "水平地震力：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "SeisForce" + n.ToString, Round(SeisForce(n), 1), "N")
        Next

        OutPut(RichResults, "= = = = = = =", "地震弯矩：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "MSeis" + n.ToString, Round(MSeis(n), 1), "N.mm")
        Next

        '垂直地震
        Dim K1v As Double = 1
        ' The first vertical-seismic pass reads the CobSeisDu box. A value of 0.1g or 0.15g sets
        ' K1v to 0, which makes every vertical force zero.
        If CobSeisDu.Text = "0.1g" Or CobSeisDu.Text = "0.15g" Then K1v = 0
        alfvmax = 0.65 * alfmax
        Meq = 0.75 * m0
        SeisFv00 = alfvmax * Meq * gravity * K1v
        mihi(0) = 0
        For Hg = 1 To Ntotal
            mihi(Hg) = m(Hg) * hci(Hg)
            mihi(0) = mihi(0) + mihi(Hg)
        Next
        For Hg = 1 To Ntotal
            SeisFvi(Hg) = m(Hg) * hci(Hg) * SeisFv00 / mihi(0)
        Next

        For Hg = 1 To Ntotal
            SeisFvII(Hg) = 0
            ' In this pass each section accumulates the vertical forces of its own segment and all
            ' segments above it.
            For Hg2 = Hg To Ntotal
                SeisFvII(Hg) = SeisFvII(Hg) + SeisFvi(Hg2)
            Next
        Next

        '二次烈度计算------------------------------------------
        Dim K1vv As Double = 1
        ' The second pass repeats the calculation using the new-standard box and the equivalent
        ' mass MeqHall. It overwrites SeisFvII with sums split at the support like the moments.
        If CobSeisDuNB.Text = "0.1g" Or CobSeisDuNB.Text = "0.15g" Then K1vv = 0
        alfvmax = 0.65 * alfmax
        Meq = 0.75 * MeqHall
        SeisFv00 = alfvmax * Meq * gravity * K1vv
        mihi(0) = 0
        For Hg = 1 To Ntotal
            mihi(Hg) = m(Hg) * hci(Hg)
            mihi(0) = mihi(0) + mihi(Hg)
        Next
        For Hg = 1 To Ntotal
            SeisFvi(Hg) = m(Hg) * hci(Hg) * SeisFv00 / mihi(0)
        Next
        For Hg = Nloc + 1 To Ntotal
            SeisFvII(Hg) = 0
            For Hg2 = Hg To Ntotal
                SeisFvII(Hg) = SeisFvII(Hg) + SeisFvi(Hg2)
            Next
        Next
        For Hg = 1 To Nloc
            SeisFvII(Hg) = 0
            For Hg2 = 1 To Hg
                SeisFvII(Hg) = SeisFvII(Hg) + SeisFvi(Hg2 - 1)
            Next
        Next
        ' The vertical forces are reported only when they are active.
        If K1vv = 1 Then
            OutPut(RichResults, "= = = = = = =", "垂直地震力：")
            For n = 1 To Ntotal
                OutPutData(RichResults, "SeisFvII" + n.ToString, Round(SeisFvII(n), 1), "N")
            Next
        End If
        '

        Mome = Mme * gravity * Leme
        '参与组合的最大风力+0.25地震
        If MWind(1) > MSeis(1) + 0.25 * MWind(1) Then MaxIsMSeis = False Else MaxIsMSeis = True
        For Hg = 1 To Nloc
            ' Below the support the eccentric moment is left out. Each section takes the larger of
            ' wind alone and seismic plus 25% of wind.
            Mmax(Hg) = Math.Max(MWind(Hg), MSeis(Hg) + 0.25 * MWind(Hg))
        Next
        For Hg = Nloc + 1 To Ntotal
            ' Above the support the eccentric moment Mome is added to both load cases before
            ' taking the larger one.
            Mmax(Hg) = Math.Max(MWind(Hg) + Mome, MSeis(Hg) + 0.25 * MWind(Hg) + Mome)
        Next
        OutPut(RichResults, "= = = = = = =", "最大弯矩：")
        For n = 1 To Ntotal
            OutPutData(RichResults, "Mmax" + n.ToString, Round(Mmax(n), 1), "N.mm")
        Next
        '----------------------------------------------------------------------------------'

        '----物料锥高
        Ahc = Di / 2 * Tan(Posai)
        '物料堆积高度，输出的是各计算断面的
        If KmatShell <= Nskirt Then   '仓体部分没有物料
            For lllkk = Nskirt + 1 To Nskirt + Nmain : hw(lllkk) = 0 : Next
        ElseIf KmatShell > Nskirt + Nmain Then
            For lllkk = Nskirt + 1 To Nskirt + Nmain
                hw(lllkk) = 0
                ' When the shell is full, hw(k) is the sum of the lengths from segment k up to the
                ' top shell segment, i.e. the material depth at the bottom of segment k.
                For lllkk11 = lllkk To Nmain + Nskirt : hw(lllkk) = hw(lllkk) + ShellL(lllkk11) : Next
            Next
        Else    '部分仓体在内

            For lllkk = Nskirt + 1 To KmatShell - 1
                ' In the partly filled case, hw is the fill height minus the lengths of the
                ' segments below. For example, Hmat = 7000 and two 3000 segments give 7000 and
                ' 4000.
                hw(lllkk) = Hmat
                For lllkk11 = Nskirt + 1 To lllkk - 1 : hw(lllkk) = hw(lllkk) - ShellL(lllkk11) : Next
            Next
            hw(KmatShell) = CalLkmat(ShellL, Nskirt, KmatShell, Hmat)
            For lllkk = KmatShell + 1 To Nmain + Nskirt : hw(lllkk) = 0 : Next
        End If
        ' A is the characteristic length of the pressure formulas. Pressures rise with depth and
        ' approach their limits as hw grows well beyond A.
        A = Di / (4 * Tan(PosaiP) * Tan(45 - Posai / 2) ^ 2) - Ahc / 3

        If KmatShell <= Nskirt Then   '仓体部分没有物料
            For lllkk = Nskirt + 1 To Nskirt + Nmain : PvII(lllkk) = 0 : PhII(lllkk) = 0 : PfII(lllkk) = 0 : Next
        ElseIf KmatShell > Nskirt + Nmain Then
            For lllkk = Nskirt + 1 To Nskirt + Nmain
                ' Vertical pressure is γ·(h·A/(h+A) + hc/3). Horizontal pressure is γ·D/(4·tanφ')
                ' times (1 - A²/(h+A)²), so it is zero at h = 0. Dividing by 1e9 gives MPa.
                PvII(lllkk) = Gama * (hw(lllkk) * A / (hw(lllkk) + A) + Ahc / 3) / 1000000000
                PhII(lllkk) = Gama * Di / (4 * Tan(PosaiP)) * (1 - A ^ 2 / (hw(lllkk) + A) ^ 2) / 1000000000
                ' The friction force is π·γ·D²·h²/(4·(h+A)) in newtons, with the same 1e9
                ' conversion, and it is zero at the surface.
                PfII(lllkk) = PI * Gama * Di ^ 2 * hw(lllkk) ^ 2 / 4 / (hw(lllkk) + A) / 1000000000.0
            Next

        Else
            For lllkk = Nskirt + 1 To KmatShell
                PvII(lllkk) = Gama * (hw(lllkk) * A / (hw(lllkk) + A) + Ahc / 3) / 1000000000
                PhII(lllkk) = Gama * Di / (4 * Tan(PosaiP)) * (1 - A ^ 2 / (hw(lllkk) + A) ^ 2) / 1000000000
                PfII(lllkk) = PI * Gama * Di ^ 2 * hw(lllkk) ^ 2 / 4 / (hw(lllkk) + A) / 1000000000.0
            Next

            For lllkk = KmatShell + 1 To Nmain + Nskirt : PvII(lllkk) = 0 : PhII(lllkk) = 0 : PfII(lllkk) = 0 : Next
        End If

        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "仓筒物料载荷：")
        OutPut(RichResults, "= = = = = = =", "堆积高度：")
        For n = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "hw" + n.ToString, Round(hw(n), 1), "mm")
        Next

        OutPut(RichResults, "= = = = = = =", "物料垂直压应力：")
        For n = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "Pv" + n.ToString, Round(PvII(n), 4), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "物料水平压应力：")
        For n = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "Ph" + n.ToString, Round(PhII(n), 4), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "物料摩擦力：")
        For n = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "Pf" + n.ToString, Round(PfII(n), 2), "N")
        Next
        '----------------------------------------------------------------------------------'

        '雪压产生的载荷
        Ws = PI * (Di + 2 * Deltn(Nmain + Nskirt)) ^ 2 * Psnow / 4000000.0

        Dim m1c(100) As Double
        ' m1c is the empty mass per segment. The cumulative empty masses above and below sections
        ' are taken from it.
        For Hh = 1 To Ntotal : m1c(Hh) = m1(Hh) + m1add(Hh) : Next
        m0II = CalMII(m, Ntotal)
        m01II = CalMII(m1c, Ntotal)
        m01IIdown = CalMIIdown(m1c, Ntotal)

        '
        ' ★★仓体★★计算每段仓体上的载荷，输出是按照每一分段的输出
        '

        For Hh = Nskirt + 1 To Nskirt + Nmain
            ' Axial stress from pressure is P·D/(4·δe), e.g. 0.01 · 4000 / 4 / 7.7 ≈ 1.30 MPa.
            SigZ1II(Hh) = P0 * (Di + 0) / 4 / Delte(Hh)
            SigZ2II(Hh) = PfII(Hh) / (PI * Di * Delte(Hh))
            SigZ3II(Hh) = 4 * Mmax(Hh) / PI / Di ^ 2 / Delte(Hh)
            '支座位置以上与以下
            If Hh > Nloc Then
                ' Above the support, the weight above the section, vertical seismic force and snow
                ' press on the section. Below the support, the hanging weight below is used.
                SigZ4II(Hh) = (m01II(Hh) * gravity + SeisFvII(Hh) + Ws) / (PI * Di * Delte(Hh))
            Else
                SigZ4II(Hh) = (m01IIdown(Hh) * gravity + SeisFvII(Hh)) / (PI * Di * Delte(Hh))
            End If
        Next

        '---------------周向应力----------------------
        MaxSigTheta = 0
        For Hh = Nskirt + 1 To Nskirt + Nmain
            ' Hoop stress from gas plus horizontal material pressure is (P + Ph)·(D + δe)/(2·δe).
            ' The largest value over the shell segments is kept.
            SigTheta(Hh) = (P0 + PhII(Hh)) * (Di + Delte(Hh)) / 2 / Delte(Hh)
            If SigTheta(Hh) > MaxSigTheta Then MaxSigTheta = SigTheta(Hh)
        Next
        MaxSigTheta = Round(MaxSigTheta, 2)

        MaxSigZten = 0
        For Hh = Nskirt + 1 To Nskirt + Nmain
            If Hh > Nloc Then
                ' Above the support, friction and weight reduce the tensile sum. Below the support
                ' the section hangs from the support, so all four terms add.
                SigZten(Hh) = SigZ1II(Hh) - SigZ2II(Hh) + SigZ3II(Hh) - SigZ4II(Hh)
            Else
                SigZten(Hh) = SigZ1II(Hh) + SigZ2II(Hh) + SigZ3II(Hh) + SigZ4II(Hh)
            End If

            If SigZten(Hh) > MaxSigZten Then MaxSigZten = SigZten(Hh)

        Next
        MaxSigZten = Round(MaxSigZten, 2)


        MaxSigZL = 0
        For Hh = Nskirt + 1 To Nskirt + Nmain
            ' The axial and hoop stresses are combined as √(σz² + σθ² - σz·σθ) and rounded to
            ' 0.001.
            SigZLII(Hh) = ((SigZten(Hh)) ^ 2 + (SigTheta(Hh)) ^ 2 - SigZten(Hh) * SigTheta(Hh)) ^ 0.5
            SigZLII(Hh) = Round(SigZLII(Hh), 3)
            If SigZLII(Hh) > MaxSigZL Then MaxSigZL = SigZLII(Hh)
        Next
        MaxSigZL = Round(MaxSigZL, 2)

        MaxSigZCr = 0
        For Hh = Nskirt + 1 To Nskirt + Nmain
            ' Compression uses the external pressure instead of the design pressure. Below the
            ' support it adds only the vertical seismic stress, not the hanging weight.
            SigZ1crII(Hh) = Pout * (Di + Delte(Hh)) / 4 / Delte(Hh)
            '支座位置以上与以下
            If Hh > Nloc Then
                SigZCr(Hh) = SigZ1crII(Hh) + SigZ2II(Hh) + SigZ3II(Hh) + SigZ4II(Hh)
            Else
                SigZCr(Hh) = SigZ1crII(Hh) + SigZ3II(Hh) + SeisFvII(Hh) / (PI * Di * Delte(Hh))
            End If

            SigZCr(Hh) = Round(SigZCr(Hh), 3)
            If SigZCr(Hh) > MaxSigZCr Then MaxSigZCr = SigZCr(Hh)
        Next
        MaxSigZCr = Round(MaxSigZCr, 2)

        For Hh = Nskirt + 1 To Nskirt + Nmain
            ' The factor A = 0.094·δe/Ro feeds the material stress curve. For example, δe = 7.7
            ' and Ro = 2007.7 give about 3.6e-4.
            A001(Hh) = 0.094 * Delte(Hh) / (Di / 2 + Delte(Hh))
            SigMainCr(Hh) = CalCrMat(A001(Hh), EmainN(Hh - Nskirt), 20, PanelMat.Controls(Hh - Nskirt - 1).Text)
            ' The allowable compressive stress is 1.2 times the smaller of the value from the
            ' curve and the allowable stress.
            SigMainCr(Hh) = Math.Min(1.2 * SigMainCr(Hh), SigMainAN(Hh - Nskirt) * 1.2)
        Next

        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "仓体应力计算：")
        OutPut(RichResults, "= = = = = = =", "设计压力产生的轴向应力：")
        For n = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "σz1-" + n.ToString, Round(SigZ1II(n), 2), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "摩擦力产生的轴向应力：")
        For n = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "σz2-" + n.ToString, Round(SigZ2II(n), 2), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "最大弯矩产生的轴向应力：")
        For n = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "σz3-" + n.ToString, Round(SigZ3II(n), 2), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "壳体空重及垂直地震力产生的轴向应力：")
        For n = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "σz4-" + n.ToString, Round(SigZ4II(n), 2), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "组合轴向拉应力：")
        Dim Check2 As Boolean = False
        For n = 1 + Nskirt To Nmain + Nskirt
            ' Check2 becomes True if any shell segment's combined stress exceeds the allowable
            ' stress times the weld factor.
            If SigZLII(n) > SigMainAN(n - Nskirt) * WeldFi Then Check2 = True
            OutPutCheck(RichResults, "SigZL" + n.ToString, Round(SigZLII(n), 2), Round(SigMainAN(n - Nskirt) * WeldFi, 2))
        Next

        OutPut(RichResults, "= = = = = = =", "轴向压缩应力：")
        Dim Check As Boolean = False
        For n = 1 + Nskirt To Nmain + Nskirt
            If SigZCr(n) > SigMainCr(n) Then Check = True
            OutPutCheck(RichResults, "SigZcr" + n.ToString, Round(SigZCr(n), 2), Round(SigMainCr(n), 2))
        Next

        '----------------------------------------------------------------------------------'
        '-----------------------------------稳定性计算----------------------------------------------
        '

        '----计算圆筒的最小壁厚和当量高度HE
        Dim DeltaMin As Double = 100
        Dim pipe As Integer

        For Hh = 1 + Nskirt To Nmain + Nskirt
            ' DeltaMin starts at 100 and ends at the thinnest effective shell thickness. pipe
            ' records its combined index.
            If DeltaMin > Delte(Hh) Then DeltaMin = Delte(Hh) : pipe = Hh
        Next
        HE = 0
        For Hh = Nskirt + 1 To Nskirt + Nmain
            ' Each segment's equivalent height is its length scaled by (δmin/δn)^2.5. For example,
            ' 3000 with 7.7/10 gives about 1561.
            HEi(Hh) = ShellL(Hh) * (DeltaMin / Deltn(Hh)) ^ 2.5
            HE = HE + HEi(Hh)
        Next

        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "稳定性计算：")
        OutPut(RichResults, "= = = = = = =", "当量高度：")

        '首先计算圆筒的当量高度
        For n = Nskirt + 1 To Nskirt + Nmain
            OutPut(RichResults, "He" + n.ToString, Round(HEi(n), 2).ToString)
        Next
        OutPut(RichResults, "总高HE", Round(HE, 2).ToString)

        ' A long shell uses 2.19·E·(δ/D)³. A shorter one uses the formula that depends on
        ' equivalent height.
        If 1.1 * Di * (Di / DeltaMin) ^ 0.5 <= HE Then
            Pcr = 2.19 * ESteel(pipe) * (DeltaMin / Di) ^ 3
        Else
            Pcr = 2.6 * ESteel(Nskirt + Nmain) / ((Di / DeltaMin) ^ 2.5 * (HE / Di - 0.45 * (DeltaMin / Di) ^ 0.5))
        End If

        ' The external design pressure adds 2.25 times the wind pressure at the top shell segment,
        ' converted to MPa, to the vacuum.
        PDout = 2.25 * Wfi(Nmain + Nskirt) * WindP / 1000000.0 + Pout

        AddRein = False
        ' The allowable external pressure is Pcr/3. Exceeding it marks the shell as needing
        ' stiffening rings and counts as a failed check.
        If PDout > Pcr / 3 Then
            '添加加强圈
            OutPutDaYu(RichResults, "实际最大外压=" + Round(PDout, 3).ToString, "许用外压=" + Round(Pcr / 3, 4).ToString)
            AddRein = True
        Else
            OutPutXiaoYu(RichResults, "实际最大外压=" + Round(PDout, 3).ToString, "许用外压=" + Round(Pcr / 3, 4).ToString)
            '不添加
        End If

        If AddRein = True Then
            For n = 2 To 100
                ' Krein is the whole number of allowables that PDout exceeds. For example, 2.5
                ' allowables gives n = 3 and Krein = 2. An exact multiple matches no interval.
                If PDout < n * Pcr / 3 And PDout > (n - 1) * Pcr / 3 Then
                    Krein = n - 1
                End If
            Next
            OutPut(RichResults, "需要设置加强圈，数量 n", Krein.ToString)
        End If

        '确定加强圈的位置
        For n = 1 To Krein
            '将n个加强圈分成n+1份，从顶点开始计算
            HtoTopHE(n) = n * HE / (Krein + 1)
        Next
        '-----仓体段的从上往下---------
        For n = 1 To Nmain
            ' The shell arrays are reversed to run top-down, so position 1 is the segment under
            ' the roof.
            Hire(n) = ShellL(Nskirt + Nmain - n + 1)
            HEire(n) = HEi(Nskirt + Nmain - n + 1)
            deltnre(n) = Deltn(Nskirt + Nmain - n + 1)
        Next
        '计算顶部的加强圈的位置
        For n = 1 To Nmain
            HEiall(n) = 0 : Hiall(n) = 0
            For n2 = 1 To n
                HEiall(n) = HEiall(n) + HEire(n2)
                Hiall(n) = Hiall(n) + Hire(n2)
            Next
        Next
        For n = 1 To Krein
            For n2 = 1 To Nmain
                If HtoTopHE(n) >= HEiall(n2 - 1) And HtoTopHE(n) < HEiall(n2) Then
                    ' An equivalent position is mapped back into its segment by undoing the
                    ' thickness scaling. For example, 439 past a segment of minimum thickness adds
                    ' 439 mm of real height.
                    HtoTop(n) = Hiall(n2 - 1) + (HtoTopHE(n) - HEiall(n2 - 1)) / (DeltaMin / deltnre(n2)) ^ 2.5
                End If
            Next
        Next
        '确定外压加强圈的尺寸
        Dim CL1 As String
        ' The minimum ring angle size is chosen only from the inside diameter.
        If Di <= 20000 Then CL1 = "∠100×63×8"
        If Di > 20000 And Di <= 36000 Then CL1 = "∠125×80×8"
        If Di > 36000 Then CL1 = "∠150×150×10"

        If AddRein = True Then
            OutPutString(RichResults, "位置为（从筒体与仓顶连接处向下）：")
            For n = 1 To Krein
                OutPutData(RichResults, "距离 " + n.ToString, Round(HtoTop(n), 2), "mm")
            Next
            OutPutString(RichResults, "设置加强圈最小截面尺寸：" + CL1)

        End If

        ''----------------------------------------------------------------------------------'
        '计算锥体的上端的应力

        '锥体母线与水平面的角度
        alfbot = 90 - BotTheta / 2
        '分段的重量差
        For Hg = 1 To NBot
            ' The load below each cone section is the material between that section and the outlet
            ' plus the steel of that segment and every segment below.
            mMatbot(Hg) = CalmatMangle(DmaxBot(Hg), BotTheta, RouDui) - CalmatMangle(DmaxBot(NBot + 1), BotTheta, RouDui)
            mSbot(Hg) = 0
            For Hg2 = Hg To NBot
                mSbot(Hg) = mSbot(Hg) + mbotII(Hg2)
            Next
            mcaa(Hg) = mSbot(Hg) + mMatbot(Hg)
        Next
        '计算锥体的上端的应力
        For Hg = 1 To NBot
            hzcII(Hg) = DmaxBot(Hg) / 2 * Tan(Posai)
            ' The cone pressures reuse the shell formulas with the local diameter and the material
            ' height above the section.
            AzII(Hg) = DmaxBot(Hg) / (4 * Tan(PosaiP) * Tan(45 - Posai / 2) ^ 2) - hzcII(Hg) / 3
            Pvaa(Hg) = Gama * (hwBotall(Hg) * AzII(Hg) / (hwBotall(Hg) + AzII(Hg)) + hzcII(Hg) / 3) / 1000000000
            Phaa(Hg) = Gama * DmaxBot(Hg) / (4 * Tan(PosaiP)) * (1 - AzII(Hg) ^ 2 / (hwBotall(Hg) + AzII(Hg)) ^ 2) / 1000000000
            ' The normal pressure on the cone wall combines the vertical and horizontal pressures
            ' by the wall angle: Pv·cos² + Ph·sin².
            Pnaa(Hg) = Pvaa(Hg) * Cos(alfbot) ^ 2 + Phaa(Hg) * Sin(alfbot) ^ 2
            '计算周向应力
            SigthetaBot(Hg) = (P0 + Pnaa(Hg)) * DmaxBot(Hg) / (2 * DelteBot(Hg) * Sin(alfbot))
            ' The meridional stress adds a weight term, mass below times g spread over the section
            ' circumference and thickness, to the pressure term.
            SigZBot(Hg) = (P0 + Pvaa(Hg)) * DmaxBot(Hg) / (4 * DelteBot(Hg) * Sin(alfbot)) + mcaa(Hg) * gravity / (PI * DmaxBot(Hg) * DelteBot(Hg) * Sin(alfbot))
            '计算当量应力
            Sigaa(Hg) = (SigZBot(Hg) ^ 2 + SigthetaBot(Hg) ^ 2 - SigZBot(Hg) * SigthetaBot(Hg)) ^ 0.5

        Next

        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "锥体载荷计算：")
        OutPut(RichResults, "= = = = = = =", "锥角高：")
        For n = 1 To NBot
            OutPutData(RichResults, "hzc-" + n.ToString, Round(hzcII(n), 2), "mm")
        Next
        OutPut(RichResults, "= = = = = = =", "锥体特性纵坐标：")
        For n = 1 To NBot
            OutPutData(RichResults, "Az-" + n.ToString, Round(AzII(n), 2), "mm")
        Next
        OutPut(RichResults, "= = = = = = =", "垂直压应力：")
        For n = 1 To NBot
            OutPutData(RichResults, "Pvaa-" + n.ToString, Round(Pvaa(n), 5), "MPa")
        Next
        OutPut(RichResults, "= = = = = = =", "水平压应力：")
        For n = 1 To NBot
            OutPutData(RichResults, "Phaa-" + n.ToString, Round(Phaa(n), 5), "MPa")
        Next
        OutPut(RichResults, "= = = = = = =", "法向压应力：")
        For n = 1 To NBot
            OutPutData(RichResults, "Pnaa-" + n.ToString, Round(Pnaa(n), 5), "MPa")
        Next
        OutPut(RichResults, "= = = = = = =", "截面a-a以下质量：")
        For n = 1 To NBot
            OutPutData(RichResults, "mcaa-" + n.ToString, Round(mcaa(n), 1), "Kg")
        Next
        OutPut(RichResults, "= = = = = = =", "轴向应力：")
        For n = 1 To NBot
            OutPutData(RichResults, "SigZ-" + n.ToString, Round(SigZBot(n), 2), "MPa")
        Next
        OutPut(RichResults, "= = = = = = =", "周向应力：")
        For n = 1 To NBot
            OutPutData(RichResults, "Sigtheta-" + n.ToString, Round(SigthetaBot(n), 2), "MPa")
        Next
        OutPut(RichResults, "= = = = = = =", "锥体组合应力：")

        Dim Check5 As Boolean = False
        For n = 1 To NBot
            ' Check5 becomes True when any cone section's combined stress exceeds its allowable
            ' stress times the weld factor.
            If Sigaa(n) > SigBotAN(n) * WeldFi Then Check5 = True

            OutPutCheck(RichResults, "Siga-a" + n.ToString, Round(Sigaa(n), 2), Round(SigBotAN(n) * WeldFi, 2))
        Next

        '----------------------------------------------------------------------------------'
        '锥体与仓体的连接处校核
        ''----------------------------------------------------------------------------------'

        '第一步计算出来锥体与仓体连接处的由于物料产生的应力
        '第二步判断与计算的结果是承压还是不承压
        '第三步：根据需要的面积得出补强圈的截面积
        Dim CheckBot As Boolean = False

        ' The junction check uses the loads at the top of the first cone segment, where it meets
        ' the shell.
        Phbot = Phaa(1)
        Pvbot = Pvaa(1)
        Pnbot = Pnaa(1)
        mcbot = mcaa(1)
        ' Ys, Y1 and Y2 are forces per unit circumference: shell hoop, cone meridional and cone
        ' hoop.
        Ysbot = (P0 + Phbot) * Di / 2

        Y1bot = (P0 + Pvbot) * Di / 4 / Cos(BotTheta / 2) + mcbot * gravity / PI / Di / Cos(BotTheta / 2)
        Y2bot = (P0 + Pnbot) * Di / 2 / Cos(BotTheta / 2)

        '锥体与仓体的有效长度Bn、Bc
        Bnbot = 0.6 * (Di * DelteBot(1) / 2 / Cos(BotTheta / 2)) ^ 0.5
        ' The effective strips are 0.6·√(r·δ). For example, Di = 4000 and δe = 7.7 give Bc ≈ 74.5
        ' mm on the shell side.
        Bcbot1 = 0.6 * (Di * Delte(Nskirt + 1) / 2) ^ 0.5

        Qbot = Y2bot * Bnbot + Ysbot * Bcbot1 - Y1bot * Di / 2 * Sin(BotTheta / 2)

        '如果Q大于0取两种材料许用应力的小值；否则取仓体的临界应力
        If Qbot > 0 Then SiglinkA = Math.Min(SigBotAN(1), SigMainAN(1)) Else SiglinkA = SigMainCr(Nskirt + 1)
        ' The required area is |Q| / (allowable stress · weld factor). It is compared with the
        ' area of the two effective strips.
        Acbot = Math.Abs(Qbot) / (SiglinkA * WeldFi)
        AcbotReal = Bcbot1 * Delte(Nskirt + 1) + Bnbot * DelteBot(1)

        '打印结果：
        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>> = =", "锥体与仓体连接部分计算：")
        OutPutData(RichResults, "Ys", Round(Ysbot, 2), "N/mm")
        OutPutData(RichResults, "Y1", Round(Y1bot, 2), "N/mm")
        OutPutData(RichResults, "Y2", Round(Y2bot, 2), "N/mm")
        OutPutData(RichResults, "Bn", Round(Bnbot, 2), "mm")
        OutPutData(RichResults, "Bc", Round(Bcbot1, 2), "mm")
        OutPutData(RichResults, "Q", Round(Qbot, 2), "N")
        OutPutData(RichResults, "Ac", Round(Acbot, 2), "mm2")
        OutPutData(RichResults, "承压圈实际截面积A", Round(AcbotReal, 2), "mm2")
        If Acbot > AcbotReal Then
            '添加加强圈
            CheckBot = True
            AcbotNeed = Acbot - AcbotReal
            AcbotNeed = Round(AcbotNeed, 2)
            OutPutString(RichResults, "锥体与仓体连接部分校核不合格！")
            '计算需要添加的加强圈的面积
            OutPut(RichResults, "需要增加补强圈的最小截面面积", AcbotNeed.ToString + " mm2")
        Else
            OutPutString(RichResults, "锥体与仓体连接部分校核合格")
            '不添加
        End If

        ''----------------------------------------------------------------------------------'
        '仓顶计算！
        '  仓顶各种载荷，单位统一为MPa

        deltetop = deltntop - Ctop - C2Top
        ' The roof loads are divided by the base area to give MPa. For example, 2000 kg over Di =
        ' 4000 gives about 0.00156 MPa.
        po1top = mtop * gravity / (PI * Di ^ 2 / 4)
        po2top = (LiveTop + EquipTop) * gravity / (PI * Di ^ 2 / 4)
        po3top = Psnow / 1000000.0
        potop = po1top + po2top + po3top + Pout
        '  不同仓顶形式的理论厚度计算
        If RaBCone.Checked = True Then
            alftop = 90 - TopTheta / 2
            ' Cone and dome roofs size thickness from buckling under the total external load. A
            ' flat roof takes the larger of the results under external load and design pressure.
            deltCaltop = 2.24 * Di / Cos(TopTheta / 2) * (potop / Etop) ^ 0.5 + Ctop
        ElseIf RaBArc.Checked = True Then
            deltCaltop = Rn * (10 * potop / Etop) ^ 0.5 + Ctop
        Else
            '平板顶情况

            deltCaltop = Math.Max(Di * (CalKp(CobPLname.Text) * potop / SigtopA / WeldFi) ^ 0.5 + Ctop, Di * (CalKp(CobPLname.Text) * P0 / SigtopA / WeldFi) ^ 0.5 + Ctop)
        End If

        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "仓顶计算：")

        Dim CheckTop As Boolean = False
        '当仓顶形式不同时，判定条件不同，输出不同的结论
        If CobSteelStyle.Text = "自支承顶" Then
            '计算出来的顶部的理论厚度与判定条件
            If deltCaltop > deltntop Then CheckTop = True
            OutPutCheckDelt(RichResults, "所需厚度", Round(deltCaltop, 2), Round(deltntop, 2))
            If RaBCone.Checked = True Then
                SigThetaTop = P0 * Di / (2 * (deltntop - Ctop) * Sin(alftop))
            ElseIf RaBArc.Checked = True Then
                SigThetaTop = P0 * Di / (4 * (deltntop - Ctop))
            End If

            OutPutCheck(RichResults, "SigTheta", Round(SigThetaTop, 2), Round(SigtopA * WeldFi, 2))

        Else
            '第一个判定结果，判定所选择的支承顶部材料厚度
            If 4.5 + Ctop > deltntop Then
                CheckTop = True
                OutPutCheckDelt(RichResults, "标准规定最小厚度", Round(4.5 + Ctop, 2), Round(deltntop, 2))
            End If
            '第二个判定结果，判定所选择的加强筋材料
            If RaBPlate.Checked = True Then
                ' For a flat roof, the stiffener needs a modulus of Zx·max(po, P0)·D³/[σ].
                If Wbeam < CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA Then
                    CheckTop = True
                    OutPutString(RichResults, "平顶加强筋" + CobSteelStyle.Text + "<" + CobSteelID.Text + ">截面模数不合格！")
                    OutPutString(RichResults, "所需加强筋最小截面模数：" + Round(CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA, 1).ToString + " mm3")
                Else
                    OutPutString(RichResults, "平顶加强筋" + CobSteelStyle.Text + "<" + CobSteelID.Text + ">截面模数合格")
                End If
            Else
                '弱加强筋
                Mmaxbeam = PI * Di ^ 3 * potop * 0.001 / (48 * Nbeam)
                Ebeam = Etop
                SigBeamA = SigtopA
                Zminbeam = Mmaxbeam / SigBeamA * 1000
                Zminbeam = Round(Zminbeam, 0)
                If Wbeam < Zminbeam Then
                    CheckTop = True
                    OutPutString(RichResults, "加强筋" + CobSteelStyle.Text + "<" + CobSteelID.Text + ">截面模数不合格！")
                    OutPut(RichResults, "所需加强筋最小截面模数", Zminbeam.ToString + "mm3")
                Else
                    OutPutString(RichResults, "加强筋" + CobSteelStyle.Text + "<" + CobSteelID.Text + ">截面模数合格")
                End If
            End If

        End If
        ''----------------------------------------------------------------------------------'
        '包边角钢计算
        Dim CheckCJ As Boolean = False
        If Not RaBPlate.Checked Then
            Dim CJAL1 As String
            Dim CL As Double
            Dim TL As Double
            If RaBCone.Checked = True Then
                '仓顶为锥顶的时候
                Beta = 90 - TopTheta / 2
            ElseIf RaBArc.Checked = True Then
                '仓顶为拱顶的时候
                Beta = 57.29577951308232 * Math.Asin(Di / 2 / Rn)
            End If

            ' The roof and shell each contribute an area of 16·δ² at the edge-angle joint.
            ALtop = deltetop ^ 2 * 16
            ALshell = Delte(Nskirt + Nmain) ^ 2 * 16
            ps = Math.Max(P0, Pout)
            '计算允许的截面积
            AjAllow = ps * Di ^ 2 / (8 * SigMainAN(Nmain) * WeldFi * Tan(Beta))
            AL = AjAllow - ALtop - ALshell
            If Di <= 5000 Then
                CJAL1 = "∠50×50×5" : CL = 50 : TL = 5
            ElseIf Di > 5000 And Di <= 10000 Then
                CJAL1 = "∠63×63×6" : CL = 63 : TL = 6
            ElseIf Di > 10000 And Di <= 20000 Then
                CJAL1 = "∠75×75×8" : CL = 75 : TL = 8
            ElseIf Di > 20000 Then
                CJAL1 = "∠100×100×10" : CL = 100 : TL = 10
            End If
            OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "包边角钢计算：")
            '判断采用的包边角钢的尺寸
            If ChBjiaogang.Checked = True Then

                ' A built-up angle from two flats has area L1·t1 + L2·t2, e.g. 80·8 + 60·6 = 1000
                ' mm².
                ALsteel = JiaoL1 * Jiaot1 + JiaoL2 * Jiaot2
                If AL <= ALsteel Then

                    OutPutString(RichResults, "采用扁钢焊接包边角钢尺寸合格")
                Else
                    OutPutString(RichResults, "采用扁钢焊接包边角钢尺寸不合格！")
                    CheckCJ = True
                End If
            Else
                If AL <= ALsteel Then
                    OutPutString(RichResults, CobLsteel.Text + "包边角钢尺寸合格")
                Else
                    OutPutString(RichResults, CobLsteel.Text + "包边角钢尺寸不合格！")
                    CheckCJ = True
                End If
            End If
            Aj = ALsteel + ALtop + ALshell
        End If

        ''----------------------------------------------------------------------------------'
        '包边角钢计算结束
        ''___________________________________________________________________________________

        ''----------------------------------------------------------------------------------'
        '支座载荷计算

        '支座所在位置
        Hskirthh = Hsrn + HBot(0)

        '风的作用力计算
        Mwindhh = 0
        For n = 1 To Ntotal
            If hci(n) > Hskirthh Then
                ' The support moment counts only segments whose centroid is above the support
                ' level, each with a lever measured from that level.
                Mwindhh = Mwindhh + WindForce(n) * (hci(n) - Hskirthh)
            End If
        Next
        Mseishh = 0
        For n = 1 To Ntotal
            If hci(n) > Hskirthh Then
                Mseishh = Mseishh + SeisForce(n) * (hci(n) - Hskirthh)
            End If
        Next
        '参与组合的最大风力+0.25地震力
        Mmaxhh = Math.Max(Mwindhh + Mome, Mseishh + 0.25 * Mwindhh + Mome)
        m0hh = m0upII(khh)
        Fvhh = SeisFvII(khh)
        MmaxJJ = Mmaxhh
        ' The shell at the support is the Nloc segment, and its thickness sets the effective shell
        ' strip of the ring section.
        Deltern = Delte(Nloc)
        Dorn = Di + 2 * Deltn(Nloc)
        If ChBdianban.Checked = True Then
            D1rn = Dorn + 2 * Delt1nrn
            Delt1rn = Delt1nrn - Cmain
        Else
            D1rn = Dorn
            Delt1rn = 0
        End If
        '
        Lsrn = 1.1 * (Dorn * Deltern) ^ 0.5
        ' The pad strip length is the smaller of 1.1·√(D·δ) and the entered pad length. With no
        ' pad, it is zero.
        Lsirn = 1.1 * (D1rn * Delt1rn) ^ 0.5
        Lsirn = Math.Min(Lsirn, Lsnrn)  '有效长度的计算，选最小的一个

        ' arn is the centroid of the ring, pad strip and shell strip, measured from the ring's
        ' outer edge. a1rn to a3rn are each part's offset used in the parallel-axis terms.
        arn = (Brn * Trn * Brn / 2 + Delt1rn * Lsirn * (Brn + Delt1rn / 2) + Deltern * Lsrn * (Brn + Delt1rn + Deltern / 2)) / (Brn * Trn + Delt1rn * Lsirn + Deltern * Lsrn)
        a1rn = arn - Brn / 2
        a2rn = arn - (Brn + Delt1rn / 2)
        a3rn = arn - (Brn + Delt1rn + Deltern / 2)

        I1rn = Brn ^ 3 * Trn / 12 + Brn * Trn * a1rn ^ 2
        I2rn = Delt1rn ^ 3 * Lsirn / 12 + Delt1rn * Lsirn * a2rn ^ 2
        I3rn = Deltern ^ 3 * Lsrn / 12 + Deltern * Lsrn * a3rn ^ 2
        Irn = I1rn + I2rn + I3rn
        Dsrn = D1rn + 2 * (Brn - arn) '环形支座中心圆直径

        If ChBdianban.Checked = True Then
            bbrn = (Dbrn - Dorn) / 2
        Else
            ' Without a pad, the lever from the shell to the bolt circle also includes half the
            ' shell thickness.
            bbrn = (Dbrn - Dorn) / 2 + (Deltern + Cmain) / 2
        End If
        ' The load per support is bending converted to bolt-circle forces plus total weight, over
        ' Near supports. For example, 1e9 N·mm, Db = 4400, 1e5 kg and 4 supports give about 472523
        ' N.
        Fbrn = (4 * MmaxJJ / Dbrn + m0 * gravity) / Near

        ' The bracket's eccentric load becomes a radial force on the ring through the ratio of
        ' lever arm to bracket height.
        Frn = Fbrn * bbrn / hrn

        ' The half-angle between supports is π/Near, e.g. π/4 for four supports, where 1/θ -
        ' 1/tanθ ≈ 0.273.
        HalfAngle = PI / Near
        '支座处的弯矩及轴向力
        Mr1rn = -0.5 * Frn * (1 / HalfAngle - 1 / Math.Tan(HalfAngle)) * Dsrn / 2
        Tr1rn = 0.5 * Frn / Math.Tan(HalfAngle)

        Acombin = Brn * Trn + Delt1rn * Lsirn + Deltern * Lsrn
        ' The ring stress at a support is bending stress |M|·a/I plus thrust divided by the
        ' combined area. The midpoint stress below uses the same form.
        Sigr1 = Math.Abs(Mr1rn) * arn / Irn + Tr1rn / Acombin
        '两个支座之间中点的组合应力
        Mr2rn = 0.5 * Frn * (1 / Math.Sin(HalfAngle) - 1 / HalfAngle) * Dsrn / 2
        Tr2rn = 0.5 * Frn / Math.Sin(HalfAngle)
        Sigr2 = Math.Abs(Mr2rn) * arn / Irn + Tr2rn / Acombin

        Dim Checkhuan As Boolean = False
        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "环形支座计算：")
        OutPut(RichResults, "= = = = = = =", "环形支座处组合应力：")
        If Sigr1 > SigRCA Then
            Checkhuan = True
        End If
        OutPutCheck(RichResults, "Sigr1", Round(Sigr1, 2), Round(SigRCA, 2))
        OutPut(RichResults, "= = = = = = =", "两个支座中间处组合应力：")
        If Sigr2 > SigRCA Then
            Checkhuan = True
        End If
        OutPutCheck(RichResults, "Sigr2", Round(Sigr2, 2), Round(SigRCA, 2))
        '校核筋板的抗压强度
        SigJinCr = Fbrn / (2 * Deltjinrn * Brn)
        '校核筋板的稳定性
        Lamda = 0.5 * hrn / (0.289 * Deltjinrn)
        '计算工作的许用压力
        LamdaC = (PI * PI * Ejinrn / (0.6 * SigRCA)) ^ 0.5
        NiuJin = 1.5 + 2 / 3 * (Lamda / LamdaC) ^ 2
        If Lamda <= LamdaC Then
            ' Below the critical slenderness the allowable stress falls parabolically and is
            ' divided by NiuJin. Above it, it falls with the inverse square of the slenderness
            ' ratio.
            RcJin = (1 - 0.4 * (Lamda / LamdaC) ^ 2) * SigRCA / NiuJin
        Else
            RcJin = 0.277 * SigRCA / (Lamda / LamdaC) ^ 2
        End If
        OutPut(RichResults, "= = = = = = =", "筋板计算结果：")
        If SigJinCr > RcJin Then
            Checkhuan = True
        End If
        OutPutCheck(RichResults, "筋板压应力 ", Round(SigJinCr, 2), Round(RcJin, 2))
        ' The eight checks are kept as names in slots 1..8, and slot 0 becomes the message shown
        ' at the end.
        CheckError(1) = CheckErrorName("组合轴向拉应力", Check2)
        CheckError(2) = CheckErrorName("轴向压缩应力", Check)
        CheckError(3) = CheckErrorName("锥体组合应力", Check5)
        CheckError(4) = CheckErrorName("仓顶", CheckTop)
        CheckError(5) = CheckErrorName("包边角钢", CheckCJ)
        CheckError(6) = CheckErrorName("锥体与仓体连接处", CheckBot)
        CheckError(7) = CheckErrorName("外压稳定性", AddRein)
        CheckError(8) = CheckErrorName("环形支座", Checkhuan)


        CheckError(0) = ""
        For n = 1 To 8
            CheckError(0) = CheckError(0) + CheckError(n) + " "
        Next
        CheckError(0) = CheckError(0) + " 计算结果不合格！"
        If CheckBot = True Or AddRein = True Then
            CheckError(0) = CheckError(0) + "请查看计算报告。"
        End If
        ' The comparison string matches only when all eight entries are empty strings and no note
        ' was appended, leaving nine spaces before the text.
        If CheckError(0) = "         计算结果不合格！" Then
            CheckError(0) = "校核合格"
        End If

        '----------------------------------------------------------------------------------'

        '计算结果输出到计算信息data.ini中
        Dim sw As StreamWriter = File.CreateText(Application.StartupPath + "\data.ini")
        Dim DataTitle As String = "数据说明"
        Try
            sw.WriteLine(DataTransfer(CobMat.Text, "介质"))
            sw.WriteLine(TxtTransfer(TxtTemp, "设计温度（摄氏度）"))
            sw.WriteLine("------------设计压力")
            sw.WriteLine("+" + P0.ToString + "/-" + Pout.ToString)
            sw.WriteLine(TxtTransfer(TxtCmain, "腐蚀余量"))
            sw.WriteLine(TxtTransfer(TxtWeldFi, "焊接接头系数"))

            '-----计算全容积------
            Dim V1(100) As Double
            Dim Vall As Double
            ' V1(0) is the full bottom cone from Di to its apex in m³, and slot 30 holds the roof
            ' volume.
            V1(0) = (PI * Di ^ 2 / 4 * (Di / 2 / Tan(BotTheta / 2))) / 3 * 0.000000001
            Vall = 0
            For Hh = Nskirt + 1 To Nskirt + Nmain
                V1(Hh) = PI * Di ^ 2 / 4 * ShellL(Hh) * 0.000000001
                Vall = Vall + V1(Hh)
            Next
            If RaBCone.Checked = True Then
                V1(30) = (PI * Di ^ 2 / 4 * (Di / 2 / Tan(TopTheta / 2))) / 3 * 0.000000001
            ElseIf RaBArc.Checked = True Then
                V1(30) = PI * harc ^ 2 * (Rn - harc / 3) * 0.000000001
            Else
                V1(30) = 0
            End If
            Vall = (Vall + V1(0) + V1(30)) / 10
            ' The total volume is rounded to the nearest 10 m³ by dividing, rounding and
            ' multiplying. Math.Round rounds midpoints to even, so 125 becomes 120.
            Vall = Round(Vall, 0) * 10
            '-----计算物料容积------
            Vstore = (PI * Di ^ 2 / 4 * Hmat * 0.000000001 + V1(0)) / 10
            Vstore = Round(Vstore, 0) * 10
            sw.WriteLine("------------全容积")
            sw.WriteLine(Vall.ToString)
            sw.WriteLine(TxtTransfer(TxtWindP, "基本风压"))
            sw.WriteLine(TxtTransfer(TxtPsnow, "基本雪压"))
            '-----结束计算体积

            If RabNew.Checked = True Then
                ' The new-standard branch writes the values from the CobSeisDu, CobJinYuan and
                ' CobChangDi boxes, not the NB boxes used in the calculation.
                sw.WriteLine(DataTransfer(CobSeisDu.Text, "基本地震加速度"))
                sw.WriteLine(DataTransfer(CobJinYuan.Text, "设计地震分组"))
                sw.WriteLine(DataTransfer(CobChangDi.Text, "场地土类别"))
            Else
                sw.WriteLine(DataTransfer(CobSeisDuOld.Text, "设计烈度"))
                sw.WriteLine(DataTransfer(CobJinYuanOld.Text, "近远类别"))
                sw.WriteLine(DataTransfer(CobChangDiOld.Text, "场地土类别"))
            End If

            sw.WriteLine(TxtTransfer(TxtDi, "筒体内径"))
            sw.WriteLine(TxtTransfer(TxtBotTheta, "锥体锥角"))
            sw.WriteLine(TxtTransfer(TxtTopTheta, "仓顶锥顶角"))
            sw.WriteLine(DataTransfer(CobMattop.Text, "仓顶材料"))
            sw.WriteLine(TxtTransfer(Txtdeltntop, "仓顶壁厚"))
            sw.WriteLine(TxtTransfer(TxtNmain, "仓体分段数"))
            sw.WriteLine("------------仓体材料")
            For n = 1 To Nmain
                sw.WriteLine((PanelMat.Controls(n - 1).Text))
            Next
            sw.WriteLine("------------仓体分段高度")
            For n = 1 To Nmain
                sw.WriteLine(MainL(n).ToString)
            Next
            sw.WriteLine("------------仓体分段厚度")
            For n = 1 To Nmain
                sw.WriteLine(DeltnMain(n).ToString)
            Next
            '锥体
            sw.WriteLine(TxtTransfer(TxtNbot, "锥体分段数"))
            sw.WriteLine("------------锥体材料")
            For n = 1 To NBot
                sw.WriteLine((PanelMatBot.Controls(n - 1).Text))
            Next
            sw.WriteLine("------------锥体分段高度")
            For n = 1 To NBot
                sw.WriteLine(HBot(n).ToString)
            Next
            sw.WriteLine("------------锥体分段厚度")
            For n = 1 To NBot
                sw.WriteLine(DeltnBot(n).ToString)
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        '基础数据
        Dim sw2 As StreamWriter = File.CreateText(Application.StartupPath + "\Bolt.ini")
        sw2.WriteLine(DataTransfer(DiBase.ToString, "284973"))
        sw2.WriteLine(DataTransfer(Di.ToString, "284927"))
        sw2.WriteLine(DataTransfer((Dobase - 2 * BoltC).ToString, "284972"))
        sw2.WriteLine(DataTransfer(Dobase.ToString, "284974"))
        sw2.WriteLine(DataTransfer(DeltnSkirt(1).ToString, "285052"))
        sw2.WriteLine(DataTransfer(Boltd4.ToString, "284941"))
        sw2.WriteLine(DataTransfer((Boltd4 / 2).ToString, "284935"))
        sw2.WriteLine(DataTransfer(DeltBase.ToString, "284920"))
        sw2.WriteLine(DataTransfer(L4.ToString, "285012"))
        sw2.WriteLine(DataTransfer(d2.ToString, "285013"))
        sw2.WriteLine(DataTransfer(DeltDian.ToString, "285009"))
        sw2.WriteLine(DataTransfer(DeltGai.ToString, "285002"))
        sw2.WriteLine(DataTransfer(d3.ToString, "285016"))


        '加强片高度
        sw2.WriteLine(DataTransfer(BoltL1.ToString, "285158"))
        sw2.WriteLine(DataTransfer(BoltL5.ToString, "285157"))

        sw2.WriteLine(DataTransfer(DeltJin.ToString, "285159"))
        sw2.WriteLine(DataTransfer(L3.ToString, "285074"))
        sw2.WriteLine(DataTransfer(LkJin.ToString, "285077"))
        '筋板厚度
        sw2.WriteLine(DataTransfer(Math.Round(0.7 * DeltJin, 0).ToString, "285069"))
        '筒体厚度
        sw2.WriteLine(DataTransfer(Math.Round(0.7 * DeltnSkirt(1), 0).ToString, "285028"))
        '底板厚度
        sw2.WriteLine(DataTransfer(Math.Round(0.7 * DeltnSkirt(1), 0).ToString, "285058"))

        sw2.WriteLine(DataTransfer(NBolt.ToString + "-M" + BoltDmax.ToString + "地脚螺栓", "284936"))


        Try

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        Console.WriteLine("The end of the stream has been reached.")
        sw2.Close()

        MsgBox("计算完成！" + vbCrLf + vbCrLf _
              + CheckError(0), , "料仓计算")
        ' Button2 is enabled only after a run that passed every input check and reached this
        ' point.
        Button2.Enabled = True

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

End Class
