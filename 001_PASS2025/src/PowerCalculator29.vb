''' <summary>
''' Computes a trial power for a pair of group sizes N1 and N2. SolveForBetaCI resets the per-trial
''' fields of x, logs the incoming N1 and N2 in column x.J of Trial and rounds them according to
''' UseR. ComputeTrialPower first calls SetOtherValuesForSampleSize, which turns Alpha into a
''' critical value Z0 and a cutoff Xa (or Xa1 and Xa2 in the third AltHypo case). It then evaluates
''' the matching distribution at the shifted cutoffs to fill PowerTrial and BetaTrial.
''' </summary>
Module PowerCalculator29

    Private Sub SolveForBetaCI(ByRef x As AdjustmentModels.BADetailType, ByRef Trial As Double(,))
        Dim NewN1 As Double
        Dim NewN2 As Double

        x.Finish = ConstantTable2.ConstantHashValue(0)
        x.iter = ConstantTable2.ConstantHashValue(0)
        x.Beta = ConstantTable2.ConstantKeyValue(0) - x.Power
        x.Old1 = ConstantTable2.ConstantKeyValue(9)
        x.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' Trial records N1 and N2 before rounding, so the log holds the unrounded values while x
        ' ends with the rounded ones.
        Trial(ConstantTable2.ConstantHashValue(1), x.J) = x.N1
        Trial(ConstantTable2.ConstantHashValue(2), x.J) = x.N2

        ' Any UseR other than 0, 1 or 2 leaves NewN1 and NewN2 at their default 0, which become
        ' x.N1 and x.N2 before the floor check on N2.
        Select Case x.UseR
            Case 0
                NewN1 = NumericHelpers.RoundHalfAway(x.N1)
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then
                    NewN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                NewN2 = NumericHelpers.RoundHalfAway(x.N2)
            Case 1
                NewN1 = NumericHelpers.RoundHalfAway(x.N1)
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then
                    NewN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Here x.N2 acts as a multiplier on NewN1: a NewN1 of 20 and an N2 of 1.5 give an
                ' ND of 30 before rounding.
                Dim ND As Double = NewN1 * x.N2
                NewN2 = Math.Abs(NumericHelpers.RoundHalfAway(ND))
            Case 2
                ' With UseR 2, NewN1 is the rounded N1 times N2, divided by ConstantKeyValue(10).
                ' NewN2 is what remains of the rounded N1. Math.Abs keeps both nonnegative.
                Dim ND As Double = NumericHelpers.RoundHalfAway(x.N1) * x.N2 / ConstantTable2.ConstantKeyValue(10)
                NewN1 = Math.Abs(NumericHelpers.RoundHalfAway(ND))
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then
                    NewN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                NewN2 = Math.Abs(NumericHelpers.RoundHalfAway(x.N1) - NewN1)
        End Select
        x.N1 = NewN1
        x.N2 = NewN2
        If x.N2 < ConstantTable2.ConstantKeyValue(0) Then
            x.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        Trial(ConstantTable2.ConstantHashValue(7), x.J) = x.Alpha
        Trial(ConstantTable2.ConstantHashValue(12), x.J) = x.Beta

    End Sub


    '********************************************************************************
    Private Sub SetOtherValuesForSampleSize(ByRef x As AdjustmentModels.BADetailType)

        Dim Prop As Double
        ' Prop is the probability handed to the quantile functions below: Alpha,
        ' ConstantKeyValue(0) minus Alpha, or, for any other AltHypo, Alpha divided by
        ' ConstantKeyValue(8).
        Select Case x.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                Prop = x.Alpha
            Case ConstantTable2.ConstantHashValue(2)
                Prop = ConstantTable2.ConstantKeyValue(0) - x.Alpha
            Case Else
                Prop = x.Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select
        ' A TestStatistic other than 0 or ConstantHashValue(1) leaves Z0 and df as they were, so
        ' the cutoffs below are built from an earlier Z0.
        Select Case x.TestStatistic
            Case 0
                x.Z0 = ApproximationMath.StandardNormalQuantile(Prop)
            Case ConstantTable2.ConstantHashValue(1)
                x.df = x.N1 + x.N2 - ConstantTable2.ConstantKeyValue(8)
                x.Z0 = ApproximationMath.StudentTQuantile(Prop, x.df)
        End Select

        x.SigmaXbar = x.SD * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / x.N1 + ConstantTable2.ConstantKeyValue(0) / x.N2)
        Select Case x.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                x.Xa = x.Z0 * x.SigmaXbar
            Case ConstantTable2.ConstantHashValue(2)
                x.Xa = x.Z0 * x.SigmaXbar
            Case Else
                x.Xa2 = x.Z0 * x.SigmaXbar
                x.Xa1 = -x.Z0 * x.SigmaXbar
                ' Xa2 falls below Xa1 exactly when Z0 times SigmaXbar is negative; the swap keeps
                ' Xa1 as the lower cutoff.
                If x.Xa1 > x.Xa2 Then
                    NumericHelpers.SwapDoubleRefs(x.Xa1, x.Xa2)
                End If
        End Select

    End Sub


    '********************************************************************************
    Private Sub ComputeTrialPower(ByRef x As AdjustmentModels.BADetailType)

        Dim UpperProb As Double
        Dim LowerProb As Double

        ' This call must come first, because it sets df, SigmaXbar and the Xa cutoffs that every
        ' branch below reads.
        SetOtherValuesForSampleSize(x)
        Dim Diff As Double = x.Delta
        ' A Delta equal to ConstantKeyValue(5) is replaced by ConstantKeyValue(15) times SD before
        ' NCP is formed from it.
        If Diff = ConstantTable2.ConstantKeyValue(5) Then
            Diff = ConstantTable2.ConstantKeyValue(15) * x.SD
        End If
        ' The denominator is the same expression as SigmaXbar, so Za minus NCP below reduces to
        ' (Xa minus Diff) / SigmaXbar, which is the point the normal branches evaluate.
        x.NCP = Diff / (x.SD * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / x.N1 + ConstantTable2.ConstantKeyValue(0) / x.N2))

        ' Case 0 means AltHypo equals ConstantHashValue(1), case 1 means one more and case 2 means
        ' two more; any other AltHypo leaves PowerTrial and BetaTrial unchanged.
        Select Case x.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                x.Za = (x.Xa - Diff) / x.SigmaXbar + x.NCP
                Select Case x.TestStatistic
                    Case 0
                        x.PowerTrial = ApproximationMath.StandardNormalCdf(x.Za - x.NCP)
                    Case ConstantTable2.ConstantHashValue(1)
                        x.PowerTrial = ApproximationMath.NoncentralTCdf(x.Za, x.df, x.NCP)
                End Select
                x.BetaTrial = ConstantTable2.ConstantKeyValue(0) - x.PowerTrial
            Case 1
                x.Za = (x.Xa - Diff) / x.SigmaXbar + x.NCP
                Select Case x.TestStatistic
                    Case 0
                        x.BetaTrial = ApproximationMath.StandardNormalCdf(x.Za - x.NCP)
                    Case ConstantTable2.ConstantHashValue(1)
                        x.BetaTrial = ApproximationMath.NoncentralTCdf(x.Za, x.df, x.NCP)
                End Select
                x.PowerTrial = ConstantTable2.ConstantKeyValue(0) - x.BetaTrial
            Case 2
                x.Za2 = (x.Xa2 - Diff) / x.SigmaXbar + x.NCP
                x.Za1 = (x.Xa1 - Diff) / x.SigmaXbar + x.NCP
                ' Ordering Za1 below Za2 makes UpperProb the value at the larger point, so
                ' BetaTrial is the mass between the two cutoffs.
                If x.Za2 < x.Za1 Then
                    NumericHelpers.SwapDoubleRefs(x.Za2, x.Za1)
                End If
                Select Case x.TestStatistic
                    Case 0
                        LowerProb = ApproximationMath.StandardNormalCdf(x.Za1 - x.NCP)
                        UpperProb = ApproximationMath.StandardNormalCdf(x.Za2 - x.NCP)
                    Case ConstantTable2.ConstantHashValue(1)
                        LowerProb = ApproximationMath.NoncentralTCdf(x.Za1, x.df, x.NCP)
                        UpperProb = ApproximationMath.NoncentralTCdf(x.Za2, x.df, x.NCP)
                End Select
                x.BetaTrial = UpperProb - LowerProb
                x.PowerTrial = ConstantTable2.ConstantKeyValue(0) - x.BetaTrial
        End Select

    End Sub


    ''' <summary>
    ''' The values skip 2, 12 and 15 through 18, so those numbers have no named member.
    ''' </summary>
    Private Enum ComputeStep
        Stage0 = 0
        Stage1 = 1
        Stage3 = 3
        Stage4 = 4
        Stage5 = 5
        NA = 6
        N1 = 7
        Stage8 = 8
        Stage9 = 9
        Stage10 = 10
        Stage11 = 11
        Stage13 = 13
        Stage14 = 14
        Stage19 = 19
        Stage20 = 20
        Stage21 = 21
    End Enum

End Module
