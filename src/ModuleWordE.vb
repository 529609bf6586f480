Imports Microsoft.Office.Interop.Word
''' <summary>
''' The writers of the English skirt report (FrmSkirt.14). They are ModuleWord's: the text
''' helpers write the same paragraphs, and the tables pass english:=True for English headings.
''' </summary>
Module ModuleWordE
    ''' <summary>
    ''' This and the next three text writers forward to ModuleWord's helpers unchanged. Those
    ''' helpers take no language argument, so the English and Chinese reports write text paragraphs
    ''' and switch colours in the same way.
    ''' </summary>
    Public Sub InsertTextNotBE(ByVal text As String, ByVal ReportDoc As Document)
        InsertTextNotB(text, ReportDoc)
    End Sub

    Public Sub InsertTextBoldE(ByVal text As String, ByVal ReportDoc As Document)
        InsertTextBold(text, ReportDoc)
    End Sub

    ''' <summary>
    ''' The red colour set here stays on for later text until RecoverBlackE or RecoverBlack is
    ''' called.
    ''' </summary>
    Public Sub InsertTextRedE(ByVal text As String, ByVal ReportDoc As Document)
        InsertTextRed(text, ReportDoc)
    End Sub

    Public Sub RecoverBlackE(ByVal ReportDoc As Document)
        RecoverBlack(ReportDoc)
    End Sub

    ''' <summary>
    ''' The material arrays and the count n are passed through as given; any check of n against the
    ''' array lengths is left to MatTable. The trailing True goes to the last parameter, which
    ''' ModuleWord's table writers keep for the language choice.
    ''' </summary>
    Public Sub MatTableE(ByVal title As String, ByVal matName() As String, ByVal segL() As Double, ByVal deltn() As Double, ByVal n As Integer, ByVal ReportDoc As Document, ByVal WordApp As Application)
        MatTable(title, matName, segL, deltn, n, ReportDoc, WordApp, True)
    End Sub

    Public Sub DesignTableE(ByVal ReportDoc As Document, ByVal WordApp As Application)
        DesignTable(ReportDoc, WordApp, True)
    End Sub

    Public Sub MassTableE(ByVal ReportDoc As Document, ByVal WordApp As Application)
        MassTable(ReportDoc, WordApp, True)
    End Sub

    Public Sub SeisLoadTableE(ByVal ReportDoc As Document, ByVal WordApp As Application)
        SeisLoadTable(ReportDoc, WordApp, True)
    End Sub

    Public Sub WindLoadTableE(ByVal ReportDoc As Document, ByVal WordApp As Application)
        WindLoadTable(ReportDoc, WordApp, True)
    End Sub

    ''' <summary>
    ''' withVerticalSeis keeps its place ahead of the language flag, so the argument order matches
    ''' MLoadTable's.
    ''' </summary>
    Public Sub MLoadTableE(ByVal ReportDoc As Document, ByVal WordApp As Application, ByVal withVerticalSeis As Boolean)
        MLoadTable(ReportDoc, WordApp, withVerticalSeis, True)
    End Sub

    Public Sub MatLoadTableE(ByVal ReportDoc As Document, ByVal WordApp As Application)
        MatLoadTable(ReportDoc, WordApp, True)
    End Sub

    Public Sub ShellSigZLTableE(ByVal ReportDoc As Document, ByVal WordApp As Application)
        ShellSigZLTable(ReportDoc, WordApp, True)
    End Sub

    Public Sub ShellSigCrTableE(ByVal ReportDoc As Document, ByVal WordApp As Application)
        ShellSigCrTable(ReportDoc, WordApp, True)
    End Sub

    Public Sub BotMatTableE(ByVal ReportDoc As Document, ByVal WordApp As Application)
        BotMatTable(ReportDoc, WordApp, True)
    End Sub

    Public Sub BotStressTableE(ByVal ReportDoc As Document, ByVal WordApp As Application)
        BotStressTable(ReportDoc, WordApp, True)
    End Sub

    ''' <summary>
    ''' withOpening is an Integer, not a Boolean, and goes to SkirtTable unchanged, so any meaning
    ''' of its values is decided there.
    ''' </summary>
    Public Sub SkirtTableE(ByVal ReportDoc As Document, ByVal WordApp As Application, ByVal withOpening As Integer)
        SkirtTable(ReportDoc, WordApp, withOpening, True)
    End Sub

    ''' <summary>
    ''' Takes the same withOpening value as SkirtTableE, so a report should pass both calls the same
    ''' number.
    ''' </summary>
    Public Sub SkirtStressTableE(ByVal ReportDoc As Document, ByVal WordApp As Application, ByVal withOpening As Integer)
        SkirtStressTable(ReportDoc, WordApp, withOpening, True)
    End Sub
End Module
