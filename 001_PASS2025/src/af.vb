''' <summary>
''' Computes normal-approximation power for four designs (a difference of two means, a slope with
''' and without a correlation term rT, and two proportions with an ICC) and loads each scenario's
''' inputs from a two-dimensional parameter array. Each loader reads one column of PVec, chosen by
''' TwoSample, at rows looked up through ConstantTable2.ConstantHashValue and fills a record. It
''' then passes that record's counts and sizes to SurvivalPowerCalc.SumOfCeilingProducts and copies
''' the resulting sample-size fields back into the same column. Each power routine reads fields that
''' its loader sets or hands to that call, builds a z value from the effect, the variance terms and
''' the two-sided critical value, and stores its normal probability as PowerTrial with BetaTrial as
''' the complement. Degenerate variance terms give power 0 and beta 1 instead.
''' </summary>
Module MixMeanTrialSolver

    ''' <summary>
    ''' Reads K1, M1, M2, Rho, Sigma, Delta and Alpha from s2 and writes only PowerTrial and
    ''' BetaTrial back into it.
    ''' </summary>
    Private Sub ComputeMixMeanPower(ByRef s2 As PowerTypes.MixMeanType, ByRef pNumeric2 As PASS_2025.PanelFrm)
        'Power when the means come from a mixture of two means.
        Dim Ratio1, v1, v2, Sigma1, Delta As Double
        Ratio1 = s2.K1
        v1 = s2.M1
        v2 = s2.M2
        ' A negative M2 is treated as a multiple of M1, so M1 = 4 and M2 = -2 give v2 = 8.
        If v2 < 0 Then
            v2 = Math.Abs(s2.M2 * s2.M1)
        End If

        ' Nonpositive sizes, Rho of 1 or more, or nonpositive Sigma would make the variance terms
        ' zero, negative or divide by zero, so the scenario is scored as no power. Or evaluates
        ' every test, which is harmless here.
        If v1 <= 0 Or v2 <= 0 Or s2.Rho >= 1 Or s2.Sigma <= 0 Then
            s2.PowerTrial = 0
            s2.BetaTrial = 1
            Exit Sub
        End If

        Dim VarScale, ZBeta As Double
        Dim ZAlpha_2 As Double
        ' Dividing by 1 - Rho inflates the effective count as Rho grows, and the guard above keeps
        ' the divisor positive.
        VarScale = Ratio1 / (1 - s2.Rho)

        Sigma1 = s2.Sigma
        Delta = s2.Delta
        ZAlpha_2 = Math.Abs(Delta / Sigma1)
        Dim TVar As Double
        ' Harmonic-style combination of the two sizes: v1 = v2 = 4 gives TVar = 2.
        TVar = v1 * v2 / (v1 + v2)
        Dim zA, zCrit As Double
        zA = 1 - s2.Alpha / 2
        ' Two-sided critical value: Alpha = 0.05 gives zA = 0.975 and zCrit of about 1.96.
        zCrit = ApproximationMath.StandardNormalQuantile(zA)
        ' Worked case with Delta = 1, Sigma = 2, K1 = 10, Rho = 0.5 and v1 = v2 = 4: VarScale =
        ' 20, TVar = 2, and 0.5 * sqrt(40) - 1.96 is about 1.20, so PowerTrial is about 0.885.
        ZBeta = ZAlpha_2 * Math.Sqrt(Math.Abs(VarScale * TVar)) - zCrit
        s2.PowerTrial = ApproximationMath.StandardNormalCdf(ZBeta)
        s2.BetaTrial = 1 - s2.PowerTrial

    End Sub

    ''' <summary>
    ''' Fills s2 from column TwoSample of PVec and resets the search state in NumP, TooSmall,
    ''' OldPower, totalN and s25 for a fresh scenario.
    ''' </summary>
    Private Sub LoadMixMeanVector(ByRef NumP As Integer, ByRef TooSmall As Integer, ByRef TwoSample As Integer, ByRef OldPower As Double, ByRef totalN As Double, ByRef s2 As PowerTypes.MixMeanType, ByRef PVec As Double(,), ByRef s25 As PowerTypes.MixM2Type)
        'Loads the parameters of one scenario from the parameter vector
        'and writes the derived sample sizes back.
        NumP = 0
        TooSmall = 0
        s2.RandLevel = s25.RandomLevel
        s2.Alpha = PVec(ConstantTable2.ConstantHashValue(12), TwoSample)
        s2.Power = PVec(ConstantTable2.ConstantHashValue(7), TwoSample)
        ' When Power holds the table value at key 9, that same value is copied into Beta and its
        ' PVec slot instead of being complemented.
        If s2.Power <> ConstantTable2.ConstantKeyValue(9) Then
            s2.Beta = 1 - s2.Power
            PVec(ConstantTable2.ConstantHashValue(3), TwoSample) = s2.Beta
        Else
            s2.Beta = ConstantTable2.ConstantKeyValue(9)
            PVec(ConstantTable2.ConstantHashValue(3), TwoSample) = ConstantTable2.ConstantKeyValue(9)
        End If
        s2.Delta = PVec(ConstantTable2.ConstantHashValue(1), TwoSample)
        s2.Sigma = PVec(ConstantTable2.ConstantHashValue(2), TwoSample)
        s2.Rho = PVec(ConstantTable2.ConstantHashValue(24), TwoSample)
        s2.K1 = PVec(ConstantTable2.ConstantHashValue(15), TwoSample)
        s2.K2 = PVec(ConstantTable2.ConstantHashValue(25), TwoSample)
        s2.M1 = PVec(ConstantTable2.ConstantHashValue(8), TwoSample)
        s2.M2 = PVec(ConstantTable2.ConstantHashValue(6), TwoSample)
        ' The lines after this call copy KK2, MM2, N1, N2 and N back into PVec, so the column
        ' holds whatever values the call leaves in those fields.
        SurvivalPowerCalc.SumOfCeilingProducts(s2.K1, s2.K2, s2.KK2, s2.K, s2.M1, s2.M2, s2.MM2, s2.N1, s2.N2, s2.N)
        PVec(ConstantTable2.ConstantHashValue(31), TwoSample) = s2.KK2
        PVec(ConstantTable2.ConstantHashValue(48), TwoSample) = s2.MM2
        PVec(ConstantTable2.ConstantHashValue(18), TwoSample) = s2.N1
        PVec(ConstantTable2.ConstantHashValue(67), TwoSample) = s2.N2
        PVec(ConstantTable2.ConstantHashValue(26), TwoSample) = s2.N
        s2.AltHypo = s25.AltHypo
        ' Marks s25 active and clears its achieved alpha and power, so the results start from zero
        ' for this scenario.
        s25.Active = 1
        s25.ActAlpha = 0
        s25.PowerTrial = 0
        OldPower = ConstantTable2.ConstantKeyValue(9)
        totalN = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Values are explicit and not in declaration order, so a member's number, not its position,
    ''' identifies it.
    ''' </summary>
    Private Enum MixMeanParam As Integer
        StartStep = 0
        LoadStep = 1
        PrepareStep = 2
        Alpha = 3
        Power = 4
        PowerStep = 5
        M1 = 6
        BetaStep = 9
        M2 = 7
        SigmaStep = 10
        RhoStep = 8
        DeltaStep = 11
        ThetaStep = 12
        KappaStep = 13
        N1 = 14
        NuStep = 15
        N = 16
        K = 17
    End Enum

End Module

''' <summary>
''' Same loader and power pattern as above, applied to a slope over M1 points.
''' </summary>
Module MixMeanSlopeSolver

    ''' <summary>
    ''' The slope variance depends on M1 through vStar, and K2 only enters through the group ratio
    ''' k2k1.
    ''' </summary>
    Private Sub ComputeSlopePower(ByRef s2 As PowerTypes.MixMeanType, ByRef pNumeric2 As PASS_2025.PanelFrm)
        'Power for the slope of a straight line when the slope is unknown.
        Dim zBeta, zA, zCrit, ratio1, ratio2, k2k1, m1, m2, k2v, vStar As Double

        ratio1 = s2.K1
        ratio2 = s2.K2
        k2v = 0
        ' vStar grows with M1 squared; M1 = 1 makes it zero, which also zeroes m1 and so the
        ' effect term.
        vStar = (s2.M1 - 1) * (s2.M1 + 1) / ConstantTable2.ConstantKeyValue(138)
        ' As with M2 above, a negative K2 is read as a multiple of K1, and the result is kept in
        ' KK2 for the caller.
        If ratio2 < 0 Then
            ratio2 = Math.Abs(s2.K2 * s2.K1)
        End If
        s2.KK2 = ratio2
        k2k1 = ratio1 / ratio2
        Dim ZAlpha_2, tm2 As Double
        ' SlopeType 0 turns Delta, a total change over the M1 points, into a per-step slope. Type
        ' 1 uses Delta directly. Any other value leaves tm2 at 0, which drives the power down to
        ' Phi(-zCrit).
        Select Case s2.SlopeType
            Case 0
                tm2 = s2.Delta / (s2.M1 - 1)
            Case 1
                tm2 = s2.Delta
        End Select
        ZAlpha_2 = Math.Abs(tm2 / s2.Sigma)
        m1 = ratio2 * s2.M1 * vStar
        ' With k2v fixed at 0 this reduces to (1 + ratio2 / K1) * (1 - Rho); for example, equal K1
        ' and K2 with Rho = 0.5 gives m2 = 1.
        m2 = (1 + 1 / k2k1) * (1 - s2.Rho + k2v * s2.M1 * vStar)
        ' Written as Not (m2 > 0) so that a NaN from a zero ratio2 or K1 is rejected along with
        ' zero and negative values.
        If Not (m2 > 0) Then
            s2.PowerTrial = 0
            s2.BetaTrial = 1
            Exit Sub
        End If
        zA = 1 - s2.Alpha / 2
        zCrit = ApproximationMath.StandardNormalQuantile(zA)
        ' The critical value is subtracted after scaling, so power rises with both the
        ' standardized slope and the ratio m1 / m2.
        zBeta = ZAlpha_2 * Math.Sqrt(Math.Abs(m1 / m2)) - zCrit
        s2.PowerTrial = ApproximationMath.StandardNormalCdf(zBeta)
        s2.BetaTrial = 1 - s2.PowerTrial

    End Sub

    ''' <summary>
    ''' Differs from LoadMixMeanVector in copying SlopeType, taking M2 from key 4 and filling COV
    ''' from key 6.
    ''' </summary>
    Private Sub LoadSlopeVector(ByRef NumP As Integer, ByRef TooSmall As Integer, ByRef TwoSample As Integer, ByRef OldPower As Double, ByRef totalN As Double, ByRef s2 As PowerTypes.MixMeanType, ByRef PVec As Double(,), ByRef s25 As PowerTypes.MixM2Type)
        'Loads the parameters of one scenario from the parameter vector
        'and writes the derived sample sizes back.
        NumP = 0
        TooSmall = 0
        s2.SlopeType = s25.SlopeType
        s2.RandLevel = s25.RandomLevel
        s2.Alpha = PVec(ConstantTable2.ConstantHashValue(12), TwoSample)
        s2.Power = PVec(ConstantTable2.ConstantHashValue(7), TwoSample)
        If s2.Power <> ConstantTable2.ConstantKeyValue(9) Then
            s2.Beta = 1 - s2.Power
            PVec(ConstantTable2.ConstantHashValue(3), TwoSample) = s2.Beta
        Else
            s2.Beta = ConstantTable2.ConstantKeyValue(9)
            PVec(ConstantTable2.ConstantHashValue(3), TwoSample) = ConstantTable2.ConstantKeyValue(9)
        End If
        s2.Delta = PVec(ConstantTable2.ConstantHashValue(1), TwoSample)
        s2.Sigma = PVec(ConstantTable2.ConstantHashValue(2), TwoSample)
        s2.Rho = PVec(ConstantTable2.ConstantHashValue(24), TwoSample)
        s2.K1 = PVec(ConstantTable2.ConstantHashValue(15), TwoSample)
        s2.K2 = PVec(ConstantTable2.ConstantHashValue(25), TwoSample)
        s2.M1 = PVec(ConstantTable2.ConstantHashValue(8), TwoSample)
        s2.M2 = PVec(ConstantTable2.ConstantHashValue(4), TwoSample)
        SurvivalPowerCalc.SumOfCeilingProducts(s2.K1, s2.K2, s2.KK2, s2.K, s2.M1, s2.M2, s2.MM2, s2.N1, s2.N2, s2.N)
        PVec(ConstantTable2.ConstantHashValue(31), TwoSample) = s2.KK2
        PVec(ConstantTable2.ConstantHashValue(48), TwoSample) = s2.MM2
        PVec(ConstantTable2.ConstantHashValue(18), TwoSample) = s2.N1
        PVec(ConstantTable2.ConstantHashValue(67), TwoSample) = s2.N2
        PVec(ConstantTable2.ConstantHashValue(26), TwoSample) = s2.N
        ' COV is read from the same PVec row that the mean-mixture loader uses for M2.
        s2.COV = PVec(ConstantTable2.ConstantHashValue(6), TwoSample)
        s2.AltHypo = s25.AltHypo
        s25.Active = 1
        s25.ActAlpha = 0
        s25.PowerTrial = 0
        OldPower = ConstantTable2.ConstantKeyValue(9)
        totalN = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Values are explicit and out of order; M2 here is 10, unlike the mean-mixture enum.
    ''' </summary>
    Private Enum MixMeanSlopeParam As Integer
        StartStep = 0
        LoadStep = 1
        PrepareStep = 2
        Alpha = 3
        Power = 4
        PowerStep = 5
        BetaStep = 9
        M1 = 6
        M2 = 10
        SigmaStep = 7
        RhoStep = 8
        DeltaStep = 11
        ThetaStep = 12
        KappaStep = 13
        N1 = 14
        NuStep = 15
        N = 16
        K = 17
        FinishStep = 18
    End Enum

End Module

''' <summary>
''' Slope power again, with rT adding a term proportional to M1 and S2M2 into the denominator.
''' </summary>
Module MixMeanRhoSolver

    ''' <summary>
    ''' Matches ComputeSlopePower except that rT takes the place of the fixed zero coefficient, so
    ''' rT = 0 reproduces that routine's result.
    ''' </summary>
    Private Sub ComputeRhoPower(ByRef s2 As PowerTypes.MixMeanType, ByRef pNumeric2 As PASS_2025.PanelFrm)
        'Power for the slope of a straight line with unequal sample sizes,
        'using the correlation term rT.
        Dim Ratio1, zBeta, zA, zCrit, v1, varscale2 As Double

        Ratio1 = s2.K1
        Dim Ratio2 As Double
        Ratio2 = s2.K2
        v1 = s2.M1
        varscale2 = s2.rT

        Dim S2M2, k2k1, A1, M2E, ZAlpha_2, SlopeComp As Double

        S2M2 = (v1 - 1) * (v1 + 1) / ConstantTable2.ConstantKeyValue(138)
        If Ratio2 < 0 Then
            Ratio2 = Math.Abs(s2.K2 * s2.K1)
        End If
        s2.KK2 = Ratio2
        k2k1 = Ratio1 / Ratio2
        Select Case s2.SlopeType
            Case 0
                SlopeComp = s2.Delta / (s2.M1 - 1)
            Case 1
                SlopeComp = s2.Delta
        End Select
        ZAlpha_2 = Math.Abs(SlopeComp / s2.Sigma)
        A1 = Ratio2 * v1 * S2M2
        ' A negative rT can push M2E to zero or below even when Rho is under 1, and the guard
        ' below catches that case.
        M2E = (1 + 1 / k2k1) * (1 - s2.Rho + varscale2 * v1 * S2M2)
        If Not (M2E > 0) Then
            s2.PowerTrial = 0
            s2.BetaTrial = 1
            Exit Sub
        End If
        zA = 1 - s2.Alpha / 2
        zCrit = ApproximationMath.StandardNormalQuantile(zA)
        ' Example: Ratio2 = K1 = 5, M1 = 3, Rho = 0.5, rT = 0 gives A1 = 15 * S2M2 and M2E = 1.
        ' The standardized slope is then scaled by sqrt(15 * S2M2).
        zBeta = ZAlpha_2 * Math.Sqrt(Math.Abs(A1 / M2E)) - zCrit
        s2.PowerTrial = ApproximationMath.StandardNormalCdf(zBeta)
        s2.BetaTrial = 1 - s2.PowerTrial

    End Sub

    ''' <summary>
    ''' Same as LoadSlopeVector except that it also fills rT; rT and COV both come from the key-6
    ''' row.
    ''' </summary>
    Private Sub LoadRhoVector(ByRef NumP As Integer, ByRef TooSmall As Integer, ByRef TwoSample As Integer, ByRef OldPower As Double, ByRef totalN As Double, ByRef s2 As PowerTypes.MixMeanType, ByRef PVec As Double(,), ByRef s25 As PowerTypes.MixM2Type)
        'Loads the parameters of one scenario from the parameter vector
        'and writes the derived sample sizes back.
        NumP = 0
        TooSmall = 0
        s2.SlopeType = s25.SlopeType
        s2.RandLevel = s25.RandomLevel
        s2.Alpha = PVec(ConstantTable2.ConstantHashValue(12), TwoSample)
        s2.Power = PVec(ConstantTable2.ConstantHashValue(7), TwoSample)
        If s2.Power <> ConstantTable2.ConstantKeyValue(9) Then
            s2.Beta = 1 - s2.Power
            PVec(ConstantTable2.ConstantHashValue(3), TwoSample) = s2.Beta
        Else
            s2.Beta = ConstantTable2.ConstantKeyValue(9)
            PVec(ConstantTable2.ConstantHashValue(3), TwoSample) = ConstantTable2.ConstantKeyValue(9)
        End If
        s2.Delta = PVec(ConstantTable2.ConstantHashValue(1), TwoSample)
        s2.Sigma = PVec(ConstantTable2.ConstantHashValue(2), TwoSample)
        s2.Rho = PVec(ConstantTable2.ConstantHashValue(24), TwoSample)
        s2.rT = PVec(ConstantTable2.ConstantHashValue(6), TwoSample)
        s2.K1 = PVec(ConstantTable2.ConstantHashValue(15), TwoSample)
        s2.K2 = PVec(ConstantTable2.ConstantHashValue(25), TwoSample)
        s2.M1 = PVec(ConstantTable2.ConstantHashValue(8), TwoSample)
        s2.M2 = PVec(ConstantTable2.ConstantHashValue(4), TwoSample)
        SurvivalPowerCalc.SumOfCeilingProducts(s2.K1, s2.K2, s2.KK2, s2.K, s2.M1, s2.M2, s2.MM2, s2.N1, s2.N2, s2.N)
        PVec(ConstantTable2.ConstantHashValue(31), TwoSample) = s2.KK2
        PVec(ConstantTable2.ConstantHashValue(48), TwoSample) = s2.MM2
        PVec(ConstantTable2.ConstantHashValue(18), TwoSample) = s2.N1
        PVec(ConstantTable2.ConstantHashValue(67), TwoSample) = s2.N2
        PVec(ConstantTable2.ConstantHashValue(26), TwoSample) = s2.N
        s2.COV = PVec(ConstantTable2.ConstantHashValue(6), TwoSample)
        s2.AltHypo = s25.AltHypo
        s25.Active = 1
        s25.ActAlpha = 0
        s25.PowerTrial = 0
        OldPower = ConstantTable2.ConstantKeyValue(9)
        totalN = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Same numbering as MixMeanSlopeParam, member for member.
    ''' </summary>
    Private Enum MixMeanRhoParam As Integer
        StartStep = 0
        LoadStep = 1
        PrepareStep = 2
        Alpha = 3
        Power = 4
        PowerStep = 5
        BetaStep = 9
        M1 = 6
        M2 = 10
        SigmaStep = 7
        RhoStep = 8
        DeltaStep = 11
        ThetaStep = 12
        KappaStep = 13
        N1 = 14
        NuStep = 15
        N = 16
        K = 17
        FinishStep = 18
    End Enum

End Module

''' <summary>
''' Two-proportion power with an intraclass correlation, plus a loader that derives P1 from
''' whichever effect measure the scenario supplies.
''' </summary>
Module ProportionTrialSolver

    ''' <summary>
    ''' Public, unlike the other routines, and it mirrors its result into s2.T(0) so both records
    ''' agree.
    ''' </summary>
    Public Sub SolveProportionTrial(ByRef s As PowerTypes.P2Type, ByRef s2 As PowerTypes.PassP2Type, ByRef PanelFrm2 As PASS_2025.PanelFrm)
        'Power for comparing two proportions in a cluster design.
        Dim k1, mSize, mm2, zA, zCrit, icc, p1, p2, ratio, pBar, oneMinusIcc, effect, nullTerm, numer, denom, zStat As Double
        k1 = s.K1
        mSize = s.M1
        mm2 = s.MM2
        zA = 1 - s.Alpha / 2
        zCrit = ApproximationMath.StandardNormalQuantile(zA)
        icc = s.ICC
        p1 = s.P1
        p2 = s.P2
        ' Allocation ratio of the two sizes; M1 = 10 and MM2 = 20 give 0.5.
        ratio = mSize / mm2
        ' Pooled proportion weighted by that ratio: p1 = 0.3 and p2 = 0.2 give (0.3 + 0.1) / 1.5,
        ' or about 0.267.
        pBar = (p1 + ratio * p2) / (1 + ratio)
        oneMinusIcc = 1 - icc
        ' Dividing by 1 - ICC scales the effective sample with the ICC; Abs keeps the square root
        ' real whatever the sign of the sizes.
        effect = Math.Abs(p1 - p2) * Math.Sqrt(Math.Abs(mm2 * k1) / oneMinusIcc)
        ' The null spread uses the pooled proportion, while the denominator below uses each
        ' group's own proportion.
        nullTerm = zCrit * Math.Sqrt(Math.Abs((1 + 1 / ratio) * pBar * (1 - pBar)))
        numer = effect - nullTerm
        denom = Math.Sqrt(Math.Abs(p1 * (1 - p1) + p2 * (1 - p2) / ratio))
        ' denom is zero only when each proportion is exactly 0 or 1, and power is then set to 0
        ' rather than divided.
        If denom > 0 Then
            zStat = numer / denom
            s.PowerTrial = ApproximationMath.StandardNormalCdf(zStat)
            s.BetaTrial = 1 - s.PowerTrial
        Else
            s.PowerTrial = 0
            s.BetaTrial = 1
        End If
        s2.T(0).BetaTrial = s.BetaTrial
        s2.T(0).PowerTrial = s.PowerTrial

    End Sub

    ''' <summary>
    ''' Reads P2 and one effect value from key 1, then uses ParmType to decide what that value means
    ''' and derives the other three measures from it.
    ''' </summary>
    Private Sub LoadProportionVector(ByRef NumP As Integer, ByRef TooSmall As Integer, ByRef TwoSample As Integer, ByRef OldPower As Double, ByRef totalN As Double, ByRef s2 As PowerTypes.P2Type, ByRef PVec As Double(,), ByRef s25 As PowerTypes.PassP2Type)
        'Loads the parameters of one scenario from the parameter vector
        'and writes the derived sample sizes and effect sizes back.
        Dim CType1 As Integer
        NumP = 0
        TooSmall = 0
        s2.AltHypo = s25.AltHypo
        s2.P2 = PVec(ConstantTable2.ConstantHashValue(2), TwoSample)
        s2.K1 = PVec(ConstantTable2.ConstantHashValue(15), TwoSample)
        s2.K2 = PVec(ConstantTable2.ConstantHashValue(25), TwoSample)
        s2.M1 = PVec(ConstantTable2.ConstantHashValue(8), TwoSample)
        s2.M2 = PVec(ConstantTable2.ConstantHashValue(6), TwoSample)
        SurvivalPowerCalc.SumOfCeilingProducts(s2.K1, s2.K2, s2.KK2, s2.K, s2.M1, s2.M2, s2.MM2, s2.N1, s2.N2, s2.N)
        PVec(ConstantTable2.ConstantHashValue(31), TwoSample) = s2.KK2
        PVec(ConstantTable2.ConstantHashValue(48), TwoSample) = s2.MM2
        PVec(ConstantTable2.ConstantHashValue(18), TwoSample) = s2.N1
        PVec(ConstantTable2.ConstantHashValue(67), TwoSample) = s2.N2
        PVec(ConstantTable2.ConstantHashValue(26), TwoSample) = s2.N
        ' P1H1.Value keeps the raw key-1 entry whatever ParmType says it means.
        s2.P1H1.Value = PVec(ConstantTable2.ConstantHashValue(1), TwoSample)
        CType1 = s25.ParmType
        ' 0 means P1 itself, 1 a difference, 2 a ratio and 3 an odds ratio. Any other value leaves
        ' P1 and the derived measures as they were.
        Select Case CType1
            Case 0 : s2.P1 = PVec(ConstantTable2.ConstantHashValue(1), TwoSample)
                s2.Difference = s2.P1 - s2.P2
                s2.Ratio = s2.P1 / s2.P2
                s2.OddsRatio = s2.P1 / (1 - s2.P1) * ((1 - s2.P2) / s2.P2)
            Case 1 : s2.Difference = PVec(ConstantTable2.ConstantHashValue(1), TwoSample)
                s2.P1 = s2.Difference + s2.P2
                ' A difference or ratio can push P1 out of (0, 1), so it is clamped to the table
                ' values at keys 287 and 32 before the other measures are recomputed from it.
                If s2.P1 >= 1 Then
                    s2.P1 = ConstantTable2.ConstantKeyValue(287)
                End If
                If s2.P1 <= 0 Then
                    s2.P1 = ConstantTable2.ConstantKeyValue(32)
                End If
                s2.Ratio = s2.P1 / s2.P2
                s2.OddsRatio = s2.P1 / (1 - s2.P1) * ((1 - s2.P2) / s2.P2)
            Case 2 : s2.Ratio = PVec(ConstantTable2.ConstantHashValue(1), TwoSample)
                s2.P1 = s2.P2 * s2.Ratio
                If s2.P1 >= 1 Then
                    s2.P1 = ConstantTable2.ConstantKeyValue(287)
                End If
                If s2.P1 <= 0 Then
                    s2.P1 = ConstantTable2.ConstantKeyValue(32)
                End If
                s2.Difference = s2.P1 - s2.P2
                s2.OddsRatio = s2.P1 / (1 - s2.P1) * ((1 - s2.P2) / s2.P2)
            ' This path needs no clamp, because o / (1 + o) stays in (0, 1) for a positive odds
            ' ratio: P2 = 0.2 and an odds ratio of 2 give o = 0.5 and P1 of about 0.333.
            Case 3 : s2.OddsRatio = PVec(ConstantTable2.ConstantHashValue(1), TwoSample)
                Dim OddsRatio1 As Double
                OddsRatio1 = s2.P2 * s2.OddsRatio / (1 - s2.P2)
                s2.P1 = OddsRatio1 / (1 + OddsRatio1)
                s2.Difference = s2.P1 - s2.P2
                s2.Ratio = s2.P1 / s2.P2
        End Select
        s2.P1H1.Difference = s2.Difference
        s2.P1H1.Ratio = s2.Ratio
        s2.P1H1.OddsRatio = s2.OddsRatio
        ' The derived measures go back into PVec, so all three views of the effect are available
        ' for this column.
        PVec(ConstantTable2.ConstantHashValue(64), TwoSample) = s2.Difference
        PVec(ConstantTable2.ConstantHashValue(121), TwoSample) = s2.Ratio
        PVec(ConstantTable2.ConstantHashValue(65), TwoSample) = s2.OddsRatio
        s2.Alpha = PVec(ConstantTable2.ConstantHashValue(12), TwoSample)
        s2.Power = PVec(ConstantTable2.ConstantHashValue(7), TwoSample)
        ' Abs means a negative entry is treated as its magnitude.
        s2.ICC = Math.Abs(PVec(ConstantTable2.ConstantHashValue(24), TwoSample))
        OldPower = ConstantTable2.ConstantKeyValue(9)
        totalN = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Explicit, nonsequential values; SlopeStep is 10 although it is declared near the end.
    ''' </summary>
    Private Enum ProportionParam As Integer
        StartStep = 0
        LoadStep = 1
        PrepareStep = 2
        Alpha = 3
        Power = 4
        PowerStep = 5
        M1 = 6
        M2 = 7
        BetaStep = 9
        SigmaStep = 8
        ThetaStep = 12
        RatioStep = 13
        N1 = 14
        NuStep = 15
        N = 16
        K = 17
        RhoStep = 18
        DeltaStep = 19
        OddsStep = 20
        SlopeStep = 10
        FinishStep = 21
    End Enum

End Module
