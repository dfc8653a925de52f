' Prepares a BADetailType record and computes its trial power for an equivalence test, in which
' the rate ratio L2 / L1 is checked against a lower margin RRL and an upper margin RRU.
' EvalEquivRR resets the record's iteration fields and saves the raw N1, N2, Alpha and Beta into
' column PT.J of Z. It then turns N1 and N2 into rounded group sizes by UseR.
' EvalPowerTrialEquivRR reads those sizes and builds one variance from the rates plus one for each
' margin. It combines a lower-margin and an upper-margin power into PowerTrial and BetaTrial. Both
' take PT ByRef, so the caller sees every change.
#Region "Equivalence"
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Module PowerSolverTwo

    Private Sub EvalEquivRR(ByRef PT As AdjustmentModels.BADetailType, ByRef Z As Double(,))
        Dim NT As Double
        Dim TN As Double
        Dim NS As Double

        ' Resets Finish, iter, Old1 and Old2 to fixed constants and derives Beta from Power before
        ' any sizes change.
        PT.Finish = ConstantTable2.ConstantHashValue(0)
        PT.iter = ConstantTable2.ConstantHashValue(0)
        PT.Beta = ConstantTable2.ConstantKeyValue(0) - PT.Power
        PT.Old1 = ConstantTable2.ConstantKeyValue(9)
        PT.Old2 = ConstantTable2.ConstantKeyValue(9)

        ' The unrounded N1 and N2 are kept only in column J of Z, since PT's copies are
        ' overwritten below.
        Z(ConstantTable2.ConstantHashValue(1), PT.J) = PT.N1
        Z(ConstantTable2.ConstantHashValue(2), PT.J) = PT.N2
        ' Case 0 rounds each value as a size, case 1 takes N2 as a multiplier of the rounded N1,
        ' and case 2 takes it as a share scaled by ConstantKeyValue(10). For example, N1 = 40.3
        ' and N2 = 0.5 under case 1 give NT = 40 and NS = 20, so TN = 20. An unmatched UseR leaves
        ' both at zero.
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
                ' The share applies to the rounded N1, and group 2 takes the rest of that rounded
                ' N1 once group 1 is floored.
                NS = NumericHelpers.RoundHalfAway(PT.N1) * PT.N2 / ConstantTable2.ConstantKeyValue(10)
                NT = Math.Abs(NumericHelpers.RoundHalfAway(NS))
                If (NT < ConstantTable2.ConstantKeyValue(0)) Then
                    NT = ConstantTable2.ConstantKeyValue(0)
                End If
                TN = Math.Abs(NumericHelpers.RoundHalfAway(PT.N1) - NT)
        End Select
        PT.N1 = NT
        PT.N2 = TN
        ' Group 2 gets the same floor as group 1, whichever case ran.
        If (PT.N2 < ConstantTable2.ConstantKeyValue(0)) Then
            PT.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Alpha and the Beta derived above sit in the same column as the raw sizes.
        Z(ConstantTable2.ConstantHashValue(7), PT.J) = PT.Alpha
        Z(ConstantTable2.ConstantHashValue(12), PT.J) = PT.Beta
    End Sub

    Private Sub EvalPowerTrialEquivRR(ByRef PT As AdjustmentModels.BADetailType)
        Dim K As Double
        Dim Za As Double
        Dim NT As Double
        Dim Vp1 As Double
        Dim Vp2 As Double
        Dim Vp3 As Double
        Dim NR As Double
        Dim NU As Double
        Dim NV As Double
        Dim NW As Double
        Dim NX As Double
        Dim NY As Double
        Dim LogL As Double
        Dim DiffL As Double
        Dim PowL As Double
        Dim DiffU As Double
        Dim PowU As Double

        ' One upper quantile at ConstantKeyValue(0) - Alpha serves both margins, with no split of
        ' Alpha between them.
        Za = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - PT.Alpha)
        ' NT is the size ratio N2 / N1, so 20 / 40 gives 0.5. It falls back to ConstantKeyValue(5)
        ' when N1 is not above it.
        If (PT.N1 > ConstantTable2.ConstantKeyValue(5)) Then
            NT = PT.N2 / PT.N1
        Else
            NT = ConstantTable2.ConstantKeyValue(5)
        End If

        ' Vp1 needs T1, L1 and NT * L2 as divisors; if any is unusable it becomes
        ' ConstantKeyValue(9), and RR is not updated.
        If (If(PT.T1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (PT.L1 > ConstantTable2.ConstantKeyValue(5)) And (PT.L2 > ConstantTable2.ConstantKeyValue(5)) And (NT > ConstantTable2.ConstantKeyValue(5)) Then
            PT.RR = PT.L2 / PT.L1
            Vp1 = ConstantTable2.ConstantKeyValue(0) / PT.T1 * (ConstantTable2.ConstantKeyValue(0) / PT.L1 + ConstantTable2.ConstantKeyValue(0) / (NT * PT.L2)) + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
        Else
            Vp1 = ConstantTable2.ConstantKeyValue(9)
        End If
        ' TestType 0 uses Vp1 at both margins. Types 1 and 2 run the same formula twice, first
        ' with RRL into Vp2 and then with RRU into Vp3.
        Select Case PT.TestType
            Case 0
                Vp2 = Vp1
                Vp3 = Vp1
            Case 1
                K = (ConstantTable2.ConstantKeyValue(0) + PT.RRL * NT) ^ ConstantTable2.ConstantKeyValue(8)
                NY = PT.T1 * PT.RRL * NT * (PT.L1 + NT * PT.L2)
                ' NY and NT both divide, so Vp2 is formed only when neither equals
                ' ConstantKeyValue(5); otherwise it becomes ConstantKeyValue(9).
                If (If(NY = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(NT = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    Vp2 = K / NY + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
                Else
                    Vp2 = ConstantTable2.ConstantKeyValue(9)
                End If
                ' The closed form is repeated at the upper margin. K and NY are overwritten, so
                ' they hold RRU values from here on.
                K = (ConstantTable2.ConstantKeyValue(0) + PT.RRU * NT) ^ ConstantTable2.ConstantKeyValue(8)
                NY = PT.T1 * PT.RRU * NT * (PT.L1 + NT * PT.L2)
                If (If(NY = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(NT = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    Vp3 = K / NY + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
                Else
                    Vp3 = ConstantTable2.ConstantKeyValue(9)
                End If
            Case 2

                ' NU, NV and NW are the quadratic's coefficients at RRL, and NX is its
                ' discriminant with ConstantKeyValue(50) as the multiplier. A negative NX sends
                ' Vp2 to ConstantKeyValue(9).
                NU = -PT.Disp * PT.T1 * PT.RRL * (ConstantTable2.ConstantKeyValue(0) + NT)
                NV = PT.Disp * PT.T1 * (PT.L1 * PT.RRL + NT * PT.L2) - (ConstantTable2.ConstantKeyValue(0) + NT * PT.RRL)
                NW = PT.L1 + NT * PT.L2
                NX = NV ^ ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(50) * NU * NW
                If (NX >= ConstantTable2.ConstantKeyValue(5)) Then
                    NY = PT.T1 * (-NV - Math.Sqrt(NX))
                    ' NY, NT and RRL are divisors in the Vp2 formula, so each must differ from
                    ' ConstantKeyValue(5).
                    If (If(NY = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(NT = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(PT.RRL = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                        Vp2 = ConstantTable2.ConstantKeyValue(8) * NU / NY * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / (NT * PT.RRL)) + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
                    End If
                Else
                    Vp2 = ConstantTable2.ConstantKeyValue(9)
                End If

                ' The same quadratic is rebuilt at RRU. NW comes out equal to the value just
                ' computed, since it does not depend on the margin.
                NU = -PT.Disp * PT.T1 * PT.RRU * (ConstantTable2.ConstantKeyValue(0) + NT)
                NV = PT.Disp * PT.T1 * (PT.L1 * PT.RRU + NT * PT.L2) - (ConstantTable2.ConstantKeyValue(0) + NT * PT.RRU)
                NW = PT.L1 + NT * PT.L2
                NX = NV ^ ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(50) * NU * NW
                If (NX >= ConstantTable2.ConstantKeyValue(5)) Then
                    NY = PT.T1 * (-NV - Math.Sqrt(NX))
                    ' NY, NT and RRU must each differ from ConstantKeyValue(5) before Vp3 is
                    ' formed.
                    If (If(NY = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(NT = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(PT.RRU = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                        Vp3 = ConstantTable2.ConstantKeyValue(8) * NU / NY * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / (NT * PT.RRU)) + (ConstantTable2.ConstantKeyValue(0) + NT) * PT.Disp / NT
                    End If
                Else
                    Vp3 = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select

        ' All three variances and both rates must exceed ConstantKeyValue(5) before either
        ' margin's power is computed.
        If (Vp1 > ConstantTable2.ConstantKeyValue(5)) And (Vp2 > ConstantTable2.ConstantKeyValue(5)) And (Vp3 > ConstantTable2.ConstantKeyValue(5)) And (PT.L1 > ConstantTable2.ConstantKeyValue(5)) And (PT.L2 > ConstantTable2.ConstantKeyValue(5)) Then
            ' NR is the log of the observed ratio. PowL measures how far it sits above Log(RRL),
            ' and PowU how far it sits below Log(RRU). Each is scaled by Sqrt(N1), reduced by Za
            ' times its own margin's standard deviation and divided by Sqrt(Vp1).
            NR = Math.Log(PT.L2 / PT.L1)
            LogL = Math.Log(PT.RRL)
            DiffL = NR - LogL
            PowL = Math.Sqrt(PT.N1) * DiffL - Za * Math.Sqrt(Vp2)
            PowL /= Math.Sqrt(Vp1)
            PowL = ApproximationMath.StandardNormalCdf(PowL)
            DiffU = Math.Log(PT.RRU) - NR
            PowU = Math.Sqrt(PT.N1) * DiffU - Za * Math.Sqrt(Vp3)
            PowU /= Math.Sqrt(Vp1)
            PowU = ApproximationMath.StandardNormalCdf(PowU)
            ' The two one-sided tail probabilities are summed less ConstantKeyValue(0). When the
            ' margins sit close to the observed ratio this can fall below ConstantKeyValue(5), and
            ' Max floors it there.
            PT.PowerTrial = PowL + PowU - ConstantTable2.ConstantKeyValue(0)
            PT.PowerTrial = Math.Max(PT.PowerTrial, ConstantTable2.ConstantKeyValue(5))
            ' BetaTrial is derived from the floored PowerTrial.
            PT.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PT.PowerTrial
        Else
            ' The fallback sets BetaTrial and PowerTrial directly instead of deriving one from the
            ' other.
            PT.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            PT.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub

    ''' <summary>
    ''' Slot values run from 0 to 21 without 2. Unlike the other two slot enums, this one names 16
    ''' as RU and includes 18.
    ''' </summary>
    Private Enum SlotIndexTwo As Integer
        ModeZero = 0
        ModeOne = 1
        ModeThree = 3
        ModeFour = 4
        ModeFive = 5
        NA = 6
        N1 = 7
        ModeEight = 8
        ModeNine = 9
        ModeTen = 10
        ModeEleven = 11
        ModeTwelve = 12
        ModeThirteen = 13
        ModeFourteen = 14
        ModeFifteen = 15
        RU = 16
        ModeSeventeen = 17
        ModeEighteen = 18
        ModeNineteen = 19
        ModeTwenty = 20
        ModeTwentyOne = 21
    End Enum

End Module
#End Region
