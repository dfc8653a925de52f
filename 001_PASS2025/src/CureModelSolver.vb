''' <summary>
''' Reads one column of a shared grid of doubles into a design record, fills in each group's rate,
''' median and survival from whichever pair of inputs was entered, and writes the derived values
''' back to the same column. It then computes either a sample size plus its achieved power, or the
''' power for a fixed N. Both calculations use four integrals from
''' NumericalMethods.IntegrateDistribution and normal quantile/CDF helpers from ApproximationMath.
''' SolveSampleSize and SolvePower read L0, L1, k, Ta, Tf, Pi0, Pi1 and Alpha that PrepareDesign
''' sets, so PrepareDesign must run first for a column. The record is passed ByRef throughout, so
''' every result lands in the caller's copy.
''' </summary>
Module CureModelSolver

    Private Enum ModelParameter
        Slot0 = 0
        Power = 1
        Alpha = 2
        N = 3
        Slot4 = 4
        Slot5 = 5
        Slot6 = 6
        Slot7 = 7
        Slot8 = 8
        Slot9 = 9
        Slot10 = 10
        Slot11 = 11
        Slot12 = 12
        Slot13 = 13
        M0 = 14
        M1 = 15
        Slot16 = 16
        S1 = 17
        Slot18 = 18
        Slot19 = 19
        Slot20 = 20
        Slot21 = 21
        Slot22 = 22
        Slot23 = 23
    End Enum

    ''' <summary>
    ''' Loads the record from one grid column, derives the missing L/M/S/HR values for the case
    ''' chosen by SolveFor and LinType, and writes them back. Grid rows are addressed through
    ''' ConstantTable2.ConstantHashValue, and columnIndex picks the column. The grid is ByRef, so
    ''' its cells are changed in place.
    ''' </summary>
    Private Sub PrepareDesign(ByVal columnIndex As Integer, ByRef design As PowerTypes.CureModel1SdType, ByRef grid As Double(,))

        With design

            ' Local copy of the record's SolveFor, compared below with the same hash values that
            ' index grid rows.
            Dim Solvefor As Integer

            ' Finish and iter are reset on every call so that no earlier run leaves a finished
            ' flag or an iteration count behind.
            .Finish = ConstantTable2.ConstantHashValue(0)

            .iter = ConstantTable2.ConstantHashValue(0)

            .Alpha = grid(ConstantTable2.ConstantHashValue(2), columnIndex)

            .Power = grid(ConstantTable2.ConstantHashValue(1), columnIndex)

            .Ta = grid(ConstantTable2.ConstantHashValue(7), columnIndex)

            .Tf = grid(ConstantTable2.ConstantHashValue(15), columnIndex)

            .k = grid(ConstantTable2.ConstantHashValue(4), columnIndex)

            ' T is the total span: accrual time Ta plus follow-up time Tf, as read from the grid.
            .T = .Ta + .Tf

            ' N is read here even when a sample size is being solved for, and SolvePower relies on
            ' this value as the fixed size.
            .N = grid(ConstantTable2.ConstantHashValue(12), columnIndex)

            .Pi0 = grid(ConstantTable2.ConstantHashValue(8), columnIndex)

            .Pi1 = grid(ConstantTable2.ConstantHashValue(6), columnIndex)

            Solvefor = .SolveFor

            ' SolveFor picks the branch. Values matching hash entries 1 or 12 (the same entries
            ' that index the Power and N rows) take the first branch, and hash entry 25 takes the
            ' second. Any other value skips both, so the derived fields keep their earlier values
            ' and no derived rows are written.
            Select Case Solvefor
                Case ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12)
                    ' The Power cell is overwritten in the grid only after .Power was read from
                    ' it, so the record keeps the entered value while the grid shows
                    ' ConstantKeyValue(87).
                    grid(ConstantTable2.ConstantHashValue(1), columnIndex) = ConstantTable2.ConstantKeyValue(87)
                    ' Every derived field starts at ConstantKeyValue(9). Any value whose guard
                    ' below fails keeps that marker, and the marker is written to the grid
                    ' unchanged.
                    .HR = ConstantTable2.ConstantKeyValue(9)
                    .L0 = ConstantTable2.ConstantKeyValue(9)
                    .L1 = ConstantTable2.ConstantKeyValue(9)
                    .M0 = ConstantTable2.ConstantKeyValue(9)
                    .M1 = ConstantTable2.ConstantKeyValue(9)
                    .S0 = ConstantTable2.ConstantKeyValue(9)
                    .S1 = ConstantTable2.ConstantKeyValue(9)
                    ' LinType says what rows 24 and 25 hold: 0 both rates, 1 rate and HR, 2 both
                    ' medians, 3 median and HR, 4 both survivals at T0, 5 survival and HR.
                    Select Case .LinType
                        Case 0
                            .L0 = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                            .L1 = grid(ConstantTable2.ConstantHashValue(25), columnIndex)
                            ' The ratio is formed only when both rates exceed ConstantKeyValue(5),
                            ' which keeps a zero or negative L0 out of the divisor.
                            If (.L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5)) Then .HR = .L1 / .L0
                            ' Median from rate, using the median-to-rate relation of cases 2 and 3
                            ' in reverse form, with shape k in the exponent.
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .M0 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L0), (ConstantTable2.ConstantKeyValue(0) / .k))
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .M1 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L1), (ConstantTable2.ConstantKeyValue(0) / .k))
                            ' In cases 0–3 survival is Exp(-L) with no T0 factor. For example, L0
                            ' = 0.5 gives S0 ≈ 0.607.
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .S0 = Math.Exp(-.L0)
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .S1 = Math.Exp(-.L1)
                        Case 1
                            .L0 = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                            .HR = grid(ConstantTable2.ConstantHashValue(25), columnIndex)
                            ' The treatment rate scales the control rate by HR. For example, L0 =
                            ' 0.2 and HR = 0.5 give L1 = 0.1.
                            If (.L0 > ConstantTable2.ConstantKeyValue(5) And .HR > ConstantTable2.ConstantKeyValue(5)) Then .L1 = .L0 * .HR
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .M0 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L0), (ConstantTable2.ConstantKeyValue(0) / .k))
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .M1 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L1), (ConstantTable2.ConstantKeyValue(0) / .k))
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .S0 = Math.Exp(-.L0)
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .S1 = Math.Exp(-.L1)
                        Case 2
                            .M0 = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                            .M1 = grid(ConstantTable2.ConstantHashValue(25), columnIndex)
                            Dim m0Power As Double
                            ' Both M0 and M0^k are checked before dividing, because a tiny M0
                            ' raised to k can underflow to zero.
                            If .M0 > ConstantTable2.ConstantKeyValue(5) Then
                                m0Power = Math.Pow(.M0, .k)
                                If m0Power > ConstantTable2.ConstantKeyValue(5) Then .L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / m0Power
                            End If
                            Dim m1Power As Double
                            If .M1 > ConstantTable2.ConstantKeyValue(5) Then
                                m1Power = Math.Pow(.M1, .k)
                                If m1Power > ConstantTable2.ConstantKeyValue(5) Then .L1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / m1Power
                            End If
                            If (.L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5)) Then .HR = .L1 / .L0
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .S0 = Math.Exp(-.L0)
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .S1 = Math.Exp(-.L1)
                        Case 3
                            .M0 = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                            .HR = grid(ConstantTable2.ConstantHashValue(25), columnIndex)
                            Dim medianPower As Double
                            If .M0 > ConstantTable2.ConstantKeyValue(5) Then
                                medianPower = Math.Pow(.M0, .k)
                                If medianPower > ConstantTable2.ConstantKeyValue(5) Then .L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / medianPower
                            End If
                            If (.L0 > ConstantTable2.ConstantKeyValue(5) And .HR > ConstantTable2.ConstantKeyValue(5)) Then .L1 = .L0 * .HR
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .M1 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L1), (ConstantTable2.ConstantKeyValue(0) / .k))
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .S0 = Math.Exp(-.L0)
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .S1 = Math.Exp(-.L1)
                        Case 4
                            .S0 = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                            .S1 = grid(ConstantTable2.ConstantHashValue(25), columnIndex)
                            ' T0 comes from the record and is not read from the grid here. Without
                            ' a positive T0, the survivals cannot be turned into rates, and L0, L1
                            ' and HR keep their marker.
                            If (.S0 > ConstantTable2.ConstantKeyValue(5) And .S1 > ConstantTable2.ConstantKeyValue(5) And .T0 > ConstantTable2.ConstantKeyValue(5)) Then
                                Dim timePower As Double
                                timePower = ConstantTable2.ConstantKeyValue(5)
                                If .T0 > ConstantTable2.ConstantKeyValue(5) Then timePower = Math.Pow(.T0, .k)
                                If timePower > ConstantTable2.ConstantKeyValue(5) Then
                                    ' Inverts S = Exp(-L·T0^k). For example, S0 = 0.5 with T0 = 1
                                    ' gives L0 ≈ 0.693 for any k.
                                    .L0 = (-Math.Log(.S0)) / timePower
                                    .L1 = (-Math.Log(.S1)) / timePower
                                    If (.L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5)) Then
                                        .HR = .L1 / .L0
                                    Else
                                        ' A non-positive rate from a survival of one or more puts
                                        ' HR back to the marker instead of dividing.
                                        .HR = ConstantTable2.ConstantKeyValue(9)
                                    End If
                                End If
                            End If
                            If (.L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5)) Then .HR = .L1 / .L0
                            ' Only medians are derived here, because both survivals were entered
                            ' directly in this case.
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .M0 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L0), (ConstantTable2.ConstantKeyValue(0) / .k))
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .M1 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L1), (ConstantTable2.ConstantKeyValue(0) / .k))
                        Case 5
                            .S0 = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                            .HR = grid(ConstantTable2.ConstantHashValue(25), columnIndex)
                            If (.S0 > ConstantTable2.ConstantKeyValue(5) And .HR > ConstantTable2.ConstantKeyValue(5) And .T0 > ConstantTable2.ConstantKeyValue(5)) Then
                                Dim timePowerHr As Double
                                timePowerHr = ConstantTable2.ConstantKeyValue(5)
                                If .T0 > ConstantTable2.ConstantKeyValue(5) Then timePowerHr = Math.Pow(.T0, .k)
                                If timePowerHr > ConstantTable2.ConstantKeyValue(5) Then
                                    ' Only L0 comes from the entered survival, and L1 then follows
                                    ' from HR on the next line.
                                    .L0 = (-Math.Log(.S0)) / timePowerHr
                                End If
                            End If
                            If (.L0 > ConstantTable2.ConstantKeyValue(5) And .HR > ConstantTable2.ConstantKeyValue(5)) Then .L1 = .L0 * .HR
                            ' The treatment survival is evaluated at the same T0, using
                            ' Exp(-L1·T0^k) rather than the Exp(-L1) form of cases 0–3.
                            If (.L1 > ConstantTable2.ConstantKeyValue(5) And .T0 > ConstantTable2.ConstantKeyValue(5)) Then .S1 = Math.Exp(-.L1 * Math.Pow(.T0, .k))
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .M0 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L0), (ConstantTable2.ConstantKeyValue(0) / .k))
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .M1 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L1), (ConstantTable2.ConstantKeyValue(0) / .k))
                    End Select
                    ' Every derived value goes back to its grid row, including markers for values
                    ' that could not be formed.
                    grid(ConstantTable2.ConstantHashValue(48), columnIndex) = .HR

                    grid(ConstantTable2.ConstantHashValue(3), columnIndex) = .L0
                    grid(ConstantTable2.ConstantHashValue(18), columnIndex) = .M0
                    grid(ConstantTable2.ConstantHashValue(26), columnIndex) = .S0
                    grid(ConstantTable2.ConstantHashValue(31), columnIndex) = .L1
                    grid(ConstantTable2.ConstantHashValue(67), columnIndex) = .M1
                    grid(ConstantTable2.ConstantHashValue(68), columnIndex) = .S1
                    ' Pi0 and Pi1 go back unchanged.
                    grid(ConstantTable2.ConstantHashValue(8), columnIndex) = .Pi0
                    grid(ConstantTable2.ConstantHashValue(6), columnIndex) = .Pi1
                    ' E1 is written as it stands in the record, because only SolveSampleSize and
                    ' SolvePower update it.
                    grid(ConstantTable2.ConstantHashValue(41), columnIndex) = .E1

                ' In this branch only the control-group value in row 24 is used, and L1 is always
                ' built from L0.
                Case ConstantTable2.ConstantHashValue(25)

                    .HR = ConstantTable2.ConstantKeyValue(9)
                    .L0 = ConstantTable2.ConstantKeyValue(9)
                    .L1 = ConstantTable2.ConstantKeyValue(9)
                    .M0 = ConstantTable2.ConstantKeyValue(9)
                    .M1 = ConstantTable2.ConstantKeyValue(9)
                    .S0 = ConstantTable2.ConstantKeyValue(9)
                    .S1 = ConstantTable2.ConstantKeyValue(9)
                    Select Case .LinType
                        Case 0, 1
                            .L0 = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                            ' SearchLower = 0 divides L0 by ConstantKeyValue(8), and any other
                            ' value multiplies by ConstantKeyValue(33), placing L1 on one side of
                            ' L0.
                            If .SearchLower = 0 Then
                                .L1 = .L0 / ConstantTable2.ConstantKeyValue(8)
                            Else
                                .L1 = .L0 * ConstantTable2.ConstantKeyValue(33)
                            End If
                            If (.L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5)) Then .HR = .L1 / .L0
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .M0 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L0), (ConstantTable2.ConstantKeyValue(0) / .k))
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .M1 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L1), (ConstantTable2.ConstantKeyValue(0) / .k))
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .S0 = Math.Exp(-.L0)
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .S1 = Math.Exp(-.L1)
                        ' The median is turned into L0 exactly as in LinType 3, and the other
                        ' group then follows from the SearchLower rule.
                        Case 2, 3
                            .M0 = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                            Dim searchMedianPower As Double
                            If .M0 > ConstantTable2.ConstantKeyValue(5) Then
                                searchMedianPower = Math.Pow(.M0, .k)
                                If searchMedianPower > ConstantTable2.ConstantKeyValue(5) Then .L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / searchMedianPower
                            End If
                            If .SearchLower = 0 Then
                                .L1 = .L0 / ConstantTable2.ConstantKeyValue(8)
                            Else
                                .L1 = .L0 * ConstantTable2.ConstantKeyValue(33)
                            End If
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .M1 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L1), (ConstantTable2.ConstantKeyValue(0) / .k))
                            If (.L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5)) Then .HR = .L1 / .L0
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .S0 = Math.Exp(-.L0)
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .S1 = Math.Exp(-.L1)
                        Case 4, 5
                            .S0 = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                            ' Needs both a positive survival and a positive T0. Otherwise L0 stays
                            ' at the marker, and L1 becomes the marker divided or scaled.
                            If (.S0 > ConstantTable2.ConstantKeyValue(5) And .T0 > ConstantTable2.ConstantKeyValue(5)) Then
                                Dim searchTimePower As Double
                                searchTimePower = ConstantTable2.ConstantKeyValue(5)
                                If .T0 > ConstantTable2.ConstantKeyValue(5) Then searchTimePower = Math.Pow(.T0, .k)
                                If searchTimePower > ConstantTable2.ConstantKeyValue(5) Then .L0 = (-Math.Log(.S0)) / searchTimePower
                            End If
                            If .SearchLower = 0 Then
                                .L1 = .L0 / ConstantTable2.ConstantKeyValue(8)
                            Else
                                .L1 = .L0 * ConstantTable2.ConstantKeyValue(33)
                            End If
                            If (.L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5)) Then .HR = .L1 / .L0
                            ' S1 is evaluated at T0 like LinType 5. S0 is the entered value and is
                            ' not recomputed.
                            If (.L1 > ConstantTable2.ConstantKeyValue(5) And .T0 > ConstantTable2.ConstantKeyValue(5)) Then .S1 = Math.Exp(-.L1 * Math.Pow(.T0, .k))
                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then .M0 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L0), (ConstantTable2.ConstantKeyValue(0) / .k))
                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then .M1 = Math.Pow((Math.Log(ConstantTable2.ConstantKeyValue(8)) / .L1), (ConstantTable2.ConstantKeyValue(0) / .k))
                    End Select
                    ' Unlike the first branch, Pi0 and Pi1 are not written back here.
                    grid(ConstantTable2.ConstantHashValue(48), columnIndex) = .HR
                    grid(ConstantTable2.ConstantHashValue(3), columnIndex) = .L0
                    grid(ConstantTable2.ConstantHashValue(18), columnIndex) = .M0
                    grid(ConstantTable2.ConstantHashValue(26), columnIndex) = .S0
                    grid(ConstantTable2.ConstantHashValue(31), columnIndex) = .L1
                    grid(ConstantTable2.ConstantHashValue(67), columnIndex) = .M1
                    grid(ConstantTable2.ConstantHashValue(68), columnIndex) = .S1
                    grid(ConstantTable2.ConstantHashValue(41), columnIndex) = .E1

            End Select
            ' Old1 and Old2 are reset whatever branch ran, including when SolveFor matched none.
            .Old1 = ConstantTable2.ConstantKeyValue(9)
            .Old2 = ConstantTable2.ConstantKeyValue(9)
        End With

    End Sub

    ''' <summary>
    ''' Computes the smallest whole N that reaches the target Power at level Alpha. It also sets the
    ''' event rate P1, the expected count E1, and the power actually achieved at that N.
    ''' </summary>
    Private Sub SolveSampleSize(ByRef design As PowerTypes.CureModel1SdType)

        With design

            ' A treatment rate at or below ConstantKeyValue(5) skips the calculation and sets
            ' PowerTrial and N to fixed key values.
            If .L1 > ConstantTable2.ConstantKeyValue(5) Then

                Dim baseRate As Double
                ' Each of the four integrals runs from ConstantKeyValue(5) to Ta + Tf over the
                ' function chosen by its hash entry (65, 41, 120 or 86). All four share the same
                ' rates, shape, accrual, follow-up and Pi values.
                baseRate = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantKeyValue(5), .Ta + .Tf, .L0, .L1, .k, .Ta, .Tf, .Pi0, .Pi1))

                Dim eventRate As Double
                eventRate = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(41), ConstantTable2.ConstantKeyValue(5), .Ta + .Tf, .L0, .L1, .k, .Ta, .Tf, .Pi0, .Pi1))

                Dim secondMoment As Double
                secondMoment = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(120), ConstantTable2.ConstantKeyValue(5), .Ta + .Tf, .L0, .L1, .k, .Ta, .Tf, .Pi0, .Pi1))

                Dim crossMoment As Double
                crossMoment = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(86), ConstantTable2.ConstantKeyValue(5), .Ta + .Tf, .L0, .L1, .k, .Ta, .Tf, .Pi0, .Pi1))

                .E1 = eventRate * .N

                Dim nullDeviation As Double
                ' Abs keeps Sqrt from returning NaN if rounding drives its argument below zero.
                nullDeviation = Math.Sqrt(Math.Abs((eventRate + baseRate) / ConstantTable2.ConstantKeyValue(8)))

                Dim altDeviation As Double
                ' Spread under the alternative, combining the event rate, the base rate and both
                ' moment integrals.
                altDeviation = Math.Sqrt(Math.Abs(eventRate - eventRate * eventRate + ConstantTable2.ConstantKeyValue(8) * secondMoment - baseRate * baseRate - ConstantTable2.ConstantKeyValue(8) * crossMoment + ConstantTable2.ConstantKeyValue(8) * baseRate * eventRate))

                Dim effect As Double
                ' This difference is the divisor in the N formula. Equal rates give a non-finite
                ' N.
                effect = eventRate - baseRate

                Dim sides As Double
                ' AltHypo matching ConstantHashValue(12) switches the divisor applied to Alpha
                ' from ConstantKeyValue(0) to ConstantKeyValue(8).
                sides = ConstantTable2.ConstantKeyValue(0)
                If .AltHypo = ConstantTable2.ConstantHashValue(12) Then sides = ConstantTable2.ConstantKeyValue(8)

                Dim alphaLevel As Double
                alphaLevel = ConstantTable2.ConstantKeyValue(0) - .Alpha / sides

                Dim zAlpha As Double
                ' Quantile of the adjusted level, which is ConstantKeyValue(0) less the divided
                ' Alpha.
                zAlpha = ApproximationMath.StandardNormalQuantile(alphaLevel)

                Dim zPower As Double
                zPower = ApproximationMath.StandardNormalQuantile(.Power)

                ' Ceiling rounds up, so a raw value of 123.2 becomes N = 124.
                .N = Math.Ceiling(((nullDeviation * zAlpha + altDeviation * zPower) / effect) ^ ConstantTable2.ConstantKeyValue(8))

                .P1 = eventRate

                ' The expected count is recomputed with the new N. It replaces the value computed
                ' from the incoming N above.
                .E1 = eventRate * .N

                Dim powerScore As Double

                ' The rate order picks the sign of the effect term, so the score grows with N for
                ' either ordering of L0 and L1.
                If (.L0 < .L1) = True Then

                    powerScore = (-nullDeviation / altDeviation * zAlpha + (Math.Sqrt(.N) * effect) / altDeviation)

                Else

                    powerScore = (-nullDeviation / altDeviation * zAlpha - (Math.Sqrt(.N) * effect) / altDeviation)

                End If

                ' Achieved power is evaluated at the rounded N, so it can differ slightly from the
                ' entered Power.
                .PowerTrial = ApproximationMath.StandardNormalCdf(powerScore)

            Else

                .PowerTrial = ConstantTable2.ConstantKeyValue(5)

                .N = ConstantTable2.ConstantKeyValue(9)

            End If

        End With

    End Sub

    ''' <summary>
    ''' Computes achieved power for the N already in the record, using the same integrals and
    ''' deviations as SolveSampleSize. Here N is never changed and P1 is not set.
    ''' </summary>
    Private Sub SolvePower(ByRef design As PowerTypes.CureModel1SdType)

        With design

            ' With an unusable L1, only PowerTrial is set, and N and E1 keep their values.
            If .L1 > ConstantTable2.ConstantKeyValue(5) Then

                Dim baseRate As Double
                baseRate = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantKeyValue(5), .Ta + .Tf, .L0, .L1, .k, .Ta, .Tf, .Pi0, .Pi1))

                Dim eventRate As Double
                eventRate = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(41), ConstantTable2.ConstantKeyValue(5), .Ta + .Tf, .L0, .L1, .k, .Ta, .Tf, .Pi0, .Pi1))

                Dim secondMoment As Double
                secondMoment = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(120), ConstantTable2.ConstantKeyValue(5), .Ta + .Tf, .L0, .L1, .k, .Ta, .Tf, .Pi0, .Pi1))

                Dim crossMoment As Double
                crossMoment = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(86), ConstantTable2.ConstantKeyValue(5), .Ta + .Tf, .L0, .L1, .k, .Ta, .Tf, .Pi0, .Pi1))

                ' The expected count uses the N held in the record, which PrepareDesign read from
                ' the grid.
                .E1 = eventRate * .N

                Dim nullDeviation As Double
                nullDeviation = Math.Sqrt(Math.Abs((eventRate + baseRate) / ConstantTable2.ConstantKeyValue(8)))

                Dim altDeviation As Double
                altDeviation = Math.Sqrt(Math.Abs(eventRate - eventRate * eventRate + ConstantTable2.ConstantKeyValue(8) * secondMoment - baseRate * baseRate - ConstantTable2.ConstantKeyValue(8) * crossMoment + ConstantTable2.ConstantKeyValue(8) * baseRate * eventRate))

                Dim effect As Double
                effect = eventRate - baseRate

                Dim sides As Double
                sides = ConstantTable2.ConstantKeyValue(0)
                ' Same divisor choice for Alpha as in SolveSampleSize, so both calculations stay
                ' on the same critical value.
                If .AltHypo = ConstantTable2.ConstantHashValue(12) Then sides = ConstantTable2.ConstantKeyValue(8)

                Dim alphaLevel As Double
                alphaLevel = ConstantTable2.ConstantKeyValue(0) - .Alpha / sides

                Dim zAlpha As Double
                zAlpha = ApproximationMath.StandardNormalQuantile(alphaLevel)

                Dim powerScore As Double

                ' Same rate-order sign choice as in SolveSampleSize, so for the same N the two
                ' calculations give the same power.
                If (.L0 < .L1) Then

                    powerScore = (-nullDeviation / altDeviation * zAlpha + (Math.Sqrt(.N) * effect) / altDeviation)

                Else

                    powerScore = (-nullDeviation / altDeviation * zAlpha - (Math.Sqrt(.N) * effect) / altDeviation)

                End If

                .PowerTrial = ApproximationMath.StandardNormalCdf(powerScore)

            Else

                .PowerTrial = ConstantTable2.ConstantKeyValue(5)

            End If

        End With

    End Sub

End Module
