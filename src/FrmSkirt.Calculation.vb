' Runs the whole silo strength check when Button5 is clicked. It reads every input box into
' form-level fields and checks the corrosion allowances and the cone geometry. It then builds
' per-segment masses, the natural period, wind and seismic forces and bending moments, and uses
' them to check the main shell, the conical hopper, the cone-to-shell junction, the roof, the edge
' angle, the skirt, the base ring, the anchor bolts, the ribs, the cover plates and the skirt
' weld. Every segment array shares one numbering: skirt 1..Nskirt, main shell
' Nskirt+1..Nskirt+Nmain, roof at Ntotal. Results go to RichResults as they are produced, and
' inputs and key results are written to four .ini files before a pass/fail summary.
Imports System.IO
Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Single entry point for the calculation. Steps must keep their order because later blocks
    ''' read form-level arrays filled earlier: inputs and material lookups, allowance checks,
    ''' masses, period, wind, seismic, moments, then the component checks and file output. Any early
    ''' exit restores the cursor first.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' The wait cursor stays until the last line. Every Exit Sub below first sets
        ' Cursors.Default again, so any new early return must do the same or the cursor stays
        ' busy.
        Cursor = Cursors.WaitCursor

        ' Header fields are copied to form-level state. StandardName takes the text of whichever
        ' standard radio button is checked; if neither is checked it keeps its previous value.
        Project = TxtProject.Text
        Designer = TxtDesigner.Text
        EquipNum = TxtEquipNum.Text
        If RabNew.Checked = True Then
            StandardName = RabNew.Text
        ElseIf RaBOld.Checked = True Then
            StandardName = RaBOld.Text
        End If

        ' Clearing first means the report holds only this run. Gravity must be set here, before
        ' Gama is derived from it and before every mass-to-force conversion below.
        RichResults.Clear()
        gravity = 9.81

        '输入数据
        Di = InputTxt(TxtDi, "筒体内径")

        Cmain = InputTxt(TxtCmain, "仓体腐蚀余量")
        Cskirt = InputTxt(TxtCskirt, "裙座腐蚀余量")

        ' A cone roof is entered as its generatrix rise angle and converted to the apex angle: 30
        ' gives 180 − 60 = 120. An arched roof needs its radius Rn. A flat roof reads neither, so
        ' TopTheta and Rn keep whatever values they held before.
        If RaBCone.Checked = True Then
            BetaCone = InputTxt(TxtTopTheta, "锥顶母线升角")
            TopTheta = 180 - 2 * BetaCone
        ElseIf RaBArc.Checked = True Then
            Rn = InputTxt(TxtRn, "拱顶半径")
        End If


        ' The box holds the half cone angle. BotTheta is the full angle, and every formula below
        ' halves it again with BotTheta/2 when it needs the half angle.
        BotTheta2 = InputTxt(TxtBotTheta, "锥体半锥角")

        BotTheta = BotTheta2 * 2
        deltntop = InputTxt(Txtdeltntop, "仓顶壁厚")

        ' Nmain and Nskirt control every loop bound below and the number of material combo boxes
        ' read from each panel.
        Nmain = InputTxt(TxtNmain, "仓体分段数")

        Nskirt = InputTxt(TxtNSkirt, "裙座分段数")

        wuliaoName = CobMat.Text

        RouDui = InputTxt(TxtRouDui, "物料堆积重度")

        ' Gama is the bulk unit weight (density times gravity, N/m³). With depths in mm, the later
        ' division by 1e9 gives MPa, because 1 N/m³·mm = 1e−3 Pa = 1e−9 MPa.
        Gama = gravity * RouDui

        Posai = InputTxt(TxtAngleIn, "物料内摩擦角")

        PosaiP = InputTxt(TxtAngleWall, "物料与仓壁的摩擦角")

        Temp = InputTxt(TxtTemp, "设计温度")

        WeldFi = InputTxt(TxtWeldFi, "焊缝系数")

        P0 = InputTxt(TxtP0, "设计压力")

        Pout = InputTxt(TxtPout, "最大负压")
        ' The vacuum is stored as a magnitude, so entering −0.5 or 0.5 gives the same
        ' external-pressure, roof and compressive-stress results.
        Pout = Math.Abs(Pout)

        ' Ground clearance H00 offsets the segment heights passed to the wind height factors. Hmat
        ' is the fill height measured from the bottom of the main shell and decides which segments
        ' hold material.
        H00 = InputTxt(TxtH00, "裙座底到地面高")
        Hmat = InputTxt(TxtHmat, "物料堆积高度")
        Mme = InputTxt(TxtMme, "偏心质量")
        Leme = InputTxt(TxtLeme, "偏心距离")
        LiveTop = InputTxt(TxtLiveTop, "仓顶活载荷")
        EquipTop = InputTxt(TxtEquipTop, "仓顶设备重")
        ' The skirt flare angle is used through Tan and Cos for diameters, slant masses and
        ' stresses. Zero gives a straight skirt with every skirt diameter equal to Di.
        AngleSkirt = InputTxt(TxtAngleSkirt, "裙座半顶角")

        NBot = InputTxt(TxtNbot, "锥体分段数")

        DoTop = InputTxt(TxtDoTop, "仓顶中心接管")
        DoBot = InputTxt(TxtDoBot, "锥体中心接管")
        Cbot = InputTxt(TxtCBot, "锥体腐蚀余量")
        Etop = InputTxt(TxtEtop, "仓顶弹性模量")
        SigtopA = InputTxt(TxtSigtopA, "仓顶材料许用应力")
        Routop = InputTxt(TxtRoutop, "仓顶材料密度")
        Ctop = InputTxt(TxtCtop, "仓顶腐蚀余量")

        ' The rib count is read only for cone and arched roofs, where the roof load is shared
        ' among Nbeam stiffeners. The flat-roof check uses the section modulus alone.
        If RaBPlate.Checked = True Then
            Wbeam = InputTxt(TxtWbeam, "加强筋截面模数")
        Else
            Nbeam = InputTxt(TxtNbeam, "加强筋数量")
            Wbeam = InputTxt(TxtWbeam, "加强筋截面模数")
        End If


        ' Reinforcing tube dimensions for the skirt opening are read only when the opening box is
        ' ticked. The h-h section check further down runs under the same condition.
        If ChkBoxRtube.Checked = True Then
            Hskirthh = InputTxt(TxtHskirthh, "开孔中心高度")
            Slm1 = InputTxt(TxtSlm1, "1 加强管长")
            Sbm1 = InputTxt(TxtSbm1, "1 加强管内径")
            Sdeltm1 = InputTxt(TxtSdeltm1, "1 加强管壁厚")
            Slm2 = InputTxt(TxtSlm2, "2 加强管长")
            Sbm2 = InputTxt(TxtSbm2, "2 加强管内径")
            Sdeltm2 = InputTxt(TxtSdeltm2, "2 加强管壁厚")
        End If

        ' Base ring, bolt, rib, cover plate and pad dimensions are all read up front, even though
        ' the rib and cover checks run only when the bolts are in tension.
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

        EJin = InputTxt(TxtEJin, "筋板弹性模量")
        SigJinA = InputTxt(TxtSigJinA, "筋板许用应力")
        NJin = InputTxt(TxtNJin, "筋板数量")
        LkJin = InputTxt(TxtLkJin, "筋板长度")
        L2Jin = InputTxt(TxtL2Jin, "筋板宽度")
        DeltJin = InputTxt(TxtDeltJin, "筋板厚度")

        SigGaiA = InputTxt(TxtSigGaiA, "盖板许用应力")

        DeltGai = InputTxt(TxtDeltGai, "盖板厚度")
        d3 = InputTxt(Txtd3, "盖板孔径")
        L3 = InputTxt(TxtL3, "筋板间距")

        DeltDian = InputTxt(TxtDeltDian, "垫板厚")
        d2 = InputTxt(Txtd2, "垫板孔径")
        L4 = InputTxt(TxtL4, "垫板宽度")

        ' Base wind pressure, snow pressure and damping ratio feed the wind force, the roof snow
        ' load and the new-standard seismic damping correction.
        WindP = InputTxt(TxtWindP, "基本风压")
        Psnow = InputTxt(TxtPsnow, "基本雪压")
        Zita = InputTxt(TxtZitaNB, "一阶振型阻尼比")

        ' The angle's cross-section area is looked up by the chosen size only for cone and arched
        ' roofs. If the edge angle is built from flat bars, the edge-angle check replaces this
        ' area.
        If RaBPlate.Checked = False Then
            ALsteel = ReadData("截面积", "规格", CobLsteel.Text, "角钢")
        End If

        ' Flat-bar leg lengths and thicknesses are read only when the welded edge angle is ticked.
        ' Its area is L1·t1 + L2·t2.
        If ChBjiaogang.Checked = True Then
            JiaoL1 = InputTxt(TxtJiaoL1, "包边角钢L1")
            JiaoL2 = InputTxt(TxtJiaoL2, "包边角钢L2")
            Jiaot1 = InputTxt(TxtJiaot1, "包边角钢t1")
            Jiaot2 = InputTxt(TxtJiaot2, "包边角钢t2")
        End If
        '输出输入数据
        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "输入数据：")
        OutPut(RichResults, "筒体内径 Di", Di.ToString)
        OutPut(RichResults, "设计压力 P", P0.ToString)
        OutPut(RichResults, "设计外压力 Po", Pout.ToString)
        OutPut(RichResults, "设计温度 T", Temp.ToString)
        OutPut(RichResults, "焊接接头系数", WeldFi.ToString)
        OutPut(RichResults, "仓体分段数 Nmain", Nmain.ToString)
        OutPut(RichResults, "裙座分段数 Nskirt", Nskirt.ToString)
        ' The total count adds one for the roof, which always sits at index Ntotal after the skirt
        ' and main shell segments.
        OutPut(RichResults, "总计算段数", (Nskirt + Nmain + 1).ToString)

        ' Per-segment lengths and thicknesses are parsed from multi-line text boxes. The arrays
        ' are used from index 1, which matches every loop below.
        MainL = DataArray(RichMain)

        DeltnMain = DataArray(RichDeltnMain)

        SkirtL = DataArray(RichSkirt)

        DeltnSkirt = DataArray(RichDeltnSkirt)

        HBot = DataArray(RichHbot)

        DeltnBot = DataArray(RichDeltnBot)


        '获得材料名称

        Dim i As Integer = 1
        Dim j As Integer

        ' Material combo boxes are matched to segments by control order: segment i uses control
        ' i−1. Each panel must therefore hold at least as many boxes as segments. ChangeName turns
        ' the name plus thickness into the ID used for every property lookup.
        For i = 1 To Nmain
            CheckCobBox(PanelMat.Controls(i - 1))
            MatNameMain(i) = PanelMat.Controls(i - 1).Text()
            MatNameMainID(i) = ChangeName(MatNameMain(i), DeltnMain(i), RaBFe)
        Next

        For i = 1 To Nskirt
            CheckCobBox(PanelMatSkirt.Controls(i - 1))
            MatNameSkirt(i) = PanelMatSkirt.Controls(i - 1).Text()
            MatNameSkirtID(i) = ChangeName(MatNameSkirt(i), DeltnSkirt(i), RaBFeSkirt)
        Next

        ' The cone materials use their own material-family flag RaBFeBot, so the cone can differ
        ' from the shell and the skirt.
        For i = 1 To NBot
            CheckCobBox(PanelMatBot.Controls(i - 1))
            MatNameBot(i) = PanelMatBot.Controls(i - 1).Text()
            MatNameBotID(i) = ChangeName(MatNameBot(i), DeltnBot(i), RaBFeBot)
        Next

        '按分段获得特性参数
        Try
            ' Properties are fetched per segment: E at the design temperature, allowable stress,
            ' density, C2 and ReL. If any lookup throws, the message is shown and the calculation
            ' continues with whatever was filled before the failure.
            For i = 1 To Nmain
                EmainN(i) = CalE(MatNameMainID(i), Temp, RaBFe)
                SigMainAN(i) = CalSigA(MatNameMainID(i), Temp, RaBFe)
                RouMainN(i) = CalRou(MatNameMainID(i), RaBFe)
                C2MainN(i) = CalC2(MatNameMainID(i), RaBFe)
                ReLMainN(i) = CalReL(MatNameMainID(i), RaBFe)
            Next

            For i = 1 To Nskirt
                EskirtN(i) = CalE(MatNameSkirtID(i), Temp, RaBFeSkirt)
                SigSkirtAN(i) = CalSigA(MatNameSkirtID(i), Temp, RaBFeSkirt)
                RouSkirtN(i) = CalRou(MatNameSkirtID(i), RaBFeSkirt)
                C2SkirtN(i) = CalC2(MatNameSkirtID(i), RaBFeSkirt)
                ReLSkirtN(i) = CalReL(MatNameSkirtID(i), RaBFeSkirt)
            Next

            For i = 1 To NBot
                EBotN(i) = CalE(MatNameBotID(i), Temp, RaBFeBot)
                SigBotAN(i) = CalSigA(MatNameBotID(i), Temp, RaBFeBot)
                RouBotN(i) = CalRou(MatNameBotID(i), RaBFeBot)
                C2BotN(i) = CalC2(MatNameBotID(i), RaBFeBot)
                ReLBotN(i) = CalReL(MatNameBotID(i), RaBFeBot)
            Next
            ' The roof ID uses the main-shell family flag RaBFe, and only its C2 and ReL come from
            ' the tables. The roof's E, allowable stress and density were typed in above.
            MatNameTopID = ChangeName(CobMattop.Text, deltntop, RaBFe)
            C2Top = CalC2(MatNameTopID, RaBFe)
            ReLTop = CalReL(MatNameTopID, RaBFe)
            '
            ReadBolt(CobBoltID.Text)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        '计算开始

        '检查 腐蚀余量
        If RaBMatSelAl.Checked = True Then
            ' Aluminium has one 2 mm floor covering shell, roof and cone together. Answering Yes
            ' continues with the small value; any other answer restores the cursor and leaves
            ' before anything is calculated.
            If Cmain < 2 Or Ctop < 2 Or Cbot < 2 Then
                Dim MSG As Integer = MsgBox("标准要求料仓铝材腐蚀余量最低值为2mm，输入数据过小！确定继续吗？", MsgBoxStyle.YesNo, "料仓计算")
                If MSG <> vbYes Then
                    Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
        Else
            ' For steel, each part's floor depends on the standard looked up for its material ID.
            ' Only the first main segment and the first cone segment are looked up. A match with
            ' the compared string lowers the floor from 2 mm to 0.5 mm.
            Dim MatSel As String
            MatSel = ReadString("使用标准", "材料名称", MatNameMainID(1), "钢板")
            If MatSel = "GB/T 4237" Then
                If Cmain < 0.5 Then
                    Dim MSG As Integer = MsgBox("标准要求料仓高合金钢腐蚀余量最低值为0.5mm，仓体腐蚀余量输入数据过小！确定继续吗？", MsgBoxStyle.YesNo, "料仓计算")
                    If MSG <> vbYes Then
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            Else
                If Cmain < 2 Then
                    Dim MSG As Integer = MsgBox("标准要求料仓碳钢及低合金钢腐蚀余量最低值为2mm，仓体腐蚀余量输入数据过小！确定继续吗？", MsgBoxStyle.YesNo, "料仓计算")
                    If MSG <> vbYes Then
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            End If
            ' The same rule is applied to the roof using its own material ID.
            MatSel = ReadString("使用标准", "材料名称", MatNameTopID, "钢板")
            If MatSel = "GB/T 4237" Then
                If Ctop < 0.5 Then
                    Dim MSG As Integer = MsgBox("标准要求料仓高合金钢腐蚀余量最低值为0.5mm，仓顶腐蚀余量输入数据过小！确定继续吗？", MsgBoxStyle.YesNo, "料仓计算")
                    If MSG <> vbYes Then
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            Else
                If Ctop < 2 Then
                    Dim MSG As Integer = MsgBox("标准要求料仓碳钢及低合金钢腐蚀余量最低值为2mm，仓顶腐蚀余量输入数据过小！确定继续吗？", MsgBoxStyle.YesNo, "料仓计算")
                    If MSG <> vbYes Then
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            End If
            ' The cone check uses the first cone segment's material and the cone allowance Cbot.
            MatSel = ReadString("使用标准", "材料名称", MatNameBotID(1), "钢板")
            If MatSel = "GB/T 4237" Then
                If Cbot < 0.5 Then
                    Dim MSG As Integer = MsgBox("标准要求料仓高合金钢腐蚀余量最低值为0.5mm，锥体腐蚀余量输入数据过小！确定继续吗？", MsgBoxStyle.YesNo, "料仓计算")
                    If MSG <> vbYes Then
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            Else
                If Cbot < 2 Then
                    Dim MSG As Integer = MsgBox("标准要求料仓碳钢及低合金钢腐蚀余量最低值为2mm，锥体腐蚀余量输入数据过小！确定继续吗？", MsgBoxStyle.YesNo, "料仓计算")
                    If MSG <> vbYes Then
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' These limits apply to every material choice: a 2 mm skirt allowance, a 3 mm bolt
        ' allowance and a 16 mm base ring, each overridable by answering Yes.
        If Cskirt < 2 Then
            Dim MSG As Integer = MsgBox("标准要求裙座腐蚀余量最低值为2mm，输入数据过小！确定继续吗？", MsgBoxStyle.YesNo, "料仓计算")
            If MSG <> vbYes Then
                Cursor = Cursors.Default
                Exit Sub
            End If
        End If
        If CBolt < 3 Then
            Dim MSG As Integer = MsgBox("标准要求地脚螺栓腐蚀余量最低值为3mm，输入数据过小！确定继续吗？", MsgBoxStyle.YesNo, "料仓计算")
            If MSG <> vbYes Then
                Cursor = Cursors.Default
                Exit Sub
            End If
        End If
        If DeltBase < 16 Then
            Dim MSG As Integer = MsgBox("标准要求基础环厚度最低值为16mm，输入数据过小！确定继续吗？", MsgBoxStyle.YesNo, "料仓计算")
            If MSG <> vbYes Then
                Cursor = Cursors.Default
                Exit Sub
            End If
        End If


        '按照计算方式保留有效数字
        ShellL = ArrayTotal(SkirtL, Nskirt, MainL, Nmain)

        ' Skirt and main arrays are joined skirt first, in the same way ShellL is built just
        ' above. Indices 1..Nskirt are skirt and Nskirt+1..Nskirt+Nmain are main shell, which
        ' every later range test such as i <= Nskirt assumes.
        Deltn = ArrayTotal(DeltnSkirt, Nskirt, DeltnMain, Nmain)

        '        计算仓壳质量m01

        '仓体仓壳质量
        MainMsteel = 0
        ' The main shell mass per segment uses the common inner diameter Di. Its total MainMsteel
        ' is printed later as the cylinder mass.
        For i = 1 To Nmain
            MainM1steel(i) = CalSM(Di, DeltnMain(i), MainL(i), RouMainN(i))
            MainMsteel = MainMsteel + MainM1steel(i)
        Next
        '裙座仓壳质量

        Dim CylinDi(50) As Double

        ' Skirt diameter at mid-height of segment i: Di widened by the flare over every skirt
        ' segment above it, plus half of its own length. With Tan(AngleSkirt) = 0.1, Di = 3000 and
        ' lengths 1000 and 2000: CylinDi(1) = 3000 + 2·0.1·2000 + 0.1·1000 = 3500 and CylinDi(2) =
        ' 3000 + 0.1·2000 = 3200.
        For i = 1 To Nskirt
            CylinDi(i) = Di
            For j = i + 1 To Nskirt
                CylinDi(i) = CylinDi(i) + 2 * Tan(AngleSkirt) * ShellL(j)
            Next j
            CylinDi(i) = CylinDi(i) + Tan(AngleSkirt) * ShellL(i)
        Next i
        SkirtMsteel = 0
        For i = 1 To Nskirt
            ' Dividing by Cos(AngleSkirt) turns the vertical segment height into slant plate
            ' length, so a flared skirt weighs more than a straight one of the same height.
            SkirtM1steel(i) = CalSM(CylinDi(i), DeltnSkirt(i), SkirtL(i), RouSkirtN(i)) / Cos(AngleSkirt)
            SkirtMsteel = SkirtMsteel + SkirtM1steel(i)
        Next i
        '各段仓壳质量 
        m1steel = ArrayTotal(SkirtM1steel, Nskirt, MainM1steel, Nmain)

        '总仓壳高度
        Dim Hsall As Double = 0
        ' Hsall covers skirt plus main shell only, because the roof has not been added yet. It is
        ' the divisor for spreading insulation mass by length.
        For i = 1 To Nskirt + Nmain
            Hsall = Hsall + ShellL(i)
        Next i

        '计算其他附加质量
        If ChBMH.Checked = True Then
            ' When the box is ticked, manhole masses are entered per segment and summed. Otherwise
            ' the single total is split evenly, so 1200 kg over 3 segments gives 400 kg each.
            ' Platform, insulation and internals follow the same pattern.
            MainMH = DataArrayMass(RichMainMH, Nmain)
            SkirtMH = DataArrayMass(RichSkirtMH, Nskirt)
            MhMass = ArrayTotal(SkirtMH, Nskirt, MainMH, Nmain)
            Mhtotal = 0
            For i = 1 To Nskirt + Nmain
                Mhtotal = Mhtotal + MhMass(i)
            Next i
        Else
            ' The even split divides by Nskirt + Nmain, so nothing goes to the roof segment.
            Mhtotal = InputTxt(TxtMHtotal, "人孔附件")
            For i = 1 To Nskirt + Nmain
                MhMass(i) = Mhtotal / (Nskirt + Nmain)
            Next i
        End If
        If ChBPlat.Checked = True Then
            MainPlat = DataArrayMass(RichMainPlat, Nmain)
            SkirtPlat = DataArrayMass(RichSkirtPlat, Nskirt)
            PlatMass = ArrayTotal(SkirtPlat, Nskirt, MainPlat, Nmain)
            Plattotal = 0
            For i = 1 To Nskirt + Nmain
                Plattotal = Plattotal + PlatMass(i)
            Next i
        Else
            Plattotal = InputTxt(TxtPlattotal, "平台扶梯")
            For i = 1 To Nskirt + Nmain
                PlatMass(i) = Plattotal / (Nskirt + Nmain)
            Next i
        End If

        If ChBHeat.Checked = True Then
            MainHeat = DataArrayMass(RichMainHeat, Nmain)
            SkirtHeat = DataArrayMass(RichSkirtHeat, Nskirt)
            HeatMass = ArrayTotal(SkirtHeat, Nskirt, MainHeat, Nmain)
            Heattotal = 0
            For i = 1 To Nskirt + Nmain
                Heattotal = Heattotal + HeatMass(i)
            Next i
        Else
            ' Insulation is spread by length instead: 900 kg over lengths 1000 and 2000 (Hsall
            ' 3000) gives 300 and 600 kg.
            Heattotal = InputTxt(TxtHeattotal, "保温材料")
            For i = 1 To Nskirt + Nmain
                HeatMass(i) = Heattotal * ShellL(i) / Hsall
            Next i
        End If

        If ChBInM.Checked = True Then
            MainInM = DataArrayMass(RichMainInM, Nmain)
            SkirtInM = DataArrayMass(RichSkirtInM, Nskirt)
            InMMass = ArrayTotal(SkirtInM, Nskirt, MainInM, Nmain)
            InMtotal = 0
            For i = 1 To Nskirt + Nmain
                InMtotal = InMtotal + InMMass(i)
            Next i
        Else
            InMtotal = InputTxt(TxtInMtotal, "内件质量")
            For i = 1 To Nskirt + Nmain
                InMMass(i) = InMtotal / (Nskirt + Nmain)
            Next i
        End If
        '各段累计附加其他各项

        For i = 1 To Nskirt + Nmain
            ' m1add gathers the attachment mass per segment. It is kept apart from shell mass
            ' because the shell-weight stress and the seismic equivalent mass combine the two
            ' differently from the contents.
            m1add(i) = MhMass(i) + HeatMass(i) + InMMass(i) + PlatMass(i)
        Next i

        '加在顶段

        Ntotal = Nskirt + Nmain + 1

        ' The roof segment's only additions are the eccentric mass and the roof equipment, so the
        ' eccentric moment's mass also acts at the top.
        m1add(Ntotal) = Mme + EquipTop

        ' hwBot(i) is the cumulative cone height down to the bottom of cone segment i; hwBot(NBot)
        ' is the whole entered cone height.
        For i = 1 To NBot
            hwBot(i) = 0
            For j = 1 To i
                hwBot(i) = hwBot(i) + HBot(j)
            Next
        Next

        Dim DLimitBot As Double
        ' Geometric cone height from Di down to the outlet pipe: (Di − DoBot)/2 divided by the
        ' tangent of the half angle. The entered heights must sum to between 1 below and 1.5 above
        ' it. If it is 1900, a total of 1902 aborts as too tall and 1898.5 as too short.
        DLimitBot = Math.Round((Di - DoBot) / 2 / Tan(BotTheta / 2), 1)
        If hwBot(NBot) > ((Di - DoBot) / 2 / Tan(BotTheta / 2) + 1.5) Then
            Dim Str As String = "锥体半锥角" & BotTheta2.ToString & "°时锥体极限高度为" & DLimitBot.ToString
            Str = Str & "，锥体各段输入高度总和" & hwBot(NBot).ToString & "超限！请点击[检查尺寸]按钮，并重新输入"
            MsgBox(Str, MsgBoxStyle.OkOnly, "料仓计算")
            Cursor = Cursors.Default
            Exit Sub
        ElseIf hwBot(NBot) < ((Di - DoBot) / 2 / Tan(BotTheta / 2) - 1) Then
            Dim Str As String = "锥体半锥角" & BotTheta2.ToString & "°时锥体高度为" & DLimitBot.ToString
            Str = Str & "，锥体各段输入高度总和" & hwBot(NBot).ToString & "不匹配！请点击[检查尺寸]按钮，并重新输入"
            MsgBox(Str, MsgBoxStyle.OkOnly, "料仓计算")
            Cursor = Cursors.Default
            Exit Sub
        End If


        ' Rebuilt up to NBot+1 so that DmaxBot(NBot+1) is the diameter at the cone bottom.
        ' DmaxBot(i) is the diameter at the top of cone segment i, narrowed from Di by the slope
        ' over the height above it. It equals Di for i = 1 only while hwBot(0) is zero, which
        ' nothing here writes.
        For i = 1 To NBot + 1
            hwBot(i) = 0
            For j = 1 To i
                hwBot(i) = hwBot(i) + HBot(j)
            Next
            DmaxBot(i) = Di - 2 * hwBot(i - 1) * Tan(BotTheta / 2)
            ' Effective cone thickness is the nominal value minus the cone corrosion allowance and
            ' the looked-up C2.
            DelteBot(i) = DeltnBot(i) - Cbot - C2BotN(i)
        Next i
        ' 质量 Kg
        '锥体段质量
        mbot = 0
        For i = 1 To NBot
            ' Cone segment mass comes from its top and bottom diameters. hwBotall(i) is the
            ' material depth at the top of cone segment i: the fill height plus the cone height
            ' above that point.
            mbotII(i) = CalSMangle(DmaxBot(i), DmaxBot(i + 1), DeltnBot(i), BotTheta, RouBotN(i))
            mbot = mbot + mbotII(i)
            hwBotall(i) = Hmat + hwBot(i - 1)
        Next i


        ' These arrays are form-level, so they are cleared from 0 to Ntotal to keep the sums below
        ' from picking up values from a previous run.
        For i = 0 To Ntotal
            m1(i) = 0
            m2(i) = 0
            mIIbot(i) = 0
        Next
        '锥体各段接锥体顶部计算的质量mⅡi
        If Nskirt < NBot Then
            ' Cone masses are hung on skirt segments in reverse: cone segment i goes to skirt
            ' segment Nskirt−i+1. With more cone than skirt segments, the first Nskirt−1 map
            ' one-to-one and the rest are lumped into skirt segment 1. Nskirt = 2, NBot = 4 gives
            ' mIIbot(2) = mbotII(1) and mIIbot(1) = mbotII(2)+mbotII(3)+mbotII(4).
            For i = 1 To Nskirt - 1
                mIIbot(Nskirt - i + 1) = mbotII(i)
            Next i
            mIIbot(1) = 0
            For i = Nskirt To NBot
                mIIbot(1) = mIIbot(1) + mbotII(i)
            Next i
        Else
            ' With NBot ≤ Nskirt each cone segment gets its own skirt segment. Nskirt = 3, NBot =
            ' 2 fills indices 3 and 2 and leaves index 1 at the zero set above.
            For i = 1 To NBot
                mIIbot(Nskirt - i + 1) = mbotII(i)
            Next i
        End If

        '计算 锥体及顶质量mt1
        If RaBCone.Checked = True Then
            ' Roof plate mass by roof type. Cone: area πDi²/4 divided by sin of half the apex
            ' angle. Arch: spherical cap area 2πRn·h. Flat: plate area with a 1.2 factor. Density
            ' in kg/m³ times mm³ is scaled by 1e−9 to kg. harc is the roof rise.
            mtop = Routop * 10 ^ -9 * deltntop * Math.PI * Di ^ 2 / 4 / Sin(TopTheta / 2)
            harc = Di / 2 / Tan(TopTheta / 2)
        ElseIf RaBArc.Checked = True Then
            mtop = Routop * 10 ^ -9 * deltntop * 2 * Math.PI * Rn * (Rn - (Rn ^ 2 - (Di / 2) ^ 2) ^ 0.5)
            harc = Rn - (Rn ^ 2 - (Di / 2) ^ 2) ^ 0.5
        Else
            mtop = 1.2 * Routop * 10 ^ -9 * deltntop * Math.PI * Di ^ 2 / 4
            harc = 0
        End If
        ' The roof mass is multiplied by 1.8 before it is stored. The roof then becomes segment
        ' Ntotal, with its rise rounded to mm as length and the roof plate as thickness, so a flat
        ' roof has zero length and draws no wind force.
        mtop = mtop * 1.8
        m1steel(Ntotal) = mtop
        ShellL(Ntotal) = Math.Round(harc, 0)
        Deltn(Ntotal) = deltntop

        '分段仓壳质量
        m01 = 0
        ' Segment shell mass adds its own plate to any cone shell hung on it. It is rounded to 0.1
        ' kg before being summed into m01.
        For i = 1 To Ntotal
            m1(i) = m1(i) + m1steel(i) + mIIbot(i)
            m1(i) = Math.Round(m1(i), 1)
            m01 = m01 + m1(i)
        Next i

        ' Report sections are written in calculation order, each opened with a header line and
        ' then one labelled value per segment.
        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "质量计算：")
        OutPut(RichResults, "= = = = = = =", "仓体裙座材料质量：")


        For j = 1 To Ntotal
            OutPutData(RichResults, "第" & j.ToString & "段", Math.Round(m1steel(j), 1), "Kg")

        Next

        OutPut(RichResults, "= = = = = = =", "锥体材料质量：")


        For j = 1 To NBot
            OutPutData(RichResults, "第" & j.ToString & "段", Math.Round(mbotII(j), 1), "Kg")
        Next

        OutPut(RichResults, "= = = = = = =", "分段仓壳质量m01-i：")

        For j = 1 To Ntotal
            OutPutData(RichResults, "m01-" & j.ToString & "", Math.Round(m1(j), 1), "Kg")
        Next

        OutPut(RichResults, "= = = = = = =", "仓壳总质量m01：")
        OutPutData(RichResults, "m01 ", Math.Round(m01, 3), "Kg")

        OutPut(RichResults, "= = = = = = =", "各个部件质量：")


        OutPutData(RichResults, "仓壳筒体质量 ", Math.Round(MainMsteel, 3), "Kg")
        OutPutData(RichResults, "裙座质量 ", Math.Round(SkirtMsteel, 3), "Kg")
        OutPutData(RichResults, "仓顶质量 ", Math.Round(mtop, 3), "Kg")
        OutPutData(RichResults, "锥体质量 ", Math.Round(mbot, 3), "Kg")
        OutPutData(RichResults, "人孔附件质量 ", Math.Round(Mhtotal, 3), "Kg")
        OutPutData(RichResults, "仓顶设备重 ", Math.Round(EquipTop, 3), "Kg")
        OutPutData(RichResults, "平台扶梯质量 ", Math.Round(Plattotal, 3), "Kg")

        OutPutData(RichResults, "保温材料质量 ", Math.Round(Heattotal, 3), "Kg")
        OutPutData(RichResults, "内件质量 ", Math.Round(InMtotal, 3), "Kg")



        '-------------
        Call CalSUM(m1steel, Ntotal, 0)
        Call CalSUM(mbotII, NBot, 0)
        Call CalSUM(PlatMass, Ntotal, 0)
        Call CalSUM(m1add, Ntotal, 0)

        '物料部分

        Dim Alfi(100) As Double
        ' The cone-material arrays are reset for indices 0..9. The mapping below mirrors the
        ' cone-shell mass mapping exactly, so the contents of a cone segment land on the same
        ' skirt segment as its plate.
        For j = 0 To 9
            mMatbotII(j) = 0
            mMatIIbot(j) = 0
        Next
        For i = 1 To NBot
            ' Material held in cone segment i is CalmatMangle at its top diameter minus
            ' CalmatMangle at its bottom diameter, i.e. the content between the two cuts.
            mMatbotII(i) = CalmatMangle(DmaxBot(i), BotTheta, RouDui) - CalmatMangle(DmaxBot(i + 1), BotTheta, RouDui)
        Next i
        '接于顶部的物料质量 Kg
        If Nskirt < NBot Then
            For i = 1 To Nskirt - 1
                mMatIIbot(Nskirt - i + 1) = mMatbotII(i)
            Next i
            mMatIIbot(1) = 0
            For i = Nskirt To NBot
                mMatIIbot(1) = mMatIIbot(1) + mMatbotII(i)
            Next i
        Else
            For i = 1 To NBot
                mMatIIbot(Nskirt - i + 1) = mMatbotII(i)
            Next i
        End If

        OutPut(RichResults, "= = = = = = =", "锥体中物料质量：")

        For j = 1 To NBot
            OutPutData(RichResults, "第" & j.ToString & "段", Math.Round(mMatbotII(j), 1), "Kg")
        Next
        Dim VMatBot As Double
        '锥体中物料体积 m³
        If RaBCone.Checked = True Then
            ' VMatBot is the mass of material filling the roof space, despite its name. Cone:
            ' volume (πDi²/4)·h/3 with h from TopTheta. Arch: cap volume πh²(Rn − h/3) with h =
            ' harc. Either is times bulk density and 1e−9. A flat roof holds none. It is used only
            ' when the fill reaches above the main shell.
            VMatBot = RouDui * 10 ^ -9 * ((Math.PI * Di ^ 2 / 4) * (Di / 2 / Tan(TopTheta / 2))) / 3
        ElseIf RaBArc.Checked = True Then
            VMatBot = RouDui * 10 ^ -9 * (Math.PI * harc ^ 2 * (Rn - harc / 3))
        Else
            VMatBot = 0
        End If

        Dim k As Integer
        '确定交界段号K

        k = CalKmat(ShellL, Nmain + Nskirt, Nskirt, Hmat)

        ' k is the segment holding the material surface. At or below the skirt, the main shell is
        ' empty. Above the last main segment, every main segment is full and the roof space is
        ' filled. Otherwise segments below k are full, k holds the partial height from CalLkmat,
        ' and higher segments are empty.
        If k <= Nskirt Then
            For i = Nskirt + 1 To Nmain + Nskirt
                m2(i) = 0
            Next i
        ElseIf k > (Nskirt + Nmain) Then
            For i = Nskirt + 1 To Nmain + Nskirt
                ' A full segment's material mass is area πDi²/4 times length times bulk density,
                ' scaled from mm³ by 1e−9.
                Alfi(i) = (Di ^ 2 * Math.PI / 4) * ShellL(i)
                m2(i) = RouDui * (Alfi(i)) * 10 ^ -9
            Next i
            m2(Ntotal) = VMatBot
        Else
            For i = Nskirt + 1 To k - 1
                Alfi(i) = (Di ^ 2 * Math.PI / 4) * ShellL(i)
                m2(i) = RouDui * (Alfi(i)) * 10 ^ -9
            Next i
            ' The partial segment uses the same area times the fill height inside segment k given
            ' by CalLkmat.
            m2(k) = RouDui * 10 ^ -9 * ((Math.PI * Di ^ 2 / 4) * CalLkmat(ShellL, Nskirt, k, Hmat))
            For i = k + 1 To Nskirt + Nmain
                m2(i) = 0
            Next i
        End If
        ' Skirt entries are always overwritten with the cone contents mapped onto them, whichever
        ' case ran above.
        For i = 1 To Nskirt
            m2(i) = mMatIIbot(i)
        Next i
        m02 = 0
        For i = 1 To Ntotal
            m02 = m02 + m2(i)
        Next i

        '输出各段物料质量
        OutPut(RichResults, "= = = = = = =", "各段物料质量：")

        For j = 1 To Ntotal
            OutPutData(RichResults, "第" & j.ToString & "段", Math.Round(m2(j), 1), "Kg")
        Next j
        OutPutData(RichResults, "物料总质量 ", Math.Round(m02, 1), "Kg")

        '计算p.254 公式
        For i = 1 To Nmain + Nskirt
            ' Effective thickness per segment is nominal minus corrosion allowance and C2, taking
            ' skirt or main values by index range. Main arrays are offset by Nskirt because they
            ' are numbered from 1.
            If i <= Nskirt Then
                Delte(i) = DeltnSkirt(i) - Cskirt - C2SkirtN(i)
            Else
                Delte(i) = DeltnMain(i - Nskirt) - Cmain - C2MainN(i - Nskirt)
            End If
        Next i

        '计算 ⅡI =
        For i = 1 To Nmain + Nskirt
            If i <= Nskirt Then
                ' Skirt segments use their flared mid-height diameter and the flare angle; main
                ' segments use Di.
                II(i) = CalSkirtII(CylinDi(i), DeltnSkirt(i), Cskirt, AngleSkirt, ShellL(i))
            Else
                II(i) = CalII(Di, DeltnMain(i - Nskirt), Cmain)
            End If
        Next i

        '计算 各段坐标
        Hi = CalHi(ShellL, Ntotal)
        ' Segment coordinates come from the lengths, including the roof segment. Hi, hci and hit
        ' feed the period, the wind and seismic lever arms and the wind mode factor. H00it adds
        ' the ground clearance for the height factors.
        hci = Calhci(ShellL, Ntotal)

        hit = Calhit(ShellL, Ntotal)

        H00it = CalH00it(ShellL, Ntotal, H00)

        ' H is the total height including the roof rise. It normalises hci for the period and hit
        ' for the wind mode factor.
        H = 0
        For i = 1 To Ntotal
            H = H + ShellL(i)
        Next i


        '确定各段材料的 ES
        For i = 1 To Nmain + Nskirt
            If i <= Nskirt Then
                ' The elastic modulus per segment follows the same skirt-then-main index split.
                ESteel(i) = EskirtN(i)
            Else
                ESteel(i) = EmainN(i - Nskirt)
            End If
        Next i

        '计算 m =
        For i = 1 To Ntotal
            ' Operating mass per segment is shell (with hung cone), contained material and
            ' attachments. m0 − m02, printed below, is the empty mass.
            m(i) = m1(i) + m2(i) + m1add(i)
        Next i

        '操作质量
        m0 = 0
        For i = 1 To Ntotal
            m0 = m0 + m(i)
        Next i

        OutPut(RichResults, "= = = = = = =", "分段操作质量m-i：")

        For j = 1 To Ntotal
            OutPutData(RichResults, "m-" & j.ToString & "", Math.Round(m(j), 1), "Kg")
        Next

        OutPut(RichResults, "= = = = = = =", "料仓总操作质量m0：")
        OutPutData(RichResults, "m0 ", Math.Round(m0, 1), "Kg")


        OutPut(RichResults, "= = = = = = =", "料仓最小质量mmin：")
        OutPutData(RichResults, "mmin ", Math.Round(m0 - m02, 1), "Kg")


        '计算 基本自振周期T1

        Dim A1(Nmain + Nskirt + 1) As Double
        Dim A2(Nmain + Nskirt + 1) As Double
        Dim A3(Nmain + Nskirt + 1) As Double

        A1(0) = 0
        A2(0) = 0
        A3(0) = 0
        ' The period sums run over skirt and main only. A1 weights each mass by (hci/H)³. A2 adds
        ' Hi³/(E·I) per segment. A3 uses the properties of the segment below, from the second
        ' segment on.
        For i = 1 To Nmain + Nskirt
            A1(i) = m(i) * ((hci(i) / H) ^ 3)
            A1(0) = A1(0) + A1(i)
            A2(i) = Hi(i) ^ 3 / ESteel(i) / II(i)
            A2(0) = A2(0) + A2(i)
            If i >= 2 Then
                A3(i) = Hi(i) ^ 3 / ESteel(i - 1) / II(i - 1)
                A3(0) = A3(0) + A3(i)
            End If
        Next i
        ' The new standard uses a fixed period of 0.707. The old one uses 0.1148·√(A1·(A2 − A3)),
        ' and the sums above are used only there.
        If RabNew.Checked = True Then
            T1 = 0.707
        Else
            T1 = (0.1148 * (A1(0) * (A2(0) - A3(0))) ^ 0.5)
        End If

        '计算风荷载
        ' Kesai 脉动增大系数，传统钢料仓取0.7，混凝土料仓根据Ti由Fig 9-16查的。
        'Di=Di , 查Di与Ht/Di的q曲线，也可由料仓计算软件求出，
        'q+w =1.7 所以我们标准版图所需要的风载荷取1.7 带入程序求解

        '有裙座的情况

        For i = 1 To Nskirt
            ' Wind outer diameter: the skirt uses its mid-height diameter and the main shell uses
            ' Di, both plus twice the nominal thickness. The roof reuses the top main segment's
            ' thickness.
            WDei(i) = CylinDi(i) + Deltn(i) * 2
        Next i

        For i = Nskirt + 1 To Nskirt + Nmain
            WDei(i) = Di + Deltn(i) * 2
        Next i
        WDei(Ntotal) = Di + Deltn(Nskirt + Nmain) * 2

        WK1 = 0.7

        ' Up to 20000 mm total height, the wind vibration factor is 1.7 for every segment. Above
        ' that it is 1 + ξ·ν·φz/fi per segment. ξ, fi, ν and φz are computed in both branches so
        ' they can be reported.
        If H <= 20000 Then
            WKesai = WindKesai(CobWindABC.Text, WindP, T1)
            For i = 1 To Ntotal
                WK2i(i) = 1.7
                Wfi(i) = Windfi(CobWindABC.Text, H00it(i) / 1000)
                Wniu(i) = WindNiui(CobWindABC.Text, H00it(i) / 1000)
                Wfizi(i) = WindFizi(hit(i) / H)
            Next
        Else
            WKesai = WindKesai(CobWindABC.Text, WindP, T1)
            For i = 1 To Ntotal
                Wfi(i) = Windfi(CobWindABC.Text, H00it(i) / 1000)
                Wniu(i) = WindNiui(CobWindABC.Text, H00it(i) / 1000)
                Wfizi(i) = WindFizi(hit(i) / H)

                WK2i(i) = 1 + WKesai * Wniu(i) * Wfizi(i) / Wfi(i)
            Next
        End If

        '计算Pi
        For i = 1 To Ntotal
            ' Segment wind force is WK1·WK2·base pressure·height factor times the projected area
            ' L·Do in mm², scaled by 1e−6 to m² so the result is in N as printed.
            WindForce(i) = WK1 * WK2i(i) * WindP * Wfi(i) * ShellL(i) * WDei(i) * 10 ^ -6
        Next
        '有裙座的计算M 有无裙座相同
        For i = 1 To Ntotal
            ' The moment at section i sums the forces of segment i and every segment above, each
            ' times its arm hci(j) − (H − Hi(i)). The seismic moment uses the same loop shape.
            MWind(i) = 0

            For j = i To Ntotal
                MWind(i) = MWind(i) + WindForce(j) * (hci(j) - (H - Hi(i)))
            Next
        Next
        '输出详细过程
        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "风及地震载荷：")

        OutPut(RichResults, "= = = = = = =", "各计算段外径：")
        For j = 1 To Ntotal
            OutPutData(RichResults, "Do" & j.ToString, Math.Round(WDei(j), 1), "mm")
        Next
        OutPut(RichResults, "= = = = = = =", "风压高度变化系数：")
        For j = 1 To Ntotal
            OutPutData(RichResults, "Wfi" & j.ToString, Math.Round(Wfi(j), 3), "")
        Next

        OutPut(RichResults, "= = = = = = =", "脉动影响系数：")
        For j = 1 To Ntotal
            OutPutData(RichResults, "Wniu" & j.ToString, Math.Round(Wniu(j), 3), "")
        Next
        OutPut(RichResults, "= = = = = = =", "振型系数：")
        For j = 1 To Ntotal
            OutPutData(RichResults, "Wfizi" & j.ToString, Math.Round(Wfizi(j), 3), "")
        Next

        OutPut(RichResults, "= = = = = = =", "脉动增大系数：")
        OutPutData(RichResults, "ξ", Math.Round(WKesai, 4), "")

        OutPut(RichResults, "= = = = = = =", "风振系数：")
        For j = 1 To Ntotal
            OutPutData(RichResults, "WK2i" & j.ToString, Math.Round(WK2i(j), 3), "")
        Next


        OutPut(RichResults, "= = = = = = =", "水平风力：")
        For j = 1 To Ntotal
            OutPutData(RichResults, "WindForce" & j.ToString, Math.Round(WindForce(j), 1), "N")
        Next

        OutPut(RichResults, "= = = = = = =", "风弯矩：")

        For j = 1 To Ntotal
            OutPutData(RichResults, "MWind" & j.ToString, Math.Round(MWind(j), 1), "N.mm")
        Next

        If RabNew.Checked = True Then
            ' Peak coefficient and intensity come from the acceleration text. A text that is not
            ' listed leaves alfmax and SeisDegree as they were.
            Select Case CobSeisDuNB.Text
                Case "0.1g"
                    alfmax = 0.08
                    SeisDegree = 7
                Case "0.15g"
                    alfmax = 0.12
                    SeisDegree = 7
                Case "0.2g"
                    alfmax = 0.16
                    SeisDegree = 8
                Case "0.3g"
                    alfmax = 0.24
                    SeisDegree = 8
                Case "0.4g"
                    alfmax = 0.32
                    SeisDegree = 9
            End Select
            ' The importance factor comes from the selected text. INB multiplies the total
            ' horizontal seismic force.
            Select Case CobINB.Text
                Case "1.0"
                    INB = 1
                Case "1.1"
                    INB = 1.1
                Case "1.2"
                    INB = 1.2
            End Select
            ' Damping correction: at Zita = 0.05 the factor is 1, so alf = alfmax; at 0.02 it is 1
            ' + 0.03/0.094 ≈ 1.32.
            alf = (1 + (0.05 - Zita) / (0.06 + 1.7 * Zita)) * alfmax
            Cz = 1
            LamdaM = 0.85
            '考虑增加分段M1EQh

            MeqHall = 0
            For i = 1 To Ntotal
                ' The equivalent mass counts 0.85 of the contained material plus all shell and
                ' attachment mass. MeqH keeps the per-segment values and MeqHall the total.
                MeqH(i) = m1(i) + LamdaM * m2(i) + m1add(i)
                MeqHall = MeqHall + m1(i) + LamdaM * m2(i) + m1add(i)
            Next

            ' The total horizontal force FE is Cz·INB·alf·MeqHall·g, with Cz fixed at 1 for this
            ' standard.
            FE = Cz * INB * alf * MeqHall * gravity

            mihi(0) = 0
            For i = 1 To Ntotal
                mihi(i) = m(i) * hci(i)
                mihi(0) = mihi(0) + mihi(i)
            Next
            For i = 1 To Ntotal
                mihimkhk(i) = m(i) * hci(i) / mihi(0)
            Next
            ' FE is distributed in proportion to m·hci. Products of 2e6 and 3e6 give 40 % and 60 %
            ' of FE.
            For i = 1 To Ntotal
                SeisForce(i) = m(i) * hci(i) * FE / mihi(0)
            Next

            '无裙座的情况

            For i = 1 To Ntotal
                MSeis(i) = 0

                For j = i To Ntotal
                    MSeis(i) = MSeis(i) + SeisForce(j) * (hci(j) - (H - Hi(i)))
                Next
            Next
        ElseIf RaBOld.Checked = True Then
            ' Old standard: alfmax comes from the intensity and Tg from near/far source and site
            ' class. Seisalf combines them with T1, and Cz becomes 0.5.
            Select Case CobSeisDuOld.Text
                Case "7度"
                    alfmax = 0.23
                Case "8度"
                    alfmax = 0.45
                Case "9度"
                    alfmax = 0.9
            End Select
            Select Case CobJinYuanOld.Text
                Case "近震"
                    Select Case CobChangDiOld.Text
                        Case "Ⅰ类"
                            Tg = 0.2
                        Case "Ⅱ类"
                            Tg = 0.3
                        Case "Ⅲ类"
                            Tg = 0.4
                        Case "Ⅳ类"
                            Tg = 0.65
                    End Select
                Case "远震"
                    Select Case CobChangDiOld.Text
                        Case "Ⅰ类"
                            Tg = 0.25
                        Case "Ⅱ类"
                            Tg = 0.4
                        Case "Ⅲ类"
                            Tg = 0.55
                        Case "Ⅳ类"
                            Tg = 0.85
                    End Select
            End Select
            alf = Seisalf(alfmax, Tg, T1)
            Cz = 0.5
        End If

        OutPut(RichResults, "= = = = = = =", "水平地震力：")
        For j = 1 To Ntotal
            OutPutData(RichResults, "SeisForce" & j.ToString, Math.Round(SeisForce(j), 1), "N")
        Next
        OutPut(RichResults, "= = = = = = =", "地震弯矩：")
        For j = 1 To Ntotal
            OutPutData(RichResults, "MSeis" & j.ToString, Math.Round(MSeis(j), 1), "N.mm")
        Next

        ' 计算垂直地震力
        Dim Cvertical As Double = 1
        ' Vertical seismic is switched off for 0.1g and 0.15g by setting Cvertical to 0. The total
        ' is 0.65·alfmax times 0.75 of the mass times g. It is distributed by m·hci and
        ' accumulated from each section upward.
        If CobSeisDu.Text = "0.1g" Or CobSeisDu.Text = "0.15g" Then Cvertical = 0
        alfvmax = 0.65 * alfmax
        Meq = 0.75 * m0
        SeisFv00 = alfvmax * Meq * gravity * Cvertical
        '
        mihi(0) = 0
        For i = 1 To Ntotal
            mihi(i) = m(i) * hci(i)
            mihi(0) = mihi(0) + mihi(i)
        Next
        '
        For i = 1 To Ntotal
            SeisFvi(i) = m(i) * hci(i) * SeisFv00 / (mihi(0))
        Next
        ' SeisFvII(i) is the vertical force of segment i plus every segment above it, so it is
        ' largest at the bottom section.
        For i = 1 To Ntotal
            SeisFvII(i) = 0
            For j = i To Ntotal
                SeisFvII(i) = SeisFvII(i) + SeisFvi(j)
            Next
        Next
        '计算罐内有物料时附加的各段垂直地震力 注意公式中已计入质量转化中的重力加速度 及重力加速度已计入
        Cvertical = 1
        ' A second pass repeats the distribution using MeqHall and the other acceleration box, and
        ' overwrites SeisFvi and SeisFvII. Only this result is printed and used later; its
        ' Cvertical also decides whether the output appears.
        If CobSeisDuNB.Text = "0.1g" Or CobSeisDuNB.Text = "0.15g" Then Cvertical = 0
        alfvmax = 0.65 * alfmax
        Meq = 0.75 * MeqHall
        SeisFv00 = alfvmax * Meq * gravity * Cvertical

        mihi(0) = 0
        For i = 1 To Ntotal
            mihi(i) = m(i) * hci(i)
            mihi(0) = mihi(0) + mihi(i)
        Next
        For i = 1 To Ntotal
            SeisFvi(i) = m(i) * hci(i) * SeisFv00 / (mihi(0))
        Next
        For i = 1 To Ntotal
            SeisFvII(i) = 0
            For j = i To Ntotal
                SeisFvII(i) = SeisFvII(i) + SeisFvi(j)
            Next
        Next

        '输出
        If Cvertical = 1 Then
            OutPut(RichResults, "= = = = = = =", "垂直地震力：")
            For j = 1 To Ntotal
                OutPutData(RichResults, "SeisFvII" & j.ToString, Math.Round(SeisFvII(j), 1), "N")
            Next
        End If

        '计算偏心载荷Mo
        Mome = Mme * gravity * Leme

        '各段弯矩计算M
        If MWind(1) > MSeis(1) + 0.25 * MWind(1) Then
            ' MaxIsMSeis records whether the seismic combination governs at the bottom section,
            ' ignoring Mome. MWind = 100 and MSeis = 60 give 100 > 85, so wind governs. When it is
            ' false, vertical seismic is zeroed before the skirt and base checks.
            MaxIsMSeis = False
        Else
            MaxIsMSeis = True
        End If

        For i = 1 To Ntotal
            ' Each section takes the larger of wind plus eccentric moment and seismic plus a
            ' quarter of wind plus eccentric moment. Mome = Mme·g·Leme is added to both.
            Mmax(i) = Math.Max(MWind(i) + Mome, MSeis(i) + 0.25 * MWind(i) + Mome)
        Next

        OutPut(RichResults, "= = = = = = =", "最大弯矩：")
        For j = 1 To Ntotal
            OutPutData(RichResults, "Mmax" & j.ToString, Math.Round(Mmax(j), 1), "N.mm")
        Next

        ' Ahc is the height of the material heap cone at the repose angle over radius Di/2.
        Ahc = Di / 2 * Tan(Posai)
        If k <= Nskirt Then
            ' hw(i) is the material depth at the bottom of main segment i. When full, it is
            ' segment i plus every segment above. When partial, it is Hmat minus the main segments
            ' below i. Nskirt = 1, lengths 2000 and 3000, Hmat = 6000, k = 4 gives hw(2) = 6000
            ' and hw(3) = 4000.
            For i = Nskirt + 1 To Nmain + Nskirt
                hw(i) = 0
            Next i
        ElseIf k > (Nmain + Nskirt) Then
            For i = Nskirt + 1 To Nmain + Nskirt
                hw(i) = 0
                For j = i To Nmain + Nskirt
                    hw(i) = hw(i) + ShellL(j)
                Next j
            Next i
        Else
            For i = Nskirt + 1 To k - 1
                hw(i) = Hmat
                For j = Nskirt + 1 To i - 1
                    hw(i) = hw(i) - ShellL(j)
                Next j
            Next i
            ' The surface segment's depth is the fill height inside it, the same CalLkmat value
            ' used for its material mass.
            hw(k) = CalLkmat(ShellL, Nskirt, k, Hmat)
            For i = k + 1 To Nmain + Nskirt
                hw(i) = 0
            Next i
        End If

        ' A is the characteristic depth of the pressure curve. Because hw·A/(hw + A) tends to A as
        ' hw grows, pressures level off for deep fills instead of growing linearly.
        A = Di / (4 * Tan(PosaiP) * (Tan(45 - Posai / 2) ^ 2)) - Ahc / 3

        If k <= Nskirt Then
            For i = Nskirt + 1 To Nmain + Nskirt
                PvII(i) = 0
                PhII(i) = 0
                PfII(i) = 0
            Next i
        ElseIf k > (Nmain + Nskirt) Then
            For i = Nskirt + 1 To Nmain + Nskirt
                ' Vertical pressure, horizontal pressure and wall friction force per filled
                ' segment. With Gama in N/m³ and lengths in mm, dividing by 1e9 gives MPa for Pv
                ' and Ph and N for Pf.
                PvII(i) = Gama * (hw(i) * A / (hw(i) + A) + Ahc / 3) / 10 ^ 9
                PhII(i) = (Gama * Di / (4 * Tan(PosaiP))) * (1 - A ^ 2 / ((hw(i) + A) ^ 2)) / 1000000000
                PfII(i) = Math.PI * Gama * Di ^ 2 * hw(i) ^ 2 / 4 / (hw(i) + A) / 1000000000
            Next i
        Else
            For i = Nskirt + 1 To k
                PvII(i) = Gama * (hw(i) * A / (hw(i) + A) + Ahc / 3) / 10 ^ 9
                PhII(i) = (Gama * Di / (4 * Tan(PosaiP))) * (1 - A ^ 2 / ((hw(i) + A) ^ 2)) / 1000000000
                PfII(i) = Math.PI * Gama * Di ^ 2 * hw(i) ^ 2 / 4 / (hw(i) + A) / 1000000000
            Next i
            For i = k + 1 To Nmain + Nskirt
                PvII(i) = 0
                PhII(i) = 0
                PfII(i) = 0
            Next i
        End If

        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "仓筒物料载荷：")
        OutPut(RichResults, "= = = = = = =", "堆积高度：")

        For j = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "hw" & j.ToString, Math.Round(hw(j), 1), "mm")
        Next

        OutPut(RichResults, "= = = = = = =", "物料垂直压应力：")
        For j = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "Pv" & j.ToString, Math.Round(PvII(j), 4), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "物料水平压应力：")
        For j = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "Ph" & j.ToString, Math.Round(PhII(j), 4), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "物料摩擦力：")
        For j = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "Pf" & j.ToString, Math.Round(PfII(j), 2), "N")
        Next

        '计算雪载荷
        Ws = Math.PI * (Di + 2 * Deltn(Nmain + Nskirt)) ^ 2 * Psnow / 4000000

        ' The snow load Ws, just above, is the area over the outer diameter times Psnow; the 4e6
        ' divisor folds in π/4 and the mm² to m² conversion. mShellAdd holds the shell plus
        ' attachments without contents.
        Dim mShellAdd(100) As Double
        '仓壳兼附件自重
        For i = 1 To Ntotal
            mShellAdd(i) = m1(i) + m1add(i)
        Next

        '计算M0II
        m0II = CalMII(m, Ntotal)
        '计算 m01II
        m01II = CalMII(mShellAdd, Ntotal)

        '计算组合应力
        For i = Nskirt + 1 To Nmain + Nskirt

            ' Axial stress components per main segment, each divided by effective thickness:
            ' pressure P·Di/(4δe), friction over π·Di·δe, bending 4M/(πDi²δe), and shell weight
            ' plus vertical seismic plus snow over π·Di·δe.
            SigZ1II(i) = P0 * (Di + 0) / 4 / Delte(i)
            SigZ2II(i) = PfII(i) / (Math.PI * Di * Delte(i))
            SigZ3II(i) = 4 * Mmax(i) / Math.PI / Di ^ 2 / Delte(i)
            SigZ4II(i) = (m01II(i) * gravity + SeisFvII(i) + Ws) / (Math.PI * Di * Delte(i))

        Next

        MaxSigTheta = 0

        For i = Nskirt + 1 To Nmain + Nskirt
            ' Hoop stress comes from design pressure plus horizontal material pressure on the mean
            ' diameter. The maximum over segments is kept for reporting.
            SigTheta(i) = (P0 + PhII(i)) * (Di + Delte(i)) / 2 / Delte(i)
            If SigTheta(i) > MaxSigTheta Then MaxSigTheta = SigTheta(i)
        Next
        MaxSigTheta = Math.Round(MaxSigTheta, 2)


        '计算组合轴向拉应力
        MaxSigZten = 0
        For i = Nskirt + 1 To Nmain + Nskirt
            ' The tensile combination adds pressure and bending and subtracts friction and weight,
            ' since those two compress the wall.
            SigZten(i) = SigZ1II(i) - SigZ2II(i) + SigZ3II(i) - SigZ4II(i)
            If SigZten(i) > MaxSigZten Then MaxSigZten = SigZten(i)
        Next
        MaxSigZten = Math.Round(MaxSigZten, 2)


        MaxSigZL = 0
        '计算合成轴向拉应力及校核
        For i = Nskirt + 1 To Nmain + Nskirt
            ' Combined with hoop as √(σz² + σθ² − σz·σθ). σz = 60 and σθ = 100 give √7600 ≈ 87.2
            ' MPa.
            SigZLII(i) = (SigZten(i) ^ 2 + SigTheta(i) ^ 2 - SigZten(i) * SigTheta(i)) ^ 0.5
            SigZLII(i) = Math.Round(SigZLII(i), 3)

            If SigZLII(i) > MaxSigZL Then MaxSigZL = SigZLII(i)
        Next
        MaxSigZL = Math.Round(MaxSigZL, 2)

        '计算轴向压缩应力

        MaxSigZCr = 0
        For i = Nskirt + 1 To Nmain + Nskirt
            ' The compressive case replaces design pressure with vacuum in σz1 and adds every
            ' other term with the same sign.
            SigZ1crII(i) = Pout * (Di + Delte(i)) / 4 / Delte(i)
            SigZCr(i) = SigZ1crII(i) + SigZ2II(i) + SigZ3II(i) + SigZ4II(i)
            SigZCr(i) = Math.Round(SigZCr(i), 3)
            If SigZCr(i) > MaxSigZCr Then MaxSigZCr = SigZCr(i)
        Next
        MaxSigZCr = Math.Round(MaxSigZCr, 2)

        For i = Nskirt + 1 To Nmain + Nskirt
            ' A001 = 0.094·δe/(Ri + δe) is the chart input for CalCrMat. The allowable is the
            ' smaller of 1.2 times the chart value and 1.2 times the allowable stress. Main
            ' segment i reads control i−Nskirt−1 of PanelMat.
            A001(i) = 0.094 * Delte(i) / (Di / 2 + Delte(i))

            SigMainCr(i) = CalCrMat(A001(i), EmainN(i - Nskirt), 20, PanelMat.Controls(i - Nskirt - 1).Text)
            SigMainCr(i) = Math.Min(1.2 * SigMainCr(i), (SigMainAN(i - Nskirt) * 1.2))

        Next
        '输出轴向应力


        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "仓体应力计算：")
        OutPut(RichResults, "= = = = = = =", "设计压力产生的轴向应力：")
        For i = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "σz1-" & i.ToString, Math.Round(SigZ1II(i), 2), "MPa")

        Next

        '由摩擦力产生的轴向应力
        OutPut(RichResults, "= = = = = = =", "摩擦力产生的轴向应力：")

        For i = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "σz2-" & i.ToString, Math.Round(SigZ2II(i), 2), "MPa")

        Next

        '最大弯矩产生的轴向应力

        OutPut(RichResults, "= = = = = = =", "最大弯矩产生的轴向应力：")

        For i = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "σz3-" & i.ToString, Math.Round(SigZ3II(i), 2), "MPa")
        Next

        '壳体重及垂直地震载荷引起的轴向应力

        OutPut(RichResults, "= = = = = = =", "壳体空重及垂直地震力产生的轴向应力：")

        For i = 1 + Nskirt To Nmain + Nskirt
            OutPutData(RichResults, "σz4-" & i.ToString, Math.Round(SigZ4II(i), 2), "MPa")

        Next

        Dim Check1 As Boolean = False
        Dim Check2 As Boolean = False

        OutPut(RichResults, "= = = = = = =", "组合轴向拉应力：")

        For i = 1 + Nskirt To Nmain + Nskirt

            ' Check flags are only ever set to True, so one failing segment marks the whole check
            ' as failed.
            If SigZLII(i) > SigMainAN(i - Nskirt) * WeldFi Then
                Check1 = True
            End If

            OutPutCheck(RichResults, "SigZL" & i.ToString, Math.Round(SigZLII(i), 2), Math.Round(SigMainAN(i - Nskirt) * WeldFi, 2))
        Next

        OutPut(RichResults, "= = = = = = =", "轴向压缩应力：")

        For i = 1 + Nskirt To Nmain + Nskirt
            If SigZCr(i) > SigMainCr(i) Then
                Check2 = True
            End If

            OutPutCheck(RichResults, "SigZcr" & i.ToString, Math.Round(SigZCr(i), 2), Math.Round(SigMainCr(i), 2))
        Next

        '选择仓底壳体厚度最小段,计算当量高度Hei
        Dim deltamin As Double = 100
        Dim khk As Integer
        ' The thinnest effective main segment sets δmin and its index khk, which the long-cylinder
        ' buckling formula uses for E.
        For i = 1 + Nskirt To Nmain + Nskirt
            If deltamin > Delte(i) Then
                deltamin = Delte(i)
                khk = i
            End If
        Next

        HE = 0
        For i = Nskirt + 1 To Nmain + Nskirt
            ' Equivalent height scales each length by (δmin/δn)^2.5. A 2000 mm segment with ratio
            ' 0.8 counts as about 1145 mm. δmin is effective and Deltn is nominal.
            HEi(i) = ShellL(i) * ((deltamin / Deltn(i)) ^ 2.5)
            HE = HE + HEi(i)
        Next

        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "稳定性计算：")
        OutPut(RichResults, "= = = = = = =", "当量高度：")

        For i = Nskirt + 1 To Nmain + Nskirt
            OutPut(RichResults, "He" & i.ToString, Math.Round(HEi(i), 2).ToString)
        Next
        OutPut(RichResults, "总高HE", Math.Round(HE, 2).ToString)

        ' A long cylinder, with HE at least 1.1·Di·√(Di/δmin), uses the thinnest segment's E. A
        ' shorter one uses the E of the top main segment and the ratio HE/Di.
        If 1.1 * Di * (Di / deltamin) ^ 0.5 <= HE Then
            Pcr = 2.19 * ESteel(khk) * (deltamin / Di) ^ 3
        Else
            Pcr = 2.6 * ESteel(Nskirt + Nmain) / ((Di / deltamin) ^ 2.5 * (HE / Di - 0.45 * (deltamin / Di) ^ 0.5))
        End If

        ' Design external pressure is the vacuum plus 2.25 times the top main height factor times
        ' base wind pressure, scaled by 1e6. It is compared with a third of Pcr.
        PDout = 2.25 * Wfi(Nmain + Nskirt) * WindP / 1000000 + Pout
        AddRein = False

        If PDout > Pcr / 3 Then
            OutPutDaYu(RichResults, "实际最大外压=" & Math.Round(PDout, 3).ToString, "许用外压=" & Math.Round(Pcr / 3, 4).ToString)
            AddRein = True
        Else
            OutPutXiaoYu(RichResults, "实际最大外压=" & Math.Round(PDout, 3).ToString, "许用外压=" & Math.Round(Pcr / 3, 4).ToString)
        End If
        If AddRein = True Then

            ' The ring count is the i−1 for which PDout lies strictly between (i−1) and i times
            ' Pcr/3. Pcr/3 = 0.01 and PDout = 0.025 give Krein = 2. An exact multiple matches no
            ' pair and leaves Krein unchanged.
            For i = 2 To 100
                If PDout < i * Pcr / 3 And PDout > (i - 1) * Pcr / 3 Then
                    Krein = i - 1
                End If
            Next i
            OutPut(RichResults, "需要设置加强圈，数量 n", Krein.ToString)
        End If

        For i = 1 To Krein
            ' Rings split the equivalent height into Krein+1 equal parts measured from the roof
            ' joint.
            HtoTopHE(i) = (i * HE) / (Krein + 1)
        Next

        For i = 1 To Nmain
            ' The arrays are reversed so index 1 is the top main segment, then accumulated
            ' downward. Index 0 of HEiall and Hiall is read as zero by the mapping below.
            Hire(i) = ShellL(Nskirt + Nmain - i + 1)
            HEire(i) = HEi(Nskirt + Nmain - i + 1)
            deltnre(i) = Deltn(Nskirt + Nmain - i + 1)
        Next
        For i = 1 To Nmain
            HEiall(i) = 0
            Hiall(i) = 0
            For j = 1 To i
                HEiall(i) = HEiall(i) + HEire(j)
                Hiall(i) = Hiall(i) + Hire(j)
            Next
        Next
        For i = 1 To Krein
            For j = 1 To Nmain
                ' Each equivalent position is converted to a real distance by dividing the
                ' remainder inside its segment by the same factor. HE 3000 and one ring give 1500.
                ' If the top 2000 mm segment counts 1145 and the next has ratio 1, the ring sits
                ' at 2000 + 355 = 2355 mm.
                If (HtoTopHE(i) >= HEiall(j - 1) And HtoTopHE(i) < HEiall(j)) Then
                    HtoTop(i) = Hiall(j - 1) + ((HtoTopHE(i) - HEiall(j - 1)) / (deltamin / deltnre(j)) ^ 2.5)
                End If
            Next
        Next

        Dim DiSteel As String
        ' The minimum ring angle size is chosen by Di band and is only printed.
        If Di <= 20000 Then
            DiSteel = "∠100×63×8"
        ElseIf Di > 20000 And Di <= 36000 Then
            DiSteel = "∠125×80×8"
        ElseIf Di > 36000 Then
            DiSteel = "∠150×150×10"
        End If

        If AddRein = True Then
            OutPutString(RichResults, "位置为（从筒体与仓顶连接处向下）：")
            For i = 1 To Krein
                OutPutData(RichResults, "距离 " & i.ToString, Math.Round(HtoTop(i), 2), "mm")
            Next
            OutPutString(RichResults, "设置加强圈最小截面尺寸：" & DiSteel)

        End If

        '锥体分段作用载荷，与顶部加强圈计算无关
        alfbot = 90 - BotTheta / 2

        ' Loads at the top edge of each cone segment (section a-a). The mass below is the cone
        ' shell from segment i down plus the material between that diameter and the outlet
        ' diameter.
        For i = 1 To NBot
            mMatbot(i) = CalmatMangle(DmaxBot(i), BotTheta, RouDui) - CalmatMangle(DmaxBot(NBot + 1), BotTheta, RouDui)
            mSbot(i) = 0
            For j = i To NBot
                mSbot(i) = mSbot(i) + mbotII(j)
            Next
            mcaa(i) = mSbot(i) + mMatbot(i)
        Next
        ' Pvaa
        For i = 1 To NBot
            ' The shell pressure curve is reused with the local diameter DmaxBot(i) and depth Hmat
            ' plus the cone height above. Normal pressure mixes Pv and Ph by cos² and sin² of
            ' alfbot, which is 90 minus the half angle.
            hzcII(i) = (DmaxBot(i) / 2) * Tan(Posai)
            AzII(i) = DmaxBot(i) / (4 * Tan(PosaiP) * (Tan(45 - Posai / 2) ^ 2)) - hzcII(i) / 3
            Pvaa(i) = Gama * (hwBotall(i) * AzII(i) / (hwBotall(i) + AzII(i)) + hzcII(i) / 3) / 10 ^ 9
            'Phaa
            Phaa(i) = (Gama * DmaxBot(i) / (4 * Tan(PosaiP))) * (1 - AzII(i) ^ 2 / ((hwBotall(i) + AzII(i)) ^ 2)) / 1000000000

            '计算Pnaa
            Pnaa(i) = Pvaa(i) * (Cos(alfbot) ^ 2) + Phaa(i) * (Sin(alfbot) ^ 2)
            ' Hoop and axial cone stresses divide by sin(alfbot) to follow the slanted wall. The
            ' axial one adds the weight of mcaa over the circumference.
            SigthetaBot(i) = (P0 + Pnaa(i)) * (DmaxBot(i)) / (2 * DelteBot(i) * (Sin(alfbot)))
            SigZBot(i) = (P0 + Pvaa(i)) * DmaxBot(i) / (4 * DelteBot(i) * Sin(alfbot)) + mcaa(i) * gravity / (Math.PI * DmaxBot(i) * DelteBot(i) * Sin(alfbot))


            ' Combined with the same √(σz² + σθ² − σz·σθ) rule as the main shell.
            Sigaa(i) = (SigZBot(i) ^ 2 + SigthetaBot(i) ^ 2 - SigZBot(i) * SigthetaBot(i)) ^ 0.5
        Next


        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "锥体载荷计算：")
        OutPut(RichResults, "= = = = = = =", "锥角高：")
        For i = 1 To NBot
            OutPutData(RichResults, "hzc-" & i.ToString, Math.Round(hzcII(i), 2), "mm")
        Next
        OutPut(RichResults, "= = = = = = =", "锥体特性纵坐标：")
        For i = 1 To NBot
            OutPutData(RichResults, "Az-" & i.ToString, Math.Round(AzII(i), 2), "mm")
        Next
        OutPut(RichResults, "= = = = = = =", "垂直压应力：")
        For i = 1 To NBot
            OutPutData(RichResults, "Pvaa-" & i.ToString, Math.Round(Pvaa(i), 5), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "水平压应力：")
        For i = 1 To NBot
            OutPutData(RichResults, "Phaa-" & i.ToString, Math.Round(Phaa(i), 5), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "法向压应力：")
        For i = 1 To NBot
            OutPutData(RichResults, "Pnaa-" & i.ToString, Math.Round(Pnaa(i), 5), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "截面a-a以下质量：")
        For i = 1 To NBot
            OutPutData(RichResults, "mcaa-" & i.ToString, Math.Round(mcaa(i), 1), "Kg")
        Next

        OutPut(RichResults, "= = = = = = =", "轴向应力：")
        For i = 1 To NBot
            OutPutData(RichResults, "SigZ-" & i.ToString, Math.Round(SigZBot(i), 2), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "周向应力：")
        For i = 1 To NBot
            OutPutData(RichResults, "Sigtheta-" & i.ToString, Math.Round(SigthetaBot(i), 2), "MPa")
        Next

        OutPut(RichResults, "= = = = = = =", "锥体组合应力：")

        Dim CheckErrorBot As Boolean = False

        For i = 1 To NBot
            ' Each cone segment is checked against its own allowable times weld efficiency.
            If Sigaa(i) > SigBotAN(i) * WeldFi Then
                CheckErrorBot = True
            End If

            OutPutCheck(RichResults, "Siga-a" & i.ToString, Math.Round(Sigaa(i), 2), Math.Round(SigBotAN(i) * WeldFi, 2))
        Next

        '锥体与仓体连接部分计算

        Dim ErrorBotLink As Boolean = False
        ' The junction uses the top cone segment's values. Ys, Y1 and Y2 are line loads in N/mm on
        ' the shell and the cone. Bn and the two Bc values are effective widths 0.6√(R·δ) on the
        ' cone, the main shell and the top skirt segment.
        Phbot = Phaa(1)
        Pvbot = Pvaa(1)
        Pnbot = Pnaa(1)
        mcbot = mcaa(1)
        Ysbot = (P0 + Phbot) * Di / 2
        Y1bot = ((P0 + Pvbot) * Di / 4) / Cos(BotTheta / 2) + (mcbot * gravity / Math.PI / Di) / Cos(BotTheta / 2)
        Y2bot = ((P0 + Pnbot) * Di / 2) / Cos(BotTheta / 2)
        Bnbot = 0.6 * ((((Di * DelteBot(1)) / 2) / Cos(BotTheta / 2)) ^ 0.5)
        Bcbot1 = 0.6 * ((Di * Delte(Nskirt + 1) / 2) ^ 0.5)

        Bcbot2 = 0.6 * ((Di * Delte(Nskirt) / 2) ^ 0.5)
        ' Q above zero means tension, and the allowable is the smaller of the cone and shell
        ' allowables. Otherwise the shell's compressive allowable applies. Q = −50000 with
        ' allowable 100 and WeldFi 1 needs 500 mm².
        Qbot = (Y2bot * Bnbot + Ysbot * Bcbot1) - ((Y1bot * Di / 2) * Sin(BotTheta / 2))
        If Qbot > 0 Then
            SiglinkA = Math.Min(SigBotAN(1), SigMainAN(1))
        Else
            SiglinkA = SigMainCr(Nskirt + 1)
        End If
        Acbot = (Math.Abs(Qbot) / SiglinkA) / WeldFi
        ' Available area is each effective width times its effective thickness, summed over main
        ' shell, cone and skirt.
        AcbotReal = Bcbot1 * Delte(Nskirt + 1) + Bnbot * DelteBot(1) + Bcbot2 * Delte(Nskirt)

        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>> = =", "锥体与仓体连接部分计算：")


        OutPutData(RichResults, "Ys", Math.Round(Ysbot, 2), "N/mm")
        OutPutData(RichResults, "Y1", Math.Round(Y1bot, 2), "N/mm")
        OutPutData(RichResults, "Y2", Math.Round(Y2bot, 2), "N/mm")

        OutPutData(RichResults, "Bn", Math.Round(Bnbot, 2), "mm")
        OutPutData(RichResults, "Bc仓体", Math.Round(Bcbot1, 2), "mm")
        OutPutData(RichResults, "Bc裙座", Math.Round(Bcbot2, 2), "mm")

        OutPutData(RichResults, "Q", Math.Round(Qbot, 2), "N")
        OutPutData(RichResults, "Ac", Math.Round(Acbot, 2), "mm2")
        OutPutData(RichResults, "承压圈实际截面积A", Math.Round(AcbotReal, 2), "mm2")

        ' Any shortfall is reported as the extra ring area needed and flags the junction as
        ' failed.
        If Acbot > AcbotReal Then
            ErrorBotLink = True
            AcbotNeed = Acbot - AcbotReal
            AcbotNeed = Math.Round(AcbotNeed, 2)
            OutPutString(RichResults, "锥体与仓体连接部分校核不合格！")
            OutPut(RichResults, "需要增加补强圈的最小截面面积", AcbotNeed.ToString & " mm2")
        Else
            OutPutString(RichResults, "锥体与仓体连接部分校核合格")
        End If

        '计算仓顶
        '顶部壳体厚度易腐蚀
        deltetop = deltntop - Ctop - C2Top
        ' Roof loads per unit plan area: roof weight (kg·g over mm² gives MPa), live load plus
        ' equipment, snow Psnow/1e6, plus vacuum.
        po1top = (mtop * gravity) / (Math.PI * Di ^ 2 / 4)
        po2top = (LiveTop + EquipTop) * gravity / (Math.PI * Di ^ 2 / 4)
        po3top = Psnow / (10 ^ 6)

        potop = po1top + po2top + po3top + Pout

        If RaBCone.Checked = True Then
            alftop = 90 - TopTheta / 2
            ' Required thickness plus allowance. Cone: from slant length and √(p/E). Arch:
            ' Rn·√(10p/E). Flat: the larger of the loaded case and the design-pressure case, with
            ' CalKp for the chosen flat-roof type.
            deltCaltop = 2.24 * Di / Cos(TopTheta / 2) * ((potop / Etop) ^ 0.5) + Ctop
        ElseIf RaBArc.Checked = True Then
            deltCaltop = Rn * ((10 * potop / Etop) ^ 0.5) + Ctop
        Else
            deltCaltop = Math.Max(((Di * ((CalKp(CobPLname.Text) * potop / SigtopA / WeldFi) ^ 0.5)) + Ctop), Di * ((CalKp(CobPLname.Text) * P0 / SigtopA / WeldFi) ^ 0.5) + Ctop)
        End If

        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "仓顶计算：")

        Dim ErrorTop As Boolean = False


        ' Only a self-supporting roof is checked against the computed thickness and its hoop
        ' stress. Other types need at least 4.5 mm plus allowance and a stiffener check.
        If CobSteelStyle.Text = "自支承顶" Then
            If deltCaltop > deltntop Then
                ErrorTop = True
            End If
            OutPutCheckDelt(RichResults, "所需厚度", Math.Round(deltCaltop, 2), Math.Round(deltntop, 2))
            If RaBCone.Checked = True Then
                SigThetaTop = P0 * Di / (2 * (deltntop - Ctop) * Sin(alftop))
            ElseIf RaBArc.Checked = True Then
                SigThetaTop = P0 * Di / (4 * (deltntop - Ctop))
            End If
            OutPutCheck(RichResults, "SigTheta", Math.Round(SigThetaTop, 2), Math.Round(SigtopA * WeldFi, 2))
        Else
            If 4.5 + Ctop > deltntop Then
                ErrorTop = True
                OutPutCheckDelt(RichResults, "标准规定最小厚度", Math.Round(4.5 + Ctop, 2), Math.Round(deltntop, 2))
            End If
            If RaBPlate.Checked = True Then
                ' Flat roof: the stiffener modulus must reach CalZx·max(p, P0)·Di³ divided by the
                ' allowable.
                If Wbeam < CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA Then
                    ErrorTop = True
                    OutPutString(RichResults, "平顶加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数不合格！")
                    OutPutString(RichResults, "所需加强筋最小截面模数：" & Math.Round(CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA, 1).ToString & " mm3")
                Else
                    OutPutString(RichResults, "平顶加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数合格")
                End If
            Else
                ' Other roofs share the load among Nbeam stiffeners. Each needs the beam moment
                ' divided by the allowable, scaled by 1000 and rounded.
                Mmaxbeam = Math.PI * Di ^ 3 * potop * 0.001 / (48 * Nbeam)
                Ebeam = Etop
                SigBeamA = SigtopA
                Zminbeam = Mmaxbeam / SigBeamA * 1000
                Zminbeam = Math.Round(Zminbeam, 0)
                If Wbeam < Zminbeam Then
                    ErrorTop = True
                    OutPutString(RichResults, "加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数不合格！")
                    OutPut(RichResults, "所需加强筋最小截面模数", Zminbeam.ToString & "mm3")
                Else
                    OutPutString(RichResults, "加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数合格")
                End If
            End If

        End If

        Dim Lsteel As Boolean = False

        ' Edge angle for cone and arched roofs. β is the roof slope at the edge, from TopTheta or
        ' asin(Di/2/Rn) in degrees. Roof and shell each contribute 16·δe² of area, and the angle
        ' must supply the rest of ps·Di²/(8·[σ]·φ·tanβ).
        If RaBPlate.Checked = False Then
            If RaBCone.Checked = True Then
                Beta = 90 - TopTheta / 2
            ElseIf RaBArc.Checked = True Then
                Beta = 180 / Math.PI * Math.Asin((Di / 2) / Rn)
            End If
            ALtop = (deltetop ^ 2) * 16
            ALshell = (Delte(Nskirt + Nmain) ^ 2) * 16
            ps = Math.Max(P0, Pout)

            AjAllow = (ps * Di ^ 2) / (8 * SigMainAN(Nmain) * WeldFi * Tan(Beta))
            AL = AjAllow - ALtop - ALshell
            Dim Lang As String
            Dim LangA As Double
            Dim LangB As Double

            If Di <= 5000 Then
                Lang = "∠50×50×5"
                LangA = 50
                LangB = 5
            ElseIf Di > 5000 And Di <= 10000 Then
                Lang = "∠63×63×6"
                LangA = 63
                LangB = 6
            ElseIf Di > 10000 And Di <= 20000 Then
                Lang = "∠75×75×8"
                LangA = 75
                LangB = 8
            ElseIf Di > 20000 Then
                Lang = "∠100×100×10"
                LangA = 100
                LangB = 10
            End If
            OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "包边角钢计算：")
            If ChBjiaogang.Checked = True Then
                ' Flat bars replace the table area with L1·t1 + L2·t2. Both paths compare the
                ' shortfall AL against ALsteel.
                ALsteel = JiaoL1 * Jiaot1 + JiaoL2 * Jiaot2
                If AL <= ALsteel Then
                    OutPutString(RichResults, "采用扁钢焊接包边角钢尺寸合格")
                Else
                    OutPutString(RichResults, "采用扁钢焊接包边角钢尺寸不合格！")
                    Lsteel = True
                End If
            Else
                If AL <= ALsteel Then
                    OutPutString(RichResults, CobLsteel.Text & "包边角钢尺寸合格")
                Else
                    OutPutString(RichResults, CobLsteel.Text & "包边角钢尺寸不合格！")
                    Lsteel = True
                End If
            End If

            Aj = ALsteel + ALtop + ALshell
        End If


        '计算底部
        '如果不在极限框内，则SeisFvII=0
        For i = 1 To Ntotal
            ' When wind governs, vertical seismic is removed from every section for the skirt,
            ' base and bolt checks below.
            If MaxIsMSeis = False Then
                SeisFvII(i) = 0
            End If
        Next
        '计算筒身各处直径

        For i = 1 To Nskirt
            ' DiS(i) is the skirt diameter at the bottom of segment i: Di widened over segment i
            ' and every segment above. The DiS(i+1) = Di write is overwritten on the next pass
            ' except the last, which leaves DiS(Nskirt+1) = Di as the skirt top.
            DiS(i) = Di
            For j = i To Nskirt
                DiS(i) = DiS(i) + 2 * Tan(AngleSkirt) * ShellL(j)
            Next
            DiS(i + 1) = Di
        Next
        '计算截面积及截面抵抗矩
        For i = 1 To Nskirt
            ' Section modulus πD²δ/4 and area πDδ at the bottom of each skirt segment.
            Zsb(i) = Math.PI * DiS(i) ^ 2 * Delte(i) / 4
            Asb(i) = Math.PI * DiS(i) * Delte(i)
        Next
        '计算塔类型塔顶轴向力相关值，m0upII计算结果与内桶相同，MmaxII,SeisFvII结果也相同

        For i = 1 To Ntotal
            ' m0upII(i) is all operating mass from segment i upward.
            m0upII(i) = 0
            For j = i To Ntotal
                m0upII(i) = m0upII(i) + m(j)
            Next
        Next
        '塔体内的其他零件质量
        Dim mmm1 As Double
        For i = 1 To Nskirt
            mmm1 = 0
            For j = i To Nskirt
                mmm1 = mmm1 + m1steel(j) + m1add(j)
            Next j
            ' Skirt sections take the mass above the skirt, plus skirt shell and attachments from
            ' i up, plus all cone contents and the whole cone shell. Their own m values already
            ' include cone pieces, so this replaces the plain sum to avoid counting them twice.
            m0upII(i) = m0upII(Nskirt + 1) + mmm1 + CalmatMangle(DmaxBot(1), BotTheta, RouDui) - CalmatMangle(DmaxBot(NBot + 1), BotTheta, RouDui) + mbot
        Next i


        '裙座与仓壳连接
        '校核a-a截面处的轴向应力

        For i = 1 To Nskirt
            ' σ1 uses the governing moment with vertical seismic; σ2 uses 0.3 of the wind moment
            ' without seismic. Both are divided by Cos(AngleSkirt) for the flare.
            SigSkirt1(i) = (Mmax(i) / Zsb(i) + (m0upII(i) * gravity + SeisFvII(i)) / Asb(i)) / Cos(AngleSkirt)
            SigSkirt2(i) = ((0.3 * MWind(i) + Mome) / Zsb(i) + m0upII(i) * gravity / Asb(i)) / Cos(AngleSkirt)
        Next i
        For i = 1 To Nskirt
            A001(i) = 0.094 * Delte(i) / (DiS(i) / 2 + Delte(i))
            SigSkirtCr(i) = CalCrMat(A001(i), EskirtN(i), 20, PanelMatSkirt.Controls(i - 1).Text)
            ' The skirt allowable also reduces the chart value by cos² of the flare before taking
            ' the smaller of the two 1.2 limits.
            SigSkirtCr(i) = Math.Min(1.2 * SigSkirtCr(i) * Cos(AngleSkirt) ^ 2, 1.2 * SigSkirtAN(i))
        Next i
        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "裙座壳计算：")
        Dim CheckErrorJun1 As Boolean = False
        Dim CheckErrorJun2 As Boolean = False


        OutPut(RichResults, "= = = = = = =", "各截面组合应力σ1：")

        For j = 1 To Nskirt
            If SigSkirt1(j) > SigSkirtCr(j) Then CheckErrorJun1 = True
            OutPutCheck(RichResults, "σ1-" & j.ToString, Math.Round(SigSkirt1(j), 2), Math.Round(SigSkirtCr(j), 2))
        Next
        OutPut(RichResults, "= = = = = = =", "各截面组合应力σ2：")
        For j = 1 To Nskirt
            If SigSkirt2(j) > SigSkirtCr(j) Then CheckErrorJun2 = True

            OutPutCheck(RichResults, "σ2-" & j.ToString, Math.Round(SigSkirt2(j), 2), Math.Round(SigSkirtCr(j), 2))
        Next

        '开圆孔时h-h截面计算
        Dim CheckErrorRtube As Boolean = False
        If ChkBoxRtube.Checked = True Then
            For i = 1 To Nskirt
                ' khh is the skirt segment whose hit range contains the opening height. An opening
                ' above the skirt top, or at zero, aborts the whole run.
                If Hskirthh > hit(i - 1) And Hskirthh <= hit(i) Then khh = i
                If Hskirthh > hit(Nskirt) Or Hskirthh = 0 Then
                    MsgBox("开孔中心高度输入有误！")
                    Cursor = Cursors.Default
                    Exit Sub
                End If
            Next
            Mwindhh = 0
            For i = 1 To Ntotal
                ' Moments at the opening height sum the forces of segments whose centre lies above
                ' it, each times its arm above the opening.
                If hci(i) > Hskirthh Then Mwindhh = Mwindhh + WindForce(i) * (hci(i) - Hskirthh)
            Next
            Mseishh = 0
            For i = 1 To Ntotal
                If hci(i) > Hskirthh Then Mseishh = Mseishh + SeisForce(i) * (hci(i) - Hskirthh)
            Next
            Mmaxhh = Math.Max(Mwindhh + Mome, Mseishh + 0.25 * Mwindhh + Mome)
            ' Mass and vertical force are taken at the bottom section of the segment that holds
            ' the opening.
            m0hh = m0upII(khh)
            Fvhh = SeisFvII(khh)
            Try
                ' The diameter at the opening is interpolated between DiS(khh) and DiS(khh+1) by
                ' position within the segment. An exception here is ignored and leaves Dism
                ' unchanged.
                Dism = (DiS(khh) - (((Hskirthh - hit(khh - 1)) / ShellL(khh)) * (DiS(khh) - DiS(khh + 1))))
            Catch ex As Exception
            End Try

            Dim Am1hh As Double
            Dim Am2hh As Double
            Dim Zm1hh As Double
            Dim Zm2hh As Double
            ' Net section: each opening removes (bore + 2·wall)·δe of shell area and gives back
            ' 2·L·wall of tube. The modulus loses bore·D·δe/2 and regains 2·δe·L·√(R² − r²).
            Am1hh = 2 * Slm1 * Sdeltm1
            Am2hh = 2 * Slm2 * Sdeltm2
            Zm1hh = 2 * Delte(khh) * Slm1 * (((Dism / 2) ^ 2 - (Sbm1 / 2) ^ 2) ^ 0.5)
            Zm2hh = 2 * Delte(khh) * Slm2 * (((Dism / 2) ^ 2 - (Sbm2 / 2) ^ 2) ^ 0.5)
            Asm = Math.PI * Dism * Delte(khh) - ((Sbm1 + 2 * Sdeltm1) * Delte(khh) - Am1hh) - ((Sbm2 + 2 * Sdeltm2) * Delte(khh) - Am2hh)
            Zsm = (Math.PI / 4) * Dism ^ 2 * Delte(khh) - ((Sbm1 * Dism * Delte(khh)) / 2 - Zm1hh) - ((Sbm2 * Dism * Delte(khh)) / 2 - Zm2hh)
            SigShh(1) = (Mmaxhh / Zsm + (m0hh * gravity + Fvhh) / Asm) / Cos(AngleSkirt)
            SigShh(2) = ((0.3 * Mwindhh + Mome) / Zsm + m0hh * gravity / Asm) / Cos(AngleSkirt)

            OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "裙座开孔截面：")
            OutPutData(RichResults, "Am1", Math.Round(Am1hh, 2), "mm2")
            OutPutData(RichResults, "Am2", Math.Round(Am2hh, 2), "mm2")
            OutPutData(RichResults, "Zm1", Math.Round(Zm1hh, 2), "mm3")
            OutPutData(RichResults, "Zm2", Math.Round(Zm2hh, 2), "mm3")
            OutPutData(RichResults, "Asm", Math.Round(Asm, 2), "mm2")
            OutPutData(RichResults, "Zsm", Math.Round(Zsm, 2), "mm3")
            OutPutData(RichResults, "Mmaxhh", Math.Round(Mmaxhh, 2), "Nmm")
            OutPutData(RichResults, "Mwindhh", Math.Round(Mwindhh, 2), "Nmm")
            OutPutData(RichResults, "Mseishh", Math.Round(Mseishh, 2), "Nmm")
            OutPutData(RichResults, "m0hh", Math.Round(m0hh, 2), "Kg")

            OutPut(RichResults, "= = = = = = =", "h-h截面组合应力：")
            For i = 1 To 2
                ' Both opening stresses are compared with the bottom skirt segment's allowable.
                ' The flag stays false when no opening is entered.
                If SigShh(i) > SigSkirtCr(1) Then CheckErrorRtube = True

                OutPutCheck(RichResults, "σ" & i.ToString, Math.Round(SigShh(i), 2), Math.Round(SigSkirtCr(1), 2))
            Next
        End If

        '计算基础环
        Ab = Math.PI * (Dobase ^ 2 - DiBase ^ 2) / 4
        ' Annulus area and modulus π(Do⁴ − Di⁴)/(32·Do) of the base ring. Index 1 is the bottom
        ' section, carrying the full operating mass m0.
        Zb = Math.PI * (Dobase ^ 4 - DiBase ^ 4) / (32 * Dobase)

        i = 1

        Sigbmax1 = (Mmax(i) / Zb + (m0 * gravity + SeisFvII(i)) / Ab)
        Sigbmax2 = ((0.3 * MWind(i) + Mome) / Zb + m0 * gravity / Ab)

        Sigbmax = Math.Max(Sigbmax1, Sigbmax2)

        Dim CheckErrorBase As Boolean = False
        If ChBRib.Checked = False Then
            ' Without ribs the thickness is 1.73·b·√(σ/[σ]). With ribs the plate moments use
            ' coefficients from the ratio b/l, and the larger gives √(6Ms/[σ]).
            DeltBaseCal = 1.73 * bBase * ((Sigbmax / SigBaseA) ^ 0.5)
        Else
            Cx = CalCx(bBase / Lbase)
            Cy = CalCy(bBase / Lbase)
            Mx = Cx * Sigbmax * bBase ^ 2
            My = Cy * Sigbmax * Lbase ^ 2
            Ms = Math.Max(Mx, My)
            DeltBaseCal = (6 * Ms / SigBaseA) ^ 0.5
        End If

        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "基础环计算：")
        OutPutData(RichResults, "σb1", Math.Round(Sigbmax1, 2), "MPa")
        OutPutData(RichResults, "σb2", Math.Round(Sigbmax2, 2), "MPa")
        OutPutData(RichResults, "σbmax", Math.Round(Sigbmax, 2), "MPa")
        OutPutData(RichResults, "Mx", Math.Round(Mx, 2), "Nmm")
        OutPutData(RichResults, "My", Math.Round(My, 2), "Nmm")
        OutPutData(RichResults, "Ms", Math.Round(Ms, 2), "Nmm")
        OutPutString(RichResults, "混凝土基础最大压应力 = " & Math.Round(Sigbmax, 2).ToString & " MPa")
        If DeltBaseCal > DeltBase Then CheckErrorBase = True

        OutPutCheckDelt(RichResults, "基础环厚度", Math.Round(DeltBaseCal, 2), DeltBase)


        '地脚螺栓及筋板计算
        i = 1

        Dim CheckErrorBolt As Boolean = False
        Dim CheckErrorGai As Boolean = False
        Dim CheckErrorJin As Boolean = False

        ' σB1 sets the empty mass against wind plus eccentric moment. σB2 sets the operating mass,
        ' less vertical seismic, against the seismic combination. A result of zero or less means
        ' no net tension.
        SigBolt1 = (MWind(i) + Mome) / Zb - (m0 - m02) * gravity / Ab
        SigBolt2 = (MSeis(i) + 0.25 * MWind(i) + Mome) / Zb - (m0 * gravity - SeisFvII(i)) / Ab
        SigBolt = Math.Max(SigBolt1, SigBolt2)

        '投屏
        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "地脚螺栓计算：")
        OutPutData(RichResults, "σB1", Math.Round(SigBolt1, 2), "MPa")
        OutPutData(RichResults, "σB2", Math.Round(SigBolt2, 2), "MPa")
        OutPutData(RichResults, "最大拉应力σB", Math.Round(SigBolt, 2), "MPa")

        '筋板

        If SigBolt <= 0 Then
            OutPutString(RichResults, "料仓自身稳定，地脚螺栓设置视具体情况而定。")
        Else
            ' Root diameter comes from the force per bolt plus allowance. σB = 0.5 MPa, Ab = 2e6
            ' mm², 20 bolts and [σ] = 147 give √(4e6/9236) ≈ 20.8, plus 3 mm → 23.8.
            DBolt = (4 * SigBolt * Ab / (Math.PI * NBolt * SigBoltA)) ^ 0.5 + CBolt
            DBolt = Math.Round(DBolt, 1)
            OutPutData(RichResults, "d1", Math.Round(DBolt, 2), "mm")

            ' The chosen bolt passes when BoltDmax − BoltCM exceeds that diameter.
            If BoltDmax - BoltCM > DBolt Then
                OutPutString(RichResults, "地脚螺栓规格 " & CobBoltID.Text & " 校核合格")
            Else
                OutPutString(RichResults, "地脚螺栓规格 " & CobBoltID.Text & " 校核不合格！")
                CheckErrorBolt = True
            End If


            ' The bolt force is shared over NJin ribs of section δ·L2. Slenderness
            ' 0.5·Lk/(0.289·δ) is compared with √(π²E/(0.6·[σ])). Below it the inelastic formula
            ' with factor NiuJin applies; above it 0.277·[σ]/(λ/λc)² applies.
            Fbolt = SigBolt * Ab / NBolt
            SigJinCr = Fbolt / (NJin * DeltJin * L2Jin)
            Lamda = 0.5 * LkJin / (0.289 * DeltJin)
            LamdaC = (((Math.PI ^ 2) * EJin / (0.6 * SigJinA)) ^ 0.5)
            NiuJin = (1.5 + (2 / 3) * ((Lamda / LamdaC) ^ 2))
            If Lamda <= LamdaC Then
                RcJin = ((1 - 0.4 * ((Lamda / LamdaC) ^ 2)) * SigJinA) / NiuJin
            Else
                RcJin = (0.277 * SigJinA) / ((Lamda / LamdaC) ^ 2)
            End If

            '投屏
            OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "筋板计算结果：")
            OutPutData(RichResults, "F", Math.Round(Fbolt, 2), "N")
            OutPutData(RichResults, "筋板长细比 lamda", Math.Round(Lamda, 2).ToString, "")
            OutPutData(RichResults, "筋板临界长细比 lamdaC", Math.Round(LamdaC, 2).ToString, "")
            OutPutData(RichResults, "筋板许用压应力[σ]c", Math.Round(RcJin, 2).ToString, " MPa")
            If SigJinCr > RcJin Then CheckErrorJin = True
            OutPutCheck(RichResults, "筋板压应力σG ", Math.Round(SigJinCr, 2), Math.Round(RcJin, 2))

            ' Separate cover plates take the full bolt force times L3; a ring cover takes 0.75 of
            ' it. A pad adds its own section (L4 − d2)·δ² to the resisting term.
            If RaBFen.Checked = True And RaBHuan.Checked = False Then
                If ChBDian.Checked = False Then
                    SigGai = Fbolt * L3 / ((L2Jin - d3) * DeltGai ^ 2)
                Else
                    SigGai = Fbolt * L3 / ((L2Jin - d3) * DeltGai ^ 2 + (L4 - d2) * DeltDian ^ 2)
                End If
            ElseIf RaBFen.Checked = False And RaBHuan.Checked = True Then
                If ChBDian.Checked = False Then
                    SigGai = 0.75 * Fbolt * L3 / ((L2Jin - d3) * DeltGai ^ 2)
                Else
                    SigGai = 0.75 * Fbolt * L3 / ((L2Jin - d3) * DeltGai ^ 2 + (L4 - d2) * DeltDian ^ 2)
                End If
            End If
            OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "盖板计算结果：")
            If SigGai > SigGaiA Then CheckErrorGai = True

            OutPutCheck(RichResults, "盖板最大应力σZ ", Math.Round(SigGai, 2), Math.Round(SigGaiA, 2))
        End If


        '裙座体连接处焊缝计算
        MmaxJJskirt = Mmax(1 + Nskirt)
        ' The skirt-to-shell weld is checked at the first main section. The lap weld has area
        ' 0.7·π·Do·δe and modulus 0.55·Do²·δe on the top skirt segment. Allowable and ReL are the
        ' smaller of the two joined materials.
        m0JJ = m0upII(1 + Nskirt)
        FvJJ = SeisFvII(1 + Nskirt)
        MwJJ = MWind(1 + Nskirt)
        Aw = 0.7 * Math.PI * WDei(Nskirt) * Delte(Nskirt)
        Zw = 0.55 * WDei(Nskirt) ^ 2 * Delte(Nskirt)
        SigJJA = Math.Min(SigSkirtAN(Nskirt), SigMainAN(1))
        SigReL = Math.Min(ReLSkirtN(Nskirt), ReLMainN(1))
        'Take  Math.Min(SigSkirtAN(Nskirt), SigMainAN(1)) as the material allow stress

        AwLa = Math.PI * Di * Delte(Nskirt)
        ZwLa = Di ^ 2 * Delte(Nskirt)

        SigJJjian1 = (MmaxJJskirt / Zw + (m0JJ * gravity + FvJJ) / Aw)
        SigJJjian2 = ((0.3 * MwJJ + Mome) / Zw + m0JJ * gravity / Aw)
        ' m0JJ is replaced with the shell mass m01 only after both lap stresses have used the
        ' operating mass, so only the butt check uses the empty shell. Moving this line changes
        ' the lap results.
        m0JJ = m01
        ' Butt tension is 4M/(Di²·δe) minus weight less vertical seismic over π·Di·δe.
        SigJJla = (4 * MmaxJJskirt / ZwLa - (m0JJ * gravity - FvJJ) / AwLa)
        OutPut(RichResults, ">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> = =", "仓体与裙座连接焊缝：")

        Dim CheckErrorH As Boolean = False
        If RaBduijie.Checked = True Then
            ' Butt limit is 0.72 times the allowable. Lap limits are 0.96 times the allowable and
            ' 0.96·0.9·ReL.
            If SigJJla > 0.72 * SigJJA Then CheckErrorH = True
            OutPutCheck(RichResults, "对接连接接头拉应力 ", Math.Round(SigJJla, 2), Math.Round(0.72 * SigJJA, 2))

        ElseIf RaBdajie.Checked = True Then
            If SigJJjian1 > 0.96 * SigJJA Or SigJJjian2 > 0.96 * 0.9 * SigReL Then CheckErrorH = True
            OutPutCheck(RichResults, "搭接连接接头剪应力1 ", Math.Round(SigJJjian1, 2), Math.Round(0.96 * SigJJA, 2))
            OutPutCheck(RichResults, "搭接连接接头剪应力2 ", Math.Round(SigJJjian2, 2), Math.Round(0.96 * SigJJA, 2))
        End If


        ' Each flag is turned into text by CheckErrorName, in a fixed order, so the summary lists
        ' failed checks in report order.
        CheckError(1) = CheckErrorName("组合轴向拉应力", Check1)
        CheckError(2) = CheckErrorName("轴向压缩应力", Check2)
        CheckError(3) = CheckErrorName("锥体组合应力", CheckErrorBot)
        CheckError(4) = CheckErrorName("仓顶", ErrorTop)
        CheckError(5) = CheckErrorName("包边角钢", Lsteel)
        CheckError(6) = CheckErrorName("0-0截面组合应力", CheckErrorJun1 Or CheckErrorJun2)
        CheckError(7) = CheckErrorName("h-h截面组合应力", CheckErrorRtube)
        CheckError(8) = CheckErrorName("基础环厚度", CheckErrorBase)
        CheckError(9) = CheckErrorName("地脚螺栓", CheckErrorBolt)
        CheckError(10) = CheckErrorName("筋板", CheckErrorJin)
        CheckError(11) = CheckErrorName("盖板", CheckErrorGai)
        CheckError(12) = CheckErrorName("裙座与筒体连接焊缝应力", CheckErrorH)
        CheckError(13) = CheckErrorName("锥体与仓体连接处", ErrorBotLink)
        CheckError(14) = CheckErrorName("外压稳定性", AddRein)

        CheckError(0) = ""

        For i = 1 To 14
            CheckError(0) = CheckError(0) & CheckError(i) & " "
        Next
        CheckError(0) = CheckError(0) & " 计算结果不合格！"

        ' The literal compared next is the joined string when no check added text: fourteen
        ' separators plus the suffix's leading space, then the failure text. In that case the
        ' summary becomes the pass message.
        If ErrorBotLink Or AddRein = True Then CheckError(0) = CheckError(0) & "请查看计算报告。"
        If CheckError(0) = "               计算结果不合格！" Then CheckError(0) = "校核合格"

        '投屏

        Dim objWriter As StreamWriter = File.CreateText(Application.StartupPath & "\data.ini")
        Dim STHeader As String
        STHeader = "数据说明"

        Dim Vtop As Double

        Dim Vtotal(100) As Double

        ' data.ini holds header lines starting with dashes, each followed by its values. A write
        ' exception is shown and the file is still closed afterwards.
        Try
            objWriter.WriteLine(DataTransfer(CobMat.Text, "介质"))
            objWriter.WriteLine(TxtTransfer(TxtTemp, "设计温度（摄氏度）"))
            objWriter.WriteLine("------------设计压力")
            objWriter.WriteLine("+" & P0.ToString & "/-" & Pout.ToString)
            objWriter.WriteLine(TxtTransfer(TxtCmain, "仓体腐蚀余量"))
            objWriter.WriteLine(TxtTransfer(TxtWeldFi, "焊接接头系数"))

            ' Total volume is the hopper cone from BotTheta, the main shell cylinders and the roof
            ' space, converted from mm³ to m³. It is rounded to the nearest 10: 1234.5 → 123.45 →
            ' 123 → 1230. Vstore rounds the filled volume the same way.
            Vtotal(0) = Math.PI * Di ^ 2 / 4 * (Di / 2 / Tan(BotTheta / 2)) / 3 * 10 ^ -9
            Vtop = 0
            For i = Nskirt + 1 To Nskirt + Nmain
                Vtotal(i) = Math.PI * Di ^ 2 / 4 * ShellL(i) * 10 ^ -9
                Vtop = Vtop + Vtotal(i)
            Next

            If RaBCone.Checked = True Then
                Vtotal(30) = Math.PI * Di ^ 2 / 4 * (Di / 2 / Tan(TopTheta / 2)) / 3 * 10 ^ -9
            ElseIf RaBArc.Checked = True Then
                Vtotal(30) = Math.PI * harc ^ 2 * (Rn - harc / 3) * 10 ^ -9
            Else
                Vtotal(30) = 0
            End If
            Vtop = (Vtop + Vtotal(0) + Vtotal(30)) / 10
            Vtop = Math.Round(Vtop, 0) * 10
            Vstore = (Math.PI * (Di ^ 2) / 4 * Hmat * 10 ^ -9 + Vtotal(0)) / 10
            Vstore = Math.Round(Vstore, 0) * 10

            objWriter.WriteLine("------------全容积")
            objWriter.WriteLine(Vtop.ToString)
            objWriter.WriteLine(TxtTransfer(TxtWindP, "基本风压"))
            objWriter.WriteLine(TxtTransfer(TxtPsnow, "基本雪压"))

            If RabNew.Checked = True Then
                objWriter.WriteLine(DataTransfer(SeisDegree, "设计烈度"))
                objWriter.WriteLine(DataTransfer(TxtZitaNB.Text, "一阶振型阻尼比"))
                objWriter.WriteLine(DataTransfer(CobINB.Text, "物料有关使用系数"))
            Else
                objWriter.WriteLine(DataTransfer(CobSeisDu.Text, "基本地震加速度"))
                objWriter.WriteLine(DataTransfer(CobJinYuan.Text, "设计地震分组"))
                objWriter.WriteLine(DataTransfer(CobChangDi.Text, "场地土类别"))
            End If

            If RaBMatSelFe.Checked = True Then
                objWriter.WriteLine("------------材料类型")
                objWriter.WriteLine("钢材")
            Else
                objWriter.WriteLine("------------材料类型")
                objWriter.WriteLine("铝材")
            End If


            objWriter.WriteLine(TxtTransfer(TxtDi, "筒体内径"))
            objWriter.WriteLine(TxtTransfer(TxtNmain, "仓体分段数"))
            objWriter.WriteLine("------------仓体材料")
            For i = 1 To Nmain
                objWriter.WriteLine(PanelMat.Controls(i - 1).Text)
            Next

            objWriter.WriteLine("------------仓体分段高度")

            For i = 1 To Nmain
                objWriter.WriteLine(MainL(i).ToString)
            Next

            objWriter.WriteLine("------------仓体分段厚度")

            For i = 1 To Nmain
                objWriter.WriteLine(DeltnMain(i).ToString)
            Next

            objWriter.WriteLine(TxtTransfer(TxtNSkirt, "裙座分段数"))
            objWriter.WriteLine("------------裙座材料")
            For i = 1 To Nskirt
                objWriter.WriteLine(PanelMatSkirt.Controls(i - 1).Text)
            Next

            objWriter.WriteLine("------------裙座分段高度")

            For i = 1 To Nskirt
                objWriter.WriteLine(SkirtL(i).ToString)
            Next

            objWriter.WriteLine("------------裙座分段厚度")

            For i = 1 To Nskirt
                objWriter.WriteLine(DeltnSkirt(i).ToString)
            Next

            objWriter.WriteLine(DataTransfer(BotTheta.ToString, "锥体锥角"))
            objWriter.WriteLine(TxtTransfer(TxtNbot, "锥体分段数"))

            objWriter.WriteLine("------------锥体材料")
            For i = 1 To NBot
                objWriter.WriteLine(PanelMatBot.Controls(i - 1).Text)
            Next


            objWriter.WriteLine("------------锥体分段高度")

            For i = 1 To NBot
                objWriter.WriteLine(HBot(i).ToString)
            Next

            objWriter.WriteLine("------------锥体分段厚度")
            For i = 1 To NBot
                objWriter.WriteLine(DeltnBot(i).ToString)
            Next
            '
            objWriter.WriteLine("------------仓顶型式")

            If RaBCone.Checked = True Then
                objWriter.WriteLine("锥顶" & CobConeName.Text)
            ElseIf RaBArc.Checked = True Then
                objWriter.WriteLine("拱顶")
            ElseIf RaBPlate.Checked = True Then
                objWriter.WriteLine("平顶" & CobPLname.Text)
            End If

            objWriter.WriteLine(DataTransfer(CobMattop.Text, "仓顶材料"))
            objWriter.WriteLine(TxtTransfer(Txtdeltntop, "仓顶壁厚"))
            objWriter.WriteLine(DataTransfer(CobSteelID.Text, "仓顶加强筋类型"))

            If RaBCone.Checked = True Then
                objWriter.WriteLine(TxtTransfer(TxtNbeam, "仓顶加强筋数量"))
                objWriter.WriteLine(TxtTransfer(TxtTopTheta, "仓顶锥顶角"))
                objWriter.WriteLine(DataTransfer(CobLsteel.Text, "包边角钢"))
            ElseIf RaBArc.Checked = True Then
                objWriter.WriteLine(TxtTransfer(TxtNbeam, "仓顶加强筋数量"))
                objWriter.WriteLine(TxtTransfer(TxtRn, "拱顶半径"))
                objWriter.WriteLine(DataTransfer(CobLsteel.Text, "包边角钢"))

            ElseIf RaBPlate.Checked = True Then
                ' Three filler rows keep the flat-roof layout the same length as the cone and arch
                ' layouts, so later rows stay at fixed positions.
                objWriter.WriteLine(DataTransfer("保证不同仓顶型式行数相同", "平顶"))
                objWriter.WriteLine(DataTransfer("保证不同仓顶型式行数相同", "平顶"))
                objWriter.WriteLine(DataTransfer("保证不同仓顶型式行数相同", "平顶"))
            End If

            objWriter.WriteLine(DataTransfer(CobMatBase.Text, "基础环材料"))
            objWriter.WriteLine(TxtTransfer(TxtDeltBase, "基础环厚度"))
            objWriter.WriteLine(TxtTransfer(TxtDiBase, "基础环内径"))
            objWriter.WriteLine(TxtTransfer(TxtDoBase, "基础环外径"))
            objWriter.WriteLine(TxtTransfer(TxtbBase, "环边筒距"))

            ' Without ribs a 0 is written for the rib spacing, so the row count does not change.
            If ChBRib.Checked = True Then
                objWriter.WriteLine(DataTransfer("有筋板", "有无筋板"))
                objWriter.WriteLine(TxtTransfer(TxtLBase, "邻筋外距"))
            Else
                objWriter.WriteLine(DataTransfer("无筋板", "有无筋板"))
                objWriter.WriteLine(DataTransfer("0", "邻筋外距"))
            End If

            objWriter.WriteLine(DataTransfer(CobMatBolt.Text, "地脚螺栓材料"))
            objWriter.WriteLine(DataTransfer(CobBoltID.Text, "地脚螺栓规格"))
            objWriter.WriteLine(TxtTransfer(TxtNBolt, "螺栓个数"))

            If ChBRib.Checked = True Then
                objWriter.WriteLine(DataTransfer(CobMatJin.Text, "筋板材料"))
                objWriter.WriteLine(TxtTransfer(TxtNJin, "筋板个数"))
                objWriter.WriteLine(TxtTransfer(TxtLkJin, "筋板长度"))
                objWriter.WriteLine(TxtTransfer(TxtL2Jin, "筋板宽度"))
                objWriter.WriteLine(TxtTransfer(TxtDeltJin, "筋板厚度"))
                If RaBFen.Checked Then
                    objWriter.WriteLine(DataTransfer("分块盖板", "盖板型式"))
                Else
                    objWriter.WriteLine(DataTransfer("环形盖板", "盖板型式"))
                End If

                objWriter.WriteLine(DataTransfer(CobMatGai.Text, "盖板材料"))
                objWriter.WriteLine(TxtTransfer(Txtd3, "盖板孔径"))
                objWriter.WriteLine(TxtTransfer(TxtL3, "筋板间距"))
                If ChBDian.Checked = True Then
                    objWriter.WriteLine(DataTransfer("有垫板", "有无垫板"))
                    objWriter.WriteLine(TxtTransfer(TxtDeltDian, "垫板厚度"))
                    objWriter.WriteLine(TxtTransfer(Txtd2, "垫板孔径"))
                    objWriter.WriteLine(TxtTransfer(TxtL4, "垫板宽度"))
                Else
                    objWriter.WriteLine(DataTransfer("无垫板", "有无垫板"))
                    objWriter.WriteLine(DataTransfer("0", "垫板厚度"))
                    objWriter.WriteLine(DataTransfer("0", "垫板孔径"))
                    objWriter.WriteLine(DataTransfer("0", "垫板宽度"))
                End If
            Else
                objWriter.WriteLine(DataTransfer("筋板盖板数据为空", "因为无筋板"))
            End If

            objWriter.WriteLine(DataTransfer(CobBotTube.Text, "锥体中心接管型号"))
            objWriter.WriteLine(DataTransfer(CobTopTube.Text, "仓顶中心接管型号"))
        Catch Er As Exception
            MsgBox(Er.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        objWriter.Close()

        ' Bolt.ini pairs values with numeric keys, one per line. These writes sit outside any Try,
        ' so an exception here is not caught in this method.
        Dim DB1Writer As StreamWriter = File.CreateText(Application.StartupPath & "\Bolt.ini")
        DB1Writer.WriteLine(DataTransfer(DiBase.ToString, "284973"))
        DB1Writer.WriteLine(DataTransfer((Di).ToString, "284927"))
        ' Writes the base outer diameter minus twice BoltC, then the plain outer diameter.
        DB1Writer.WriteLine(DataTransfer((Dobase - 2 * BoltC).ToString, "284972"))
        DB1Writer.WriteLine(DataTransfer((Dobase).ToString, "284974"))
        DB1Writer.WriteLine(DataTransfer(DeltnSkirt(1).ToString, "285052"))
        DB1Writer.WriteLine(DataTransfer((Boltd4).ToString, "284941"))
        DB1Writer.WriteLine(DataTransfer((Boltd4 / 2).ToString, "284935"))
        DB1Writer.WriteLine(DataTransfer((DeltBase).ToString, "284920"))
        DB1Writer.WriteLine(DataTransfer((L4).ToString, "285012"))
        DB1Writer.WriteLine(DataTransfer((d2).ToString, "285013"))
        DB1Writer.WriteLine(DataTransfer((DeltDian).ToString, "285009"))
        DB1Writer.WriteLine(DataTransfer((DeltGai).ToString, "285002"))
        DB1Writer.WriteLine(DataTransfer((d3).ToString, "285016"))
        DB1Writer.WriteLine(DataTransfer((BoltL1).ToString, "285158"))
        DB1Writer.WriteLine(DataTransfer((BoltL5).ToString, "285157"))
        DB1Writer.WriteLine(DataTransfer((DeltJin).ToString, "285159"))
        DB1Writer.WriteLine(DataTransfer((L3).ToString, "285074"))
        DB1Writer.WriteLine(DataTransfer((LkJin).ToString, "285077"))
        ' Weld sizes are 0.7 times the rib and the skirt thickness, rounded to whole mm.
        DB1Writer.WriteLine(DataTransfer(Math.Round(0.7 * DeltJin, 0).ToString, "285069"))
        DB1Writer.WriteLine(DataTransfer(Math.Round(0.7 * DeltnSkirt(1), 0).ToString, "285028"))
        DB1Writer.WriteLine(DataTransfer(Math.Round(0.7 * DeltnSkirt(1), 0).ToString, "285058"))
        DB1Writer.WriteLine(DataTransfer(NBolt.ToString & "-M" & BoltDmax.ToString & "地脚螺栓", "284936"))


        Try
        Catch Er As Exception
            MsgBox(Er.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        DB1Writer.Close()


        '计算过程数值
        objWriter = New StreamWriter(Application.StartupPath & "\DataValue.ini", False, System.Text.Encoding.GetEncoding("GB2312"))

        ' DataValue.ini is written in GB2312 with a key per value. DataIntroduction.ini below
        ' repeats the same key list, so a field added to one should be added to the other.
        Try

            objWriter.WriteLine(DataTransferValue(CobMat.Text, "CobMat", "介质"))
            objWriter.WriteLine(TxtTransferValue(TxtTemp, "Temp", "设计温度（摄氏度）"))
            objWriter.WriteLine(DataTransferValue("+" & P0.ToString & "/-" & Pout.ToString, "Pdesi", "设计压力"))
            objWriter.WriteLine(TxtTransferValue(TxtCmain, "Cmain", "仓体腐蚀余量"))
            objWriter.WriteLine(TxtTransferValue(TxtWeldFi, "WeldFi", "焊接接头系数"))

            objWriter.WriteLine(DataTransferValue(Vtop.ToString, "Vtotal", "全容积"))

            objWriter.WriteLine(TxtTransferValue(TxtWindP, "WindP", "基本风压"))
            objWriter.WriteLine(TxtTransferValue(TxtPsnow, "Psnow", "基本雪压"))

            ' SeisDegree is written whichever standard is chosen. With the old standard it holds
            ' whatever was set before.
            objWriter.WriteLine(DataTransferValue(SeisDegree, "SeisDegree", "设计烈度"))
            objWriter.WriteLine(DataTransferValue(TxtZitaNB.Text, "ZitaNB", "一阶振型阻尼比"))
            objWriter.WriteLine(DataTransferValue(CobINB.Text, "INB", "物料有关使用系数"))

            If RaBMatSelFe.Checked = True Then
                objWriter.WriteLine(DataTransferValue("钢材", "MatCat", "材料类型"))
            Else
                objWriter.WriteLine(DataTransferValue("铝材", "MatCat", "材料类型"))
            End If

            objWriter.WriteLine(TxtTransferValue(TxtDi, "Di", "筒体内径"))
            objWriter.WriteLine(TxtTransferValue(TxtNmain, "Nmain", "仓体分段数"))

            For i = 1 To Nmain
                objWriter.WriteLine(DataTransferValue(PanelMat.Controls(i - 1).Text, "MatMain" & i.ToString, "仓体第" & i.ToString & "段材料"))
            Next
            '
            For i = 1 To Nmain
                objWriter.WriteLine(DataTransferValue(MainL(i).ToString, "MainL" & i.ToString, "仓体第" & i.ToString & "段高度"))
            Next
            '
            For i = 1 To Nmain
                objWriter.WriteLine(DataTransferValue(DeltnMain(i).ToString, "DeltnMain" & i.ToString, "仓体第" & i.ToString & "段厚度"))
            Next
            '

            objWriter.WriteLine(TxtTransferValue(TxtNSkirt, "NSkirt", "裙座分段数"))
            '
            For i = 1 To Nskirt
                objWriter.WriteLine(DataTransferValue(PanelMatSkirt.Controls(i - 1).Text, "MatSkirt" & i.ToString, "裙座第" & i.ToString & "段材料"))
            Next
            '
            For i = 1 To Nskirt
                objWriter.WriteLine(DataTransferValue(SkirtL(i).ToString, "SkirtL" & i.ToString, "裙座第" & i.ToString & "段高度"))
            Next
            '
            For i = 1 To Nskirt
                objWriter.WriteLine(DataTransferValue(DeltnSkirt(i).ToString, "DeltnSkirt" & i.ToString, "裙座第" & i.ToString & "段厚度"))
            Next


            objWriter.WriteLine(TxtTransferValue(TxtBotTheta, "BotTheta", "锥体半锥角"))
            objWriter.WriteLine(TxtTransferValue(TxtNbot, "Nbot", "锥体分段数"))


            For i = 1 To NBot
                objWriter.WriteLine(DataTransferValue(PanelMatBot.Controls(i - 1).Text, "MatBot" & i.ToString, "锥体第" & i.ToString & "段材料"))
            Next

            For i = 1 To NBot
                objWriter.WriteLine(DataTransferValue(HBot(i).ToString, "HBot" & i.ToString, "锥体第" & i.ToString & "段高度"))
            Next
            '
            For i = 1 To NBot
                objWriter.WriteLine(DataTransferValue(DeltnBot(i).ToString, "DeltnBot" & i.ToString, "锥体第" & i.ToString & "段厚度"))
            Next
            '
            objWriter.WriteLine(DataTransferValue(CobBotTube.Text, "NameTubeBot", "锥体中心接管说明：无接管、手动输入或接管规格（DNxxx-A或B）"))
            objWriter.WriteLine(DataTransferValue(DoBot.ToString, "DoBot", "锥体中心接管外径"))
            objWriter.WriteLine(DataTransferValue(CobTopTube.Text, "NameTubeTop", "仓顶中心接管说明：无接管、手动输入或接管规格（DNxxx-A或B）"))
            objWriter.WriteLine(DataTransferValue(DoTop.ToString, "DoTop", "仓顶中心接管外径"))
            '
            If RaBCone.Checked = True Then
                objWriter.WriteLine(DataTransferValue(CobConeName.Text & "锥顶", "CobArcName", "仓顶型式"))
            ElseIf RaBArc.Checked = True Then
                objWriter.WriteLine(DataTransferValue("拱顶", "CobArcName", "仓顶型式"))
            ElseIf RaBPlate.Checked = True Then
                objWriter.WriteLine(DataTransferValue("平顶" & CobPLname.Text, "CobArcName", "仓顶型式"))
            End If
            ' TopTheta and Rn are written for every roof type, including types that did not read
            ' them.
            objWriter.WriteLine(DataTransferValue(TopTheta.ToString, "TopTheta", "仓顶锥顶母线升角"))
            objWriter.WriteLine(DataTransferValue(Rn.ToString, "Rn", "拱顶半径"))
            objWriter.WriteLine(DataTransferValue(CobMattop.Text, "CobMattop", "仓顶材料"))
            objWriter.WriteLine(TxtTransferValue(Txtdeltntop, "deltntop", "仓顶壁厚"))
            objWriter.WriteLine(TxtTransferValue(TxtNbeam, "Nbeam", "仓顶加强筋数量"))
            objWriter.WriteLine(DataTransferValue(CobSteelStyle.Text, "CobSteelStyle", "仓顶加强筋选择"))
            objWriter.WriteLine(DataTransferValue(CobSteelID.Text, "CobSteelID", "仓顶加强筋型钢规格"))

            If ChBjiaogang.Checked = True Then
                objWriter.WriteLine(DataTransferValue("采用扁钢焊接", "JGstyle", "包边角钢型式"))
                objWriter.WriteLine(DataTransferValue("∠" & TxtJiaoL1.Text & "×" & TxtJiaoL2.Text & "×" & TxtJiaot1.Text & "/" & TxtJiaot2.Text, "CobLsteel", "包边角钢尺寸"))
            Else
                objWriter.WriteLine(DataTransferValue("采用角钢型材", "JGstyle", "包边角钢型式"))
                objWriter.WriteLine(DataTransferValue(CobLsteel.Text, "CobLsteel", "包边角钢尺寸"))
            End If
            '
            objWriter.WriteLine(DataTransferValue(CobMatBase.Text, "CobMatBase", "基础环材料"))
            objWriter.WriteLine(TxtTransferValue(TxtDeltBase, "DeltBase", "基础环厚度"))
            objWriter.WriteLine(TxtTransferValue(TxtDiBase, "DiBase", "基础环内径"))
            objWriter.WriteLine(TxtTransferValue(TxtDoBase, "DoBase", "基础环外径"))

            If ChBRib.Checked = True Then
                objWriter.WriteLine(DataTransferValue("有筋板", "JBcheck", "有无筋板"))
                objWriter.WriteLine(TxtTransferValue(TxtLBase, "LBase", "邻筋外距"))
            Else
                objWriter.WriteLine(DataTransferValue("无筋板", "JBcheck", "有无筋板"))
                objWriter.WriteLine(DataTransferValue("0", "LBase", "邻筋外距"))
            End If

            objWriter.WriteLine(DataTransferValue(CobMatBolt.Text, "CobMatBolt", "地脚螺栓材料"))
            objWriter.WriteLine(DataTransferValue(CobBoltID.Text, "CobBoltID", "地脚螺栓规格"))
            objWriter.WriteLine(TxtTransferValue(TxtNBolt, "NBolt", "螺栓个数"))

            If ChBRib.Checked = True Then
                objWriter.WriteLine(DataTransferValue(CobMatJin.Text, "CobMatJin", "筋板材料"))
                objWriter.WriteLine(TxtTransferValue(TxtNJin, "NJin", "筋板个数"))
                objWriter.WriteLine(TxtTransferValue(TxtLkJin, "LkJin", "筋板长度"))
                objWriter.WriteLine(TxtTransferValue(TxtL2Jin, "L2Jin", "筋板宽度"))
                objWriter.WriteLine(TxtTransferValue(TxtDeltJin, "DeltJin", "筋板厚度"))
                If RaBFen.Checked = True Then
                    objWriter.WriteLine(DataTransferValue("分块盖板", "GBstyle", "盖板型式"))
                Else
                    objWriter.WriteLine(DataTransferValue("环形盖板", "GBstyle", "盖板型式"))
                End If
                objWriter.WriteLine(DataTransferValue(CobMatGai.Text, "CobMatGai", "盖板材料"))
                objWriter.WriteLine(TxtTransferValue(TxtDeltGai, "DeltGai", "盖板厚度"))
                objWriter.WriteLine(TxtTransferValue(Txtd3, "d3", "盖板孔径"))
                objWriter.WriteLine(TxtTransferValue(TxtL3, "L3", "筋板间距"))
                If ChBDian.Checked = True Then
                    objWriter.WriteLine(DataTransferValue("有垫板", "DBcheck", "有无垫板"))
                    objWriter.WriteLine(TxtTransferValue(TxtDeltDian, "DeltDian", "垫板厚度"))
                    objWriter.WriteLine(TxtTransferValue(Txtd2, "d2", "垫板孔径"))
                    objWriter.WriteLine(TxtTransferValue(TxtL4, "L4", "垫板宽度"))
                Else
                    objWriter.WriteLine(DataTransferValue("无垫板", "DBcheck", "有无垫板"))
                    objWriter.WriteLine(DataTransferValue("0", "DeltDian", "垫板厚度"))
                    objWriter.WriteLine(DataTransferValue("0", "d2", "垫板孔径"))
                    objWriter.WriteLine(DataTransferValue("0", "L4", "垫板宽度"))
                End If
            Else
                ' Without ribs every rib, cover and pad key is still written, with 0 or the no-pad
                ' text, so the key set stays fixed.
                objWriter.WriteLine(DataTransferValue("0", "CobMatJin", "筋板材料"))
                objWriter.WriteLine(DataTransferValue("0", "NJin", "筋板个数"))
                objWriter.WriteLine(DataTransferValue("0", "LkJin", "筋板长度"))
                objWriter.WriteLine(DataTransferValue("0", "L2Jin", "筋板宽度"))
                objWriter.WriteLine(DataTransferValue("0", "DeltJin", "筋板厚度"))
                objWriter.WriteLine(DataTransferValue("0", "GBstyle", "盖板型式"))
                objWriter.WriteLine(DataTransferValue("0", "CobMatGai", "盖板材料"))
                objWriter.WriteLine(DataTransferValue("0", "d3", "盖板孔径"))
                objWriter.WriteLine(DataTransferValue("0", "L3", "筋板间距"))
                objWriter.WriteLine(DataTransferValue("无垫板", "DBcheck", "有无垫板"))
                objWriter.WriteLine(DataTransferValue("0", "DeltDian", "垫板厚度"))
                objWriter.WriteLine(DataTransferValue("0", "d2", "垫板孔径"))
                objWriter.WriteLine(DataTransferValue("0", "L4", "垫板宽度"))
            End If

            If AddRein = True Then
                objWriter.WriteLine(DataTransferValue("需要加强圈", "AddReinCheck", "是否需要加强圈"))
                objWriter.WriteLine(DataTransferValue(Krein.ToString, "Krein", "所需加强圈数量"))
                For i = 1 To Krein
                    ' Ring positions are written with no decimals, one key per ring.
                    objWriter.WriteLine(DataTransferValue(HtoTop(i).ToString("f0"), "HtoTop" & i.ToString, "加强圈位置（为从筒体与仓顶连接处向下距离）"))
                Next
            Else
                objWriter.WriteLine(DataTransferValue("不需加强圈", "AddReinCheck", "是否需要加强圈"))
            End If

        Catch Er As Exception
            MsgBox(Er.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")

        objWriter.Close()

        ' A new writer with the same encoding repeats the key list in the same order using the
        ' Intro helpers.
        objWriter = New StreamWriter(Application.StartupPath & "\DataIntroduction.ini", False, System.Text.Encoding.GetEncoding("GB2312"))

        Try

            objWriter.WriteLine(DataTransferIntro(CobMat.Text, "CobMat", "介质"))
            objWriter.WriteLine(TxtTransferIntro(TxtTemp, "Temp", "设计温度（摄氏度）"))
            objWriter.WriteLine(DataTransferIntro("+" & P0.ToString & "/-" & Pout.ToString, "Pdesi", "设计压力"))
            objWriter.WriteLine(TxtTransferIntro(TxtCmain, "Cmain", "仓体腐蚀余量"))
            objWriter.WriteLine(TxtTransferIntro(TxtWeldFi, "WeldFi", "焊接接头系数"))

            objWriter.WriteLine(DataTransferIntro(Vtop.ToString, "Vtotal", "全容积"))

            objWriter.WriteLine(TxtTransferIntro(TxtWindP, "WindP", "基本风压"))
            objWriter.WriteLine(TxtTransferIntro(TxtPsnow, "Psnow", "基本雪压"))

            objWriter.WriteLine(DataTransferIntro(SeisDegree, "SeisDegree", "设计烈度"))
            objWriter.WriteLine(DataTransferIntro(TxtZitaNB.Text, "ZitaNB", "一阶振型阻尼比"))
            objWriter.WriteLine(DataTransferIntro(CobINB.Text, "INB", "物料有关使用系数"))

            If RaBMatSelFe.Checked = True Then
                objWriter.WriteLine(DataTransferIntro("钢材", "MatCat", "材料类型"))
            Else
                objWriter.WriteLine(DataTransferIntro("铝材", "MatCat", "材料类型"))
            End If

            objWriter.WriteLine(TxtTransferIntro(TxtDi, "Di", "筒体内径"))
            objWriter.WriteLine(TxtTransferIntro(TxtNmain, "Nmain", "仓体分段数"))

            For i = 1 To Nmain
                objWriter.WriteLine(DataTransferIntro(PanelMat.Controls(i - 1).Text, "MatMain" & i.ToString, "仓体第" & i.ToString & "段材料"))
            Next
            '
            For i = 1 To Nmain
                objWriter.WriteLine(DataTransferIntro(MainL(i).ToString, "MainL" & i.ToString, "仓体第" & i.ToString & "段高度"))
            Next
            '
            For i = 1 To Nmain
                objWriter.WriteLine(DataTransferIntro(DeltnMain(i).ToString, "DeltnMain" & i.ToString, "仓体第" & i.ToString & "段厚度"))
            Next
            '

            objWriter.WriteLine(TxtTransferIntro(TxtNSkirt, "NSkirt", "裙座分段数"))
            '
            For i = 1 To Nskirt
                objWriter.WriteLine(DataTransferIntro(PanelMatSkirt.Controls(i - 1).Text, "MatSkirt" & i.ToString, "裙座第" & i.ToString & "段材料"))
            Next
            '
            For i = 1 To Nskirt
                objWriter.WriteLine(DataTransferIntro(SkirtL(i).ToString, "SkirtL" & i.ToString, "裙座第" & i.ToString & "段高度"))
            Next
            '
            For i = 1 To Nskirt
                objWriter.WriteLine(DataTransferIntro(DeltnSkirt(i).ToString, "DeltnSkirt" & i.ToString, "裙座第" & i.ToString & "段厚度"))
            Next
            '
            objWriter.WriteLine(TxtTransferIntro(TxtBotTheta, "BotTheta", "锥体半锥角"))
            objWriter.WriteLine(TxtTransferIntro(TxtNbot, "Nbot", "锥体分段数"))

            '
            For i = 1 To NBot
                objWriter.WriteLine(DataTransferIntro(PanelMatBot.Controls(i - 1).Text, "MatBot" & i.ToString, "锥体第" & i.ToString & "段材料"))
            Next
            '
            For i = 1 To NBot
                objWriter.WriteLine(DataTransferIntro(HBot(i).ToString, "HBot" & i.ToString, "锥体第" & i.ToString & "段高度"))
            Next
            '
            For i = 1 To NBot
                objWriter.WriteLine(DataTransferIntro(DeltnBot(i).ToString, "DeltnBot" & i.ToString, "锥体第" & i.ToString & "段厚度"))
            Next
            '
            objWriter.WriteLine(DataTransferIntro(CobBotTube.Text, "NameTubeBot", "锥体中心接管说明：无接管、手动输入或接管规格（DNxxx-A或B）"))
            objWriter.WriteLine(DataTransferIntro(DoBot.ToString, "DoBot", "锥体中心接管外径"))
            objWriter.WriteLine(DataTransferIntro(CobTopTube.Text, "NameTubeTop", "仓顶中心接管说明：无接管、手动输入或接管规格（DNxxx-A或B）"))
            objWriter.WriteLine(DataTransferIntro(DoTop.ToString, "DoTop", "仓顶中心接管外径"))
            '
            If RaBCone.Checked = True Then
                objWriter.WriteLine(DataTransferIntro(CobConeName.Text & "锥顶", "CobArcName", "仓顶型式"))
            ElseIf RaBArc.Checked = True Then
                objWriter.WriteLine(DataTransferIntro("拱顶", "CobArcName", "仓顶型式"))
            ElseIf RaBPlate.Checked = True Then
                objWriter.WriteLine(DataTransferIntro("平顶" & CobPLname.Text, "CobArcName", "仓顶型式"))
            End If
            objWriter.WriteLine(DataTransferIntro(TopTheta.ToString, "TopTheta", "仓顶锥顶母线升角"))
            objWriter.WriteLine(DataTransferIntro(Rn.ToString, "Rn", "拱顶半径"))
            objWriter.WriteLine(DataTransferIntro(CobMattop.Text, "CobMattop", "仓顶材料"))
            objWriter.WriteLine(TxtTransferIntro(Txtdeltntop, "deltntop", "仓顶壁厚"))
            objWriter.WriteLine(TxtTransferIntro(TxtNbeam, "Nbeam", "仓顶加强筋数量"))
            objWriter.WriteLine(DataTransferIntro(CobSteelStyle.Text, "CobSteelStyle", "仓顶加强筋选择"))
            objWriter.WriteLine(DataTransferIntro(CobSteelID.Text, "CobSteelID", "仓顶加强筋型钢规格"))

            If ChBjiaogang.Checked = True Then
                objWriter.WriteLine(DataTransferIntro("采用扁钢焊接", "JGstyle", "包边角钢型式"))
                objWriter.WriteLine(DataTransferIntro("∠" & TxtJiaoL1.Text & "×" & TxtJiaoL2.Text & "×" & TxtJiaot1.Text & "/" & TxtJiaot2.Text, "CobLsteel", "包边角钢尺寸"))
            Else
                objWriter.WriteLine(DataTransferIntro("采用角钢型材", "JGstyle", "包边角钢型式"))
                objWriter.WriteLine(DataTransferIntro(CobLsteel.Text, "CobLsteel", "包边角钢尺寸"))
            End If
            '
            objWriter.WriteLine(DataTransferIntro(CobMatBase.Text, "CobMatBase", "基础环材料"))
            objWriter.WriteLine(TxtTransferIntro(TxtDeltBase, "DeltBase", "基础环厚度"))
            objWriter.WriteLine(TxtTransferIntro(TxtDiBase, "DiBase", "基础环内径"))
            objWriter.WriteLine(TxtTransferIntro(TxtDoBase, "DoBase", "基础环外径"))
            '
            If ChBRib.Checked = True Then
                objWriter.WriteLine(DataTransferIntro("有筋板", "JBcheck", "有无筋板"))
                objWriter.WriteLine(TxtTransferIntro(TxtLBase, "LBase", "邻筋外距"))
            Else
                objWriter.WriteLine(DataTransferIntro("无筋板", "JBcheck", "有无筋板"))
                objWriter.WriteLine(DataTransferIntro("0", "LBase", "邻筋外距"))
            End If
            '
            objWriter.WriteLine(DataTransferIntro(CobMatBolt.Text, "CobMatBolt", "地脚螺栓材料"))
            objWriter.WriteLine(DataTransferIntro(CobBoltID.Text, "CobBoltID", "地脚螺栓规格"))
            objWriter.WriteLine(TxtTransferIntro(TxtNBolt, "NBolt", "螺栓个数"))
            '
            If ChBRib.Checked = True Then
                objWriter.WriteLine(DataTransferIntro(CobMatJin.Text, "CobMatJin", "筋板材料"))
                objWriter.WriteLine(TxtTransferIntro(TxtNJin, "NJin", "筋板个数"))
                objWriter.WriteLine(TxtTransferIntro(TxtLkJin, "LkJin", "筋板长度"))
                objWriter.WriteLine(TxtTransferIntro(TxtL2Jin, "L2Jin", "筋板宽度"))
                objWriter.WriteLine(TxtTransferIntro(TxtDeltJin, "DeltJin", "筋板厚度"))
                If RaBFen.Checked = True Then
                    objWriter.WriteLine(DataTransferIntro("分块盖板", "GBstyle", "盖板型式"))
                Else
                    objWriter.WriteLine(DataTransferIntro("环形盖板", "GBstyle", "盖板型式"))
                End If
                objWriter.WriteLine(DataTransferIntro(CobMatGai.Text, "CobMatGai", "盖板材料"))
                objWriter.WriteLine(TxtTransferIntro(TxtDeltGai, "DeltGai", "盖板厚度"))
                objWriter.WriteLine(TxtTransferIntro(Txtd3, "d3", "盖板孔径"))
                objWriter.WriteLine(TxtTransferIntro(TxtL3, "L3", "筋板间距"))
                If ChBDian.Checked = True Then
                    objWriter.WriteLine(DataTransferIntro("有垫板", "DBcheck", "有无垫板"))
                    objWriter.WriteLine(TxtTransferIntro(TxtDeltDian, "DeltDian", "垫板厚度"))
                    objWriter.WriteLine(TxtTransferIntro(Txtd2, "d2", "垫板孔径"))
                    objWriter.WriteLine(TxtTransferIntro(TxtL4, "L4", "垫板宽度"))
                Else
                    objWriter.WriteLine(DataTransferIntro("无垫板", "DBcheck", "有无垫板"))
                    objWriter.WriteLine(DataTransferIntro("0", "DeltDian", "垫板厚度"))
                    objWriter.WriteLine(DataTransferIntro("0", "d2", "垫板孔径"))
                    objWriter.WriteLine(DataTransferIntro("0", "L4", "垫板宽度"))
                End If
            Else
                objWriter.WriteLine(DataTransferIntro("0", "CobMatJin", "筋板材料"))
                objWriter.WriteLine(DataTransferIntro("0", "NJin", "筋板个数"))
                objWriter.WriteLine(DataTransferIntro("0", "LkJin", "筋板长度"))
                objWriter.WriteLine(DataTransferIntro("0", "L2Jin", "筋板宽度"))
                objWriter.WriteLine(DataTransferIntro("0", "DeltJin", "筋板厚度"))
                objWriter.WriteLine(DataTransferIntro("0", "GBstyle", "盖板型式"))
                objWriter.WriteLine(DataTransferIntro("0", "CobMatGai", "盖板材料"))
                objWriter.WriteLine(DataTransferIntro("0", "d3", "盖板孔径"))
                objWriter.WriteLine(DataTransferIntro("0", "L3", "筋板间距"))
                objWriter.WriteLine(DataTransferIntro("无垫板", "DBcheck", "有无垫板"))
                objWriter.WriteLine(DataTransferIntro("0", "DeltDian", "垫板厚度"))
                objWriter.WriteLine(DataTransferIntro("0", "d2", "垫板孔径"))
                objWriter.WriteLine(DataTransferIntro("0", "L4", "垫板宽度"))
            End If

            If AddRein = True Then
                objWriter.WriteLine(DataTransferIntro("需要加强圈", "AddReinCheck", "是否需要加强圈"))
                objWriter.WriteLine(DataTransferIntro(Krein.ToString, "Krein", "所需加强圈数量"))
                For i = 1 To Krein
                    objWriter.WriteLine(DataTransferIntro(HtoTop(i).ToString("f0"), "HtoTop" & i.ToString, "加强圈位置（为从筒体与仓顶连接处向下距离）"))
                Next
            Else
                objWriter.WriteLine(DataTransferIntro("不需加强圈", "AddReinCheck", "是否需要加强圈"))
            End If

        Catch Er As Exception
            MsgBox(Er.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")

        objWriter.Close()


        ' The summary lists every failed check or the pass message. Button2 becomes usable only
        ' after a run reaches this point.
        MsgBox("计算完成！" & vbCrLf & vbCrLf & CheckError(0), MsgBoxStyle.OkOnly, "料仓计算")

        Button2.Enabled = True


        Cursor = Cursors.Default
        Exit Sub

    End Sub


End Class
