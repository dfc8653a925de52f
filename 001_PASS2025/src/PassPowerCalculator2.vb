''' <summary>
''' Prepares grid rows and computes trial power for a test comparing a ratio R1 against a bound RL.
''' PASSEquivR1 resets iteration state, rounds N1 and N2 according to UseR, copies the structure
''' into AltAnswer and records sizes and parameters in grid row J. PASSEquivR2 then computes
''' PowerTrial under one of four test statistics, first exchanging the groups when HighMeans is set.
''' </summary>
Module PassPowerCalculator2

    Private Enum RTypeField
        FirstRField = 1
        R1 = 2
        ThirdRField = 3
        FourthRField = 4
        FifthRField = 5
        SixthRField = 6
        SeventhRField = 7
        EighthRField = 8
        NinthRField = 9
    End Enum

    Private Enum EquivParameter
        ZeroParameter = 0
        FirstParameter = 1
        SecondParameter = 2
        ThirdParameter = 3
        FourthParameter = 4
        FifthParameter = 5
        NA = 6
        N1 = 7
        EighthParameter = 8
        NinthParameter = 9
        R1 = 10
        EleventhParameter = 11
        TwelfthParameter = 12
        ThirteenthParameter = 13
        FourteenthParameter = 14
    End Enum

    ''' <summary>
    ''' This resets Finish and iter, derives Power from Beta, and marks Old1 and Old2 with the key-9
    ''' constant. N1 and N2 are stored in the grid before rounding, so row J keeps the unrounded
    ''' sizes next to the parameters written at the end.
    ''' </summary>
    Private Sub PASSEquivR1(ByRef Answer As AdjustmentModels.PASSEquivRType, ByRef AltAnswer As AdjustmentModels.PASSEquivRType, ByRef Grid(,) As Double)
        Dim N1 As Double
        Dim N2 As Double
        Dim LocalUseR As Integer

        Answer.Finish = ConstantTable2.ConstantHashValue(0)
        Answer.iter = ConstantTable2.ConstantHashValue(0)
        Answer.Power = ConstantTable2.ConstantKeyValue(0) - Answer.Beta
        Answer.Old1 = ConstantTable2.ConstantKeyValue(9)
        Answer.Old2 = ConstantTable2.ConstantKeyValue(9)

        Grid(ConstantTable2.ConstantHashValue(6), Answer.J) = Answer.N1
        Grid(ConstantTable2.ConstantHashValue(24), Answer.J) = Answer.N2

        LocalUseR = Answer.UseR

        Select Case LocalUseR
            Case 0
                ' Sizes are rounded half away from zero here, not up. For example, N1 = 40.5
                ' becomes 41, and with multiplier 1.5 in case 1 gives N2 = round(61.5) = 62.
                N1 = NumericHelpers.RoundHalfAway(Answer.N1)
                If N1 < ConstantTable2.ConstantKeyValue(0) Then N1 = ConstantTable2.ConstantKeyValue(0)
                N2 = NumericHelpers.RoundHalfAway(Answer.N2)
            Case 1
                N1 = NumericHelpers.RoundHalfAway(Answer.N1)
                If N1 < ConstantTable2.ConstantKeyValue(0) Then N1 = ConstantTable2.ConstantKeyValue(0)
                N2 = Math.Abs(NumericHelpers.RoundHalfAway(N1 * Answer.N2))
            Case 2
                ' The total is rounded both before and after taking its share, and N2 is the
                ' remainder of the rounded total.
                N1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(Answer.N1) * Answer.N2 / ConstantTable2.ConstantKeyValue(10)))
                If N1 < ConstantTable2.ConstantKeyValue(0) Then N1 = ConstantTable2.ConstantKeyValue(0)
                ' N2 is the rest of the rounded total.
                N2 = Math.Abs(NumericHelpers.RoundHalfAway(Answer.N1) - N1)
        End Select
        Answer.N1 = N1
        Answer.N2 = N2
        ' This gives N2 the same lower limit that N1 received in each case.
        If Answer.N2 < ConstantTable2.ConstantKeyValue(0) Then Answer.N2 = ConstantTable2.ConstantKeyValue(0)

        ' AltAnswer receives the rounded sizes, and grid row J is filled from it.
        AltAnswer = Answer

        Grid(ConstantTable2.ConstantHashValue(1), AltAnswer.J) = AltAnswer.RL
        Grid(ConstantTable2.ConstantHashValue(2), AltAnswer.J) = AltAnswer.R1
        Grid(ConstantTable2.ConstantHashValue(12), AltAnswer.J) = AltAnswer.COV
        Grid(ConstantTable2.ConstantHashValue(7), AltAnswer.J) = AltAnswer.Lam
        Grid(ConstantTable2.ConstantHashValue(15), AltAnswer.J) = AltAnswer.Alpha
        Grid(ConstantTable2.ConstantHashValue(8), AltAnswer.J) = AltAnswer.Beta
        Grid(ConstantTable2.ConstantHashValue(25), AltAnswer.J) = AltAnswer.HoldInputPower

    End Sub

    ''' <summary>
    ''' The power is computed on PR, and only PowerTrial is assigned back to Answer explicitly.
    ''' </summary>
    Private Sub PASSEquivR2(ByRef Answer As AdjustmentModels.PASSEquivRType)

        ' These are effective power calcs.
        Dim theta1 As Double
        Dim theta2 As Double
        Dim Delta As Double
        Dim eff As Double
        Dim Region As Double
        Dim zzr As Double
        Dim Temp As Double
        Dim PR As AdjustmentModels.PASSEquivRType

        PR = Answer
        ' With HighMeans set, the groups are exchanged and R1, RL and Lam are inverted, with COV
        ' rescaled by Lam / R1, so one set of formulas serves both orientations. The flag is
        ' cleared on PR.
        If Answer.HighMeans = ConstantTable2.ConstantHashValue(1) Then
            PR.HighMeans = ConstantTable2.ConstantHashValue(0)
            PR.N1 = Answer.N2
            PR.N2 = Answer.N1
            PR.R1 = ConstantTable2.ConstantKeyValue(0) / Answer.R1
            PR.RL = ConstantTable2.ConstantKeyValue(0) / Answer.RL
            PR.Lam = ConstantTable2.ConstantKeyValue(0) / Answer.Lam
            PR.COV = Answer.COV * Answer.Lam / Answer.R1
        End If
        ' Temp is the group-size ratio that feeds every variance term: N1 = 30 and N2 = 20 give
        ' 1.5.
        Temp = PR.N1 / PR.N2

        Select Case PR.TestStatistic
            Case 0
                Dim denom As Double
                Dim num2 As Double

                ' Case 0 is a t test with N1 + N2 minus the key-8 constant as degrees of freedom.
                ' The noncentrality is (R1 - RL) / COV times the square root of N2 / denom, and
                ' power is the noncentral t mass above the critical value.
                zzr = PR.N1 + PR.N2 - ConstantTable2.ConstantKeyValue(8)
                theta1 = ConstantTable2.ConstantKeyValue(0) - PR.Alpha
                Region = ApproximationMath.StudentTQuantile(theta1, zzr)
                Delta = (PR.R1 - PR.RL) / PR.COV
                denom = PR.Lam * PR.Lam / Temp + PR.RL * PR.RL
                num2 = Math.Sqrt(Math.Abs(PR.N2 / denom))
                Delta = Delta * num2
                PR.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(Region, zzr, Delta)
            Case 1
                Dim denom As Double
                Dim num2 As Double

                ' Case 1 uses the same noncentrality with the normal distribution: power is the
                ' normal CDF of Delta minus the critical z.
                theta1 = ConstantTable2.ConstantKeyValue(0) - PR.Alpha
                theta2 = ApproximationMath.StandardNormalQuantile(theta1)
                Delta = (PR.R1 - PR.RL) / PR.COV
                denom = PR.Lam * PR.Lam / Temp + PR.RL * PR.RL
                num2 = Math.Sqrt(Math.Abs(PR.N2 / denom))
                Delta = Delta * num2
                eff = Delta - theta2
                PR.PowerTrial = ApproximationMath.StandardNormalCdf(eff)
            Case 2
                Dim powerA As Double
                Dim TNR1 As Double
                Dim denom As Double
                Dim num2 As Double

                ' Case 2 derives the degrees of freedom from the two group variance terms, rounded
                ' up, instead of using the pooled count.
                powerA = (PR.RL ^ ConstantTable2.ConstantKeyValue(8) + PR.Lam ^ ConstantTable2.ConstantKeyValue(8) / Temp) ^ ConstantTable2.ConstantKeyValue(8)
                TNR1 = PR.Lam ^ ConstantTable2.ConstantKeyValue(50) / (Temp ^ ConstantTable2.ConstantKeyValue(8) * (Temp * PR.N2 - ConstantTable2.ConstantKeyValue(0))) + PR.RL ^ ConstantTable2.ConstantKeyValue(50) / (PR.N2 - ConstantTable2.ConstantKeyValue(0))
                zzr = Math.Ceiling(powerA / TNR1)
                theta1 = ConstantTable2.ConstantKeyValue(0) - PR.Alpha
                Region = ApproximationMath.StudentTQuantile(theta1, zzr)
                Delta = (PR.R1 - PR.RL) / PR.COV
                denom = PR.Lam * PR.Lam / Temp + PR.RL * PR.RL
                num2 = Math.Sqrt(Math.Abs(PR.N2 / denom))
                Delta = Delta * num2
                PR.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(Region, zzr, Delta)
            Case 3
                Dim denom As Double
                Dim num2 As Double

                theta1 = ConstantTable2.ConstantKeyValue(0) - PR.Alpha
                theta2 = ApproximationMath.StandardNormalQuantile(theta1)
                Delta = (PR.R1 - PR.RL) / PR.COV
                ' Case 3 differs from case 1 only in using R1 instead of RL in the variance
                ' denominator.
                denom = PR.Lam * PR.Lam / Temp + PR.R1 * PR.R1
                num2 = Math.Sqrt(Math.Abs(PR.N2 / denom))
                Delta = Delta * num2
                eff = Delta - theta2
                PR.PowerTrial = ApproximationMath.StandardNormalCdf(eff)

        End Select

        ' Any TestStatistic outside 0 to 3 leaves PR.PowerTrial as it came from Answer.
        Answer.PowerTrial = PR.PowerTrial
    End Sub

End Module
