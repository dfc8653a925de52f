''' <summary>
''' Reads one column of the Y_i_O table into a CoxRegType record and turns it into a power estimate
''' whose variance has an extra between-part on top of the within-part. PrepareInputs copies Power,
''' Alpha, N1, N2, K, OR0, OR1, P2 and HI from rows picked by ConstantTable2.ConstantHashValue,
''' converts P2 to odds, derives P10 and P11 from those odds, and writes NN2 back into the table.
''' ComputePowerTrial then uses only the record: it rebuilds N2, forms VW, uses HeteroInputType to
''' read HI either as R or as I2 and derive VB, and scales the log ratio of OR1 to OR0 by the
''' combined spread to get PowerTrial and BetaTrial. The record is the only shared state, so
''' PrepareInputs must run first.
''' </summary>
Module HeteroPowerCalculator
    Private Enum HeteroPowerStep
        Start = 0
        ReadPower = 1
        ReadAlpha = 2
        ReadBetaBase = 3
        SampleN1 = 4
        ReadHazardA = 5
        ReadOddsRatio0 = 6
        ReadHazardRatio1 = 7
        ReadHazardRatio2 = 8
        ReadSurvivalFactor = 9
        FinishLogRank = 19
        ReadOddsRatio1 = 10
        N = 11
        ReadK = 12
        SDValue = 13
        ReadHeteroK = 14
        ReadInputRate = 15
        ReadAltProportion = 18
        RateRatio = 16
        ReadBetaTrial = 17
        Complete = 20
    End Enum

    Private Sub PrepareInputs(ByRef PN As Integer, ByRef Z9 As Integer, ByRef II As Integer, ByRef Cox_io As PowerTypes.CoxRegType, ByRef Y_io(,) As Double, ByRef ParameterOfInterest As PowerTypes.PASSLogRankType)
        Dim ControlOdds As Double

        ' PN and Z9 are both handed back as ConstantHashValue(0) before any input is read.
        PN = ConstantTable2.ConstantHashValue(0)

        Z9 = ConstantTable2.ConstantHashValue(0)

        Cox_io.AltHypo = ParameterOfInterest.AltHypo

        ' HeteroInputType is copied here because ComputePowerTrial uses it to decide how HI is
        ' read.
        Cox_io.HeteroInputType = ParameterOfInterest.HeteroInputType

        Cox_io.Power = Y_io(ConstantTable2.ConstantHashValue(1), II)

        ' A Power equal to ConstantKeyValue(9) passes straight through to Beta, keeping that
        ' fallback value rather than forming a complement.
        If Cox_io.Power = ConstantTable2.ConstantKeyValue(9) Then
            Cox_io.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            Cox_io.Beta = ConstantTable2.ConstantKeyValue(0) - Cox_io.Power
        End If

        Cox_io.Alpha = Y_io(ConstantTable2.ConstantHashValue(2), II)

        ' N1 and N2 are loaded before SurvivalPowerCalc.ComputeSumAndProduct is called with them
        ' and with the record's NN2 and N.
        Cox_io.N1 = Y_io(ConstantTable2.ConstantHashValue(7), II)
        Cox_io.N2 = Y_io(ConstantTable2.ConstantHashValue(15), II)
        With Cox_io : SurvivalPowerCalc.ComputeSumAndProduct(.N1, .N2, .NN2, .N) : End With
        ' The NN2 left after that call is stored in row ConstantHashValue(4) of column II; no
        ' other cell of Y_io is written.
        Y_io(ConstantTable2.ConstantHashValue(4), II) = Cox_io.NN2

        Cox_io.K = Y_io(ConstantTable2.ConstantHashValue(12), II)

        Cox_io.OR0 = Y_io(ConstantTable2.ConstantHashValue(8), II)

        Cox_io.OR1 = Y_io(ConstantTable2.ConstantHashValue(6), II)

        Cox_io.P2 = Y_io(ConstantTable2.ConstantHashValue(24), II)

        ' HI is stored raw here; its meaning is fixed only later by HeteroInputType in
        ' ComputePowerTrial.
        Cox_io.HI = Y_io(ConstantTable2.ConstantHashValue(25), II)

        With Cox_io
            ControlOdds = ConstantTable2.ConstantKeyValue(9)
            ' ControlOdds keeps ConstantKeyValue(9) unless P2 exceeds ConstantKeyValue(5), and the
            ' two guards below then require it to exceed ConstantKeyValue(5) as well.
            If .P2 > ConstantTable2.ConstantKeyValue(5) Then ControlOdds = .P2 / (ConstantTable2.ConstantKeyValue(0) - .P2)

            If ControlOdds > ConstantTable2.ConstantKeyValue(5) And .OR0 > ConstantTable2.ConstantKeyValue(5) Then
                ' Each odds ratio scales ControlOdds and the product is turned back into a
                ' proportion; e.g. ControlOdds 0.25 and OR0 2 give 0.5 / (ConstantKeyValue(0) +
                ' 0.5). There is no Else, so when a guard fails P10 or P11 keeps the value it had
                ' on entry.
                .P10 = .OR0 * ControlOdds / (ConstantTable2.ConstantKeyValue(0) + .OR0 * ControlOdds)
            End If
            If ControlOdds > ConstantTable2.ConstantKeyValue(5) And .OR1 > ConstantTable2.ConstantKeyValue(5) Then
                .P11 = .OR1 * ControlOdds / (ConstantTable2.ConstantKeyValue(0) + .OR1 * ControlOdds)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Works only on the record, reading the fields PrepareInputs set; II is not read here.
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
                ' N2 is rebuilt from NN2 over the loaded value: below ConstantKeyValue(5), NN2
                ' scales N1, so -0.5 with N1 40 gives 20; otherwise its magnitude is used
                ' directly.
                .N2 = (System.Math.Abs(.NN2 * .N1))
            Else
                .N2 = (System.Math.Abs(.NN2))
            End If
            .N = .N1 + .N2

            ' SN is N times K, e.g. N 60 and K 3 give 180.
            .SN = .N * .K

            ' The four products start at ConstantKeyValue(9), so a group count that fails the
            ' ConstantKeyValue(5) test leaves its two terms at that value.
            t1 = ConstantTable2.ConstantKeyValue(9)
            t2 = ConstantTable2.ConstantKeyValue(9)
            p21 = ConstantTable2.ConstantKeyValue(9)
            p22 = ConstantTable2.ConstantKeyValue(9)

            If .N1 > ConstantTable2.ConstantKeyValue(5) Then t1 = .N1 * .P11
            If .N2 > ConstantTable2.ConstantKeyValue(5) Then t2 = .N2 * .P2
            If .N1 > ConstantTable2.ConstantKeyValue(5) Then p21 = .N1 * (ConstantTable2.ConstantKeyValue(0) - .P11)
            If .N2 > ConstantTable2.ConstantKeyValue(5) Then p22 = .N2 * (ConstantTable2.ConstantKeyValue(0) - .P2)

            .VW = ConstantTable2.ConstantKeyValue(9)
            ' VW is the sum of the reciprocals of all four products and is set only when every
            ' product passes the test; otherwise it stays ConstantKeyValue(9).
            If t1 > ConstantTable2.ConstantKeyValue(5) And t2 > ConstantTable2.ConstantKeyValue(5) And p21 > ConstantTable2.ConstantKeyValue(5) And p22 > ConstantTable2.ConstantKeyValue(5) Then .VW = ConstantTable2.ConstantKeyValue(0) / t1 + ConstantTable2.ConstantKeyValue(0) / t2 + ConstantTable2.ConstantKeyValue(0) / p21 + ConstantTable2.ConstantKeyValue(0) / p22

            ' Either branch leaves R, I2 and VB all set; a HeteroInputType matching neither case
            ' leaves those three fields as they were on entry.
            Select Case .HeteroInputType
                Case 0    ' R is the input

                    ' VB scales VW by HI, e.g. VW 0.2 and HI 0.5 give VB 0.1.
                    .VB = .VW * .HI
                    .R = .HI
                    ' R equal to ConstantKeyValue(5) is handled apart so the division by R below
                    ' never runs on that value.
                    If .R = ConstantTable2.ConstantKeyValue(5) Then
                        .I2 = ConstantTable2.ConstantKeyValue(5)
                    Else
                        .I2 = ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / .R
                        .I2 = ConstantTable2.ConstantKeyValue(0) / .I2
                    End If

                Case ConstantTable2.ConstantHashValue(1) ' I2 is the input

                    ' Here R is derived from HI first and VB uses that derived R rather than HI
                    ' itself.
                    .R = .HI / (ConstantTable2.ConstantKeyValue(0) - .HI)
                    .VB = .VW * .R

                    .I2 = .HI
            End Select

            Dim Mean0 As Double = ConstantTable2.ConstantKeyValue(9)
            Mean1 = ConstantTable2.ConstantKeyValue(9)
            If .OR0 > ConstantTable2.ConstantKeyValue(5) Then Mean0 = System.Math.Log(.OR0)
            If .OR1 > ConstantTable2.ConstantKeyValue(5) Then Mean1 = System.Math.Log(.OR1)

            Dim DeltaNorm As Double
            If .K > ConstantTable2.ConstantKeyValue(5) Then
                ' The spread combines both parts before dividing by K; e.g. VW 0.2, VB 0.1 and K 3
                ' give Sqrt(0.1), about 0.316. Abs keeps Math.Sqrt from returning NaN on a
                ' negative ratio.
                DeltaNorm = System.Math.Sqrt(System.Math.Abs((.VW + .VB) / .K))
            Else
                DeltaNorm = ConstantTable2.ConstantKeyValue(9)
            End If

            Dim ZCompute As Double
            If DeltaNorm > ConstantTable2.ConstantKeyValue(5) And Not (.OR1 = ConstantTable2.ConstantKeyValue(9)) And Not (.OR0 = ConstantTable2.ConstantKeyValue(9)) Then
                ' With OR1 2 and OR0 1 passing the log guard and DeltaNorm 0.316, ZCompute is
                ' 0.693 / 0.316, about 2.19.
                ZCompute = (Mean1 - Mean0) / DeltaNorm
            Else
                ZCompute = ConstantTable2.ConstantKeyValue(9)
            End If

            ' A ZCompute that works out exactly equal to ConstantKeyValue(9) follows the same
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
                        ' For the two-sided case Alpha is divided by ConstantKeyValue(8) for the
                        ' quantile and both tail probabilities are summed.
                        .ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha / ConstantTable2.ConstantKeyValue(8))
                        .PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.ZAlpha - ZCompute) + ApproximationMath.StandardNormalCdf(-.ZAlpha - ZCompute)
                End Select

                ' PowerTrial is kept between ConstantKeyValue(5) and ConstantKeyValue(0) so
                ' BetaTrial, its complement, stays in the same range.
                If .PowerTrial < ConstantTable2.ConstantKeyValue(5) Then .PowerTrial = ConstantTable2.ConstantKeyValue(5)
                If .PowerTrial > ConstantTable2.ConstantKeyValue(0) Then .PowerTrial = ConstantTable2.ConstantKeyValue(0)
                .BetaTrial = ConstantTable2.ConstantKeyValue(0) - .PowerTrial
            Else
                ' Without a usable z value BetaTrial becomes ConstantKeyValue(0) and PowerTrial
                ' ConstantKeyValue(5), while ZAlpha is not touched.
                .BetaTrial = ConstantTable2.ConstantKeyValue(0)
                .PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If

        End With
    End Sub

End Module
