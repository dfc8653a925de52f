''' <summary>
''' Finds the sample size for a test that compares two correlated proportions, where a share of each
''' arm can be missing. GetCorPropNPower brackets N and, for each trial N, calls GAMMA0 to compute
''' power. GAMMA0 works in a fixed order. ParmGamma turns the hypothesized value, read as a
''' proportion, difference, ratio or odds ratio according to ParmType, into the treatment proportion
''' Pt. ShapeCalculator2.ComputeJointProbability then supplies the joint probability P11, and
''' GAMMANSTAR derives Sigma before the normal-approximation power is taken. Every routine reads and
''' writes one CorrPropDetailType record passed ByRef, a nonzero ECode ends the chain, and
''' ConstantKeyValue(9) is written into outputs to mark a missing value.
''' </summary>
Module CorrelationPowerSolver
    ''' <summary>
    ''' Copies Ho to HoStar and, by ParmType, reads Ho as Pt itself (0), as Pt−PS (1), as Pt/PS (2)
    ''' or as an odds ratio (3), then fills Pt and the matching derived fields; ErrorCode is cleared
    ''' first so only this call's range checks decide it.
    ''' </summary>
    Private Sub ParmGamma(ByRef ParmType As Integer, ByRef Ho As Double, ByRef HoStar As Double, ByRef PT As Double, ByRef PS As Double, ByRef Diff As Double, ByRef Ratio As Double, ByRef OddsRatio As Double, ByRef ErrorCode As Integer)
        'Find out whether the parm of interest is Ho or Ha (Actually its difference and ratio)
        Dim HA, RHA As Double
        ErrorCode = 0
        ' A hypothesized value that already carries the marker makes Pt the marker with ErrorCode
        ' still 0, so callers see a missing Pt rather than an error.
        If Ho = ConstantTable2.ConstantKeyValue(9) Then
            PT = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        Select Case ParmType
            Case 0
                PT = Ho
                Diff = PT - PS
                HoStar = Ho
                ' Odds ratio = [Pt/(K0−Pt)] / [PS/(K0−PS)], with K0 being ConstantKeyValue(0);
                ' cases 1 and 2 use the same form.
                HA = PT / (ConstantTable2.ConstantKeyValue(0) - PT)
                RHA = PS / (ConstantTable2.ConstantKeyValue(0) - PS)
                OddsRatio = HA / RHA
                Exit Sub
            Case 1
                HoStar = Ho
                Diff = Ho
                PT = Diff + PS
                ' Pt must lie strictly above the key-5 value and below the key-0 value; a result
                ' at or below gets the marker with code 1, and one at or above gets the marker
                ' with ConstantHashValue(2).
                If PT <= ConstantTable2.ConstantKeyValue(5) Then
                    PT = ConstantTable2.ConstantKeyValue(9)
                    ErrorCode = 1
                End If
                If PT >= ConstantTable2.ConstantKeyValue(0) Then
                    PT = ConstantTable2.ConstantKeyValue(9)
                    ErrorCode = ConstantTable2.ConstantHashValue(2)
                End If
                ' Both range branches leave the marker in Pt, so this single test catches either
                ' and marks the odds ratio as missing too.
                If PT = ConstantTable2.ConstantKeyValue(9) Then
                    OddsRatio = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                HA = PT / (ConstantTable2.ConstantKeyValue(0) - PT)
                RHA = PS / (ConstantTable2.ConstantKeyValue(0) - PS)
                OddsRatio = HA / RHA
                Exit Sub
            Case 2
                HoStar = Ho
                Ratio = Ho
                PT = Ratio * PS
                If PT <= ConstantTable2.ConstantKeyValue(5) Then
                    PT = ConstantTable2.ConstantKeyValue(9)
                    ErrorCode = 1
                End If
                If PT >= ConstantTable2.ConstantKeyValue(0) Then
                    PT = ConstantTable2.ConstantKeyValue(9)
                    ErrorCode = ConstantTable2.ConstantHashValue(2)
                End If
                If PT = ConstantTable2.ConstantKeyValue(9) Then
                    OddsRatio = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                HA = PT / (ConstantTable2.ConstantKeyValue(0) - PT)
                RHA = PS / (ConstantTable2.ConstantKeyValue(0) - PS)
                OddsRatio = HA / RHA
                Exit Sub
            Case 3
                HoStar = Ho
                OddsRatio = Ho
                ' Case 3 inverts the odds formula: the odds ratio times PS's odds gives the
                ' treatment odds o, and the next line turns o back into o/(K0+o); unlike cases 1
                ' and 2 there is no range test.
                PT = OddsRatio * PS / (ConstantTable2.ConstantKeyValue(0) - PS)
                PT = PT / (ConstantTable2.ConstantKeyValue(0) + PT)
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Maps Pt back onto the ParmType scale (Pt, Pt−PS, Pt/PS or odds ratio), giving the marker
    ''' when Pt is already the marker or when a divisor is not above the key-5 value.
    ''' </summary>
    Private Sub ComputeH1(ByRef ParmType As Integer, ByRef PT As Double, ByRef PS As Double, ByRef H1 As Double)
        Dim HA As Double
        Dim RHA As Double
        If PT = ConstantTable2.ConstantKeyValue(9) Then
            H1 = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        Select Case ParmType
            Case 0
                H1 = PT
            Case 1
                H1 = PT - PS
            Case 2
                If PS > ConstantTable2.ConstantKeyValue(5) Then
                    H1 = PT / PS
                Else
                    H1 = ConstantTable2.ConstantKeyValue(9)
                End If
            Case 3
                ' Both proportions and PS's odds must exceed the key-5 value before the odds ratio
                ' is divided out.
                If PT > ConstantTable2.ConstantKeyValue(5) And PS > ConstantTable2.ConstantKeyValue(5) Then
                    HA = PT / (ConstantTable2.ConstantKeyValue(0) - PT)
                    RHA = PS / (ConstantTable2.ConstantKeyValue(0) - PS)
                    If RHA > ConstantTable2.ConstantKeyValue(5) Then
                        H1 = HA / RHA
                    Else
                        H1 = ConstantTable2.ConstantKeyValue(9)
                    End If
                Else
                    H1 = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets Data.Sigma from Ps, Pt, P11 and the missing fractions PMC and PMT, using one of two
    ''' variance formulas chosen by TestType. Sigma starts as the marker so any early exit leaves it
    ''' missing. ECode is not cleared here, so a code already set by the caller also causes an exit.
    ''' </summary>
    Private Sub GAMMANSTAR(ByRef Data As SampleSizeCalc.CorrPropDetailType)
        Data.Sigma = ConstantTable2.ConstantKeyValue(9)
        Select Case Data.TestType
            Case 0
                ' The range checks run in sequence and each overwrites ECode, so when several
                ' fail, the caller sees only the last failing check's code.
                If Data.PMT < ConstantTable2.ConstantKeyValue(5) Or Data.PMT >= ConstantTable2.ConstantKeyValue(0) Then
                    Data.ECode = ConstantTable2.ConstantHashValue(12)
                End If
                If Data.PMC < ConstantTable2.ConstantKeyValue(5) Or Data.PMC >= ConstantTable2.ConstantKeyValue(0) Then
                    Data.ECode = ConstantTable2.ConstantHashValue(7)
                End If
                If Data.PMC + Data.PMT >= ConstantTable2.ConstantKeyValue(0) Then
                    Data.ECode = ConstantTable2.ConstantHashValue(15)
                End If
                If Data.ECode <> 0 Then
                    Exit Sub
                End If
                ' These locals are not the record's Ratio and Diff fields. Each is one
                ' proportion's p(K0−p) term divided by K0 minus the other arm's missing fraction.
                Dim Ratio As Double = Data.Ps * (ConstantTable2.ConstantKeyValue(0) - Data.Ps) / (ConstantTable2.ConstantKeyValue(0) - Data.PMT)
                Dim Diff As Double = Data.Pt * (ConstantTable2.ConstantKeyValue(0) - Data.Pt) / (ConstantTable2.ConstantKeyValue(0) - Data.PMC)
                ' Cov scales P11−Ps·Pt, the excess of the joint probability over the product of
                ' the marginals, by the key-8 factor and by the fraction present in both arms; it
                ' is then subtracted from the two marginal terms.
                Dim Cov As Double = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - Data.PMC - Data.PMT) * (Data.P11 - (Data.Ps * Data.Pt))
                Cov = Cov / ((ConstantTable2.ConstantKeyValue(0) - Data.PMC) * (ConstantTable2.ConstantKeyValue(0) - Data.PMT))
                Dim SigmaStar As Double = Ratio + Diff - Cov
                ' Written as Not(> …) so that a NaN SigmaStar is rejected as well; the Abs below
                ' therefore only ever receives a positive value.
                If Not (SigmaStar > ConstantTable2.ConstantKeyValue(5)) Then
                    Data.ECode = ConstantTable2.ConstantHashValue(4)
                    Data.Sigma = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                Data.Sigma = System.Math.Sqrt(System.Math.Abs(SigmaStar))
                Exit Sub
            Case 1
                If Data.PMT <= ConstantTable2.ConstantKeyValue(5) Or Data.PMT >= ConstantTable2.ConstantKeyValue(0) Then
                    Data.ECode = ConstantTable2.ConstantHashValue(8)
                End If
                If Data.PMC <= ConstantTable2.ConstantKeyValue(5) Or Data.PMC >= ConstantTable2.ConstantKeyValue(0) Then
                    Data.ECode = ConstantTable2.ConstantHashValue(6)
                End If
                If Data.PMC + Data.PMT >= ConstantTable2.ConstantKeyValue(0) Then
                    Data.ECode = ConstantTable2.ConstantHashValue(24)
                End If
                If Data.ECode <> 0 Then
                    Exit Sub
                End If
                ' TestType 1 divides each arm's term by that arm's own missing fraction, which is
                ' why PMC and PMT must here be strictly above the key-5 value.
                Dim A As Double = Data.Ps * (ConstantTable2.ConstantKeyValue(0) - Data.Ps) / Data.PMC
                Dim B As Double = Data.Pt * (ConstantTable2.ConstantKeyValue(0) - Data.Pt) / Data.PMT
                Dim Ha As Double = A + B
                ' Three cell probabilities are built from the marginals and P11, and V =
                ' In+B−(In−B)² is scaled by K0−PMC−PMT, the share left after both missing parts.
                Dim HaSigmIn As Double = Data.Pt - Data.P11
                Dim HaSigmc As Double = ConstantTable2.ConstantKeyValue(0) - Data.Ps - HaSigmIn
                Dim HaSigmB As Double = ConstantTable2.ConstantKeyValue(0) - Data.Pt - HaSigmc
                Dim V As Double = HaSigmIn + HaSigmB - (HaSigmIn - HaSigmB) * (HaSigmIn - HaSigmB)
                V = V / (ConstantTable2.ConstantKeyValue(0) - Data.PMC - Data.PMT)
                ' Ha·V/(Ha+V) equals 1/(1/Ha+1/V), so the squared Sigma is smaller than either
                ' term; the NaN-proof test follows before the square root.
                Data.Sigma = Ha * V / (Ha + V)
                If Not (Data.Sigma > ConstantTable2.ConstantKeyValue(5)) Then
                    Data.Sigma = ConstantTable2.ConstantKeyValue(9)
                    Data.ECode = ConstantTable2.ConstantHashValue(25)
                    Exit Sub
                End If
                Data.Sigma = System.Math.Sqrt(Data.Sigma)
            ' Any other TestType leaves Sigma as the marker with ECode unchanged, and GAMMA0's
            ' Sigma test then reports failure.
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub GAMMA0(ByRef Data As SampleSizeCalc.CorrPropDetailType)
        'Local
        Dim B As Double
        Dim Hypo As Integer
        Dim Zrel As Double
        Dim Betarel As Double
        Dim PowerA As Double
        Dim rule2payoff As Double
        Data.ECode = 0
        ' H1 is passed as Ho, so the record's H1 is read on the ParmType scale, and Pt, Diff,
        ' Ratio, OddsRatio and H1Out are written back.
        ParmGamma(Data.ParmType, Data.H1, Data.H1Out, Data.Pt, Data.Ps, Data.Diff, Data.Ratio, Data.OddsRatio, Data.ECode)
        If Data.ECode <> 0 Then
            Data.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            Data.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        ShapeCalculator2.ComputeJointProbability(Data.RhoType, Data.RhoIn, Data.Pt, Data.Ps, Data.P11, Data.Rho, Data.ECode)
        If Data.ECode <> 0 Then
            Data.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            Data.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        GAMMANSTAR(Data)
        ' Rejects a Sigma that is the marker, not positive or NaN, as well as any code GAMMANSTAR
        ' set.
        If Not (Data.Sigma > ConstantTable2.ConstantKeyValue(5) And Data.ECode = 0) Then
            Data.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            Data.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        ' Diff is recomputed as Pt−Ps whatever ParmType was, because the test statistic is always
        ' on the difference scale.
        Data.Diff = Data.Pt - Data.Ps
        ' The shift applied to each normal critical value is sqrt(N)·Diff/Sigma.
        B = System.Math.Sqrt(Data.N)
        Hypo = Data.AltHypo
        Select Case Hypo

            ' AltHypo 1 takes the quantile at K0−Alpha and uses the upper tail; AltHypo 2 takes
            ' the quantile at Alpha and uses the lower tail.
            Case 1
                'Sigma is a const. so Powers mirror image of each other
                Zrel = ConstantTable2.ConstantKeyValue(0) - Data.Alpha
                Betarel = ApproximationMath.StandardNormalQuantile(Zrel)
                Zrel = Betarel - B * Data.Diff / Data.Sigma
                Data.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Zrel)
            Case 2
                Betarel = ApproximationMath.StandardNormalQuantile(Data.Alpha)
                Zrel = Betarel - B * Data.Diff / Data.Sigma
                Data.PowerTrial = ApproximationMath.StandardNormalCdf(Zrel)
            ' The two-sided case splits Alpha by the key-8 value and adds the upper-tail rejection
            ' probability PowerA to the lower-tail one; any other AltHypo leaves PowerTrial as it
            ' was, and BetaTrial is still derived from it.
            Case 3
                'PT# PS# AlpHA/2
                Zrel = ConstantTable2.ConstantKeyValue(0) - Data.Alpha / ConstantTable2.ConstantKeyValue(8)
                Betarel = ApproximationMath.StandardNormalQuantile(Zrel)
                Zrel = Betarel - B * Data.Diff / Data.Sigma
                PowerA = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Zrel)
                Zrel = Data.Alpha / ConstantTable2.ConstantKeyValue(8)
                Zrel = ApproximationMath.StandardNormalQuantile(Zrel) - B * Data.Diff / Data.Sigma
                rule2payoff = ApproximationMath.StandardNormalCdf(Zrel)
                'add rules to get final result
                Data.PowerTrial = rule2payoff + PowerA
        End Select
        'Computer Beta
        Data.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Data.PowerTrial
    End Sub

    ''' <summary>
    ''' Searches N from the key-0 value up to GlobalState.MaxN. While the gap exceeds the thresholds
    ''' at keys 42, 44 and 46, each trial N sits at a fraction of the gap (keys 43, 45 and 47) above
    ''' LowerN; otherwise it sits at the midpoint. LowerN and UpperN are not narrowed here, so the
    ''' loop advances only through what LogWriter.WriteBinLog does with PowerStruct3.
    ''' </summary>
    Private Sub GetCorPropNPower(ByRef Data As SampleSizeCalc.CorrPropDetailType, ByRef frmp As PASS_2025.PanelFrm)
        Dim PowerStruct3 As StatModels.BinInfo
        Dim DiffN As Double
        Dim TrialN As Double
        Dim W3 As Integer
        FormNavigator.ClampToRange(PowerStruct3.Precision)
        PowerStruct3.BinCount = ConstantTable2.ConstantHashValue(2)
        PowerStruct3.LowerN = ConstantTable2.ConstantKeyValue(0)
        PowerStruct3.UpperN = GlobalState.MaxN
        PowerStruct3.Iteration = 0
        Do
            PowerStruct3.Iteration += 1
            DiffN = PowerStruct3.UpperN - PowerStruct3.LowerN
            ' Once the gap reaches the key-0 value or below, LowerN is set to UpperN so the loop
            ' ends after this pass, and the gap is replaced by the key-5 value before the step is
            ' chosen.
            If DiffN <= ConstantTable2.ConstantKeyValue(0) Then
                PowerStruct3.LowerN = PowerStruct3.UpperN
                DiffN = ConstantTable2.ConstantKeyValue(5)
            End If
            If DiffN > ConstantTable2.ConstantKeyValue(42) Then
                TrialN = Fix(PowerStruct3.LowerN + DiffN * ConstantTable2.ConstantKeyValue(43))
            ElseIf DiffN > ConstantTable2.ConstantKeyValue(44) Then
                TrialN = Fix(PowerStruct3.LowerN + DiffN * ConstantTable2.ConstantKeyValue(45))
            ElseIf DiffN > ConstantTable2.ConstantKeyValue(46) Then
                TrialN = Fix(PowerStruct3.LowerN + DiffN * ConstantTable2.ConstantKeyValue(47))
            Else
                ' Fix truncates toward zero, so the midpoint is rounded down for positive bounds.
                TrialN = Fix((PowerStruct3.LowerN + PowerStruct3.UpperN) / ConstantTable2.ConstantKeyValue(8))
            End If
            Data.N = TrialN
            GAMMA0(Data)
            ' Power carries the record's target power and Weight the achieved PowerTrial, so the
            ' logger receives both for the same TrialN.
            PowerStruct3.Power = Data.Power
            If Data.ECode = 0 Then
                PowerStruct3.Weight = Data.PowerTrial
                PowerStruct3.TrialN = TrialN
                W3 = 0
                LogWriter.WriteBinLog(W3, PowerStruct3, frmp)
            Else
                ' A failed trial marks N, Weight and TrialN as missing and sets Done to stop the
                ' loop; the check after the loop then leaves Data.N as the marker.
                Data.N = ConstantTable2.ConstantKeyValue(9)
                PowerStruct3.Weight = ConstantTable2.ConstantKeyValue(9)
                PowerStruct3.TrialN = ConstantTable2.ConstantKeyValue(9)
                PowerStruct3.Done = 1
            End If
        Loop Until (PowerStruct3.LowerN = PowerStruct3.UpperN) Or PowerStruct3.Done
        If PowerStruct3.Weight = ConstantTable2.ConstantKeyValue(9) Then
            Data.N = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' Numbers the inputs and hypothesis forms of this solver, with None as 0.
    ''' </summary>
    Private Enum CorrParamKey As Integer
        None = 0
        Power = 1
        Alpha = 2
        N = 3
        H1 = 4
        Diff = 5
        Ratio = 6
        OddsRatio = 7
        Pt = 8
        Ps = 9
    End Enum

    Private Enum CorrResultKey As Integer
        RhoIn = 1
        N = 2
        PtValue = 3
        PmcValue = 4
        PmtValue = 5
        P11Value = 6
        SigmaValue = 7
        RhoValue = 8
        MissValue = 9
        H1 = 10
        DiffValue = 11
    End Enum
End Module
