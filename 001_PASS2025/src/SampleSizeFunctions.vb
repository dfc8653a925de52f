''' <summary>
''' Computes trial size and power for a two-group comparison held in a PowerTypes.LogRank1SdType
''' record. LoadParameters copies one column of a values matrix into the record. When the solve mode
''' asks for it, LoadParameters also turns the pair of rates, medians or survival values that was
''' entered into the full set of L0, L1, HR, medians and survival values, and writes these back into
''' that column. ComputeSampleSize then calls ComputeMoments, which fills Mu and Sigma2 by numerical
''' integration, and uses them to size N. ComputePower re-runs ComputeMoments and turns N into
''' PowerTrial and the expected event count E1. SolveBoundary separately inverts a bivariate
''' integral by bisection.
''' </summary>
Module SampleSizeFunctions

    ''' <summary>
    ''' Finds the value of the sixth argument of the mode-22 bivariate integral at which the
    ''' integral equals target, stopping once the search bracket is narrower than tolerance. A
    ''' target at or beyond either bracket end returns the opposite end. A target above the key-30
    ''' table value uses a closed form instead of searching.
    ''' </summary>
    Private Function SolveBoundary(target As Double, tolerance As Double) As Double
        If (target <= ConstantTable2.ConstantKeyValue(5)) Then
            SolveBoundary = ConstantTable2.ConstantKeyValue(0)
        ElseIf (target >= ConstantTable2.ConstantKeyValue(0)) Then
            SolveBoundary = ConstantTable2.ConstantKeyValue(5)
        ElseIf (target > ConstantTable2.ConstantKeyValue(30)) Then
            Dim c As Double = ConstantTable2.ConstantKeyValue(31)
            ' The closed form is c times one minus target, written as c − c·target; with c = 2 as
            ' an example, a target of 0.9 gives 0.2.
            SolveBoundary = c - c * target
        Else
            ' The bracket starts at the same two table values used for the boundary checks above,
            ' with low at the key-5 end.
            Dim low As Double = ConstantTable2.ConstantKeyValue(5)
            Dim high As Double = ConstantTable2.ConstantKeyValue(0)
            Dim mid As Double
            For g As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(149)
                mid = (low + high) / ConstantTable2.ConstantKeyValue(8)
                ' The search treats the integral as falling while mid rises: a value above target
                ' moves low up to mid, and any other value brings high down to mid. Every argument
                ' other than the mode and mid is a fixed table value, so only mid changes between
                ' iterations.
                If (CDbl(NumericalMethods.IntegrateBivariate(ConstantTable2.ConstantHashValue(22), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(0), mid, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9))) > target) Then low = mid Else high = mid
                ' Once the bracket is narrower than tolerance, the loop counter is overwritten
                ' with the key-541 table value, and that value decides whether the For loop stops
                ' early. If the bracket never narrows enough, the loop runs to its key-149 bound.
                If (Math.Abs(high - low) < tolerance) Then g = ConstantTable2.ConstantHashValue(541)
            Next g
            ' Returns the last midpoint computed, not the final low or high, so the answer can sit
            ' up to one bracket width from the root.
            SolveBoundary = mid
        End If
    End Function


    ''' <summary>
    ''' Fills p from one column of values; each row index is a fixed table key for alpha, power, the
    ''' two times, N, Theta0, Rho or V. p.SolveFor and p.LinType are read from p, not from values,
    ''' so the caller must set them before the call.
    ''' </summary>
    Private Sub LoadParameters(column As Integer, ByRef p As PowerTypes.LogRank1SdType, ByRef values As Double(,))
        Dim solveFor As Integer, linType As Integer

        p.Finish = ConstantTable2.ConstantHashValue(0)
        p.iter = ConstantTable2.ConstantHashValue(0)
        p.Alpha = values(ConstantTable2.ConstantHashValue(2), column)
        p.Power = values(ConstantTable2.ConstantHashValue(1), column)
        p.Ta = values(ConstantTable2.ConstantHashValue(7), column)
        p.Tf = values(ConstantTable2.ConstantHashValue(15), column)
        ' Total study time: Ta 2 and Tf 3 give T 5.
        p.T = p.Ta + p.Tf
        p.N = values(ConstantTable2.ConstantHashValue(12), column)
        p.Theta0 = values(ConstantTable2.ConstantHashValue(66), column)
        p.Rho = values(ConstantTable2.ConstantHashValue(458), column)
        p.V = values(ConstantTable2.ConstantHashValue(25), column)
        solveFor = p.SolveFor

        ' Only these two solve modes derive the rate block. In any other mode, HR, the rates, the
        ' medians and the survival values keep whatever p held, and none of them is written back.
        If (solveFor = ConstantTable2.ConstantHashValue(1)) OrElse (solveFor = ConstantTable2.ConstantHashValue(12)) Then
            ' Each derived field is first set to the key-9 value. Any quantity whose source fails
            ' a key-5 check below is therefore left at that value, and a LinType outside 0 to 5
            ' leaves all of them there.
            p.HR = ConstantTable2.ConstantKeyValue(9)
            p.L0 = ConstantTable2.ConstantKeyValue(9)
            p.L1 = ConstantTable2.ConstantKeyValue(9)
            p.M0 = ConstantTable2.ConstantKeyValue(9)
            p.M1 = ConstantTable2.ConstantKeyValue(9)
            p.S0 = ConstantTable2.ConstantKeyValue(9)
            p.S1 = ConstantTable2.ConstantKeyValue(9)
            linType = p.LinType

            ' LinType names the pair held in the rows keyed 8 and 6: 0 holds L0 and L1, 1 holds L0
            ' and HR, 2 holds M0 and M1, 3 holds M0 and HR, 4 holds S0 and S1, and 5 holds S0 and
            ' HR. Each case derives the rest of the block from its pair.
            Select Case linType
                Case 0
                    p.L0 = values(ConstantTable2.ConstantHashValue(8), column)
                    p.L1 = values(ConstantTable2.ConstantHashValue(6), column)
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5) And p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        ' Example: L0 0.5 and L1 0.4 give HR 0.8, provided both pass the key-5
                        ' check.
                        p.HR = p.L1 / p.L0
                    End If
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5)) Then
                        ' Median and rate are inverses through the log of the key-8 value: M is
                        ' that log divided by L, and cases 2 and 3 apply the same relation
                        ' backwards.
                        p.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / p.L0
                    End If
                    If (p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / p.L1
                    End If
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.S0 = Math.Exp(-p.L0)
                    End If
                    If (p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.S1 = Math.Exp(-p.L1)
                    End If

                Case 1
                    p.L0 = values(ConstantTable2.ConstantHashValue(8), column)
                    p.HR = values(ConstantTable2.ConstantHashValue(6), column)
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5) And p.HR > ConstantTable2.ConstantKeyValue(5)) Then
                        ' Example: L0 0.5 with HR 0.8 gives L1 0.4, and the checks that follow
                        ' then fill M1 and S1 from this derived L1.
                        p.L1 = p.L0 * p.HR
                    End If
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / p.L0
                    End If
                    If (p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / p.L1
                    End If
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.S0 = Math.Exp(-p.L0)
                    End If
                    If (p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.S1 = Math.Exp(-p.L1)
                    End If

                Case 2
                    p.M0 = values(ConstantTable2.ConstantHashValue(8), column)
                    p.M1 = values(ConstantTable2.ConstantHashValue(6), column)
                    If (p.M0 > ConstantTable2.ConstantKeyValue(5)) Then
                        Dim median0 As Double = p.M0
                        If (median0 > ConstantTable2.ConstantKeyValue(5)) Then
                            p.L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / median0
                        End If
                    End If
                    If (p.M1 > ConstantTable2.ConstantKeyValue(5)) Then
                        Dim median1 As Double = p.M1
                        If (median1 > ConstantTable2.ConstantKeyValue(5)) Then
                            p.L1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / median1
                        End If
                    End If
                    ' HR can only be formed after both rates have been recovered from the medians,
                    ' so this check has to follow the two conversions above.
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5) And p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.HR = p.L1 / p.L0
                    End If
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.S0 = Math.Exp(-p.L0)
                    End If
                    If (p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.S1 = Math.Exp(-p.L1)
                    End If

                Case 3
                    p.M0 = values(ConstantTable2.ConstantHashValue(8), column)
                    p.HR = values(ConstantTable2.ConstantHashValue(6), column)
                    If (p.M0 > ConstantTable2.ConstantKeyValue(5)) Then
                        Dim median0 As Double = p.M0
                        If (median0 > ConstantTable2.ConstantKeyValue(5)) Then
                            p.L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / median0
                        End If
                    End If
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5) And p.HR > ConstantTable2.ConstantKeyValue(5)) Then
                        p.L1 = p.L0 * p.HR
                    End If
                    If (p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / p.L1
                    End If
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.S0 = Math.Exp(-p.L0)
                    End If
                    If (p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.S1 = Math.Exp(-p.L1)
                    End If

                Case 4
                    p.S0 = values(ConstantTable2.ConstantHashValue(8), column)
                    p.S1 = values(ConstantTable2.ConstantHashValue(6), column)
                    ' Survival inputs need a time point; unless T0 passes the key-5 check, both
                    ' rates and HR stay at the key-9 value.
                    If (p.S0 > ConstantTable2.ConstantKeyValue(5) And p.S1 > ConstantTable2.ConstantKeyValue(5) And p.T0 > ConstantTable2.ConstantKeyValue(5)) Then
                        Dim time As Double = ConstantTable2.ConstantKeyValue(5)
                        If (p.T0 > ConstantTable2.ConstantKeyValue(5)) Then
                            time = p.T0
                        End If
                        If (time > ConstantTable2.ConstantKeyValue(5)) Then
                            ' The rate is recovered from survival at time T0: S0 equal to exp(−1)
                            ' with T0 of 2 gives L0 0.5.
                            p.L0 = -Math.Log(p.S0) / time
                            p.L1 = -Math.Log(p.S1) / time
                            If (p.L0 > ConstantTable2.ConstantKeyValue(5) And p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                                p.HR = p.L1 / p.L0
                            Else
                                p.HR = ConstantTable2.ConstantKeyValue(9)
                            End If
                        End If
                    End If
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5) And p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.HR = p.L1 / p.L0
                    End If
                    ' S0 and S1 were the inputs in this case, so only the medians are derived
                    ' here.
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / p.L0
                    End If
                    If (p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / p.L1
                    End If

                Case 5
                    p.S0 = values(ConstantTable2.ConstantHashValue(8), column)
                    p.HR = values(ConstantTable2.ConstantHashValue(6), column)
                    If (p.S0 > ConstantTable2.ConstantKeyValue(5) And p.HR > ConstantTable2.ConstantKeyValue(5) And p.T0 > ConstantTable2.ConstantKeyValue(5)) Then
                        Dim time As Double = ConstantTable2.ConstantKeyValue(5)
                        If (p.T0 > ConstantTable2.ConstantKeyValue(5)) Then
                            time = p.T0
                        End If
                        If (time > ConstantTable2.ConstantKeyValue(5)) Then
                            p.L0 = -Math.Log(p.S0) / time
                        End If
                    End If
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5) And p.HR > ConstantTable2.ConstantKeyValue(5)) Then
                        p.L1 = p.L0 * p.HR
                    End If
                    If (p.L1 > ConstantTable2.ConstantKeyValue(5) And p.T0 > ConstantTable2.ConstantKeyValue(5)) Then
                        ' S1 is evaluated at T0 from the derived rate, the same time point used to
                        ' take L0 from S0.
                        p.S1 = Math.Exp(-p.L1 * p.T0)
                    End If
                    If (p.L0 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / p.L0
                    End If
                    If (p.L1 > ConstantTable2.ConstantKeyValue(5)) Then
                        p.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / p.L1
                    End If

            End Select

            ' The derived values go back into fixed rows of the same column; values is an array,
            ' so the caller sees these writes.
            values(ConstantTable2.ConstantHashValue(3), column) = p.HR
            values(ConstantTable2.ConstantHashValue(120), column) = p.L0
            values(ConstantTable2.ConstantHashValue(31), column) = p.M0
            values(ConstantTable2.ConstantHashValue(18), column) = p.S0
            values(ConstantTable2.ConstantHashValue(4), column) = p.L1
            values(ConstantTable2.ConstantHashValue(48), column) = p.M1
            values(ConstantTable2.ConstantHashValue(67), column) = p.S1
            ' E1 is not set in this routine, so this writes whatever expected event count p
            ' already carried, such as one left by an earlier ComputePower.
            values(ConstantTable2.ConstantHashValue(121), column) = p.E1
        End If

        ' Old1 and Old2 are reset on every call, whatever the solve mode.
        p.Old1 = ConstantTable2.ConstantKeyValue(9)
        p.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub


    ''' <summary>
    ''' Sizes the trial only when both rates pass the key-5 check. Otherwise N is set to the key-9
    ''' value and PowerTrial to the key-5 value.
    ''' </summary>
    Private Sub ComputeSampleSize(ByRef p As PowerTypes.LogRank1SdType)
        Dim zAlpha As Double, zBeta As Double

        If (p.L1 > ConstantTable2.ConstantKeyValue(5) And p.L0 > ConstantTable2.ConstantKeyValue(5)) Then
            Dim sides As Double = ConstantTable2.ConstantKeyValue(0)
            ' sides defaults to the key-0 value and becomes the key-8 value when AltHypo matches
            ' key 12, and alpha is divided by sides before the quantile is taken. ComputePower
            ' repeats the same rule, so the two must stay in step.
            If (p.AltHypo = ConstantTable2.ConstantHashValue(12)) Then sides = ConstantTable2.ConstantKeyValue(8)
            Dim alphaTail As Double = ConstantTable2.ConstantKeyValue(0) - p.Alpha / sides

            zAlpha = ApproximationMath.StandardNormalQuantile(alphaTail)
            zBeta = ApproximationMath.StandardNormalQuantile(p.Power)
            ' Ta0 records the Ta value used for this sizing.
            p.Ta0 = p.Ta
            ' This call must come before the formula below, which reads the Mu and Sigma2 it
            ' fills.
            ComputeMoments(p)
            ' N is Sigma2 times the sum of the two quantiles raised to the key-8 power, divided on
            ' the next line by Mu raised to the same power.
            p.N = p.Sigma2 * (zAlpha + zBeta) ^ ConstantTable2.ConstantKeyValue(8)
            p.N /= p.Mu ^ ConstantTable2.ConstantKeyValue(8)
            ' Rounds up so the size never falls below the formula's value: 37.2 becomes 38.
            p.N = Math.Ceiling(p.N)
            ' Power is re-evaluated at the rounded N, so PowerTrial reflects the whole-number size
            ' that is reported rather than the requested power.
            ComputePower(p)
        Else
            p.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            p.N = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub


    ''' <summary>
    ''' Fills p.Mu and p.Sigma2 by numerical integration over the span from the key-5 value to Ta +
    ''' Tf, using L0, L1, Ta, Tf and V; callers read both fields after it returns.
    ''' </summary>
    Private Sub ComputeMoments(ByRef p As PowerTypes.LogRank1SdType)
        Dim partialTerm As Double, variance1 As Double, variance0 As Double
        Dim lowerLimit As Double, upperLimit As Double, covariance As Double

        Dim total As Double = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(23), ConstantTable2.ConstantKeyValue(5), p.Ta + p.Tf, p.L0, p.L1, p.Ta, p.Tf, p.V, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9)))

        partialTerm = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(21), p.Tf, p.Ta + p.Tf, p.L0, p.L1, p.Ta, p.Tf, p.V, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9)))
        ' Mu is the full-span integral minus the integral from Tf to Ta + Tf divided by Ta, so Ta
        ' must be nonzero.
        p.Mu = total - partialTerm / p.Ta
        variance1 = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantKeyValue(5), p.Ta + p.Tf, p.L1, p.Ta, p.Tf, p.V, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9)))
        ' Uses the same integrand mode as variance1 but with L0 in place of L1, so the two group
        ' terms differ only in their rate.
        variance0 = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantKeyValue(5), p.Ta + p.Tf, p.L0, p.Ta, p.Tf, p.V, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9)))
        lowerLimit = ConstantTable2.ConstantKeyValue(5)
        upperLimit = p.Ta + p.Tf
        ' The cross term is a bivariate integral over the full span on both axes, and it is the
        ' only moment that uses Theta0.
        covariance = CDbl(NumericalMethods.IntegrateBivariate(ConstantTable2.ConstantHashValue(110), lowerLimit, upperLimit, lowerLimit, upperLimit, p.L0, p.L1, p.Theta0, p.Ta, p.Tf, p.V, ConstantTable2.ConstantKeyValue(9)))
        ' Sigma2 is the two group terms minus a key-8 multiple of the cross term; ComputePower
        ' takes its absolute value before the square root.
        p.Sigma2 = variance1 + variance0 - ConstantTable2.ConstantKeyValue(8) * covariance
    End Sub


    ''' <summary>
    ''' Turns the current N into PowerTrial and the expected event count E1. It calls ComputeMoments
    ''' itself, so its result follows any change to N or the rates even when it is called on its
    ''' own.
    ''' </summary>
    Private Sub ComputePower(ByRef p As PowerTypes.LogRank1SdType)
        Dim zAlpha As Double, events1 As Double, events0 As Double, sd As Double, z As Double

        Call ComputeMoments(p)

        If (p.L1 > ConstantTable2.ConstantKeyValue(5) And p.L0 > ConstantTable2.ConstantKeyValue(5)) Then
            Dim sides As Double = ConstantTable2.ConstantKeyValue(0)
            If (p.AltHypo = ConstantTable2.ConstantHashValue(12)) Then sides = ConstantTable2.ConstantKeyValue(8)
            Dim alphaTail As Double = ConstantTable2.ConstantKeyValue(0) - p.Alpha / sides

            zAlpha = ApproximationMath.StandardNormalQuantile(alphaTail)
            ' Event fraction for group 1, built from L1, Ta and Tf; L1 and Ta appear as a product
            ' in a denominator, so both must be nonzero, and the rate check above covers L1.
            events1 = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-p.L1 * p.Tf) / (p.L1 * p.Ta) * (ConstantTable2.ConstantKeyValue(0) - Math.Exp(-p.Ta * p.L1))
            events0 = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-p.L0 * p.Tf) / (p.L0 * p.Ta) * (ConstantTable2.ConstantKeyValue(0) - Math.Exp(-p.Ta * p.L0))
            ' Example: N 100 with event fractions 0.3 and 0.4 gives E1 70.
            p.E1 = p.N * (events1 + events0)
            ' Math.Abs keeps Math.Sqrt from returning NaN when Sigma2 is negative.
            sd = Math.Sqrt(Math.Abs(p.Sigma2))
            ' Example: N 100, |Mu| 0.3, sd 1 and zAlpha 1.96 give z = 10 × 0.3 − 1.96 = 1.04,
            ' which the next line passes to the normal CDF.
            z = Math.Sqrt(p.N) * Math.Abs(p.Mu) / sd - zAlpha
            p.PowerTrial = ApproximationMath.StandardNormalCdf(z)
        Else
            p.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub


    ''' <summary>
    ''' Every member has an explicit integer, and the listing is not in numeric order: Rho is 22 yet
    ''' appears before Sigma at 10, and no member takes 23.
    ''' </summary>
    Private Enum ParameterKind As Integer
        Unspecified = 0
        Power = 1
        Alpha = 2
        N = 3
        Lambda0 = 4
        Lambda1 = 5
        Theta = 6
        Ta = 7
        Tf = 8
        V = 9
        Rho = 22
        Sigma = 10
        Mu = 11
        M2 = 12
        M1 = 13
        S2 = 14
        S1 = 15
        Sigma2 = 16
        Ta0 = 17
        Shape = 18
        Scale = 19
        Nabla = 20
        Gamma = 21
        H0 = 24
        H1 = 25
        Eta = 26
        Kappa = 27
    End Enum

End Module
