' Helpers for number formatting, rounding, lenient parsing, guarded logarithms, trigonometric and
' hyperbolic functions, log-gamma, min/max, and integer splitting. Nearly every literal comes from
' the ConstantTable2 arrays ConstantKeyValue and ConstantHashValue, so thresholds and fallback
' results depend on those entries. The decimal-truncation functions also read
' GlobalState.CacheLimit and GlobalState.PowerTable. Most functions stand alone, but several are
' built on others: GetNumberOrDefault feeds AbsoluteNumber and GetNumberNormalized, IsEvenValue
' feeds IsOddFlag and so SplitHalf, Log10Safe feeds ComputeMagnitude, LogBaseSafe feeds
' FindExactExponent, Atan2Safe feeds ArcSineSafe, and ArcSine feeds ArcCosine.
Option Strict Off
Option Explicit On
Imports System.Math

Partial Module NumericHelpers
    ''' <summary>
    ''' Formats a into text b and splits it around the decimal point, so d receives the digits after
    ''' the point and b keeps the part before it. Any "E" or "e" marker is cut out of b, and d is
    ''' reduced by the number of characters that followed the marker. b and d are outputs only, and
    ''' their earlier values are overwritten.
    ''' </summary>
    Public Sub SplitExponent(ByRef a As Double, ByRef b As String, ByRef d As Integer)
        Dim e As Integer
        Dim f As Integer
        b = Format(a, "")
        ' InStr returns 0 when no point is found, so the branch below depends on how that compares
        ' with ConstantHashValue(0).
        f = InStr(b, ".")
        If f > ConstantTable2.ConstantHashValue(0) Then
            ' The text after the point is read with CDbl and stored into the Integer d through an
            ' implicit conversion.
            d = CDbl(Right(b, Len(b) - f))
            b = Left(b, f - ConstantTable2.ConstantHashValue(1))
            ' The uppercase marker is searched for first and the lowercase one only on a miss, so
            ' either spelling is handled.
            f = InStr(b, "E")
            If f = 0 Then
                f = InStr(b, "e")
            End If
            If f > ConstantTable2.ConstantHashValue(0) Then
                ' e counts the characters after the marker. Joining the part before the marker
                ' with those e trailing characters drops the marker itself.
                e = Len(b) - f
                b = Left(b, f - ConstantTable2.ConstantHashValue(1)) & Right(b, e)
                d = d - e
            End If
        Else
            ' Without a decimal point, d starts from ConstantHashValue(0) and only the exponent
            ' adjustment below changes it.
            d = ConstantTable2.ConstantHashValue(0)
            f = InStr(b, "E")
            If f = 0 Then
                f = InStr(b, "e")
            End If
            If f > ConstantTable2.ConstantHashValue(0) Then
                e = Len(b) - f
                b = Left(b, f - ConstantTable2.ConstantHashValue(1)) & Right(b, e)
                d = d - e
            End If
            ' Leading "0" characters are stripped while InStr finds one at position
            ' ConstantHashValue(1). Each pass removes ConstantHashValue(12) characters from the
            ' front, which is a different entry from the one used in the "-0" loop.
            Do While InStr(b, "0") = ConstantTable2.ConstantHashValue(1)
                b = Right(b, Len(b) - ConstantTable2.ConstantHashValue(12))
            Loop
            ' A leading "-0" pair loses ConstantHashValue(1) characters from the front on each
            ' pass.
            Do While InStr(b, "-0") = ConstantTable2.ConstantHashValue(1)
                b = Right(b, Len(b) - ConstantTable2.ConstantHashValue(1))
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Scales a by a power f, offsets it by ConstantKeyValue(11) on the side matching its sign,
    ''' truncates with Fix, and divides f back out. f comes from GlobalState.PowerTable when b is at
    ''' or below CacheLimit, so any such b, negative ones included, must be a valid index into that
    ''' table. Larger b computes the power with Pow instead.
    ''' </summary>
    Public Function TruncateToDecimals(ByRef a As Double, ByRef b As Integer) As Double

        Dim f As Double

        If b <= GlobalState.CacheLimit Then
            f = GlobalState.PowerTable(b)
        Else
            f = Pow(ConstantTable2.ConstantKeyValue(20), b)
        End If

        ' Fix truncates toward zero, so subtracting the offset below the ConstantKeyValue(5) entry
        ' and adding it above keeps both signs symmetric. An input equal to that entry is returned
        ' as the entry itself.
        If a < ConstantTable2.ConstantKeyValue(5) Then
            TruncateToDecimals = Fix(a * f - ConstantTable2.ConstantKeyValue(11)) / f
        ElseIf a = ConstantTable2.ConstantKeyValue(5) Then
            TruncateToDecimals = ConstantTable2.ConstantKeyValue(5)
        Else
            TruncateToDecimals = Fix(a * f + ConstantTable2.ConstantKeyValue(11)) / f
        End If
    End Function

    ''' <summary>
    ''' Follows the same sign-dependent offset-then-Fix pattern as TruncateToDecimals, but with no
    ''' scaling.
    ''' </summary>
    Public Function RoundHalfAway(ByRef a As Double) As Double

        If a < ConstantTable2.ConstantKeyValue(5) Then
            RoundHalfAway = Fix(a - ConstantTable2.ConstantKeyValue(11))
        ElseIf a = ConstantTable2.ConstantKeyValue(5) Then
            RoundHalfAway = ConstantTable2.ConstantKeyValue(5)
        Else
            RoundHalfAway = Fix(a + ConstantTable2.ConstantKeyValue(11))
        End If
    End Function

    ''' <summary>
    ''' Works like TruncateToDecimals, but f is a Single, so the table or Pow value is narrowed and
    ''' the product a * f is formed in single precision before the offset is applied.
    ''' </summary>
    Public Function TruncateFloatToDecimals(ByRef a As Single, ByRef b As Integer) As Double

        Dim f As Single

        If b <= GlobalState.CacheLimit Then
            f = GlobalState.PowerTable(b)
        Else
            f = Pow(ConstantTable2.ConstantKeyValue(20), b)
        End If

        If a < ConstantTable2.ConstantKeyValue(5) Then
            TruncateFloatToDecimals = Fix(a * f - ConstantTable2.ConstantKeyValue(11)) / f
        ElseIf a = ConstantTable2.ConstantKeyValue(5) Then
            TruncateFloatToDecimals = ConstantTable2.ConstantKeyValue(5)
        Else
            TruncateFloatToDecimals = Fix(a * f + ConstantTable2.ConstantKeyValue(11)) / f
        End If
    End Function
    ''' <summary>
    ''' Takes the integer part of the base-10 log of |a| as an exponent and raises
    ''' ConstantKeyValue(20) to it. It then adds that power repeatedly until the running total
    ''' reaches a, or until ConstantHashValue(4) steps have been taken. An input equal to
    ''' ConstantKeyValue(5) short-circuits and returns ConstantKeyValue(0).
    ''' </summary>
    Public Function ComputeMagnitude(ByRef a As Double) As Double
        Dim b As Integer
        Dim f As Double
        Dim d As Double
        Dim e As Double
        If a = ConstantTable2.ConstantKeyValue(5) Then
            ComputeMagnitude = ConstantTable2.ConstantKeyValue(0)
            Exit Function
        End If
        e = Abs(a)
        ' Log10Safe yields ConstantKeyValue(9) for a non-positive argument, and Fix then drops the
        ' fraction toward zero.
        f = Fix(Log10Safe(e))
        ' find the exponent
        If a < ConstantTable2.ConstantKeyValue(0) Then f = f - ConstantTable2.ConstantKeyValue(0)
        f = Pow(ConstantTable2.ConstantKeyValue(20), f)
        d = f
        b = ConstantTable2.ConstantHashValue(0)

        ' The loop compares against the signed a rather than its absolute value, so for inputs on
        ' the low side it may end at once and return the bare power.
        While f < a And b < ConstantTable2.ConstantHashValue(4)
            f = f + d
            b = b + ConstantTable2.ConstantHashValue(1)
        End While
        ComputeMagnitude = f
    End Function
    ''' <summary>
    ''' Discards the sign and truncates |a|. It then goes up by ConstantHashValue(1) only when the
    ''' dropped fraction exceeds ConstantKeyValue(206).
    ''' </summary>
    Public Function RoundAbsToInt(ByRef a As Double) As Integer
        Dim e As Integer
        Dim d As Double
        d = Fix(Abs(a))
        If Abs(a) - d > ConstantTable2.ConstantKeyValue(206) Then
            e = CInt(d) + ConstantTable2.ConstantHashValue(1)
        Else
            e = d
        End If
        RoundAbsToInt = e
    End Function
    ''' <summary>
    ''' The implicit Double-to-Integer assignment rounds to the nearest integer, with ties going to
    ''' even, so e can land above or below a. It is raised only when it lands below: 2.7 becomes 3
    ''' and stays there, while 2.3 becomes 2 and then gets the ConstantHashValue(1) step. Values
    ''' outside the Integer range make the assignment throw.
    ''' </summary>
    Public Function CeilingToInt(ByRef a As Double) As Integer
        Dim e As Integer
        e = a
        If e < a Then e = e + ConstantTable2.ConstantHashValue(1)
        CeilingToInt = e
    End Function
    Public Function RoundToNearestInt(ByRef a As Double) As Integer
        Dim e As Integer
        Dim d As Integer

        ' Returns the Integer default of 0 when a equals ConstantKeyValue(9), or when |a| is not
        ' within ConstantKeyValue(280). NaN also exits here, because the comparison is false and
        ' Not turns it true.
        If a = ConstantTable2.ConstantKeyValue(9) Or Not (Math.Abs(a) <= ConstantTable2.ConstantKeyValue(280)) Then Exit Function

        If a >= ConstantTable2.ConstantKeyValue(5) Then
            ' On this side, Int floors a, and the fraction a - e is compared with
            ' ConstantKeyValue(11). On an exact tie, e Mod ConstantHashValue(2) is converted to
            ' Boolean, so a nonzero remainder takes the upper neighbour.
            e = Int(a)
            If a - e < ConstantTable2.ConstantKeyValue(11) Then
                d = e
            ElseIf a - e > ConstantTable2.ConstantKeyValue(11) Then
                d = e + ConstantTable2.ConstantHashValue(1)
            ElseIf e Mod ConstantTable2.ConstantHashValue(2) Then
                d = e + ConstantTable2.ConstantHashValue(1)
            Else
                d = e
            End If
        Else
            ' This side uses the implicit rounding conversion instead of Int, so e is not
            ' necessarily the floor of a, and the distance is taken with Math.Abs.
            e = a
            If Math.Abs(a - e) < ConstantTable2.ConstantKeyValue(11) Then
                d = e
            ElseIf Math.Abs(a - e) > ConstantTable2.ConstantKeyValue(11) Then
                d = e - ConstantTable2.ConstantHashValue(1)
            ElseIf e Mod ConstantTable2.ConstantHashValue(2) Then
                d = e - ConstantTable2.ConstantHashValue(1)
            Else
                d = e
            End If
        End If
        RoundToNearestInt = d
    End Function
    ''' <summary>
    ''' Int floors its argument, so for an input taking the first branch, such as 2.3, Int(-2.3) =
    ''' -3 and Abs gives 3, the ceiling. In the last branch, -2.3 floors to -3. Non-whole inputs
    ''' therefore move away from zero on both sides.
    ''' </summary>
    Public Function TruncateTowardZero(ByRef a As Double) As Double
        If a > ConstantTable2.ConstantKeyValue(5) Then
            TruncateTowardZero = Math.Abs(Int(-a))
        ElseIf a = ConstantTable2.ConstantKeyValue(5) Then
            TruncateTowardZero = ConstantTable2.ConstantKeyValue(5)
        Else
            TruncateTowardZero = Int(a)
        End If
    End Function
    ''' <summary>
    ''' Exchanges the two ByRef arguments through a temporary. SwapDoubleRefs and SwapDoublePair
    ''' behave identically for Double.
    ''' </summary>
    Public Sub SwapDoubles(ByRef a As Double, ByRef b As Double)
        Dim d As Double
        d = a
        a = b
        b = d
    End Sub
    Public Sub SwapDoubleRefs(ByRef a As Double, ByRef b As Double)
        Dim d As Double
        d = a
        a = b
        b = d
    End Sub
    ''' <summary>
    ''' Performs the same temporary-based exchange for Integer arguments, as SwapIntValues does.
    ''' </summary>
    Public Sub SwapInts(ByRef a As Integer, ByRef b As Integer)
        Dim d As Integer
        d = a
        a = b
        b = d
    End Sub
    Public Sub SwapIntValues(ByRef a As Integer, ByRef b As Integer)
        Dim d As Integer
        d = a
        a = b
        b = d
    End Sub
    Public Sub SwapDoublePair(ByRef a As Double, ByRef b As Double)
        Dim d As Double
        d = a
        a = b
        b = d
    End Sub

    ''' <summary>
    ''' Returns ConstantHashValue(1) for non-empty text that IsNumeric accepts, and
    ''' ConstantHashValue(0) otherwise. The length test stops IsNumeric from being reached for empty
    ''' text.
    ''' </summary>
    Public Function IsNumericText(ByRef a As String) As Integer
        If Len(a) > ConstantTable2.ConstantHashValue(0) Then
            If IsNumeric(a) Then
                IsNumericText = ConstantTable2.ConstantHashValue(1)
            Else
                IsNumericText = ConstantTable2.ConstantHashValue(0)
            End If
        Else
            IsNumericText = ConstantTable2.ConstantHashValue(0)
        End If
    End Function
    Public Function IsEvenValue(ByRef a As Integer) As Integer
        ' Divides a by ConstantKeyValue(8) in floating point and lets CInt round the quotient. It
        ' then multiplies by ConstantHashValue(2) and reports ConstantHashValue(1) when that
        ' product reproduces a.
        If CInt(a / ConstantTable2.ConstantKeyValue(8)) * ConstantTable2.ConstantHashValue(2) = a Then IsEvenValue = ConstantTable2.ConstantHashValue(1) Else IsEvenValue = ConstantTable2.ConstantHashValue(0)
    End Function
    Public Function IsOddFlag(ByRef a As Integer) As Integer
        ' Inverts the IsEvenValue flag by taking |flag - ConstantHashValue(1)|.
        IsOddFlag = Math.Abs(IsEvenValue(a) - ConstantTable2.ConstantHashValue(1))
    End Function
    ''' <summary>
    ''' d is a status output set to ConstantHashValue(1) on failure, in which case b becomes
    ''' ConstantKeyValue(9). On success, b = a converts implicitly under Option Strict Off.
    ''' </summary>
    Public Sub TryGetNumber(ByRef a As Object, ByRef b As Double, ByRef d As Integer)
        d = ConstantTable2.ConstantHashValue(0)
        If IsNumeric(a) Then
            b = a
        Else
            d = ConstantTable2.ConstantHashValue(1)
            b = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' Unlike TryGetNumber, this sets d to ConstantHashValue(0) on both paths, so it carries no
    ''' failure signal. Non-numeric input yields ConstantKeyValue(5).
    ''' </summary>
    Public Sub GetNumberOrDefault(ByRef a As Object, ByRef b As Double, ByRef d As Integer)
        d = ConstantTable2.ConstantHashValue(0)
        If IsNumeric(a) Then
            b = a
        Else
            b = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub
    ''' <summary>
    ''' a is an untyped ByRef Object, so any value goes through the same IsNumeric test before its
    ''' magnitude is taken.
    ''' </summary>
    Public Function AbsoluteNumber(ByRef a) As Double
        Dim b As Double
        Dim d As Integer
        GetNumberOrDefault(a, b, d)
        AbsoluteNumber = Math.Abs(b)
    End Function
    ''' <summary>
    ''' Forwards the string to GetNumberNormalized.
    ''' </summary>
    Public Function ParseAndNormalize(ByRef a As String) As Double
        ParseAndNormalize = GetNumberNormalized(a)
    End Function
    Public Function GetNumberNormalized(ByRef a) As Double
        Dim b As Double
        Dim d As Integer
        GetNumberOrDefault(a, b, d)
        ' A parsed value equal to ConstantKeyValue(9) is mapped onto ConstantKeyValue(5), so it
        ' matches the non-numeric fallback.
        If b = ConstantTable2.ConstantKeyValue(9) Then b = ConstantTable2.ConstantKeyValue(5)
        GetNumberNormalized = b
    End Function
    ''' <summary>
    ''' Takes the base-b log of a and tests whether a equals b raised to the floor of that log, plus
    ''' or minus one ConstantKeyValue(0) step, using exact Pow equality. The tests run in the order
    ''' floor plus a step, floor minus a step, then the floor itself, and the first match wins. If
    ''' none matches, the raw floating log is returned. A non-positive a returns
    ''' ConstantKeyValue(9).
    ''' </summary>
    Public Function FindExactExponent(ByVal a As Double, ByVal b As Double) As Double
        Dim d As Double
        Dim e As Double
        Dim f As Double
        Dim h As Double
        If a > ConstantTable2.ConstantKeyValue(5) Then
            d = LogBaseSafe(a, b)
            e = Int(d)
            f = e + ConstantTable2.ConstantKeyValue(0)
            h = e - ConstantTable2.ConstantKeyValue(0)
            If a = Pow(b, f) Then
                d = f
            ElseIf a = Pow(b, h) Then
                d = h
            ElseIf a = Pow(b, e) Then
                d = e
            End If
        Else
            d = ConstantTable2.ConstantKeyValue(9)
        End If
        FindExactExponent = d
    End Function

    ''' <summary>
    ''' A non-positive input returns the log of ConstantKeyValue(26) instead of the NaN or negative
    ''' infinity that Math.Log gives there.
    ''' </summary>
    Public Function NaturalLogSafe(ByRef a As Double) As Double
        If a > ConstantTable2.ConstantKeyValue(5) Then
            NaturalLogSafe = Log(a)
        Else
            NaturalLogSafe = Log(ConstantTable2.ConstantKeyValue(26))
        End If
    End Function
    ''' <summary>
    ''' Converts a natural log by dividing by ConstantKeyValue(642). A non-positive input returns
    ''' ConstantKeyValue(9).
    ''' </summary>
    Public Function Log10Safe(ByRef a As Double) As Double
        If a > ConstantTable2.ConstantKeyValue(5) Then
            Log10Safe = Log(a) / ConstantTable2.ConstantKeyValue(642)
        Else
            Log10Safe = ConstantTable2.ConstantKeyValue(9)
        End If
    End Function
    ''' <summary>
    ''' Both the value and the base must exceed ConstantKeyValue(5); otherwise ConstantKeyValue(9)
    ''' is returned.
    ''' </summary>
    Public Function LogBaseSafe(ByRef a As Double, ByRef b As Double) As Double
        If a > ConstantTable2.ConstantKeyValue(5) Then
            If b > ConstantTable2.ConstantKeyValue(5) Then
                LogBaseSafe = Math.Log(a) / Math.Log(b)
            Else
                LogBaseSafe = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            LogBaseSafe = ConstantTable2.ConstantKeyValue(9)
        End If
    End Function
    ''' <summary>
    ''' NaN and a handful of table entries get fixed answers built from sums of Log terms. Other
    ''' positive inputs are shifted upward to at least ConstantKeyValue(137), and the log of the
    ''' product of the skipped values is subtracted afterwards. The result is then evaluated as (x -
    ''' ConstantKeyValue(11)) * Log(x) - x + baseTerm plus a polynomial in 1/x² divided by x. The
    ''' Static locals are shared by every call, but each is assigned before being read, so no value
    ''' carries over.
    ''' </summary>
    Public Function LogGamma(ByRef a As Double) As Double
        Static logShift As Double
        Static seriesC8 As Double
        Static seriesC6 As Double
        Static baseTerm As Double
        Static seriesC5 As Double
        Static seriesC7 As Double
        Static x As Double
        Static invSquare As Double
        Dim d As Double
        Dim e As Double
        Dim f As Double
        Dim h As Double
        Dim i As Double
        Dim j As Double
        If System.Double.IsNaN(a) Then
            LogGamma = ConstantTable2.ConstantKeyValue(5)
        ElseIf a = ConstantTable2.ConstantKeyValue(5) Then
            LogGamma = ConstantTable2.ConstantKeyValue(5)
        ElseIf a = ConstantTable2.ConstantKeyValue(0) Then
            LogGamma = ConstantTable2.ConstantKeyValue(5)
        ElseIf a = ConstantTable2.ConstantKeyValue(8) Then
            LogGamma = ConstantTable2.ConstantKeyValue(5)
        ElseIf a = ConstantTable2.ConstantKeyValue(51) Then
            LogGamma = Log(ConstantTable2.ConstantKeyValue(8))
        ElseIf a = ConstantTable2.ConstantKeyValue(50) Then
            LogGamma = Log(ConstantTable2.ConstantKeyValue(8)) + Log(ConstantTable2.ConstantKeyValue(51))
        ElseIf a = ConstantTable2.ConstantKeyValue(154) Then
            LogGamma = Log(ConstantTable2.ConstantKeyValue(8)) + Log(ConstantTable2.ConstantKeyValue(51)) + Log(ConstantTable2.ConstantKeyValue(50))
        Else
            baseTerm = ConstantTable2.ConstantKeyValue(643)
            j = ConstantTable2.ConstantKeyValue(644)
            i = ConstantTable2.ConstantKeyValue(645)
            h = ConstantTable2.ConstantKeyValue(646)
            f = ConstantTable2.ConstantKeyValue(647)
            seriesC5 = ConstantTable2.ConstantKeyValue(648)
            seriesC6 = ConstantTable2.ConstantKeyValue(649)
            seriesC7 = ConstantTable2.ConstantKeyValue(650)
            seriesC8 = ConstantTable2.ConstantKeyValue(651)
            e = ConstantTable2.ConstantKeyValue(5)
            ' e was just set to ConstantKeyValue(5), which is the result for non-positive inputs.
            If a <= ConstantTable2.ConstantKeyValue(5) Then
                LogGamma = e
                Exit Function
            End If
            x = a
            logShift = ConstantTable2.ConstantKeyValue(5)
            If x < ConstantTable2.ConstantKeyValue(137) Then
                logShift = x
                ' logShift starts at the original x and multiplies in each shifted x that is still
                ' below the threshold. The first x to reach the threshold is left out of the
                ' product, and it is the value the series then uses.
                Do
                    x = x + ConstantTable2.ConstantKeyValue(0)
                    If x >= ConstantTable2.ConstantKeyValue(137) Then Exit Do
                    logShift = logShift * x
                Loop
                logShift = -Log(logShift)
            End If
            ' The nine coefficients are applied in Horner form in powers of invSquare, with
            ' seriesC8 as the constant term.
            invSquare = ConstantTable2.ConstantKeyValue(0) / (x * x)
            d = (j * invSquare + i) * invSquare + h
            d = ((((d * invSquare + f) * invSquare + seriesC5) * invSquare + seriesC6) * invSquare + seriesC7) * invSquare + seriesC8
            e = logShift + (x - ConstantTable2.ConstantKeyValue(11)) * Log(x) - x + baseTerm + d / x
            LogGamma = e
        End If
    End Function

    ''' <summary>
    ''' a acts as the numerator and b as the denominator. When b equals ConstantKeyValue(5), the
    ''' sign of a alone picks ConstantKeyValue(5), (652) or (653). Otherwise Atan(a / b) is used
    ''' directly for b above that entry, or shifted by ConstantKeyValue(228) or (318) according to
    ''' the sign of a.
    ''' </summary>
    Public Function Atan2Safe(ByRef a As Double, ByRef b As Double) As Double
        Dim d As Double
        If b = ConstantTable2.ConstantKeyValue(5) Then
            If a = ConstantTable2.ConstantKeyValue(5) Then
                d = ConstantTable2.ConstantKeyValue(5)
            ElseIf a > ConstantTable2.ConstantKeyValue(5) Then
                d = ConstantTable2.ConstantKeyValue(652)
            Else
                d = ConstantTable2.ConstantKeyValue(653)
            End If
        Else
            If b > ConstantTable2.ConstantKeyValue(5) Then
                d = Atan(a / b)
            ElseIf a >= ConstantTable2.ConstantKeyValue(5) Then
                d = ConstantTable2.ConstantKeyValue(228) + Atan(a / b)
            Else
                d = ConstantTable2.ConstantKeyValue(318) + Atan(a / b)
            End If
        End If
        Atan2Safe = d
    End Function

    Public Function ArcSineSafe(ByRef a As Double) As Double
        ' Inputs inside the closed range from ConstantKeyValue(49) to ConstantKeyValue(0) keep the
        ' Sqrt argument non-negative. Anything outside returns ConstantKeyValue(5).
        If ConstantTable2.ConstantKeyValue(49) <= a And a <= ConstantTable2.ConstantKeyValue(0) Then
            ArcSineSafe = Atan2Safe(a, Sqrt(ConstantTable2.ConstantKeyValue(0) - a * a))
        Else
            ArcSineSafe = ConstantTable2.ConstantKeyValue(5)
        End If
    End Function

    Public Function InverseTanhSafe(ByVal a As Double) As Double
        ' Only the open interval is accepted, which keeps both the Log argument and the divisor
        ' away from zero. Anything else returns ConstantKeyValue(9).
        If a > ConstantTable2.ConstantKeyValue(49) And a < ConstantTable2.ConstantKeyValue(0) Then
            InverseTanhSafe = Log((ConstantTable2.ConstantKeyValue(0) + a) / (ConstantTable2.ConstantKeyValue(0) - a)) / ConstantTable2.ConstantKeyValue(8)
        Else
            InverseTanhSafe = ConstantTable2.ConstantKeyValue(9)
        End If
    End Function

    ''' <summary>
    ''' Selector a picks one of six exponential or log formulas applied to b. d starts at
    ''' ConstantKeyValue(9) and keeps that value whenever a guard fails or a falls outside 1 to 6.
    ''' </summary>
    Public Function EvaluateHyperbolic(ByRef a As Integer, ByRef b As Double) As Double
        Dim d As Double
        Dim e As Integer

        d = ConstantTable2.ConstantKeyValue(9)

        e = a
        Select Case e
            Case 1
                ' The bound ConstantKeyValue(654) on |b| limits the size of the Exp results in
                ' cases 1 and 2.
                If Math.Abs(b) < ConstantTable2.ConstantKeyValue(654) Then
                    d = (Exp(b) - Exp(-b)) / ConstantTable2.ConstantKeyValue(8)
                End If
            Case 2
                If Math.Abs(b) < ConstantTable2.ConstantKeyValue(654) Then
                    d = (Exp(b) + Exp(-b)) / ConstantTable2.ConstantKeyValue(8)
                End If
            Case 3
                ' Beyond ConstantKeyValue(10) or below ConstantKeyValue(152), the ratio is
                ' replaced by the fixed entries ConstantKeyValue(0) and (49) instead of being
                ' computed from Exp.
                If b > ConstantTable2.ConstantKeyValue(10) Then
                    d = ConstantTable2.ConstantKeyValue(0)
                ElseIf b < ConstantTable2.ConstantKeyValue(152) Then
                    d = ConstantTable2.ConstantKeyValue(49)
                Else
                    d = (Exp(b) - Exp(-b)) / (Exp(b) + Exp(-b))
                End If
            Case 4
                ' Case 4 has no guard, since b * b plus ConstantKeyValue(0) is the Sqrt argument
                ' here.
                d = Log(b + Sqrt(b * b + ConstantTable2.ConstantKeyValue(0)))
            Case 5
                ' Case 5 needs b at or above ConstantKeyValue(0) so that the Sqrt argument stays
                ' non-negative.
                If b >= ConstantTable2.ConstantKeyValue(0) Then
                    d = Log(b + Sqrt(b * b - ConstantTable2.ConstantKeyValue(0)))
                End If
            Case 6
                If b > ConstantTable2.ConstantKeyValue(49) And b < ConstantTable2.ConstantKeyValue(0) Then
                    d = Log((ConstantTable2.ConstantKeyValue(0) + b) / (ConstantTable2.ConstantKeyValue(0) - b)) / ConstantTable2.ConstantKeyValue(8)
                End If
            Case Else
                d = ConstantTable2.ConstantKeyValue(9)
        End Select
        EvaluateHyperbolic = d
    End Function

    ''' <summary>
    ''' Inputs at or above ConstantKeyValue(5) use ConstantKeyValue(655) - ArcSine(a). Lower inputs
    ''' reflect through |a| and subtract that result from ConstantKeyValue(228).
    ''' </summary>
    Public Function ArcCosine(ByRef a As Double) As Double
        If a >= ConstantTable2.ConstantKeyValue(5) Then
            ArcCosine = ConstantTable2.ConstantKeyValue(655) - ArcSine(a)
        Else
            ArcCosine = ConstantTable2.ConstantKeyValue(228) - (ConstantTable2.ConstantKeyValue(655) - ArcSine(Math.Abs(a)))
        End If
    End Function
    Public Function ArcSine(ByRef a As Double) As Double
        ' Clamps at ConstantKeyValue(0) and (49) so the Sqrt below never sees a negative argument.
        ' The equality test against ConstantKeyValue(5) comes only after these clamps.
        If a >= ConstantTable2.ConstantKeyValue(0) Then
            ArcSine = ConstantTable2.ConstantKeyValue(655)
        ElseIf a <= ConstantTable2.ConstantKeyValue(49) Then
            ArcSine = ConstantTable2.ConstantKeyValue(656)
        ElseIf a = ConstantTable2.ConstantKeyValue(5) Then
            ArcSine = ConstantTable2.ConstantKeyValue(5)
        Else
            If a > ConstantTable2.ConstantKeyValue(5) Then
                ArcSine = Atan(a / Sqrt(ConstantTable2.ConstantKeyValue(0) - a * a))
            Else
                ' The negative side is computed on |a| and then negated, which keeps the function
                ' odd-symmetric.
                ArcSine = -(Atan(Abs(a) / Sqrt(ConstantTable2.ConstantKeyValue(0) - a * a)))
            End If
        End If
    End Function
    ''' <summary>
    ''' Ties return b, as in the other two-argument min and max helpers in this module.
    ''' </summary>
    Public Function MaxInt(ByVal a As Integer, ByVal b As Integer) As Integer
        If a > b Then
            MaxInt = a
        Else
            MaxInt = b
        End If
    End Function
    Public Function MinInt(ByVal a As Integer, ByVal b As Integer) As Integer
        If a < b Then
            MinInt = a
        Else
            MinInt = b
        End If
    End Function
    Public Function MaxFloatRef(ByRef a As Single, ByRef b As Single) As Single
        If a > b Then
            MaxFloatRef = a
        Else
            MaxFloatRef = b
        End If
    End Function
    Public Function MinDouble(ByVal a As Double, ByVal b As Double) As Double
        If a < b Then
            MinDouble = a
        Else
            MinDouble = b
        End If
    End Function
    Public Function MinOfTwoInts(ByVal a As Integer, ByVal b As Integer) As Integer
        If a < b Then
            MinOfTwoInts = a
        Else
            MinOfTwoInts = b
        End If
    End Function

    Public Function MinFloat(ByVal a As Single, ByVal b As Single) As Single
        If a < b Then
            MinFloat = a
        Else
            MinFloat = b
        End If
    End Function


    ''' <summary>
    ''' The strict &lt; keeps the earliest argument on ties. A NaN in a later argument is skipped
    ''' because the comparison is false, while a NaN in a is kept.
    ''' </summary>
    Public Function MinOfFourFloats(ByVal a As Single, ByVal b As Single, ByVal d As Single, ByVal e As Single) As Single
        Dim f As Single
        f = a
        If b < f Then f = b
        If d < f Then f = d
        If e < f Then f = e
        MinOfFourFloats = f
    End Function
    Public Function MaxDouble(ByVal a As Double, ByVal b As Double) As Double
        If a > b Then
            MaxDouble = a
        Else
            MaxDouble = b
        End If
    End Function
    Public Function MaxOfFourFloats(ByVal a As Single, ByVal b As Single, ByVal c As Single, ByVal d As Single) As Single
        Dim e As Single
        e = a
        If b > e Then
            e = b
        End If
        If c > e Then
            e = c
        End If
        If d > e Then
            e = d
        End If
        MaxOfFourFloats = e
    End Function

    Public Function MaxFloat(ByVal a As Single, ByVal b As Single) As Single
        If a > b Then
            MaxFloat = a
        Else
            MaxFloat = b
        End If
    End Function
    Public Function MaxOfThreeInts(ByVal a As Integer, ByVal b As Integer, ByVal c As Integer) As Integer
        Dim d As Integer
        d = a
        If b > d Then
            d = b
        End If
        If c > d Then
            d = c
        End If
        MaxOfThreeInts = d
    End Function

    Public Function MaxIntValue(ByVal a As Integer, ByVal b As Integer) As Integer
        If a > b Then
            MaxIntValue = a
        Else
            MaxIntValue = b
        End If
    End Function
    ''' <summary>
    ''' Returns |a| with a negative sign only when b is below ConstantKeyValue(5), so a b equal to
    ''' that entry gives the positive magnitude.
    ''' </summary>
    Public Function CopySign(ByRef a As Double, ByRef b As Double) As Double
        If b < ConstantTable2.ConstantKeyValue(5) Then
            CopySign = -Math.Abs(a)
        Else
            CopySign = Math.Abs(a)
        End If
    End Function
    ''' <summary>
    ''' Below ConstantKeyValue(93), a is rounded into an Integer and split into two halves. An odd
    ''' value gives b the rounded-up half and d one ConstantHashValue(1) step less, while an even
    ''' value gives both the same half. Larger values set b to Fix(a / ConstantKeyValue(8)) and d to
    ''' the rest, so b + d = a exactly.
    ''' </summary>
    Public Sub SplitHalf(ByRef a As Double, ByRef b As Double, ByRef d As Double)
        Dim e As Integer
        Dim f As Integer
        If a < ConstantTable2.ConstantKeyValue(93) Then
            e = a
            If IsOddFlag(e) <> 0 Then
                f = (e + ConstantTable2.ConstantHashValue(1)) \ ConstantTable2.ConstantHashValue(2)
                b = f
                d = f - ConstantTable2.ConstantHashValue(1)
            Else
                f = e \ ConstantTable2.ConstantHashValue(2)
                b = f
                d = f
            End If
        Else
            b = Fix(a / ConstantTable2.ConstantKeyValue(8))
            d = a - b
        End If
    End Sub
    ''' <summary>
    ''' Splits amount b over slots 1 to a of d; ReDim discards the old contents, and slot 0 stays
    ''' zero. a is expected to be positive, since b / a is converted to an Integer. The base share f
    ''' is lowered until f * a no longer exceeds b.
    ''' </summary>
    Public Sub DistributeAmount(ByRef a As Integer, ByRef b As Double, ByRef d() As Double)
        Dim e As Integer
        Dim f As Integer
        Dim h As Integer
        Dim j As Integer
        ReDim d(a)
        h = b
        f = b / a
        Do While f * a > b And f > ConstantTable2.ConstantHashValue(0)
            f = f - ConstantTable2.ConstantHashValue(1)
        Loop
        For e = ConstantTable2.ConstantHashValue(1) To a
            d(e) = f
            h = h - d(e)
        Next e
        j = a + a
        e = ConstantTable2.ConstantHashValue(1)
        ' h holds the amount left over after the equal shares. It is handed out one
        ' ConstantKeyValue(0) unit at a time from slot ConstantHashValue(1) upward, and the loop
        ' stops once h would fall below ConstantHashValue(0).
        Do While e <= j
            h = h - ConstantTable2.ConstantHashValue(1)
            If h < ConstantTable2.ConstantHashValue(0) Then Exit Do
            d(e) = d(e) + ConstantTable2.ConstantKeyValue(0)
            e = e + ConstantTable2.ConstantHashValue(1)
        Loop
    End Sub

    ''' <summary>
    ''' Returns the smaller Integer boxed as an Object, with ties returning b.
    ''' </summary>
    Public Function MinAsObject(ByRef a As Integer, ByRef b As Integer) As Object
        If a < b Then
            MinAsObject = a
        Else
            MinAsObject = b
        End If
    End Function
End Module
