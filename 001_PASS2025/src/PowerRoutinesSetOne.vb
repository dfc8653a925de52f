''' <summary>
''' Holds three private routines that work on one AdjustmentModels.BADetailType record and a Double
''' table indexed by hash rows and column J. ChkBAView runs first in a pass. It clears the iteration
''' state, records the incoming sizes plus Alpha and Beta in column J, and turns N1 and N2 into
''' whole-number group sizes according to UseR. getBA then builds proportions, expected event counts
''' and a standard error from the hazard inputs h1 and h2. It turns the NIM-shifted hazard
''' difference into PowerTrial and BetaTrial, and it asks CalcBA for the normal quantile tied to
''' Alpha.
''' </summary>
Module PowerRoutinesSetOne
    ''' <summary>
    ''' StageOneSize and Interim reuse the values of Lower and Upper, so a stored 1 or 2 cannot tell
    ''' those names apart.
    ''' </summary>
    Private Enum StageCodesOne As Integer
        Unset = 0
        Lower = 1
        Upper = 2
        Both = 3
        Final = 4
        Group = 6
        StageOneSize = 1
        Interim = 2
    End Enum
    ''' <summary>
    ''' Values are sparse and not in declaration order: Cancelled is 15 but is declared after
    ''' Throttled at 17.
    ''' </summary>
    Private Enum StageCodesTwo As Integer
        Idle = 0
        Started = 1
        Paused = 3
        Resumed = 5
        StageOneSize = 7
        Stopped = 8
        Pending = 9
        Queued = 10
        Running = 11
        Retrying = 16
        Throttled = 17
        Cancelled = 15
        Skipped = 12
        Deferred = 13
        Completed = 21
        Archived = 22
        Expired = 23
        Failed = 24
    End Enum
    ''' <summary>
    ''' Prepares the record for a new power pass. Both parameters are ByRef, so the resets, the
    ''' rounded sizes and the table writes all reach the caller.
    ''' </summary>
    Private Sub ChkBAView(ByRef tmpRec As AdjustmentModels.BADetailType, ByRef sum As Double(,))
        Dim temp As Double, temp2 As Double
        Dim UseIt As Integer
        tmpRec.Finish = ConstantTable2.ConstantHashValue(0)
        tmpRec.iter = ConstantTable2.ConstantHashValue(0)
        tmpRec.Beta = ConstantTable2.ConstantKeyValue(0) - tmpRec.Power
        tmpRec.Old1 = ConstantTable2.ConstantKeyValue(9)
        tmpRec.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' The sizes are logged before the rounding below, so column J keeps the values as they
        ' came in.
        sum(ConstantTable2.ConstantHashValue(1), tmpRec.J) = tmpRec.N1
        sum(ConstantTable2.ConstantHashValue(2), tmpRec.J) = tmpRec.N2
        UseIt = tmpRec.UseR

        ' UseR chooses how N1 and N2 are read. A value outside 0 to 2 matches no case, so temp and
        ' temp2 stay zero: N1 becomes zero, and N2 is zero unless the floor below raises it.
        Select Case UseIt
            Case 0
                ' Mode 0 takes both as absolute sizes. N1 is floored at table entry 0 here, and N2
                ' only after the Select.
                temp = NumericHelpers.RoundHalfAway(tmpRec.N1)
                If temp < ConstantTable2.ConstantKeyValue(0) Then temp = ConstantTable2.ConstantKeyValue(0)
                temp2 = NumericHelpers.RoundHalfAway(tmpRec.N2)

            Case 1
                temp = NumericHelpers.RoundHalfAway(tmpRec.N1)
                If temp < ConstantTable2.ConstantKeyValue(0) Then temp = ConstantTable2.ConstantKeyValue(0)
                ' Mode 1 treats N2 as a ratio to the rounded N1. For example, N1 = 40.4 and N2 =
                ' 1.5 give 40 and 60 when 40 is above the floor.
                temp2 = Math.Abs(NumericHelpers.RoundHalfAway(temp * tmpRec.N2))

            ' In this mode N1 is the total and N2 is a share scaled by table entry 10. Group two
            ' gets whatever is left of N1 rounded to a whole number.
            Case 2
                ' For example, N1 = 100 with N2 / entry 10 = 0.3 gives 30 for group one and 70 for
                ' group two.
                temp = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(tmpRec.N1) * tmpRec.N2 / ConstantTable2.ConstantKeyValue(10)))
                If temp < ConstantTable2.ConstantKeyValue(0) Then temp = ConstantTable2.ConstantKeyValue(0)
                temp2 = Math.Abs(NumericHelpers.RoundHalfAway(tmpRec.N1) - temp)

        End Select
        tmpRec.N1 = temp
        tmpRec.N2 = temp2
        ' N2 is floored once here for every mode.
        If tmpRec.N2 < ConstantTable2.ConstantKeyValue(0) Then
            tmpRec.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Alpha and the Beta set above are written to rows hash 7 and hash 12 of the same column
        ' J.
        sum(ConstantTable2.ConstantHashValue(7), tmpRec.J) = tmpRec.Alpha
        sum(ConstantTable2.ConstantHashValue(12), tmpRec.J) = tmpRec.Beta
    End Sub
    ''' <summary>
    ''' Maps k to the probability passed to StandardNormalQuantile. Hash 1 takes the complement of ttemp
    ''' against table entry 0, hash 2 uses ttemp itself, and any other k passes 0. Only ttemp2 is
    ''' written.
    ''' </summary>
    Private Sub CalcBA(ByRef ttemp As Double, ByRef ttemp2 As Double, ByRef k As Integer)
        Dim temp As Double

        Select Case k
            Case ConstantTable2.ConstantHashValue(1)
                temp = ConstantTable2.ConstantKeyValue(0) - ttemp
            Case ConstantTable2.ConstantHashValue(2)
                temp = ttemp
        End Select

        ttemp2 = ApproximationMath.StandardNormalQuantile(temp)

    End Sub
    ''' <summary>
    ''' Needs the rounded sizes from ChkBAView. Gamma comes from SolveRootValue on ATime and PR and
    ''' feeds ExpectedEventCount for each group; E1, E2 and E scale those per-subject counts by
    ''' group size.
    ''' </summary>
    Private Sub getBA(ByRef tmpRec As AdjustmentModels.BADetailType)
        Dim Power_r As Double, qr_r As Double
        Dim Power_l As Double
        Dim myZ As Double
        tmpRec.N = tmpRec.N1 + tmpRec.N2
        tmpRec.Prop1 = tmpRec.N1 / tmpRec.N
        tmpRec.Prop2 = ConstantTable2.ConstantKeyValue(0) - tmpRec.Prop1
        tmpRec.Gamma = SurvivalSolver.SolveRootValue(tmpRec.ATime, tmpRec.PR)
        tmpRec.Ed1 = HazardPowerCalculator.ExpectedEventCount(tmpRec.h1, tmpRec.w1, tmpRec.Gamma, tmpRec.ATime, tmpRec.TTime)
        tmpRec.Ed2 = HazardPowerCalculator.ExpectedEventCount(tmpRec.h2, tmpRec.w2, tmpRec.Gamma, tmpRec.ATime, tmpRec.TTime)
        tmpRec.E1 = tmpRec.Ed1 * tmpRec.N1
        tmpRec.E2 = tmpRec.Ed2 * tmpRec.N2
        tmpRec.E = tmpRec.E1 + tmpRec.E2
        tmpRec.S1 = tmpRec.h1 * tmpRec.h1 / tmpRec.Ed1
        tmpRec.S2 = tmpRec.h2 * tmpRec.h2 / tmpRec.Ed2
        ' Each group adds h squared over its expected count, divided by its size. The root of the
        ' sum is the standard error of h1 - h2, and Abs keeps Sqrt off a negative sum.
        myZ = Math.Sqrt(Math.Abs(tmpRec.S1 / tmpRec.N1 + tmpRec.S2 / tmpRec.N2))
        ' The test is negated, so a NaN standard error also takes the early exit. That exit sets
        ' PowerTrial to entry 5 and BetaTrial to entry 0.
        If Not (myZ > ConstantTable2.ConstantKeyValue(5)) Then
            tmpRec.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            tmpRec.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If

        ' An AltHypo other than hash 1 or 2 leaves PowerTrial as it was before the call, and
        ' BetaTrial is still derived from that value.
        Select Case tmpRec.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                CalcBA(tmpRec.Alpha, Power_r, tmpRec.AltHypo)
                ' The difference shifted by NIM and divided by the standard error, minus the
                ' critical quantile, gives the CDF argument.
                qr_r = (tmpRec.h1 - tmpRec.h2 + tmpRec.NIM) / myZ - Power_r
                tmpRec.PowerTrial = ApproximationMath.StandardNormalCdf(qr_r)
            Case ConstantTable2.ConstantHashValue(2)
                CalcBA(tmpRec.Alpha, Power_l, tmpRec.AltHypo)
                qr_r = (tmpRec.h1 - tmpRec.h2 - tmpRec.NIM) / myZ - Power_l
                tmpRec.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(qr_r)
        End Select

        tmpRec.BetaTrial = ConstantTable2.ConstantKeyValue(0) - tmpRec.PowerTrial
    End Sub
End Module
