''' <summary>
''' Reads one column of the Y_i_O table into a CoxRegType record and turns it into a power estimate
''' that adds a between-part, set by HI, to the within-part of the variance. PrepareInputs copies
''' Power, Alpha, N1, N2, K, RR0, RR1, P2 and HI from rows chosen by
''' ConstantTable2.ConstantHashValue, forms P10 and P11 as ratios times P2, and writes NN2 back into
''' the table. ComputePowerTrial then uses only the record: it rebuilds N2, forms VW, uses
''' HeteroInputType to read HI as R or as I2 and derive VB, and scales the log ratio of RR1 to RR0
''' by the combined spread into PowerTrial and BetaTrial. The record is the only shared state, so
''' PrepareInputs must run first.
''' </summary>
Module LogRankPowerCalculator5
    Private Enum LogRankPowerStep
        Start = 0
        ReadPower = 1
        ReadAlphaInput = 2
        ReadBetaBase = 3
        SampleN1 = 4
        ReadHazardA = 5
        ReadHazardB = 6
        HazardRatio1 = 7
        ReadRateB = 8
        ReadRateC = 9
        ReadSurvivalEnd = 19
        ReadLogFactor = 10
        N = 11
        ReadKValue = 12
        SDValue = 13
        ReadN2Input = 14
        ReadNN2Input = 15
        ReadSumCheck = 18
        RateRatio = 16
        ReadTrialStep = 17
        Complete = 20
    End Enum

    Private Sub PrepareInputs(ByRef PN As Integer, _
                    ByRef Z9 As Integer, _
                    ByRef II As Integer, _
                    ByRef Cox_i_O As PowerTypes.CoxRegType, _
                    ByRef Y_i_O(,) As Double, _
                    ByRef ParameterOfInterest As PowerTypes.PASSLogRankType)

        ' Both ByRef outputs PN and Z9 are given ConstantHashValue(0) before any input is read.
        PN = ConstantTable2.ConstantHashValue(0)

        Z9 = ConstantTable2.ConstantHashValue(0)

        Cox_i_O.AltHypo = ParameterOfInterest.AltHypo

        ' HeteroInputType is copied now because ComputePowerTrial relies on it to decide how HI is
        ' read.
        Cox_i_O.HeteroInputType = ParameterOfInterest.HeteroInputType

        Cox_i_O.Power = Y_i_O(ConstantTable2.ConstantHashValue(1), II)

        ' A Power equal to ConstantKeyValue(9) is passed to Beta unchanged, so that fallback value
        ' is not turned into a complement.
        If Cox_i_O.Power = ConstantTable2.ConstantKeyValue(9) Then
            Cox_i_O.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            Cox_i_O.Beta = ConstantTable2.ConstantKeyValue(0) - Cox_i_O.Power
        End If

        Cox_i_O.Alpha = Y_i_O(ConstantTable2.ConstantHashValue(2), II)

        ' N1 and N2 have to be in the record before SurvivalPowerCalc.ComputeSumAndProduct is
        ' called with them and with the record's NN2 and N.
        Cox_i_O.N1 = Y_i_O(ConstantTable2.ConstantHashValue(7), II)
        Cox_i_O.N2 = Y_i_O(ConstantTable2.ConstantHashValue(15), II)
        With Cox_i_O : SurvivalPowerCalc.ComputeSumAndProduct(.N1, .N2, .NN2, .N) : End With
        ' The NN2 present after that call is written to row ConstantHashValue(4) of column II, the
        ' only cell this method changes.
        Y_i_O(ConstantTable2.ConstantHashValue(4), II) = Cox_i_O.NN2

        Cox_i_O.K = Y_i_O(ConstantTable2.ConstantHashValue(12), II)

        Cox_i_O.RR0 = Y_i_O(ConstantTable2.ConstantHashValue(8), II)

        Cox_i_O.RR1 = Y_i_O(ConstantTable2.ConstantHashValue(6), II)

        Cox_i_O.P2 = Y_i_O(ConstantTable2.ConstantHashValue(24), II)

        ' HI is kept raw; ComputePowerTrial decides from HeteroInputType whether it serves as R or
        ' as I2.
        Cox_i_O.HI = Y_i_O(ConstantTable2.ConstantHashValue(25), II)

        With Cox_i_O
            ' Each of P10 and P11 becomes its ratio times P2 when both exceed ConstantKeyValue(5),
            ' e.g. RR1 1.5 and P2 0.4 give P11 0.6; otherwise ConstantKeyValue(9) is stored.
            If .P2 > ConstantTable2.ConstantKeyValue(5) And .RR0 > ConstantTable2.ConstantKeyValue(5) Then
                .P10 = .RR0 * .P2
            Else
                .P10 = ConstantTable2.ConstantKeyValue(9)
            End If
            If .P2 > ConstantTable2.ConstantKeyValue(5) And .RR1 > ConstantTable2.ConstantKeyValue(5) Then
                .P11 = .RR1 * .P2
            Else
                .P11 = ConstantTable2.ConstantKeyValue(9)
            End If
        End With
    End Sub

    ''' <summary>
    ''' AltHypo picks the test side here; II is only the column index PrepareInputs used.
    ''' </summary>
    Private Sub ComputePowerTrial(ByRef Cox_i_O As PowerTypes.CoxRegType, ByRef II As Integer)
        Dim t1 As Double
        Dim t2 As Double
        Dim p21 As Double
        Dim p22 As Double
        Dim Mean1 As Double

        With Cox_i_O

            ' STARTING HERE WE COMPUTE VARIANCE

            If .NN2 < ConstantTable2.ConstantKeyValue(5) Then
                ' N2 is recomputed from NN2 over the loaded value: below ConstantKeyValue(5), NN2
                ' scales N1, so -0.5 with N1 40 gives 20; otherwise its magnitude is taken as is.
                .N2 = (System.Math.Abs(.NN2 * .N1))
            Else
                .N2 = (System.Math.Abs(.NN2))
            End If
            .N = .N1 + .N2

            ' SN is N times K, e.g. N1 40 and N2 20 give N 60, and K 3 gives SN 180.
            .SN = .N * .K

            ' Starting the four products at ConstantKeyValue(9) means a group whose count fails
            ' the ConstantKeyValue(5) test leaves its terms at that value.
            t1 = ConstantTable2.ConstantKeyValue(9)
            t2 = ConstantTable2.ConstantKeyValue(9)
            p21 = ConstantTable2.ConstantKeyValue(9)
            p22 = ConstantTable2.ConstantKeyValue(9)

            If .N1 > ConstantTable2.ConstantKeyValue(5) Then t1 = .N1 * .P11
            If .N2 > ConstantTable2.ConstantKeyValue(5) Then t2 = .N2 * .P2
            If .N1 > ConstantTable2.ConstantKeyValue(5) Then p21 = .N1 * (ConstantTable2.ConstantKeyValue(0) - .P11)
            If .N2 > ConstantTable2.ConstantKeyValue(5) Then p22 = .N2 * (ConstantTable2.ConstantKeyValue(0) - .P2)

            .VW = ConstantTable2.ConstantKeyValue(9)
            ' VW is formed only when every product passes; it uses reciprocals of the first
            ' group's terms less reciprocals of the pooled sums, and otherwise stays
            ' ConstantKeyValue(9).
            If t1 > ConstantTable2.ConstantKeyValue(5) And t2 > ConstantTable2.ConstantKeyValue(5) And p21 > ConstantTable2.ConstantKeyValue(5) And p22 > ConstantTable2.ConstantKeyValue(5) Then .VW = ConstantTable2.ConstantKeyValue(0) / t1 + ConstantTable2.ConstantKeyValue(0) / p21 - ConstantTable2.ConstantKeyValue(0) / (t1 + t2) - ConstantTable2.ConstantKeyValue(0) / (p21 + p22)

            ' Both branches set R, I2 and VB; a HeteroInputType matching neither leaves those
            ' three fields as they were on entry.
            Select Case .HeteroInputType
                Case 0 ' R is the input

                    ' VB is VW scaled by HI, e.g. VW 0.2 and HI 0.5 give 0.1.
                    .VB = .VW * .HI
                    .R = .HI
                    ' An R equal to ConstantKeyValue(5) is handled apart so the division by R
                    ' below never runs on that value.
                    If .R = ConstantTable2.ConstantKeyValue(5) Then
                        .I2 = ConstantTable2.ConstantKeyValue(5)
                    Else
                        .I2 = ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / .R
                        .I2 = ConstantTable2.ConstantKeyValue(0) / .I2
                    End If

                Case ConstantTable2.ConstantHashValue(1) ' I2 is the input

                    ' In this branch R is derived from HI first and VB is scaled by that derived
                    ' R.
                    .R = .HI / (ConstantTable2.ConstantKeyValue(0) - .HI)
                    .VB = .VW * .R

                    .I2 = .HI
            End Select

            Dim Mean0 As Double = ConstantTable2.ConstantKeyValue(9)
            Mean1 = ConstantTable2.ConstantKeyValue(9)
            If .RR0 > ConstantTable2.ConstantKeyValue(5) Then Mean0 = System.Math.Log(.RR0)
            If .RR1 > ConstantTable2.ConstantKeyValue(5) Then Mean1 = System.Math.Log(.RR1)

            Dim DeltaNorm As Double
            If .K > ConstantTable2.ConstantKeyValue(5) Then
                ' The between-part VB is added before dividing by K; e.g. VW 0.2, VB 0.1 and K 3
                ' give Sqrt(0.1), about 0.316, and Abs keeps Math.Sqrt off a negative ratio.
                DeltaNorm = System.Math.Sqrt(System.Math.Abs((.VW + .VB) / .K))
            Else
                DeltaNorm = ConstantTable2.ConstantKeyValue(9)
            End If

            Dim ZCompute As Double
            ' With RR1 2 and RR0 1 passing the log guard and DeltaNorm 0.316, ZCompute is 0.693 /
            ' 0.316, about 2.19.
            If DeltaNorm > ConstantTable2.ConstantKeyValue(5) And Not (.RR1 = ConstantTable2.ConstantKeyValue(9)) And Not (.RR0 = ConstantTable2.ConstantKeyValue(9)) Then
                ZCompute = (Mean1 - Mean0) / DeltaNorm
            Else
                ZCompute = ConstantTable2.ConstantKeyValue(9)
            End If

            ' A ZCompute that comes out exactly equal to ConstantKeyValue(9) is treated the same
            ' as a failed guard.
            If ZCompute <> ConstantTable2.ConstantKeyValue(9) Then
                Select Case .AltHypo
                    Case ConstantTable2.ConstantHashValue(1)
                        .ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha)
                        .PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.ZAlpha - ZCompute)
                    Case ConstantTable2.ConstantHashValue(2)
                        .ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha)
                        .PowerTrial = ApproximationMath.StandardNormalCdf(-.ZAlpha - ZCompute)
                    Case Else
                        ' Two-sided: Alpha is divided by ConstantKeyValue(8) for the quantile and
                        ' the probabilities in both tails are added.
                        .ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha / ConstantTable2.ConstantKeyValue(8))
                        .PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.ZAlpha - ZCompute) + ApproximationMath.StandardNormalCdf(-.ZAlpha - ZCompute)
                End Select

                ' Clamping PowerTrial between ConstantKeyValue(5) and ConstantKeyValue(0) keeps
                ' its complement BetaTrial in the same range.
                If .PowerTrial < ConstantTable2.ConstantKeyValue(5) Then .PowerTrial = ConstantTable2.ConstantKeyValue(5)
                If .PowerTrial > ConstantTable2.ConstantKeyValue(0) Then .PowerTrial = ConstantTable2.ConstantKeyValue(0)
                .BetaTrial = ConstantTable2.ConstantKeyValue(0) - .PowerTrial
            Else
                ' With no usable z value BetaTrial is set to ConstantKeyValue(0) and PowerTrial to
                ' ConstantKeyValue(5); ZAlpha keeps its previous value.
                .BetaTrial = ConstantTable2.ConstantKeyValue(0)
                .PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If

        End With
    End Sub

End Module
