' Computes power for keeping the difference between two exponential hazard rates within a margin
' on both sides, using the same ExpoHazRateDiffType record as the difference module.
' CalculateExampleData fills the record from one Example column; it reads no direction setting,
' and the margin is always entered as a difference added to h1. CalculateCriticalValue takes
' ZAlpha from a single tail. CalculatePower calls Ed2 once per group to build a shared
' denominator, evaluates two one-sided normal probabilities, and combines them into a clamped
' PowerTrial and a BetaTrial. Gamma and ZAlpha must be set before CalculatePower runs.
Imports System.Math

Module ExpoHazardRatePowerCalc

    Private Sub CalculateExampleData(
        ByRef ExampleNumber As Integer,
        ByRef ExampleRows As Integer,
        ByRef nColumn As Integer,
        ByRef ControlType As PowerTypes.ExpoHazRateDiffType,
        ByRef Example As Double(,),
        ByRef LogRankType As PowerTypes.PASSLogRankType)

        ' Purpose: Reads the inputs of one example column into the control record.

        ExampleNumber = ConstantTable2.ConstantHashValue(0)
        ExampleRows = ConstantTable2.ConstantHashValue(0)
        ControlType.EntryParm = LogRankType.EntryParm
        ControlType.Beta = Example(ConstantTable2.ConstantHashValue(1), nColumn)
        ControlType.Alpha = Example(ConstantTable2.ConstantHashValue(2), nColumn)
        ControlType.N = Example(ConstantTable2.ConstantHashValue(12), nColumn)
        ControlType.PropGroup1 = Example(ConstantTable2.ConstantHashValue(7), nColumn)
        ControlType.Lh1 = Example(ConstantTable2.ConstantHashValue(15), nColumn)
        ControlType.Lh2 = Example(ConstantTable2.ConstantHashValue(8), nColumn)
        ControlType.h1 = Example(ConstantTable2.ConstantHashValue(6), nColumn)

        Select Case LogRankType.Haz2Type
            Case 0
                ControlType.h2 = Example(ConstantTable2.ConstantHashValue(24), nColumn)
                ControlType.HR = ControlType.h2 / ControlType.h1
                ControlType.Diff = ControlType.h2 - ControlType.h1
            Case ConstantTable2.ConstantHashValue(2)
                ControlType.Diff = Example(ConstantTable2.ConstantHashValue(24), nColumn)
                ControlType.h2 = ControlType.h1 + ControlType.Diff
                ' If the entered difference leaves h2 at or below the key-5 constant, h2 is reset
                ' to h1 plus the key-0 constant and Diff is recomputed from it. HR is then
                ' computed from whichever h2 remains.
                If ControlType.h2 <= ConstantTable2.ConstantKeyValue(5) Then
                    ControlType.h2 = ControlType.h1 + ConstantTable2.ConstantKeyValue(0)
                    ControlType.Diff = ControlType.h2 - ControlType.h1
                End If
                ControlType.HR = ControlType.h2 / ControlType.h1
        End Select

        ControlType.Accrual = Example(ConstantTable2.ConstantHashValue(25), nColumn)
        ControlType.FollowUp = Example(ConstantTable2.ConstantHashValue(4), nColumn)

        ' Both Haz2Type cases read the margin the same way, as a difference. For example, h1 = 0.2
        ' and MarginDelta = 0.05 give MarginH2 = 0.25 and MarginHR = 1.25. A Haz2Type matching
        ' neither case leaves all three margin fields unchanged.
        Select Case LogRankType.Haz2Type
            Case 0
                ControlType.MarginDelta = Example(ConstantTable2.ConstantHashValue(3), nColumn)
                ControlType.MarginH2 = ControlType.h1 + ControlType.MarginDelta
                ControlType.MarginHR = ControlType.MarginH2 / ControlType.h1
            Case ConstantTable2.ConstantHashValue(2)
                ControlType.MarginDelta = Example(ConstantTable2.ConstantHashValue(3), nColumn)
                ControlType.MarginH2 = ControlType.h1 + ControlType.MarginDelta
                ControlType.MarginHR = ControlType.MarginH2 / ControlType.h1
        End Select

        ' SolveFor ConstantHashValue(24) replaces h2, HR and Diff, but MarginDelta keeps the value
        ' read from the column.
        Select Case LogRankType.SolveFor
            Case ConstantTable2.ConstantHashValue(1)
                ControlType.Beta = ConstantTable2.ConstantKeyValue(11)
            Case ConstantTable2.ConstantHashValue(12)
                ControlType.N = ConstantTable2.ConstantKeyValue(10)
            Case ConstantTable2.ConstantHashValue(24)
                ControlType.h2 = ControlType.h1 * ConstantTable2.ConstantKeyValue(87)
                ControlType.HR = ControlType.h2 / ControlType.h1
                ControlType.Diff = ControlType.h2 - ControlType.h1
        End Select

        ControlType.Power = ConstantTable2.ConstantKeyValue(0) - ControlType.Beta
        ControlType.Gamma = SurvivalSolver.SolveRootValue(ControlType.Accrual, ControlType.EntryParm)

    End Sub

    ''' <summary>
    ''' The formula is the same as ComputeExpoDiffVarianceTerm. Despite the name, CalculatePower
    ''' calls this function to produce both Ed1 and Ed2.
    ''' </summary>
    Private Function Ed2(
       ByVal h As Double,
       ByVal T As Double,
       ByVal GAM As Double,
       ByVal Accrual As Double,
       ByVal FullTime As Double) As Double

        Dim num As Double
        Dim denom As Double
        Dim r As Double

        r = h + T

        ' As in the difference module, exact equality on GAM selects a separate formula. A zero
        ' Accrual in that branch, or GAM equal to r in the general branch, divides by zero and
        ' gives Infinity or NaN.
        If GAM = ConstantTable2.ConstantKeyValue(5) Then
            Dim x1 As Double
            If r < ConstantTable2.ConstantKeyValue(10) Then
                x1 = Exp(-r * FullTime) * (ConstantTable2.ConstantKeyValue(0) - Exp(r * Accrual))
            Else
                x1 = ConstantTable2.ConstantKeyValue(5)
            End If

            Dim x2 As Double = r * Accrual
            Ed2 = h / r * (ConstantTable2.ConstantKeyValue(0) + x1 / x2)
        Else
            Dim rGAM As Double = r - GAM
            num = GAM * Exp(-r * FullTime) * (ConstantTable2.ConstantKeyValue(0) - Exp(rGAM * Accrual))
            denom = rGAM * (ConstantTable2.ConstantKeyValue(0) - Exp(-GAM * Accrual))
            Ed2 = h / r * (ConstantTable2.ConstantKeyValue(0) + num / denom)
        End If

    End Function

    Private Sub CalculatePower(ByRef ControlType As PowerTypes.ExpoHazRateDiffType, ByRef LogRankType As PowerTypes.PASSLogRankType)

        ' Purpose: Computes power of a two-sided equivalence test of a hazard rate difference.

        Dim DenomRoot As Double
        Dim AbsDiff As Double
        Dim ZUpper As Double
        Dim ZLower As Double
        Dim PowerUpper As Double
        Dim PowerLower As Double

        ControlType.N1 = Fix(ControlType.N * ControlType.PropGroup1)
        ControlType.N2 = ControlType.N - ControlType.N1
        ControlType.Ed1 = Ed2(ControlType.h1, ControlType.Lh1, ControlType.Gamma, ControlType.Accrual, ControlType.Accrual + ControlType.FollowUp)
        ControlType.Ed2 = Ed2(ControlType.h2, ControlType.Lh2, ControlType.Gamma, ControlType.Accrual, ControlType.Accrual + ControlType.FollowUp)
        ControlType.S1 = ControlType.h1 * ControlType.h1 / ControlType.Ed1
        ControlType.S2 = ControlType.h2 * ControlType.h2 / ControlType.Ed2
        DenomRoot = Sqrt(Abs(ControlType.S1 / ControlType.N1 + ControlType.S2 / ControlType.N2))

        ' Writing the test as Not (>) also routes a NaN DenomRoot to the fallback result.
        If Not (DenomRoot > ConstantTable2.ConstantKeyValue(5)) Then
            ControlType.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            ControlType.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If

        ' Abs makes the result the same whichever group has the larger hazard. For example,
        ' MarginDelta = 0.1, AbsDiff = 0.02 and DenomRoot = 0.04 give ZUpper = 2 - ZAlpha and
        ' ZLower = 3 - ZAlpha.
        AbsDiff = Abs(ControlType.h1 - ControlType.h2)
        ZUpper = (ControlType.MarginDelta - AbsDiff) / DenomRoot - ControlType.ZAlpha
        ZLower = (ControlType.MarginDelta + AbsDiff) / DenomRoot - ControlType.ZAlpha
        PowerUpper = ApproximationMath.StandardNormalCdf(ZUpper)
        PowerLower = ApproximationMath.StandardNormalCdf(ZLower)
        ' The two one-sided probabilities are combined by subtracting a table constant. The clamp
        ' below holds the result within the key-5 and key-0 constants before BetaTrial is derived.
        ControlType.PowerTrial = PowerUpper + PowerLower - ConstantTable2.ConstantKeyValue(0)

        If ControlType.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
            ControlType.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
        If ControlType.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            ControlType.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        ControlType.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ControlType.PowerTrial

    End Sub

    ''' <summary>
    ''' This version takes no LogRankType, so Prob is always the key-0 constant minus the full
    ''' Alpha. Both one-sided bounds in CalculatePower then subtract that same ZAlpha.
    ''' </summary>
    Private Sub CalculateCriticalValue(ByRef Alpha As Double, ByRef ZAlpha As Double)

        Dim Prob As Double = ConstantTable2.ConstantKeyValue(0) - Alpha
        ZAlpha = ApproximationMath.StandardNormalQuantile(Prob)

    End Sub

End Module
