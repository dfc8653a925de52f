''' <summary>
''' Prepares a two-sample record and scores it with t-distribution power for both the trial sizes
''' and the original sizes. StudyTypeBridge_NonInf resets the search fields, records the entered
''' values in column J of output, and rewrites N1 and N2 by SolveType. It also pools S1 and S2 over
''' M1 and M2 into Sigma, then hands the record to Temp2. Excess_Search_NonInf reads that Sigma, so
''' it must follow the setup. It fills PowerTrial from N1 and N2 and PowerOriginal from M1 and M2
''' through the same noncentral t steps.
''' </summary>
Module BridgeSolverThree

    ''' <summary>
    ''' S1 and S2 are taken as given here, not derived from proportions. The output rows differ from
    ''' the paired routines, so a row index cannot be reused across them.
    ''' </summary>
    Private Sub StudyTypeBridge_NonInf(ByRef Temp As AdjustmentModels.BridgeDetailType, ByRef Temp2 As AdjustmentModels.BridgeDetailType, ByRef output As Double(,))
        Dim z As Double
        Dim x As Double
        Dim y As Double

        Temp.Finish = ConstantTable2.ConstantHashValue(0)
        Temp.iter = ConstantTable2.ConstantHashValue(0)
        Temp.Power = ConstantTable2.ConstantKeyValue(0) - Temp.Beta
        Temp.Old1 = ConstantTable2.ConstantKeyValue(9)
        Temp.Old2 = ConstantTable2.ConstantKeyValue(9)
        output(ConstantTable2.ConstantHashValue(15), Temp.J) = Temp.M1
        output(ConstantTable2.ConstantHashValue(8), Temp.J) = Temp.M2
        output(ConstantTable2.ConstantHashValue(24), Temp.J) = Temp.S1
        output(ConstantTable2.ConstantHashValue(25), Temp.J) = Temp.S2
        output(ConstantTable2.ConstantHashValue(4), Temp.J) = Temp.Rsnr
        output(ConstantTable2.ConstantHashValue(7), Temp.J) = Temp.Alpha
        output(ConstantTable2.ConstantHashValue(1), Temp.J) = Temp.Beta
        output(ConstantTable2.ConstantHashValue(6), Temp.J) = Temp.D
        ' N1 and N2 are written before the SolveType block, so output keeps the sizes as entered.
        output(ConstantTable2.ConstantHashValue(2), Temp.J) = Temp.N1
        output(ConstantTable2.ConstantHashValue(12), Temp.J) = Temp.N2
        Temp.R = ConstantTable2.ConstantKeyValue(5)
        Temp.PctN1 = ConstantTable2.ConstantKeyValue(5)

        ' z becomes the new N1 and x the new N2. The ratio cases 3 and 7 set R, and the share
        ' cases 4 and 8 set PctN1. Cases 1, 2 and 6 pass both sizes through unchanged.
        Select Case Temp.SolveType
            Case 0
                z = NumericHelpers.RoundHalfAway(Temp.N1)
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                x = z
            Case 1
                z = Temp.N1
                x = Temp.N2
            Case 2
                z = Temp.N1
                x = Temp.N2
            Case 3
                'R
                z = NumericHelpers.RoundHalfAway(Temp.N1)
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                y = z * Temp.N2
                x = Math.Abs(NumericHelpers.RoundHalfAway(y))
                Temp.R = Temp.N2
            Case 4
                'pct N1
                y = NumericHelpers.RoundHalfAway(Temp.N1) * Temp.N2 / ConstantTable2.ConstantKeyValue(10)
                z = Math.Abs(NumericHelpers.RoundHalfAway(y))
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                x = Math.Abs(NumericHelpers.RoundHalfAway(Temp.N1) - z)
                Temp.PctN1 = Temp.N2
            Case 5
                z = NumericHelpers.RoundHalfAway(Temp.N1)
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                x = z
            Case 6
                z = Temp.N1
                x = Temp.N2
            Case 7
                'R
                z = NumericHelpers.RoundHalfAway(Temp.N1)
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                y = z * Temp.N2
                x = Math.Abs(NumericHelpers.RoundHalfAway(y))
                Temp.R = Temp.N2
            Case 8
                'pct N1
                Dim w As Double = NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(Temp.N1))
                z = NumericHelpers.RoundHalfAway(w * Temp.N2 / ConstantTable2.ConstantKeyValue(10))
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                x = w - z
                If x < ConstantTable2.ConstantKeyValue(0) Then x = ConstantTable2.ConstantKeyValue(0)
                Temp.PctN1 = Temp.N2
        End Select

        Temp.N1 = z
        Temp.N2 = x
        ' Any N2 below ConstantKeyValue(5) is stored as that value; Excess_Search_NonInf swaps it
        ' for ConstantKeyValue(0) before use.
        If Temp.N2 < ConstantTable2.ConstantKeyValue(5) Then Temp.N2 = ConstantTable2.ConstantKeyValue(5)
        output(ConstantTable2.ConstantHashValue(3), Temp.J) = Temp.HoldInputPower

        'Calculate the Sigma
        Temp.Sigma = ConstantTable2.ConstantKeyValue(9)
        Temp.PowerOriginal = ConstantTable2.ConstantKeyValue(9)
        ' The pooled spread weights each squared S by its M count less ConstantKeyValue(0) and
        ' divides by the combined degrees of freedom. It is computed only when that denominator
        ' exceeds ConstantKeyValue(5); otherwise Sigma stays ConstantKeyValue(9). Reset
        ' PowerOriginal to that value here as well.
        If Temp.M1 + Temp.M2 - ConstantTable2.ConstantKeyValue(8) > ConstantTable2.ConstantKeyValue(5) Then
            Temp.Sigma = ((Temp.M1 - ConstantTable2.ConstantKeyValue(0)) * Temp.S1 * Temp.S1 + (Temp.M2 - ConstantTable2.ConstantKeyValue(0)) * Temp.S2 * Temp.S2) / (Temp.M1 + Temp.M2 - ConstantTable2.ConstantKeyValue(8))
            Temp.Sigma = Math.Sqrt(Temp.Sigma)
        End If

        Temp2 = Temp
    End Sub

    ''' <summary>
    ''' Gives both powers the same critical-value treatment, differing only in which sizes feed the
    ''' effect size and the degrees of freedom.
    ''' </summary>
    Private Sub Excess_Search_NonInf(ByRef Temp As AdjustmentModels.BridgeDetailType)
        Dim EffectSize As Double
        Dim DF As Double
        Dim TCrit As Double
        Dim PUpper As Double
        Dim PLower As Double
        Dim Prob As Double
        Dim EffectSize0 As Double
        Dim DF0 As Double
        Dim TCrit0 As Double
        Dim PUpper0 As Double
        Dim PLower0 As Double

        If Temp.N2 = ConstantTable2.ConstantKeyValue(5) Then Temp.N2 = ConstantTable2.ConstantKeyValue(0)
        Temp.N = Temp.N1 + Temp.N2

        ' This guard repeats the one that set Sigma. When it fails, both powers become
        ' ConstantKeyValue(9) whatever Sigma holds.
        If Temp.M1 + Temp.M2 - ConstantTable2.ConstantKeyValue(8) > ConstantTable2.ConstantKeyValue(5) Then
            If Temp.Sigma > ConstantTable2.ConstantKeyValue(5) Then
                ' The standardized difference D over Sigma is divided by the root of the summed
                ' inverse sizes, then scaled by Rsnr. This gives the noncentrality for the trial
                ' sizes.
                EffectSize = Temp.D / Temp.Sigma
                EffectSize /= Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / Temp.N1 + ConstantTable2.ConstantKeyValue(0) / Temp.N2)
                EffectSize *= Temp.Rsnr
                DF = Temp.N - ConstantTable2.ConstantKeyValue(8)
                ' The critical t value comes from Alpha split by ConstantKeyValue(8), with N less
                ' ConstantKeyValue(8) degrees of freedom.
                Prob = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha / ConstantTable2.ConstantKeyValue(8)
                TCrit = ApproximationMath.StudentTQuantile(Prob, DF)
                PUpper = ApproximationMath.NoncentralTCdf(TCrit, DF, EffectSize)
                Prob = -TCrit
                PLower = ApproximationMath.NoncentralTCdf(Prob, DF, EffectSize)
                ' PowerTrial combines the noncentral CDF at TCrit with the CDF at its negation, so
                ' both sides of the critical region count.
                Temp.PowerTrial = ConstantTable2.ConstantKeyValue(0) - PUpper + PLower
            Else
                Temp.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            End If

            If Temp.Sigma > ConstantTable2.ConstantKeyValue(5) Then
                ' Same steps as above, with M1 and M2 replacing N1 and N2 in both the effect size
                ' and DF0. PowerOriginal is then the power at the original sizes.
                EffectSize0 = Temp.D / Temp.Sigma
                EffectSize0 /= Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / Temp.M1 + ConstantTable2.ConstantKeyValue(0) / Temp.M2)
                EffectSize0 *= Temp.Rsnr
                DF0 = Temp.M1 + Temp.M2 - ConstantTable2.ConstantKeyValue(8)
                Prob = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha / ConstantTable2.ConstantKeyValue(8)
                TCrit0 = ApproximationMath.StudentTQuantile(Prob, DF0)
                PUpper0 = ApproximationMath.NoncentralTCdf(TCrit0, DF0, EffectSize0)
                Prob = -TCrit0
                PLower0 = ApproximationMath.NoncentralTCdf(Prob, DF0, EffectSize0)
                Temp.PowerOriginal = ConstantTable2.ConstantKeyValue(0) - PUpper0 + PLower0
            Else
                Temp.PowerOriginal = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            Temp.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            Temp.PowerOriginal = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    Private Enum StageKindE As Integer
        Index0 = 0
        Index1 = 1
        Index2 = 2
        Index3 = 3
        Index4 = 4
        M1 = 5
        M2 = 6
        Index7 = 7
        S1 = 8
        S2 = 9
        Index10 = 10
        Index11 = 11
    End Enum

    Private Enum StageKindF As Integer
        Slot0 = 0
        Slot1 = 1
        Slot2 = 2
        Slot3 = 3
        Slot4 = 4
        Slot5 = 5
        NA = 6
        N1 = 7
        Slot8 = 8
        Slot9 = 9
        M2 = 10
        S1 = 11
        S2 = 12
        Slot13 = 13
        M1 = 14
        Slot15 = 15
        Slot16 = 16
        Slot17 = 17
    End Enum

End Module
