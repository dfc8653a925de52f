''' <summary>
''' Computes and searches sample sizes for a two-group power calculation held in a
''' PowerTypes.AnderGillDType record. LoadDesign fills the record from one column of a parameter
''' grid. ComputePowerTrial turns the record's moments, group shares and bounds into a
''' normal-approximation power. SearchN1 and SearchN2 call ComputePowerTrial over and over on a deep
''' copy, first widening and then bisecting one group size until the required Power is met.
''' GammaTerm and GammaTermDifference supply the incomplete-gamma pieces for the nonzero-Delta
''' branch. Row indices and numeric constants all come from ConstantTable2 lookups.
''' </summary>
Module PipeSolver
    ''' <summary>
    ''' Values are given explicitly and are not contiguous (15, 20 and 23 are absent, and Column21
    ''' is listed after Column22), so a member's place in the list does not give its value.
    ''' </summary>
    Private Enum ParameterIndex
        Column0 = 0
        Power = 1
        Alpha = 2
        Column3 = 3
        Column4 = 4
        Column5 = 5
        Column6 = 6
        Column7 = 7
        Column8 = 8
        K = 9
        Column10 = 10
        Column11 = 11
        Column12 = 12
        Column13 = 13
        Column14 = 14
        Column16 = 16
        Column17 = 17
        Column18 = 18
        T = 19
        Column22 = 22
        Column21 = 21
        H0 = 24
        H1 = 25
        N = 26
        N1 = 27
        Column28 = 28
        R = 29
        Column30 = 30
    End Enum

    ''' <summary>
    ''' Copies one column of values into design, finding each row through
    ''' ConstantTable2.ConstantHashValue rather than by literal index. UseR is not set here, so the
    ''' caller must set it first. If UseR is not 0, 1 or 2, N1 and N2 keep whatever the record
    ''' already held. The values array is only read, even though it is passed ByRef.
    ''' </summary>
    Private Sub LoadDesign(column As Integer, ByRef design As PowerTypes.AnderGillDType, ByRef values As Double(,))
        design.Finish = ConstantTable2.ConstantHashValue(0)
        design.iter = ConstantTable2.ConstantHashValue(0)
        design.Alpha = values(ConstantTable2.ConstantHashValue(2), column)
        design.Power = values(ConstantTable2.ConstantHashValue(1), column)
        design.Ta = values(ConstantTable2.ConstantHashValue(48), column)
        design.Tf = values(ConstantTable2.ConstantHashValue(18), column)
        ' T is the sum of the two durations, for example Ta = 2 and Tf = 3 give T = 5.
        ' ComputePowerTrial relies on T, not just Tf.
        design.T = design.Ta + design.Tf
        design.ThetaL = values(ConstantTable2.ConstantHashValue(8), column)
        design.ThetaU = values(ConstantTable2.ConstantHashValue(6), column)
        design.Theta1 = values(ConstantTable2.ConstantHashValue(24), column)
        design.Phi1 = values(ConstantTable2.ConstantHashValue(3), column)
        design.Phi2 = values(ConstantTable2.ConstantHashValue(31), column)
        design.Psi = values(ConstantTable2.ConstantHashValue(4), column)
        design.K = values(ConstantTable2.ConstantHashValue(25), column)
        design.Delta = values(ConstantTable2.ConstantHashValue(15), column)
        ' read in initial sample sizes
        Select Case design.UseR
            ' In case 0, both group sizes are read directly. N1 is raised to at least the table
            ' constant at key 0, and N2 is taken as stored.
            Case 0
                design.N1 = values(ConstantTable2.ConstantHashValue(12), column)
                If design.N1 < ConstantTable2.ConstantKeyValue(0) Then design.N1 = ConstantTable2.ConstantKeyValue(0)
                design.N2 = values(ConstantTable2.ConstantHashValue(7), column)
            ' In case 1, the N2 row holds a ratio. For example, N1 = 20 and a ratio of 1.5 give N2
            ' = Ceiling(30) = 30.
            Case 1
                design.N1 = values(ConstantTable2.ConstantHashValue(12), column)
                If design.N1 < ConstantTable2.ConstantKeyValue(0) Then design.N1 = ConstantTable2.ConstantKeyValue(0)
                design.N2 = Math.Ceiling(design.N1 * values(ConstantTable2.ConstantHashValue(7), column))
            ' In case 2, the N1 row holds a total and the N2 row holds a share of it scaled by
            ' table key 10. N1 is the rounded-up share, and N2 is the absolute remainder, so N1 +
            ' N2 gives back the total unless the floor on N1 raised it.
            Case 2
                design.N1 = Math.Ceiling(values(ConstantTable2.ConstantHashValue(12), column) * values(ConstantTable2.ConstantHashValue(7), column) / ConstantTable2.ConstantKeyValue(10))
                If design.N1 < ConstantTable2.ConstantKeyValue(0) Then design.N1 = ConstantTable2.ConstantKeyValue(0)
                design.N2 = Math.Abs(values(ConstantTable2.ConstantHashValue(12), column) - design.N1)
        End Select
        ' Continuing the case 1 example, N = 50 and P1 = 20 / 50 = 0.4. If N is zero, the Double
        ' division yields NaN or Infinity, not an exception.
        design.N = design.N1 + design.N2
        design.P1 = design.N1 / design.N
        design.P0 = ConstantTable2.ConstantKeyValue(0) - design.P1
        design.Old1 = ConstantTable2.ConstantKeyValue(9)
        design.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Reads N1, N2, K, Psi, Delta, Ta, Tf, T, Theta1, ThetaL, ThetaU, Phi1, Phi2 and Alpha. It
    ''' writes only N and PowerTrial back, so the search routines can call it repeatedly after
    ''' changing a group size.
    ''' </summary>
    Private Sub ComputePowerTrial(ByRef design As PowerTypes.AnderGillDType)
        Dim nullMean As Double
        Dim nullSecond As Double
        Dim altMean As Double
        Dim altSecond As Double
        Dim meanProspective As Double
        Dim meanRetrospective As Double
        Dim varProspective As Double
        Dim varRetrospective As Double
        Dim twoK As Double
        Dim twoKPlus1 As Double
        Dim kPlus1 As Double
        Dim psiSquared As Double
        Dim groupShare1 As Double
        Dim groupShare0 As Double
        Dim totalVariance As Double
        Dim zAlpha As Double
        Dim lowerZ As Double
        Dim upperZ As Double
        Dim confidence As Double
        Dim deltaT As Double
        Dim deltaTf As Double
        Dim deltaPowK As Double
        Dim deltaPowTwoK As Double
        Dim gammaK As Double
        Dim gammaTwoK As Double
        Dim retroScale1 As Double
        Dim retroScale2 As Double
        Dim retroScale3 As Double
        Dim retroScale4 As Double
        Dim diffK As Double
        Dim diffKPlus1 As Double
        Dim diffTwoK As Double
        Dim diffTwoKPlus1 As Double
        Dim upperPart As Double
        Dim lowerPart As Double
        Dim term1 As Double
        Dim term2 As Double
        Dim term3 As Double
        Dim term4 As Double
        ' N is recomputed here, so callers need not keep N in step with N1 and N2 before calling.
        design.N = design.N1 + design.N2
        ' Every accumulator starts at table key 5. When the Ta test below fails, the retrospective
        ' parts stay at this start value.
        nullMean = ConstantTable2.ConstantKeyValue(5)
        nullSecond = ConstantTable2.ConstantKeyValue(5)
        altMean = ConstantTable2.ConstantKeyValue(5)
        altSecond = ConstantTable2.ConstantKeyValue(5)
        meanProspective = ConstantTable2.ConstantKeyValue(5)
        meanRetrospective = ConstantTable2.ConstantKeyValue(5)
        varProspective = ConstantTable2.ConstantKeyValue(5)
        varRetrospective = ConstantTable2.ConstantKeyValue(5)
        twoK = design.K + design.K
        twoKPlus1 = twoK + ConstantTable2.ConstantKeyValue(0)
        kPlus1 = design.K + ConstantTable2.ConstantKeyValue(0)
        psiSquared = design.Psi * design.Psi
        ' The branch chooses between incomplete-gamma forms, used when Delta differs from key 5,
        ' and closed-form powers of the durations.
        If design.Delta <> ConstantTable2.ConstantKeyValue(5) Then
            deltaT = design.Delta * design.T
            deltaTf = design.Delta * design.Tf
            deltaPowK = design.Delta ^ design.K
            deltaPowTwoK = design.Delta ^ twoK
            gammaK = GammaTerm(design.K, deltaTf)
            gammaTwoK = GammaTerm(twoK, deltaTf)
            ' first a prospective part
            meanProspective = gammaK * design.Psi * design.K / deltaPowK
            varProspective = gammaTwoK * psiSquared * design.K / deltaPowTwoK
            ' next a retrospective part
            If design.Ta > ConstantTable2.ConstantKeyValue(5) Then
                ' This part is computed only when Ta exceeds key 5, which also keeps the divisions
                ' by Ta below away from that value. Each moment is a T-weighted gamma difference
                ' minus the next-order difference, both taken between Delta·Tf and Delta·T.
                retroScale1 = design.T * design.Psi * design.K / (design.Ta * deltaPowK)
                retroScale2 = design.Psi * design.K / (design.Ta * design.Delta ^ kPlus1)
                diffK = GammaTermDifference(design.K, deltaT, deltaTf)
                diffKPlus1 = GammaTermDifference(kPlus1, deltaT, deltaTf)
                meanRetrospective = retroScale1 * diffK - retroScale2 * diffKPlus1
                retroScale3 = design.T * psiSquared * design.K / (design.Ta * deltaPowTwoK)
                retroScale4 = psiSquared * design.K / (design.Ta * design.Delta ^ twoKPlus1)
                diffTwoK = GammaTermDifference(twoK, deltaT, deltaTf)
                diffTwoKPlus1 = GammaTermDifference(twoKPlus1, deltaT, deltaTf)
                varRetrospective = retroScale3 * diffTwoK - retroScale4 * diffTwoKPlus1
            End If
        Else
            ' This branch has the same structure as the one above, with gamma integrals replaced
            ' by plain powers of T and Tf.
            meanProspective = design.Psi * design.Tf ^ design.K
            varProspective = psiSquared * design.Tf ^ twoK / ConstantTable2.ConstantKeyValue(8)
            If design.Ta > ConstantTable2.ConstantKeyValue(5) Then
                upperPart = design.T * design.Psi / design.Ta * (design.T ^ design.K - design.Tf ^ design.K)
                lowerPart = design.Psi * design.K / (design.Ta * kPlus1) * (design.T ^ kPlus1 - design.Tf ^ kPlus1)
                meanRetrospective = upperPart - lowerPart
                upperPart = design.T * psiSquared / (design.Ta * ConstantTable2.ConstantKeyValue(8)) * (design.T ^ twoK - design.Tf ^ twoK)
                lowerPart = psiSquared * design.K / (design.Ta * twoKPlus1) * (design.T ^ twoKPlus1 - design.Tf ^ twoKPlus1)
                varRetrospective = upperPart - lowerPart
            End If
        End If
        ' The null moments add the two parts, and the alternative moments scale the mean by Theta1
        ' and the second moment by Theta1 squared.
        nullMean = meanProspective + meanRetrospective
        nullSecond = varProspective + varRetrospective
        altMean = design.Theta1 * nullMean
        altSecond = nullSecond * design.Theta1 * design.Theta1
        groupShare1 = design.N1 / design.N
        groupShare0 = ConstantTable2.ConstantKeyValue(0) - groupShare1
        ' Each group contributes the reciprocal of its share times its mean, plus a Phi-weighted
        ' second moment over share times mean squared. A zero share makes the matching terms
        ' infinite.
        term1 = ConstantTable2.ConstantKeyValue(0) / (groupShare1 * altMean)
        term2 = ConstantTable2.ConstantKeyValue(0) / (groupShare0 * nullMean)
        term3 = design.Phi1 * altSecond / (groupShare1 * altMean * altMean)
        term4 = design.Phi2 * nullSecond / (groupShare0 * nullMean * nullMean)
        totalVariance = term1 + term2 + ConstantTable2.ConstantKeyValue(8) * (term3 + term4)
        ' Compute Normal Quantiles
        confidence = ConstantTable2.ConstantKeyValue(0) - design.Alpha
        ' This is the quantile at one minus Alpha, given that key 0 acts as the upper bound that
        ' PowerTrial is clamped to below.
        zAlpha = ApproximationMath.StandardNormalQuantile(confidence)
        ' Both bounds are measured on the log scale from Theta1 and multiplied by Sqrt(N). With
        ' ThetaL < Theta1 < ThetaU, raising N from 25 to 100 doubles both distances, which pushes
        ' lowerZ down and upperZ up. This growth of power with N is what the searches depend on.
        lowerZ = Math.Sqrt(design.N) * (Math.Log(design.ThetaL) - Math.Log(design.Theta1)) / Math.Sqrt(totalVariance) + zAlpha
        upperZ = Math.Sqrt(design.N) * (Math.Log(design.ThetaU) - Math.Log(design.Theta1)) / Math.Sqrt(totalVariance) - zAlpha
        ' Power is the normal probability between the two z bounds.
        design.PowerTrial = ApproximationMath.StandardNormalCdf(upperZ) - ApproximationMath.StandardNormalCdf(lowerZ)
        ' The result is clamped between key 5 and key 0, because CDF(upperZ) − CDF(lowerZ) can
        ' fall below the lower limit when the bounds cross.
        If design.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
            design.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
        If design.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            design.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    ''' <summary>
    ''' Finds the smallest N1 that reaches design.Power, with N2 tied to N1 through groupRatio as
    ''' UseR selects. All probing is done on a deep copy, so design is changed only at the end.
    ''' </summary>
    Private Sub SearchN1(groupRatio As Double, ByRef design As PowerTypes.AnderGillDType)
        ' change the Design parameters to obtain REquired Power via Bisection
        Dim lowN As Double = ConstantTable2.ConstantKeyValue(26)
        Dim highN As Double = ConstantTable2.ConstantKeyValue(19)
        Dim trial As PowerTypes.AnderGillDType
        Dim found As Integer
        Dim lastPower As Double
        Dim doubling As Integer
        Dim halving As Integer
        Dim powerHigh As Double
        Dim powerLow As Double
        Dim lastN1 As Double
        Dim lastN2 As Double
        ' The deep copy keeps the trial values of N1, N2, N and PowerTrial from leaking into the
        ' caller's record while probing.
        trial = CType(WindowHelpers.DeepCopy(design), PowerTypes.AnderGillDType)
        found = ConstantTable2.ConstantHashValue(0)
        lastPower = ConstantTable2.ConstantKeyValue(27)
        ' In the expansion phase, probes run from a start value s and grow geometrically (s, s·m,
        ' s·m², ...) with m = key 20. lowN records the last probe that failed.
        For doubling = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            trial.N1 = highN
            ' groupRatio is a fixed N2 in case 0 and a multiplier in case 1. In case 2 it is a
            ' share of the total, for example N2 = N1·(key10 − r)/r. N2 is always rounded up.
            Select Case trial.UseR
                Case 0
                    trial.N2 = groupRatio
                Case 1
                    trial.N2 = trial.N1 * groupRatio
                Case 2
                    trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - groupRatio) / groupRatio
            End Select
            trial.N2 = Math.Ceiling(trial.N2)
            ComputePowerTrial(trial)
            ' If power stops changing between probes, larger sizes will not help. found stays at
            ' the failure value and the search gives up.
            If lastPower = trial.PowerTrial Then
                found = ConstantTable2.ConstantHashValue(0)
                Exit For
            Else
                lastPower = trial.PowerTrial
            End If
            ' On success, highN is a size known to meet Power, and lowN is the largest one known
            ' to fall short.
            If trial.PowerTrial >= design.Power Then
                highN = trial.N1
                found = ConstantTable2.ConstantHashValue(1)
                Exit For
            Else
                ' The search also gives up once the failing size passes GlobalState.MaxSampleSize.
                highN *= ConstantTable2.ConstantKeyValue(20)
                lowN = trial.N1
                If lowN > GlobalState.MaxSampleSize Then
                    Exit For
                End If
            End If
        Next
        If found = ConstantTable2.ConstantHashValue(1) Then
            powerHigh = ConstantTable2.ConstantKeyValue(20)
            powerLow = ConstantTable2.ConstantKeyValue(27)
            lastN1 = ConstantTable2.ConstantKeyValue(27)
            lastN2 = ConstantTable2.ConstantKeyValue(28)
            ' In the bisection phase, highN always meets Power and lowN never does. Each midpoint
            ' is rounded up to a whole size.
            For halving = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ' cut the range size by half
                trial.N1 = (lowN + highN) / ConstantTable2.ConstantKeyValue(8)
                ' must be an integer
                trial.N1 = Math.Ceiling(trial.N1)
                Select Case trial.UseR
                    Case 0
                        trial.N2 = groupRatio
                    Case 1
                        trial.N2 = trial.N1 * groupRatio
                    Case 2
                        trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - groupRatio) / groupRatio
                End Select
                trial.N2 = Math.Ceiling(trial.N2)
                trial.N = trial.N1 + trial.N2
                ' If rounding produces the same pair as the previous pass, the interval can shrink
                ' no further, so the loop exits.
                If trial.N1 = lastN1 And trial.N2 = lastN2 Then
                    Exit For
                End If
                ComputePowerTrial(trial)
                ' For example, with lowN = 10 and highN = 20 the probe is 15. If it passes, highN
                ' becomes 15; otherwise lowN becomes 15.
                If trial.PowerTrial >= design.Power Then
                    highN = trial.N1
                    powerHigh = trial.PowerTrial
                Else
                    lowN = trial.N1
                    powerLow = trial.PowerTrial
                End If
                ' The loop also stops once the powers at the two ends differ by less than the key
                ' 29 tolerance.
                If powerHigh - powerLow < ConstantTable2.ConstantKeyValue(29) Then ' set to exit with integral parameter
                    Exit For
                End If
                lastN1 = trial.N1
                lastN2 = trial.N2
            Next
            ' The result is the passing end highN. N2 is rebuilt from it, and a final
            ' ComputePowerTrial fills in N and PowerTrial on the caller's record.
            design.N1 = highN
            Select Case design.UseR
                Case 0
                    design.N2 = groupRatio
                Case 1
                    design.N2 = design.N1 * groupRatio
                Case 2
                    design.N2 = design.N1 * (ConstantTable2.ConstantKeyValue(10) - groupRatio) / groupRatio
            End Select
            design.N2 = Math.Ceiling(design.N2)
            ComputePowerTrial(design)
        Else
            ' On failure, the outputs are set to the key 9 marker. N2 is marked only for UseR 1
            ' and 2, because in case 0 it is the fixed groupRatio.
            design.N1 = ConstantTable2.ConstantKeyValue(9)
            design.N = ConstantTable2.ConstantKeyValue(9)
            design.Alpha = ConstantTable2.ConstantKeyValue(9)
            design.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            design.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Select Case design.UseR
                Case 1
                    design.N2 = ConstantTable2.ConstantKeyValue(9)
                Case 2
                    design.N2 = ConstantTable2.ConstantKeyValue(9)
            End Select
        End If
        ' BetaTrial is the complement of PowerTrial unless Power holds the key 9 marker. This
        ' block runs after both branches, so it replaces the BetaTrial set just above.
        If design.Power = ConstantTable2.ConstantKeyValue(9) Then
            design.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        Else
            design.BetaTrial = ConstantTable2.ConstantKeyValue(0) - design.PowerTrial
        End If
    End Sub

    ''' <summary>
    ''' Works like SearchN1 but varies only N2, keeping N1 as loaded. UseR is forced on the caller's
    ''' record before copying, so both design and the copy carry it.
    ''' </summary>
    Private Sub SearchN2(ByRef design As PowerTypes.AnderGillDType)
        ' find the second group size for the desired power via bisection
        Dim lowN As Double = ConstantTable2.ConstantKeyValue(26)
        Dim highN As Double
        Dim trial As PowerTypes.AnderGillDType
        Dim found As Integer
        Dim lastPower As Double
        Dim doubling As Integer
        Dim halving As Integer
        Dim powerHigh As Double
        Dim powerLow As Double
        Dim lastN1 As Double
        Dim lastN2 As Double
        highN = ConstantTable2.ConstantKeyValue(19)
        design.UseR = ConstantTable2.ConstantHashValue(0)
        trial = CType(WindowHelpers.DeepCopy(design), PowerTypes.AnderGillDType)
        found = ConstantTable2.ConstantHashValue(0)
        lastPower = ConstantTable2.ConstantKeyValue(27)
        ' The expansion loop has the same rules as in SearchN1: geometric growth, a stop when
        ' power stops changing, and a stop past GlobalState.MaxSampleSize.
        For doubling = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            trial.N2 = highN
            ComputePowerTrial(trial)
            If lastPower = trial.PowerTrial Then
                found = ConstantTable2.ConstantHashValue(0)
                Exit For
            Else
                lastPower = trial.PowerTrial
            End If
            If trial.PowerTrial >= design.Power Then
                highN = trial.N2
                found = ConstantTable2.ConstantHashValue(1)
                Exit For
            Else
                highN *= ConstantTable2.ConstantKeyValue(20)
                lowN = trial.N2
                If lowN > GlobalState.MaxSampleSize Then
                    Exit For
                End If
            End If
        Next
        If found = ConstantTable2.ConstantHashValue(1) Then
            powerHigh = ConstantTable2.ConstantKeyValue(20)
            powerLow = ConstantTable2.ConstantKeyValue(27)
            lastN1 = ConstantTable2.ConstantKeyValue(27)
            lastN2 = ConstantTable2.ConstantKeyValue(28)
            For halving = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ' cut the range size by half
                trial.N2 = (lowN + highN) / ConstantTable2.ConstantKeyValue(8)
                ' must be an integer
                trial.N2 = Math.Ceiling(trial.N2)
                ' N1 never changes here, so this exit depends only on N2 repeating after rounding.
                If trial.N1 = lastN1 And trial.N2 = lastN2 Then
                    Exit For
                End If
                ComputePowerTrial(trial)
                If trial.PowerTrial >= design.Power Then
                    highN = trial.N2
                    powerHigh = trial.PowerTrial
                Else
                    lowN = trial.N2
                    powerLow = trial.PowerTrial
                End If
                If powerHigh - powerLow < ConstantTable2.ConstantKeyValue(29) Then ' set to exit with integral parameter
                    Exit For
                End If
                lastN1 = trial.N1
                lastN2 = trial.N2
            Next
            ' highN is the smallest tested N2 that met Power. ComputePowerTrial then sets N and
            ' PowerTrial on design.
            design.N2 = highN
            ComputePowerTrial(design)
        Else
            ' Unlike SearchN1, failure leaves N1 as it was and marks N2, N, Alpha, PowerTrial and
            ' BetaTrial.
            design.N2 = ConstantTable2.ConstantKeyValue(9)
            design.N = ConstantTable2.ConstantKeyValue(9)
            design.Alpha = ConstantTable2.ConstantKeyValue(9)
            design.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            design.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        End If
        If design.Power = ConstantTable2.ConstantKeyValue(9) Then
            design.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        Else
            design.BetaTrial = ConstantTable2.ConstantKeyValue(0) - design.PowerTrial
        End If
    End Sub

    ''' <summary>
    ''' Returns key 5 when limit equals key 5. Otherwise it multiplies Γ(gammaValue) by
    ''' RegularizedLowerGamma(limit, gammaValue), rescaling the regularized result by the gamma
    ''' function.
    ''' </summary>
    Private Function GammaTerm(gammaValue As Double, limit As Double) As Double
        ' this calculates b(gamma,d)
        Dim gammaFactor As Double
        Dim boundFactor As Double
        If limit = ConstantTable2.ConstantKeyValue(5) Then
            GammaTerm = ConstantTable2.ConstantKeyValue(5)
        Else
            ' The gamma function is taken as Exp of LogGamma.
            gammaFactor = Math.Exp(NumericHelpers.LogGamma(gammaValue))
            boundFactor = ApproximationMath.RegularizedLowerGamma(limit, gammaValue)
            GammaTerm = gammaFactor * boundFactor
        End If
    End Function

    ''' <summary>
    ''' Returns the gamma term at upperLimit minus the term at lowerLimit. For example, values of
    ''' 0.9 and 0.4 give 0.5. ComputePowerTrial passes Delta·T and Delta·Tf, so this covers the
    ''' interval from Tf to T scaled by Delta.
    ''' </summary>
    Private Function GammaTermDifference(gammaValue As Double, upperLimit As Double, lowerLimit As Double) As Double
        ' this calculates b(gamma,d,e)
        Dim upperTerm As Double
        Dim lowerTerm As Double
        upperTerm = GammaTerm(gammaValue, upperLimit)
        lowerTerm = GammaTerm(gammaValue, lowerLimit)
        GammaTermDifference = upperTerm - lowerTerm
    End Function
End Module
