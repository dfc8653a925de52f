' Computes trial power and beta for comparing two means with one common SD, with TestStatistic
' choosing between a normal test and a Student t test. ComputePower calls ComputeCriticalValues to
' set Z0, SigmaXbar, df (t case only) and Xa or Xa1/Xa2, and turns NIM - Delta into NCP. It then
' takes CDF values at the shifted critical points: the one-sided cases give BetaTrial or
' PowerTrial directly, and the two-sided case gives the area between two bounds. StoreSampleSizes
' records and rounds the sizes in column J of results.
Imports System.Math

Module TwoSampleBetaSolver
    Private Enum SolverStepThree
        Start = 0
        Load = 1
        Compute = 3
        Store = 4
        Finish = 5
        NotAvailable = 6
        FirstSample = 7
        Retry = 8
        Check = 9
        Adjust = 10
        Iterate = 11
        Complete = 12
        Validate = 13
        Report = 14
        Reset = 19
        Cleanup = 20
        Pause = 21
    End Enum

    ''' <summary>
    ''' Writes the raw N1 and N2, then Alpha and the Beta derived from Power, into column J, and
    ''' leaves detail holding the rounded sizes.
    ''' </summary>
    Private Sub StoreSampleSizes(ByRef detail As AdjustmentModels.BADetailType, ByRef results(,) As Double)
        Dim roundedN1 As Double
        Dim scaled, roundedN2 As Double
        detail.Finish = ConstantTable2.ConstantHashValue(0)
        detail.iter = ConstantTable2.ConstantHashValue(0)
        detail.Beta = ConstantTable2.ConstantKeyValue(0) - detail.Power
        detail.Old1 = ConstantTable2.ConstantKeyValue(9)
        detail.Old2 = ConstantTable2.ConstantKeyValue(9)
        results(ConstantTable2.ConstantHashValue(1), detail.J) = detail.N1
        results(ConstantTable2.ConstantHashValue(2), detail.J) = detail.N2
        Select Case detail.UseR
            Case 0
                roundedN1 = NumericHelpers.RoundHalfAway(detail.N1)
                If roundedN1 < ConstantTable2.ConstantKeyValue(0) Then
                    roundedN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                roundedN2 = NumericHelpers.RoundHalfAway(detail.N2)
            Case 1
                roundedN1 = NumericHelpers.RoundHalfAway(detail.N1)
                If roundedN1 < ConstantTable2.ConstantKeyValue(0) Then
                    roundedN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                scaled = roundedN1 * detail.N2
                roundedN2 = Abs(NumericHelpers.RoundHalfAway(scaled))
            Case 2
                ' Under UseR 2, N1 is a total and N2 a share scaled by ConstantKeyValue(10); the
                ' remainder goes to the second group through Abs, so it is never negative.
                scaled = NumericHelpers.RoundHalfAway(detail.N1) * detail.N2 / ConstantTable2.ConstantKeyValue(10)
                roundedN1 = Abs(NumericHelpers.RoundHalfAway(scaled))
                If roundedN1 < ConstantTable2.ConstantKeyValue(0) Then
                    roundedN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                roundedN2 = Abs(NumericHelpers.RoundHalfAway(detail.N1) - roundedN1)
        End Select
        detail.N1 = roundedN1
        detail.N2 = roundedN2
        If detail.N2 < ConstantTable2.ConstantKeyValue(0) Then
            detail.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        results(ConstantTable2.ConstantHashValue(7), detail.J) = detail.Alpha
        results(ConstantTable2.ConstantHashValue(12), detail.J) = detail.Beta
    End Sub

    ''' <summary>
    ''' Must run before ComputePower reads Xa, Xa1, Xa2 or SigmaXbar, which is why ComputePower
    ''' calls it first.
    ''' </summary>
    Private Sub ComputeCriticalValues(ByRef detail As AdjustmentModels.BADetailType)
        Dim tailArea As Double

        ' AltHypo values ConstantHashValue(1) and (2) each use one tail; any other value splits
        ' Alpha by ConstantKeyValue(8) and later gets the symmetric pair of bounds.
        Select Case detail.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                tailArea = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
            Case ConstantTable2.ConstantHashValue(2)
                tailArea = detail.Alpha
            Case Else
                tailArea = detail.Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select

        ' TestStatistic 0 takes a normal quantile and leaves df alone; ConstantHashValue(1) sets
        ' df from N1 + N2 and uses the t quantile, and that df feeds NoncentralTCdf later.
        Select Case detail.TestStatistic
            Case 0
                detail.Z0 = ApproximationMath.StandardNormalQuantile(tailArea)
            Case ConstantTable2.ConstantHashValue(1)
                detail.df = detail.N1 + detail.N2 - ConstantTable2.ConstantKeyValue(8)
                detail.Z0 = ApproximationMath.StudentTQuantile(tailArea, detail.df)
        End Select

        ' One SD serves both groups, so only the sample sizes differ inside the root.
        detail.SigmaXbar = detail.SD * Sqrt(ConstantTable2.ConstantKeyValue(0) / detail.N1 + _
            ConstantTable2.ConstantKeyValue(0) / detail.N2)

        ' Both one-sided branches use the same Xa formula; they differ only in the tailArea chosen
        ' above.
        Select Case detail.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                detail.Xa = detail.Z0 * detail.SigmaXbar
            Case ConstantTable2.ConstantHashValue(2)
                detail.Xa = detail.Z0 * detail.SigmaXbar
            Case Else
                detail.Xa2 = detail.Z0 * detail.SigmaXbar
                detail.Xa1 = -detail.Z0 * detail.SigmaXbar
                If detail.Xa1 > detail.Xa2 Then
                    Call NumericHelpers.SwapDoubleRefs(detail.Xa1, detail.Xa2)
                End If
        End Select
    End Sub

    'Given defined values, compute POWER or BETA
    Private Sub ComputePower(ByRef detail As AdjustmentModels.BADetailType)
        Dim difference As Double
        Dim upperArea, lowerArea As Double

        Call ComputeCriticalValues(detail)

        ' A difference equal to ConstantKeyValue(5) is replaced by ConstantKeyValue(15) times SD
        ' before NCP is formed.
        difference = detail.NIM - detail.Delta
        If difference = ConstantTable2.ConstantKeyValue(5) Then
            difference = ConstantTable2.ConstantKeyValue(15) * detail.SD
        End If

        ' This divisor equals SigmaXbar, so Za = Xa / SigmaXbar and Za - NCP = (Xa - difference) /
        ' SigmaXbar; for example, Xa = 2, difference = 1 and SigmaXbar = 0.5 give NCP = 2, Za = 4
        ' and Za - NCP = 2.
        detail.NCP = difference / (detail.SD * Sqrt(ConstantTable2.ConstantKeyValue(0) / detail.N1 + _
            ConstantTable2.ConstantKeyValue(0) / detail.N2))
        ' The cases are offsets 0, 1 and 2 from ConstantHashValue(1); any other AltHypo leaves
        ' both trial values unchanged.
        Select Case detail.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                detail.Za = (detail.Xa - difference) / _
                    detail.SigmaXbar + detail.NCP
                Select Case detail.TestStatistic
                    Case 0
                        ' The normal path passes Za - NCP to the CDF, removing the shift that the
                        ' t path keeps as its NCP argument.
                        detail.BetaTrial = ApproximationMath.StandardNormalCdf(detail.Za - detail.NCP)
                    Case ConstantTable2.ConstantHashValue(1)
                        detail.BetaTrial = ApproximationMath.NoncentralTCdf(detail.Za, detail.df, detail.NCP)
                End Select
                detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - detail.BetaTrial
            Case 1
                detail.Za = (detail.Xa - difference) / _
                    detail.SigmaXbar + detail.NCP
                Select Case detail.TestStatistic
                    Case 0
                        detail.PowerTrial = ApproximationMath.StandardNormalCdf(detail.Za - detail.NCP)
                    Case ConstantTable2.ConstantHashValue(1)
                        detail.PowerTrial = ApproximationMath.NoncentralTCdf(detail.Za, detail.df, detail.NCP)
                End Select
                detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
            Case 2
                detail.Za2 = (detail.Xa2 - difference) / _
                    detail.SigmaXbar + detail.NCP
                detail.Za1 = (detail.Xa1 - difference) / _
                    detail.SigmaXbar + detail.NCP
                ' The swap keeps Za1 as the lower bound, so upperArea - lowerArea below is not
                ' negative.
                If detail.Za2 < detail.Za1 Then
                    Call NumericHelpers.SwapDoubleRefs(detail.Za2, detail.Za1)
                End If
                Select Case detail.TestStatistic
                    Case 0
                        lowerArea = ApproximationMath.StandardNormalCdf(detail.Za1 - detail.NCP)
                        upperArea = ApproximationMath.StandardNormalCdf(detail.Za2 - detail.NCP)
                    Case ConstantTable2.ConstantHashValue(1)
                        lowerArea = ApproximationMath.NoncentralTCdf(detail.Za1, detail.df, _
                            detail.NCP)
                        upperArea = ApproximationMath.NoncentralTCdf(detail.Za2, detail.df, _
                            detail.NCP)
                End Select
                ' Beta is the probability between the two bounds, and power is ConstantKeyValue(0)
                ' minus that.
                detail.BetaTrial = upperArea - lowerArea
                detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - detail.BetaTrial
        End Select
    End Sub

End Module
