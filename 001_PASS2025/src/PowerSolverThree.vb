' Prepares a BADetailType record and computes its trial power for a one-sided test of the rate
' ratio L2 / L1 against the margin RR0. EvalStdRR resets the record's iteration fields and saves
' the raw N1, N2, Alpha and Beta into column PT.J of Z. It then turns N1 and N2 into rounded group
' sizes by UseR, in the same way as the other solver modules. EvalPowerTrialStdRR reads those
' sizes back, picks the null variance by TestType and writes PowerTrial and BetaTrial. Both take
' PT ByRef, so the caller sees every change.
#Region "Standard"
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Module PowerSolverThree

    Private Sub EvalStdRR(ByRef PT As AdjustmentModels.BADetailType, ByRef Z As Double(,))

        Dim NT As Double
        Dim TN As Double
        Dim NS As Double

        ' Resets Finish, iter, Old1 and Old2 and derives Beta from Power, so every call starts the
        ' record from the same state.
        PT.Finish = ConstantTable2.ConstantHashValue(0)
        PT.iter = ConstantTable2.ConstantHashValue(0)
        PT.Beta = ConstantTable2.ConstantKeyValue(0) - PT.Power
        PT.Old1 = ConstantTable2.ConstantKeyValue(9)
        PT.Old2 = ConstantTable2.ConstantKeyValue(9)

        ' Raw sizes go into column J before the rounding below overwrites them in PT.
        Z(ConstantTable2.ConstantHashValue(1), PT.J) = PT.N1
        Z(ConstantTable2.ConstantHashValue(2), PT.J) = PT.N2
        ' Case 0 rounds both values as independent sizes, so N1 = 20.6 and N2 = 30.2 give NT = 21
        ' and TN = 30. Case 1 multiplies the rounded N1 by N2. Any other UseR leaves NT and TN at
        ' zero before the floor below.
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
                ' N2 is a share here, scaled by ConstantKeyValue(10). The group-2 size then comes
                ' from the rounded PT.N1.
                NS = NumericHelpers.RoundHalfAway(PT.N1) * PT.N2 / ConstantTable2.ConstantKeyValue(10)
                NT = Math.Abs(NumericHelpers.RoundHalfAway(NS))
                If (NT < ConstantTable2.ConstantKeyValue(0)) Then
                    NT = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Group 2 is the rounded N1 less the floored share, so the floor can shrink it.
                ' Abs keeps the result non-negative.
                TN = Math.Abs(NumericHelpers.RoundHalfAway(PT.N1) - NT)
        End Select
        PT.N1 = NT
        PT.N2 = TN
        ' The same floor then applies to group 2 whatever case ran.
        If (PT.N2 < ConstantTable2.ConstantKeyValue(0)) Then
            PT.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Alpha and the freshly derived Beta are stored alongside the raw sizes in column J.
        Z(ConstantTable2.ConstantHashValue(7), PT.J) = PT.Alpha
        Z(ConstantTable2.ConstantHashValue(12), PT.J) = PT.Beta
    End Sub

    Private Sub EvalPowerTrialStdRR(ByRef PT As AdjustmentModels.BADetailType)
        Dim Za As Double
        Dim Zb As Double

        Dim NT As Double
        Dim Vp1 As Double
        Dim Vp2 As Double
        Dim p As Double
        Dim K2 As Double
        Dim K4 As Double
        Dim K5 As Double
        Dim r2 As Double

        ' AltHypoDirectionNI picks the tail: 0 takes the quantile at Alpha, and any other value
        ' the quantile at ConstantKeyValue(0) - Alpha. The same field picks the power tail at the
        ' end.
        If (PT.AltHypoDirectionNI = 0) Then
            Za = ApproximationMath.StandardNormalQuantileCappedTolerance(PT.Alpha)
        Else
            Za = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - PT.Alpha)
        End If

        ' NT is the size ratio N2 / N1, so 30 / 20 gives 1.5. It falls back to ConstantKeyValue(5)
        ' when N1 is not above it, which then fails the Vp1 guard.
        If (PT.N1 > ConstantTable2.ConstantKeyValue(5)) Then
            NT = PT.N2 / PT.N1
        Else
            NT = ConstantTable2.ConstantKeyValue(5)
        End If

        ' T1, L1 and NT * L2 are divisors, so Vp1 is formed only when all of them are usable;
        ' otherwise it becomes ConstantKeyValue(9). RR is set only on this path.
        If (If(PT.T1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (PT.L1 > ConstantTable2.ConstantKeyValue(5)) And (PT.L2 > ConstantTable2.ConstantKeyValue(5)) And (NT > ConstantTable2.ConstantKeyValue(5)) Then
            PT.RR = PT.L2 / PT.L1
            Vp1 = ConstantTable2.ConstantKeyValue(0) / PT.T1 * (ConstantTable2.ConstantKeyValue(0) / PT.L1 + ConstantTable2.ConstantKeyValue(0) / (NT * PT.L2)) + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
        Else
            Vp1 = ConstantTable2.ConstantKeyValue(9)
        End If

        ' TestType picks the variance at the margin: 0 reuses Vp1, 1 uses a closed form in RR0,
        ' and 2 solves a quadratic and takes the root with -Sqrt(K4).
        Select Case PT.TestType
            Case 0
                Vp2 = Vp1
            Case 1
                p = (ConstantTable2.ConstantKeyValue(0) + PT.RR0 * NT) ^ ConstantTable2.ConstantKeyValue(8)
                r2 = PT.T1 * PT.RR0 * NT * (PT.L1 + NT * PT.L2)
                ' Both r2 and NT divide, so each must differ from ConstantKeyValue(5); otherwise
                ' Vp2 becomes ConstantKeyValue(9).
                If (If(r2 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(NT = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    Vp2 = p / r2 + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
                Else
                    Vp2 = ConstantTable2.ConstantKeyValue(9)
                End If
            Case 2
                ' p, K5 and K2 act as the quadratic's coefficients, and K4 is its discriminant
                ' with ConstantKeyValue(50) as the multiplier. A negative K4 sends Vp2 to
                ' ConstantKeyValue(9).
                p = -PT.Disp * PT.T1 * PT.RR0 * (ConstantTable2.ConstantKeyValue(0) + NT)
                K5 = PT.Disp * PT.T1 * (PT.L1 * PT.RR0 + NT * PT.L2) - (ConstantTable2.ConstantKeyValue(0) + NT * PT.RR0)
                K2 = PT.L1 + NT * PT.L2
                K4 = K5 ^ ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(50) * p * K2
                If (K4 >= ConstantTable2.ConstantKeyValue(5)) Then
                    r2 = PT.T1 * (-K5 - Math.Sqrt(K4))
                    ' r2, NT and RR0 all appear as divisors, so each must differ from
                    ' ConstantKeyValue(5) before Vp2 is formed.
                    If (If(r2 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(NT = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(PT.RR0 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                        Vp2 = ConstantTable2.ConstantKeyValue(8) * p / r2 * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / (NT * PT.RR0)) + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
                    End If
                Else
                    Vp2 = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select

        If (Vp1 > ConstantTable2.ConstantKeyValue(5)) And (Vp2 > ConstantTable2.ConstantKeyValue(5)) And (PT.L1 > ConstantTable2.ConstantKeyValue(5)) And (PT.L2 > ConstantTable2.ConstantKeyValue(5)) Then
            ' Zb is the gap between Log(RR0) and the log of L2 / L1, scaled by the square root of
            ' the group-1 size, less Za times the null standard deviation. The tail probability
            ' then divides it by Sqrt(Vp1).
            Zb = Math.Sqrt(PT.N1) * (Math.Log(PT.RR0) - Math.Log(PT.L2 / PT.L1)) - Za * Math.Sqrt(Vp2)
            ' Direction 0 takes the upper tail and ConstantHashValue(1) the lower tail. Any other
            ' direction leaves PowerTrial unchanged.
            Select Case PT.AltHypoDirectionNI
                Case 0
                    PT.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Zb / Math.Sqrt(Vp1))
                Case ConstantTable2.ConstantHashValue(1)
                    PT.PowerTrial = ApproximationMath.StandardNormalCdf(Zb / Math.Sqrt(Vp1))
            End Select
        Else
            ' Unusable variances or rates give the fallback power ConstantKeyValue(5).
            PT.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If

        ' BetaTrial is always the complement of whatever PowerTrial holds here.
        PT.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PT.PowerTrial
    End Sub

    ''' <summary>
    ''' Carries the same slot values as SlotIndexOne under Phase names.
    ''' </summary>
    Private Enum SlotIndexThree As Integer
        PhaseZero = 0
        PhaseOne = 1
        PhaseThree = 3
        PhaseFour = 4
        PhaseFive = 5
        NA = 6
        N1 = 7
        PhaseEight = 8
        PhaseNine = 9
        PhaseTen = 10
        PhaseEleven = 11
        PhaseTwelve = 12
        PhaseThirteen = 13
        PhaseFourteen = 14
        PhaseFifteen = 15
        PhaseSixteen = 16
        PhaseSeventeen = 17
        PhaseNineteen = 19
        PhaseTwenty = 20
        PhaseTwentyOne = 21
    End Enum

End Module
#End Region
