''' <summary>
''' Holds three private routines for one AdjustmentModels.BADetailType record and a Double table.
''' ChkBAView is called first to reset iteration fields and store the raw sizes, Alpha and Beta in
''' column J. It also turns N1 and N2 into whole-number group sizes chosen by UseR. getBA takes
''' those sizes, gets Gamma and per-group expected event counts, and forms a standard error of h1 -
''' h2. It then converts the NIM-shifted difference into PowerTrial and BetaTrial, using CalcBA for
''' the critical quantile.
''' </summary>
Module PowerRoutinesSetTwo
    ''' <summary>
    ''' Reopened reuses value 2 of Active, and StageOneSize reuses value 1 of Waiting.
    ''' </summary>
    Private Enum StageCodesThree As Integer
        Ready = 0
        Waiting = 1
        Active = 2
        Closed = 3
        Aborted = 4
        Group = 6
        StageOneSize = 1
        Reopened = 2
    End Enum
    ''' <summary>
    ''' Values skip 2, 4, 6, 14 and 18 to 20, and Merging (15) is declared before Merged (12).
    ''' </summary>
    Private Enum StageCodesFour As Integer
        Opening = 0
        Opened = 1
        Locked = 3
        Unlocked = 5
        StageOneSize = 7
        Loading = 8
        Loaded = 9
        Saving = 10
        Saved = 11
        Syncing = 16
        Synced = 17
        Merging = 15
        Merged = 12
        Forking = 13
        Forked = 21
        Draining = 22
        Drained = 23
        Finished = 24
    End Enum
    ''' <summary>
    ''' All changes go through ByRef, so the caller's record and table hold the reset fields and
    ''' rounded sizes afterwards.
    ''' </summary>
    Private Sub ChkBAView(ByRef tmpRec As AdjustmentModels.BADetailType, ByRef sum As Double(,))
        Dim temp As Double, temp2 As Double
        Dim UseIt As Integer
        tmpRec.Finish = ConstantTable2.ConstantHashValue(0)
        tmpRec.iter = ConstantTable2.ConstantHashValue(0)
        tmpRec.Beta = ConstantTable2.ConstantKeyValue(0) - tmpRec.Power
        tmpRec.Old1 = ConstantTable2.ConstantKeyValue(9)
        tmpRec.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' The sizes are logged before rounding, so the table keeps what the caller passed.
        sum(ConstantTable2.ConstantHashValue(1), tmpRec.J) = tmpRec.N1
        sum(ConstantTable2.ConstantHashValue(2), tmpRec.J) = tmpRec.N2
        UseIt = tmpRec.UseR

        ' With UseR outside 0 to 2, temp and temp2 stay zero: N1 becomes zero, and N2 is zero
        ' unless the floor below lifts it.
        Select Case UseIt
            Case 0
                temp = NumericHelpers.RoundHalfAway(tmpRec.N1)
                If temp < ConstantTable2.ConstantKeyValue(0) Then temp = ConstantTable2.ConstantKeyValue(0)
                temp2 = NumericHelpers.RoundHalfAway(tmpRec.N2)

            Case 1
                temp = NumericHelpers.RoundHalfAway(tmpRec.N1)
                If temp < ConstantTable2.ConstantKeyValue(0) Then temp = ConstantTable2.ConstantKeyValue(0)
                ' For example, N1 = 40.4 and N2 = 1.5 round to 40 and 60 when 40 is above the
                ' floor.
                temp2 = Math.Abs(NumericHelpers.RoundHalfAway(temp * tmpRec.N2))

            ' N1 is the total here and N2 a share scaled by table entry 10. Group two gets the
            ' rest of the rounded N1.
            Case 2
                ' For example, N1 = 100 with N2 / entry 10 = 0.3 splits into 30 and 70.
                temp = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(tmpRec.N1) * tmpRec.N2 / ConstantTable2.ConstantKeyValue(10)))
                If temp < ConstantTable2.ConstantKeyValue(0) Then temp = ConstantTable2.ConstantKeyValue(0)
                temp2 = Math.Abs(NumericHelpers.RoundHalfAway(tmpRec.N1) - temp)

        End Select
        tmpRec.N1 = temp
        tmpRec.N2 = temp2
        ' Every case floors N1, and N2 gets its floor only here.
        If tmpRec.N2 < ConstantTable2.ConstantKeyValue(0) Then
            tmpRec.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Alpha and Beta land in rows hash 7 and hash 12 of column J.
        sum(ConstantTable2.ConstantHashValue(7), tmpRec.J) = tmpRec.Alpha
        sum(ConstantTable2.ConstantHashValue(12), tmpRec.J) = tmpRec.Beta
    End Sub
    ''' <summary>
    ''' Hash 1 passes the complement of ttemp to StandardNormalQuantile and hash 2 passes ttemp unchanged.
    ''' Any other k passes 0.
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
    ''' Derives N, the proportions, Gamma, the per-subject expected counts Ed1 and Ed2 and the
    ''' totals E1, E2 and E. Then the hazard difference is standardized and turned into PowerTrial.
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
        ' Each group contributes h squared over Ed, divided by its size, and Abs keeps Sqrt off a
        ' negative sum.
        myZ = Math.Sqrt(Math.Abs(tmpRec.S1 / tmpRec.N1 + tmpRec.S2 / tmpRec.N2))
        ' The negated test also sends NaN here. The early exit sets PowerTrial to entry 5 and
        ' BetaTrial to entry 0.
        If Not (myZ > ConstantTable2.ConstantKeyValue(5)) Then
            tmpRec.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            tmpRec.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If

        ' Hash 1 subtracts NIM and reads the CDF directly; hash 2 adds NIM and uses the
        ' complement. Any other AltHypo leaves PowerTrial unchanged.
        Select Case tmpRec.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                CalcBA(tmpRec.Alpha, Power_r, tmpRec.AltHypo)
                qr_r = (tmpRec.h1 - tmpRec.h2 - tmpRec.NIM) / myZ - Power_r
                tmpRec.PowerTrial = ApproximationMath.StandardNormalCdf(qr_r)
            Case ConstantTable2.ConstantHashValue(2)
                CalcBA(tmpRec.Alpha, Power_l, tmpRec.AltHypo)
                qr_r = (tmpRec.h1 - tmpRec.h2 + tmpRec.NIM) / myZ - Power_l
                tmpRec.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(qr_r)
        End Select

        ' BetaTrial is the complement of PowerTrial against entry 0.
        tmpRec.BetaTrial = ConstantTable2.ConstantKeyValue(0) - tmpRec.PowerTrial
    End Sub
End Module
