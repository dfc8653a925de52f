''' <summary>
''' Sets up and scores one trial of a sample-size search on the ratio L2/L1 against RR0, where the
''' alternative can be lower, upper or two-sided. InitializeSampleSizes writes rounded group sizes
''' into the shared BADetailType and logs its inputs into column J of BAArray. ComputePowerTrial
''' then reads those sizes together with AltHypo, TestType, L1, L2, T1, Disp and RR0 to set
''' PowerTrial and BetaTrial. The setup must come first, because the power step divides by the group
''' sizes it leaves and takes their square root.
''' </summary>
Friend Module PowerSearchThree

    ''' <summary>
    ''' Resets the search fields and keeps the unrounded N1 and N2 in rows ConstantHashValue(1) and
    ''' ConstantHashValue(2) of BAArray. It then derives rounded sizes according to UseR and logs
    ''' Alpha and the new Beta. Both parameters are ByRef, so every change reaches the caller.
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

        ' Mode 0 rounds each size. Mode 1 makes the second group the rounded product of the first
        ' group and N2. Mode 2 splits a rounded N1 into a scaled share and its remainder. Mode 2
        ' reads N1 again to form the remainder, so N1 is replaced only after the Select.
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
            Case 2
                Total = NumericHelpers.RoundHalfAway(BAObject.N1) * BAObject.N2 / ConstantTable2.ConstantKeyValue(10)
                N11 = Math.Abs(NumericHelpers.RoundHalfAway(Total))
                If N11 < ConstantTable2.ConstantKeyValue(0) Then
                    N11 = ConstantTable2.ConstantKeyValue(0)
                End If
                ResultN2 = Math.Abs(NumericHelpers.RoundHalfAway(BAObject.N1) - N11)
        End Select

        ' One floor on N2 covers every mode, including a mode 2 remainder of zero when the share
        ' takes the whole total.
        BAObject.N1 = N11
        BAObject.N2 = ResultN2
        If BAObject.N2 < ConstantTable2.ConstantKeyValue(0) Then
            BAObject.N2 = ConstantTable2.ConstantKeyValue(0)
        End If

        BAArray(ConstantTable2.ConstantHashValue(7), BAObject.J) = BAObject.Alpha
        BAArray(ConstantTable2.ConstantHashValue(12), BAObject.J) = BAObject.Beta
    End Sub

    Private Sub ComputePowerTrial(ByRef BAObject As AdjustmentModels.BADetailType)
        Dim Qalpha, Variance1, Denominator As Double
        Dim ZTwoUpper As Double
        Dim Nratio, Variance0, Numerator As Double
        Dim Effect, ZLower, ZUpper, ZTwoLower As Double

        ' AltHypo is matched by its offset from ConstantHashValue(1). Offset 0 takes the quantile
        ' at Alpha, offset 1 at ConstantKeyValue(0) minus Alpha, and offset 2 first divides Alpha
        ' by ConstantKeyValue(8). Any other value leaves Qalpha at zero and matches nothing in the
        ' power Select below.
        Select Case BAObject.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                Qalpha = ApproximationMath.StandardNormalQuantile(BAObject.Alpha)
            Case ConstantTable2.ConstantHashValue(1) + 1
                Qalpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - BAObject.Alpha)
            Case ConstantTable2.ConstantHashValue(1) + 2
                Qalpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - BAObject.Alpha / ConstantTable2.ConstantKeyValue(8))
        End Select

        ' Nratio is N2 over N1, so 60 over 40 gives 1.5. A first group not above
        ' ConstantKeyValue(5) gives an Nratio of ConstantKeyValue(5), which fails the strict test
        ' in the guard below.
        If BAObject.N1 > ConstantTable2.ConstantKeyValue(5) Then
            Nratio = BAObject.N2 / BAObject.N1
        Else
            Nratio = ConstantTable2.ConstantKeyValue(5)
        End If

        ' Every operand of And is evaluated, and T1, L1 and Nratio are divided by only inside the
        ' branch. Here Disp multiplies the whole rate term rather than being added as a separate
        ' term. RR is updated only when the guard passes.
        If If(BAObject.T1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And BAObject.L1 > ConstantTable2.ConstantKeyValue(5) And BAObject.L2 > ConstantTable2.ConstantKeyValue(5) And Nratio > ConstantTable2.ConstantKeyValue(5) Then
            BAObject.RR = BAObject.L2 / BAObject.L1
            Variance0 = BAObject.Disp / BAObject.T1 * (ConstantTable2.ConstantKeyValue(0) / BAObject.L1 + ConstantTable2.ConstantKeyValue(0) / (Nratio * BAObject.L2))
        Else
            Variance0 = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Type 0 reuses Variance0. Type ConstantHashValue(1) evaluates the variance at RR0 and
        ' falls back to ConstantKeyValue(9) when Denominator equals ConstantKeyValue(5).
        Select Case BAObject.TestType
            Case 0
                Variance1 = Variance0
            Case ConstantTable2.ConstantHashValue(1)
                Numerator = BAObject.Disp * (ConstantTable2.ConstantKeyValue(0) + BAObject.RR0 * Nratio) ^ ConstantTable2.ConstantKeyValue(8)
                Denominator = BAObject.T1 * BAObject.RR0 * Nratio * (BAObject.L1 + Nratio * BAObject.L2)
                If Denominator = ConstantTable2.ConstantKeyValue(5) Then
                    Variance1 = ConstantTable2.ConstantKeyValue(9)
                Else
                    Variance1 = Numerator / Denominator
                End If
        End Select

        ' Effect is the same for every alternative: the square root of N1 times log RR0 minus log
        ' L2/L1. For example, N1 100, RR0 2 and L2/L1 1.6 give about 2.23. Each z then subtracts
        ' or adds Qalpha times the square root of Variance1 and divides by the square root of
        ' Variance0.
        If Variance0 > ConstantTable2.ConstantKeyValue(5) And Variance1 > ConstantTable2.ConstantKeyValue(5) And BAObject.L1 > ConstantTable2.ConstantKeyValue(5) And BAObject.L2 > ConstantTable2.ConstantKeyValue(5) Then
            Effect = Math.Sqrt(BAObject.N1) * (Math.Log(BAObject.RR0) - Math.Log(BAObject.L2 / BAObject.L1))
            Select Case BAObject.AltHypo
                Case ConstantTable2.ConstantHashValue(1)
                    ZLower = (Effect - Qalpha * Math.Sqrt(Variance1)) / Math.Sqrt(Variance0)
                    BAObject.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ZLower)
                Case ConstantTable2.ConstantHashValue(1) + 1
                    ZUpper = (Effect - Qalpha * Math.Sqrt(Variance1)) / Math.Sqrt(Variance0)
                    BAObject.PowerTrial = ApproximationMath.StandardNormalCdf(ZUpper)
                ' Two-sided power adds both tails: the CDF at ZTwoLower plus ConstantKeyValue(0)
                ' minus the CDF at ZTwoUpper. ZTwoUpper adds the Qalpha term where ZTwoLower
                ' subtracts it.
                Case ConstantTable2.ConstantHashValue(1) + 2
                    ZTwoLower = (Effect - Qalpha * Math.Sqrt(Variance1)) / Math.Sqrt(Variance0)
                    ZTwoUpper = (Effect + Qalpha * Math.Sqrt(Variance1)) / Math.Sqrt(Variance0)
                    BAObject.PowerTrial = ApproximationMath.StandardNormalCdf(ZTwoLower) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ZTwoUpper)
            End Select
        Else
            BAObject.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If

        BAObject.BetaTrial = ConstantTable2.ConstantKeyValue(0) - BAObject.PowerTrial
    End Sub

    ''' <summary>
    ''' The explicit values skip 2 and 18, so casting those integers gives no named member. Keep the
    ''' numbers fixed if the values are stored or compared as integers.
    ''' </summary>
    Private Enum PowerStateThree As Integer
        Open = 0
        Init = 1
        Scan = 3
        Sample = 4
        Adjust2 = 5
        NA = 6
        N1 = 7
        Estimate2 = 8
        Smooth2 = 9
        Tune2 = 10
        Score2 = 11
        Rank2 = 12
        Sort2 = 13
        Merge2 = 14
        Split2 = 15
        Pick2 = 16
        Drop2 = 17
        Wrap2 = 19
        Finish2 = 20
        Exit2 = 21
    End Enum
End Module
