''' <summary>
''' Fills a one-sample log-rank power record from one column of the crh matrix, then derives either
''' a required total sample size or an achieved power from it. LogRank1Sdh reads column vmj and
''' turns the pair of inputs selected by LinType into the full set of L0, L1, M0, M1, S0, S1 and HR.
''' It writes those values back into fixed rows of the same column. LogRank1Sd uses L0, L1, Alpha
''' and Power to compute E1, P1 and a rounded-up N, while LogRank1Sd_Simp takes N as given and
''' computes E1 and the resulting power. When AccType equals ConstantHashValue(1), LogRank1Sd calls
''' ksimp, which bisects on powsimp to find the accrual length Ta0 that yields E1.
''' </summary>
Friend Module LogRankPowerCalc4
    'LogRank1Sd and LogRank1Sdh subroutines ---------------------------------------------------------------------------
    Private Sub LogRank1Sdh(
           ByVal vmj As Integer,
           ByRef ApnLp As PowerTypes.LogRank1SdType,
           ByRef crh(,) As Double)

        '-------------------------------------------------------
        ' set the output variables
        ApnLp.Finish = ConstantTable2.ConstantHashValue(0)
        ' Finish and iter are reset on every call, before SolveFor is examined, so a reused record
        ' starts each pass from the same values.
        ApnLp.iter = ConstantTable2.ConstantHashValue(0)

        'set the input variables

        With ApnLp

            ' Every input comes from column vmj of crh, with each row picked by a
            ' ConstantHashValue index. T is formed below as Ta plus Tf; for example, Ta 2 and Tf 3
            ' give T 5.
            .Alpha = crh(ConstantTable2.ConstantHashValue(2), vmj) 'significance level
            .Power = crh(ConstantTable2.ConstantHashValue(1), vmj)  'power parameter
            .Ta = crh(ConstantTable2.ConstantHashValue(7), vmj)     'accrual time
            .Tf = crh(ConstantTable2.ConstantHashValue(15), vmj)     'follow-up time
            .T = .Ta + .Tf
            .N = crh(ConstantTable2.ConstantHashValue(12), vmj)   'total sample size
        End With

        'define control treatment hazard rate and timepoint specific survival probability
        With ApnLp

            ' SolveFor is not set here, so the caller must fill it before the call, as with
            ' LinType, SearchLower and T0. If it matches none of the cases, no derived field is
            ' touched and only Old1 and Old2 are reset. In the first branch the power row of crh
            ' is overwritten with ConstantKeyValue(87), but only after .Power has already been
            ' read from it above.
            Select Case .SolveFor
                '******************************************
                Case ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12)
                    'solve for power N
                    '******************************************
                    crh(ConstantTable2.ConstantHashValue(1), vmj) = ConstantTable2.ConstantKeyValue(87)
                    ' All seven derived fields start at ConstantKeyValue(9). Any field that the
                    ' chosen LinType branch cannot compute, because a guarding input fails its
                    ' ConstantKeyValue(5) test, keeps that value and is written to crh as is.
                    .HR = ConstantTable2.ConstantKeyValue(9)
                    .L0 = ConstantTable2.ConstantKeyValue(9)
                    .L1 = ConstantTable2.ConstantKeyValue(9)
                    .M0 = ConstantTable2.ConstantKeyValue(9)
                    .M1 = ConstantTable2.ConstantKeyValue(9)
                    .S0 = ConstantTable2.ConstantKeyValue(9)
                    .S1 = ConstantTable2.ConstantKeyValue(9)

                    '******************************************
                    Select Case .LinType

                        ' LinType 0 takes the two crh inputs as L0 and L1 and derives every other
                        ' field from them.
                        Case 0

                            .L0 = crh(ConstantTable2.ConstantHashValue(8), vmj)
                            .L1 = crh(ConstantTable2.ConstantHashValue(6), vmj)

                            ' Each derivation is guarded by a strict greater-than test on its
                            ' inputs, so a value at or below ConstantKeyValue(5) never reaches a
                            ' division or logarithm. For example, L0 = 0.2 and L1 = 0.1 give HR =
                            ' 0.5.
                            If .L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5) Then 'determine the hazard ratio

                                .HR = .L1 / .L0

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then 'determine the median survival time in the control

                                .M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L0

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then

                                .M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L1

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the control

                                ' In LinType 0 to 3, S0 and S1 are Exp of minus the rate with no
                                ' time factor; only LinType 4 and 5 bring in T0.
                                .S0 = Math.Exp(-.L0)

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the experimental

                                .S1 = Math.Exp(-.L1)

                            End If
                        ' LinType 1 takes the second input as HR and builds L1 as L0 times HR. For
                        ' example, L0 0.2 and HR 0.75 give L1 0.15, and M1 and S1 then follow from
                        ' that L1.
                        Case 1

                            .L0 = crh(ConstantTable2.ConstantHashValue(8), vmj)
                            .HR = crh(ConstantTable2.ConstantHashValue(6), vmj)

                            If .L0 > ConstantTable2.ConstantKeyValue(5) And .HR > ConstantTable2.ConstantKeyValue(5) Then 'determine the experimental group hazard rate

                                .L1 = .L0 * .HR

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then 'determine the median survival time in the control

                                .M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L0

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then

                                .M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L1

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the control

                                .S0 = Math.Exp(-.L0)

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the experimental

                                .S1 = Math.Exp(-.L1)

                            End If
                        ' LinType 2 takes both inputs as M0 and M1 and inverts the same
                        ' Log(ConstantKeyValue(8)) over rate relation used above to get L0 and L1,
                        ' then takes HR from their ratio.
                        Case 2

                            .M0 = crh(ConstantTable2.ConstantHashValue(8), vmj)
                            .M1 = crh(ConstantTable2.ConstantHashValue(6), vmj)

                            If .M0 > ConstantTable2.ConstantKeyValue(5) Then 'determine the hazard rate in control

                                If (.M0) > ConstantTable2.ConstantKeyValue(5) Then .L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / (.M0)

                            End If

                            If .M1 > ConstantTable2.ConstantKeyValue(5) Then

                                If (.M1) > ConstantTable2.ConstantKeyValue(5) Then .L1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / (.M1)

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5) Then 'determine the hazard ratio

                                .HR = .L1 / .L0

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the control

                                .S0 = Math.Exp(-.L0)

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the experimental

                                .S1 = Math.Exp(-.L1)

                            End If
                        ' LinType 3 mixes the two forms: M0 gives L0 as in LinType 2, and HR
                        ' scales L0 to L1 as in LinType 1.
                        Case 3

                            .M0 = crh(ConstantTable2.ConstantHashValue(8), vmj)
                            .HR = crh(ConstantTable2.ConstantHashValue(6), vmj)


                            If .M0 > ConstantTable2.ConstantKeyValue(5) Then

                                If (.M0) > ConstantTable2.ConstantKeyValue(5) Then .L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / (.M0)
                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) And .HR > ConstantTable2.ConstantKeyValue(5) Then
                                'determine the experimental group hazard rate

                                .L1 = .L0 * .HR

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then

                                .M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L1

                            End If


                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the control

                                .S0 = Math.Exp(-.L0)

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the experimental

                                .S1 = Math.Exp(-.L1)

                            End If
                        ' LinType 4 reads S0 and S1 and turns each into a rate as minus its
                        ' logarithm over T0. It needs T0 above ConstantKeyValue(5); without that,
                        ' L0 and L1 keep their reset value. For example, S0 = 0.6 and T0 = 5 give
                        ' L0 ≈ 0.511/5 ≈ 0.102.
                        Case 4

                            .S0 = crh(ConstantTable2.ConstantHashValue(8), vmj)
                            .S1 = crh(ConstantTable2.ConstantHashValue(6), vmj)

                            If .S0 > ConstantTable2.ConstantKeyValue(5) And .S1 > ConstantTable2.ConstantKeyValue(5) And .T0 > ConstantTable2.ConstantKeyValue(5) Then

                                Dim hulpt As Double = ConstantTable2.ConstantKeyValue(5)

                                If .T0 > ConstantTable2.ConstantKeyValue(5) Then hulpt = .T0
                                If hulpt > ConstantTable2.ConstantKeyValue(5) Then

                                    .L0 = -Math.Log(.S0) / hulpt
                                    .L1 = -Math.Log(.S1) / hulpt

                                    If .L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5) Then

                                        .HR = .L1 / .L0

                                    Else

                                        .HR = ConstantTable2.ConstantKeyValue(9)
                                    End If
                                End If

                            End If

                            ' This test runs whether or not the T0 block above ran, so HR equals
                            ' L1 over L0 whenever both rates pass.
                            If .L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5) Then 'determine the hazard ratio

                                .HR = .L1 / .L0

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then

                                .M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L0

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then

                                .M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L1

                            End If
                        ' LinType 5 reads S0 and HR. L0 comes from S0 and T0 as in LinType 4, L1
                        ' is L0 times HR, and S1 is taken back at time T0. For example, L1 = 0.1
                        ' and T0 = 5 give S1 = Exp(-0.5) ≈ 0.607.
                        Case 5

                            .S0 = crh(ConstantTable2.ConstantHashValue(8), vmj)
                            .HR = crh(ConstantTable2.ConstantHashValue(6), vmj)

                            If .S0 > ConstantTable2.ConstantKeyValue(5) And .HR > ConstantTable2.ConstantKeyValue(5) And .T0 > ConstantTable2.ConstantKeyValue(5) Then

                                Dim hulpt As Double = ConstantTable2.ConstantKeyValue(5)

                                If .T0 > ConstantTable2.ConstantKeyValue(5) Then hulpt = .T0

                                If hulpt > ConstantTable2.ConstantKeyValue(5) Then .L0 = -Math.Log(.S0) / hulpt

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) And .HR > ConstantTable2.ConstantKeyValue(5) Then

                                .L1 = .L0 * .HR

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) And .T0 > ConstantTable2.ConstantKeyValue(5) Then 'determine the survival probability at timepoint T0 in the experimental

                                .S1 = Math.Exp(-.L1 * (.T0))

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then

                                .M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L0

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then

                                .M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L1

                            End If
                    End Select

                    ' The derived values go back into fixed rows of column vmj, one row per field,
                    ' whether or not each one was computed.
                    crh(ConstantTable2.ConstantHashValue(3), vmj) = .HR
                    crh(ConstantTable2.ConstantHashValue(25), vmj) = .L0
                    crh(ConstantTable2.ConstantHashValue(31), vmj) = .M0
                    crh(ConstantTable2.ConstantHashValue(18), vmj) = .S0
                    crh(ConstantTable2.ConstantHashValue(4), vmj) = .L1
                    crh(ConstantTable2.ConstantHashValue(48), vmj) = .M1
                    crh(ConstantTable2.ConstantHashValue(67), vmj) = .S1
                    ' P1 and E1 are not assigned anywhere in this routine, so these two rows
                    ' receive whatever the record held on entry.
                    crh(ConstantTable2.ConstantHashValue(120), vmj) = .P1
                    crh(ConstantTable2.ConstantHashValue(121), vmj) = .E1

                '******************************************
                Case ConstantTable2.ConstantHashValue(6)
                    'solve for Kappa
                    '******************************************
                    .HR = ConstantTable2.ConstantKeyValue(9)
                    .L0 = ConstantTable2.ConstantKeyValue(9)
                    .L1 = ConstantTable2.ConstantKeyValue(9)
                    .M0 = ConstantTable2.ConstantKeyValue(9)
                    .M1 = ConstantTable2.ConstantKeyValue(9)
                    .S0 = ConstantTable2.ConstantKeyValue(9)
                    .S1 = ConstantTable2.ConstantKeyValue(9)

                    '******************************************
                    Select Case .LinType

                        ' For this SolveFor value only the control input is read, and the
                        ' experimental side is built from it. LinType values share a branch in
                        ' pairs because they differ only in what the second input means, and that
                        ' input is not read here.
                        Case 0, 1

                            .L0 = crh(ConstantTable2.ConstantHashValue(8), vmj) 'get control treatment hazard rate 
                            ' SearchLower chooses between two fixed multiples of L0 for L1: when
                            ' it is 0, L1 is L0 divided by ConstantKeyValue(8); otherwise L1 is L0
                            ' times ConstantKeyValue(33). HR therefore equals the factor applied
                            ' and does not depend on L0.
                            If .SearchLower = 0 Then

                                .L1 = .L0 / ConstantTable2.ConstantKeyValue(8)   'set the experimental treatment hazard rate to a maximal effect

                            Else

                                .L1 = .L0 * ConstantTable2.ConstantKeyValue(33)   'set the experimental treatment hazard rate to a minimal effect

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5) Then ' determine hazard ratio in the experimental

                                .HR = .L1 / .L0

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then

                                .M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L0
                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then

                                .M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L1
                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the control

                                .S0 = Math.Exp(-.L0)

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the experimental

                                .S1 = Math.Exp(-.L1)

                            End If
                        ' As in LinType 2 and 3 above, M0 is turned into L0 before the SearchLower
                        ' scaling. If M0 fails its test, L0 keeps its reset value and L1 is scaled
                        ' from that value.
                        Case 2, 3

                            .M0 = crh(ConstantTable2.ConstantHashValue(8), vmj)

                            If .M0 > ConstantTable2.ConstantKeyValue(5) Then

                                If (.M0) > ConstantTable2.ConstantKeyValue(5) Then .L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / (.M0)

                            End If

                            If .SearchLower = 0 Then

                                .L1 = .L0 / ConstantTable2.ConstantKeyValue(8)

                            Else

                                .L1 = .L0 * ConstantTable2.ConstantKeyValue(33)

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then

                                .M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L1

                            End If


                            If .L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5) Then 'determine the hazard ratio

                                .HR = .L1 / .L0

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the control

                                .S0 = Math.Exp(-.L0)

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then 'determine timepoint specific survival probability in the experimental

                                .S1 = Math.Exp(-.L1)

                            End If
                        ' Here L0 comes from S0 and T0, and S1 is evaluated at T0 from the scaled
                        ' L1, matching the LinType 5 handling in the other SolveFor branch.
                        Case 4, 5

                            .S0 = crh(ConstantTable2.ConstantHashValue(8), vmj)

                            If .S0 > ConstantTable2.ConstantKeyValue(5) And .T0 > ConstantTable2.ConstantKeyValue(5) Then

                                Dim hulpt As Double = ConstantTable2.ConstantKeyValue(5)
                                If .T0 > ConstantTable2.ConstantKeyValue(5) Then hulpt = .T0

                                If hulpt > ConstantTable2.ConstantKeyValue(5) Then .L0 = -Math.Log(.S0) / hulpt

                            End If

                            If .SearchLower = 0 Then

                                .L1 = .L0 / ConstantTable2.ConstantKeyValue(8)

                            Else

                                .L1 = .L0 * ConstantTable2.ConstantKeyValue(33)

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) And .L1 > ConstantTable2.ConstantKeyValue(5) Then

                                .HR = .L1 / .L0

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) And .T0 > ConstantTable2.ConstantKeyValue(5) Then 'determine the survival probability at timepoint T0 in the experimental

                                .S1 = Math.Exp(-.L1 * (.T0))

                            End If

                            If .L0 > ConstantTable2.ConstantKeyValue(5) Then

                                .M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L0

                            End If

                            If .L1 > ConstantTable2.ConstantKeyValue(5) Then

                                .M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8))) / .L1

                            End If
                    End Select

                    crh(ConstantTable2.ConstantHashValue(3), vmj) = .HR
                    crh(ConstantTable2.ConstantHashValue(25), vmj) = .L0
                    crh(ConstantTable2.ConstantHashValue(31), vmj) = .M0
                    crh(ConstantTable2.ConstantHashValue(18), vmj) = .S0
                    crh(ConstantTable2.ConstantHashValue(4), vmj) = .L1
                    crh(ConstantTable2.ConstantHashValue(48), vmj) = .M1
                    crh(ConstantTable2.ConstantHashValue(67), vmj) = .S1
                    crh(ConstantTable2.ConstantHashValue(120), vmj) = .P1
                    crh(ConstantTable2.ConstantHashValue(121), vmj) = .E1
            End Select

            ' Old1 and Old2 are reset for every SolveFor value, including one that matched no
            ' case.
            .Old1 = ConstantTable2.ConstantKeyValue(9)
            .Old2 = ConstantTable2.ConstantKeyValue(9)

        End With

    End Sub

    ''' <summary>
    ''' Computes the total sample size N needed for the requested Power at level Alpha, along with
    ''' P1 and E1, then recomputes the power achieved with the rounded N. It expects L0, L1, Alpha,
    ''' Power, Ta, Tf, AltHypo and AccType to be set already.
    ''' </summary>
    Private Sub LogRank1Sd(ByRef ApnLp As PowerTypes.LogRank1SdType)

        Dim QmAccType As Integer
        '-------------------------------------------------------
        ' set the output variables
        With ApnLp

            ' Both rates must exceed ConstantKeyValue(5) because TauL takes the logarithm of their
            ' ratio. Otherwise the routine falls through to the end, where PowerTrial and N get
            ' fixed values.
            If .L1 > ConstantTable2.ConstantKeyValue(5) And .L0 > ConstantTable2.ConstantKeyValue(5) Then

                Dim TauL As Double 'natural log of the hazard-ratio

                TauL = Math.Log(.L1 / .L0)

                Dim lpsen As Double = ConstantTable2.ConstantKeyValue(0)

                ' When AltHypo equals ConstantHashValue(12), Alpha is divided by
                ' ConstantKeyValue(8) before the quantile is taken; otherwise the divisor is
                ' ConstantKeyValue(0).
                If .AltHypo = ConstantTable2.ConstantHashValue(12) Then lpsen = ConstantTable2.ConstantKeyValue(8)

                Dim z_alp As Double 'z_{alpha}, with alpha the significance
                Dim z_bet As Double 'z_{beta}, with power = 1 - beta

                Dim p_alp As Double = ConstantTable2.ConstantKeyValue(0) - .Alpha / lpsen

                z_alp = ApproximationMath.StandardNormalQuantile(p_alp)
                z_bet = ApproximationMath.StandardNormalQuantile(.Power)

                ' E1 uses z_bet, so it targets the requested .Power. The power reported at the end
                ' is recomputed from N and does not use z_bet.
                .E1 = ((z_alp + z_bet) / TauL) ^ ConstantTable2.ConstantKeyValue(8) 'set the variance to obtain 1-beta

                QmAccType = .AccType

                ' AccType decides what Ta means. For 0, Ta is copied into Ta0 as the accrual
                ' length. For ConstantHashValue(1), Ta is copied into Ra0 and Ta0 is solved from
                ' it. Any other value leaves P1 and N as they were on entry, and the final power
                ' uses those values.
                Select Case QmAccType
                    '------------------------------------------------
                    Case 0
                        .Ta0 = .Ta

                        .P1 = ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-.L1 * .Tf) / (.L1 * .Ta0) *
                            (ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-.Ta0 * .L1))
                        ' N is rounded up so that N times P1 is at least E1; for example, E1 =
                        ' 65.2 and P1 = 0.4 give N = 163. Ra0 is then derived from that rounded N.
                        .N = Math.Ceiling(.E1 / .P1)
                        .Ra0 = (.N / .Ta0)

                    Case ConstantTable2.ConstantHashValue(1)
                        .Ra0 = .Ta

                        ' ksimp returns through its last ByRef argument, so this call must set Ta0
                        ' before P1 is formed from it. When ksimp converges, Ra0 times Ta0 times
                        ' P1 equals E1, so N = Ceiling(E1/P1) comes out as Ra0 times Ta0 rounded
                        ' up.
                        ksimp(.L1, .Tf, .Ra0, .E1, .Ta0)

                        .P1 = ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-.L1 * .Tf) / (.L1 * .Ta0) *
                            (ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-.Ta0 * .L1))
                        .N = Math.Ceiling(.E1 / .P1)

                End Select

                ' Power is rebuilt from the rounded N as |TauL| times the square root of N*P1,
                ' less z_alp, passed through the normal CDF. For example, L1/L0 = 0.5 gives |TauL|
                ' ≈ 0.693, and N*P1 = 40 gives 0.693 × 6.32 ≈ 4.38 before z_alp is subtracted.
                Dim PowerTrial As Double = Math.Abs(TauL) * Math.Sqrt(.N * .P1) - z_alp
                .PowerTrial = ApproximationMath.StandardNormalCdf(PowerTrial)
                Exit Sub

            End If

            ' This is reached only when L0 or L1 fails the guard at the top, because the success
            ' path leaves through the Exit Sub above.
            .PowerTrial = ConstantTable2.ConstantKeyValue(5)
            .N = ConstantTable2.ConstantKeyValue(9)

        End With

    End Sub
    ''' <summary>
    ''' Works the other way from LogRank1Sd: N is taken as given, E1 is derived as N*P1, and the
    ''' power for that N is returned in PowerTrial. Power and z_bet play no part here. On a failed
    ''' rate guard only PowerTrial is reset, and N is left unchanged.
    ''' </summary>
    Private Sub LogRank1Sd_Simp(ByRef ApnLp As PowerTypes.LogRank1SdType)
        Dim QmAccType As Integer
        '-------------------------------------------------------
        ' set the output variables
        With ApnLp

            If .L1 > ConstantTable2.ConstantKeyValue(5) And .L0 > ConstantTable2.ConstantKeyValue(5) Then

                Dim TauL As Double 'natural log of the hazard-ratio

                TauL = Math.Log(.L1 / .L0)

                Dim lpsen As Double = ConstantTable2.ConstantKeyValue(0)

                If .AltHypo = ConstantTable2.ConstantHashValue(12) Then lpsen = ConstantTable2.ConstantKeyValue(8)

                Dim z_alp As Double 'z_{alpha}, with alpha the significance

                Dim p_alp As Double = ConstantTable2.ConstantKeyValue(0) - .Alpha / lpsen

                z_alp = ApproximationMath.StandardNormalQuantile(p_alp)

                QmAccType = .AccType

                Select Case QmAccType
                    '------------------------------------------------
                    Case 0
                        .Ta0 = .Ta
                        ' For AccType 0, Ra0 follows from N over Ta0; for example, N 200 and Ta 10
                        ' give Ra0 20.
                        .Ra0 = .N / .Ta0
                        .P1 = ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-.L1 * .Tf) / (.L1 * .Ta0) *
                           (ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-.Ta0 * .L1))
                        .E1 = .N * .P1
                    Case ConstantTable2.ConstantHashValue(1)
                        .Ra0 = .Ta
                        ' Here Ta is copied into Ra0 and the length follows directly as N over
                        ' Ra0; for example, N 200 and Ta 20 give Ta0 10. Because N is known, no
                        ' call to ksimp is needed.
                        .Ta0 = .N / .Ra0
                        .P1 = ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-.L1 * .Tf) / (.L1 * .Ta0) *
                           (ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-.Ta0 * .L1))
                        .E1 = .N * .P1

                End Select
                ' This is the same power formula as in LogRank1Sd, applied to the given N without
                ' rounding.
                Dim PowerTrial As Double = Math.Abs(TauL) * Math.Sqrt(.N * .P1) - z_alp
                .PowerTrial = ApproximationMath.StandardNormalCdf(PowerTrial)
                Exit Sub
                '--------------------------------------------------------
            End If

            .PowerTrial = ConstantTable2.ConstantKeyValue(5)

        End With

    End Sub
    ''' <summary>
    ''' Finds an xkap at which powsimp is near zero, in two stages that each run at most
    ''' ConstantHashValue(32) passes. First an upper bound kr is grown from tp, then the interval
    ''' from kl to kr is bisected. The answer is written only to xkap, so if no pass meets the
    ''' tolerance, xkap holds the last midpoint tried.
    ''' </summary>
    Private Sub ksimp(ByVal xlm As Double, ByVal tp As Double, ByVal xr As Double, ByVal nus As Double, ByRef xkap As Double)
        'solves kappa = result variable

        Dim kl, kr, xrest As Double
        Dim iKhu, iKl, iKr As Integer

        ' kl begins at ConstantKeyValue(5) and the expansion loop does not move it, so the bracket
        ' runs from ConstantKeyValue(5) to kr.
        kl = ConstantTable2.ConstantKeyValue(5)
        kr = tp
        iKhu = ConstantTable2.ConstantHashValue(32)

        ' kr starts at tp and is multiplied by ConstantKeyValue(8) on each pass until powsimp at
        ' kr exceeds ConstantKeyValue(5). If no pass succeeds, bisection still runs on the last kr
        ' reached.
        For iKl = 1 To iKhu

            If powsimp(xlm, tp, xr, nus, kr) > ConstantTable2.ConstantKeyValue(5) Then

                Exit For

            Else

                kr *= ConstantTable2.ConstantKeyValue(8)

            End If

        Next iKl

        ' Each pass evaluates powsimp at (kl+kr)/ConstantKeyValue(8) and replaces one end of the
        ' bracket with that point.
        For iKr = 1 To iKhu

            xkap = (kl + kr) / ConstantTable2.ConstantKeyValue(8)

            xrest = powsimp(xlm, tp, xr, nus, xkap)

            ' The loop stops as soon as the residual is within ConstantKeyValue(206) of zero; xkap
            ' then already holds the midpoint that met the tolerance.
            If (Math.Abs(xrest) < ConstantTable2.ConstantKeyValue(206)) Then Exit For

            ' A positive residual moves the upper end down and any other residual moves the lower
            ' end up. This treats powsimp as below zero to the left of the root and above zero to
            ' the right of it, matching how kr was chosen.
            If xrest > ConstantTable2.ConstantKeyValue(5) Then

                kr = xkap

            Else

                kl = xkap

            End If

        Next iKr

    End Sub
    ''' <summary>
    ''' Returns the gap between the two sides of xr*xkap*P1 = nus after multiplying through by
    ''' xlm/xr, where P1 is the expression LogRank1Sd builds from xlm as L1, tp as Tf and xkap as
    ''' Ta0. A zero result means that accrual of length xkap at xr gives exactly nus for N*P1.
    ''' </summary>
    Private Function powsimp(ByVal xlm As Double, ByVal tp As Double, ByVal xr As Double, ByVal nus As Double, ByVal xkap As Double) As Double
        Return xlm * xkap - Math.Exp(-xlm * tp) * (ConstantTable2.ConstantKeyValue(0) - Math.Exp(-xlm * xkap)) - nus * xlm / xr
    End Function

End Module
