' Stand-in for Microsoft Word (the Microsoft.Office.Interop.Word interop assembly), which exists only
' on Windows with Office. It holds only the members LiaoCang's report code calls, and it writes HTML
' instead of a Word document: each Documents.Add starts a file <program folder>/Reports/WordReport-N.html
' (N the first free number, path in Document.FullName) and says so on the console. The file grows as
' the report is written: a paragraph or table is appended when it ends (InsertParagraphAfter) or when
' the next one starts. As in Word, a new paragraph takes the font and alignment of the one before.
' In the HTML a paragraph is <p>, centred ones <p style="text-align:center">; bold text is <b>, red
' text <span style="color:red">; an empty paragraph is <p><br></p>; a table is <table border="1"> with
' one <tr> per row and <td> per cell; a picture is <img src="file path" alt="file name">, with
' style="zoom:N%" when scaled. There are no pages, so page numbers are not written.
Imports System
Imports System.Runtime.InteropServices

Namespace Global.Microsoft.Office.Interop.Word

    Public Enum WdParagraphAlignment
        wdAlignParagraphLeft = 0
        wdAlignParagraphCenter = 1
    End Enum

    Public Enum WdHeaderFooterIndex
        wdHeaderFooterPrimary = 1
    End Enum

    Public Enum WdColor
        wdColorBlack = 0
        wdColorRed = 255
    End Enum

    <ComVisible(True), ProgId("Word.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Documents As New Documents

        Public Sub Activate()
        End Sub
    End Class

    Public Class Documents
        Public Function Add(Optional ByVal Template As Object = Nothing, Optional ByVal NewTemplate As Object = Nothing, Optional ByVal DocumentType As Object = Nothing, Optional ByVal Visible As Object = Nothing) As Document
            Return New Document()
        End Function
    End Class

    Public Class Document
        Public ReadOnly Property FullName As String
        Public ReadOnly Property Content As Range
        Public ReadOnly Property Tables As Tables
        Public ReadOnly Property Sections As New Sections
        Friend ReadOnly Paragraphs As Paragraphs
        ''' <summary>Renders the paragraph or table that is not in the file yet.</summary>
        Friend Pending As Func(Of String)

        Friend Sub New()
            Dim folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reports")
            Dim n As Integer = 1
            IO.Directory.CreateDirectory(folder)
            Do While IO.File.Exists(IO.Path.Combine(folder, "WordReport-" & n & ".html"))
                n += 1
            Loop
            FullName = IO.Path.Combine(folder, "WordReport-" & n & ".html")
            IO.File.WriteAllText(FullName, "<!DOCTYPE html>" & Environment.NewLine & "<html><head><meta charset=""utf-8""><title>WordReport-" & n & "</title></head><body>" & Environment.NewLine)
            Console.WriteLine("Word stand-in: the report is written to " & FullName)
            Content = New Range(Me, Nothing)
            Tables = New Tables(Me)
            Paragraphs = New Paragraphs(Me)
        End Sub

        Friend Sub Flush()
            If Pending Is Nothing Then Return
            IO.File.AppendAllText(FullName, Pending() & Environment.NewLine)
            Pending = Nothing
        End Sub
    End Class

    Public Class Paragraphs
        Private ReadOnly Doc As Document
        Private LastPara As Paragraph

        Friend Sub New(ByVal doc As Document)
            Me.Doc = doc
        End Sub

        Public ReadOnly Property Last As Paragraph
            Get
                Return LastPara
            End Get
        End Property

        ''' <summary>Ends the open paragraph or table and starts a paragraph at the end of the document.</summary>
        Public Function Add(Optional ByVal Range As Object = Nothing) As Paragraph
            Doc.Flush()
            LastPara = New Paragraph(Doc, LastPara)
            Doc.Pending = AddressOf LastPara.Html
            Return LastPara
        End Function
    End Class

    Public Class Paragraph
        Public Property Alignment As WdParagraphAlignment
        Public ReadOnly Property Range As Range
        Public ReadOnly Property Format As New ParagraphFormat

        Friend Sub New(ByVal doc As Document, ByVal before As Paragraph)
            Range = New Range(doc, Me)
            If before Is Nothing Then Return
            Alignment = before.Alignment
            Range.Font = before.Range.Font.Copy()
        End Sub

        Friend Function Html() As String
            Return If(Alignment = WdParagraphAlignment.wdAlignParagraphCenter, "<p style=""text-align:center"">", "<p>") & Range.Html() & "</p>"
        End Function
    End Class

    Public Class ParagraphFormat
        Public Property SpaceAfter As Single
    End Class

    Public Class Range
        Private ReadOnly Doc As Document
        Friend ReadOnly Para As Paragraph
        Public Property Text As String = ""
        Public Property Font As New Font
        Public ReadOnly Property InlineShapes As New InlineShapes

        Friend Sub New(ByVal doc As Document, ByVal para As Paragraph)
            Me.Doc = doc
            Me.Para = para
        End Sub

        ''' <summary>The paragraphs of the document.</summary>
        Public ReadOnly Property Paragraphs As Paragraphs
            Get
                Return Doc.Paragraphs
            End Get
        End Property

        ''' <summary>Ends the range's paragraph; on the document's Content, adds an empty paragraph.</summary>
        Public Sub InsertParagraphAfter()
            If Para Is Nothing Then Doc.Paragraphs.Add()
            Doc.Flush()
        End Sub

        Friend Function Html() As String
            Dim s As String = Escape(Text)
            For Each pic As InlineShape In InlineShapes.Items
                s &= "<img src=""" & Escape(pic.FileName) & """ alt=""" & Escape(IO.Path.GetFileName(pic.FileName)) & """" & If(pic.ScaleWidth = 100, "", " style=""zoom:" & CInt(pic.ScaleWidth) & "%""") & ">"
            Next
            If s = "" Then Return "<br>"
            If Font.Bold <> 0 Then s = "<b>" & s & "</b>"
            If Font.Color = WdColor.wdColorRed Then s = "<span style=""color:red"">" & s & "</span>"
            Return s
        End Function

        Private Shared Function Escape(ByVal s As String) As String
            Return s.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;")
        End Function
    End Class

    Public Class Font
        Public Property Bold As Integer
        Public Property Name As String
        Public Property Size As Single
        Public Property Color As WdColor

        Friend Function Copy() As Font
            Return DirectCast(MemberwiseClone(), Font)
        End Function
    End Class

    Public Class InlineShapes
        Friend ReadOnly Items As New Collections.Generic.List(Of InlineShape)

        Public Function AddPicture(ByVal FileName As String) As InlineShape
            Dim pic As New InlineShape With {.FileName = FileName}
            Items.Add(pic)
            Return pic
        End Function
    End Class

    Public Class InlineShape
        Friend FileName As String
        Public Property ScaleWidth As Single = 100
        Public Property ScaleHeight As Single = 100
    End Class

    Public Class Tables
        Private ReadOnly Doc As Document

        Friend Sub New(ByVal doc As Document)
            Me.Doc = doc
        End Sub

        ''' <summary>The table takes the place of the range's paragraph if that is still open and empty, else goes at the end.</summary>
        Public Function Add(ByVal Range As Range, ByVal NumRows As Integer, ByVal NumColumns As Integer) As Table
            Dim tbl As New Table(NumRows, NumColumns)
            If Doc.Pending Is Nothing OrElse Doc.Pending.Target IsNot Range.Para OrElse Range.Text <> "" Then Doc.Flush()
            Doc.Pending = AddressOf tbl.Html
            Return tbl
        End Function
    End Class

    Public Class Table
        Private ReadOnly Cells(,) As Global.Microsoft.Office.Interop.Word.Cell

        Friend Sub New(ByVal rows As Integer, ByVal columns As Integer)
            ReDim Cells(rows - 1, columns - 1)
            For r As Integer = 0 To rows - 1
                For c As Integer = 0 To columns - 1
                    Cells(r, c) = New Global.Microsoft.Office.Interop.Word.Cell
                Next
            Next
        End Sub

        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Global.Microsoft.Office.Interop.Word.Cell
            Return Cells(Row - 1, Column - 1)
        End Function

        Friend Function Html() As String
            Dim s As New Text.StringBuilder("<table border=""1"">")
            For r As Integer = 0 To Cells.GetLength(0) - 1
                s.Append("<tr>")
                For c As Integer = 0 To Cells.GetLength(1) - 1
                    s.Append("<td>").Append(Cells(r, c).Range.Html()).Append("</td>")
                Next
                s.Append("</tr>")
            Next
            Return s.Append("</table>").ToString()
        End Function
    End Class

    Public Class Cell
        Public ReadOnly Property Range As New Range(Nothing, Nothing)
    End Class

    Public Class Sections
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Section
            Get
                Return New Section
            End Get
        End Property
    End Class

    Public Class Section
        Public ReadOnly Property Footers As New HeadersFooters
    End Class

    Public Class HeadersFooters
        Default Public ReadOnly Property Item(ByVal Index As WdHeaderFooterIndex) As HeaderFooter
            Get
                Return New HeaderFooter
            End Get
        End Property
    End Class

    Public Class HeaderFooter
        Public ReadOnly Property PageNumbers As New PageNumbers
    End Class

    Public Class PageNumbers
        Public Sub Add(Optional ByVal PageNumberAlignment As Object = Nothing, Optional ByVal FirstPage As Object = Nothing)
        End Sub
    End Class

End Namespace
