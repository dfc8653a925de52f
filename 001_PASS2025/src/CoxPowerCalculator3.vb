''' <summary>
''' Reads one column of the Y_i_O table into a CoxRegType record and turns that record into a
''' normal-approximation power estimate. PrepareInputs takes Power, Alpha, N1, N2, K, RR0, RR1 and
''' P2 from rows chosen by ConstantTable2.ConstantHashValue, derives Beta, P10 and P11, and writes
''' NN2 back into the table. ComputePowerTrial then works only on the record: it rebuilds N2 and N,
''' forms VW from the two groups' counts, and scales the log ratio of RR1 to RR0 into a z value that
''' ApproximationMath maps to PowerTrial and BetaTrial. The record is the only state the two share,
''' so PrepareInputs must run first on it.
''' </summary>
Module CoxPowerCalculator3
    Private Enum PowerStep
        Start = 0
        ReadPower = 1
        ReadAlpha = 2
        ReadBetaCheck = 3
        SampleN1 = 4
        ReadHazardA = 5
        ReadRR1 = 6
        HazardRatio1 = 7
        ReadHazardB = 8
        ReadEvents = 9
        ReadLogRatio = 10
        N = 11
        ReadK = 12
        SDValue = 13
        ReadN2 = 14
        ReadNN2 = 15
        ReadSum = 16
        Finish = 20
    End Enum

    ''' <summary>
    ''' Every argument is ByRef, so the record and the table change in place; II is the column used
    ''' for every read and for the one write back into Y_i_O.
    ''' </summary>
    Private Sub PrepareInputs(ByRef PN As Integer,
                    ByRef Z9 As Integer,
                    ByRef II As Integer,
                    ByRef Cox_i_O As PowerTypes.CoxRegType,
                    ByRef Y_i_O(,) As Double,
                    ByRef ParameterOfInterest As PowerTypes.PASSLogRankType)

        ' PN and Z9 both receive ConstantHashValue(0) before any input is read.
        PN = ConstantTable2.ConstantHashValue(0)

        Z9 = ConstantTable2.ConstantHashValue(0)

        Cox_i_O.AltHypo = ParameterOfInterest.AltHypo

        Cox_i_O.Power = Y_i_O(ConstantTable2.ConstantHashValue(1), II)

        ' A Power equal to ConstantKeyValue(9) is copied to Beta unchanged instead of being
        ' subtracted from ConstantKeyValue(0), so that fallback value carries into Beta.
        If Cox_i_O.Power = ConstantTable2.ConstantKeyValue(9) Then
            Cox_i_O.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            Cox_i_O.Beta = ConstantTable2.ConstantKeyValue(0) - Cox_i_O.Power
        End If

        Cox_i_O.Alpha = Y_i_O(ConstantTable2.ConstantHashValue(2), II)

        ' N1 and N2 must be loaded before SurvivalPowerCalc.ComputeSumAndProduct, which receives
        ' them together with the record's NN2 and N.
        Cox_i_O.N1 = Y_i_O(ConstantTable2.ConstantHashValue(7), II)
        Cox_i_O.N2 = Y_i_O(ConstantTable2.ConstantHashValue(15), II)
        With Cox_i_O : SurvivalPowerCalc.ComputeSumAndProduct(.N1, .N2, .NN2, .N) : End With
        ' Whatever NN2 holds after that call goes into row ConstantHashValue(4) of column II, the
        ' only cell this method writes.
        Y_i_O(ConstantTable2.ConstantHashValue(4), II) = Cox_i_O.NN2

        Cox_i_O.K = Y_i_O(ConstantTable2.ConstantHashValue(12), II)

        Cox_i_O.RR0 = Y_i_O(ConstantTable2.ConstantHashValue(8), II)

        Cox_i_O.RR1 = Y_i_O(ConstantTable2.ConstantHashValue(6), II)

        Cox_i_O.P2 = Y_i_O(ConstantTable2.ConstantHashValue(24), II)

        With Cox_i_O
            ' Each of P10 and P11 is the matching ratio times P2 when both exceed
            ' ConstantKeyValue(5), e.g. RR0 2 and P2 0.3 give P10 0.6; otherwise it is
            ' ConstantKeyValue(9).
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
    ''' Fills VW, ZAlpha, PowerTrial and BetaTrial. AltHypo selects the test side; II is only the
    ''' column index PrepareInputs read.
    ''' </summary>
    Private Sub ComputePowerTrial(ByRef Cox_io As PowerTypes.CoxRegType, ByRef II As Integer)
        Dim t1 As Double
        Dim t2 As Double
        Dim p21 As Double
        Dim p22 As Double
        Dim Mean1 As Double

        With Cox_io

            ' STARTING HERE WE COMPUTE VARIANCE

            If .NN2 < ConstantTable2.ConstantKeyValue(5) Then
                ' N2 is rebuilt from NN2, replacing the value PrepareInputs loaded: below
                ' ConstantKeyValue(5) NN2 scales N1, so -0.5 with N1 40 gives 20, else its
                ' magnitude is used as is.
                .N2 = (System.Math.Abs(.NN2 * .N1))
            Else
                .N2 = (System.Math.Abs(.NN2))
            End If
            .N = .N1 + .N2

            ' SN is the total times K, e.g. N1 40 and N2 20 give N 60, and K 3 then gives SN 180.
            .SN = .N * .K

            ' These four start at ConstantKeyValue(9), so a group whose count fails the
            ' ConstantKeyValue(5) test leaves both of its terms at that value.
            t1 = ConstantTable2.ConstantKeyValue(9)
            t2 = ConstantTable2.ConstantKeyValue(9)
            p21 = ConstantTable2.ConstantKeyValue(9)
            p22 = ConstantTable2.ConstantKeyValue(9)

            If .N1 > ConstantTable2.ConstantKeyValue(5) Then t1 = .N1 * .P11
            If .N2 > ConstantTable2.ConstantKeyValue(5) Then t2 = .N2 * .P2
            If .N1 > ConstantTable2.ConstantKeyValue(5) Then p21 = .N1 * (ConstantTable2.ConstantKeyValue(0) - .P11)
            If .N2 > ConstantTable2.ConstantKeyValue(5) Then p22 = .N2 * (ConstantTable2.ConstantKeyValue(0) - .P2)

            .VW = ConstantTable2.ConstantKeyValue(9)
            ' VW is set only when all four products pass the test; if any fails, VW stays
            ' ConstantKeyValue(9).
            If t1 > ConstantTable2.ConstantKeyValue(5) And t2 > ConstantTable2.ConstantKeyValue(5) And p21 > ConstantTable2.ConstantKeyValue(5) And p22 > ConstantTable2.ConstantKeyValue(5) Then .VW = ConstantTable2.ConstantKeyValue(0) / t1 + ConstantTable2.ConstantKeyValue(0) / p21 - ConstantTable2.ConstantKeyValue(0) / (t1 + t2) - ConstantTable2.ConstantKeyValue(0) / (p21 + p22)

            Dim Mean0 As Double = ConstantTable2.ConstantKeyValue(9)
            Mean1 = ConstantTable2.ConstantKeyValue(9)
            If .RR0 > ConstantTable2.ConstantKeyValue(5) Then Mean0 = System.Math.Log(.RR0)
            If .RR1 > ConstantTable2.ConstantKeyValue(5) Then Mean1 = System.Math.Log(.RR1)

            Dim DeltaNorm As Double
            If .K > ConstantTable2.ConstantKeyValue(5) Then
                ' Abs keeps Math.Sqrt off a negative ratio, which would give NaN; e.g. VW 0.2 and
                ' K 5 give DeltaNorm 0.2.
                DeltaNorm = System.Math.Sqrt(System.Math.Abs(.VW / .K))
            Else
                DeltaNorm = ConstantTable2.ConstantKeyValue(9)
            End If

            Dim ZCompute As Double
            ' With RR1 2 and RR0 1 (both passing the log guard) and DeltaNorm 0.2, ZCompute is
            ' (0.693 - 0) / 0.2, about 3.47.
            If DeltaNorm > ConstantTable2.ConstantKeyValue(5) And Not (.RR1 = ConstantTable2.ConstantKeyValue(9)) And Not (.RR0 = ConstantTable2.ConstantKeyValue(9)) Then
                ZCompute = (Mean1 - Mean0) / DeltaNorm
            Else
                ZCompute = ConstantTable2.ConstantKeyValue(9)
            End If

            ' A computed ZCompute that happens to equal ConstantKeyValue(9) takes the same
            ' fallback branch as a failed guard.
            If ZCompute <> ConstantTable2.ConstantKeyValue(9) Then
                Select Case .AltHypo
                    Case ConstantTable2.ConstantHashValue(1)
                        .ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha)
                        .PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.ZAlpha - ZCompute)
                    Case ConstantTable2.ConstantHashValue(2)
                        .ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha)
                        .PowerTrial = ApproximationMath.StandardNormalCdf(-.ZAlpha - ZCompute)
                    Case Else
                        ' The two-sided case divides Alpha by ConstantKeyValue(8) for the quantile
                        ' and adds the probabilities of both tails.
                        .ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha / ConstantTable2.ConstantKeyValue(8))
                        .PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.ZAlpha - ZCompute) + ApproximationMath.StandardNormalCdf(-.ZAlpha - ZCompute)
                End Select

                ' PowerTrial is held between ConstantKeyValue(5) and ConstantKeyValue(0) before
                ' BetaTrial is taken as its complement.
                If .PowerTrial < ConstantTable2.ConstantKeyValue(5) Then .PowerTrial = ConstantTable2.ConstantKeyValue(5)
                If .PowerTrial > ConstantTable2.ConstantKeyValue(0) Then .PowerTrial = ConstantTable2.ConstantKeyValue(0)
                .BetaTrial = ConstantTable2.ConstantKeyValue(0) - .PowerTrial
            Else
                ' When no z value was formed, the outputs are pinned to ConstantKeyValue(0) for
                ' BetaTrial and ConstantKeyValue(5) for PowerTrial; ZAlpha is left as it was.
                .BetaTrial = ConstantTable2.ConstantKeyValue(0)
                .PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If

        End With
    End Sub

End Module
