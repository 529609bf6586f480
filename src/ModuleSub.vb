''' <summary>
''' Gathers shared helpers for a Windows Forms calculation. InputTxt reads text-box input and, on
''' empty or non-numeric text, sets the Txterror flag declared outside this module; nothing here
''' clears it. The array helpers work on 1-based Double arrays and return new arrays, except CalSUM,
''' which writes the total into index 0 of the caller's array. The remaining routines build label
''' strings and RichTextBox lines, encode strings as Base64, or evaluate fixed polynomials.
''' </summary>
Module ModuleSub

    '输入文本输出数据
    Function InputTxt(ByVal Txt As System.Windows.Forms.TextBox, ByVal Message As String)
        ' Empty text appends Message as one line to the check file in the startup folder and sets
        ' Txterror. This branch never assigns InputTxt, so the function returns Nothing, which
        ' becomes 0 when converted to Double.
        If Txt.Text = "" Then
            Txterror = True
            Dim sw1 As System.IO.StreamWriter
            ' AppendText creates the file when it is absent and adds to it otherwise, so messages
            ' from successive checks accumulate.
            sw1 = System.IO.File.AppendText(Application.StartupPath & "\数据检查.ini")
            Try
                sw1.WriteLine(Message)

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Console.WriteLine("The end of the stream has been reached.")
            sw1.Close()

        Else
            Dim InputValue As Double
            Try
                ' Parsing follows the current culture. Text that is not a number shows a message,
                ' sets Txterror and returns 0.
                InputValue = CDbl(Txt.Text)
            Catch exx As Exception
                MsgBox("输入数据有误，可能是非数字！", , "料仓计算")
                Txterror = True
                InputValue = 0
            End Try
            InputTxt = InputValue
        End If
        Return InputTxt
    End Function
    '数组合并
    Function ArrayTotal(ByVal A() As Double, ByVal NA As Integer, ByVal B() As Double, ByVal NB As Integer)
        ' C has fixed bounds 0 to 100, and index 0 stays 0. With NA = 2 and NB = 3, C(1..2) =
        ' A(1..2) and C(3..5) = B(1..3). Any index outside an array is caught, and the function
        ' then returns Nothing.
        Dim C(100) As Double, I As Integer
        Try
            For I = 1 To NA
                C(I) = A(I)
            Next I
            For I = NA + 1 To NB + NA
                C(I) = B(I - NA)
            Next I
            Return C
        Catch ex As Exception
            ex.ToString()
            Exit Try
        End Try
    End Function
    '实现数组累加
    Function CalMII(ByVal Array() As Double, ByVal n As Integer)
        ' Suffix sums over 1-based input: arrayOut(I) = Array(I)+…+Array(n). With Array(1..3) =
        ' 1,2,3 the result is arrayOut(1..3) = 6,5,3, and indices 0 and n+1 stay 0.
        Dim arrayOut(n + 1) As Double, I As Integer, II As Integer
        For I = 1 To n
            For II = I To n
                arrayOut(I) = arrayOut(I) + Array(II)
            Next II
        Next I
        Return arrayOut
    End Function
    ''' <summary>
    ''' Prefix sums over a 0-based input, written 1-based: arrayOut(I) = Array(0)+…+Array(I-1). With
    ''' Array(0..2)=1,2,3 the result is arrayOut(1..3)=1,3,6.
    ''' </summary>
    Function CalMIIdown(ByVal Array() As Double, ByVal n As Integer)
        Dim arrayOut(n + 1) As Double, I As Integer, II As Integer
        For I = 1 To n
            For II = 1 To I
                arrayOut(I) = arrayOut(I) + Array(II - 1)
            Next II
        Next I
        Return arrayOut
    End Function

    '数组求和
    Sub CalSUM(ByVal Array() As Double, ByVal n As Integer, ByVal ndot As Integer)
        Dim I As Integer
        ' Arrays are reference types, so writing index 0 changes the caller's array even though it
        ' is passed ByVal. With Array(1..2) = 1.234, 2.345 and ndot = 2, the sum 3.579 rounds to
        ' 3.58.
        Array(0) = 0
        For I = 1 To n
            Array(0) = Array(0) + Array(I)
        Next I
        Array(0) = Math.Round(Array(0), ndot)
    End Sub

    '指数形式输出
    Function CalOutputE(ByVal a As Double, ByVal n As Integer) As String
        Dim a1 As Double, i As Integer, Power As Integer
        ' Tries exponents -49 to 49 until the absolute mantissa lies in [1, 10). For a = 12345 and
        ' n = 2, i = 5 gives 12345/10^4 = 1.2345 and the result "1.23E+4"; a = -0.005 gives
        ' "-5E-3". Zero never matches, so Power stays 0 and it prints as "0E+0".
        For i = -48 To 50
            a1 = a / 10 ^ (i - 1)
            If Math.Abs(a1) >= 1 And Math.Abs(a1) < 10 Then
                Power = i - 1
                Exit For
            End If
        Next i
        CalOutputE = Math.Round(a1, n).ToString & If(Power < 0, "E", "E+") & Power.ToString
    End Function

    '加入说明文字数据传递
    Function DataTransfer(ByVal Value As String, ByVal Introduction As String) As String
        ' Chr(13) & Chr(10) is CR LF, so the result is a header line of twelve dashes and
        ' Introduction, followed by Value on the next line.
        Return "------------" & Introduction & Chr(13) & Chr(10) & Value
    End Function
    Function TxtTransfer(ByVal Txt As System.Windows.Forms.TextBox, ByVal Introduction As String) As String
        Return "------------" & Introduction & Chr(13) & Chr(10) & Txt.Text
    End Function
    '----------------------------------------------------------------------------------
    Function DataTransferIntro(ByVal Value As String, ByVal Para As String, ByVal Introduction As String) As String
        ' The Intro pair builds "Para--Introduction", and the Value pair builds "Para=Value"; for
        ' example, Para = "t" and Value = "12" give "t=12".
        Return Para & "--" & Introduction
    End Function
    Function TxtTransferIntro(ByVal Txt As System.Windows.Forms.TextBox, ByVal Para As String, ByVal Introduction As String) As String
        Return Para & "--" & Introduction
    End Function
    '----------------------------------------------------------------------------------
    Function DataTransferValue(ByVal Value As String, ByVal Para As String, ByVal Introduction As String) As String
        Return Para & "=" & Value
    End Function
    Function TxtTransferValue(ByVal Txt As System.Windows.Forms.TextBox, ByVal Para As String, ByVal Introduction As String) As String
        Return Para & "=" & Txt.Text
    End Function
    '文字加密以及解密
    Function StrLock(ByVal pToEncrypt As String) As String
        ' Base64 of the bytes in the system default code page. StrPass reverses it only under the
        ' same code page.
        Return Convert.ToBase64String(Text.Encoding.Default.GetBytes(pToEncrypt))
    End Function
    Function StrPass(ByVal pToDeCrypt As String) As String
        ' Text that is not valid Base64 makes Convert.FromBase64String throw a FormatException,
        ' which is not caught here.
        Return Text.Encoding.Default.GetString(Convert.FromBase64String(pToDeCrypt))
    End Function

    '计算设计温度对应的弹性模量
    Function CalEMatTemp(ByVal Mat As String, ByVal Text As System.Windows.Forms.TextBox)
        Dim Eb As Double, ParaA As Double, ParaB As Double, ParaC As Double, ParaD As Double, ParaE As Double, ParaF As Double, Temp As Double
        ' Empty text only shows a message; as with the parse failure below, the function then
        ' returns Nothing.
        If Text.Text = "" Then
            MsgBox("请输入设计温度数值！")
        Else
            Try
                Temp = CDbl(Text.Text)
            Catch ex As Exception
                MsgBox("请输入设计温度数值！")
                Return Nothing
            End Try
            ' Only "Q235B" has coefficients; any other Mat leaves Eb at 0, so the result is 0.
            Select Case Mat
                Case "Q235B"
                    'Q235(A3)钢板的弹性模量
                    ParaA = 1925.17091 : ParaB = -0.56156 : ParaC = 0.01041 : ParaD = -0.0000857715 : ParaE = 0.000000251792 : ParaF = -0.000000000260312
                    ' Fifth-degree polynomial in temperature, rounded to a whole number and
                    ' multiplied by 100. At 0 degrees: 1925.17091 → 1925 → 192500.
                    Eb = ParaA + ParaB * Temp + ParaC * Temp ^ 2 + ParaD * Temp ^ 3 + ParaE * Temp ^ 4 + ParaF * Temp ^ 5
                    Eb = 100 * Math.Round(Eb, 0)
            End Select
            CalEMatTemp = Eb
        End If
    End Function

    ''' <summary>
    ''' Ninth-degree polynomial in bl using P1(0..9), then scaled by 1.01 and offset by 0.00029. At
    ''' bl = 0: 0.49749·1.01 + 0.00029 = 0.5027549.
    ''' </summary>
    Function CalCx(ByVal bl As Double)
        Dim P As Double, P1(0 To 10) As Double, ua As Double, I As Integer
        P1(0) = 0.49749 : P1(1) = 0.27052 : P1(2) = -1.67617 : P1(3) = -0.62137 : P1(4) = 5.6294 : P1(5) = -7.14688 : P1(6) = 4.40433 : P1(7) = -1.48608 : P1(8) = 0.26375 : P1(9) = -0.0193
        P = 0
        ' I - 1 runs from 0 to 9, so term k is P1(k)·bl^k, and bl^0 is 1 even when bl = 0.
        For I = 1 To 10
            P = P + P1(I - 1) * bl ^ (I - 1)
        Next I
        '封头壁厚偏差  
        P = P * 1.01 + 0.00029
        Return P
    End Function

    ''' <summary>
    ''' Same form and scaling as CalCx with its own coefficients; at bl = 0 it gives
    ''' 0.0000900813·1.01 + 0.00029 ≈ 0.000380982.
    ''' </summary>
    Function CalCy(ByVal bl As Double)
        Dim P As Double, P1(0 To 10) As Double, ua As Double, I As Integer
        P1(0) = 0.0000900813 : P1(1) = 0.0216 : P1(2) = -0.43626 : P1(3) = 2.35525 : P1(4) = -4.08379 : P1(5) = 3.62804 : P1(6) = -1.86074 : P1(7) = 0.55815 : P1(8) = -0.09113 : P1(9) = 0.00626
        P = 0
        For I = 1 To 10
            P = P + P1(I - 1) * bl ^ (I - 1)
        Next I
        '封头壁厚偏差  
        P = P * 1.01 + 0.00029
        Return P
    End Function

    '输出检查结果
    Sub OutPutCheck(ByVal rich As System.Windows.Forms.RichTextBox, ByVal PName As String, ByVal value As Double, ByVal Avalue As Double)
        ' Only a value strictly above the allowed value is reported as failing. An equal value
        ' takes the second branch.
        If value > Avalue Then
            rich.AppendText(PName & " = " & value.ToString & " MPa > 许用值 = " & Avalue.ToString + " MPa 不合格！" & vbCrLf)
        Else
            rich.AppendText(PName & " = " & value.ToString & " MPa < 许用值 = " & Avalue.ToString + " MPa" & vbCrLf)
        End If
    End Sub
    Sub OutPutCheckDelt(ByVal rich As System.Windows.Forms.RichTextBox, ByVal PName As String, ByVal value As Double, ByVal Avalue As Double)
        ' Compares a thickness in mm against the design value with the same strict test as
        ' OutPutCheck, so only a larger value asks for more thickness.
        If value > Avalue Then
            rich.AppendText(PName & " = " & value.ToString & " mm > 设计值 = " & Avalue.ToString + " mm 需要增加厚度！" & vbCrLf)
        Else
            rich.AppendText(PName & " = " & value.ToString & " mm < 设计值 = " & Avalue.ToString + " mm 合格" & vbCrLf)
        End If
    End Sub

    Sub OutPutData(ByVal rich As System.Windows.Forms.RichTextBox, ByVal PName As String, ByVal value As Double, ByVal unit As String)
        rich.AppendText(PName & " = " & value.ToString + " " + unit & vbCrLf)
    End Sub

    Sub OutPutString(ByVal rich As System.Windows.Forms.RichTextBox, ByVal PName As String)
        rich.AppendText(PName & vbCrLf)
    End Sub
    Sub OutPut(ByVal rich As System.Windows.Forms.RichTextBox, ByVal PName As String, ByVal value As String)
        rich.AppendText(PName & " = " & value & vbCrLf)
    End Sub

    ''' <summary>
    ''' Writes the relation as given without comparing anything; OutPutDaYu below does the same with
    ''' "&gt;".
    ''' </summary>
    Sub OutPutXiaoYu(ByVal rich As System.Windows.Forms.RichTextBox, ByVal PName As String, ByVal value As String)
        rich.AppendText(PName & " < " & value & vbCrLf)
    End Sub

    Sub OutPutDaYu(ByVal rich As System.Windows.Forms.RichTextBox, ByVal PName As String, ByVal value As String)
        rich.AppendText(PName & " > " & value & vbCrLf)
    End Sub

End Module
