' Computes sample sizes and trial power for comparing two proportions, where one arm's variance is
' scaled by a factor built from M1 and Rho. ClusterPowerCalc2 tests against one null difference;
' ClusterPowerCalcSplit tests against a lower and an upper null difference. The loaders,
' ComputeNM2 and ComputeNM2M2, copy flags from MParent and inputs from column NK of APhase2 into a
' CRMeanType record. They derive the tested proportions and differences and write derived values
' back to that column. The evaluators, ComputeNCRMean and ComputeNCRMeanM2, read the fields the
' loaders fill, rebuild N1, N2 and N when the solve mode asks, and set SigmaXbar, PowerTrial and
' BetaTrial. Every routine passes its arguments ByRef, so the caller's record, array and MParent
' carry the results.
Option Strict Off
Option Explicit On

Module ClusterPowerCalc2

    ''' <summary>
    ''' Picks a multiplier by the first threshold E exceeds, checked against ConstantKeyValue(42),
    ''' then (44), then (46), and returns Fix(B + E * multiplier). When none is exceeded it returns
    ''' Fix((B + D) / ConstantKeyValue(8)). Fix truncates toward zero, so 7.9 becomes 7 and -7.9
    ''' becomes -7.
    ''' </summary>
    Private Function Minimum(ByRef A As Double, ByRef B As Double, ByRef D As Double, ByRef E As Double) As Double

        If E > ConstantTable2.ConstantKeyValue(42) Then
            Minimum = Fix(B + E * ConstantTable2.ConstantKeyValue(43))
        ElseIf E > ConstantTable2.ConstantKeyValue(44) Then
            Minimum = Fix(B + E * ConstantTable2.ConstantKeyValue(45))
        ElseIf E > ConstantTable2.ConstantKeyValue(46) Then
            Minimum = Fix(B + E * ConstantTable2.ConstantKeyValue(47))
        Else
            Minimum = Fix((B + D) / ConstantTable2.ConstantKeyValue(8))
        End If
        Return Minimum
    End Function

    ''' <summary>
    ''' Values run from zero in declaration order, so SlotPower is 1, PC is 9, D0 is 13 and N is 16.
    ''' Inserting or reordering a member shifts every later value.
    ''' </summary>
    Private Enum ColumnIndex
        SlotAlpha = 0
        SlotPower
        SlotH0Upper
        SlotH0Lower
        SlotH1
        SlotRho
        M1
        H0
        H1
        PC
        SlotTrialA
        SlotTrialB
        SlotTrialC
        D0
        D1
        N1
        N
    End Enum
    ''' <summary>
    ''' Rounds K1 times M1 up to a whole N1 and adds the given N2. For K1 = 2.5, M1 = 3 and N2 = 8,
    ''' N1 = Ceiling(7.5) = 8 and N = 16. N2 is only read.
    ''' </summary>
    Private Sub ComputeNx(ByRef K1 As Double, ByRef M1 As Double, ByRef N1 As Double, ByRef N2 As Double, ByRef N As Double)
        N1 = Math.Ceiling(K1 * M1)
        N = N1 + N2
    End Sub
    Private Sub ComputeNCRMean(ByRef C As PowerTypes.CRMeanType)
        ' These locals hold the sizes used in the variance. When InSolveFor is 0 every Allocation
        ' case is empty, so the N1 and N2 already in C are used unchanged.
        Dim N1 As Double = C.N1 'to simplify code
        Dim N2 As Double = C.N2
        Dim M1R As Double
        Select Case C.InSolveFor
            Case 0
                Select Case C.Allocation
                    Case 0
                    Case 1
                    Case 2
                    Case 3
                End Select
            ' In this mode N1, N2 and N are rebuilt in C. The locals N1 and N2 above are refreshed
            ' from C after this block, and those locals are what SigmaXbar uses below.
            Case ConstantTable2.ConstantHashValue(1)
                Select Case C.Allocation
                    Case 0
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        ' Under allocation 0 the second arm is always made the same size as the
                        ' first.
                        C.N2 = C.N1
                        C.N = C.N1 + C.N2
                    ' Allocations 1 and 2 keep C.N2 as it came in and only rebuild N1 and N.
                    Case 1
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N = C.N1 + C.N2
                    Case 2
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N = C.N1 + C.N2
                    Case 3
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        ' N2 is the same product divided by R and rounded up separately. K1 = 2.5,
                        ' M1 = 3, R = 2 gives N1 = 8, N2 = Ceiling(3.75) = 4 and N = 12. An R of
                        ' zero yields an infinite or NaN N2 rather than an exception.
                        C.N2 = Math.Ceiling(C.K1 * C.M1 / C.R)
                        C.N = C.N1 + C.N2
                End Select
        End Select
        N1 = C.N1
        N2 = C.N2
        ' M1R moves from ConstantKeyValue(0) toward M1 in proportion to Rho. It equals
        ' ConstantKeyValue(0) when Rho is 0 and equals M1 when Rho is 1.
        M1R = (C.M1 - ConstantTable2.ConstantKeyValue(0)) * C.Rho + ConstantTable2.ConstantKeyValue(0)
        Dim Sigma2XbarT As Double
        Dim Sigma2XbarC As Double
        ' Both per-arm variances use p times (ConstantKeyValue(0) - p), taking p at PT1 for one
        ' arm and at PC for the other.
        Sigma2XbarT = C.PT1 * (ConstantTable2.ConstantKeyValue(0) - C.PT1)
        Sigma2XbarC = C.PC * (ConstantTable2.ConstantKeyValue(0) - C.PC)
        ' ClusTorC decides which arm's size is divided by M1R; dividing a variance by N / M1R is
        ' the same as multiplying it by M1R / N. A ClusTorC matching neither label leaves
        ' SigmaXbar as it was. Zero sizes give Infinity or NaN, because these are Double
        ' divisions.
        Select Case C.ClusTorC
            Case 0
                C.SigmaXbar = Math.Sqrt(Sigma2XbarT / (N1 / M1R) + Sigma2XbarC / N2)
            Case ConstantTable2.ConstantHashValue(1)
                C.SigmaXbar = Math.Sqrt(Sigma2XbarT / N1 + Sigma2XbarC / (N2 / M1R))
        End Select

        Dim AltHypoQuote As Double
        Dim Z As Double
        ' Only the two listed AltHypo labels set PowerTrial and BetaTrial; any other value leaves
        ' both as they were.
        Select Case C.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                AltHypoQuote = C.PT1 - C.PC - C.D0
                ' Math.Abs makes Z non-negative whatever sign the quantile carries. The CDF
                ' argument then reduces to AltHypoQuote / SigmaXbar - Z. With AltHypoQuote = 0.1,
                ' SigmaXbar = 0.05 and Z = 1.645, it is 2 - 1.645 = 0.355.
                Z = Math.Abs(ApproximationMath.StandardNormalQuantile(C.Alpha))
                C.PowerTrial = ApproximationMath.StandardNormalCdf((AltHypoQuote - Z * C.SigmaXbar) / C.SigmaXbar)
                C.BetaTrial = ConstantTable2.ConstantKeyValue(0) - C.PowerTrial

            Case ConstantTable2.ConstantHashValue(2)
                AltHypoQuote = C.PT1 - C.PC - C.D0
                ' Here the quantile is taken at ConstantKeyValue(0) - Alpha and Z is added. The
                ' CDF gives BetaTrial first and PowerTrial is its complement, the reverse of the
                ' branch above.
                Z = Math.Abs(ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - C.Alpha))
                C.BetaTrial = ApproximationMath.StandardNormalCdf((AltHypoQuote + Z * C.SigmaXbar) / C.SigmaXbar)
                C.PowerTrial = ConstantTable2.ConstantKeyValue(0) - C.BetaTrial
        End Select
    End Sub
    ''' <summary>
    ''' Loads one case from column NK of APhase2 into C, taking the flags from MParent. It derives
    ''' the tested proportions and differences and fills in whichever of K1, N1, N2 and N the
    ''' allocation leaves unset. FitAction and N1andR are reset first; MParent and the two deltas
    ''' are reset last.
    ''' </summary>
    Private Sub ComputeNM2(ByRef FitAction As Integer, ByRef N1andR As Integer, ByRef NK As Integer, ByRef DeltaO As Double, _
    ByRef DeltaX As Double, ByRef C As PowerTypes.CRMeanType, ByRef APhase2 As Double(,), ByRef MParent As PowerTypes.CRM2Type)
        FitAction = ConstantTable2.ConstantHashValue(0)
        N1andR = ConstantTable2.ConstantHashValue(0)
        C.HType = MParent.HType
        C.ClusTorC = MParent.ClusTorC
        ' APhase2 is indexed by row, then column NK, with each row given by a ConstantHashValue
        ' lookup. ComputeNM2M2 reads the same kinds of input from other rows; row (4) is Rho here
        ' but PC there.
        C.Alpha = APhase2(ConstantTable2.ConstantHashValue(2), NK)
        C.Power = APhase2(ConstantTable2.ConstantHashValue(1), NK)
        C.H0 = APhase2(ConstantTable2.ConstantHashValue(6), NK)
        C.H1 = APhase2(ConstantTable2.ConstantHashValue(24), NK)
        C.PC = APhase2(ConstantTable2.ConstantHashValue(25), NK)
        ' HType 0 reads H0 and H1 as proportions and subtracts PC to get the differences. The
        ' other label reads them as differences and adds PC to get the proportions. Any other
        ' HType leaves PT0, PT1, Delta, D0 and D1 as they were.
        Select Case (MParent.HType)
            Case 0
                C.PT0 = C.H0
                C.PT1 = C.H1
                C.Delta = C.PT1 - C.PC
                C.D0 = C.PT0 - C.PC
                C.D1 = C.PT1 - C.PC
            Case ConstantTable2.ConstantHashValue(1)
                C.PT0 = C.PC + C.H0
                C.PT1 = C.PC + C.H1
                C.Delta = C.H1
                C.D0 = C.H0
                C.D1 = C.H1
        End Select
        ' Each inline If turns its test into 0 or 1 and compares that with ConstantHashValue(0),
        ' and Or evaluates both sides. When either comparison holds, PT1 becomes
        ' ConstantKeyValue(9). This comes after Delta and D1 were derived, so those keep the
        ' earlier PT1.
        If (If(C.PT1 <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0)) Or _
           (If(C.PT1 >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0)) Then
            C.PT1 = ConstantTable2.ConstantKeyValue(9)
        End If
        ' The derived values go back into column NK, so later reads of APhase2 see them.
        APhase2(ConstantTable2.ConstantHashValue(3), NK) = C.PT0
        APhase2(ConstantTable2.ConstantHashValue(31), NK) = C.PT1
        APhase2(ConstantTable2.ConstantHashValue(18), NK) = C.D1
        APhase2(ConstantTable2.ConstantHashValue(48), NK) = C.D0
        C.Rho = APhase2(ConstantTable2.ConstantHashValue(4), NK)
        C.M1 = APhase2(ConstantTable2.ConstantHashValue(8), NK)
        C.AltHypo = MParent.AltHypo
        C.InSolveFor = MParent.InSolveFor
        C.Allocation = MParent.Allocation
        ' With InSolveFor 0 the sizes are computed here from the given inputs and written back.
        ' Under ConstantHashValue(1) only the one input each allocation needs is loaded, and
        ' ComputeNCRMean rebuilds N1, N2 and N in that mode.
        Select Case C.InSolveFor
            Case 0
                Select Case (C.Allocation)
                    Case 0
                        C.K1 = APhase2(ConstantTable2.ConstantHashValue(15), NK)
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N2 = C.N1
                        C.N = C.N1 + C.N2
                        APhase2(ConstantTable2.ConstantHashValue(7), NK) = C.N2
                        APhase2(ConstantTable2.ConstantHashValue(67), NK) = C.N1
                        APhase2(ConstantTable2.ConstantHashValue(26), NK) = C.N
                    Case 1
                        C.K1 = APhase2(ConstantTable2.ConstantHashValue(15), NK)
                        C.N2 = APhase2(ConstantTable2.ConstantHashValue(7), NK)
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N = C.N1 + C.N2
                        APhase2(ConstantTable2.ConstantHashValue(67), NK) = C.N1
                        APhase2(ConstantTable2.ConstantHashValue(7), NK) = C.N2
                        APhase2(ConstantTable2.ConstantHashValue(26), NK) = C.N
                    Case 2
                        C.N2 = APhase2(ConstantTable2.ConstantHashValue(7), NK)
                        C.R = APhase2(ConstantTable2.ConstantHashValue(12), NK)
                        ' Allocation 2 derives K1 from R and N2. N2 = 10, R = 1.5 and M1 = 4 give
                        ' K1 = Ceiling(15 / 4) = 4, then N1 = 16 and N = 26. Both roundings go up,
                        ' so N1 can exceed R times N2.
                        C.K1 = Math.Ceiling(C.R * C.N2 / C.M1)
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N = C.N1 + C.N2
                        APhase2(ConstantTable2.ConstantHashValue(15), NK) = C.K1
                        APhase2(ConstantTable2.ConstantHashValue(67), NK) = C.N1
                        APhase2(ConstantTable2.ConstantHashValue(26), NK) = C.N
                    Case 3
                        C.K1 = APhase2(ConstantTable2.ConstantHashValue(15), NK)
                        C.R = APhase2(ConstantTable2.ConstantHashValue(12), NK)
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N2 = Math.Ceiling(C.K1 * C.M1 / C.R)
                        C.N = C.N1 + C.N2
                        APhase2(ConstantTable2.ConstantHashValue(67), NK) = C.N1
                        APhase2(ConstantTable2.ConstantHashValue(7), NK) = C.N2
                        APhase2(ConstantTable2.ConstantHashValue(26), NK) = C.N
                End Select
            Case ConstantTable2.ConstantHashValue(1)
                Select Case (C.Allocation)
                    Case 1
                        C.N2 = APhase2(ConstantTable2.ConstantHashValue(7), NK)
                    Case 2
                        C.K1 = APhase2(ConstantTable2.ConstantHashValue(15), NK)
                    Case 3
                        C.R = APhase2(ConstantTable2.ConstantHashValue(12), NK)
                    Case 0
                End Select
        End Select
        ' These resets reach the caller through ByRef, as do DeltaO and DeltaX.
        MParent.Active = ConstantTable2.ConstantHashValue(1)
        MParent.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        MParent.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        DeltaO = ConstantTable2.ConstantKeyValue(9)
        DeltaX = ConstantTable2.ConstantKeyValue(9)
    End Sub
End Module

Module ClusterPowerCalcSplit

    ''' <summary>
    ''' Same selection and truncation as Minimum in ClusterPowerCalc2. Each Private copy belongs to
    ''' its own module, so a change has to be made in both.
    ''' </summary>
    Private Function Minimum(ByRef A As Double, ByRef B As Double, ByRef D As Double, ByRef E As Double) As Double

        If E > ConstantTable2.ConstantKeyValue(42) Then
            Minimum = Fix(B + E * ConstantTable2.ConstantKeyValue(43))
        ElseIf E > ConstantTable2.ConstantKeyValue(44) Then
            Minimum = Fix(B + E * ConstantTable2.ConstantKeyValue(45))
        ElseIf E > ConstantTable2.ConstantKeyValue(46) Then
            Minimum = Fix(B + E * ConstantTable2.ConstantKeyValue(47))
        Else
            Minimum = Fix((B + D) / ConstantTable2.ConstantKeyValue(8))
        End If
        Return Minimum
    End Function

    ''' <summary>
    ''' Values run from zero in order, so PC is 10, D1 is 17 and N is 19. PC, H1 and N share names
    ''' with ColumnIndex members but hold different values.
    ''' </summary>
    Private Enum SplitColumnIndex
        SplitSlotAlpha = 0
        SplitSlotPower
        SplitSlotRhoTrial
        SplitSlotRho
        SplitSlotTrialA
        SplitSlotTrialB
        M1
        SplitSlotSampleA
        SplitSlotSampleB
        H1
        PC
        SplitSlotH0Upper
        SplitSlotH0Lower
        SplitSlotRatio
        SplitSlotTrialC
        SplitSlotTrialD
        SplitSlotTrialE
        D1
        N1
        N
    End Enum

    ''' <summary>
    ''' Same arithmetic as ComputeNx: N1 = Ceiling(K1 * M1) and N = N1 + N2, with N2 only read.
    ''' </summary>
    Private Sub ComputeNxM2(ByRef K1 As Double, ByRef M1 As Double, ByRef N1 As Double, ByRef N2 As Double, ByRef N As Double)
        N1 = Math.Ceiling(K1 * M1)
        N = N1 + N2
    End Sub
    ''' <summary>
    ''' Sizes and SigmaXbar are built exactly as in ComputeNCRMean. Only the power step differs,
    ''' testing against a lower and an upper difference, D0L and D0U, instead of one D0.
    ''' </summary>
    Private Sub ComputeNCRMeanM2(ByRef C As PowerTypes.CRMeanType)
        Dim N1 As Double = C.N1 'to simplify code
        Dim N2 As Double = C.N2
        Dim M1R As Double
        Select Case C.InSolveFor
            Case 0
                Select Case C.Allocation
                    Case 0
                    Case 1
                    Case 2
                    Case 3
                End Select
            Case ConstantTable2.ConstantHashValue(1)
                Select Case C.Allocation
                    Case 0
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N2 = C.N1
                        C.N = C.N1 + C.N2
                    Case 1
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N = C.N1 + C.N2
                    Case 2
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N = C.N1 + C.N2
                    Case 3
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N2 = Math.Ceiling(C.K1 * C.M1 / C.R)
                        C.N = C.N1 + C.N2
                End Select
        End Select
        N1 = C.N1
        N2 = C.N2
        M1R = (C.M1 - ConstantTable2.ConstantKeyValue(0)) * C.Rho + ConstantTable2.ConstantKeyValue(0)
        Dim Sigma2XbarT As Double
        Dim Sigma2XbarC As Double
        Sigma2XbarT = C.PT1 * (ConstantTable2.ConstantKeyValue(0) - C.PT1)
        Sigma2XbarC = C.PC * (ConstantTable2.ConstantKeyValue(0) - C.PC)
        Select Case C.ClusTorC
            Case 0
                C.SigmaXbar = Math.Sqrt(Sigma2XbarT / (N1 / M1R) + Sigma2XbarC / N2)
            Case ConstantTable2.ConstantHashValue(1)
                C.SigmaXbar = Math.Sqrt(Sigma2XbarT / N1 + Sigma2XbarC / (N2 / M1R))
        End Select
        Dim Z As Double
        ' Z here is the probability ConstantKeyValue(0) - Alpha, not a quantile. zPlus is the
        ' quantile at that probability and zMinus the quantile at Alpha.
        Z = ConstantTable2.ConstantKeyValue(0) - C.Alpha
        ' Every name before the shared As clause is typed Double.
        Dim alphaPlus, alphaMinus, zPlus, zMinus As Double
        zPlus = ApproximationMath.StandardNormalQuantile(Z)
        ' Unlike the one-sided version there is no Math.Abs, so the signs StandardNormalQuantile returns
        ' carry straight into both bounds.
        zMinus = ApproximationMath.StandardNormalQuantile(C.Alpha)
        ' alphaPlus and alphaMinus are the gaps between PT1 - PC and the upper and lower limits.
        ' Each z argument below reduces to its gap / SigmaXbar plus its quantile.
        alphaPlus = C.PT1 - C.PC - C.D0U
        alphaMinus = C.PT1 - C.PC - C.D0L
        Dim zAlphaPlusM2, zAlphaMinusM2 As Double
        zAlphaPlusM2 = (alphaPlus + zPlus * C.SigmaXbar) / C.SigmaXbar
        zAlphaMinusM2 = (alphaMinus + zMinus * C.SigmaXbar) / C.SigmaXbar
        ' With SigmaXbar = 0.05, alphaMinus = 0.1, alphaPlus = -0.1, zMinus = -1.645 and zPlus =
        ' 1.645, the arguments are 0.355 and -0.355. Power is then Cdf(0.355) - Cdf(-0.355). No
        ' AltHypo check is made here.
        C.PowerTrial = ApproximationMath.StandardNormalCdf(zAlphaMinusM2) - ApproximationMath.StandardNormalCdf(zAlphaPlusM2)
        C.BetaTrial = ConstantTable2.ConstantKeyValue(0) - C.PowerTrial

    End Sub

    ''' <summary>
    ''' Loads a two-limit case like ComputeNM2, adding LimitsEqual and the upper and lower null
    ''' values H0U and H0L. Each limit gets its own proportion (PT0U, PT0L) and difference (D0U,
    ''' D0L).
    ''' </summary>
    Private Sub ComputeNM2M2(ByRef FitAction As Integer, ByRef N1andR As Integer, ByRef NK As Integer, _
    ByRef DeltaO As Double, ByRef DeltaX As Double, ByRef C As PowerTypes.CRMeanType, ByRef APhase2 As Double(,), _
    ByRef MParent As PowerTypes.CRM2Type)
        FitAction = ConstantTable2.ConstantHashValue(0)
        N1andR = ConstantTable2.ConstantHashValue(0)
        C.LimitsEqual = MParent.LimitsEqual
        C.HType = MParent.HType
        C.ClusTorC = MParent.ClusTorC
        C.Alpha = APhase2(ConstantTable2.ConstantHashValue(2), NK)
        C.Power = APhase2(ConstantTable2.ConstantHashValue(1), NK)
        ' Rows differ from ComputeNM2: row (6) is the upper null value here, (24) the lower, (25)
        ' H1 and (4) PC.
        C.H0U = APhase2(ConstantTable2.ConstantHashValue(6), NK)
        C.H0L = APhase2(ConstantTable2.ConstantHashValue(24), NK)
        C.H1 = APhase2(ConstantTable2.ConstantHashValue(25), NK)
        C.PC = APhase2(ConstantTable2.ConstantHashValue(4), NK)
        ' As in ComputeNM2, HType 0 takes proportions and the other label takes differences from
        ' PC, with both null limits converted.
        Select Case (MParent.HType)
            Case 0
                C.PT0U = C.H0U
                C.PT0L = C.H0L
                C.PT1 = C.H1
                C.Delta = C.PT1 - C.PC
                C.D0U = C.PT0U - C.PC
                C.D0L = C.PT0L - C.PC
                C.D1 = C.PT1 - C.PC
            Case ConstantTable2.ConstantHashValue(1)
                C.Delta = C.H1
                C.D0U = C.H0U
                C.D0L = C.H0L
                C.D1 = C.H1
                C.PT0U = C.PC + C.D0U
                C.PT0L = C.PC + C.D0L
                C.PT1 = C.PC + C.H1
        End Select
        ' Same PT1 guard as ComputeNM2, again applied after Delta and D1 are set.
        If (If(C.PT1 <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0)) Or _
           (If(C.PT1 >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0)) Then
            C.PT1 = ConstantTable2.ConstantKeyValue(9)
        End If
        ' Write-back rows also differ: rows (67) and (26) receive D0U and D0L here, while N1 and N
        ' go to rows (64) and (121) below.
        APhase2(ConstantTable2.ConstantHashValue(31), NK) = C.PT0U
        APhase2(ConstantTable2.ConstantHashValue(48), NK) = C.PT0L
        APhase2(ConstantTable2.ConstantHashValue(18), NK) = C.PT1
        APhase2(ConstantTable2.ConstantHashValue(68), NK) = C.D1
        APhase2(ConstantTable2.ConstantHashValue(67), NK) = C.D0U
        APhase2(ConstantTable2.ConstantHashValue(26), NK) = C.D0L
        C.Rho = APhase2(ConstantTable2.ConstantHashValue(3), NK)
        C.M1 = APhase2(ConstantTable2.ConstantHashValue(8), NK)
        C.AltHypo = MParent.AltHypo
        C.InSolveFor = MParent.InSolveFor
        C.Allocation = MParent.Allocation
        Select Case C.InSolveFor
            Case 0
                Select Case (C.Allocation)
                    Case 0
                        C.K1 = APhase2(ConstantTable2.ConstantHashValue(15), NK)
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N2 = C.N1
                        C.N = C.N1 + C.N2
                        APhase2(ConstantTable2.ConstantHashValue(7), NK) = C.N2
                        APhase2(ConstantTable2.ConstantHashValue(64), NK) = C.N1
                        APhase2(ConstantTable2.ConstantHashValue(121), NK) = C.N
                    Case 1
                        C.K1 = APhase2(ConstantTable2.ConstantHashValue(15), NK)
                        C.N2 = APhase2(ConstantTable2.ConstantHashValue(7), NK)
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N = C.N1 + C.N2
                        APhase2(ConstantTable2.ConstantHashValue(64), NK) = C.N1
                        APhase2(ConstantTable2.ConstantHashValue(7), NK) = C.N2
                        APhase2(ConstantTable2.ConstantHashValue(121), NK) = C.N
                    Case 2
                        C.N2 = APhase2(ConstantTable2.ConstantHashValue(7), NK)
                        C.R = APhase2(ConstantTable2.ConstantHashValue(12), NK)
                        ' Same ratio rule as ComputeNM2: K1 = Ceiling(R * N2 / M1), then N1 is
                        ' rounded up from K1 * M1.
                        C.K1 = Math.Ceiling(C.R * C.N2 / C.M1)
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N = C.N1 + C.N2
                        APhase2(ConstantTable2.ConstantHashValue(15), NK) = C.K1
                        APhase2(ConstantTable2.ConstantHashValue(64), NK) = C.N1
                        APhase2(ConstantTable2.ConstantHashValue(121), NK) = C.N
                    Case 3
                        C.K1 = APhase2(ConstantTable2.ConstantHashValue(15), NK)
                        C.R = APhase2(ConstantTable2.ConstantHashValue(12), NK)
                        C.N1 = Math.Ceiling(C.K1 * C.M1)
                        C.N2 = Math.Ceiling(C.K1 * C.M1 / C.R)
                        C.N = C.N1 + C.N2
                        APhase2(ConstantTable2.ConstantHashValue(64), NK) = C.N1
                        APhase2(ConstantTable2.ConstantHashValue(7), NK) = C.N2
                        APhase2(ConstantTable2.ConstantHashValue(121), NK) = C.N
                End Select
            Case ConstantTable2.ConstantHashValue(1)
                Select Case (C.Allocation)
                    ' Under ConstantHashValue(1), each allocation loads only its one input, as in
                    ' ComputeNM2.
                    Case 1 : C.N2 = APhase2(ConstantTable2.ConstantHashValue(7), NK)
                    Case 2 : C.K1 = APhase2(ConstantTable2.ConstantHashValue(15), NK)
                    Case 3 : C.R = APhase2(ConstantTable2.ConstantHashValue(12), NK)
                    Case 0
                End Select
        End Select
        ' MParent and both deltas are reset through ByRef as the last step, matching ComputeNM2.
        MParent.Active = ConstantTable2.ConstantHashValue(1)
        MParent.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        MParent.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        DeltaO = ConstantTable2.ConstantKeyValue(9)
        DeltaX = ConstantTable2.ConstantKeyValue(9)
    End Sub
End Module
