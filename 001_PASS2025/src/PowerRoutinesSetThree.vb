''' <summary>
''' Holds three private routines that size two groups and estimate power from a hazard ratio for one
''' AdjustmentModels.BADetailType record. ChkBAView resets iteration state, logs the raw sizes,
''' Alpha and Beta into column J of the sum table, and rounds N1 and N2 according to UseR. getBA
''' derives the expected event totals from the event probabilities d1 and d2 and builds a
''' standardized effect from log HR. It then computes one-sided or split two-sided power. CalcBA
''' supplies every critical quantile, and its k argument selects which tail probability is used.
''' </summary>
Module PowerRoutinesSetThree
    ''' <summary>
    ''' Five reuses value 2 of Two, and StageOneSize reuses value 1 of One.
    ''' </summary>
    Private Enum StageCodesFive As Integer
        Zero = 0
        One = 1
        Two = 2
        Three = 3
        Four = 4
        Group = 6
        StageOneSize = 1
        Five = 2
    End Enum
    ''' <summary>
    ''' No member has value 2 or 16 to 18, and Beta15 is declared between Beta11 and Beta12.
    ''' </summary>
    Private Enum StageCodesSix As Integer
        Alpha0 = 0
        Alpha1 = 1
        Alpha3 = 3
        Alpha4 = 4
        Alpha5 = 5
        NotApplicable = 6
        StageOneSize = 7
        Beta8 = 8
        Beta9 = 9
        Beta10 = 10
        Beta11 = 11
        Beta15 = 15
        Beta12 = 12
        Beta13 = 13
        Beta14 = 14
        Beta19 = 19
        Beta20 = 20
        Beta21 = 21
        Beta22 = 22
        Beta23 = 23
        Beta24 = 24
    End Enum
    ''' <summary>
    ''' Resets Finish and iter, sets Beta against Power and seeds Old1 and Old2 with entry 9. Then
    ''' it writes both rounded sizes back through the ByRef record.
    ''' </summary>
    Private Sub ChkBAView(ByRef tmpRec As AdjustmentModels.BADetailType, ByRef sum As Double(,))
        Dim temp As Double, temp2 As Double
        Dim UseIt As Integer
        tmpRec.Finish = ConstantTable2.ConstantHashValue(0)
        tmpRec.iter = ConstantTable2.ConstantHashValue(0)
        tmpRec.Beta = ConstantTable2.ConstantKeyValue(0) - tmpRec.Power
        tmpRec.Old1 = ConstantTable2.ConstantKeyValue(9)
        tmpRec.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' The unrounded sizes are stored before the Select overwrites them.
        sum(ConstantTable2.ConstantHashValue(1), tmpRec.J) = tmpRec.N1
        sum(ConstantTable2.ConstantHashValue(2), tmpRec.J) = tmpRec.N2
        UseIt = tmpRec.UseR

        ' If UseR is not 0, 1 or 2, no case runs: N1 ends at zero, and N2 is zero unless the floor
        ' below raises it.
        Select Case UseIt
            Case 0
                temp = NumericHelpers.RoundHalfAway(tmpRec.N1)
                If temp < ConstantTable2.ConstantKeyValue(0) Then temp = ConstantTable2.ConstantKeyValue(0)
                temp2 = NumericHelpers.RoundHalfAway(tmpRec.N2)

            Case 1
                temp = NumericHelpers.RoundHalfAway(tmpRec.N1)
                If temp < ConstantTable2.ConstantKeyValue(0) Then temp = ConstantTable2.ConstantKeyValue(0)
                ' N2 is a ratio here. For example, a rounded N1 of 40 with N2 = 1.5 gives group
                ' two 60.
                temp2 = Math.Abs(NumericHelpers.RoundHalfAway(temp * tmpRec.N2))

            ' N1 is the total and N2 a share scaled by entry 10. For example, N1 = 100 with N2 /
            ' entry 10 = 0.3 splits into 30 and 70, and Abs keeps the remainder nonnegative.
            Case 2
                temp = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(tmpRec.N1) * tmpRec.N2 / ConstantTable2.ConstantKeyValue(10)))
                If temp < ConstantTable2.ConstantKeyValue(0) Then temp = ConstantTable2.ConstantKeyValue(0)
                temp2 = Math.Abs(NumericHelpers.RoundHalfAway(tmpRec.N1) - temp)

        End Select
        tmpRec.N1 = temp
        tmpRec.N2 = temp2
        ' N1 was floored inside each case, and N2 is floored here for all modes.
        If tmpRec.N2 < ConstantTable2.ConstantKeyValue(0) Then
            tmpRec.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Alpha and Beta go to rows hash 7 and hash 12 of column J.
        sum(ConstantTable2.ConstantHashValue(7), tmpRec.J) = tmpRec.Alpha
        sum(ConstantTable2.ConstantHashValue(12), tmpRec.J) = tmpRec.Beta
    End Sub
    ''' <summary>
    ''' Hash 1 passes the complement of ttemp against entry 0, hash 1 plus 1 passes ttemp, and hash
    ''' 1 plus 2 passes the complement of ttemp divided by entry 8. Any other k passes 0, and only
    ''' ttemp2 is written.
    ''' </summary>
    Private Sub CalcBA(ByRef ttemp As Double, ByRef ttemp2 As Double, ByRef k As Integer)
        Dim temp As Double

        Select Case k
            Case ConstantTable2.ConstantHashValue(1)
                temp = ConstantTable2.ConstantKeyValue(0) - ttemp
            Case ConstantTable2.ConstantHashValue(1) + 1
                temp = ttemp
            Case ConstantTable2.ConstantHashValue(1) + 2
                temp = ConstantTable2.ConstantKeyValue(0) - ttemp / ConstantTable2.ConstantKeyValue(8)
        End Select

        ttemp2 = ApproximationMath.StandardNormalQuantile(temp)

    End Sub
    ''' <summary>
    ''' Requires N above zero for the proportions. E1 and E2 come from the rounded sizes produced by
    ''' ChkBAView.
    ''' </summary>
    Private Sub getBA(ByRef tmpRec As AdjustmentModels.BADetailType)
        Dim Power_r As Double, qr_r As Double
        Dim dAvg As Double, logHR As Double
        Dim Power_u As Double, Power_l As Double
        Dim qr_u As Double, qr_l As Double
        tmpRec.N = tmpRec.N1 + tmpRec.N2
        tmpRec.Prop1 = tmpRec.N1 / tmpRec.N
        tmpRec.Prop2 = ConstantTable2.ConstantKeyValue(0) - tmpRec.Prop1
        dAvg = tmpRec.Prop1 * tmpRec.d1 + tmpRec.Prop2 * tmpRec.d2
        ' Adding entry 100 before Int sets where the truncation falls. E2 is taken as the
        ' remainder, so E1 + E2 equals E exactly.
        tmpRec.E = Int(dAvg * tmpRec.N + ConstantTable2.ConstantKeyValue(100))
        tmpRec.E1 = Int(tmpRec.d1 * tmpRec.N1 + ConstantTable2.ConstantKeyValue(100))
        tmpRec.E2 = tmpRec.E - tmpRec.E1
        logHR = ConstantTable2.ConstantKeyValue(5)
        ' Log is only reached for HR above entry 5; otherwise logHR falls back to entry 0.
        If tmpRec.HR > ConstantTable2.ConstantKeyValue(5) Then
            logHR = Math.Log(tmpRec.HR)
        Else
            logHR = ConstantTable2.ConstantKeyValue(0)
        End If
        ' The product equals |log HR| times the square root of Prop1·Prop2·dAvg·N, which is the
        ' standardized effect from the expected event total.
        qr_r = Math.Sqrt(Math.Abs(logHR * logHR * tmpRec.Prop1 * tmpRec.Prop2 * dAvg * tmpRec.N))

        ' Any other AltHypo leaves PowerTrial unchanged, and BetaTrial is then derived from that
        ' old value.
        Select Case tmpRec.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                ' Taking the complement here and again inside CalcBA cancels, so StandardNormalQuantile
                ' receives Alpha itself, as in the next branch.
                CalcBA(ConstantTable2.ConstantKeyValue(0) - tmpRec.Alpha, Power_r, tmpRec.AltHypo)
                qr_r -= Power_r
                tmpRec.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(qr_r)
            Case ConstantTable2.ConstantHashValue(1) + 1
                CalcBA(tmpRec.Alpha, Power_r, tmpRec.AltHypo)
                ' The quantile is added here and PowerTrial is the CDF itself, unlike the previous
                ' branch, which subtracts and takes the complement.
                qr_r += Power_r
                tmpRec.PowerTrial = ApproximationMath.StandardNormalCdf(qr_r)
            Case ConstantTable2.ConstantHashValue(1) + 2
                ' Alpha is split across the two tails by table entry 8. The lower call's double
                ' complement also cancels, so Power_u and Power_l both equal StandardNormalQuantile(Alpha
                ' / entry 8).
                CalcBA(tmpRec.Alpha / ConstantTable2.ConstantKeyValue(8), Power_u, ConstantTable2.ConstantHashValue(2))
                CalcBA(ConstantTable2.ConstantKeyValue(0) - tmpRec.Alpha / ConstantTable2.ConstantKeyValue(8), Power_l, ConstantTable2.ConstantHashValue(1))
                ' qr_u and qr_l move the effect up and down by the shared quantile. PowerTrial is
                ' entry 0 minus CDF(qr_l) plus CDF(qr_u).
                qr_u = qr_r + Power_u
                qr_l = qr_r - Power_l
                tmpRec.PowerTrial = ConstantTable2.ConstantKeyValue(0) - (ApproximationMath.StandardNormalCdf(qr_l) - ApproximationMath.StandardNormalCdf(qr_u))
        End Select

        tmpRec.BetaTrial = ConstantTable2.ConstantKeyValue(0) - tmpRec.PowerTrial
    End Sub
End Module
