' Computes power and sample size for a one-sided z-test that compares two concordance correlations
' on Fisher's z scale. CalculatePower and CalculateSampleSize both fill a detail record passed
' ByRef. InputType 0 uses the two correlations directly as concordances. InputType 1 first calls
' SolveCorrelation to derive each concordance and its z-scale variance from a correlation plus
' scale and location shifts. The BigN sentinel is written into the result field before any checks,
' so every early exit leaves that field marked as having no result.
Imports System.Math

Friend Module CorrelationCalculator
    ' BigN is the sentinel for "no result": the value InverseTanhSafe returns out of range.
    Private ReadOnly Property BigN As Double = ConstantTable2.ConstantKeyValue(9)

    ''' <summary>
    ''' Turns a correlation into a concordance with bias factor 2/(v + 1/v + u²), then returns the
    ''' unscaled variance of its Fisher z. Example: v=1 and u=0 give a factor of 1, so concordance
    ''' equals rho, term2 and term3 vanish and the variance is 1, the same as input type 0. When
    ''' |rho| ≥ 1, variance stays BigN and concordance is left unchanged.
    ''' </summary>
    Public Sub SolveCorrelation(ByRef variance As Double, ByRef concordance As Double, rho As Double, scaleShift As Double, locationShift As Double)
        Dim rhoSq, biasFactor, concordanceSq, term1, term2, term3 As Double
        variance = BigN
        rhoSq = rho * rho
        If Abs(rho) < 1 Then
            biasFactor = 2 / (scaleShift + (1 / scaleShift) + (locationShift * locationShift))
            concordance = rho * biasFactor
            concordanceSq = concordance * concordance
            term1 = ((1 - rhoSq) * concordanceSq) / (1 - concordanceSq) / rhoSq
            Dim numerator As Double = 2 * locationShift * locationShift * (1 - concordance) * Pow(concordance, 3)
            Dim denominator As Double = rho * Pow(1 - concordanceSq, 2)
            term2 = numerator / denominator
            term3 = (concordanceSq * concordanceSq * locationShift * locationShift * locationShift * locationShift) / (2 * rhoSq * (1 - concordanceSq) * (1 - concordanceSq))
            variance = term1 + term2 - term3
        End If
    End Sub
    Public Sub CalculatePower(ByRef detail As PowerTypes.LinsConCorrDetailType)
        'z-test
        'Remember that the z transformation is Fisher's z. This is just coincidental.
        'Use of N-2 in denominator of Sig_z
        Dim seNull, seAlt As Double
        ' Results are preset to the sentinel so that any early Exit Sub reports no result.
        detail.Power = BigN
        detail.Beta = BigN
        ' Uses 1 - Alpha, so the test is one-sided.
        detail.Za = ApproximationMath.StandardNormalQuantile(1 - detail.Alpha)
        If Not (detail.N > 2) Then Exit Sub
        Dim inputType = detail.InputType

        If inputType = 0 Then
            detail.CCC0 = detail.Rho0
            detail.CCC1 = detail.Rho1
            seNull = Sqrt(1 / (detail.N - 2))   'Sig_z = Sqrt of var_z, var_z = 1/(N-2)
            seAlt = seNull
        ElseIf inputType = 1 Then
            SolveCorrelation(seNull, detail.CCC0, detail.Rho0, detail.V0, detail.U0)
            seNull = Sqrt(seNull / (detail.N - 2))
            SolveCorrelation(seAlt, detail.CCC1, detail.Rho1, detail.V1, detail.U1)
            seAlt = Sqrt(seAlt / (detail.N - 2))
        End If
        ' Any InputType other than 0 or 1 leaves both standard errors at 0 and exits here.
        If Not (seNull > 0 And seAlt > 0) Then Exit Sub
        Dim zNull, zAlt As Double
        zNull = NumericHelpers.InverseTanhSafe(detail.CCC0)
        zAlt = NumericHelpers.InverseTanhSafe(detail.CCC1)
        If zNull = BigN Or zAlt = BigN Then Exit Sub

        Dim zScore As Double
        ' Beta is the normal probability of this z-score, with the null critical value scaled by
        ' the null standard error and the difference standardised by the alternative standard
        ' error.
        zScore = (zNull - zAlt + detail.Za * seNull) / seAlt
        detail.Beta = ApproximationMath.StandardNormalCdf(zScore)
        detail.Power = 1 - detail.Beta
    End Sub
    Public Sub CalculateSampleSize(ByRef detail As PowerTypes.LinsConCorrDetailType)
        'z-test
        'Remember that the z transformation is Fisher's z. This is just coincidental.
        Dim seNull, seAlt As Double
        detail.N = BigN
        detail.Za = ApproximationMath.StandardNormalQuantile(1 - detail.Alpha)
        detail.Zb = ApproximationMath.StandardNormalQuantile(detail.Beta)
        Dim inputType = detail.InputType
        If inputType = 0 Then
            detail.CCC0 = detail.Rho0
            detail.CCC1 = detail.Rho1
            seNull = 1
            seAlt = 1
        ElseIf inputType = 1 Then
            SolveCorrelation(seNull, detail.CCC0, detail.Rho0, detail.V0, detail.U0)
            ' Unlike CalculatePower, the variance is not divided by N-2 here; that offset is added
            ' back as +2 at the end.
            seNull = Sqrt(seNull)
            SolveCorrelation(seAlt, detail.CCC1, detail.Rho1, detail.V1, detail.U1)
            seAlt = Sqrt(seAlt)
        End If

        If Not (seNull > 0 And seAlt > 0) Then Exit Sub
        Dim zNull = NumericHelpers.InverseTanhSafe(detail.CCC0)
        Dim zAlt = NumericHelpers.InverseTanhSafe(detail.CCC1)
        ' Equal z values would divide by zero below.
        If zNull = BigN Or zAlt = BigN Or zNull = zAlt Then Exit Sub
        detail.N = (-detail.Zb * seAlt + detail.Za * seNull) / (zNull - zAlt)
        ' Example: Alpha=0.05, Beta=0.2, InputType 0, CCC0=0, CCC1=0.5 give
        ' (1.645+0.842)/(0-0.549) ≈ -4.53, which squares to 20.5, rounds up to 21 and becomes 23
        ' after adding 2; the sign of the ratio is irrelevant once squared.
        detail.N = Ceiling(detail.N * detail.N) + 2
    End Sub

End Module
