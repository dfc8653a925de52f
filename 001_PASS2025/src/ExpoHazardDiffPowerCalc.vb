' Estimates power for testing the difference between two exponential hazard rates against a
' margin, given an accrual period and a follow-up period. CalculateExampleData loads one Example
' column into an ExpoHazRateDiffType record. It derives h2, HR and Diff from whichever of h2 or
' the difference was entered, derives the margin in three forms, and sets Gamma last through
' SurvivalSolver.SolveRootValue. CalculateCriticalValue sets ZAlpha. CalculatePower then calls
' ComputeExpoDiffVarianceTerm once per group, scales each result by its group size and combines
' them into the denominator of a normal test statistic. Both Gamma and ZAlpha must be on the
' record before CalculatePower runs.
Imports System.Math

Module ExpoHazardDiffPowerCalc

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
        ' EntryParm is copied onto the record first because the last step of this method passes
        ' ControlType.EntryParm to SolveRootValue.
        ControlType.EntryParm = LogRankType.EntryParm
        ControlType.Beta = Example(ConstantTable2.ConstantHashValue(1), nColumn)
        ControlType.Alpha = Example(ConstantTable2.ConstantHashValue(2), nColumn)
        ControlType.N = Example(ConstantTable2.ConstantHashValue(12), nColumn)
        ControlType.PropGroup1 = Example(ConstantTable2.ConstantHashValue(7), nColumn)
        ControlType.Lh1 = Example(ConstantTable2.ConstantHashValue(15), nColumn)
        ControlType.Lh2 = Example(ConstantTable2.ConstantHashValue(8), nColumn)
        ControlType.h1 = Example(ConstantTable2.ConstantHashValue(6), nColumn)

        ' Both AltHypoDirection branches contain identical code. A direction matching neither case
        ' skips this block and leaves h2, HR and Diff as they were on entry.
        Select Case LogRankType.AltHypoDirection
            Case 0
                Select Case LogRankType.Haz2Type
                    Case 0
                        ControlType.h2 = Example(ConstantTable2.ConstantHashValue(24), nColumn)
                        ' When h2 is entered directly, HR and Diff follow from it. For example, h1
                        ' = 0.2 and h2 = 0.3 give HR = 1.5 and Diff = 0.1.
                        ControlType.HR = ControlType.h2 / ControlType.h1
                        ControlType.Diff = ControlType.h2 - ControlType.h1
                    Case ConstantTable2.ConstantHashValue(2)
                        ControlType.Diff = Example(ConstantTable2.ConstantHashValue(24), nColumn)
                        ControlType.h2 = ControlType.h1 + ControlType.Diff
                        ' If adding the entered difference leaves h2 at or below the key-5
                        ' constant, h2, Diff and HR are all set to the key-9 constant instead of
                        ' being computed from the division.
                        If ControlType.h2 <= ConstantTable2.ConstantKeyValue(5) Then
                            ControlType.h2 = ConstantTable2.ConstantKeyValue(9)
                            ControlType.Diff = ConstantTable2.ConstantKeyValue(9)
                            ControlType.HR = ConstantTable2.ConstantKeyValue(9)
                        Else
                            ControlType.HR = ControlType.h2 / ControlType.h1
                        End If
                End Select
            Case ConstantTable2.ConstantHashValue(1)
                Select Case LogRankType.Haz2Type
                    Case 0
                        ControlType.h2 = Example(ConstantTable2.ConstantHashValue(24), nColumn)
                        ControlType.HR = ControlType.h2 / ControlType.h1
                        ControlType.Diff = ControlType.h2 - ControlType.h1
                    Case ConstantTable2.ConstantHashValue(2)
                        ControlType.Diff = Example(ConstantTable2.ConstantHashValue(24), nColumn)
                        ControlType.h2 = ControlType.h1 + ControlType.Diff
                        If ControlType.h2 <= ConstantTable2.ConstantKeyValue(5) Then
                            ControlType.h2 = ConstantTable2.ConstantKeyValue(9)
                            ControlType.Diff = ConstantTable2.ConstantKeyValue(9)
                            ControlType.HR = ConstantTable2.ConstantKeyValue(9)
                        Else
                            ControlType.HR = ControlType.h2 / ControlType.h1
                        End If
                End Select
        End Select

        ControlType.Accrual = Example(ConstantTable2.ConstantHashValue(25), nColumn)
        ControlType.FollowUp = Example(ConstantTable2.ConstantHashValue(4), nColumn)

        ' When Haz2Type is 0 the margin is entered as a rate (MarginH2); otherwise it is entered
        ' as a difference. Direction ConstantHashValue(1) measures the delta as h1 minus the
        ' margin rate, so it keeps the same sign as direction 0. For example, with h1 = 0.2,
        ' direction 0 with MarginH2 = 0.25 and direction 1 with MarginH2 = 0.15 both give
        ' MarginDelta = 0.05.
        Select Case LogRankType.Haz2Type
            Case 0
                Select Case LogRankType.AltHypoDirection
                    Case 0
                        ControlType.MarginH2 = Example(ConstantTable2.ConstantHashValue(3), nColumn)
                        ControlType.MarginDelta = ControlType.MarginH2 - ControlType.h1
                        ControlType.MarginHR = ControlType.MarginDelta / ControlType.h1 + ConstantTable2.ConstantKeyValue(0)
                    Case ConstantTable2.ConstantHashValue(1)
                        ControlType.MarginH2 = Example(ConstantTable2.ConstantHashValue(3), nColumn)
                        ControlType.MarginDelta = ControlType.h1 - ControlType.MarginH2
                        ControlType.MarginHR = ConstantTable2.ConstantKeyValue(0) - ControlType.MarginDelta / ControlType.h1
                End Select
            Case ConstantTable2.ConstantHashValue(2)
                Select Case LogRankType.AltHypoDirection
                    Case 0
                        ControlType.MarginDelta = Example(ConstantTable2.ConstantHashValue(3), nColumn)
                        ControlType.MarginH2 = ControlType.h1 + ControlType.MarginDelta
                        ControlType.MarginHR = ControlType.MarginDelta / ControlType.h1 + ConstantTable2.ConstantKeyValue(0)
                    Case ConstantTable2.ConstantHashValue(1)
                        ControlType.MarginDelta = Example(ConstantTable2.ConstantHashValue(3), nColumn)
                        ControlType.MarginH2 = ControlType.h1 - ControlType.MarginDelta
                        ControlType.MarginHR = ConstantTable2.ConstantKeyValue(0) - ControlType.MarginDelta / ControlType.h1
                End Select
        End Select

        ' SolveFor ConstantHashValue(24) rebuilds h2 as h1 times a table constant and recomputes
        ' HR and Diff, replacing what the Haz2Type block set. The margin fields derived above are
        ' not touched.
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
        ' Gamma is computed after Accrual has been loaded, because SolveRootValue takes Accrual
        ' together with EntryParm.
        ControlType.Gamma = SurvivalSolver.SolveRootValue(ControlType.Accrual, ControlType.EntryParm)

    End Sub

    ''' <summary>
    ''' Ed2 in ExpoHazardRatePowerCalc uses the same formula. CalculatePower passes the group's Lh
    ''' value as T and Accrual + FollowUp as FullTime, so r is the group hazard plus its Lh value.
    ''' </summary>
    Public Function ComputeExpoDiffVarianceTerm(ByVal h As Double, ByVal T As Double, ByVal GAM As Double, ByVal Accrual As Double, ByVal FullTime As Double) As Double

        Dim num As Double
        Dim denom As Double
        Dim r As Double

        ' Purpose: Computes the expected event term for one group.

        r = h + T

        ' A GAM exactly equal to the key-5 constant takes its own formula, because the general
        ' branch has GAM as a factor in the numerator and inside the denominator.
        If GAM = ConstantTable2.ConstantKeyValue(5) Then
            Dim x1 As Double
            ' x1 uses the exponentials only when r is below the key-10 constant; any larger r sets
            ' x1 to the key-5 constant. Because x2 = r * Accrual, a zero Accrual makes x1 / x2
            ' divide by zero, which for Double gives Infinity or NaN rather than an exception.
            If r < ConstantTable2.ConstantKeyValue(10) Then
                x1 = Exp(-r * FullTime) * (ConstantTable2.ConstantKeyValue(0) - Exp(r * Accrual))
            Else
                x1 = ConstantTable2.ConstantKeyValue(5)
            End If

            Dim x2 As Double = r * Accrual

            ComputeExpoDiffVarianceTerm = h / r * (ConstantTable2.ConstantKeyValue(0) + x1 / x2)
        Else
            ' When GAM equals r, rGAM is zero, so denom is zero and the result becomes Infinity or
            ' NaN. That value then flows into S1 or S2.
            Dim rGAM As Double = r - GAM
            num = GAM * Exp(-r * FullTime) * (ConstantTable2.ConstantKeyValue(0) - Exp(rGAM * Accrual))
            denom = rGAM * (ConstantTable2.ConstantKeyValue(0) - Exp(-GAM * Accrual))

            ComputeExpoDiffVarianceTerm = h / r * (ConstantTable2.ConstantKeyValue(0) + num / denom)

        End If

    End Function

    Private Sub CalculatePower(ByRef ControlType As PowerTypes.ExpoHazRateDiffType, ByRef LogRankType As PowerTypes.PASSLogRankType)

        ' Purpose: Computes power for a test of a hazard rate difference against a margin.

        Dim DenomRoot As Double
        Dim ZArg As Double

        ' N1 is truncated with Fix, as in the Cox module. N = 101 with PropGroup1 = 0.5 splits
        ' into 50 and 51.
        ControlType.N1 = Fix(ControlType.N * ControlType.PropGroup1)
        ControlType.N2 = ControlType.N - ControlType.N1
        ControlType.Ed1 = ComputeExpoDiffVarianceTerm(ControlType.h1, ControlType.Lh1, ControlType.Gamma, ControlType.Accrual, ControlType.Accrual + ControlType.FollowUp)
        ControlType.Ed2 = ComputeExpoDiffVarianceTerm(ControlType.h2, ControlType.Lh2, ControlType.Gamma, ControlType.Accrual, ControlType.Accrual + ControlType.FollowUp)
        ' Each S term is the squared hazard divided by that group's term from
        ' ComputeExpoDiffVarianceTerm. DenomRoot divides each S term by its group size, so an
        ' empty group makes its term infinite.
        ControlType.S1 = ControlType.h1 * ControlType.h1 / ControlType.Ed1
        ControlType.S2 = ControlType.h2 * ControlType.h2 / ControlType.Ed2
        DenomRoot = Sqrt(Abs(ControlType.S1 / ControlType.N1 + ControlType.S2 / ControlType.N2))

        ' Writing the test as Not (>) also sends a NaN DenomRoot to the fallback result.
        If Not (DenomRoot > ConstantTable2.ConstantKeyValue(5)) Then
            ControlType.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            ControlType.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If

        ' Only the two directional AltHypo values are handled here. Any other value leaves
        ' PowerTrial as it was on entry, and BetaTrial is still derived from it.
        Select Case LogRankType.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                ZArg = (ControlType.h1 - ControlType.h2 + ControlType.MarginDelta) / DenomRoot - ControlType.ZAlpha
                ControlType.PowerTrial = ApproximationMath.StandardNormalCdf(ZArg)
            Case ConstantTable2.ConstantHashValue(2)
                ZArg = (ControlType.h1 - ControlType.h2 - ControlType.MarginDelta) / DenomRoot - ControlType.ZAlpha
                ' The second direction takes the complement of the CDF because
                ' CalculateCriticalValue gives it the quantile at Alpha itself, the opposite tail
                ' from the first direction.
                ControlType.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ZArg)
        End Select

        ControlType.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ControlType.PowerTrial

    End Sub

    ''' <summary>
    ''' Alpha and LogRankType are only read; ZAlpha is written. Case Else divides Alpha by the key-8
    ''' constant before taking the quantile.
    ''' </summary>
    Private Sub CalculateCriticalValue(ByRef Alpha As Double, ByRef ZAlpha As Double, ByRef LogRankType As PowerTypes.PASSLogRankType)

        Dim Prob As Double

        Select Case LogRankType.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                Prob = ConstantTable2.ConstantKeyValue(0) - Alpha
            Case ConstantTable2.ConstantHashValue(2)
                Prob = Alpha
            Case Else
                Prob = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select

        ZAlpha = ApproximationMath.StandardNormalQuantile(Prob)

    End Sub

End Module
