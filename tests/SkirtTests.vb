''' <summary>The jobs of FrmSkirt, the skirt-supported silo, tried on a cement silo as a new user fills it in.</summary>
Public Class SkirtTests

    ''' <summary>
    ''' A cement silo: Di 4000 mm, three Q345R shell courses, a two-course Q245R skirt with two
    ''' openings, a two-segment Q345R cone (half angle 30°, DN200 outlet) and a Q245R cone roof
    ''' (rise 20°, 8 mm) with 24 [12.6 ribs, on a Q245R base ring with 16 M30 bolts, at 50 °C.
    ''' </summary>
    Friend Const CementSilo As String = "
        TxtProject=水泥筒仓
        TxtDesigner=张工
        TxtEquipNum=V-101
        TxtDi=4000
        TxtP0=0.002
        TxtPout=0.0005
        TxtTemp=50
        TxtWeldFi=0.85
        TxtH00=200
        TxtHmat=8000
        TxtMme=0
        TxtLeme=0
        TxtLiveTop=300
        TxtEquipTop=800
        TxtWindP=450
        CobWindABC=B
        TxtPsnow=400
        CobSeisDuNB=0.1g
        TxtZitaNB=0.02
        CobINB=1.0
        TxtMHtotal=300
        TxtPlattotal=1200
        TxtHeattotal=0
        TxtInMtotal=0
        TxtNmain=3
        RichMain=3000|3000|3000
        RichDeltnMain=10|8|8
        CobMainMat1=Q345R
        TxtCmain=2
        TxtNSkirt=2
        RichSkirt=2000|2000
        RichDeltnSkirt=10|10
        TxtCskirt=2
        TxtAngleSkirt=0
        CobSkirtMat1=Q245R
        TxtHskirthh=1000
        TxtSlm1=150
        TxtSbm1=450
        TxtSdeltm1=10
        TxtSlm2=150
        TxtSbm2=250
        TxtSdeltm2=8
        TxtBotTheta=30
        TxtCBot=2
        CobBotMat1=Q345R
        TxtNbot=2
        RichHbot=1800|1474
        RichDeltnBot=10|10
        CobTopTube=DN100-A
        CobBotTube=DN200-A
        TxtTopTheta=20
        CobConeName=a型
        Txtdeltntop=8
        TxtCtop=2
        TxtNbeam=24
        CobSteelStyle=槽钢
        CobSteelID=[12.6
        CobMattop=Q245R
        CobLsteel=50×50×5
        TxtDeltBase=24
        TxtDiBase=3800
        TxtDoBase=4300
        CobMatBase=Q245R
        TxtLBase=160
        CobMatBolt=Q235
        TxtCBolt=3
        CobBoltID=M30×3.5
        TxtNBolt=16
        CobMatJin=Q245R
        CobMatGai=Q245R
        CobMat=水泥"

    Friend Shared Function CementSiloForm() As FrmSkirt
        Dim skirt As New FrmSkirt
        skirt.Show()
        Silo.Fill(skirt, CementSilo)
        Return skirt
    End Function

    <Fact>
    Public Sub CheckDataSaysCompleteOrListsTheEmptyInputs()
        UI.Run(Sub()
                   Dim skirt As FrmSkirt = CementSiloForm()
                   skirt.Button4.PerformClick()
                   Assert.Equal({"料仓计算"}, UI.Boxes.ToArray())
                   Assert.Empty(Application.OpenForms.OfType(Of FrmError)())
                   Assert.False(File.Exists(StartupFile("数据检查.ini")))
                   skirt.TxtDi.Text = ""
                   skirt.TxtCmain.Text = ""
                   skirt.Button4.PerformClick()
                   Dim report As FrmError = Application.OpenForms.OfType(Of FrmError)().Single()
                   Assert.Equal({"筒体内径", "仓体腐蚀余量"}, report.RichError.Lines.Where(Function(x) x <> "").ToArray())
                   report.Close()
                   Assert.False(File.Exists(StartupFile("数据检查.ini")))
                   skirt.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckSizeShowsTheConeSegmentsAgainstTheConeHeight()
        UI.Run(Sub()
                   Dim skirt As FrmSkirt = CementSiloForm()
                   Silo.Press(skirt.Button9)
                   Dim sizes As FrmCheckBot = Application.OpenForms.OfType(Of FrmCheckBot)().Single()
                   ' Cone height (4000 - 219.1) / 2 / tan 30° = 3274.4; slant heights h / cos 30°.
                   Assert.Equal({"1800", "1474", "3274", "3274.4"}, {sizes.RiT1.Lines(0), sizes.RiT1.Lines(1), sizes.TxtHbot0.Text, sizes.TxtHbotall.Text})
                   Assert.Equal({"2078", "1702", "3780", "3781.0"}, {sizes.RiT2.Lines(0), sizes.RiT2.Lines(1), sizes.TxtHLbot0.Text, sizes.TxtHLbotall.Text})
                   Assert.Equal("高度正常", sizes.Label5.Text)
                   sizes.Close()
                   skirt.RichHbot.Text = "1800" & vbLf & "1800"
                   Silo.Press(skirt.Button9)
                   sizes = Application.OpenForms.OfType(Of FrmCheckBot)().Single()
                   Assert.Equal("高度超限！", sizes.Label5.Text)
                   ' 总高度超限！是否自动修正？ closed unanswered: the heights stay.
                   Assert.Equal({"料仓计算"}, UI.Boxes.ToArray())
                   Assert.Equal("1800" & vbLf & "1800", skirt.RichHbot.Text)
                   sizes.Close()
                   skirt.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CalculationOfTheCementSiloRunsToTheEndAndPasses()
        UI.Run(Sub()
                   Dim skirt As FrmSkirt = CementSiloForm()
                   skirt.Button5.PerformClick()
                   Assert.Equal({"料仓计算"}, UI.Boxes.ToArray())
                   Assert.Equal("校核合格", CheckError(0))
                   Assert.Contains("锥体与仓体连接部分校核合格", skirt.RichResults.Text)
                   Assert.DoesNotContain("不合格", skirt.RichResults.Text)
                   Assert.True(skirt.Button2.Enabled)
                   ' Hoop stress (P + Ph)(Di + δe)/(2δe) is largest in shell course 2 (δe = 8 - 2 - 0.3):
                   ' fill depth 5000 mm, γ = 9.81·1500, A = Di/(4·tan22°·tan²30°) - 2000·tan30°/3 = 7040.4 mm,
                   ' Ph = γ·Di/(4·tan22°)·(1 - A²/(5000 + A)²)·1e-9 = 0.023968 MPa → 0.025968·4005.7/11.4 = 9.12 MPa.
                   Assert.Equal(9.12, MaxSigTheta)
                   ' Cone roof: 2.24·Di/cos70°·√(p/E) + C with E = 199500 (Q245R at 50 °C) and
                   ' p = 7850e-9·8/sin70°·1.8·9.81 + 1100·9.81/(π·4000²/4) + 400e-6 + 0.0005 = 0.0029388 MPa.
                   Assert.Equal(5.18, Math.Round(deltCaltop, 2))
                   ' Shell course 1 combines its axial and hoop stresses as √(σz² + σθ² − σz·σθ); with a
                   ' weld factor of 0.85 the cone junction needs more area than |Q|/[σ].
                   Assert.Equal(Math.Sqrt(SigZten(3) ^ 2 + SigTheta(3) ^ 2 - SigZten(3) * SigTheta(3)), SigZLII(3), 3)
                   Assert.True(Acbot > Math.Abs(Qbot) / SiglinkA)
                   Assert.Contains("SigZL3 = " & Math.Round(SigZLII(3), 2) & " MPa < 许用值 = " & Math.Round(SigMainAN(3 - Nskirt) * WeldFi, 2) & " MPa", skirt.RichResults.Lines)
                   ' One cone segment on the next run: each course carries its plate and the cone once,
                   ' and none of the two-segment cone's mass is left over.
                   skirt.TxtNbot.Text = "1"
                   skirt.RichHbot.Text = "3274"
                   skirt.RichDeltnBot.Text = "10"
                   skirt.Button5.PerformClick()
                   Assert.InRange(m01 - Enumerable.Range(1, Ntotal).Sum(Function(i) m1steel(i)) - mbot, -1, 1)
                   skirt.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub WindFactorsHoldPastTheEndsOfTheirTables()
        ' ξ grows with q0·T1²: 450·8² = 28800 is in the last band, 450·10² = 45000 is past it.
        Assert.True(WindKesai("B", 450, 10) >= WindKesai("B", 450, 8))
        ' Below 5 m the height factor keeps its 5 m value, 1.17 in open terrain A.
        Assert.Equal(1.17, CDbl(Windfi("A", 2)))
    End Sub

    <Fact>
    Public Sub AluminiumCriticalStressFollowsTheElasticLineUntilItsCurveMeetsIt()
        ' B = 2AE/3 up to A = 0.0005, where the 5052 and 5A03 curves come within 1 MPa of it;
        ' near A = 0.0001 they are negative.
        For Each grade As String In {"5052-O", "5A03-O"}
            Assert.Equal(2 * 0.0002 * 70000 / 3, CDbl(CalCrMat(0.0002, 70000, 20, grade)), 6)
            Assert.InRange(CDbl(CalCrMat(0.0005, 70000, 20, grade)), 22, 24)
        Next
    End Sub

    <Fact>
    Public Sub CalculationStopsOnAnEmptyOrNonNumericInput()
        UI.Run(Sub()
                   Dim skirt As FrmSkirt = CementSiloForm()
                   ' An empty allowance reads as 0 and is listed in 数据检查.ini; the question
                   ' 仓体腐蚀余量输入数据过小！确定继续吗？ is closed without a yes.
                   skirt.TxtCmain.Text = ""
                   skirt.Button5.PerformClick()
                   Assert.Equal({"料仓计算"}, UI.Boxes.ToArray())
                   Assert.Contains("仓体腐蚀余量", File.ReadAllLines(StartupFile("数据检查.ini")))
                   File.Delete(StartupFile("数据检查.ini"))
                   ' 输入数据有误，可能是非数字！ reads the angle as 0°, and the cone heights do not fit it.
                   skirt.TxtCmain.Text = "2"
                   skirt.TxtBotTheta.Text = "30°"
                   skirt.Button5.PerformClick()
                   Assert.Equal({"料仓计算", "料仓计算", "料仓计算"}, UI.Boxes.ToArray())
                   Assert.DoesNotContain("质量计算", skirt.RichResults.Text)
                   Assert.False(skirt.Button2.Enabled)
                   skirt.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTheInputFileAndOpenReadsItBack()
        ' A typed section modulus (输入截面模数) comes back too.
        Silo.SaveAndOpen(Of FrmSkirt)(CementSilo.Replace("CobSteelStyle=槽钢", "CobSteelStyle=输入截面模数").Replace("CobSteelID=[12.6", "TxtWbeam=9000"), StartupFile("水泥筒仓.lcS"))
    End Sub

    <Fact>
    Public Sub MaterialChoiceSwitchesEveryPartAndSameMaterialCopiesTheFirstSegment()
        UI.Run(Sub()
                   Dim skirt As New FrmSkirt
                   skirt.Show()
                   skirt.RaBMatSelAl.PerformClick()
                   Assert.Equal({True, True, True}, {skirt.RaBAl.Checked, skirt.RaBAlSkirt.Checked, skirt.RaBAlBot.Checked})
                   For Each box As ComboBox In {skirt.CobMainMat10, skirt.CobSkirtMat10, skirt.CobBotMat10, skirt.CobMattop, skirt.CobMatBase, skirt.CobMatJin}
                       Assert.Contains("5052-O", ItemsOf(box))
                       Assert.DoesNotContain("Q345R", ItemsOf(box))
                   Next
                   Silo.Pick(skirt.CobMainMat1, "5052-O")
                   Silo.Pick(skirt.CobBotMat1, "3003-O")
                   Assert.Equal({"5052-O", "3003-O"}, {skirt.CobMainMat10.Text, skirt.CobBotMat10.Text})
                   skirt.ChBMatSame.Checked = False
                   Silo.Pick(skirt.CobMainMat1, "1060-O")
                   Assert.Equal("5052-O", skirt.CobMainMat10.Text)
                   skirt.RaBMatSelFe.PerformClick()
                   Assert.Equal({True, True, True}, {skirt.RaBFe.Checked, skirt.RaBFeSkirt.Checked, skirt.RaBFeBot.Checked})
                   Assert.Equal({"", ""}, {skirt.CobMainMat10.Text, skirt.CobBotMat10.Text})
                   Assert.Contains("Q345R", ItemsOf(skirt.CobSkirtMat1))
                   skirt.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub RoofTypeWeighsTheWholeSkirtAgainstTheConeForTheSketch()
        UI.Run(Sub()
                   Dim skirt As FrmSkirt = CementSiloForm()
                   skirt.RaBArc.Checked = True
                   ' The short-skirt sketch is drawn when the skirt (2000 + 2000) is lower than the cone (1800 + 1474).
                   Assert.Equal({4000.0, 3274.0}, {SkirtL(0), HBot(0)})
                   skirt.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SegmentCountsLayOutTheSegmentGrids()
        Dim shown As Func(Of Panel, Integer) = Function(p) p.Controls.Cast(Of Control).Count(Function(x) x.Visible)
        UI.Run(Sub()
                   Dim skirt As New FrmSkirt
                   skirt.Show()
                   skirt.TabControl1.SelectedTab = skirt.TabP2
                   skirt.TxtNmain.Text = "3"
                   Assert.Equal({3, 3}, {shown(skirt.Panel1), shown(skirt.PanelMat)})
                   skirt.TabControl1.SelectedTab = skirt.TabP4
                   skirt.TxtNbot.Text = "2"
                   Assert.Equal({2, 2}, {shown(skirt.Panel3), shown(skirt.PanelMatBot)})
                   skirt.TabControl1.SelectedTab = skirt.TabP3
                   skirt.TxtNSkirt.Text = "二"
                   ' 数据输入有误！, and the grid falls back to ten segments.
                   Assert.Single(UI.Boxes)
                   Assert.Equal("10", skirt.TxtNSkirt.Text)
                   Assert.Equal({10, 10}, {shown(skirt.Panel2), shown(skirt.PanelMatSkirt)})
                   skirt.Close()
               End Sub)
    End Sub
End Class
