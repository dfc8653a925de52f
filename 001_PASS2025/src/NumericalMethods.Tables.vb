''' <summary>
''' The NumericalMethods routines that work on the PassStructures records (2x2 tables and the
''' moment record of ModelFormulas).
''' </summary>
Partial Module NumericalMethods

    ''' <summary>
    ''' Prepares a 2x2 table of counts for the proportion statistics. Cells: X11 successes and X12
    ''' failures in group 1, X21 successes and X22 failures in group 2 (N1 = X11 + X12,
    ''' N2 = X21 + X22). StatTail is the amount added to cells by the zero-cell rule ZeroMethod:
    ''' 0 adds it to every cell when any cell is zero, 1 adds it only to the cells that are zero,
    ''' 2 always adds it to every cell, any other value adds nothing. Afterwards StatScale and
    ''' StatShift are the two group proportions, P the pooled proportion, M1 and M2 the total
    ''' successes and failures, and StatCount is 1 (the table is marked as prepared).
    ''' </summary>
    Public Sub NormalizeTable(ByRef stats As PassStructures.SampleStats)
        Dim a As Double = stats.X11
        Dim b As Double = stats.X12
        Dim c As Double = stats.X21
        Dim d As Double = stats.X22
        Dim add As Double = stats.StatTail
        Dim anyZero As Boolean = (a = 0.0 OrElse b = 0.0 OrElse c = 0.0 OrElse d = 0.0)
        Select Case stats.ZeroMethod
            Case 0
                If anyZero Then
                    a += add : b += add : c += add : d += add
                End If
            Case 1
                If a = 0.0 Then a = add
                If b = 0.0 Then b = add
                If c = 0.0 Then c = add
                If d = 0.0 Then d = add
            Case 2
                a += add : b += add : c += add : d += add
        End Select
        Dim n1 As Double = a + b
        Dim n2 As Double = c + d
        stats.StatScale = If(n1 > 0.0, a / n1, 0.0)
        stats.StatShift = If(n2 > 0.0, c / n2, 0.0)
        stats.M1 = a + c
        stats.M2 = b + d
        stats.P = If(n1 + n2 > 0.0, (a + c) / (n1 + n2), 0.0)
        stats.StatCount = 1
    End Sub

    ''' <summary>
    ''' Integral of Phi(A + B z) phi(z) over z from stats.LowerBound to stats.UpperBound (the
    ''' probability that a normal variable with a normally varying mean falls below zero between
    ''' two quantiles; with infinite bounds it equals Phi(A / sqrt(1 + B^2))). stats.Tolerance is
    ''' the accuracy asked for.
    ''' </summary>
    Public Function IntegrateNormalCdfOverNormal(ByRef stats As PassStructures.MomentStats) As Double
        Dim a As Double = stats.A
        Dim b As Double = stats.B
        Dim lower As Double = Math.Max(stats.LowerBound, -40.0)
        Dim upper As Double = Math.Min(stats.UpperBound, 40.0)
        If upper <= lower Then Return 0.0
        Dim tol As Double = stats.Tolerance
        If Not (tol > 0.0) Then tol = 1.0E-10
        Dim f As Func(Of Double, Double) = Function(z As Double) NormalCdf(a + b * z) * Math.Exp(-0.5 * z * z) / 2.5066282746310002
        Return AdaptiveSimpson(f, lower, upper, tol, 50)
    End Function

End Module
