' Prepares a BADetailType record and computes its trial power for a rate-ratio test of L2 / L1
' against Log(ConstantKeyValue(0)). EvalInfProp resets the record's iteration fields and copies
' the raw N1, N2, Alpha and Beta into column PT.J of Z. It then replaces N1 and N2 with rounded
' group sizes chosen by UseR. EvalPowerTrialProp reads those sizes from the same record, builds
' two variance terms from T1, L1, L2 and Disp, and writes PowerTrial and BetaTrial back. Both take
' PT ByRef, so the caller sees every change.
#Region "Inequality"
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Module PowerSolverOne

    Private Sub EvalInfProp(ByRef PT As AdjustmentModels.BADetailType, ByRef Z As Double(,))
        Dim NT As Double
        Dim TN As Double
        Dim NS As Double

        ' Finish, iter, Old1 and Old2 go back to fixed constants and Beta is derived from Power,
        ' so a record reused for another column starts from the same state.
        PT.Finish = ConstantTable2.ConstantHashValue(0)
        PT.iter = ConstantTable2.ConstantHashValue(0)
        PT.Beta = ConstantTable2.ConstantKeyValue(0) - PT.Power
        PT.Old1 = ConstantTable2.ConstantKeyValue(9)
        PT.Old2 = ConstantTable2.ConstantKeyValue(9)

        ' The raw N1 and N2 are saved in column J before the rounding below overwrites them in PT,
        ' so Z is the only place they survive.
        Z(ConstantTable2.ConstantHashValue(1), PT.J) = PT.N1
        Z(ConstantTable2.ConstantHashValue(2), PT.J) = PT.N2
        ' UseR decides how N2 is read: case 0 as a size of its own, case 1 as a multiplier of the
        ' rounded N1 (N1 = 20.4 and N2 = 1.5 give NT = 20, NS = 30, TN = 30), case 2 as a share of
        ' N1 scaled by ConstantKeyValue(10). Any other UseR leaves NT and TN at their default of
        ' zero.
        Select Case PT.UseR
            Case 0
                NT = NumericHelpers.RoundHalfAway(PT.N1)
                ' Keeps the rounded group-1 size at or above ConstantKeyValue(0).
                If (NT < ConstantTable2.ConstantKeyValue(0)) Then
                    NT = ConstantTable2.ConstantKeyValue(0)
                End If
                TN = NumericHelpers.RoundHalfAway(PT.N2)
            Case 1
                NT = NumericHelpers.RoundHalfAway(PT.N1)
                If (NT < ConstantTable2.ConstantKeyValue(0)) Then
                    NT = ConstantTable2.ConstantKeyValue(0)
                End If
                NS = NT * PT.N2
                TN = Math.Abs(NumericHelpers.RoundHalfAway(NS))
            Case 2
                ' The share is taken of the rounded N1, and Abs after rounding keeps the size
                ' non-negative. Group 2 is what remains of the rounded N1 after the floored
                ' group-1 share.
                NS = NumericHelpers.RoundHalfAway(PT.N1) * PT.N2 / ConstantTable2.ConstantKeyValue(10)
                NT = Math.Abs(NumericHelpers.RoundHalfAway(NS))
                If (NT < ConstantTable2.ConstantKeyValue(0)) Then
                    NT = ConstantTable2.ConstantKeyValue(0)
                End If
                TN = Math.Abs(NumericHelpers.RoundHalfAway(PT.N1) - NT)
        End Select
        PT.N1 = NT
        PT.N2 = TN
        ' The same floor is applied to group 2 after every case, including an unmatched UseR.
        If (PT.N2 < ConstantTable2.ConstantKeyValue(0)) Then
            PT.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Alpha and the Beta set above are stored in the same column J as the raw sizes.
        Z(ConstantTable2.ConstantHashValue(7), PT.J) = PT.Alpha
        Z(ConstantTable2.ConstantHashValue(12), PT.J) = PT.Beta
    End Sub

    Private Sub EvalPowerTrialProp(ByRef PT As AdjustmentModels.BADetailType)
        Dim Za As Double
        Dim NT As Double
        Dim Vp1 As Double
        Dim Vp2 As Double
        Dim NR As Double
        Dim x As Double
        Dim y As Double

        ' AltHypo is shifted by ConstantHashValue(1) so its values map to cases 0 to 2. Za is the
        ' quantile at Alpha, at its complement, or at the complement of Alpha divided by
        ' ConstantKeyValue(8), matching the power tail chosen in the same case below.
        Select Case PT.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                Za = ApproximationMath.StandardNormalQuantile(PT.Alpha)
            Case 1
                Za = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - PT.Alpha)
            Case 2
                Za = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - PT.Alpha / ConstantTable2.ConstantKeyValue(8))
        End Select

        ' NT is the size ratio N2 / N1, so 30 / 20 gives 1.5. When N1 is not above
        ' ConstantKeyValue(5) it falls back to that constant, which then fails the NT check below.
        If (PT.N1 > ConstantTable2.ConstantKeyValue(5)) Then
            NT = PT.N2 / PT.N1
        Else
            NT = ConstantTable2.ConstantKeyValue(5)
        End If

        ' T1, L1 and NT * L2 all divide, so Vp1 is built only when T1 differs from
        ' ConstantKeyValue(5) and L1, L2 and NT exceed it; otherwise it takes ConstantKeyValue(9).
        ' RR is recorded only on this path.
        If (If(PT.T1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (PT.L1 > ConstantTable2.ConstantKeyValue(5)) And (PT.L2 > ConstantTable2.ConstantKeyValue(5)) And (NT > ConstantTable2.ConstantKeyValue(5)) Then
            PT.RR = PT.L2 / PT.L1
            Vp1 = ConstantTable2.ConstantKeyValue(0) / PT.T1 * (ConstantTable2.ConstantKeyValue(0) / PT.L1 + ConstantTable2.ConstantKeyValue(0) / (NT * PT.L2)) + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
        Else
            Vp1 = ConstantTable2.ConstantKeyValue(9)
        End If

        ' NullVarianceType picks Vp2: case 1 repeats the Vp1 formula, while cases 0 and 2 weight
        ' (ConstantKeyValue(0) + NT) against L1 alone or against L1 + NT * L2. All three add the
        ' same Disp term.
        Select Case PT.NullVarianceType - ConstantTable2.ConstantHashValue(1)
            Case 0
                Vp2 = (ConstantTable2.ConstantKeyValue(0) + NT) / (PT.T1 * NT * PT.L1) + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
            Case 1
                Vp2 = ConstantTable2.ConstantKeyValue(0) / PT.T1 * (ConstantTable2.ConstantKeyValue(0) / PT.L1 + ConstantTable2.ConstantKeyValue(0) / (NT * PT.L2)) + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
            Case 2
                Vp2 = (ConstantTable2.ConstantKeyValue(0) + NT) ^ ConstantTable2.ConstantKeyValue(8) / (PT.T1 * NT * (PT.L1 + NT * PT.L2)) + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
        End Select

        ' Power is computed only when both variances and both rates exceed ConstantKeyValue(5). NR
        ' scales the gap between Log(ConstantKeyValue(0)) and the log of L2 / L1 by the square
        ' root of the group-1 size.
        If (Vp1 > ConstantTable2.ConstantKeyValue(5)) And (Vp2 > ConstantTable2.ConstantKeyValue(5)) And (PT.L1 > ConstantTable2.ConstantKeyValue(5)) And (PT.L2 > ConstantTable2.ConstantKeyValue(5)) Then
            NR = Math.Sqrt(PT.N1) * (Math.Log(ConstantTable2.ConstantKeyValue(0)) - Math.Log(PT.L2 / PT.L1))
            Select Case PT.AltHypo - ConstantTable2.ConstantHashValue(1)
                Case 0
                    PT.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((NR - Za * Math.Sqrt(Vp2)) / Math.Sqrt(Vp1))
                Case 1
                    PT.PowerTrial = ApproximationMath.StandardNormalCdf((NR - Za * Math.Sqrt(Vp2)) / Math.Sqrt(Vp1))
                Case 2
                    ' x and y differ only in the sign of the Za term, and the power adds the lower
                    ' tail at x to the upper tail above y.
                    x = (NR - Za * Math.Sqrt(Vp2)) / Math.Sqrt(Vp1)
                    y = (NR + Za * Math.Sqrt(Vp2)) / Math.Sqrt(Vp1)
                    PT.PowerTrial = ApproximationMath.StandardNormalCdf(x) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(y)
            End Select
        Else
            PT.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If

        ' BetaTrial is the complement of PowerTrial on both paths, including the fallback.
        PT.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PT.PowerTrial
    End Sub

    ''' <summary>
    ''' Names slot numbers; the values skip 2 and 18, with NA at 6 and N1 at 7.
    ''' </summary>
    Private Enum SlotIndexOne As Integer
        SlotZero = 0
        SlotOne = 1
        SlotThree = 3
        SlotFour = 4
        SlotFive = 5
        NA = 6
        N1 = 7
        SlotEight = 8
        SlotNine = 9
        SlotTen = 10
        SlotEleven = 11
        SlotTwelve = 12
        SlotThirteen = 13
        SlotFourteen = 14
        SlotFifteen = 15
        SlotSixteen = 16
        SlotSeventeen = 17
        SlotNineteen = 19
        SlotTwenty = 20
        SlotTwentyOne = 21
    End Enum

End Module
#End Region
