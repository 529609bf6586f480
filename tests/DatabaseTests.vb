''' <summary>The jobs that read jb4735.mdb, on each silo form, and the lookup rules they rest on.</summary>
Public Class DatabaseTests

    <Fact>
    Public Sub SiloFormsOpenWithListsFromDatabase()
        ' Each silo form fills its combo boxes from jb4735.mdb when it opens, so finding one known
        ' entry in each box shows that its query ran.
        UI.Run(Sub() Silo.EachForm(Sub(f)
                                       Assert.Contains("水泥", ItemsOf(C(f, "CobMat")))
                                       Assert.Contains("DN100-A", ItemsOf(C(f, "CobTopTube")))
                                       Assert.Contains("DN100-A", ItemsOf(C(f, "CobBotTube")))
                                       Assert.Contains("50×50×5", ItemsOf(C(f, "CobLsteel")))
                                       Assert.Contains("Q345R", ItemsOf(C(f, "CobMattop")))
                                   End Sub))
    End Sub

    <Fact>
    Public Sub PickingBulkMaterialFillsDensitiesAndAngles()
        UI.Run(Sub() Silo.EachForm(Sub(f)
                                       ' Picking "水泥" fills five boxes at once. The expected array
                                       ' follows the order of the boxes listed: 1500 and 3100 for
                                       ' the two densities, then 30, 22 and 40 for the three
                                       ' angles.
                                       Silo.Pick(C(f, "CobMat"), "水泥")
                                       Assert.Equal({"1500", "3100", "30", "22", "40"}, New String() {C(f, "TxtRouDui").Text, C(f, "TxtRouReal").Text, C(f, "TxtAngleIn").Text, C(f, "TxtAngleWall").Text, C(f, "TxtAngleAn").Text})
                                       ' The "手动输入" entry clears the looked-up values so the user
                                       ' can type them in.
                                       Silo.Pick(C(f, "CobMat"), "手动输入")
                                       Assert.Equal("", C(f, "TxtRouDui").Text)
                                   End Sub))
    End Sub

    <Fact>
    Public Sub PickingPlateMaterialFillsAllowableStressModulusAndDensity()
        UI.Run(Sub() Silo.EachForm(Sub(f)
                                       ' Temperature and thickness are set before the pick because
                                       ' the lookup reads both. Thickness 10 selects band
                                       ' "Q245R_3-16", as ChangeFeName shows below. Then 199000
                                       ' equals CalFeE("Q245R_3-16", 60).
                                       C(f, "TxtTemp").Text = "60"
                                       C(f, "Txtdeltntop").Text = "10"
                                       Silo.Pick(C(f, "CobMattop"), "Q245R")
                                       Assert.Equal({"199000", "147.5", "7850"}, New String() {C(f, "TxtEtop").Text, C(f, "TxtSigtopA").Text, C(f, "TxtRoutop").Text})
                                       ' The pick also sets the module variable C2Top, which is
                                       ' checked directly because no text box shows it.
                                       Assert.Equal(0.3, C2Top)
                                   End Sub))
        ' The ring form reads its thickness from TxtTrn, not Txtdeltntop. The same 60 and 10 give
        ' the same 147.5 and 199000 as on the silo forms.
        UI.Run(Sub()
                   Dim ring As New FrmReinCircle
                   ring.Show()
                   ring.TxtTemp.Text = "60"
                   ring.TxtTrn.Text = "10"
                   Silo.Pick(ring.CobMatReinCircle, "Q245R")
                   Assert.Equal({"147.5", "199000"}, {ring.TxtSigRCA.Text, ring.TxtEJinrn.Text})
                   ring.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub PickingPlateMaterialWithoutTemperatureAsksForIt()
        UI.Run(Sub()
                   Dim skirt As New FrmSkirt
                   skirt.Show()
                   ' With no temperature, the pick records exactly one entry in UI.Boxes, "料仓计算",
                   ' and TxtSigtopA stays empty.
                   skirt.TxtTemp.Text = ""
                   Silo.Pick(skirt.CobMattop, "Q245R")
                   Assert.Equal({"料仓计算"}, UI.Boxes.ToArray())
                   Assert.Equal("", skirt.TxtSigtopA.Text)
                   skirt.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StiffenerAngleAndNozzleSizesGiveTheirFigures()
        UI.Run(Sub() Silo.EachForm(Sub(f)
                                       ' The section type is picked before the section ID. Under
                                       ' "槽钢", the ID "[12.6" gives TxtWbeam = 62100.
                                       Silo.Pick(C(f, "CobSteelStyle"), "槽钢")
                                       Silo.Pick(C(f, "CobSteelID"), "[12.6")
                                       Assert.Equal("62100", C(f, "TxtWbeam").Text)
                                       Silo.Pick(C(f, "CobLsteel"), "50×50×5")
                                       Assert.Equal(480.3, ALsteel)
                                       Silo.Pick(C(f, "CobTopTube"), "DN100-A")
                                       Assert.Equal("114.3", C(f, "TxtDoTop").Text)
                                       ' The "无接管" entry gives an outside diameter of "0" rather
                                       ' than an empty box.
                                       Silo.Pick(C(f, "CobBotTube"), "无接管")
                                       Assert.Equal("0", C(f, "TxtDoBot").Text)
                                   End Sub))
    End Sub

    <Fact>
    Public Sub AnchorBoltSizeFillsBoltChair()
        UI.Run(Sub()
                   Dim skirt As New FrmSkirt
                   skirt.Show()
                   ' One bolt size fills ten bolt-chair boxes. The expected values follow the
                   ' order of the boxes in the second array.
                   Silo.Pick(skirt.CobBoltID, "M24×3")
                   Assert.Equal({"300", "130", "90", "12", "20", "12", "80", "27", "36", "2"},
                                {skirt.TxtLkJin.Text, skirt.TxtL2Jin.Text, skirt.TxtL3.Text, skirt.TxtDeltJin.Text, skirt.TxtDeltGai.Text,
                                 skirt.TxtDeltDian.Text, skirt.TxtL4.Text, skirt.Txtd2.Text, skirt.Txtd3.Text, skirt.TxtNJin.Text})
                   skirt.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ThicknessOutsideEveryBandFallsBackToTheFixedProbes()
        ' Thickness 10 lies inside 3-16. The later cases lie outside every band and still return a
        ' fixed band: for example, Q245R at 40 returns 16-36, and Q345R at 120 returns 36-60.
        Assert.Equal("Q245R_3-16", ChangeFeName("钢板", "Q245R", 10))
        Assert.Equal("Q345R_36-60", ChangeFeName("钢板", "Q345R", 120))
        Assert.Equal("Q235-B_25-40", ChangeFeName("钢板", "Q235-B", 50))
        Assert.Equal("Q245R_16-36", ChangeFeName("钢板", "Q245R", 40))
        Assert.Equal("Q235-A.F_7-16", ChangeFeName("钢板", "Q235-A.F", 20))
        ' The aluminium names follow the same rule: for example, 1060-O at 100 returns 25-80.
        Assert.Equal("1060-O_25-80", ChangeAlName("铝板", "1060-O", 100))
        Assert.Equal("3003-O_4.5-10", ChangeAlName("铝板", "3003-O", 20))
        Assert.Equal("5A03-O_0.5-4.5", ChangeAlName("铝板", "5A03-O", 6))
    End Sub

    <Fact>
    Public Sub AllowableStressIsInterpolatedBetweenTemperatureColumns()
        ' The stress at 10 is 148 and the stress at 125 is 143.5, which lies between the values of
        ' neighbouring temperature columns.
        Assert.Equal(148, CalFeSigA("Q245R_3-16", 10))
        Assert.Equal(143.5, CalFeSigA("Q245R_3-16", 125))
        Assert.Equal(199000, CalFeE("Q245R_3-16", 60))
        Assert.Equal(41.5, CalAlSigA("5052-O_4.5-10", 82.5))
        ' Temperatures of 400 and 250 each return 0 and each raise one message box, so two boxes
        ' are recorded. These calls run inside UI.Run because they show boxes.
        UI.Run(Sub()
                   Assert.Equal(0, CalFeSigA("Q245R_3-16", 400))
                   Assert.Equal(0, CalAlSigA("5052-O_4.5-10", 250))
                   Assert.Equal(2, UI.Boxes.Count)
               End Sub)
    End Sub
End Class
