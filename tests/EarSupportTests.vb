''' <summary>FrmEarSupport (耳式支座 lug support): the lug silo calculated, its report, and its data check.</summary>
Public Class EarSupportTests

    ''' <summary>The ring silo's cement silo on four lugs: the ring's own inputs left out, the lug's added.</summary>
    Public Shared ReadOnly Inputs As String = String.Join(vbLf, RingTests.Silo4000.Split({vbLf}, StringSplitOptions.None).
        Where(Function(line) Not {"TxtDelt1nrn", "TxtLsnrn", "TxtBrn", "TxtTrn", "Txthrn", "TxtDeltjinrn", "CobMatReinCircle"}.Contains(line.Trim().Split("="c)(0)))) & "
        TxtL2ear=250
        TxtS1ear=90"

    <Fact>
    Public Sub CalculationGivesLugLoadAndMomentAndEnablesTheReport()
        UI.Run(Sub()
                   Dim ear As New FrmEarSupport
                   ear.Show()
                   Silo.Fill(ear, Inputs)
                   Assert.False(ear.Button2.Enabled)
                   ear.Button5.PerformClick()
                   ' JB/T 4712.3 with k = 0.83 for four lugs on a 4600 mm bolt circle:
                   ' Q = [m0·g/(k·n) + 4·M/(n·D)]·10⁻³ kN, ML = Q·(l2 − s1)/10³ kN·m.
                   Dim q As Double = (m0 * 9.81 / (0.83 * 4) + 4 * MmaxJJ / (4 * 4600)) / 1000
                   Assert.Equal(q, Qear, 6)
                   Assert.Equal(q * (250 - 90) / 1000, MLear, 6)
                   ' Combined shell stress and junction area as on the ring form.
                   Assert.Equal(Math.Sqrt(SigZten(3) ^ 2 + SigTheta(3) ^ 2 - SigZten(3) * SigTheta(3)), SigZLII(3), 3)
                   Assert.True(Acbot > Math.Abs(Qbot) / SiglinkA)
                   Assert.Contains("SigZL3 = " & Math.Round(SigZLII(3), 2) & " MPa < 许用值 = " & Math.Round(SigMainAN(3 - Nskirt) * WeldFi, 2) & " MPa", ear.RichResults.Lines)
                   ' Each result stands on a line of its own.
                   Assert.Contains("每个耳座的实际载荷 Q = " & Math.Round(Qear, 2) & " KN", ear.RichResults.Lines)
                   Assert.True(ear.Button2.Enabled)
                   ear.Button2.PerformClick()
                   Dim report As String = LatestReport()
                   Assert.Contains("每个耳座的实际载荷 Q = " & Qear.ToString("f2") & " KN", report)
                   ear.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckDataListsEmptyLugInputs()
        UI.Run(Sub()
                   Dim ear As New FrmEarSupport
                   ear.Show()
                   Silo.Fill(ear, Inputs)
                   ear.TxtS1ear.Text = ""
                   ear.Button4.PerformClick()
                   Dim shown As FrmError = Application.OpenForms.OfType(Of FrmError).Single()
                   Assert.Contains("底板安装尺寸", shown.RichError.Text)
                   shown.Close()
                   ear.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTheInputFileAndOpenReadsItBack()
        Silo.SaveAndOpen(Of FrmEarSupport)(Inputs, StartupFile("水泥仓.lcE"))
    End Sub
End Class
