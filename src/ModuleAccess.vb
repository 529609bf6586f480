' Reads lookup data from the Access file jb4735.mdb in the application's startup folder through
' the Jet OLE DB provider. Each lookup opens its own connection and closes it before returning.
' The Read* and FindMatName functions return 1-based string arrays and store their row count in a
' shared count field. The FillCob* routines then copy that many entries from the shared list
' arrays into a combo box, so a count must be set, and its list must hold the entries, before the
' matching fill runs. A checked radio button selects the 钢板 table and an unchecked one selects the
' 铝板 table for per-material values, and temperature-dependent values are interpolated linearly
' between columns read for fixed temperatures.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Math
Imports office = Microsoft.Office.Core
Imports word = Microsoft.Office.Interop.Word
Imports System.Globalization.CultureInfo
Imports vbe = Microsoft.Vbe.Interop


Module ModuleAccess
    '定义了材料数量
    Public MaterialNum As Integer, MediaNum As Integer, TubeNum As Integer, LsteelNum As Integer, SteelIDNum As Integer
    '定义了材料列表，设置为全局变量
    Public MaterialList(100) As String, MediaList(100) As String, TubeList(100) As String, LsteelList(100) As String, SteelIDList(100) As String

    ''' <summary>
    ''' Adds MaterialList in reverse order: with MaterialNum = 3, slots 3, 2 and 1 are added, so the
    ''' last entry read appears first. Unlike the other fill routines it also blanks the text, so
    ''' CheckCobBox sees no selection until one is made.
    ''' </summary>
    Sub FillCob(ByVal CobBox As System.Windows.Forms.ComboBox)
        '响应从Access中读取材料列表并填充材料选择的下拉列表。
        CobBox.Text = ""
        CobBox.Items.Clear()
        Dim i As Integer
        For i = 1 To MaterialNum
            CobBox.Items.Add(MaterialList(MaterialNum - i + 1))
        Next
    End Sub

    ''' <summary>
    ''' Adds MediaList slots 1 to MediaNum in order. It leaves the Text property untouched, unlike
    ''' FillCob.
    ''' </summary>
    Sub FillCobMedia(ByVal CobBox As System.Windows.Forms.ComboBox)
        '响应从Access中读取材料列表并填充材料选择的下拉列表。
        CobBox.Items.Clear()
        Dim i As Integer
        For i = 1 To MediaNum
            CobBox.Items.Add(MediaList(i))
        Next
    End Sub

    ''' <summary>
    ''' Adds TubeList slots 1 to TubeNum in order. When TubeNum is 0, the box is simply left empty.
    ''' </summary>
    Sub FillCobTube(ByVal CobBox As System.Windows.Forms.ComboBox)
        '响应从Access中读取材料列表并填充材料选择的下拉列表。
        CobBox.Items.Clear()
        Dim i As Integer
        For i = 1 To TubeNum
            CobBox.Items.Add(TubeList(i))
        Next
    End Sub

    ''' <summary>
    ''' Adds LsteelList slots 1 to LsteelNum in order, following the same pattern as the other fill
    ''' routines.
    ''' </summary>
    Sub FillCobLsteel(ByVal CobBox As System.Windows.Forms.ComboBox)
        '响应从Access中读取材料列表并填充材料选择的下拉列表。
        CobBox.Items.Clear()
        Dim i As Integer
        For i = 1 To LsteelNum
            CobBox.Items.Add(LsteelList(i))
        Next
    End Sub

    ''' <summary>
    ''' Adds SteelIDList slots 1 to SteelIDNum in order. ReadSteelID returns an array with 201
    ''' slots, so this count can exceed 100.
    ''' </summary>
    Sub FillCobSteelID(ByVal CobBox As System.Windows.Forms.ComboBox)
        '响应从Access中读取材料列表并填充材料选择的下拉列表。
        CobBox.Items.Clear()
        Dim i As Integer
        For i = 1 To SteelIDNum
            CobBox.Items.Add(SteelIDList(i))
        Next
    End Sub

    ''' <summary>
    ''' When nothing is chosen, this warns the user and puts the first item's text into the box. The
    ''' box must hold at least one item, because Items(0) on an empty list raises an exception. With
    ''' Option Strict Off, the Object item is converted to String implicitly.
    ''' </summary>
    Sub CheckCobBox(ByVal CobBox As System.Windows.Forms.ComboBox)
        If CobBox.Text = "" Then
            MsgBox("您未选择材料，程序默认选择列表第一个材料！")
            CobBox.Text = CobBox.Items(0)
        End If
    End Sub

    ''' <summary>
    ''' Finds the name in Table whose 材料类别 equals MatOld and whose 最小厚度 to 最大厚度 range contains delt;
    ''' when several rows match, the last one read wins. If nothing matches, the query is retried
    ''' with fixed thicknesses 60, 40, 36 and 16, in that order, stopping at the first that returns
    ''' a row. If none does, the result is Nothing. For example, delt = 75 with no row covering 75
    ''' retries at 60.
    ''' </summary>
    Function ChangeFeName(ByVal Table As String, ByVal MatOld As String, ByVal delt As Double) As String
        '根据设计厚度改变材料名称
        Dim ConnString As String, MatNameNew As String
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\jb4735.mdb"
        Dim conn As New OleDbConnection(ConnString)
        Dim sqlstr, sqlstr2 As String
        ' One connection is shared by the first query and every retry, and it is closed only after
        ' the last query that runs.
        conn.Open()
        ' The thickness is written into the SQL with the invariant culture's ToString, so a
        ' fraction always has a decimal point.
        sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and 最小厚度 <= " & delt.ToString(InvariantCulture) & " and 最大厚度 >= " & delt.ToString(InvariantCulture)
        Dim cmd As New OleDbCommand(sqlstr, conn)
        ' The OLE DB provider binds each ? placeholder by position, so this parameter name is not
        ' matched against any column.
        cmd.Parameters.AddWithValue("材料类别", MatOld)
        Dim reader As OleDbDataReader
        Dim NumString(100) As String
        Dim temp As Integer
        reader = cmd.ExecuteReader()
        ' Rows land in NumString from slot 1 upward, so at most 100 rows fit. temp ends one past
        ' the last slot filled.
        temp = 1
        Do While reader.Read() = True
            NumString(temp) = reader.Item(0)
            temp = temp + 1
            MatNameNew = NumString(temp - 1)
        Loop
        reader.Close()
        ' temp still being 1 means the query returned no rows. Only in that case is the next
        ' fallback thickness tried.
        If temp = 1 Then
            delt = 60
            ' The fallback thicknesses are whole numbers, so the plain ToString produces no
            ' decimal separator in the SQL.
            sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and 最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
            cmd = New OleDbCommand(sqlstr, conn)
            cmd.Parameters.AddWithValue("材料类别", MatOld)
            reader = cmd.ExecuteReader()
            temp = 1
            Do While reader.Read() = True
                NumString(temp) = reader.Item(0)
                temp = temp + 1
                MatNameNew = NumString(temp - 1)
            Loop
            reader.Close()
            If temp = 1 Then
                delt = 40
                sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and 最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
                cmd = New OleDbCommand(sqlstr, conn)
                cmd.Parameters.AddWithValue("材料类别", MatOld)
                reader = cmd.ExecuteReader()
                temp = 1
                Do While reader.Read() = True
                    NumString(temp) = reader.Item(0)
                    temp = temp + 1
                    MatNameNew = NumString(temp - 1)
                Loop
                reader.Close()
                If temp = 1 Then
                    delt = 36
                    sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and 最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
                    cmd = New OleDbCommand(sqlstr, conn)
                    cmd.Parameters.AddWithValue("材料类别", MatOld)
                    reader = cmd.ExecuteReader()
                    temp = 1
                    Do While reader.Read() = True
                        NumString(temp) = reader.Item(0)
                        temp = temp + 1
                        MatNameNew = NumString(temp - 1)
                    Loop
                    reader.Close()
                    If temp = 1 Then
                        delt = 16
                        sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and 最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
                        cmd = New OleDbCommand(sqlstr, conn)
                        cmd.Parameters.AddWithValue("材料类别", MatOld)
                        reader = cmd.ExecuteReader()
                        temp = 1
                        Do While reader.Read() = True
                            NumString(temp) = reader.Item(0)
                            temp = temp + 1
                            MatNameNew = NumString(temp - 1)
                        Loop
                        reader.Close()
                    End If
                End If
            End If
        End If
        conn.Close()
        Return MatNameNew
    End Function

    ''' <summary>
    ''' Performs the same range search as ChangeFeName, but its fallback thicknesses are 80, 10 and
    ''' 4.5, tried in that order. It returns Nothing if even 4.5 finds no row.
    ''' </summary>
    Function ChangeAlName(ByVal Table As String, ByVal MatOld As String, ByVal delt As Double) As String
        '根据设计厚度改变材料名称
        Dim ConnString As String, MatNameNew As String
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\jb4735.mdb"
        Dim conn As New OleDbConnection(ConnString)
        Dim sqlstr, sqlstr2 As String
        conn.Open()
        sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and 最小厚度 <= " & delt.ToString(InvariantCulture) & " and 最大厚度 >= " & delt.ToString(InvariantCulture)
        Dim cmd As New OleDbCommand(sqlstr, conn)
        cmd.Parameters.AddWithValue("材料类别", MatOld)
        Dim reader As OleDbDataReader
        Dim NumString(100) As String
        Dim temp As Integer
        reader = cmd.ExecuteReader()
        temp = 1
        Do While reader.Read() = True
            NumString(temp) = reader.Item(0)
            temp = temp + 1
            MatNameNew = NumString(temp - 1)
        Loop
        reader.Close()
        If temp = 1 Then
            delt = 80
            sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and 最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
            cmd = New OleDbCommand(sqlstr, conn)
            cmd.Parameters.AddWithValue("材料类别", MatOld)
            reader = cmd.ExecuteReader()
            temp = 1
            Do While reader.Read() = True
                NumString(temp) = reader.Item(0)
                temp = temp + 1
                MatNameNew = NumString(temp - 1)
            Loop
            reader.Close()
            If temp = 1 Then
                delt = 10
                sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and 最小厚度 <= " & delt.ToString & " and 最大厚度 >= " & delt.ToString
                cmd = New OleDbCommand(sqlstr, conn)
                cmd.Parameters.AddWithValue("材料类别", MatOld)
                reader = cmd.ExecuteReader()
                temp = 1
                Do While reader.Read() = True
                    NumString(temp) = reader.Item(0)
                    temp = temp + 1
                    MatNameNew = NumString(temp - 1)
                Loop
                reader.Close()
                If temp = 1 Then
                    delt = 4.5
                    ' 4.5 has a fraction, so the invariant culture is used to keep "4.5" with a
                    ' point in the SQL text, whatever the current culture.
                    sqlstr = "select 材料名称 from " & Table & " where 材料类别 = ? and 最小厚度 <= " & delt.ToString(InvariantCulture) & " and 最大厚度 >= " & delt.ToString(InvariantCulture)
                    cmd = New OleDbCommand(sqlstr, conn)
                    cmd.Parameters.AddWithValue("材料类别", MatOld)
                    reader = cmd.ExecuteReader()
                    temp = 1
                    Do While reader.Read() = True
                        NumString(temp) = reader.Item(0)
                        temp = temp + 1
                        MatNameNew = NumString(temp - 1)
                    Loop
                    reader.Close()
                End If
            End If
        End If
        conn.Close()
        Return MatNameNew
    End Function

    ''' <summary>
    ''' Chooses the table by the radio button: checked sends MatOld and delt to ChangeFeName with
    ''' 钢板, and unchecked sends them to ChangeAlName with 铝板.
    ''' </summary>
    Function ChangeName(ByVal MatOld As String, ByVal delt As Double, ByVal RadioB As System.Windows.Forms.RadioButton) As String
        '根据设计厚度改变材料名称
        Dim MatNameNew As String
        If RadioB.Checked Then
            MatNameNew = ChangeFeName("钢板", MatOld, delt)
        Else
            MatNameNew = ChangeAlName("铝板", MatOld, delt)
        End If
        Return MatNameNew
    End Function

    ''' <summary>
    ''' 从FEXZB表中读取材料名称，并且写了该表的记录数
    ''' </summary>
    Function FindMatName(ByVal Table As String, ByVal Title As String)
        '从FEXZB表中读取材料名称，并且写了该表的记录数
        Dim ConnString As String, SqlStr As String, cmd As OleDbCommand
        ' The query is "select distinct", so repeated values collapse into one entry. Rows are
        ' stored from slot 1, and MaterialNum becomes the number of rows read; three distinct
        ' values fill slots 1 to 3 and set MaterialNum = 3. With no declared return type, the
        ' String array is returned as Object.
        Dim NumString() As String
        Dim i As Integer
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\jb4735.mdb"
        Dim conn As New OleDbConnection(ConnString)
        SqlStr = "select distinct " & Title & " from " & Table
        Dim reader As OleDbDataReader
        conn.Open()
        cmd = New OleDbCommand(SqlStr, conn)
        ReDim NumString(100)
        reader = cmd.ExecuteReader()
        i = 1
        Do While reader.Read() = True
            NumString(i) = reader.Item(0)
            i = i + 1
        Loop
        MaterialNum = i - 1
        ' Closing the connection also closes the reader that is still open.
        conn.Close()
        Return NumString
    End Function

    ''' <summary>
    ''' Runs a count query first and then reads exactly that many rows from the plain select.
    ''' Duplicates are kept, in the order the provider returns them. count(Title) counts only
    ''' non-null values, while the select returns every row. MaterialNum is set before the rows are
    ''' read.
    ''' </summary>
    Function ReadMatName(ByVal Table As String, ByVal Title As String)
        '从FEXZB表中读取材料名称，并且写了该表的记录数
        Dim ConnString As String, SqlStr As String, SqlStr2 As String, cmd As OleDbCommand
        Dim NumString() As String
        Dim i, k As Integer
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\jb4735.mdb"
        Dim conn As New OleDbConnection(ConnString)
        SqlStr = "select " & Title & " from " & Table
        SqlStr2 = "select count(" & Title & ") from " & Table
        Dim reader As OleDbDataReader, reader2 As OleDbDataReader
        conn.Open()
        cmd = New OleDbCommand(SqlStr, conn)
        Dim cmd2 As New OleDbCommand(SqlStr2, conn)
        ' The count reader is closed before the second reader opens, because an OleDb connection
        ' allows only one open reader at a time.
        reader2 = cmd2.ExecuteReader()
        reader2.Read()
        k = reader2.Item(0)
        reader2.Close()
        MaterialNum = k
        ' Slots 1 to k are filled, so this array holds up to 100 entries.
        ReDim NumString(100)
        reader = cmd.ExecuteReader()
        For i = 1 To k
            reader.Read()
            NumString(i) = reader.Item(0)
        Next
        reader.Close()
        conn.Close()
        Return NumString
    End Function

    ''' <summary>
    ''' Follows the same count-then-read steps as ReadMatName, but stores the count in MediaNum.
    ''' </summary>
    Function ReadMediaName(ByVal Table As String, ByVal Title As String)
        '从FEXZB表中读取材料名称，并且写了该表的记录数
        Dim ConnString As String, SqlStr As String, SqlStr2 As String, cmd As OleDbCommand
        Dim NumString() As String
        Dim i, k As Integer
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\jb4735.mdb"
        Dim conn As New OleDbConnection(ConnString)
        SqlStr = "select " & Title & " from " & Table
        SqlStr2 = "select count(" & Title & ") from " & Table
        Dim reader As OleDbDataReader, reader2 As OleDbDataReader
        conn.Open()
        cmd = New OleDbCommand(SqlStr, conn)
        Dim cmd2 As New OleDbCommand(SqlStr2, conn)
        reader2 = cmd2.ExecuteReader()
        reader2.Read()
        k = reader2.Item(0)
        reader2.Close()
        MediaNum = k
        ReDim NumString(100)
        reader = cmd.ExecuteReader()
        For i = 1 To k
            reader.Read()
            NumString(i) = reader.Item(0)
        Next
        reader.Close()
        conn.Close()
        Return NumString
    End Function

    ''' <summary>
    ''' Follows the same count-then-read steps as ReadMatName, but stores the count in TubeNum.
    ''' </summary>
    Function ReadTubeName(ByVal Table As String, ByVal Title As String)
        '从FEXZB表中读取材料名称，并且写了该表的记录数
        Dim ConnString As String, SqlStr As String, SqlStr2 As String, cmd As OleDbCommand
        Dim NumString() As String
        Dim i, k As Integer
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\jb4735.mdb"
        Dim conn As New OleDbConnection(ConnString)
        SqlStr = "select " & Title & " from " & Table
        SqlStr2 = "select count(" & Title & ") from " & Table
        Dim reader As OleDbDataReader, reader2 As OleDbDataReader
        conn.Open()
        cmd = New OleDbCommand(SqlStr, conn)
        Dim cmd2 As New OleDbCommand(SqlStr2, conn)
        reader2 = cmd2.ExecuteReader()
        reader2.Read()
        k = reader2.Item(0)
        reader2.Close()
        TubeNum = k
        ReDim NumString(100)
        reader = cmd.ExecuteReader()
        For i = 1 To k
            reader.Read()
            NumString(i) = reader.Item(0)
        Next
        reader.Close()
        conn.Close()
        Return NumString
    End Function

    ''' <summary>
    ''' Follows the same count-then-read steps as ReadMatName, but stores the count in LsteelNum.
    ''' </summary>
    Function ReadLsteelName(ByVal Table As String, ByVal Title As String)
        '从FEXZB表中读取材料名称，并且写了该表的记录数
        Dim ConnString As String, SqlStr As String, SqlStr2 As String, cmd As OleDbCommand
        Dim NumString() As String
        Dim i, k As Integer
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\jb4735.mdb"
        Dim conn As New OleDbConnection(ConnString)
        SqlStr = "select " & Title & " from " & Table
        SqlStr2 = "select count(" & Title & ") from " & Table
        Dim reader As OleDbDataReader, reader2 As OleDbDataReader
        conn.Open()
        cmd = New OleDbCommand(SqlStr, conn)
        Dim cmd2 As New OleDbCommand(SqlStr2, conn)
        reader2 = cmd2.ExecuteReader()
        reader2.Read()
        k = reader2.Item(0)
        reader2.Close()
        LsteelNum = k
        ReDim NumString(100)
        reader = cmd.ExecuteReader()
        For i = 1 To k
            reader.Read()
            NumString(i) = reader.Item(0)
        Next
        reader.Close()
        conn.Close()
        Return NumString
    End Function

    ''' <summary>
    ''' Follows the same count-then-read steps as ReadMatName, but stores the count in SteelIDNum
    ''' and has room for 200 entries.
    ''' </summary>
    Function ReadSteelID(ByVal Table As String, ByVal Title As String)
        '从FEXZB表中读取材料名称，并且写了该表的记录数
        Dim ConnString As String, SqlStr As String, SqlStr2 As String, cmd As OleDbCommand
        Dim NumString() As String
        Dim i, k As Integer
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\jb4735.mdb"
        Dim conn As New OleDbConnection(ConnString)
        SqlStr = "select " & Title & " from " & Table
        SqlStr2 = "select count(" & Title & ") from " & Table
        Dim reader As OleDbDataReader, reader2 As OleDbDataReader
        conn.Open()
        cmd = New OleDbCommand(SqlStr, conn)
        Dim cmd2 As New OleDbCommand(SqlStr2, conn)
        reader2 = cmd2.ExecuteReader()
        reader2.Read()
        k = reader2.Item(0)
        reader2.Close()
        SteelIDNum = k
        ReDim NumString(200)
        reader = cmd.ExecuteReader()
        For i = 1 To k
            reader.Read()
            NumString(i) = reader.Item(0)
        Next
        reader.Close()
        conn.Close()
        Return NumString
    End Function

    ''' <summary>
    ''' Returns the TitleSigT column from the first row of Table whose TitleMaterial column equals
    ''' Material, converted to Double and returned as Object. Table and column names go into the SQL
    ''' text, and only Material is a parameter. With no matching row, reading Item(0) raises
    ''' InvalidOperationException; a DBNull value raises a conversion error. In both cases the
    ''' Finally still closes the connection.
    ''' </summary>
    Function ReadData(ByVal TitleSigT As String, ByVal TitleMaterial As String, ByVal Material As String, ByVal Table As String)
        Dim ConnString As String, SqlStr As String, da As OleDbCommand
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\jb4735.mdb"
        Dim conn As New OleDbConnection(ConnString)
        Dim reader As OleDbDataReader
        Dim TempString As String, Num As Double
        SqlStr = "select " & TitleSigT & " from " & Table & " where " & TitleMaterial & " = ?"
        conn.Open()
        Try
            da = New OleDbCommand(SqlStr, conn)
            da.Parameters.AddWithValue(TitleMaterial, Material)
            reader = da.ExecuteReader()
            reader.Read()
            Num = reader.Item(0)
            reader.Close()
        Finally
            conn.Close()
        End Try
        Return Num
    End Function

    ''' <summary>
    ''' Performs the same single-value lookup as ReadData but keeps the value as String. A DBNull
    ''' value makes the conversion to String raise an exception.
    ''' </summary>
    Function ReadString(ByVal TitleSigT As String, ByVal TitleMaterial As String, ByVal Material As String, ByVal Table As String)
        Dim ConnString As String, SqlStr As String, da As OleDbCommand
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\jb4735.mdb"
        Dim conn As New OleDbConnection(ConnString)
        Dim reader As OleDbDataReader
        Dim TempString As String, Member As String
        SqlStr = "select " & TitleSigT & " from " & Table & " where " & TitleMaterial & " = ?"
        conn.Open()
        Try
            da = New OleDbCommand(SqlStr, conn)
            da.Parameters.AddWithValue(TitleMaterial, Material)
            reader = da.ExecuteReader()
            reader.Read()
            Member = reader.Item(0)
            reader.Close()
        Finally
            conn.Close()
        End Try
        Return Member
    End Function

    ''' <summary>
    ''' Reads allowable stress columns for 20, 100, 150, 200, 250, 300 and 350 degrees from 钢板,
    ''' using one query per column. T at or below 20 takes the 20 value. Above 350, a warning is
    ''' shown and 0 is returned, because SigAT is never set.
    ''' </summary>
    Function CalFeSigA(ByVal CobBox As String, ByVal T As Double)
        Dim SigA20, SigA100, SigA200, SigA250, SigA300, SigA350, SigA400, SigA20s(10) As Double, i As Integer
        Dim SigAT As Double, Ts(10) As Double
        SigA20s(1) = ReadData("许用应力20", "材料名称", CobBox, "钢板")
        SigA20s(2) = ReadData("许用应力100", "材料名称", CobBox, "钢板")
        SigA20s(3) = ReadData("许用应力150", "材料名称", CobBox, "钢板")
        SigA20s(4) = ReadData("许用应力200", "材料名称", CobBox, "钢板")
        SigA20s(5) = ReadData("许用应力250", "材料名称", CobBox, "钢板")
        SigA20s(6) = ReadData("许用应力300", "材料名称", CobBox, "钢板")
        SigA20s(7) = ReadData("许用应力350", "材料名称", CobBox, "钢板")
        Ts(1) = 20
        Ts(2) = 100
        Ts(3) = 150
        Ts(4) = 200
        Ts(5) = 250
        Ts(6) = 300
        Ts(7) = 350
        If T <= 20 Then SigAT = SigA20s(1)
        If T > 350 Then MsgBox("设计温度过高！")
        If T > 20 And T <= 350 Then
            For i = 1 To 6
                ' Picks the segment where Ts(i) < T <= Ts(i+1) and interpolates. For T = 120 with
                ' 170 at 100 and 160 at 150, the result is 170 + (160 - 170) × 20 / 50 = 166. A T
                ' equal to a table temperature gets that column's value exactly.
                If T > Ts(i) And T <= Ts(i + 1) Then SigAT = SigA20s(i) + (SigA20s(i + 1) - SigA20s(i)) * (T - Ts(i)) / (Ts(i + 1) - Ts(i))
            Next
        End If
        Return SigAT
    End Function

    ''' <summary>
    ''' Reads allowable stress from 铝板 at 20, 65, 100, 150 and 200 degrees. T at or below 20 uses
    ''' the 20 value, and above 200 a warning is shown and 0 is returned.
    ''' </summary>
    Function CalAlSigA(ByVal CobBox As String, ByVal T As Double)
        Dim SigA20, SigA65, SigA100, SigA150, SigA200, SigA20s(10) As Double, i As Integer
        Dim SigAT As Double, Ts(10) As Double
        SigA20s(1) = ReadData("许用应力20", "材料名称", CobBox, "铝板")
        SigA20s(2) = ReadData("许用应力65", "材料名称", CobBox, "铝板")
        SigA20s(3) = ReadData("许用应力100", "材料名称", CobBox, "铝板")
        SigA20s(4) = ReadData("许用应力150", "材料名称", CobBox, "铝板")
        SigA20s(5) = ReadData("许用应力200", "材料名称", CobBox, "铝板")
        Ts(1) = 20
        Ts(2) = 65
        Ts(3) = 100
        Ts(4) = 150
        Ts(5) = 200
        If T <= 20 Then SigAT = SigA20s(1)
        If T > 200 Then MsgBox("设计温度过高！")
        If T > 20 And T <= 200 Then
            For i = 1 To 4
                ' For example, T = 80 falls in the 65 to 100 segment, so it is weighted by (80 -
                ' 65) / 35 between those two columns.
                If T > Ts(i) And T <= Ts(i + 1) Then SigAT = SigA20s(i) + (SigA20s(i + 1) - SigA20s(i)) * (T - Ts(i)) / (Ts(i + 1) - Ts(i))
            Next
        End If
        Return SigAT
    End Function

    Function CalSigA(ByVal CobBox As String, ByVal T As Double, ByVal RadioB As System.Windows.Forms.RadioButton)
        Dim SigA As Double
        If RadioB.Checked Then
            SigA = CalFeSigA(CobBox, T)
        Else
            SigA = CalAlSigA(CobBox, T)
        End If

        Return SigA
    End Function

    ''' <summary>
    ''' Reads modulus columns from 钢板 at 20, 100, 150, 200 and 250 degrees. Unlike the stress
    ''' functions, it clamps at both ends without a warning, so T = 300 returns the 250 value.
    ''' </summary>
    Function CalFeE(ByVal CobBox As String, ByVal T As Double)
        Dim E20, E100, E150, E200, E250, E20s(10) As Double, i As Integer
        Dim ET As Double, Ts(10) As Double
        E20s(1) = ReadData("弹性模量20", "材料名称", CobBox, "钢板")
        E20s(2) = ReadData("弹性模量100", "材料名称", CobBox, "钢板")
        E20s(3) = ReadData("弹性模量150", "材料名称", CobBox, "钢板")
        E20s(4) = ReadData("弹性模量200", "材料名称", CobBox, "钢板")
        E20s(5) = ReadData("弹性模量250", "材料名称", CobBox, "钢板")
        Ts(1) = 20
        Ts(2) = 100
        Ts(3) = 150
        Ts(4) = 200
        Ts(5) = 250
        If T <= 20 Then ET = E20s(1)
        If T > 250 Then ET = E20s(5)
        If T > 20 And T <= 250 Then
            For i = 1 To 4
                If T > Ts(i) And T <= Ts(i + 1) Then ET = E20s(i) + (E20s(i + 1) - E20s(i)) * (T - Ts(i)) / (Ts(i + 1) - Ts(i))
            Next
        End If
        Return ET
    End Function

    ''' <summary>
    ''' Reads eight modulus columns from 铝板, from 25 to 250 degrees; slot 1 holds the 25-degree
    ''' value despite the array's name. It clamps below 25 and above 250.
    ''' </summary>
    Function CalAlE(ByVal CobBox As String, ByVal T As Double)
        Dim E25, E50, E100, E125, E150, E175, E200, E250, E20s(10) As Double, i As Integer
        Dim ET As Double, Ts(10) As Double
        E20s(1) = ReadData("弹性模量25", "材料名称", CobBox, "铝板")
        E20s(2) = ReadData("弹性模量50", "材料名称", CobBox, "铝板")
        E20s(3) = ReadData("弹性模量100", "材料名称", CobBox, "铝板")
        E20s(4) = ReadData("弹性模量125", "材料名称", CobBox, "铝板")
        E20s(5) = ReadData("弹性模量150", "材料名称", CobBox, "铝板")
        E20s(6) = ReadData("弹性模量175", "材料名称", CobBox, "铝板")
        E20s(7) = ReadData("弹性模量200", "材料名称", CobBox, "铝板")
        E20s(8) = ReadData("弹性模量250", "材料名称", CobBox, "铝板")
        Ts(1) = 25
        Ts(2) = 50
        Ts(3) = 100
        Ts(4) = 125
        Ts(5) = 150
        Ts(6) = 175
        Ts(7) = 200
        Ts(8) = 250
        If T <= 25 Then ET = E20s(1)
        If T > 250 Then ET = E20s(8)
        If T > 25 And T <= 250 Then
            ' The search relies on Ts rising strictly, so exactly one segment matches any T
            ' between 25 and 250.
            For i = 1 To 7
                If T > Ts(i) And T <= Ts(i + 1) Then ET = E20s(i) + (E20s(i + 1) - E20s(i)) * (T - Ts(i)) / (Ts(i + 1) - Ts(i))
            Next
        End If
        Return ET
    End Function


    ''' <summary>
    ''' A checked radio button gives the 钢板 modulus, and an unchecked one gives the 铝板 modulus.
    ''' </summary>
    Function CalE(ByVal CobBox As String, ByVal T As Double, ByVal RadioB As System.Windows.Forms.RadioButton)
        Dim EE As Double
        If RadioB.Checked Then
            EE = CalFeE(CobBox, T)
        Else
            EE = CalAlE(CobBox, T)
        End If
        Return EE
    End Function

    ''' <summary>
    ''' Reads the 密度 column of the 钢板 row named CobBox, with no dependence on temperature.
    ''' </summary>
    Function CalFeRou(ByVal CobBox As String)
        Dim Rou As Double
        Rou = ReadData("密度", "材料名称", CobBox, "钢板")
        Return Rou
    End Function

    ''' <summary>
    ''' Reads the 密度 column of the 铝板 row named CobBox.
    ''' </summary>
    Function CalAlRou(ByVal CobBox As String)
        Dim Rou As Double
        Rou = ReadData("密度", "材料名称", CobBox, "铝板")
        Return Rou
    End Function

    ''' <summary>
    ''' A checked radio button gives the 钢板 density, and an unchecked one gives the 铝板 density.
    ''' </summary>
    Function CalRou(ByVal CobBox As String, ByVal RadioB As System.Windows.Forms.RadioButton)
        Dim Rou As Double
        If RadioB.Checked Then
            Rou = CalFeRou(CobBox)
        Else
            Rou = CalAlRou(CobBox)
        End If
        Return Rou
    End Function

    ''' <summary>
    ''' Reads 厚度负偏差 for the material from whichever table the radio button selects.
    ''' </summary>
    Function CalC2(ByVal CobBox As String, ByVal RadioB As System.Windows.Forms.RadioButton)
        Dim C2 As Double
        If RadioB.Checked Then
            C2 = ReadData("厚度负偏差", "材料名称", CobBox, "钢板")
        Else
            C2 = ReadData("厚度负偏差", "材料名称", CobBox, "铝板")
        End If
        Return C2
    End Function

    ''' <summary>
    ''' Reads 屈服强度 for the material from whichever table the radio button selects, as a single value
    ''' with no temperature input.
    ''' </summary>
    Function CalReL(ByVal CobBox As String, ByVal RadioB As System.Windows.Forms.RadioButton)
        Dim ReL As Double
        If RadioB.Checked Then
            ReL = ReadData("屈服强度", "材料名称", CobBox, "钢板")
        Else
            ReL = ReadData("屈服强度", "材料名称", CobBox, "铝板")
        End If
        Return ReL
    End Function

    ''' <summary>
    ''' Looks up 17 columns of the 地脚螺栓 row whose 螺栓规格 equals BoltID, using one query per column
    ''' over a single open connection. The values are then copied into module-level Bolt* fields.
    ''' Copying happens only after the loop, so an exception from any column leaves every Bolt*
    ''' field unchanged.
    ''' </summary>
    Sub ReadBolt(ByVal BoltID As String)
        '根据地脚螺栓的规格来从地脚螺栓数据库中读取实际需要的数据
        Dim ConnString As String, Boltstr As String, Boltsql As String, Boltda As OleDbCommand
        Dim Conn As OleDbConnection
        Dim Boltreader As OleDbDataReader

        Dim Bolt(18) As Double, BoltValueString(17) As String
        Dim TempString As String, i As Integer
        ' Slot 0 is empty so that column i lands in Bolt(i). This order must match the assignments
        ' below; for example, "DeltG" is slot 7 and goes to BoltDeltJin.
        BoltValueString = { _
            "", _
            "Lk", _
            "B", _
            "C", _
            "A", _
            "D", _
            "L3", _
            "DeltG", _
            "DeltC", _
            "DeltZ", _
            "L1", _
            "L5", _
            "L4", _
            "d2", _
            "d3", _
            "d4", _
            "M", _
            "CM" _
            }
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\jb4735.mdb"
        Conn = New OleDbConnection(ConnString)
        Conn.Open()
        Try
            For i = 1 To 17
                TempString = BoltValueString(i)
                ' The column name comes from the fixed list above, and only the bolt size is
                ' passed as a parameter.
                Boltsql = "select " & TempString & " from 地脚螺栓 where 螺栓规格 = ?"
                Boltda = New OleDbCommand(Boltsql, Conn)
                Boltda.Parameters.AddWithValue("螺栓规格", BoltID)
                Boltreader = Boltda.ExecuteReader()
                Boltreader.Read()
                ' The value is converted to Double. A missing row or a DBNull value raises an
                ' exception here, and the Finally then closes the connection.
                Bolt(i) = Boltreader.Item(0)
                Boltreader.Close()
            Next
        Finally
            Conn.Close()
        End Try
        ' Field names differ from column names in places: Lk goes to BoltLkJin, DeltG, DeltC and
        ' DeltZ go to BoltDeltJin, BoltDeltGai and BoltDeltDian, and M goes to BoltDmax.
        BoltLkJin = Bolt(1)
        BoltB = Bolt(2)
        BoltC = Bolt(3)
        BoltA = Bolt(4)
        BoltD = Bolt(5)
        BoltL3 = Bolt(6)
        BoltDeltJin = Bolt(7)
        BoltDeltGai = Bolt(8)
        BoltDeltDian = Bolt(9)
        BoltL1 = Bolt(10)
        BoltL5 = Bolt(11)
        BoltL4 = Bolt(12)
        Boltd2 = Bolt(13)
        Boltd3 = Bolt(14)
        Boltd4 = Bolt(15)
        BoltDmax = Bolt(16)
        BoltCM = Bolt(17)
    End Sub
End Module
