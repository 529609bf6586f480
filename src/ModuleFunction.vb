' Numeric helpers over a stack of courses: wind coefficients chosen by a category string A to D
' and computed from polynomial or power fits, a piecewise seismic curve, running sums over a
' 1-based array of course lengths, mass and section formulas, degree-based trig and two label
' lookups. The height helpers fill arrays sized n + 1 and leave index 0 at zero. CalKmat, CalKHsrn
' and CalLkmat find courses by comparing running totals with a target level. DataArray and
' DataArrayMass parse RichTextBox text by writing it to ShellCourse.ini in the startup folder,
' reading it back and deleting it, so their calls must not overlap.
Option Strict Off
Option Explicit On 
Module ModuleFunction
	'风压系数---------------------------------
	Public Function WindKesai(ByVal ABC As String, ByVal q0 As Double, ByVal T1 As Double) As Object
        ' The result comes from a banded polynomial in q0 times T1 squared, after q0 is scaled by
        ' category, and is rounded to four places.
        Dim a As Double, b As Double, c As Double, d As Double, e As Double, f As Double, KESAI As Double
		Dim QT As Double, q0T1 As Double
		
		'-------------计算基本风压q0*T1-----------
		If ABC = "A" Then
			' Category B leaves q0 unchanged, while A, C and D scale it by 1.38, 0.62 and 0.32.
			' Any other string leaves QT at zero, so q0T1 is 0 and the result is 1.47.
			QT = q0 * 1.38
		ElseIf ABC = "B" Then 
			QT = q0
		ElseIf ABC = "C" Then 
			QT = q0 * 0.62
		ElseIf ABC = "D" Then 
			QT = q0 * 0.32
		End If
		
		' For category B with q0 = 0.5 and T1 = 2, q0T1 = 0.5 × 4 = 2, which falls in the first
		' band and gives 1.47.
		q0T1 = QT * Math.Pow(T1, 2)
		
		' Each band is a fifth-degree polynomial fit, and a value exactly on a boundary takes the
		' lower band. Above 30000 the value at 30000 is used.
		If q0T1 > 30000 Then q0T1 = 30000
		' Values of 10 or less take the constant 1.47, and so do zero and negative values.
		If q0T1 <= 10 Then
			KESAI = 1.47
		ElseIf q0T1 <= 100 And q0T1 >= 10 Then 
			a = 1.31492
			b = 0.0193
			c = - 0.000441518
			d = 6.69974E-06
			e = - 5.34474E-08
			f = 1.69478E-10
			KESAI = a + b * q0T1 + c * Math.Pow(q0T1, 2) + d * Math.Pow(q0T1, 3) + e * Math.Pow(q0T1, 4) + f * Math.Pow(q0T1, 5)
		ElseIf q0T1 <= 1000 And q0T1 > 100 Then 
			a = 1.66206
			b = 0.00251
			c = - 3.54911E-06
			d = 2.05688E-09
			e = 6.82044E-13
			f = - 8.3499E-16
			KESAI = a + b * q0T1 + c * Math.Pow(q0T1, 2) + d * Math.Pow(q0T1, 3) + e * Math.Pow(q0T1, 4) + f * Math.Pow(q0T1, 5)
		ElseIf q0T1 <= 10000 And q0T1 > 1000 Then 
			a = 2.07016
			b = 0.000594735
			c = - 1.5878E-07
			d = 2.59755E-11
			e = - 2.16022E-15
			f = 7.0E-20
			KESAI = a + b * q0T1 + c * Math.Pow(q0T1, 2) + d * Math.Pow(q0T1, 3) + e * Math.Pow(q0T1, 4) + f * Math.Pow(q0T1, 5)
		ElseIf q0T1 <= 30000 And q0T1 > 10000 Then 
			a = 3.03
			b = 5.8E-05
			c = - 7.0E-10
			' d, e and f are zero here, so this band reduces to a quadratic in q0T1 while still
			' using the shared fifth-degree formula.
			d = 0
			e = 0
			f = 0
			KESAI = a + b * q0T1 + c * Math.Pow(q0T1, 2) + d * Math.Pow(q0T1, 3) + e * Math.Pow(q0T1, 4) + f * Math.Pow(q0T1, 5)
		End If
		
		KESAI = System.Math.Round(KESAI, 4)
		WindKesai = KESAI
		
	End Function
	'niui---------------------------------------
	Public Function WindNiui(ByVal ABC As String, ByVal Hit As Double) As Object
        ' A fifth-degree polynomial in Hit, with coefficients chosen by category, is rounded to
        ' three places. A category string other than A to D leaves niui at 0.
        Dim a As Double, b As Double, c As Double, d As Double, e As Double, f As Double, niui As Double
		
		If ABC = "A" Then
			a = 0.77
			b = - 0.0053
			c = 0.000941667
			d = - 3.66667E-05
			e = 5.83333E-07
			f = - 3.33333E-09
			niui = a + b * Hit + c * Math.Pow(Hit, 2) + d * Math.Pow(Hit, 3) + e * Math.Pow(Hit, 4) + f * Math.Pow(Hit, 5)
		ElseIf ABC = "B" Then 
			' At Hit = 0 only the constant term remains, so category B gives 0.66.
			a = 0.66
			b = 0.00212
			c = 0.000645833
			d = - 3.08333E-05
			e = 5.41667E-07
			f = - 3.33333E-09
			niui = a + b * Hit + c * Math.Pow(Hit, 2) + d * Math.Pow(Hit, 3) + e * Math.Pow(Hit, 4) + f * Math.Pow(Hit, 5)
		ElseIf ABC = "C" Then 
			a = 0.42
			b = 0.0336
			c = - 0.0015
			d = 3.875E-05
			e = - 5.0E-07
			f = 2.5E-09
			niui = a + b * Hit + c * Math.Pow(Hit, 2) + d * Math.Pow(Hit, 3) + e * Math.Pow(Hit, 4) + f * Math.Pow(Hit, 5)
		ElseIf ABC = "D" Then 
			a = 0.3
			b = 0.03145
			c = - 0.00103
			d = 2.04167E-05
			e = - 2.08333E-07
			f = 8.33333E-10
			niui = a + b * Hit + c * Math.Pow(Hit, 2) + d * Math.Pow(Hit, 3) + e * Math.Pow(Hit, 4) + f * Math.Pow(Hit, 5)
		End If
		niui = System.Math.Round(niui, 3)
		WindNiui = niui
	End Function
	
	
	'niuiold------------------------------
	Public Function WindNiuiOld(ByVal ABC As String, ByVal Hit As Double) As Object
        ' The evaluation follows WindNiui but uses a different coefficient set for each category.
        ' Unknown categories also return 0.
        Dim a As Double, b As Double, c As Double, d As Double, e As Double, f As Double, niui As Double
		
		If ABC = "A" Then
			' At Hit = 0 this category gives 0.71091, which rounds to 0.711.
			a = 0.71091
            b = 0.00849
			c = - 0.000161115
            d = 1.52768E-06
            e = - 7.12446E-09
            f = 1.26695E-11
			niui = a + b * Hit + c * Math.Pow(Hit, 2) + d * Math.Pow(Hit, 3) + e * Math.Pow(Hit, 4) + f * Math.Pow(Hit, 5)
		ElseIf ABC = "B" Then 
			a = 0.6194
            b = 0.01239
			c = - 0.000244875
            d = 2.49118E-06
            e = - 1.22824E-08
            f = 2.28152E-11
			niui = a + b * Hit + c * Math.Pow(Hit, 2) + d * Math.Pow(Hit, 3) + e * Math.Pow(Hit, 4) + f * Math.Pow(Hit, 5)
		ElseIf ABC = "C" Then 
			a = 0.52464
            b = 0.01378
			c = - 0.000222368
            d = 1.93616E-06
            e = - 8.45783E-09
            f = 1.43358E-11
			niui = a + b * Hit + c * Math.Pow(Hit, 2) + d * Math.Pow(Hit, 3) + e * Math.Pow(Hit, 4) + f * Math.Pow(Hit, 5)
		ElseIf ABC = "D" Then 
			a = 0.37059
            b = 0.01923
			c = - 0.000335391
            d = 3.25577E-06
            e = - 1.55379E-08
            f = 2.8169E-11
			niui = a + b * Hit + c * Math.Pow(Hit, 2) + d * Math.Pow(Hit, 3) + e * Math.Pow(Hit, 4) + f * Math.Pow(Hit, 5)
		End If
		niui = System.Math.Round(niui, 3)
		WindNiuiOld = niui
	End Function
	
	'风阻系数-----------------------------
	Public Function WindFizi(ByVal hitH As Double) As Object
		' The result is a ninth-degree polynomial in hitH whose constant term is held in hit. It
		' is rounded to four places and then made positive.
		Dim hit As Double
		' Coef is indexed 1 to 9 to match the power of hitH; slots 0 and 10 stay unused.
		Dim Coef(10) As Double
		hit = 0.014
		Coef(1) = 1.08372
		Coef(2) = 6.36711
		Coef(3) = - 42.7385
		Coef(4) = 158.25174
		Coef(5) = - 359.1088
		Coef(6) = 501.73611
		Coef(7) = - 421.95767
		Coef(8) = 195.93254
		Coef(9) = - 38.58025
		
		Dim i As Integer
		Dim result As Double
		result = hit
		' At hitH = 0 every term vanishes and the result is 0.014.
		For i = 1 To 9
			result = result + Coef(i) * Math.Pow(hitH, i)
		Next i
		' Rounding happens before Abs, so a negative sum is returned as its positive magnitude.
		result = System.Math.Abs(System.Math.Round(result, 4))
		WindFizi = result
	End Function
	
	'风阻系数old---------------------------------
	Public Function WindFiziOld(ByVal hitH As Double) As Object
		' The scheme matches WindFizi but with the constant -2.17. At hitH = 0 the Abs step turns
		' that into 2.17.
		Dim hit As Double
        Dim Coef(10) As Double
		hit = - 2.17
		Coef(1) = 62.81841
		Coef(2) = - 730.86071
		Coef(3) = 4588.30831
		Coef(4) = - 17211.73611
		Coef(5) = 40440.91435
		Coef(6) = - 59944.44444
		Coef(7) = 54353.50529
		Coef(8) = - 27480.15873
		Coef(9) = 5924.82363
		
		Dim i As Integer
		Dim result As Double
		result = hit
		For i = 1 To 9
			result = result + Coef(i) * Math.Pow(hitH, i)
		Next i
		result = System.Math.Abs(System.Math.Round(result, 4))
		WindFiziOld = result
	End Function
	
	'Windfi-fi函数系数-----------------------------
	Public Function Windfi(ByVal ABC As String, ByVal Hit As Double) As Object
        ' Power law a times Hit to the power c. A, B, C and D are floored at 1.17, 1, 0.74 and
        ' 0.62, the values at 5 m.
        Dim a As Double, b As Double, fi As Double, c As Double

        ' A category other than A to D leaves fi at 0.
        If ABC = "A" Then
            a = 0.794
            c = 0.24
            ' For Hit = 100, 100 to the power 0.24 is about 3.02, so fi is about 2.40, which is
            ' above the floor.
            fi = a * Math.Pow(Hit, c)
            If fi < 1.17 Then
                fi = 1.17
            End If
        ElseIf ABC = "B" Then
            a = 0.479
            c = 0.32
            fi = a * Math.Pow(Hit, c)
            If fi < 1 Then
                fi = 1
            End If
        ElseIf ABC = "C" Then
            a = 0.224
            c = 0.44
            fi = a * Math.Pow(Hit, c)
            If fi < 0.74 Then
                fi = 0.74
            End If
        ElseIf ABC = "D" Then
            a = 0.0798
            c = 0.6
            fi = a * Math.Pow(Hit, c)
            If fi < 0.62 Then
                fi = 0.62
            End If

        End If
        fi = System.Math.Round(fi, 3)
        Windfi = fi
    End Function
    '地震计算系数---------------------------------
    Public Function Seisalf(ByVal alfmax As Double, ByVal Tg As Double, ByVal T As Double) As Object
        ' The curve in period T rises linearly below 0.1 and is flat at 1.319149 times alfmax up
        ' to Tg. It then decays with exponent 0.95 up to 5 Tg and falls linearly after that.
        Dim Alf As Double

        ' At T = 0.1 the rising line reaches 0.869149 + 0.45 = 1.319149 times alfmax, which meets
        ' the plateau.
        If T < 0.1 Then
            Alf = 8.69149 * alfmax * T + 0.45 * alfmax
        ElseIf T >= 0.1 And T < Tg Then
            Alf = 1.319149 * alfmax
        ElseIf T >= Tg And T < 5 * Tg Then
            ' With Tg = 0.4 and T = 0.8, Alf = 0.5^0.95 × 1.319149 × alfmax, about 0.683 alfmax.
            Alf = (Tg / T) ^ 0.95 * 1.319149 * alfmax
        ElseIf T >= 5 * Tg And T < 6 Then
            ' 0.28593831 equals 0.2^0.95 × 1.319149, so this branch starts at the value the decay
            ' branch reaches at T = 5 Tg.
            Alf = (0.28593831161245103 - 0.02375 * (T - 5 * Tg)) * alfmax
        Else
            ' When 5 Tg is below 6, any T of 6 or more keeps the linear branch's value at T = 6.
            Alf = (0.28593831161245103 - 0.02375 * (6 - 5 * Tg)) * alfmax
        End If
        Seisalf = Alf

    End Function
    '生成数组(DATA1)---------------------------------
    Public Function DataArray(ByVal RichT As System.Windows.Forms.RichTextBox) As Object
        ' Array(0) receives the count of values read, and Array(1) onward the values, so callers
        ' index from 1.
        Dim Array() As Double
        Dim n As Integer, nall As Integer
        Dim oriPoint As System.IO.File
        Dim FileReader As System.IO.StreamReader
        ' The file is created in the startup folder, overwritten if it exists, and deleted once
        ' reading ends.
        Dim objWriter As System.IO.StreamWriter = System.IO.File.CreateText(Application.StartupPath & "\ShellCourse.ini")

        Try
            objWriter.Write(RichT.Text)
        Catch PathE As Exception
            MsgBox(PathE.ToString, , )
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        objWriter.Close()

        ReDim Array(100)

        Try
            FileReader = oriPoint.OpenText(Application.StartupPath & "\ShellCourse.ini")
        Catch PathE As Exception
            MsgBox(PathE.ToString, , )
        End Try

        For n = 1 To 50
            Try
                Array(n) = FileReader.ReadLine
                ' With Option Strict Off, the string from ReadLine is converted to Double on
                ' assignment, so the comparison is numeric.
                If Array(n) = 0 Then
                    nall = n - 1
                    Exit For
                End If
            Catch PathE As Exception
                nall = n - 1
                Exit For
            End Try
        Next n
        Array(0) = nall
        Console.WriteLine("The end of the stream has been reached.")
        FileReader.Close()
        System.IO.File.Delete(Application.StartupPath & "\ShellCourse.ini")
        DataArray = Array
    End Function
    '生成数组(DATA1作为质量分布[-1])---------------------------------
    Public Function DataArrayMass(ByVal RichT As System.Windows.Forms.RichTextBox, ByVal n As Integer) As Object
        ' Exactly n values are read into Array(1) through Array(n), with no check for a
        ' terminator, and Array(0) stays 0. n must be at most 100, the upper bound of Array.
        Dim Array() As Double
        Dim nn As Integer
        'data1的数据输入
        Dim oriPoint As System.IO.File
        Dim FileReader As System.IO.StreamReader
        Dim objWriter As System.IO.StreamWriter = System.IO.File.CreateText(Application.StartupPath & "\ShellCourse.ini")

        Try
            objWriter.Write(RichT.Text)
        Catch PathE As Exception
            MsgBox(PathE.ToString, , )
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        objWriter.Close()

        ReDim Array(100)

        Try
            FileReader = oriPoint.OpenText(Application.StartupPath & "\ShellCourse.ini")
        Catch PathE As Exception
            MsgBox(PathE.ToString, , )
        End Try

        For nn = 1 To n
            Try
                Array(nn) = FileReader.ReadLine
            Catch PathE As Exception
                ' A line that fails conversion is stored as 0, and reading continues with the next
                ' line.
                Array(nn) = 0
            End Try
        Next nn
        Console.WriteLine("The end of the stream has been reached.")
        FileReader.Close()
        System.IO.File.Delete(Application.StartupPath & "\ShellCourse.ini")
        DataArrayMass = Array
    End Function
    '各点圈层计算高度H(i)---------------------------------
    Public Function Calhci(ByVal Array() As Double, ByVal n As Integer) As Object
        ' Hi(i) is the sum of lengths 1 through i minus half of length i, the midpoint of course
        ' i. Lengths 1000 and 2000 give Hi(1) = 500 and Hi(2) = 2000.
        Dim Hi(n + 1) As Double
        Dim i As Integer, j As Integer
        For i = 1 To n
            For j = 1 To i
                Hi(i) = Hi(i) + Array(j)
            Next j
            Hi(i) = Hi(i) - Array(i) / 2
        Next i
        Calhci = Hi
    End Function
    '筒体各圈顶点与裙座地面的距离H(i)--------------
    '---------------------------------
    Public Function CalH00it(ByVal Array() As Double, ByVal n As Integer, ByVal H0_0 As Double) As Object
        ' Hit(i) is the running total of lengths up to and including i, shifted by H0_0. Lengths
        ' 1000 and 2000 with H0_0 = 500 give 1500 and 3500.
        Dim Hit(n + 1) As Double
        Dim i As Integer, j As Integer
        For i = 1 To n
            Hit(i) = 0
            For j = 1 To i
                Hit(i) = Hit(i) + Array(j)
            Next j
            Hit(i) = Hit(i) + H0_0
        Next i
        CalH00it = Hit
    End Function
    '---------------------------------
    Public Function Calhit(ByVal Array() As Double, ByVal n As Integer) As Object
        ' This is the same running total as CalH00it without the offset, so lengths 1000 and 2000
        ' give 1000 and 3000.
        Dim Hit(n + 1) As Double
        Dim i As Integer, j As Integer
        For i = 1 To n
            Hit(i) = 0
            For j = 1 To i
                Hit(i) = Hit(i) + Array(j)
            Next j
        Next i
        Calhit = Hit
    End Function

    '某圈到塔顶垂直距离Hi---------------------------------
    Public Function CalHi(ByVal Array() As Double, ByVal n As Integer) As Object
        ' Hi(i) sums lengths i through n, so lengths 1000 and 2000 give Hi(1) = 3000 and Hi(2) =
        ' 2000.
        Dim Hi(n + 1) As Double
        Dim i As Integer, j As Integer
        For i = 1 To n
            For j = i To n
                Hi(i) = Hi(i) + Array(j)
            Next j
        Next i
        CalHi = Hi
    End Function
    '耐火砖圈的塔节的上面的第一圈Kmat---------------------------------
    Public Function CalKmat(ByVal Array() As Double, ByVal n As Integer, ByVal n_skirt As Integer, ByVal H_mat As Double) As Object
        ' The target is the total of the first n_skirt lengths plus H_mat. Kmat ends as one past
        ' the last running total below the target. Lengths 1000, 1000, 1000 with n_skirt = 1 and
        ' H_mat = 1500 give a target of 2500 and Kmat = 3. The result is 0 if the first total
        ' already reaches the target, and n + 1 if no total does.
        Dim Hi As Double, Lmat As Double, Kmat As Integer
        Dim i As Integer

        Hi = 0
        For i = 1 To n_skirt
            Hi = Hi + Array(i)
        Next i

        Lmat = 0
        For i = 1 To n
            Lmat = Lmat + Array(i)
            If Hi + H_mat > Lmat Then
                Kmat = i + 1
            End If
        Next i
        CalKmat = Kmat
    End Function
    '耐火砖起始段所在的筒节与起始段第一层---------------------------------
    Public Function CalKHsrn(ByVal Array() As Double, ByVal n As Integer, ByVal H_mat As Double) As Object
        ' Kh moves to i + 1 each time H_mat is at least the running total and is capped at n.
        ' Lengths 1000, 1000, 1000 give 2 for H_mat = 1500, and also 2 for exactly 1000.
        Dim Kh As Integer, sumH As Double
        Dim i As Integer
        Kh = 1
        sumH = 0
        For i = 1 To n
            sumH = sumH + Array(i)
            If H_mat >= sumH Then
                Kh = i + 1
                If Kh > n Then
                    Kh = n
                End If
            End If
        Next i
        CalKHsrn = Kh
    End Function
    '耐火砖部下圈Lkmat---------------------------------
    Public Function CalLkmat(ByVal Array() As Double, ByVal n_skirt As Integer, ByVal K_mat As Integer, ByVal H_mat As Double) As Object
        ' The result is H_mat plus the first n_skirt lengths minus the first K_mat - 1 lengths.
        ' With the CalKmat example (target 2500, K_mat = 3) this is 2500 - 2000 = 500. A K_mat of
        ' 0 or 1 subtracts nothing.
        Dim Hi As Double
        Dim Lkmat As Double, LLKmat As Double
        Dim i As Integer

        Hi = 0
        For i = 1 To n_skirt
            Hi = Hi + Array(i)
        Next i

        LLKmat = 0
        For i = 1 To K_mat - 1
            LLKmat = LLKmat + Array(i)
        Next i

        Lkmat = H_mat + Hi - LLKmat

        CalLkmat = Lkmat
    End Function
    '单层壳体筒节面积SM（直壳）---------------------------------
    Public Function CalSM(ByVal Di As Double, ByVal Delt As Double, ByVal L As Integer, ByVal Rou As Double) As Object
        ' The area of the ring between Di and Di + 2 Delt is multiplied by L, Rou and 1e-9. Di =
        ' 1000, Delt = 10, L = 1000 and Rou = 7850 give about 249.1. L is an Integer, so a
        ' fractional length is rounded to a whole number.
        Dim SM As Double
        SM = Math.PI * ((Di + Delt * 2) ^ 2 - Di ^ 2) / 4 * L * Rou * 0.000000001
        CalSM = SM
    End Function
    '单层壳体折锥面积（折壳）---------------------------------
    Public Function CalSMangle(ByVal Dmax As Double, ByVal Dmin As Double, ByVal Delt As Double, ByVal angle As Double, ByVal Rou As Double) As Object
        ' Both diameters grow by Delt before use, and Sin is this module's degree version, so
        ' angle is in degrees and is halved.
        Dim SMangle, a, b As Double
        Dmax = Dmax + Delt
        Dmin = Dmin + Delt
        a = Math.PI * (Dmax ^ 2) / 4 / Sin(angle / 2)
        b = Math.PI * (Dmin ^ 2) / 4 / Sin(angle / 2)
        SMangle = (a - b) * Delt * Rou * 0.000000001
        CalSMangle = SMangle
    End Function
    '耐火砖部分的质量Smat---------------------------------
    Public Function CalmatMangle(ByVal Di As Double, ByVal angle As Double, ByVal Rou As Double) As Object
        ' Tan is the module's degree version, so angle = 90 gives a tangent of 1 and the result is
        ' π Di³ / 24 × Rou × 1e-9.
        Dim Smat, a As Double
        a = Math.PI * Di ^ 3 / 24 / Tan(angle / 2)
        Smat = a * Rou * 0.000000001
        CalmatMangle = Smat

    End Function
    '各层段的面积SI(折壳)---------------------------------
    Public Function CalII(ByVal Di As Double, ByVal Delt As Double, ByVal C As Double) As Object
        ' With net thickness t = Delt - C, the result is π (Di + t)³ t / 8.
        Dim II As Double
        II = Math.PI * (Di + (Delt - C)) ^ 3 * (Delt - C) / 8
        CalII = II
    End Function
    '---------------------------------
    Public Function CalSkirtII(ByVal Di As Double, ByVal Delt As Double, ByVal C As Double, ByVal angle As Double, ByVal L As Double) As Object
        ' I1 is the net thickness, and I2 and s are Di widened and narrowed by L tan(angle), with
        ' angle in degrees. At angle = 0 both equal Di, and the formula reduces to π Di³ I1 / 8,
        ' the same form as CalII.
        Dim SkirtII, I1, I2, s As Double
        I1 = Delt - C
        I2 = Di + L * Tan(angle)
        s = Di - L * Tan(angle)
        SkirtII = Math.PI * (I2 ^ 2) * (s ^ 2) * I1 / (4 * (I2 + s))
        CalSkirtII = SkirtII
    End Function
    '得到傾斜角度---------------------------------
    Public Function Tan(ByVal angle As Double) As Object
        ' The angle is converted from degrees to radians before System.Math is called. Unqualified
        ' Tan, Sin and Cos calls in this module resolve to these wrappers.
        Dim tangle As Double
        tangle = System.Math.Tan(System.Math.PI * angle / 180)
        Tan = tangle
    End Function
    '---------------------------------
    Public Function Sin(ByVal angle As Double) As Object
        Dim sinangle As Double
        sinangle = System.Math.Sin(System.Math.PI * angle / 180)
        Sin = sinangle
    End Function
    '---------------------------------
    Public Function Cos(ByVal angle As Double) As Object
        Dim cosangle As Double
        cosangle = System.Math.Cos(System.Math.PI * angle / 180)
        Cos = cosangle
    End Function
    '计算Kp---------------------------------
    Public Function CalKp(ByVal text As String) As Double
        ' A selection label maps to a fixed value, and labels not listed return 0.
        Dim Kp As Double
        Select Case text
            Case "序号 3(1)"
                Kp = 0.03
            Case "序号 3(2)"
                Kp = 0.03
            Case "序号 4(1)"
                Kp = 0.03
            Case "序号 4(2)"
                Kp = 0.03
            Case "序号 10"
                Kp = 0.132
            Case "序号 11"
                Kp = 0.08
            Case "序号 12"
                Kp = 0.032
            Case "序号 13"
                Kp = 0.018
            Case "序号 14"
                Kp = 0.012
            Case "序号 15"
                Kp = 0.03
            Case Else
        End Select
        CalKp = Kp
    End Function
    '计算Zx---------------------------------
    Public Function CalZx(ByVal text As String) As Double
        ' Labels follow the same set as CalKp with their own values, and unlisted labels return 0.
        Dim Zx As Double
        Select Case text
            Case "序号 3(1)"
                Zx = 0.01
            Case "序号 3(2)"
                Zx = 0.01
            Case "序号 4(1)"
                Zx = 0.01
            Case "序号 4(2)"
                Zx = 0.01
            Case "序号 10"
                Zx = 0.05
            Case "序号 11"
                Zx = 0.041
            Case "序号 12"
                Zx = 0.019
            Case "序号 13"
                Zx = 0.018
            Case "序号 14"
                Zx = 0.014
            Case "序号 15"
                Zx = 0.01
            Case Else
        End Select
        CalZx = Zx
    End Function

End Module
