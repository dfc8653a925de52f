' Same three solvers as the S-based version, for K, HW and CL. Here the spread is
' sqrt|P·(ConstantKeyValue(0) − P)| in place of S. Option Strict On makes every conversion in this
' file explicit. LoadInputs reads P from the slot the S-based loader uses for S.
Option Strict On
Option Explicit On
Module ValuationCalculator

    Private Enum theta
        Index0 = 0
        Alias0 = 0
        Index1
        Index2
        K
        M
        Index5
        P
        Index7
        N
    End Enum

    ''' <summary>
    ''' The HW² check runs before the spread is computed. A non-positive or NaN HW sets iError to
    ''' ConstantHashValue(1) and K to ConstantKeyValue(9), with no other work done.
    ''' </summary>
    Private Sub ComputeK(ByRef cr As PowerTypes.CRMeanType)

        Dim halfAlpha As Double
        Dim z As Double
        Dim numerator As Double
        Dim hwSquared As Double
        Dim prob As Double
        Dim C As Double

        cr.iError = ConstantTable2.ConstantHashValue(0)

        halfAlpha = (ConstantTable2.ConstantKeyValue(0) - cr.CL) / ConstantTable2.ConstantKeyValue(8)
        prob = ConstantTable2.ConstantKeyValue(0) - halfAlpha
        z = ApproximationMath.StandardNormalQuantile(prob)
        hwSquared = cr.HW * cr.HW

        If Not hwSquared > ConstantTable2.ConstantKeyValue(5) Then
            cr.iError = ConstantTable2.ConstantHashValue(1)
            cr.K = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        ' Abs keeps the square root defined when P lies outside the range where
        ' P·(ConstantKeyValue(0) − P) is non-negative.
        numerator = (Math.Sqrt(Math.Abs(cr.P * (ConstantTable2.ConstantKeyValue(0) - cr.P))) * z) ^ ConstantTable2.ConstantKeyValue(8)
        numerator /= hwSquared

        C = ((ConstantTable2.ConstantKeyValue(0) - cr.Rho) / cr.M + cr.Rho + cr.Rho * cr.COV * cr.COV) * numerator
        ' Rounding up means a fractional requirement always becomes the next whole count.
        cr.K = Math.Ceiling(C)

    End Sub

    Private Sub ComputeHalfWidth(ByRef cr As PowerTypes.CRMeanType)

        Dim halfAlpha As Double
        Dim z As Double
        Dim value As Double
        Dim prob As Double
        Dim spread As Double

        cr.iError = ConstantTable2.ConstantHashValue(0)

        halfAlpha = (ConstantTable2.ConstantKeyValue(0) - cr.CL) / ConstantTable2.ConstantKeyValue(8)
        prob = ConstantTable2.ConstantKeyValue(0) - halfAlpha
        z = ApproximationMath.StandardNormalQuantile(prob)
        Dim designEffect As Double = (ConstantTable2.ConstantKeyValue(0) - cr.Rho) / cr.M + cr.Rho + cr.Rho * cr.COV * cr.COV
        spread = Math.Sqrt(Math.Abs(cr.P * (ConstantTable2.ConstantKeyValue(0) - cr.P)))
        ' Dividing by K gives the squared half-width. Abs before the square root, as in ComputeK's
        ' spread, avoids a NaN from a negative product.
        value = designEffect * (spread * z) ^ ConstantTable2.ConstantKeyValue(8) / cr.K

        cr.HW = Math.Sqrt(Math.Abs(value))

    End Sub

    ''' <summary>
    ''' Inverts the same relation for CL, with spread² in place of S² in the denominator.
    ''' </summary>
    Private Sub ComputeConfidence(ByRef cr As PowerTypes.CRMeanType)

        Dim designEffect As Double
        Dim spread As Double
        Dim z As Double
        Dim tail As Double

        cr.iError = ConstantTable2.ConstantHashValue(0)

        designEffect = (ConstantTable2.ConstantKeyValue(0) - cr.Rho) / cr.M + cr.Rho + cr.Rho * cr.COV * cr.COV
        spread = Math.Sqrt(Math.Abs(cr.P * (ConstantTable2.ConstantKeyValue(0) - cr.P)))
        ' The ratio K·HW²/(spread²·design effect) is squared z. Abs keeps the square root defined
        ' when the design effect is negative.
        z = Math.Sqrt(Math.Abs(cr.K * cr.HW * cr.HW / (spread * spread * designEffect)))
        tail = ApproximationMath.StandardNormalCdf(z)
        ' Maps the CDF value back to a two-sided confidence level, using the same
        ' ConstantKeyValue(0) and ConstantKeyValue(8) that built halfAlpha.
        cr.CL = ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(8) * (tail - ConstantTable2.ConstantKeyValue(0))

    End Sub

    ''' <summary>
    ''' K is read last. The order doesn't matter because each assignment reads a different slot of
    ''' the same record.
    ''' </summary>
    Private Sub LoadInputs(ByRef index As Integer, ByRef cr As PowerTypes.CRMeanType, ByRef input As Double(,))

        cr.CL = input(ConstantTable2.ConstantHashValue(1), index)
        cr.HW = input(ConstantTable2.ConstantHashValue(2), index)
        cr.Rho = input(ConstantTable2.ConstantHashValue(6), index)
        cr.M = input(ConstantTable2.ConstantHashValue(7), index)
        cr.COV = input(ConstantTable2.ConstantHashValue(15), index)
        cr.P = input(ConstantTable2.ConstantHashValue(8), index)
        cr.K = input(ConstantTable2.ConstantHashValue(12), index)

    End Sub

End Module
