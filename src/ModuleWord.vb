' Writes Double arrays into a Word Document as numbered lines, one per index, each passed to
' InsertTextNotB with the same Document. Every value is shown through Math.Round, which rounds
' halves to even, so 0.125 at two places becomes 0.12. CheckArrayNotB also compares two arrays
' element by element.
Imports Microsoft.Office.Interop.Word
Partial Module ModuleWord
    ''' <summary>
    ''' Each line is text, index, " = ", the rounded value and the unit, with no space before the
    ''' unit. For example "m", i = 3, 12.3456, dotNum 2 and "kg" give "m3 = 12.35kg". If n is 0 or
    ''' less, nothing is written.
    ''' </summary>
    Public Sub InsertArrayNotB(ByVal text As String, ByVal data() As Double, ByVal n As Integer, ByVal unit As String, ByVal dotNum As Integer, ByVal ReportDoc As Document)
        Dim i As Integer
        Dim t(4) As String
        For i = 1 To n
            t(0) = text
            t(1) = i.ToString
            t(2) = " = "
            t(3) = Math.Round(data(i), dotNum).ToString
            t(4) = unit
            InsertTextNotB(t(0) + t(1) + t(2) + t(3) + t(4), ReportDoc)
        Next
    End Sub
    ''' <summary>
    ''' The index appears twice in the label, so i = 2 gives "S2-2 = …".
    ''' </summary>
    Public Sub InsertArrayNotBII(ByVal text As String, ByVal data() As Double, ByVal n As Integer, ByVal unit As String, ByVal dotNum As Integer, ByVal ReportDoc As Document)
        Dim i As Integer
        Dim t(6) As String
        For i = 1 To n
            t(0) = text
            t(1) = i.ToString
            t(2) = "-"
            t(3) = i.ToString
            t(4) = " = "
            t(5) = Math.Round(data(i), dotNum).ToString
            t(6) = unit
            InsertTextNotB(t(0) + t(1) + t(2) + t(3) + t(4) + t(5) + t(6), ReportDoc)
        Next
    End Sub
    ''' <summary>
    ''' The label uses i but the value comes from data(i + 1): with n1 = 1 and n = 3, the routine
    ''' prints "1-1" with data(2) and "2-2" with data(3).
    ''' </summary>
    Public Sub InsertArrayNotBIImain(ByVal text As String, ByVal data() As Double, ByVal n1 As Integer, ByVal n As Integer, ByVal unit As String, ByVal dotNum As Integer, ByVal ReportDoc As Document)
        Dim i As Integer
        Dim t(6) As String
        For i = n1 To n - 1
            t(0) = text
            t(1) = i.ToString
            t(2) = "-"
            t(3) = i.ToString
            t(4) = " = "
            t(5) = Math.Round(data(i + 1), dotNum).ToString
            t(6) = unit
            InsertTextNotB(t(0) + t(1) + t(2) + t(3) + t(4) + t(5) + t(6), ReportDoc)
        Next
    End Sub
    Public Sub CheckArrayNotB(ByVal text1 As String, ByVal data1() As Double, ByVal text2 As String, ByVal data2() As Double, ByVal n As Integer, ByVal unit As String, ByVal dotNum As Integer, ByVal ReportDoc As Document)
        Dim i As Integer, s1 As String, s2 As String, s3 As String
        Dim s As String
        Dim t(4) As String
        For i = 1 To n
            t(0) = text1
            t(1) = i.ToString()
            t(2) = " = "
            t(3) = Math.Round(data1(i), dotNum).ToString()
            t(4) = unit
            s1 = t(0) + t(1) + t(2) + t(3) + t(4)
            t(0) = text2
            t(1) = i.ToString()
            t(2) = " = "
            t(3) = Math.Round(data2(i), dotNum).ToString()
            t(4) = unit
            s2 = t(0) + t(1) + t(2) + t(3) + t(4)
            ' The comparison uses the unrounded values, so 1.004 against 1.001 at dotNum 2 prints
            ' "1 > 1" and fails. Equal values pass.
            If data1(i) <= data2(i) Then
                s3 = " <= "
                s = " 校核合格"
            Else
                s3 = " > "
                s = " 校核不合格！"
            End If
            InsertTextNotB(s1 + s3 + s2 + s, ReportDoc)
        Next
    End Sub
End Module
