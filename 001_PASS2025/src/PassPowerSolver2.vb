' Solves single-proportion design problems by repeated power evaluation. PoissonEq computes power
' for the current N, P0 and P1, either by a normal approximation or exactly from rejection bounds
' and per-count probabilities. PopNQ must run first on the exact path, because it fills R0, R01,
' R02, actual alpha and each test's ZCrit, which PoissonEq reads. Prop1NestedParmCalc loads one
' input column into PropInfo and fixes AltHypo, and HTypeInterpret sets AltHypoDirection.
' PropOneEquivalent2 (searching P1) and PO1SampleSize (searching N) evaluate a deep copy: they
' grow a trial value until the power target is met, then narrow the bracket by bisection.
Imports System.Math

Module PassPowerSolver2

    ''' <summary>
    ''' Looks for a P1 whose power reaches PropInfo.Power and writes the result to PropInfo.P1 and
    ''' PropInfo.PowerTrial. Search = 1 grows P1 upward from above P0 before bisecting. Search = 0
    ''' bisects between a fixed upper end and a point below P0. Any other Search value leaves
    ''' PropInfo untouched.
    ''' </summary>
    Private Sub PropOneEquivalent2(ByRef PropInfo As PowerTypes.PASSProp1aType, ByRef ttestinfo As PowerTypes.PassProp1Type, ByRef Panel As PASS_2025.PanelFrm)
        Dim LowP1 As Double
        Dim HighP1 As Double
        Dim LowPower As Double
        Dim HighPower As Double
        Dim NewInfo As PowerTypes.PASSProp1aType
        Dim Found As Integer
        Dim TimesThru As Integer

        If ttestinfo.Search <> 0 Then
            If ttestinfo.Search = 1 Then
                LowP1 = PropInfo.P0 + ConstantTable2.ConstantKeyValue(18)
                HighP1 = ConstantTable2.ConstantKeyValue(0)
                ' Trials run on a deep copy, so the caller's record is written only once the
                ' search has an answer.
                NewInfo = CType(WindowHelpers.DeepCopy(PropInfo), PowerTypes.PASSProp1aType)
                Found = 0
                ' Expansion phase, capped at ConstantHashValue(541) passes. A trial that meets the
                ' target closes the bracket. Otherwise that trial becomes the low end and HighP1
                ' is scaled by ConstantKeyValue(20).
                For TimesThru = 1 To ConstantTable2.ConstantHashValue(541)
                    NewInfo.P1 = HighP1
                    PoissonEq(NewInfo, ttestinfo)
                    If NewInfo.PowerTrial >= PropInfo.Power Then
                        HighP1 = NewInfo.P1
                        Found = 1
                        Exit For
                    End If
                    HighP1 *= ConstantTable2.ConstantKeyValue(20)
                    ' LowP1 always holds a value already shown to fall short, so the bracket has a
                    ' failing low end and a passing high end.
                    LowP1 = NewInfo.P1
                Next
                If Found = 1 Then
                    ' These seed the power gap used by the stopping test. Each bisection pass then
                    ' overwrites the side it moves.
                    HighPower = ConstantTable2.ConstantKeyValue(20)
                    LowPower = ConstantTable2.ConstantKeyValue(27)
                    ' Bisection: each trial replaces the end on its own side of the target. For a
                    ' target of 0.8, a trial power of 0.83 pulls HighP1 down to the trial, and a
                    ' trial power of 0.77 pushes LowP1 up to it.
                    For TimesThru = 1 To ConstantTable2.ConstantHashValue(32)
                        NewInfo.P1 = (LowP1 + HighP1) / ConstantTable2.ConstantKeyValue(8)
                        ' Each trial P1 is appended to the notes box, so the search path is
                        ' visible to the user.
                        RichTextFormatter.InsertTaggedText(Panel.RichTextBox_Notes, StringTable.GetString(710865) & NewInfo.P1)
                        PoissonEq(NewInfo, ttestinfo)
                        If NewInfo.PowerTrial >= PropInfo.Power Then
                            HighP1 = NewInfo.P1
                            HighPower = NewInfo.PowerTrial
                        Else
                            LowP1 = NewInfo.P1
                            LowPower = NewInfo.PowerTrial
                        End If
                        ' Stops once the powers at the two ends differ by less than
                        ' ConstantKeyValue(29). Otherwise the loop ends after
                        ' ConstantHashValue(32) passes.
                        If HighPower - LowPower < ConstantTable2.ConstantKeyValue(29) Then Exit For
                    Next
                    ' Re-evaluates at the passing end, so the reported P1 and PowerTrial belong to
                    ' the same trial.
                    NewInfo.P1 = HighP1
                    PoissonEq(NewInfo, ttestinfo)
                    PropInfo.PowerTrial = NewInfo.PowerTrial
                    PropInfo.P1 = NewInfo.P1
                Else
                    ' No bracket was found within the pass limit, so both outputs get the table's
                    ' marker value.
                    PropInfo.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    PropInfo.P1 = ConstantTable2.ConstantKeyValue(9)
                End If
            End If
        Else
            ' Fixed-bracket variant: the high end is a table value and the low end sits below P0.
            ' The high end is checked once before bisecting.
            HighP1 = ConstantTable2.ConstantKeyValue(18)
            LowP1 = PropInfo.P0 - ConstantTable2.ConstantKeyValue(18)
            NewInfo = CType(WindowHelpers.DeepCopy(PropInfo), PowerTypes.PASSProp1aType)
            NewInfo.P1 = HighP1
            PoissonEq(NewInfo, ttestinfo)
            ' The entry check is strict (>), while the loop accepts equality (>=). Power exactly
            ' at the target at the high end therefore reports the marker value.
            If NewInfo.PowerTrial > PropInfo.Power Then
                LowPower = ConstantTable2.ConstantKeyValue(27)
                HighPower = ConstantTable2.ConstantKeyValue(20)
                ' Same bisection and stopping rule as the Search = 1 branch.
                For TimesThru = 1 To ConstantTable2.ConstantHashValue(32)
                    NewInfo.P1 = (HighP1 + LowP1) / ConstantTable2.ConstantKeyValue(8)
                    RichTextFormatter.InsertTaggedText(Panel.RichTextBox_Notes, StringTable.GetString(710865) & NewInfo.P1)
                    PoissonEq(NewInfo, ttestinfo)
                    If NewInfo.PowerTrial >= PropInfo.Power Then
                        HighP1 = NewInfo.P1
                        HighPower = NewInfo.PowerTrial
                    Else
                        LowP1 = NewInfo.P1
                        LowPower = NewInfo.PowerTrial
                    End If
                    If HighPower - LowPower < ConstantTable2.ConstantKeyValue(29) Then Exit For
                Next
                NewInfo.P1 = HighP1
                PoissonEq(NewInfo, ttestinfo)
                PropInfo.PowerTrial = NewInfo.PowerTrial
                PropInfo.P1 = NewInfo.P1
            Else
                PropInfo.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                PropInfo.P1 = ConstantTable2.ConstantKeyValue(9)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the smallest N whose power reaches PropInfo.Power. N starts at ConstantKeyValue(19)
    ''' and is scaled by ConstantKeyValue(20) until the target is met, then bisected between N2
    ''' (falls short) and N1 (meets the target). A finite population (PopN &gt; ConstantKeyValue(5))
    ''' caps every trial N at PopN.
    ''' </summary>
    Private Sub PO1SampleSize(ByRef PropInfo As PowerTypes.PASSProp1aType, ByRef tt As PowerTypes.PassProp1Type, ByRef Panel As PASS_2025.PanelFrm)
        Dim N1 As Double
        Dim N2 As Double = ConstantTable2.ConstantKeyValue(26)
        Dim NewInfo As PowerTypes.PASSProp1aType
        Dim Found As Integer
        Dim TimesThru As Integer
        Dim HighPower As Double
        Dim LowPower As Double

        N1 = ConstantTable2.ConstantKeyValue(19)
        If tt.PopN > ConstantTable2.ConstantKeyValue(5) Then N1 = Min(N1, tt.PopN)
        NewInfo = CType(WindowHelpers.DeepCopy(PropInfo), PowerTypes.PASSProp1aType)
        Found = 0
        ' With P0 = P1 no search runs, Found stays 0, and the marker values are returned.
        If NewInfo.P0 <> NewInfo.P1 Then
            For TimesThru = 1 To ConstantTable2.ConstantHashValue(541)
                NewInfo.N = N1
                ' On the exact path the rejection bounds depend on N, so PopNQ is rerun for every
                ' trial before PoissonEq.
                If tt.CalcApproxPower = 0 Then PopNQ(NewInfo, tt)
                PoissonEq(NewInfo, tt)
                If NewInfo.PowerTrial >= PropInfo.Power Then
                    N1 = NewInfo.N
                    Found = 1
                    Exit For
                End If
                N1 *= ConstantTable2.ConstantKeyValue(20)
                ' N2 remembers the last failing N. Growth also stops once that N passes
                ' GlobalState.vbLargeNumber, which leaves Found at 0.
                N2 = NewInfo.N
                If tt.PopN > ConstantTable2.ConstantKeyValue(5) Then N1 = Min(N1, tt.PopN)
                If N2 > GlobalState.vbLargeNumber Then Exit For
            Next
        End If
        If Found = 1 Then
            HighPower = ConstantTable2.ConstantKeyValue(20)
            LowPower = ConstantTable2.ConstantKeyValue(27)
            ' Here N1 is the passing (larger) end and N2 the failing one, so a passing trial
            ' lowers N1 and a failing trial raises N2.
            For TimesThru = 1 To ConstantTable2.ConstantHashValue(541)
                NewInfo.N = (N2 + N1) / ConstantTable2.ConstantKeyValue(8)
                ' The note prefix is one of two strings, chosen by CalcApproxPower, followed by
                ' the rounded-up trial N.
                RichTextFormatter.InsertTaggedText(Panel.RichTextBox_Notes, If(tt.CalcApproxPower <> 0, StringTable.GetString(710697), StringTable.GetString(712661)) & StringTable.GetString(710809) & Ceiling(NewInfo.N))
                If tt.CalcApproxPower = 0 Then PopNQ(NewInfo, tt)
                PoissonEq(NewInfo, tt)
                If NewInfo.PowerTrial >= PropInfo.Power Then
                    N1 = NewInfo.N
                    HighPower = NewInfo.PowerTrial
                Else
                    N2 = NewInfo.N
                    LowPower = NewInfo.PowerTrial
                End If
                ' Sample sizes are whole numbers, so the search also stops once both ends round up
                ' to the same integer. For example, N2 = 47.2 and N1 = 47.9 both give 48.
                If (HighPower - LowPower < ConstantTable2.ConstantKeyValue(29)) Or (Ceiling(N1) = Ceiling(N2)) Then Exit For
                ' In exact mode the loop also stops when the rounded ends are no more than
                ' ConstantKeyValue(0) apart, since exact power is evaluated only at whole counts.
                If (tt.CalcApproxPower = 0) And Not (Ceiling(N1) - Ceiling(N2) > ConstantTable2.ConstantKeyValue(0)) Then Exit For
            Next
            ' The answer is the rounded-up passing end. PopNQ and PoissonEq are rerun on PropInfo
            ' itself so its bounds, actual alpha and power describe that N.
            PropInfo.N = Ceiling(N1)
            If tt.CalcApproxPower = 0 Then PopNQ(PropInfo, tt)
            PoissonEq(PropInfo, tt)
        Else
            ' The failure covers equal proportions, running out of passes, and exceeding the size
            ' limit. N, Alpha and Power all receive the marker value.
            PropInfo.N = ConstantTable2.ConstantKeyValue(9)
            PropInfo.Alpha = ConstantTable2.ConstantKeyValue(9)
            PropInfo.Power = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub


    '*********************************************************************
    Private Sub Prop1NestedParmCalc(ByRef Column As Integer, ByRef V(,) As Double, ByRef PropInfo As PowerTypes.PASSProp1aType, ByRef ttestinfo As PowerTypes.PassProp1Type)
        ' Loads column Column of grid V into PropInfo. Row 1 gives P0, and row 2 goes through
        ' DeriveBoundedValue with P0 and P1. Rows indexed by hash constants give C, N, Alpha and
        ' Beta. Power is ConstantKeyValue(0) minus Beta, and the search counters and Old1/Old2 are
        ' reset for a fresh solve.
        Dim ParmCode As Integer
        Dim Use As Integer

        PropInfo.Finish = 0
        PropInfo.iter = 0
        PropInfo.C = V(ConstantTable2.ConstantHashValue(8), Column)
        PropInfo.P0 = V(1, Column)
        Use = 0
        PowerCalculator10.DeriveBoundedValue(Use, ttestinfo.ParmType, V(2, Column), PropInfo.P0, PropInfo.P1, ParmCode)
        PropInfo.N = V(ConstantTable2.ConstantHashValue(12), Column)
        ' N is floored at ConstantKeyValue(0), so later square roots and quantile calls never see
        ' a smaller N.
        If PropInfo.N < ConstantTable2.ConstantKeyValue(0) Then PropInfo.N = ConstantTable2.ConstantKeyValue(0)
        PropInfo.Alpha = V(ConstantTable2.ConstantHashValue(7), Column)
        PropInfo.Beta = V(ConstantTable2.ConstantHashValue(15), Column)
        ' The risk targets mirror the error rates: consumer risk takes Beta and producer risk
        ' takes Alpha.
        PropInfo.ConsRiskTarget = PropInfo.Beta
        PropInfo.ProdRiskTarget = PropInfo.Alpha
        PropInfo.Power = ConstantTable2.ConstantKeyValue(0) - PropInfo.Beta
        PropInfo.Old1 = ConstantTable2.ConstantKeyValue(9)
        PropInfo.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' For PowerBeta the one-sided direction follows the sign of P1 - P0. P1 equal to P0 falls
        ' to Negative. For Binamial, AltHypo is a fixed value cast from ConstantHashValue(12).
        Select Case ttestinfo.AltHypo2
            Case PASS_2025.Enums._AltHypo2.PowerBeta
                If PropInfo.P1 > PropInfo.P0 Then
                    ttestinfo.AltHypo = PASS_2025.Enums._AltHypo.Positive
                Else
                    ttestinfo.AltHypo = PASS_2025.Enums._AltHypo.Negative
                End If
            Case PASS_2025.Enums._AltHypo2.Binamial
                ttestinfo.AltHypo = CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._AltHypo)
        End Select
        ' On the exact path the rejection bounds are built here, because PoissonEq reads R0, R01
        ' and R02 without computing them.
        If ttestinfo.CalcApproxPower = 0 Then
            PopNQ(PropInfo, ttestinfo)
        End If
    End Sub

    '*******************************************************************************
    Private Sub HTypeInterpret(ByVal ValCode() As Integer, ByVal V() As Double, ByVal ComplicationCode() As Double, ByRef ttestinfo As PowerTypes.PassProp1Type)
        ' Sets AltHypoDirection. For PowerBeta when solving with SolveFor = 2, Search = 1 gives
        ' TwoSided and any other Search gives Up. Otherwise every column and row cell derives a
        ' bound, and the result is folded into the running direction.
        Dim Bound As Double
        Dim BoundCode As Integer
        Dim Use As Integer
        Dim colindex As Integer
        Dim Row As Integer

        Select Case ttestinfo.AltHypo2
            Case PASS_2025.Enums._AltHypo2.PowerBeta
                If ttestinfo.SolveFor = 2 Then
                    If ttestinfo.Search = 1 Then
                        ttestinfo.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2.TwoSided
                    Else
                        ttestinfo.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2.Up
                    End If
                Else
                    For colindex = 1 To ValCode(1)
                        For Row = 1 To ValCode(2)
                            Use = 0
                            PowerCalculator10.DeriveBoundedValue(Use, ttestinfo.ParmType, V(Row), ComplicationCode(colindex), Bound, BoundCode)
                            ' Each call receives the direction from earlier cells, so the result
                            ' accumulates across the grid. Once it reaches ConstantHashValue(12),
                            ' the scan stops, because no later cell is examined.
                            ttestinfo.AltHypoDirection = ArrayHelpers.ResolveAlternativeDirection(Bound, ComplicationCode(colindex), ttestinfo.AltHypoDirection)
                            If ttestinfo.AltHypoDirection = ConstantTable2.ConstantHashValue(12) Then Exit Sub
                        Next
                    Next
                End If
            Case PASS_2025.Enums._AltHypo2.Binamial
                ttestinfo.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._AltHypoDirection2)
        End Select
    End Sub


    ''' <summary>
    ''' Builds the exact rejection region for the current N and P0, stores actual alpha in PropInfo
    ''' and T(0), then sets ZCrit for each numbered test. If P0 is not above ConstantKeyValue(5),
    ''' the bounds are left as they were, and ZAlpha and ZAlphaT keep their default of zero, so
    ''' every ZCrit becomes zero.
    ''' </summary>
    Private Sub PopNQ(ByRef PropInfo As PowerTypes.PASSProp1aType, ByRef tt As PowerTypes.PassProp1Type)
        Dim ZAlpha As Double
        Dim ZAlphaT As Double
        Dim AlphaLevel As Double
        Dim UpperAlpha As Double
        Dim DF As Double
        Dim i As Integer

        If PropInfo.P0 > ConstantTable2.ConstantKeyValue(5) Then
            Select Case tt.AltHypo
                Case PASS_2025.Enums._AltHypo.Positive
                    ' Upper-tail test: the critical count is the input C. Actual alpha is
                    ' ConstantKeyValue(0) minus the CDF at R0 under P0, with PopN passed to the
                    ' CDF helper.
                    AlphaLevel = ConstantTable2.ConstantKeyValue(0) - PropInfo.Alpha
                    PropInfo.R0 = PropInfo.C
                    PropInfo.ActAlpha = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialOrHypergeometricCdf(PropInfo.R0, PropInfo.N, PropInfo.P0, tt.PopN)
                    PropInfo.ProdRiskActual = PropInfo.ActAlpha
                    PropInfo.T(0).ActAlpha = PropInfo.ActAlpha
                    ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaLevel)
                    ' The t quantile's degrees of freedom come from N only when N is at least
                    ' ConstantKeyValue(8). Smaller N uses the fixed ConstantKeyValue(0).
                    If PropInfo.N >= ConstantTable2.ConstantKeyValue(8) Then
                        DF = PropInfo.N - ConstantTable2.ConstantKeyValue(0)
                        ZAlphaT = ApproximationMath.StudentTQuantile(AlphaLevel, DF)
                    Else
                        DF = ConstantTable2.ConstantKeyValue(0)
                        ZAlphaT = ApproximationMath.StudentTQuantile(AlphaLevel, DF)
                    End If
                Case PASS_2025.Enums._AltHypo.Negative
                    AlphaLevel = PropInfo.Alpha
                    ' Lower-tail test: R0 is found from the quantile at Alpha, not from C. It is
                    ' stepped down by ConstantKeyValue(0) and floored at ConstantKeyValue(5), and
                    ' actual alpha is the CDF at R0 under P0.
                    PropInfo.R0 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(AlphaLevel, PropInfo.N, PropInfo.P0, tt.PopN))
                    PropInfo.R0 = PropInfo.R0 - ConstantTable2.ConstantKeyValue(0)
                    If PropInfo.R0 < ConstantTable2.ConstantKeyValue(5) Then
                        PropInfo.R0 = ConstantTable2.ConstantKeyValue(5)
                    End If
                    PropInfo.ActAlpha = Interpolation.BinomialOrHypergeometricCdf(PropInfo.R0, PropInfo.N, PropInfo.P0, tt.PopN)
                    PropInfo.T(0).ActAlpha = PropInfo.ActAlpha
                    ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaLevel)
                    If PropInfo.N >= ConstantTable2.ConstantKeyValue(8) Then
                        DF = PropInfo.N - ConstantTable2.ConstantKeyValue(0)
                        ZAlphaT = ApproximationMath.StudentTQuantile(AlphaLevel, DF)
                    Else
                        DF = ConstantTable2.ConstantKeyValue(0)
                        ZAlphaT = ApproximationMath.StudentTQuantile(AlphaLevel, DF)
                    End If
                Case PASS_2025.Enums._AltHypo.TwoSided
                    ' Two-sided test: alpha is divided between the tails. The lower bound is
                    ' stepped down and floored as in the lower-tail case, and the upper bound
                    ' comes from the complementary quantile.
                    AlphaLevel = PropInfo.Alpha / ConstantTable2.ConstantKeyValue(8)
                    PropInfo.R01 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(AlphaLevel, PropInfo.N, PropInfo.P0, tt.PopN))
                    PropInfo.R01 = PropInfo.R01 - ConstantTable2.ConstantKeyValue(0)
                    If PropInfo.R01 < ConstantTable2.ConstantKeyValue(5) Then
                        PropInfo.R01 = ConstantTable2.ConstantKeyValue(5)
                    End If
                    UpperAlpha = ConstantTable2.ConstantKeyValue(0) - AlphaLevel
                    PropInfo.R02 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(UpperAlpha, PropInfo.N, PropInfo.P0, tt.PopN))
                    ' The swap keeps R01 <= R02, so CDF(R02) - CDF(R01) here and in PoissonEq is
                    ' never negative.
                    If PropInfo.R01 > PropInfo.R02 Then
                        NumericHelpers.SwapDoubles(PropInfo.R01, PropInfo.R02)
                    End If
                    ' The acceptance mass is the probability between R01 (exclusive) and R02
                    ' (inclusive). Actual alpha is ConstantKeyValue(0) minus that mass.
                    PropInfo.ActAlpha = ConstantTable2.ConstantKeyValue(0) - (Interpolation.BinomialOrHypergeometricCdf(PropInfo.R02, PropInfo.N, PropInfo.P0, tt.PopN) - Interpolation.BinomialOrHypergeometricCdf(PropInfo.R01, PropInfo.N, PropInfo.P0, tt.PopN))
                    PropInfo.T(0).ActAlpha = PropInfo.ActAlpha
                    ' Absolute values are taken because the two-sided acceptance check in
                    ' PoissonEq uses -ZCrit and +ZCrit.
                    ZAlpha = Abs(ApproximationMath.StandardNormalQuantile(AlphaLevel))
                    If PropInfo.N >= ConstantTable2.ConstantKeyValue(8) Then
                        DF = PropInfo.N - ConstantTable2.ConstantKeyValue(0)
                        ZAlphaT = Abs(ApproximationMath.StudentTQuantile(AlphaLevel, DF))
                    Else
                        DF = ConstantTable2.ConstantKeyValue(0)
                        ZAlphaT = Abs(ApproximationMath.StudentTQuantile(AlphaLevel, DF))
                    End If
            End Select
        End If

        ' Select Case takes the first matching branch. Index ConstantHashValue(15) therefore gets
        ' ZAlphaT only if it lies outside 1 to ConstantHashValue(12)+1, and every other test gets
        ' ZAlpha.
        For i = 1 To PropInfo.NumTests
            Select Case i
                Case 1 To ConstantTable2.ConstantHashValue(12) + 1
                    PropInfo.T(i).ZCrit = ZAlpha
                Case ConstantTable2.ConstantHashValue(15)
                    PropInfo.T(i).ZCrit = ZAlphaT
                Case Else
                    PropInfo.T(i).ZCrit = ZAlpha
            End Select
        Next
    End Sub
    '****************************************************************************************
    Private Sub PoissonEq(ByRef P As PowerTypes.PASSProp1aType, ByRef tt As PowerTypes.PassProp1Type)
        ' Computes power for the current P and stores per-test Beta, Power and ActAlpha in P.T.
        ' The entry chosen by WhichTest is copied into BetaTrial, PowerTrial and ActAlpha, which
        ' the search routines read. The approximate path is taken when CalcApproxPower is 1 or N
        ' exceeds MaxNExactPower; otherwise power is exact.
        Dim Lambda As Double
        Dim direction As Double
        Dim c As Double
        Dim zrefcrit As Double
        Dim SigmaAlt As Double
        Dim RUpper As Double
        Dim BetaTerm As Double
        Dim AlphaTerm As Double
        Dim BetaFound As Integer
        Dim AlphaFound As Integer
        Dim NSample As Double
        Dim ZAlpha As Double
        Dim zcrit2 As Double
        Dim TestNo As Integer

        If (tt.CalcApproxPower = 1) Or (P.N > tt.MaxNExactPower) Then
            'calc approx power for SINGLE proportion exact tests
            If P.N > tt.MaxNExactPower Then tt.ApproxUsedForExact = 1
            ' Lambda is the tail probability fed to the normal quantile. The Abs that follows
            ' makes ZAlpha positive whichever tail is used, and the sign is carried by the
            ' formulas below.
            Select Case tt.AltHypo
                Case PASS_2025.Enums._AltHypo.Positive
                    Lambda = P.Alpha
                Case PASS_2025.Enums._AltHypo.Negative
                    Lambda = ConstantTable2.ConstantKeyValue(0) - P.Alpha
                Case PASS_2025.Enums._AltHypo.TwoSided
                    Lambda = P.Alpha / ConstantTable2.ConstantKeyValue(8)
            End Select
            ZAlpha = ApproximationMath.StandardNormalQuantile(Lambda)
            ZAlpha = Abs(ZAlpha)

            ' The zcrit2 term shrinks with the square root of N. It is dropped, by being set to
            ' ConstantKeyValue(5), when |P1 - P0| is below ConstantKeyValue(11)/N. It only matters
            ' for tests whose c is ConstantKeyValue(0).
            zcrit2 = ConstantTable2.ConstantKeyValue(11) / Sqrt(P.N)

            If Abs(P.P1 - P.P0) < ConstantTable2.ConstantKeyValue(11) / P.N Then zcrit2 = ConstantTable2.ConstantKeyValue(5)

            ' Unlike the exact loop, this loop includes T(0). Each test first gets Beta reset and
            ' ActAlpha set to the marker value, because the approximation gives no actual alpha.
            For TestNo = 0 To P.NumTests
                With P.T(TestNo)
                    .Beta = ConstantTable2.ConstantKeyValue(5)
                    .ActAlpha = ConstantTable2.ConstantKeyValue(9)
                    NSample = P.N
                End With

                ' The variants differ in the reference spread and in c. Tests 0 to 2 use the
                ' spread under P0, tests 3 and 4 use the spread under P1, and c switches the
                ' zcrit2 term. Only test 0 applies the finite-population factor sqrt((PopN -
                ' N)/(PopN - ConstantKeyValue(0))) to both spreads.
                Select Case TestNo
                    Case 0
                        direction = P.P0 - P.P1
                        zrefcrit = Sqrt(P.P0 * (ConstantTable2.ConstantKeyValue(0) - P.P0))
                        SigmaAlt = Sqrt(P.P1 * (ConstantTable2.ConstantKeyValue(0) - P.P1))
                        c = ConstantTable2.ConstantKeyValue(5)

                        If tt.PopN > ConstantTable2.ConstantKeyValue(5) Then
                            zrefcrit *= Sqrt((tt.PopN - P.N) / (tt.PopN - ConstantTable2.ConstantKeyValue(0)))
                            SigmaAlt *= Sqrt((tt.PopN - P.N) / (tt.PopN - ConstantTable2.ConstantKeyValue(0)))
                        End If
                    Case 1
                        direction = P.P0 - P.P1
                        zrefcrit = Sqrt(P.P0 * (ConstantTable2.ConstantKeyValue(0) - P.P0))
                        SigmaAlt = Sqrt(P.P1 * (ConstantTable2.ConstantKeyValue(0) - P.P1))
                        c = ConstantTable2.ConstantKeyValue(5)
                    Case 2
                        direction = P.P0 - P.P1
                        zrefcrit = Sqrt(P.P0 * (ConstantTable2.ConstantKeyValue(0) - P.P0))
                        SigmaAlt = Sqrt(P.P1 * (ConstantTable2.ConstantKeyValue(0) - P.P1))
                        c = ConstantTable2.ConstantKeyValue(0)
                    Case 3
                        direction = P.P0 - P.P1
                        SigmaAlt = Sqrt(P.P1 * (ConstantTable2.ConstantKeyValue(0) - P.P1))
                        zrefcrit = SigmaAlt
                        c = ConstantTable2.ConstantKeyValue(5)
                    Case 4
                        direction = P.P0 - P.P1
                        SigmaAlt = Sqrt(P.P1 * (ConstantTable2.ConstantKeyValue(0) - P.P1))
                        zrefcrit = SigmaAlt
                        c = ConstantTable2.ConstantKeyValue(0)
                End Select
                Select Case tt.AltHypo
                    Case PASS_2025.Enums._AltHypo.Positive
                        ' Upper-tail case: beta is the normal CDF of the shifted, standardised
                        ' difference. It is clamped to the range ConstantKeyValue(5) to
                        ' ConstantKeyValue(0) before power is derived from it.
                        P.T(TestNo).Beta = ApproximationMath.StandardNormalCdf((Sqrt(NSample) * direction + c * zcrit2 + ZAlpha * zrefcrit) / SigmaAlt)
                        If P.T(TestNo).Beta < ConstantTable2.ConstantKeyValue(5) Then P.T(TestNo).Beta = ConstantTable2.ConstantKeyValue(5)
                        If P.T(TestNo).Beta > ConstantTable2.ConstantKeyValue(0) Then P.T(TestNo).Beta = ConstantTable2.ConstantKeyValue(0)
                        P.T(TestNo).Power = ConstantTable2.ConstantKeyValue(0) - P.T(TestNo).Beta
                    Case PASS_2025.Enums._AltHypo.Negative
                        ' Lower-tail case: the signs of the correction and critical terms are
                        ' reversed, and power is computed directly, then clamped.
                        P.T(TestNo).Power = ApproximationMath.StandardNormalCdf((Sqrt(NSample) * direction - c * zcrit2 - ZAlpha * zrefcrit) / SigmaAlt)
                        If P.T(TestNo).Power < ConstantTable2.ConstantKeyValue(5) Then P.T(TestNo).Power = ConstantTable2.ConstantKeyValue(5)
                        If P.T(TestNo).Power > ConstantTable2.ConstantKeyValue(0) Then P.T(TestNo).Power = ConstantTable2.ConstantKeyValue(0)
                        P.T(TestNo).Beta = ConstantTable2.ConstantKeyValue(0) - P.T(TestNo).Power
                    Case PASS_2025.Enums._AltHypo.TwoSided
                        ' Two-sided case: power is the lower-tail probability plus the upper-tail
                        ' complement, clamped like the one-sided cases.
                        P.T(TestNo).Power = ApproximationMath.StandardNormalCdf((Sqrt(NSample) * direction - c * zcrit2 - ZAlpha * zrefcrit) / SigmaAlt) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((Sqrt(P.N) * direction + c * zcrit2 + ZAlpha * zrefcrit) / SigmaAlt)
                        If P.T(TestNo).Power < ConstantTable2.ConstantKeyValue(5) Then P.T(TestNo).Power = ConstantTable2.ConstantKeyValue(5)
                        If P.T(TestNo).Power > ConstantTable2.ConstantKeyValue(0) Then P.T(TestNo).Power = ConstantTable2.ConstantKeyValue(0)
                        P.T(TestNo).Beta = ConstantTable2.ConstantKeyValue(0) - P.T(TestNo).Power
                End Select
            Next
            ' WhichTest picks the reported test. ActAlpha gets the marker value because no exact
            ' size exists on this path.
            With P.T(tt.WhichTest)
                P.BetaTrial = .Beta
                P.PowerTrial = .Power
                P.ActAlpha = ConstantTable2.ConstantKeyValue(9)
            End With
        Else
            'calc exact power for SINGLE proportion exact tests
            Select Case tt.AltHypo
                Case PASS_2025.Enums._AltHypo.Positive
                    ' Exact upper-tail case: counts up to R0 are accepted, so beta is the CDF at
                    ' R0 under P1. In the lower-tail case that same CDF is the power, and in the
                    ' two-sided case beta is the mass between R01 and R02 under P1.
                    P.BetaTrial = Interpolation.BinomialOrHypergeometricCdf(P.R0, P.N, P.P1, tt.PopN)
                    P.ConsRiskActual = P.BetaTrial
                    P.PowerTrial = ConstantTable2.ConstantKeyValue(0) - P.BetaTrial
                    P.T(0).Beta = P.BetaTrial
                    P.T(0).Power = ConstantTable2.ConstantKeyValue(0) - P.T(0).Beta
                Case PASS_2025.Enums._AltHypo.Negative
                    P.PowerTrial = Interpolation.BinomialOrHypergeometricCdf(P.R0, P.N, P.P1, tt.PopN)
                    P.BetaTrial = ConstantTable2.ConstantKeyValue(0) - P.PowerTrial
                    P.T(0).Beta = P.BetaTrial
                    P.T(0).Power = P.PowerTrial
                Case PASS_2025.Enums._AltHypo.TwoSided
                    Dim RLower As Double = Interpolation.BinomialOrHypergeometricCdf(P.R01, P.N, P.P1, tt.PopN)
                    RUpper = Interpolation.BinomialOrHypergeometricCdf(P.R02, P.N, P.P1, tt.PopN)
                    P.BetaTrial = RUpper - RLower
                    P.PowerTrial = ConstantTable2.ConstantKeyValue(0) - P.BetaTrial
                    P.T(0).Beta = P.BetaTrial
                    P.T(0).Power = P.PowerTrial
            End Select
            ' CInt rounds to the nearest integer, with ties going to the even value. Counts 0
            ' through ni are enumerated.
            Dim ni As Integer = CInt(P.N)
            Dim i, j, InRegion As Integer

            ' The per-count pass runs only when all tests are wanted or a numbered test is
            ' selected. Otherwise T(1) onward keep earlier values and only T(0) is reported.
            If tt.ComputeAllTests Or (tt.WhichTest <> 0) Then
                For j = 1 To P.NumTests
                    With P.T(j)
                        .Beta = ConstantTable2.ConstantKeyValue(5)
                        .ActAlpha = ConstantTable2.ConstantKeyValue(5)
                    End With
                Next
                ' For each possible count i, ComputeStandardErrors fills ZCalc for four tests.
                ' Each test that accepts H0 at i adds the probability of i under P1 to Beta and
                ' under P0 to ActAlpha.
                For i = 0 To ni
                    PowerCalculator10.ComputeStandardErrors(i, P.P0, P.N, P.T(1).ZCalc, P.T(2).ZCalc, P.T(ConstantTable2.ConstantHashValue(12)).ZCalc, P.T(ConstantTable2.ConstantHashValue(7)).ZCalc, ConstantTable2.ConstantKeyValue(5))
                    BetaFound = 0
                    AlphaFound = 0
                    For j = 1 To P.NumTests
                        With P.T(j)
                            InRegion = 0
                            Select Case tt.AltHypo
                                Case PASS_2025.Enums._AltHypo.Positive
                                    ' The acceptance region matches the one-sided or two-sided
                                    ' direction: for the upper tail ZCalc <= ZCrit, for the lower
                                    ' tail ZCalc >= ZCrit, and for two-sided ZCalc within -ZCrit
                                    ' and ZCrit.
                                    If .ZCalc <= .ZCrit Then InRegion = 1
                                Case PASS_2025.Enums._AltHypo.Negative
                                    If .ZCalc >= .ZCrit Then InRegion = 1
                                Case PASS_2025.Enums._AltHypo.TwoSided
                                    If .ZCalc >= -.ZCrit And .ZCalc <= .ZCrit Then InRegion = 1
                            End Select
                            If InRegion = 1 Then
                                ' The probability of count i is looked up at most once under each
                                ' proportion and then reused by every test that accepts at i.
                                If BetaFound = 0 Then
                                    BetaFound = 1
                                    BetaTerm = Interpolation.CachedBinomialProbability(0, i, ni, P.P1)
                                End If
                                If AlphaFound = 0 Then
                                    AlphaFound = 1
                                    AlphaTerm = Interpolation.CachedBinomialProbability(0, i, ni, P.P0)
                                End If
                                .Beta += BetaTerm
                                .ActAlpha += AlphaTerm
                            End If
                        End With
                    Next
                Next
                ' Accumulated masses are clamped to ConstantKeyValue(0). Power is the complement
                ' of the acceptance mass under P1, and actual alpha is the complement of the
                ' acceptance mass under P0.
                For j = 1 To P.NumTests
                    With P.T(j)
                        If .Beta > ConstantTable2.ConstantKeyValue(0) Then
                            .Beta = ConstantTable2.ConstantKeyValue(0)
                        End If
                        .Power = ConstantTable2.ConstantKeyValue(0) - .Beta
                        If .ActAlpha > ConstantTable2.ConstantKeyValue(0) Then
                            .ActAlpha = ConstantTable2.ConstantKeyValue(0)
                        End If
                        .ActAlpha = ConstantTable2.ConstantKeyValue(0) - .ActAlpha
                    End With
                Next
            End If

            ' With WhichTest = 0, the closed-form values stored in T(0) above are reported;
            ' otherwise the enumerated test is reported.
            With P.T(tt.WhichTest)
                P.BetaTrial = .Beta
                P.PowerTrial = .Power
                P.ActAlpha = .ActAlpha
            End With
        End If
    End Sub
End Module
