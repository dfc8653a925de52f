''' <summary>
''' Sets up and scores one trial of a sample-size search in which L2/L1 is tested against a lower
''' bound RRL and an upper bound RRU at the same time. InitializeSampleSizes rounds N1 and N2 into
''' group sizes on the shared BADetailType and logs its inputs to column J of BAArray.
''' ComputePowerTrial then computes one one-sided power for each bound and combines the two into
''' PowerTrial and BetaTrial. The setup must run first so that N1 and N2 hold the rounded sizes the
''' power step reads.
''' </summary>
Friend Module PowerSearchTwo

    ''' <summary>
    ''' Resets the search counters and logs the unrounded N1 and N2 before rounding them according
    ''' to UseR. It then records Alpha and the Beta derived from Power, all through ByRef arguments.
    ''' </summary>
    Private Sub InitializeSampleSizes(ByRef BAObject As AdjustmentModels.BADetailType, ByRef BAArray(,) As Double)
        Dim N11 As Double
        Dim ResultN2 As Double
        Dim Total As Double

        BAObject.Finish = ConstantTable2.ConstantHashValue(0)
        BAObject.iter = ConstantTable2.ConstantHashValue(0)
        BAObject.Beta = ConstantTable2.ConstantKeyValue(0) - BAObject.Power
        BAObject.Old1 = ConstantTable2.ConstantKeyValue(9)
        BAObject.Old2 = ConstantTable2.ConstantKeyValue(9)
        BAArray(ConstantTable2.ConstantHashValue(1), BAObject.J) = BAObject.N1
        BAArray(ConstantTable2.ConstantHashValue(2), BAObject.J) = BAObject.N2

        ' Mode 0 rounds each size on its own, mode 1 scales the rounded first group by N2, and
        ' mode 2 splits a rounded total. Every mode floors the first group at ConstantKeyValue(0).
        Select Case BAObject.UseR
            Case 0
                N11 = NumericHelpers.RoundHalfAway(BAObject.N1)
                If N11 < ConstantTable2.ConstantKeyValue(0) Then
                    N11 = ConstantTable2.ConstantKeyValue(0)
                End If
                ResultN2 = NumericHelpers.RoundHalfAway(BAObject.N2)
            Case 1
                N11 = NumericHelpers.RoundHalfAway(BAObject.N1)
                If N11 < ConstantTable2.ConstantKeyValue(0) Then
                    N11 = ConstantTable2.ConstantKeyValue(0)
                End If
                Total = N11 * BAObject.N2
                ResultN2 = Math.Abs(NumericHelpers.RoundHalfAway(Total))
            ' The remainder uses the incoming N1, which is why N1 is assigned only after the
            ' Select.
            Case 2
                Total = NumericHelpers.RoundHalfAway(BAObject.N1) * BAObject.N2 / ConstantTable2.ConstantKeyValue(10)
                N11 = Math.Abs(NumericHelpers.RoundHalfAway(Total))
                If N11 < ConstantTable2.ConstantKeyValue(0) Then
                    N11 = ConstantTable2.ConstantKeyValue(0)
                End If
                ResultN2 = Math.Abs(NumericHelpers.RoundHalfAway(BAObject.N1) - N11)
        End Select

        BAObject.N1 = N11
        BAObject.N2 = ResultN2
        If BAObject.N2 < ConstantTable2.ConstantKeyValue(0) Then
            BAObject.N2 = ConstantTable2.ConstantKeyValue(0)
        End If

        BAArray(ConstantTable2.ConstantHashValue(7), BAObject.J) = BAObject.Alpha
        BAArray(ConstantTable2.ConstantHashValue(12), BAObject.J) = BAObject.Beta
    End Sub

    Private Sub ComputePowerTrial(ByRef BAObject As AdjustmentModels.BADetailType)
        Dim VarianceLower, VarianceUpper, Denominator, LogLower, DiffLower, PowerLower, DiffUpper, PowerUpper As Double
        Dim Qalpha, Nratio, Variance0, Numerator As Double
        Dim LogRatio As Double

        ' One quantile at ConstantKeyValue(0) minus Alpha serves both bounds, so each bound is
        ' tested at the full Alpha rather than a split one.
        Qalpha = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - BAObject.Alpha)

        If BAObject.N1 > ConstantTable2.ConstantKeyValue(5) Then
            Nratio = BAObject.N2 / BAObject.N1
        Else
            Nratio = ConstantTable2.ConstantKeyValue(5)
        End If

        ' And evaluates every operand, so the divisions by T1, L1 and Nratio are kept inside the
        ' branch. A failed guard leaves RR unchanged and sets Variance0 to ConstantKeyValue(9).
        If If(BAObject.T1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And BAObject.L1 > ConstantTable2.ConstantKeyValue(5) And BAObject.L2 > ConstantTable2.ConstantKeyValue(5) And Nratio > ConstantTable2.ConstantKeyValue(5) Then
            BAObject.RR = BAObject.L2 / BAObject.L1
            Variance0 = BAObject.Disp / BAObject.T1 * (ConstantTable2.ConstantKeyValue(0) / BAObject.L1 + ConstantTable2.ConstantKeyValue(0) / (Nratio * BAObject.L2))
        Else
            Variance0 = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Type 0 uses Variance0 for both bounds. Type ConstantHashValue(1) evaluates the variance
        ' separately at RRL and at RRU, and each falls back to ConstantKeyValue(9) when its
        ' Denominator equals ConstantKeyValue(5).
        Select Case BAObject.TestType
            Case 0
                VarianceLower = Variance0
                VarianceUpper = Variance0
            Case ConstantTable2.ConstantHashValue(1)
                Numerator = BAObject.Disp * (ConstantTable2.ConstantKeyValue(0) + BAObject.RRL * Nratio) ^ ConstantTable2.ConstantKeyValue(8)
                Denominator = BAObject.T1 * BAObject.RRL * Nratio * (BAObject.L1 + Nratio * BAObject.L2)
                If Denominator = ConstantTable2.ConstantKeyValue(5) Then
                    VarianceLower = ConstantTable2.ConstantKeyValue(9)
                Else
                    VarianceLower = Numerator / Denominator
                End If

                Numerator = BAObject.Disp * (ConstantTable2.ConstantKeyValue(0) + BAObject.RRU * Nratio) ^ ConstantTable2.ConstantKeyValue(8)
                Denominator = BAObject.T1 * BAObject.RRU * Nratio * (BAObject.L1 + Nratio * BAObject.L2)
                If Denominator = ConstantTable2.ConstantKeyValue(5) Then
                    VarianceUpper = ConstantTable2.ConstantKeyValue(9)
                Else
                    VarianceUpper = Numerator / Denominator
                End If
        End Select

        ' All three variances and both L1 and L2 must pass this test. For example, N1 100, L2/L1
        ' 1, RRL 0.8 and RRU 1.25 give a LogRatio of 0 and make DiffLower and DiffUpper both about
        ' 0.223. Each z therefore starts from 10 × 0.223 ≈ 2.23 before the Qalpha term and the
        ' division by the square root of Variance0.
        If Variance0 > ConstantTable2.ConstantKeyValue(5) And VarianceLower > ConstantTable2.ConstantKeyValue(5) And VarianceUpper > ConstantTable2.ConstantKeyValue(5) And BAObject.L1 > ConstantTable2.ConstantKeyValue(5) And BAObject.L2 > ConstantTable2.ConstantKeyValue(5) Then
            LogRatio = Math.Log(BAObject.L2 / BAObject.L1)
            LogLower = Math.Log(BAObject.RRL)
            DiffLower = LogRatio - LogLower
            PowerLower = Math.Sqrt(BAObject.N1) * DiffLower - Qalpha * Math.Sqrt(VarianceLower)
            PowerLower /= Math.Sqrt(Variance0)
            PowerLower = ApproximationMath.StandardNormalCdf(PowerLower)
            DiffUpper = Math.Log(BAObject.RRU) - LogRatio
            PowerUpper = Math.Sqrt(BAObject.N1) * DiffUpper - Qalpha * Math.Sqrt(VarianceUpper)
            PowerUpper /= Math.Sqrt(Variance0)
            PowerUpper = ApproximationMath.StandardNormalCdf(PowerUpper)
            ' The two one-sided powers are added and ConstantKeyValue(0) is subtracted. Math.Max
            ' then floors the result at ConstantKeyValue(5), so a small sum from narrow bounds
            ' cannot go below that floor, and BetaTrial is taken from the floored value.
            BAObject.PowerTrial = PowerLower + PowerUpper - ConstantTable2.ConstantKeyValue(0)
            BAObject.PowerTrial = Math.Max(BAObject.PowerTrial, ConstantTable2.ConstantKeyValue(5))
            BAObject.BetaTrial = ConstantTable2.ConstantKeyValue(0) - BAObject.PowerTrial
        Else
            ' When the guard fails, both outputs are set directly, so on this path BetaTrial is
            ' not derived from PowerTrial.
            BAObject.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            BAObject.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub

    ''' <summary>
    ''' The explicit values skip only 2, so casting 2 gives no named member. Keep the numbers fixed
    ''' if the values are stored or compared as integers.
    ''' </summary>
    Private Enum PowerStateTwo As Integer
        Begin = 0
        Prepare = 1
        Measure = 3
        Evaluate = 4
        Calibrate = 5
        NA = 6
        N1 = 7
        Estimate = 8
        Smooth = 9
        Tune = 10
        Score = 11
        Rank = 12
        Sort = 13
        Merge = 14
        Split = 15
        Retry = 16
        Pick = 17
        Drop = 18
        Wrap = 19
        Finish = 20
        [Exit] = 21
    End Enum
End Module
