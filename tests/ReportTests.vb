Imports Microsoft.Office.Interop

''' <summary>生成报告: the report each form writes through ModuleWord into the Word stand-in's document.</summary>
Public Class ReportTests

    <Fact>
    Public Sub RedTextRunsUntilRecoverBlack()
        ' Documents.Add creates the file named by FullName, and the test reads that file back
        ' after writing.
        Dim doc As Word.Document = CType(CreateObject("Word.Application"), Word.Application).Documents.Add()
        InsertTextRed("不合格一", doc)
        ' This plain paragraph is still red: the colour set by InsertTextRed carries over until
        ' RecoverBlack.
        InsertTextNotB("不合格二", doc)
        RecoverBlack(doc)
        ' After RecoverBlack, the text is a bare <p> with no span.
        InsertTextNotB("合格", doc)
        Dim html As String = File.ReadAllText(doc.FullName)
        Assert.Contains("<span style=""color:red"">不合格一</span>", html)
        Assert.Contains("<span style=""color:red"">不合格二</span>", html)
        Assert.Contains("<p>合格</p>", html)
    End Sub

    <Fact>
    Public Sub RingReportHoldsTheCalculatedFigures()
        UI.Run(Sub()
                   Dim ring As New FrmReinCircle
                   ring.Show()
                   Silo.Fill(ring, RingTests.Silo4000)
                   ' Button5 calculates before Button2 writes the report, because the report
                   ' prints Sigr1 and SigTheta(3) as left by the calculation.
                   ring.Button5.PerformClick()
                   ring.Button2.PerformClick()
                   Dim html As String = LatestReport()
                   Assert.Contains("水泥仓", html)
                   ' The Sigr1 line is expected in red for this silo.
                   Assert.Contains("<span style=""color:red"">组合应力σr1 = " & Sigr1.ToString("F2"), html)
                   Assert.Contains("<td>" & SigTheta(3).ToString("F2") & "</td>", html)
                   ring.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SkirtReportsInChineseAndEnglishHoldTheCalculatedFigures()
        ' AnswerYes is set before UI.Run, so it is already in force for anything the skirt form
        ' asks during the run.
        UI.AnswerYes = True
        UI.Run(Sub()
                   Dim skirt As FrmSkirt = SkirtTests.CementSiloForm()
                   skirt.Button5.PerformClick()
                   skirt.Button2.PerformClick()
                   Dim html As String = LatestReport()
                   Assert.Contains("水泥筒仓", html)
                   Assert.Contains("|My| = " & ModuleVariable.My.ToString("F2") & " Nmm", html)
                   Assert.Contains("<td>" & SigTheta(4).ToString("F2") & "</td>", html)
                   Assert.DoesNotContain("color:red", html)
                   ' Button8 (the English report) is hidden in the designer: shown here only to be pressed.
                   skirt.Button8.Visible = True
                   ' LatestReport now returns the English file. Its |My| and SigTheta(4) figures
                   ' must match the Chinese report to two decimals.
                   skirt.Button8.PerformClick()
                   html = LatestReport()
                   Assert.Contains("Design Report for Silo", html)
                   Assert.Contains("|My| = " & ModuleVariable.My.ToString("F2") & " Nmm", html)
                   Assert.Contains("<td>" & SigTheta(4).ToString("F2") & "</td>", html)
                   skirt.Close()
               End Sub)
    End Sub
End Class
