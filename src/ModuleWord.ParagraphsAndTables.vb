Imports Microsoft.Office.Interop.Word
''' <summary>
''' The text, picture and table writers the report handlers call. Every text call is one paragraph.
''' The tables print the arrays the calculation fills, index 1 upwards. Each table sub takes
''' english:=True from ModuleWordE for English headings; the numbers are the same.
''' </summary>
Partial Module ModuleWord
    Private Const FailCn As String = "不合格"
    Private Const FailEn As String = "Fail"

    ''' <summary>
    ''' A new paragraph takes the title's centred 28 pt bold face, so each one is set back to plain
    ''' text here. The colour is left alone: red runs until RecoverBlack.
    ''' </summary>
    Private Function AddPara(ByVal text As String, ByVal ReportDoc As Document, ByVal bold As Boolean) As Paragraph
        Dim para As Paragraph = ReportDoc.Content.Paragraphs.Add
        para.Range.Text = text
        para.Alignment = WdParagraphAlignment.wdAlignParagraphLeft
        para.Range.Font.Bold = bold
        para.Range.Font.Name = "宋体"
        para.Range.Font.Size = 10.5
        para.Format.SpaceAfter = 0
        Return para
    End Function

    Public Sub InsertTextNotB(ByVal text As String, ByVal ReportDoc As Document)
        AddPara(text, ReportDoc, False).Range.InsertParagraphAfter()
    End Sub

    Public Sub InsertTextBold(ByVal text As String, ByVal ReportDoc As Document)
        AddPara(text, ReportDoc, True).Range.InsertParagraphAfter()
    End Sub

    Public Sub InsertTextRed(ByVal text As String, ByVal ReportDoc As Document)
        Dim para As Paragraph = AddPara(text, ReportDoc, False)
        para.Range.Font.Color = WdColor.wdColorRed
        para.Range.InsertParagraphAfter()
    End Sub

    ''' <summary>The next paragraph takes the colour of the last one, so it is black again.</summary>
    Public Sub RecoverBlack(ByVal ReportDoc As Document)
        ReportDoc.Content.Paragraphs.Last.Range.Font.Color = WdColor.wdColorBlack
    End Sub

    Public Sub InsertEnter(ByVal ReportDoc As Document)
        ReportDoc.Content.InsertParagraphAfter()
    End Sub

    ''' <summary>Inserts Pictures\name.bmp from the program folder in a paragraph of its own, scaled by scale.</summary>
    Public Sub InsertBMP(ByVal name As String, ByVal ReportDoc As Document, ByVal scale As Double)
        Dim para As Paragraph = AddPara("", ReportDoc, False)
        Dim pic As InlineShape = para.Range.InlineShapes.AddPicture(IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "Pictures", name & ".bmp"))
        pic.ScaleWidth = scale * 100
        pic.ScaleHeight = scale * 100
        para.Range.InsertParagraphAfter()
    End Sub

    ''' <summary>
    ''' Writes rows(0) as a bold header row and the other rows below it, then an empty paragraph so
    ''' that the next text starts under the table. A failed verdict cell is red.
    ''' </summary>
    Private Sub WriteTable(ByVal ReportDoc As Document, ByVal rows As Collections.Generic.List(Of String()))
        Dim tbl As Table = ReportDoc.Tables.Add(ReportDoc.Content.Paragraphs.Add.Range, rows.Count, rows(0).Length)
        For r As Integer = 1 To rows.Count
            For c As Integer = 1 To rows(0).Length
                With tbl.Cell(r, c).Range
                    .Text = rows(r - 1)(c - 1)
                    .Font.Bold = (r = 1)
                    .Font.Color = If(.Text = FailCn OrElse .Text = FailEn, WdColor.wdColorRed, WdColor.wdColorBlack)
                End With
            Next
        Next
        InsertEnter(ReportDoc)
    End Sub

    ''' <summary>
    ''' Builds a header row from the |-separated heads and one row per index first..last: the label
    ''' String.Format(label, i) unless label is Nothing, then cols(c)(i) in the format fmts gives
    ''' column c (the last format serves the rest). The heads say how many columns are printed. With
    ''' check > 0 the last column is a verdict, failing where a column from check on exceeds the
    ''' last printed one, the allowable.
    ''' </summary>
    Private Function ArrayRows(ByVal english As Boolean, ByVal heads As String, ByVal label As String, ByVal first As Integer, ByVal last As Integer, ByVal fmts As String, ByVal check As Integer, ByVal ParamArray cols() As Array) As Collections.Generic.List(Of String())
        Dim rows As New Collections.Generic.List(Of String())
        Dim fmt() As String = fmts.Split("|"c)
        Dim off As Integer = If(label Is Nothing, 0, 1)
        Dim i, c As Integer
        Dim fail As Boolean
        rows.Add(heads.Split("|"c))
        Dim n As Integer = rows(0).Length - off - If(check > 0, 1, 0)
        For i = first To last
            Dim row(rows(0).Length - 1) As String
            If off = 1 Then row(0) = String.Format(label, i)
            fail = False
            For c = 0 To n - 1
                row(off + c) = String.Format("{0:" & fmt(Math.Min(c, fmt.Length - 1)) & "}", cols(c).GetValue(i))
                If check > 0 AndAlso c >= check - 1 AndAlso c < n - 1 Then fail = fail OrElse CDbl(cols(c).GetValue(i)) > CDbl(cols(n - 1).GetValue(i))
            Next
            If check > 0 Then row(off + n) = If(fail, If(english, FailEn, FailCn), If(english, "OK", "合格"))
            rows.Add(row)
        Next
        Return rows
    End Function

    ''' <summary>A two-column table of names and values, for the design data and the load summary.</summary>
    Private Sub ItemTable(ByVal ReportDoc As Document, ByVal english As Boolean, ByVal names As String, ByVal values() As Object)
        WriteTable(ReportDoc, ArrayRows(english, If(english, "Item|Value", "项目|数值"), Nothing, 0, values.Length - 1, "G", 0, names.Split("|"c), values))
    End Sub

    ''' <summary>Heading 1 and the design conditions. Ring and ear silos have no skirt, so skirt = False drops its row.</summary>
    Private Sub DesignRows(ByVal ReportDoc As Document, ByVal english As Boolean, ByVal skirt As Boolean)
        Dim names As New Collections.Generic.List(Of String)(If(english, "Design pressure (MPa)|Max. vacuum (MPa)|Design temperature (°C)|Weld joint factor|Inside diameter Di (mm)|Corrosion allowance shell (mm)|Corrosion allowance skirt (mm)|Corrosion allowance cone (mm)|Corrosion allowance roof (mm)|Stored material|Basic wind pressure (Pa)|Terrain roughness category|Basic snow pressure (Pa)|Basic seismic acceleration|Design seismic group|Site class",
            "设计压力 P (MPa)|最大负压 (MPa)|设计温度 (℃)|焊缝系数|筒体内径 Di (mm)|仓体腐蚀余量 (mm)|裙座腐蚀余量 (mm)|锥体腐蚀余量 (mm)|仓顶腐蚀余量 (mm)|物料|基本风压 (Pa)|地面粗糙度类别|基本雪压 (Pa)|基本地震加速度|设计地震分组|场地土类别").Split("|"c))
        Dim values As New Collections.Generic.List(Of Object)(New Object() {P0, Pout, Temp, WeldFi, Di, Cmain, Cskirt, Cbot, Ctop, wuliaoName, WindP, GroundABC, Psnow, BasicAccelarate, DesignGroup, ChangDi})
        If Not skirt Then
            names.RemoveAt(6)
            values.RemoveAt(6)
        End If
        InsertTextBold(If(english, "1. Design Conditions", "1. 设计条件"), ReportDoc)
        ItemTable(ReportDoc, english, String.Join("|", names.ToArray()), values.ToArray())
    End Sub

    Public Sub DesignTable(ByVal ReportDoc As Document, ByVal WordApp As Application, Optional ByVal english As Boolean = False)
        DesignRows(ReportDoc, english, True)
    End Sub

    Public Sub DesignTBRein(ByVal ReportDoc As Document, ByVal WordApp As Application)
        DesignRows(ReportDoc, False, False)
    End Sub

    ''' <summary>The title, then segments 1..n: length (height for the cone), thickness and material.</summary>
    Public Sub MatTable(ByVal title As String, ByVal matName() As String, ByVal segL() As Double, ByVal deltn() As Double, ByVal n As Integer, ByVal ReportDoc As Document, ByVal WordApp As Application, Optional ByVal english As Boolean = False)
        InsertTextBold(title, ReportDoc)
        WriteTable(ReportDoc, ArrayRows(english, If(english, "Segment|Length/Height (mm)|Thickness (mm)|Material", "分段|长度/高度(mm)|厚度(mm)|材料"), "{0}", 1, n, "G", 0, segL, deltn, matName))
    End Sub

    ''' <summary>
    ''' Segments 1..Ntotal (Ntotal the roof) with their shell, material, attachment and operating
    ''' masses, and a total row. The first slash rows show the skirt's own value before a slash and the
    ''' cone's hung on it after; row1, when given, names row 1.
    ''' </summary>
    Private Sub MassRows(ByVal ReportDoc As Document, ByVal english As Boolean, ByVal slash As Integer, ByVal row1 As String)
        Dim shell(Ntotal), mat(Ntotal) As String
        For i As Integer = 1 To Ntotal
            shell(i) = If(i <= slash, m1steel(i).ToString("F1") & "/" & mIIbot(i).ToString("F1"), m1(i).ToString("F1"))
            mat(i) = If(i <= slash, "0/", "") & m2(i).ToString("F1")
        Next
        Dim rows As Collections.Generic.List(Of String()) = ArrayRows(english, If(english, "Segment|Shell mass (kg)|Material mass (kg)|Attachments (kg)|Operating mass (kg)", "分段|仓壳质量 m01-i (Kg)|物料质量 m02-i (Kg)|附件质量 (Kg)|操作质量 m-i (Kg)"), "{0}", 1, Ntotal, "F1", 0, shell, mat, m1add, m)
        If row1 IsNot Nothing Then rows(1)(0) = row1
        rows.Add(New String() {If(english, "Total", "合计"), m01.ToString("F1"), m02.ToString("F1"), m1add(0).ToString("F1"), m0.ToString("F1")})
        WriteTable(ReportDoc, rows)
    End Sub

    Public Sub MassTable(ByVal ReportDoc As Document, ByVal WordApp As Application, Optional ByVal english As Boolean = False)
        MassRows(ReportDoc, english, Nskirt, Nothing)
    End Sub

    ''' <summary>For Nskirt &lt; NBot: cone segments Nskirt..NBot all hang on skirt segment 1.</summary>
    Public Sub MassTable2(ByVal ReportDoc As Document, ByVal WordApp As Application)
        MassRows(ReportDoc, False, Nskirt, "1 (锥体" & Nskirt & "~" & NBot & "段)")
    End Sub

    Public Sub MassTBRein(ByVal ReportDoc As Document, ByVal WordApp As Application)
        MassRows(ReportDoc, False, 0, Nothing)
    End Sub

    Public Sub SeisLoadTable(ByVal ReportDoc As Document, ByVal WordApp As Application, Optional ByVal english As Boolean = False)
        WriteTable(ReportDoc, ArrayRows(english, If(english, "Segment|Mass m (kg)|Height h (mm)|m·h|m·h/Σm·h|Horizontal seismic force F (N)", "分段|质量 mi (Kg)|高度 hi (mm)|mihi|mihi/Σmkhk|水平地震力 Fi (N)"), "{0}", 1, Ntotal, "F1|F1|E3|F4|F1", 0, m, hci, mihi, mihimkhk, SeisForce))
    End Sub

    Public Sub WindLoadTable(ByVal ReportDoc As Document, ByVal WordApp As Application, Optional ByVal english As Boolean = False)
        WriteTable(ReportDoc, ArrayRows(english, If(english, "Segment|Length (mm)|Outside dia. (mm)|Height (mm)|fi|νi|φzi|K2i|Wind force P (N)|Wind moment Mw (N·mm)", "分段|段长 li (mm)|外径 Doi (mm)|段顶距地高度 (mm)|fi|νi|φzi|K2i|水平风力 Pi (N)|风弯矩 MwI-I (N·mm)"), "{0}", 1, Ntotal, "F0|F1|F0|F3|F3|F3|F3|F1|E3", 0, ShellL, WDei, H00it, Wfi, Wniu, Wfizi, WK2i, WindForce, MWind))
    End Sub

    ''' <summary>Sections 1-1..Ntotal-Ntotal; withVerticalSeis adds the vertical seismic force column.</summary>
    Public Sub MLoadTable(ByVal ReportDoc As Document, ByVal WordApp As Application, ByVal withVerticalSeis As Boolean, Optional ByVal english As Boolean = False)
        Dim heads As String = If(english, "Section|Operating mass m0 (kg)|Wind moment Mw (N·mm)|Seismic moment ME (N·mm)|Max. moment Mmax (N·mm)", "截面|操作质量 m0I-I (Kg)|风弯矩 MwI-I (N·mm)|地震弯矩 MEI-I (N·mm)|最大弯矩 MmaxI-I (N·mm)")
        If withVerticalSeis Then heads &= If(english, "|Vertical seismic force Fv (N)", "|垂直地震力 FvI-I (N)")
        WriteTable(ReportDoc, ArrayRows(english, heads, "{0}-{0}", 1, Ntotal, "F1|E3|E3|E3|F1", 0, m0II, MWind, MSeis, Mmax, SeisFvII))
    End Sub

    Public Sub MatLoadTable(ByVal ReportDoc As Document, ByVal WordApp As Application, Optional ByVal english As Boolean = False)
        WriteTable(ReportDoc, ArrayRows(english, If(english, "Section|Fill height hw (mm)|Vertical pressure Pv (MPa)|Horizontal pressure Ph (MPa)|Friction force Pf (N)", "截面|物料高度 hw (mm)|垂直压应力 Pv (MPa)|水平压应力 Ph (MPa)|摩擦力 Pf (N)"), "{0}-{0}", Nskirt + 1, Nskirt + Nmain, "F1|F4|F4|F2", 0, hw, PvII, PhII, PfII))
    End Sub

    ''' <summary>Shell sections in tension, checked against [σ]tφ = SigMainAN·WeldFi as the calculation does.</summary>
    Public Sub ShellSigZLTable(ByVal ReportDoc As Document, ByVal WordApp As Application, Optional ByVal english As Boolean = False)
        Dim allow(100) As Double
        For i As Integer = Nskirt + 1 To Nskirt + Nmain
            allow(i) = SigMainAN(i - Nskirt) * WeldFi
        Next
        WriteTable(ReportDoc, ArrayRows(english, If(english, "Section|σz1|σz2|σz3|σz4|σθ|σz (tension)|σ (combined)|Allowable [σ]tφ|Result", "截面|σz1|σz2|σz3|σz4|σθ|σz(组合轴向拉应力)|σ(组合拉应力)|[σ]tφ|结论"), "{0}-{0}", Nskirt + 1, Nskirt + Nmain, "F2", 7, SigZ1II, SigZ2II, SigZ3II, SigZ4II, SigTheta, SigZten, SigZLII, allow))
    End Sub

    Public Sub ShellSigCrTable(ByVal ReportDoc As Document, ByVal WordApp As Application, Optional ByVal english As Boolean = False)
        WriteTable(ReportDoc, ArrayRows(english, If(english, "Section|σz1|σz2|σz3|σz4|σz (compression)|Allowable [σ]cr|Result", "截面|σz1|σz2|σz3|σz4|σzcr(组合轴向压应力)|[σ]cr|结论"), "{0}-{0}", Nskirt + 1, Nskirt + Nmain, "F2", 5, SigZ1crII, SigZ2II, SigZ3II, SigZ4II, SigZCr, SigMainCr))
    End Sub

    Public Sub BotMatTable(ByVal ReportDoc As Document, ByVal WordApp As Application, Optional ByVal english As Boolean = False)
        WriteTable(ReportDoc, ArrayRows(english, If(english, "Section a-a|Da (mm)|hw (mm)|Az (mm)|hzc (mm)|Pv (MPa)|Ph (MPa)|Pn (MPa)|Mass below (kg)", "截面 a-a|Da (mm)|物料高度 (mm)|Az (mm)|hzc (mm)|Pva (MPa)|Pha (MPa)|Pna (MPa)|mca (Kg)"), "{0}-{0}", 1, NBot, "F1|F1|F1|F1|F5|F5|F5|F1", 0, DmaxBot, hwBotall, AzII, hzcII, Pvaa, Phaa, Pnaa, mcaa))
    End Sub

    ''' <summary>Cone sections, checked against SigBotAN·WeldFi as the calculation does.</summary>
    Public Sub BotStressTable(ByVal ReportDoc As Document, ByVal WordApp As Application, Optional ByVal english As Boolean = False)
        Dim allow(100) As Double
        For i As Integer = 1 To NBot
            allow(i) = SigBotAN(i) * WeldFi
        Next
        WriteTable(ReportDoc, ArrayRows(english, If(english, "Section a-a|Hoop σθ|Axial σz|Combined σ|Allowable [σ]tφ|Result", "截面 a-a|σθ|σz|σ|[σ]tφ|结论"), "{0}-{0}", 1, NBot, "F2", 3, SigthetaBot, SigZBot, Sigaa, allow))
    End Sub

    ''' <summary>Skirt sections 1-1..Nskirt-Nskirt; withOpening = 1 adds the h-h section of the opening.</summary>
    Public Sub SkirtTable(ByVal ReportDoc As Document, ByVal WordApp As Application, ByVal withOpening As Integer, Optional ByVal english As Boolean = False)
        Dim heads As String = If(english, "Section|D (mm)|δe (mm)|A (mm²)|Z (mm³)|Mmax (N·mm)|Mw (N·mm)|m0 (kg)|Fv (N)", "截面|Dis (mm)|δe (mm)|Asb (mm²)|Zsb (mm³)|MmaxI-I (N·mm)|MwI-I (N·mm)|m0I-I (Kg)|FvI-I (N)")
        Const fmts As String = "F1|F2|F1|E3|E3|E3|F1|F1"
        Dim rows As Collections.Generic.List(Of String()) = ArrayRows(english, heads, "{0}-{0}", 1, Nskirt, fmts, 0, DiS, Delte, Asb, Zsb, Mmax, MWind, m0upII, SeisFvII)
        If withOpening = 1 Then rows.Add(ArrayRows(english, heads, "h-h", 0, 0, fmts, 0, {Dism}, {Delte(khh)}, {Asm}, {Zsm}, {Mmaxhh}, {Mwindhh}, {m0hh}, {Fvhh})(1))
        WriteTable(ReportDoc, rows)
    End Sub

    ''' <summary>σ1 and σ2 of each skirt section against [σ]cr; the h-h section is checked against SigSkirtCr(1), as the calculation does.</summary>
    Public Sub SkirtStressTable(ByVal ReportDoc As Document, ByVal WordApp As Application, ByVal withOpening As Integer, Optional ByVal english As Boolean = False)
        Dim heads As String = If(english, "Section|σ1|σ2|Allowable [σ]cr|Result", "截面|σ1|σ2|[σ]cr|结论")
        Dim rows As Collections.Generic.List(Of String()) = ArrayRows(english, heads, "{0}-{0}", 1, Nskirt, "F2", 1, SigSkirt1, SigSkirt2, SigSkirtCr)
        If withOpening = 1 Then rows.Add(ArrayRows(english, heads, "h-h", 0, 0, "F2", 1, {SigShh(1)}, {SigShh(2)}, {SigSkirtCr(1)})(1))
        WriteTable(ReportDoc, rows)
    End Sub

    ''' <summary>The mass and load summary at the end of the skirt report.</summary>
    Public Sub MassLoadTable(ByVal ReportDoc As Document, ByVal WordApp As Application)
        Dim windSum As Double = 0
        For i As Integer = 1 To Ntotal
            windSum += WindForce(i)
        Next
        ItemTable(ReportDoc, False, "料仓质量 (Kg)|料仓操作质量 (Kg)|水平地震力 (N)|垂直地震力 (N)|底截面地震弯矩 (N·mm)|风水平推力 (N)|底截面风弯矩 (N·mm)|底截面最大弯矩 (N·mm)|雪载荷 (N)",
            New Object() {m01.ToString("F1"), m0.ToString("F1"), FE.ToString("F1"), SeisFv00.ToString("F1"), MSeis(1).ToString("E3"), windSum.ToString("F1"), MWind(1).ToString("E3"), Mmax(1).ToString("E3"), Ws.ToString("F1")})
    End Sub
End Module
