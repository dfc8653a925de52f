' Derives the inputs and power of a two-group comparison of exponential hazard rates, with no
' margin or direction terms. ExpoCalculationsTrad fills an ExpoHazRateDiffType from one column of
' a2 and from LogRank, and ExpoZAlphaTrad turns Alpha into a z value. ExpoPowerTrad then uses
' per-group expected events from ExpectedEventCount to produce PowerTrial and BetaTrial.
' ExpoPowerTrad reads Gamma and ZAlpha from the record, so the other two must run on it first.
Imports System.Math

Friend Module HazardPowerCalculator
    ''' <summary>
    ''' Reads every input from column TotalRows of a2, and h2 depends on Haz2Type alone. Haz2Type
    ''' values other than 0 and table entry 2 leave h2, HR and Diff as the record held them.
    ''' </summary>
    Private Sub ExpoCalculationsTrad(ByRef Totn1t1 As Integer, _
                                             ByRef Totn1t2 As Integer, _
                                             ByRef TotalRows As Integer, _
                                             ByRef ExpoHazRateDiff As PowerTypes.ExpoHazRateDiffType, _
                                             ByRef a2 As Double(,), _
                                             ByRef LogRank As PowerTypes.PASSLogRankType)

        Dim Integer1 As Integer

        Totn1t1 = ConstantTable2.ConstantHashValue(0)
        Totn1t2 = ConstantTable2.ConstantHashValue(0)

        ExpoHazRateDiff.EntryParm = LogRank.EntryParm

        ExpoHazRateDiff.Beta = a2(ConstantTable2.ConstantHashValue(1), TotalRows)
        ExpoHazRateDiff.Alpha = a2(ConstantTable2.ConstantHashValue(2), TotalRows)
        ExpoHazRateDiff.N = a2(ConstantTable2.ConstantHashValue(12), TotalRows)
        ExpoHazRateDiff.PropGroup1 = a2(ConstantTable2.ConstantHashValue(7), TotalRows) '1-PropGroup2
        ExpoHazRateDiff.Lh1 = a2(ConstantTable2.ConstantHashValue(15), TotalRows)
        ExpoHazRateDiff.Lh2 = a2(ConstantTable2.ConstantHashValue(8), TotalRows)
        ExpoHazRateDiff.h1 = a2(ConstantTable2.ConstantHashValue(6), TotalRows)

        Integer1 = LogRank.Haz2Type
        If Integer1 = 0 Then
            ExpoHazRateDiff.h2 = a2(ConstantTable2.ConstantHashValue(24), TotalRows)
            ExpoHazRateDiff.HR = ExpoHazRateDiff.h2 / ExpoHazRateDiff.h1
            ExpoHazRateDiff.Diff = ExpoHazRateDiff.h2 - ExpoHazRateDiff.h1
        ElseIf Integer1 = ConstantTable2.ConstantHashValue(2) Then
            ExpoHazRateDiff.Diff = a2(ConstantTable2.ConstantHashValue(24), TotalRows)
            ExpoHazRateDiff.h2 = ExpoHazRateDiff.h1 + ExpoHazRateDiff.Diff
            ' A difference that takes h2 to or below table entry 5 is replaced by h1 plus table
            ' entry 0, and HR is formed only from that replacement.
            If ExpoHazRateDiff.h2 <= ConstantTable2.ConstantKeyValue(5) Then
                ExpoHazRateDiff.h2 = ExpoHazRateDiff.h1 + ConstantTable2.ConstantKeyValue(0)
                ExpoHazRateDiff.Diff = ExpoHazRateDiff.h2 - ExpoHazRateDiff.h1
            End If
            ExpoHazRateDiff.HR = ExpoHazRateDiff.h2 / ExpoHazRateDiff.h1
        End If

        ExpoHazRateDiff.Accrual = a2(ConstantTable2.ConstantHashValue(25), TotalRows)

        ExpoHazRateDiff.FollowUp = a2(ConstantTable2.ConstantHashValue(4), TotalRows)

        ' Placed after all a2 reads so the solved-for quantity overrides its input. The table
        ' entry 24 case rebuilds h2 from h1 times table entry 87 and recomputes HR and Diff.
        Select Case LogRank.SolveFor
            Case ConstantTable2.ConstantHashValue(1) : ExpoHazRateDiff.Beta = ConstantTable2.ConstantKeyValue(11)
            Case ConstantTable2.ConstantHashValue(12) : ExpoHazRateDiff.N = ConstantTable2.ConstantKeyValue(10)
            Case ConstantTable2.ConstantHashValue(24)
                ExpoHazRateDiff.h2 = ExpoHazRateDiff.h1 * ConstantTable2.ConstantKeyValue(87)
                ExpoHazRateDiff.HR = ExpoHazRateDiff.h2 / ExpoHazRateDiff.h1
                ExpoHazRateDiff.Diff = ExpoHazRateDiff.h2 - ExpoHazRateDiff.h1
        End Select

        ExpoHazRateDiff.Power = ConstantTable2.ConstantKeyValue(0) - ExpoHazRateDiff.Beta
        ' Gamma depends on the Accrual read above and feeds both ExpectedEventCount calls in
        ' ExpoPowerTrad.
        ExpoHazRateDiff.Gamma = SurvivalSolver.SolveRootValue(ExpoHazRateDiff.Accrual, ExpoHazRateDiff.EntryParm)

    End Sub

    ''' <summary>
    ''' Returns h/(h+Lh) scaled by a correction for entry across Accrual and observation up to Time.
    ''' Gamma equal to table entry 5 selects a closed form without Gamma. In that form, a combined
    ''' rate at or above table entry 10 sets Total to table entry 5 instead of evaluating the
    ''' exponentials.
    ''' </summary>
    Public Function ExpectedEventCount(ByVal h As Double, ByVal Lh As Double, ByVal Gamma As Double, _
                                     ByVal Accrual As Double, ByVal Time As Double) As Double

        Dim Numerator As Double
        Dim Denominator As Double

        Dim EventTot As Double
        Dim Total As Double

        Dim Temp4 As Double
        Temp4 = h + Lh

        If Gamma = ConstantTable2.ConstantKeyValue(5) Then
            If Temp4 < ConstantTable2.ConstantKeyValue(10) Then
                Total = System.Math.Exp(-Temp4 * Time) * (ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(Temp4 * Accrual))
            Else
                Total = ConstantTable2.ConstantKeyValue(5)
            End If
            Dim Temp5 As Double = Temp4 * Accrual
            EventTot = h / Temp4 * (ConstantTable2.ConstantKeyValue(0) + Total / Temp5)
        Else
            ' Temp6 = h + Lh - Gamma enters both an exponent in the numerator and a factor of the
            ' denominator.
            Dim Temp6 As Double = Temp4 - Gamma
            Numerator = Gamma * System.Math.Exp(-Temp4 * Time) * (ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(Temp6 * Accrual))
            Denominator = Temp6 * (ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-Gamma * Accrual))
            EventTot = h / Temp4 * (ConstantTable2.ConstantKeyValue(0) + Numerator / Denominator)
        End If

        ExpectedEventCount = EventTot

    End Function

    Private Sub ExpoPowerTrad(ByRef ExpoHazRateDiff As PowerTypes.ExpoHazRateDiffType, _
                              ByRef LogRank As PowerTypes.PASSLogRankType)

        Dim StdErr As Double
        Dim AltHypo As Integer
        Dim ZValue As Double

        ' Fix truncates N1, so N = 101 and PropGroup1 = 0.5 give N1 = 50 and N2 = 51.
        ExpoHazRateDiff.N1 = Fix(ExpoHazRateDiff.N * ExpoHazRateDiff.PropGroup1)
        ExpoHazRateDiff.N2 = ExpoHazRateDiff.N - ExpoHazRateDiff.N1

        ExpoHazRateDiff.Ed1 = ExpectedEventCount(ExpoHazRateDiff.h1, ExpoHazRateDiff.Lh1, ExpoHazRateDiff.Gamma, _
                                                 ExpoHazRateDiff.Accrual, ExpoHazRateDiff.Accrual + ExpoHazRateDiff.FollowUp)
        ExpoHazRateDiff.Ed2 = ExpectedEventCount(ExpoHazRateDiff.h2, ExpoHazRateDiff.Lh2, ExpoHazRateDiff.Gamma, _
                                                 ExpoHazRateDiff.Accrual, ExpoHazRateDiff.Accrual + ExpoHazRateDiff.FollowUp)

        ' Each S term is the squared rate over expected events, so h2 = 0.3 and Ed2 = 0.9 give S2
        ' = 0.1. The standard error is the root of the absolute value of S1/N1 + S2/N2.
        ExpoHazRateDiff.S1 = ExpoHazRateDiff.h1 * ExpoHazRateDiff.h1 / ExpoHazRateDiff.Ed1
        ExpoHazRateDiff.S2 = ExpoHazRateDiff.h2 * ExpoHazRateDiff.h2 / ExpoHazRateDiff.Ed2

        StdErr = Sqrt(Abs(ExpoHazRateDiff.S1 / ExpoHazRateDiff.N1 + ExpoHazRateDiff.S2 / ExpoHazRateDiff.N2))

        ' A standard error at or below table entry 5 skips the z step and sets BetaTrial and
        ' PowerTrial to fixed entries. Both one-sided cases use h1 - h2 with no margin; entry 2
        ' takes the complement of the CDF, and any other AltHypo uses absolute values.
        If StdErr > ConstantTable2.ConstantKeyValue(5) Then
            AltHypo = LogRank.AltHypo
            If AltHypo = ConstantTable2.ConstantHashValue(1) Then
                ZValue = (ExpoHazRateDiff.h1 - ExpoHazRateDiff.h2) / StdErr - ExpoHazRateDiff.ZAlpha
                ExpoHazRateDiff.PowerTrial = ApproximationMath.StandardNormalCdf(ZValue)
            ElseIf AltHypo = ConstantTable2.ConstantHashValue(2) Then
                ZValue = (ExpoHazRateDiff.h1 - ExpoHazRateDiff.h2) / StdErr - ExpoHazRateDiff.ZAlpha
                ExpoHazRateDiff.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ZValue)
            Else
                ZValue = Abs(ExpoHazRateDiff.h1 - ExpoHazRateDiff.h2) / StdErr - Abs(ExpoHazRateDiff.ZAlpha)
                ExpoHazRateDiff.PowerTrial = ApproximationMath.StandardNormalCdf(ZValue)
            End If
            ExpoHazRateDiff.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ExpoHazRateDiff.PowerTrial
        Else
            ExpoHazRateDiff.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            ExpoHazRateDiff.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If

    End Sub

    ''' <summary>
    ''' Picks the quantile probability by AltHypo: table entry 0 minus Alpha, Alpha itself, or
    ''' otherwise entry 0 minus Alpha divided by entry 8.
    ''' </summary>
    Private Sub ExpoZAlphaTrad(ByRef Alpha As Double, ByRef ZAlpha As Double, _
                               ByRef LogRank As PowerTypes.PASSLogRankType)

        Dim Prob As Double
        Dim AltHypo As Integer = LogRank.AltHypo

        If AltHypo = ConstantTable2.ConstantHashValue(1) Then
            Prob = ConstantTable2.ConstantKeyValue(0) - Alpha
        ElseIf AltHypo = ConstantTable2.ConstantHashValue(2) Then
            Prob = Alpha
        Else
            Prob = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
        End If

        ZAlpha = ApproximationMath.StandardNormalQuantile(Prob)

    End Sub
End Module
