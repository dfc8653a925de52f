' Records and rounds sample sizes the same way as the other solver modules, but gets trial power
' and beta by handing work to PowerCalculations3 instead of computing critical values itself.
' ComputePower uses the single detail.SD, calling ComputeDifferenceLimits and then DeriveTailBound
' and passing detail.TL and detail.TU to both.
Imports System.Math

Module BetaPowerSolverTwo
    Private Enum SolverStepTwo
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
        Validate = 15
        Report = 13
        Reset = 14
        Cleanup = 19
        Pause = 20
        [Resume] = 21
    End Enum

    ''' <summary>
    ''' Raw N1 and N2 go to results before rounding, and N1 is floored at ConstantKeyValue(0); N2 is
    ''' floored after the Select, whichever UseR case ran.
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
                scaled = NumericHelpers.RoundHalfAway(detail.N1) * detail.N2 / ConstantTable2.ConstantKeyValue(10)
                roundedN1 = Abs(NumericHelpers.RoundHalfAway(scaled))
                If roundedN1 < ConstantTable2.ConstantKeyValue(0) Then
                    roundedN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Case 2 splits the rounded N1 total, and the second group takes the absolute
                ' remainder left after the scaled first share.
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

    'Given defined values, compute POWER or BETA
    Private Sub ComputePower(ByRef detail As AdjustmentModels.BADetailType)
        Dim boundType As Integer

        ' ComputePower assigns no field of detail itself; BetaTrial and PowerTrial are the last
        ' arguments of DeriveTailBound, and TL and TU reach ComputeDifferenceLimits before
        ' DeriveTailBound sees them.
        Call PowerCalculations3.ComputeDifferenceLimits(detail.Alpha, detail.N1, detail.N2, detail.df, _
            detail.TL, detail.TU)

        ' The tail selector is ConstantHashValue(1) on every call, and ConstantKeyValue(5) fills
        ' the argument after Delta.
        boundType = ConstantTable2.ConstantHashValue(1)
        Call PowerCalculations3.DeriveTailBound(boundType, detail.Alpha, detail.TL, detail.TU, _
            detail.df, detail.Delta, ConstantTable2.ConstantKeyValue(5), detail.EL, detail.EU, _
            detail.SD, detail.N1, detail.N2, _
            detail.BetaTrial, detail.PowerTrial)
    End Sub

End Module
