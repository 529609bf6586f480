''' <summary>FrmReinCircle (加强圈 ring support): check, calculate, save and open a realistic cement silo.</summary>
Public Class RingTests

    ''' <summary>A cement silo, Di 4000 mm, three shell courses, a two-course cone, cone roof, four supports.</summary>
    Public Const Silo4000 As String = "
        TxtProject=水泥仓
        TxtDesigner=设计
        TxtEquipNum=V-101
        TxtTemp=50
        TxtDi=4000
        TxtP0=0
        TxtPout=0.001
        TxtWeldFi=0.85
        TxtH00=6000
        TxtHmat=6000
        TxtMme=0
        TxtLeme=0
        TxtLiveTop=1000
        TxtEquipTop=500
        TxtWindP=450
        CobWindABC=B
        TxtPsnow=400
        CobSeisDuNB=0.1g
        CobINB=1.0
        TxtMHtotal=300
        TxtPlattotal=800
        TxtHeattotal=0
        TxtInMtotal=0
        TxtNmain=3
        RichMain=2000|2000|2000
        RichDeltnMain=10|8|8
        TxtCmain=2
        CobMainMat1=Q345R
        TxtBotTheta=30
        TxtCBot=2
        ChBMatSameB=True
        TxtNbot=2
        RichHbot=1800|1664.1
        RichDeltnBot=10|10
        CobBotMat1=Q345R
        CobTopTube=DN100-A
        CobBotTube=无接管
        RaBCone=True
        TxtTopTheta=10
        Txtdeltntop=6
        TxtCtop=2
        CobMattop=Q235-B
        TxtNbeam=12
        CobSteelStyle=槽钢
        CobSteelID=[12.6
        CobLsteel=75×75×8
        TxtDelt1nrn=10
        TxtLsnrn=400
        TxtBrn=200
        TxtTrn=20
        Txthrn=300
        TxtDeltjinrn=16
        TxtDbrn=4600
        TxtNear=4
        TxtHsrn=500
        CobMatReinCircle=Q345R
        CobMat=水泥"

    ''' <summary>
    ''' The whole sequence runs in one UI.Run, so UI.Boxes collects the message-box captions of
    ''' every calculation below. The checked results are read unqualified from the program's shared
    ''' state that Button5 leaves behind.
    ''' </summary>
    <Fact>
    Public Sub CalculationRunsToTheEndAndEnablesTheReport()
        UI.Run(Sub()
                   Dim ring As New FrmReinCircle
                   ring.Show()
                   Silo.Fill(ring, Silo4000)
                   ' Button5 runs the calculation, and the asserts that follow read its results,
                   ' so they must come before the next click overwrites them.
                   ring.Button5.PerformClick()
                   ' Bottom shell course (index NBot + 1): hw = 6000 mm of cement, γ = 1500·9.81 N/m³, φ = 30°, φ' = 22°:
                   ' A = D/(4·tanφ'·tan²(45° − φ/2)) − D·tanφ/6 = 7040.4 mm, Ph = γD/(4tanφ')·(1 − A²/(hw + A)²) = 0.02580 MPa,
                   ' δe = 10 − 2 − 0.3 = 7.7 mm, σθ = Ph·(D + δe)/(2δe) = 6.715 MPa.
                   Assert.Equal(0.0258, PhII(3), 4)
                   Assert.Equal(6.715, SigTheta(3), 3)
                   ' Combined stress √(σz² + σθ² − σz·σθ) of shell course 1.
                   Assert.Equal(Math.Sqrt(SigZten(3) ^ 2 + SigTheta(3) ^ 2 - SigZten(3) * SigTheta(3)), SigZLII(3), 3)
                   ' A weld factor of 0.85 asks for more junction area than the bare stress does.
                   Assert.True(Acbot > Math.Abs(Qbot) / SiglinkA)
                   ' The printed limits are the [σ]tφ that the verdicts use.
                   Assert.Contains("SigZL3 = " & Math.Round(SigZLII(3), 2) & " MPa < 许用值 = " & Math.Round(SigMainAN(3 - Nskirt) * WeldFi, 2) & " MPa", ring.RichResults.Lines)
                   ' Both expected lines are rebuilt from the run's own results, rounded to two
                   ' places. They therefore test the wording and the limit used, the allowable
                   ' stress times WeldFi (0.85 here), rather than the stress values.
                   Assert.Contains("Siga-a1 = " & Math.Round(Sigaa(1), 2) & " MPa < 许用值 = " & Math.Round(SigBotAN(1) * WeldFi, 2) & " MPa", ring.RichResults.Lines)
                   Assert.True(ring.Button2.Enabled)
                   Assert.Contains("环形支座计算", ring.RichResults.Text)
                   ' UI.Boxes holds the caption of at least one message box closed during the
                   ' calculations.
                   Assert.Contains("料仓计算", UI.Boxes)
                   ' Without the pad cylinder the ring section is the ring plate and the shell: a pad
                   ' thickness read on an earlier run no longer counts.
                   ring.ChBdianban.Checked = False
                   ring.Button5.PerformClick()
                   ' Each run overwrites Sigr1, so its value is copied here.
                   Dim withoutPad As Double = Sigr1
                   ring.ChBdianban.Checked = True
                   ' 30 mm differs from the 10 mm filled in, so if this pad thickness carried over
                   ' into the next run without the pad, Sigr1 would differ.
                   ring.TxtDelt1nrn.Text = "30"
                   ring.Button5.PerformClick()
                   ring.ChBdianban.Checked = False
                   ring.Button5.PerformClick()
                   Assert.Equal(withoutPad, Sigr1)
                   ' A top plate grade the database does not hold stops the run after its message.
                   ring.CobMattop.Text = "Q999"
                   ' Clearing first makes the check below see only this run's output, since the
                   ' earlier runs already wrote 环形支座计算.
                   ring.RichResults.Clear()
                   ring.Button5.PerformClick()
                   Assert.DoesNotContain("环形支座计算", ring.RichResults.Text)
                   ring.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckDataListsEmptyInputs()
        UI.Run(Sub()
                   Dim ring As New FrmReinCircle
                   ring.Show()
                   Silo.Fill(ring, Silo4000)
                   ' Button4 checks the inputs; with every field filled it shows one message box
                   ' and opens no FrmError.
                   ring.Button4.PerformClick()
                   Assert.Equal({"料仓计算"}, UI.Boxes.ToArray())
                   Assert.Empty(Application.OpenForms.OfType(Of FrmError))
                   ring.TxtDi.Text = ""
                   ring.TxtNear.Text = ""
                   ring.Button4.PerformClick()
                   Dim shown As FrmError = Application.OpenForms.OfType(Of FrmError).Single()
                   ' Splitting on both CR and LF with empty entries removed gives one name per
                   ' empty input, whichever line ending the box uses, and the assert fixes their
                   ' order.
                   Assert.Equal({"筒体内径", "支座数量"}, shown.RichError.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
                   shown.Close()
                   ' The data check leaves no 数据检查.ini behind.
                   Assert.False(File.Exists(StartupFile("数据检查.ini")))
                   ring.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckSizeComparesConeSegmentsWithTheCone()
        ' Run blocks until the action ends, so the lambda still sees the form of the current loop
        ' pass.
        For Each form As Form In {New FrmReinCircle, New FrmEarSupport}
            UI.Run(Sub()
                       form.Show()
                       Silo.Fill(form, "TxtDi=4000" & vbLf & "TxtBotTheta=30" & vbLf & "TxtNbot=2" & vbLf & "RichHbot=1800|1664.1" & vbLf & "CobTopTube=DN100-A" & vbLf & "CobBotTube=无接管")
                       ' C returns Object, so the control is converted to Button at run time when
                       ' it is passed to Press.
                       Silo.Press(C(form, "Button9"))
                       Dim check As FrmCheckBot = Application.OpenForms.OfType(Of FrmCheckBot).Single()
                       ' The full cone height, 4000/2/tan30° = 3464.1 mm, equals 1800 + 1664.1, so
                       ' the segments fit.
                       Assert.Equal({"3464.1", "高度正常"}, {check.TxtHbotall.Text, check.Label5.Text})
                       check.Close()
                       C(form, "RichHbot").Text = "1800" & vbLf & "1200"
                       Silo.Press(C(form, "Button9"))
                       check = Application.OpenForms.OfType(Of FrmCheckBot).Single()
                       ' 1800 + 1200 = 3000 falls short of 3464.1 and gives 高度不匹配; across both
                       ' checks only one message box, 料仓计算, was closed.
                       Assert.Equal({"3000", "高度不匹配"}, {check.TxtHbot0.Text, check.Label5.Text})
                       Assert.Equal({"料仓计算"}, UI.Boxes.ToArray())
                       check.Close()
                       form.Close()
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub SegmentCountsAndMaterialSwitchesLayOutTheGrids()
        UI.Run(Sub()
                   Dim ring As New FrmReinCircle
                   ring.Show()
                   ' A control's Visible reads False while its tab page is hidden, so the material
                   ' panel's page is shown first.
                   Silo.Reveal(ring.PanelMat)
                   ring.TxtNmain.Text = "3"
                   Assert.Equal({True, True, True, False}, Enumerable.Range(0, 4).Select(Function(i) ring.PanelMat.Controls(i).Visible).ToArray())
                   ring.ChBMatSame.Checked = True
                   Silo.Pick(ring.CobMainMat1, "Q345R")
                   ' With ChBMatSame checked, the pick in the first list is copied to course 3.
                   Assert.Equal("Q345R", ring.CobMainMat3.Text)
                   ring.RaBAl.Checked = True
                   ' Switching to aluminium refills the lists: course 2 offers 5052-O, and the top
                   ' plate list no longer holds Q345R.
                   Assert.Contains("5052-O", ItemsOf(ring.CobMainMat2))
                   Assert.DoesNotContain("Q345R", ItemsOf(ring.CobMattop))
                   ring.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTheInputFileAndOpenReadsItBack()
        ' SaveAndOpen deletes the file before and after the run, because a save to a path already
        ' taken would meet the replace question, which is closed unanswered.
        Silo.SaveAndOpen(Of FrmReinCircle)(Silo4000, StartupFile("水泥仓.lcR"))
    End Sub
End Class
