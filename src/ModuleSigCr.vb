''' <summary>
''' Computes a value Cr for a named material from two numbers, a1 and Et. CalCrMat reduces the grade
''' string to one of eleven curve keys and calls the matching curve function. The functions share no
''' state, so they can be called in any order. Each curve function splits at its own threshold on
''' a1. Below it, Cr = 2·a1·Et/3, a straight line through zero; at or above it, Cr is a constant
''' minus three decaying exponentials in a1. Every exponential coefficient is negative, so the
''' fitted branch rises with a1 and approaches its constant from below.
''' </summary>
Module ModuleSigCr
    ''' <summary>
    ''' Maps the grade name to a curve key, then calls that curve. A trailing "." on a stainless
    ''' grade selects the same curve as the plain name. Any grade not listed, including Nothing or
    ''' an empty string, falls through to Cr18Ni9.
    ''' </summary>
    Function CalCrMat(ByVal a1 As Double, ByVal Et As Double, ByVal Temprature As Double, ByVal Mat As String)
        Dim Cr As Double, a As String
        ' This first block sets the key only for non-aluminium grades. The aluminium names leave
        ' it unset here and are resolved by the block below.
        If Mat = "1060-H112" Or Mat = "1060-O" Or Mat = "3003-H112" Or Mat = "3003-O" Or Mat = "5052-H112" Or Mat = "5052-O" _
        Or Mat = "5A03-H112" Or Mat = "5A03-O" Then
        Else
            ' Six names (the Q235 variants, Q245R and 0Cr13) all share the Q235B curve; for
            ' example, Mat = "Q245R" gives key Q235B and calls CalCrQ235B.
            If Mat = "Q235-C" Or Mat = "Q235-B" Or Mat = "Q235-A.F" Or Mat = "Q235-A" Or Mat = "Q245R" Or Mat = "0Cr13" Then
                a = "Q235B"
            Else
                ' Q345R is the only name that reaches the 16MnR curve, so a key string need not
                ' equal the grade it serves.
                If Mat = "Q345R" Then
                    a = "16MnR"
                Else
                    If Mat = "Q370R" Then
                        a = "Q370R"
                    Else
                        If Mat = "0Cr18Ni9" Or Mat = "0Cr18Ni9." Then
                            a = "Cr18Ni9"
                        Else
                            ' Two different grades, each with and without the trailing dot, share
                            ' the Cr18Ni10Ti curve; the same pairing of four names happens for
                            ' Cr17Ni14Mo2 below.
                            If Mat = "0Cr18Ni10Ti" Or Mat = "0Cr18Ni10Ti." Or Mat = "0Cr17Ni12Mo2" Or Mat = "0Cr17Ni12Mo2." Then
                                a = "Cr18Ni10Ti"
                            Else
                                If Mat = "00Cr19Ni10" Or Mat = "00Cr19Ni10." Then
                                    a = "Cr19Ni10"
                                Else
                                    If Mat = "00Cr17Ni14Mo2" Or Mat = "00Cr17Ni14Mo2." Or Mat = "0Cr18Ni12Mo2Ti" Or Mat = "0Cr18Ni12Mo2Ti." Then
                                        a = "Cr17Ni14Mo2"
                                    Else
                                        a = "Cr18Ni9"
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Repeats the aluminium list so these grades get their own key. Every path through the two
        ' blocks assigns a key that matches one of the cases below, so Cr is always set.
        If Mat = "1060-H112" Or Mat = "1060-O" Or Mat = "3003-H112" Or Mat = "3003-O" Or Mat = "5052-H112" Or Mat = "5052-O" _
        Or Mat = "5A03-H112" Or Mat = "5A03-O" Then
            ' Each aluminium alloy puts both its -H112 and -O names on one curve, so the suffix
            ' does not change the result.
            If Mat = "1060-H112" Or Mat = "1060-O" Then
                a = "AL1060"
            Else
                If Mat = "3003-H112" Or Mat = "3003-O" Then
                    a = "AL3003"
                Else
                    If Mat = "5052-H112" Or Mat = "5052-O" Then
                        a = "AL5052"
                    Else
                        If Mat = "5A03-H112" Or Mat = "5A03-O" Then
                            a = "AL5A03"
                        Else
                            a = "AL1060"
                        End If
                    End If
                End If
            End If
        End If
        ' Only a1 and Et reach the curve, and the chosen function alone decides between its linear
        ' and fitted branches. Example: Mat = "Q345R" with a1 = 0.001 gives key 16MnR and about
        ' 132.53, whatever Et is.
        Select Case a
            Case "Q235B"
                Cr = CalCrQ235B(a1, Et)
            Case "16MnR"
                Cr = CalCr16MnR(a1, Et)
            Case "Q370R"
                Cr = CalCrQ370R(a1, Et)
            Case "Cr18Ni9"
                Cr = CalCrCr18Ni9(a1, Et)
            Case "Cr19Ni10"
                Cr = CalCrCr19Ni10(a1, Et)
            Case "Cr18Ni10Ti"
                Cr = CalCrCr18Ni10Ti(a1, Et)
            Case "Cr17Ni14Mo2"
                Cr = CalCr17Ni14Mo2(a1, Et)
            Case "AL1060"
                Cr = CalCrAL1060(a1, Et)
            Case "AL3003"
                Cr = CalCrAL3003(a1, Et)
            Case "AL5052"
                Cr = CalCrAL5052(a1, Et)
            Case "AL5A03"
                Cr = CalCrAL5A03(a1, Et)
        End Select
        Return Cr
    End Function
    '===================================================================================
    Function CalCrQ235B(ByVal a1 As Double, ByVal Et As Double)
        Dim Cr As Double
        ' The split is at 0.000765, inclusive. With a1 = 0.0003 and Et = 200000 the linear branch
        ' gives 2·0.0003·200000/3 = 40, while a1 = 0.000765 already uses the fit. Large a1 drives
        ' all exponentials to zero, so Cr approaches 164.
        If a1 >= 0.000765 Then
            ' The first two terms share the constant 0.00175, so together they act as a single
            ' term with coefficient 83.4693.
            Cr = 164 - (48.74 * System.Math.Exp(-a1 / 0.00175)) - (34.7293 * System.Math.Exp(-a1 / 0.00175)) - (82.14693 * System.Math.Exp(-a1 / 0.00033))
        Else
            Cr = 2 * a1 * Et / 3
        End If
        Return Cr
    End Function
    '16MnR------------------------------------------------------------------------------
    Function CalCr16MnR(ByVal a1 As Double, ByVal Et As Double)
        ' aa, bb and cc scale the three exponentials, dd, eb and ec are their decay lengths in a1,
        ' and p is the value Cr approaches as a1 grows; the later curve functions use the same
        ' layout.
        Dim Cr As Double, aa As Double, bb As Double, cc As Double
        aa = -67.99931 : bb = -68.57719 : cc = -21.77902
        Dim dd As Double, eb As Double, ec As Double
        dd = 0.00076 : eb = 0.00076 : ec = 0.0068
        Dim p As Double = 187.96673
        ' Et is used only in the linear branch, so above the threshold the result does not depend
        ' on Et. Each grade has its own threshold, and it must move together with that grade's
        ' coefficients.
        If a1 >= 0.001 Then
            ' dd equals eb, so the first two terms act as one with coefficient -136.5765. Worked
            ' at a1 = 0.001: -136.5765·0.26826 - 21.77902·0.86324 + 187.96673 ≈ 132.53.
            Cr = aa * System.Math.Exp(-a1 / dd) + bb * System.Math.Exp(-a1 / eb) + cc * System.Math.Exp(-a1 / ec) + p
        Else
            Cr = 2 * a1 * Et / 3
        End If
        Return Cr
    End Function
    '-------------------------------------------------------------------------
    Function CalCrQ370R(ByVal a1 As Double, ByVal Et As Double)
        Dim Cr As Double, aa As Double, bb As Double, cc As Double
        aa = -35.33993 : bb = -35.34026 : cc = -196.22176
        Dim dd As Double, eb As Double, ec As Double
        ' dd equals eb, so aa and bb merge into -70.68019. The short ec makes the cc term fade
        ' first, and large a1 approaches 231.8523, the highest limit among the eleven curves.
        dd = 0.00641 : eb = 0.00641 : ec = 0.00048
        Dim p As Double = 231.8523
        If a1 >= 0.001 Then
            Cr = aa * System.Math.Exp(-a1 / dd) + bb * System.Math.Exp(-a1 / eb) + cc * System.Math.Exp(-a1 / ec) + p
        Else
            Cr = 2 * a1 * Et / 3
        End If
        Return Cr
    End Function
    '计算铝合金材料计算结果----------------------------------------------------------
    Function CalCrAL1060(ByVal a1 As Double, ByVal Et As Double)
        Dim Cr As Double, aa As Double, bb As Double, cc As Double
        aa = -4.39038 : bb = -1.03533 : cc = -3.05088
        Dim dd As Double, eb As Double, ec As Double
        dd = 0.00349 : eb = 0.0233 : ec = 0.00034
        ' p = 11.93774 is the lowest limit of the eleven curves, and the threshold 0.0000901 below
        ' is the lowest threshold.
        Dim p As Double = 11.93774
        If a1 >= 0.0000901 Then
            Cr = aa * System.Math.Exp(-a1 / dd) + bb * System.Math.Exp(-a1 / eb) + cc * System.Math.Exp(-a1 / ec) + p
        Else
            Cr = 2 * a1 * Et / 3
        End If
        Return Cr
    End Function
    Function CalCrAL3003(ByVal a1 As Double, ByVal Et As Double)
        Dim Cr As Double, aa As Double, bb As Double, cc As Double
        aa = -5.68774 : bb = -9.18557 : cc = -15.17157
        Dim dd As Double, eb As Double, ec As Double
        dd = 0.00099 : eb = 0.01093 : ec = 0.00014
        Dim p As Double = 25.93386
        ' The threshold here is 0.0001. All three decay lengths differ, so no terms merge and each
        ' shapes a different range of a1.
        If a1 >= 0.0001 Then
            Cr = aa * System.Math.Exp(-a1 / dd) + bb * System.Math.Exp(-a1 / eb) + cc * System.Math.Exp(-a1 / ec) + p
        Else
            Cr = 2 * a1 * Et / 3
        End If
        Return Cr
    End Function
    Function CalCrAL5052(ByVal a1 As Double, ByVal Et As Double)
        Dim Cr As Double, aa As Double, bb As Double, cc As Double
        aa = -16.94525 : bb = -17.91198 : cc = -48.75422
        Dim dd As Double, eb As Double, ec As Double
        ' eb equals ec, so bb and cc merge into one term with coefficient -66.6662.
        dd = 0.00333 : eb = 0.00035 : ec = 0.00035
        Dim p As Double = 52.89178
        If a1 >= 0.0005 Then
            Cr = aa * System.Math.Exp(-a1 / dd) + bb * System.Math.Exp(-a1 / eb) + cc * System.Math.Exp(-a1 / ec) + p
        Else
            Cr = 2 * a1 * Et / 3
        End If
        Return Cr
    End Function

    Function CalCrAL5A03(ByVal a1 As Double, ByVal Et As Double)
        Dim Cr As Double, aa As Double, bb As Double, cc As Double
        aa = -59.85585 : bb = -58.4551 : cc = -20.6692
        Dim dd As Double, eb As Double, ec As Double
        ' dd equals eb, so aa and bb merge into -118.31095, which fades quickly because 0.0002 is
        ' short; beyond that the cc term and p = 52.6996 dominate.
        dd = 0.0002 : eb = 0.0002 : ec = 0.00752
        Dim p As Double = 52.6996
        If a1 >= 0.0005 Then
            Cr = aa * System.Math.Exp(-a1 / dd) + bb * System.Math.Exp(-a1 / eb) + cc * System.Math.Exp(-a1 / ec) + p
        Else
            Cr = 2 * a1 * Et / 3
        End If
        Return Cr
    End Function
    '-------------------------------------------------------------------------
    Function CalCrCr18Ni9(ByVal a1 As Double, ByVal Et As Double)
        Dim Cr As Double
        ' This curve subtracts positive literal coefficients instead of adding negative variables,
        ' but it has the same three-exponential form; at or above 0.00045, Cr tends to 148.72173.
        If a1 >= 0.00045 Then
            Cr = (148.72173 - (66.25425 * System.Math.Exp(-a1 / 0.00183)) - (65.256 * System.Math.Exp(-a1 / 0.000314927)) - (22.56153 * System.Math.Exp(-a1 / 0.03887)))
        Else
            Cr = 2 * a1 * Et / 3
        End If
        Return Cr
    End Function

    Function CalCrCr18Ni10Ti(ByVal a1 As Double, ByVal Et As Double)
        Dim Cr As Double, aa As Double, bb As Double, cc As Double
        aa = -56.3019 : bb = -22.36378 : cc = -32.63483
        Dim dd As Double, eb As Double, ec As Double
        dd = 0.0006 : eb = 0.03045 : ec = 0.0029
        Dim p As Double = 148.40901
        ' 0.0001 is the lowest threshold of the four Cr-Ni curves; at a1 = 0.0001 the fitted
        ' branch already applies, since the test is >=.
        If a1 >= 0.0001 Then
            Cr = aa * System.Math.Exp(-a1 / dd) + bb * System.Math.Exp(-a1 / eb) + cc * System.Math.Exp(-a1 / ec) + p
        Else
            Cr = 2 * a1 * Et / 3
        End If
        Return Cr
    End Function

    Function CalCrCr19Ni10(ByVal a1 As Double, ByVal Et As Double)
        Dim Cr As Double, aa As Double, bb As Double, cc As Double
        ' dd and eb are equal, so the aa and bb terms merge into one term with coefficient
        ' -38.66453.
        aa = -19.33225 : bb = -19.33228 : cc = -45.36306
        Dim dd As Double, eb As Double, ec As Double
        dd = 0.01271 : eb = 0.01271 : ec = 0.00153
        Dim p As Double = 140.0148
        ' The threshold 0.0004 is shared with CalCr17Ni14Mo2, whose coefficients have the same
        ' paired layout.
        If a1 >= 0.0004 Then
            Cr = aa * System.Math.Exp(-a1 / dd) + bb * System.Math.Exp(-a1 / eb) + cc * System.Math.Exp(-a1 / ec) + p
        Else
            Cr = 2 * a1 * Et / 3
        End If
        Return Cr
    End Function
    Function CalCr17Ni14Mo2(ByVal a1 As Double, ByVal Et As Double)
        Dim Cr As Double, aa As Double, bb As Double, cc As Double
        aa = -20.1602 : bb = -20.27204 : cc = -42.40276
        Dim dd As Double, eb As Double, ec As Double
        ' dd equals eb, so aa and bb merge into -40.43224; large a1 approaches 152.40366.
        dd = 0.01333 : eb = 0.01333 : ec = 0.00307
        Dim p As Double = 152.40366
        If a1 >= 0.0004 Then
            Cr = aa * System.Math.Exp(-a1 / dd) + bb * System.Math.Exp(-a1 / eb) + cc * System.Math.Exp(-a1 / ec) + p
        Else
            ' This is the linear branch found in every curve: a1 = 0 gives 0, and a negative a1
            ' gives a negative result.
            Cr = 2 * a1 * Et / 3
        End If
        Return Cr
    End Function
End Module
