' Prepares and reports a power calculation that compares two proportions. Set_P2_Power_Arrays
' unpacks one column of PVals into P2Out and works out the group-1 proportions under H0 and H1
' through SetStuffFromP2Parms. It also marks which entries of P2Parms.T are active and fills in
' sample sizes. Calc_P2_Power_Arrays_Auto then reads P2Out and those active flags and stores
' power, beta and actual alpha for each active test, using either a normal approximation or an
' exact sum over every pair of binomial outcomes. SetP2AppPowerMessage reads the
' ApproxUsedForExact flag that the power routine sets, so its footnotes reflect that choice only
' when it runs after the power routine. The remaining routines select strings, clamp input values
' and build title text.
Imports System.Math

Module PowerReportWriter

    'P2 Supporting procedures

    Private Enum ReportSection
        ''' <summary>
        ''' The values are explicit and not contiguous: Middle = 5 is declared after Lower = 9, and
        ''' 4, 10 to 16, 19 and 20 are skipped. Anything that stores or compares these values must
        ''' therefore use the numbers, not the declaration order.
        ''' </summary>
        FirstSample = 1
        SecondSample = 2
        Combined = 3
        Pooled = 6
        Baseline = 7
        Upper = 8
        Lower = 9
        Middle = 5
        Start = 17
        ''' <summary>
        ''' Stop and Step are Visual Basic keywords, so these two names need brackets to be used as
        ''' member names.
        ''' </summary>
        [Stop] = 18
        [Step] = 21
        Low = 22
        High = 23
        Extreme = 24
    End Enum

    ''' <summary>
    ''' Replaces DistListCAP with the entries of DistList picked by the indices in UseR, kept in
    ''' UseR's order, and returns how many there are in CountR. For example, UseR = {2, 0} with
    ''' DistList = {"a", "b", "c"} gives {"c", "a"} and CountR = 2. Every element of UseR must be a
    ''' valid index into DistList.
    ''' </summary>
    Private Sub SetDistFromR(ByRef UseR() As Integer,
                             ByRef DistList() As String,
                             ByRef DistListCAP() As String,
                             ByRef CountR As Integer)

        CountR = UseR.Count()
        ' ReDim discards the caller's old array. For an empty UseR the bound is -1, which gives a
        ' zero-length array, and the loop below does not run.
        ReDim DistListCAP(CountR - 1)

        For i As Integer = 0 To CountR - 1
            DistListCAP(i) = DistList(UseR(i))
        Next

    End Sub

    ''' <summary>
    ''' Adds footnotes chosen in priority order: a CalcApproxPower of 1 wins first, then an
    ''' ApproxUsedForExact of 1, then the general case keyed by ApproxPower. Each of the first two
    ''' branches exits after writing, so only one group of notes is ever added.
    ''' </summary>
    Private Sub SetP2AppPowerMessage(ByVal ApproxPower As Integer,
                                     ByRef P2Parms As PowerTypes.PassP2Type,
                                     ByRef Typewriter As PassStructures.HeType)

        Dim MaxNExactPower As Double

        ' The limit printed in the notes is halved when UseR is 2 and SolveFor is above 4. For
        ' example, a MaxNExactPower of 2000 is shown as 1000. Only the local copy used for the
        ' text is halved; P2Parms keeps its value.
        If P2Parms.UseR = 2 And P2Parms.SolveFor > 4 Then
            MaxNExactPower = P2Parms.MaxNExactPower / 2
        Else
            MaxNExactPower = P2Parms.MaxNExactPower
        End If

        ' When approximate power was asked for, the note depends only on whether ApproxPower is 0.
        If P2Parms.CalcApproxPower = 1 Then

            Select Case ApproxPower
                Case 0
                    ArgumentPacker.AddFooter1Indexed("N does NOT need to be integer", 0, Typewriter, 0)

                Case Else
                    ArgumentPacker.AddFooter1Indexed("N1 and N2 is a valid alternative to N such that N1 = N*ratio and N2 = N - N1", 0, Typewriter, 0)
            End Select

            Exit Sub

        End If

        ' Calc_P2_Power_Arrays_Auto sets this flag when N1 or N2 exceeded the exact limit. Only
        ' ApproxPower codes 0 to 3 write a note here; any other code still exits without adding
        ' anything.
        If P2Parms.ApproxUsedForExact = 1 Then

            Select Case ApproxPower

                Case 0
                    ArgumentPacker.AddFooter1Indexed("Total sample size is required to be less than " & CStr(MaxNExactPower) &
                              " otherwise the Cochran-Mantel-Haenszel test is used to approximate the power.", 0, Typewriter, 0)
                    ArgumentPacker.AddFooter1Indexed("NOTE: Approximate sample size using Normal Approximation formula: N1 = X * [1/(phi1 - phiP)]^2 " &
                              "where Phi is the arcsin transformation(Ref 6, Sec 4.1.2)", 0, Typewriter, 0)

                Case 1
                    ArgumentPacker.AddFooter1Indexed("NOTE: Because N is greater than " & CStr(MaxNExactPower) &
                          " the Cochran-Mantel-Haenszel test is used to approximate the power.", 0, Typewriter, 0)

                Case 2
                    ArgumentPacker.AddFooter1Indexed("NOTE: The input sample size S1 is not an integer and is less than " & CStr(MaxNExactPower) &
                          " so the Cochran-Mantel-Haenszel test is used to approximate the power.", 0, Typewriter, 0)

                Case 3
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1361150) & CStr(MaxNExactPower) &
                          StringTable.GetString(1361154), 0, Typewriter, 0)

            End Select

            Exit Sub

        End If

        ' This is the fallback when neither flag is set. Code 0 adds a blank footer line, and adds
        ' the normal-approximation note only when SolveFor is 5. Codes other than 0 to 2 add
        ' nothing.
        Select Case ApproxPower

            Case 0
                ArgumentPacker.AddFooter1Indexed(" ", 0, Typewriter, 0)

                If P2Parms.SolveFor <> 1 Then
                    If P2Parms.SolveFor = 5 Then
                        ArgumentPacker.AddFooter1Indexed("NOTE: Approximate sample size using Normal Approximation formula: N1 = X * [1/(phi1 - phiP)]^2 " &
                                  "where Phi is the arcsin transformation(Ref 6, Sec 4.1.2)", 0, Typewriter, 0)
                    End If
                End If

            Case 1
                ArgumentPacker.AddFooter1Indexed("NOTE: Approximate sample size using Normal Approximation formula: " &
                 "N1 = X * [1/(phi1 - phiP)]^2 where Phi is the arcsin transformation", 0, Typewriter, 0)

            Case 2
                ArgumentPacker.AddFooter1Indexed("N1 and N2 is a valid alternative to N such that N1 = N*ratio and N2 = N - N1 and N1 and N2 must be integers", 0, Typewriter, 0)

        End Select

    End Sub

    Private Sub Set_P2_Power_Arrays(ByRef I As Integer, ByRef J As Integer, ByRef WhichCalc As Integer,
                                    ByRef DCalc As Double, ByRef SCalc As Double,
                                    ByRef P2Out As PowerTypes.P2Type, ByRef PVals(,) As Double,
                                    ByRef P2Parms As PowerTypes.PassP2Type)

        Dim Test As Integer
        Dim i0 As Integer
        Dim N1HAR As Integer

        I = 0
        J = 0
        P2Out.AltHypo = P2Parms.AltHypo
        P2Out.P2 = PVals(2, WhichCalc)

        ' If row 7 holds the marker, it is replaced by P2 so that the H0 conversion below gets a
        ' number instead of passing the marker through. For example, with VEinput 1 and P2 = 0.3,
        ' P1H0 becomes 0.3.
        If PVals(7, WhichCalc) = ConstantTable2.ConstantKeyValue(9) Then
            PVals(7, WhichCalc) = P2Out.P2
        End If

        ' With VEinput 0, rows 1 and 7 are converted as P1 = (1 - r) * P2; for example, r = 0.25
        ' and P2 = 0.4 give 0.3. With VEinput 1, the rows are taken as P1 directly. The Which = 2
        ' calls then store P1 / P2 as the ratio, for example 0.3 / 0.4 = 0.75. Any other VEinput
        ' leaves P1H1 and P1H0 as they were.
        Select Case P2Parms.VEinput

            Case 0
                Call SetStuffFromP2Parms(0, 2, PVals(1, WhichCalc), P2Out.P2, P2Out.P1H1.Value, N1HAR)
                Call SetStuffFromP2Parms(0, 2, PVals(7, WhichCalc), P2Out.P2, P2Out.P1H0.Value, N1HAR)
                Call SetStuffFromP2Parms(2, 2, P2Out.P1H1.Ratio, P2Out.P2, P2Out.P1H1.Value, N1HAR)
                Call SetStuffFromP2Parms(2, 2, P2Out.P1H0.Ratio, P2Out.P2, P2Out.P1H0.Value, N1HAR)

            Case 1
                Call SetStuffFromP2Parms(1, 2, PVals(1, WhichCalc), P2Out.P2, P2Out.P1H1.Value, N1HAR)
                Call SetStuffFromP2Parms(1, 2, PVals(7, WhichCalc), P2Out.P2, P2Out.P1H0.Value, N1HAR)
                Call SetStuffFromP2Parms(2, 2, P2Out.P1H1.Ratio, P2Out.P2, P2Out.P1H1.Value, N1HAR)
                Call SetStuffFromP2Parms(2, 2, P2Out.P1H0.Ratio, P2Out.P2, P2Out.P1H0.Value, N1HAR)

        End Select

        ' Writing these back means the column now holds both the inputs and the derived
        ' proportions and ratios.
        PVals(8, WhichCalc) = P2Out.P1H1.Value
        PVals(10, WhichCalc) = P2Out.P1H1.Ratio
        PVals(12, WhichCalc) = P2Out.P1H0.Value
        PVals(ConstantTable2.ConstantHashValue(18), WhichCalc) = P2Out.P1H0.Ratio

        ' In compare or plot mode, every test from 0 to NumTests has its flags set, so T must have
        ' at least NumTests + 1 entries. ParmType 0 or 1 activates every test, ParmType 2
        ' activates only tests 15 to 17, and higher values activate only tests 15 and 16. Inactive
        ' tests get the marker in ActAlpha and PowerTrial, and active tests get zeros ready for
        ' accumulation.
        If P2Parms.ShowCompare Or Not (P2Parms.P.ShowPlots < 2) Then

            Select Case P2Parms.ParmType

                Case 0 To 1

                    For i0 = 0 To P2Parms.NumTests
                        P2Parms.T(i0).Active = 1
                        P2Parms.T(i0).ActAlpha = 0
                        P2Parms.T(i0).PowerTrial = 0
                    Next

                Case 2

                    For i0 = 0 To P2Parms.NumTests

                        Select Case i0
                            Case 15 To 17
                                P2Parms.T(i0).Active = 1
                                P2Parms.T(i0).ActAlpha = 0
                                P2Parms.T(i0).PowerTrial = 0
                            Case Else
                                P2Parms.T(i0).Active = 0
                                P2Parms.T(i0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                P2Parms.T(i0).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        End Select

                    Next

                Case Else

                    For i0 = 0 To P2Parms.NumTests

                        Select Case i0
                            Case 15 To 16
                                P2Parms.T(i0).Active = 1
                                P2Parms.T(i0).ActAlpha = 0
                                P2Parms.T(i0).PowerTrial = 0
                            Case Else
                                P2Parms.T(i0).Active = 0
                                P2Parms.T(i0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                P2Parms.T(i0).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        End Select

                    Next

            End Select

        Else

            ' Only the WhichTest entry is touched here, so other entries keep whatever flags they
            ' had. For ParmType 2 and above, tests 15 to 17 are the ones that can be active.
            Test = P2Parms.WhichTest

            Select Case P2Parms.ParmType

                Case 0 To 1
                    P2Parms.T(Test).Active = 1
                    P2Parms.T(Test).ActAlpha = 0
                    P2Parms.T(Test).PowerTrial = 0

                Case 2
                    Select Case P2Parms.WhichTest
                        Case 15 To 17
                            P2Parms.T(Test).Active = 1
                            P2Parms.T(Test).ActAlpha = 0
                            P2Parms.T(Test).PowerTrial = 0
                        Case Else
                            P2Parms.T(Test).Active = 0
                            P2Parms.T(Test).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                            P2Parms.T(Test).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    End Select

                Case Else
                    Select Case P2Parms.WhichTest
                        Case 15 To 17
                            P2Parms.T(Test).Active = 1
                            P2Parms.T(Test).ActAlpha = 0
                            P2Parms.T(Test).PowerTrial = 0
                        Case Else
                            P2Parms.T(Test).Active = 0
                            P2Parms.T(Test).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                            P2Parms.T(Test).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    End Select

            End Select
        End If

        P2Out.Alpha = PVals(3, WhichCalc)
        P2Out.Beta = PVals(4, WhichCalc)
        P2Out.M = PVals(5, WhichCalc)
        ' A group count below 1, such as 0 or 0.5, is raised to 1 before the sample sizes are
        ' computed.
        If P2Out.M < 1 Then P2Out.M = 1

        ' NRatio is copied only when UseR is 1; otherwise it keeps its previous value. Row 6 is
        ' still passed to ComputeNextStepExact in either case.
        If P2Parms.UseR = 1 Then
            P2Out.NRatio = PVals(6, WhichCalc)
        End If

        Call StepMath.ComputeNextStepExact(P2Parms.CC, P2Parms.CC1, P2Parms.UseR, P2Out.M, P2Out.P1H1.Value, P2Out.P2,
                                           PVals(6, WhichCalc), P2Out.N1, P2Out.N2, P2Out.M1, P2Out.M2)

        ' Power is the complement of the stored beta. For example, a beta of 0.2 gives a power of
        ' 0.8.
        P2Out.Power = 1 - P2Out.Beta

        ' This runs after every P2Out field above has been filled, so the critical value is
        ' computed from the fully loaded record.
        Call PowerCalculator13.ComputeTCrit(P2Out)

        DCalc = ConstantTable2.ConstantKeyValue(9)
        SCalc = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Fills BetaTrial, PowerTrial and ActAlpha for each active test, then copies the WhichTest
    ''' results into P2Out. This depends on Set_P2_Power_Arrays having set the active flags and N1,
    ''' N2, the proportions and the critical values.
    ''' </summary>
    Private Sub Calc_P2_Power_Arrays_Auto(ByRef P2Out As PowerTypes.P2Type, ByRef P2Parms As PowerTypes.PassP2Type,
                                          ByRef Panel As PASS_2025.PanelFrm)

        Dim N1, N2 As Double
        Dim iTest As Integer
        Dim AlphaCrit, ZCrit, COMLAM As Double
        Dim PBar, P_Z, P_Therefore_Not As Double
        Dim DenomW, DenomX, THETA, Z_Exponent As Double
        Dim BETAFact, PowerFact As Double
        Dim LnXArray() As Double
        Dim MaxN, LnIndex, N1Int, N2Int, Count1, Count2, Reject As Integer
        Dim NotesText As String
        Dim LnP2, LnQ2, LnP1H0, LnQ1H0, LnP1H1, LnQ1H1 As Double
        Dim LogitP2, LogitP1H0, LogitP1H1 As Double
        Dim LnProbH0, LnProbH1, LnProb2 As Double
        Dim AlphaTerm, PowerTerm As Double

        N1 = P2Out.N1
        N2 = P2Out.N2

        ' The normal approximation is used when either group is larger than MaxNExactPower, or
        ' when ForceApprox or CalcApproxPower is nonzero. Otherwise the exact enumeration below
        ' runs.
        If P2Parms.MaxNExactPower < N1 Or P2Parms.MaxNExactPower < N2 Or P2Parms.ForceApprox Or P2Parms.CalcApproxPower Then

            ' The flag is set only when group size forced the switch, not when approximation was
            ' requested. This routine only ever sets it to 1, so an earlier 1 stays in place.
            If P2Parms.CalcApproxPower = 0 And (P2Parms.MaxNExactPower < N1 Or P2Parms.MaxNExactPower < N2) Then
                P2Parms.ApproxUsedForExact = 1
            End If

            ' The tail area used for the critical value is alpha for Positive, 1 - alpha for
            ' Negative, and alpha / 2 otherwise. Because Abs is applied next, Positive and
            ' Negative give the same magnitude: with a standard normal quantile and alpha = 0.05,
            ' both give about 1.645, and the two-sided case gives about 1.96.
            Select Case P2Parms.AltHypo

                Case PASS_2025.Enums._AltHypo.Positive
                    AlphaCrit = P2Out.Alpha

                Case PASS_2025.Enums._AltHypo.Negative
                    AlphaCrit = 1 - P2Out.Alpha

                Case Else
                    AlphaCrit = P2Out.Alpha / 2

            End Select

            ZCrit = ApproximationMath.StandardNormalQuantile(AlphaCrit)
            ' COMLAM only affects tests 2 and 3, where Z_Exponent is 1. For example, with N1 = N2
            ' = 50 it is 0.04 times the key-11 constant.
            COMLAM = (1 / N1 + 1 / N2) * ConstantTable2.ConstantKeyValue(11)
            ZCrit = Abs(ZCrit)

            For iTest = 0 To P2Parms.NumTests

                If P2Parms.T(iTest).Active Then

                    Select Case iTest

                        ' Tests 0 and 4 use a pooled proportion for the null standard error and
                        ' separate proportions for the alternative. For example, N1 = 40, N2 = 60,
                        ' P1 = 0.5 and P2 = 0.3 give PBar = (18 + 20) / 100 = 0.38.
                        Case 0, 4
                            PBar = (N2 * P2Out.P2 + N1 * P2Out.P1H1.Value) / (N1 + N2)
                            DenomW = TrialPowerCalculator.ComputeStandardError(PBar, PBar, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            DenomX = TrialPowerCalculator.ComputeStandardError(P2Out.P1H1.Value, P2Out.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            THETA = P2Out.P1H1.Value - P2Out.P2 - P2Out.P1H0.Difference
                            Z_Exponent = 0

                        ' Test 1 uses the unpooled standard error for both the null and the
                        ' alternative.
                        Case 1
                            DenomW = TrialPowerCalculator.ComputeStandardError(P2Out.P1H1.Value, P2Out.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            DenomX = TrialPowerCalculator.ComputeStandardError(P2Out.P1H1.Value, P2Out.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            THETA = P2Out.P1H1.Value - P2Out.P2 - P2Out.P1H0.Difference
                            Z_Exponent = 0

                        ' Tests 2 and 3 repeat tests 0 and 1 but set Z_Exponent to 1, so COMLAM
                        ' shifts the bounds in the power formulas.
                        Case 2
                            PBar = (N2 * P2Out.P2 + N1 * P2Out.P1H1.Value) / (N1 + N2)
                            DenomW = TrialPowerCalculator.ComputeStandardError(PBar, PBar, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            DenomX = TrialPowerCalculator.ComputeStandardError(P2Out.P1H1.Value, P2Out.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            THETA = P2Out.P1H1.Value - P2Out.P2 - P2Out.P1H0.Difference
                            Z_Exponent = 1

                        Case 3
                            DenomW = TrialPowerCalculator.ComputeStandardError(P2Out.P1H1.Value, P2Out.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            DenomX = TrialPowerCalculator.ComputeStandardError(P2Out.P1H1.Value, P2Out.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            THETA = P2Out.P1H1.Value - P2Out.P2 - P2Out.P1H0.Difference
                            Z_Exponent = 1

                        ' For the remaining tests, SolveBoundaryRoots uses mode 0 with the H0
                        ' difference, mode 1 with the H0 ratio, or mode 2 with the H0 odds ratio,
                        ' depending on ParmType. It returns the pair P_Z and P_Therefore_Not,
                        ' which feeds the null standard error.
                        Case Else

                            Select Case P2Parms.ParmType

                                Case 0 To 1
                                    Call TrialPowerCalculator.SolveBoundaryRoots(0, N1, N2, P2Out.P1H1.Value, P2Out.P2, P2Out.P1H0.Difference,
                                                                                 P_Z, P_Therefore_Not)
                                    DenomW = TrialPowerCalculator.ComputeStandardError(P_Z, P_Therefore_Not, N1, N2, ConstantTable2.ConstantKeyValue(49))
                                    DenomX = TrialPowerCalculator.ComputeStandardError(P2Out.P1H1.Value, P2Out.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                                    THETA = P2Out.P1H1.Value - P2Out.P2 - P2Out.P1H0.Difference
                                    Z_Exponent = 0

                                Case 2
                                    Call TrialPowerCalculator.SolveBoundaryRoots(1, N1, N2, P2Out.P1H1.Value, P2Out.P2, P2Out.P1H0.Ratio,
                                                                                 P_Z, P_Therefore_Not)
                                    DenomW = TrialPowerCalculator.ComputeStandardError(P_Z, P_Therefore_Not, N1, N2, P2Out.P1H0.Ratio)
                                    DenomX = TrialPowerCalculator.ComputeStandardError(P2Out.P1H1.Value, P2Out.P2, N1, N2, P2Out.P1H0.Ratio)
                                    THETA = P2Out.P1H1.Value - P2Out.P2 * P2Out.P1H0.Ratio
                                    Z_Exponent = 0

                                Case Else
                                    Call TrialPowerCalculator.SolveBoundaryRoots(2, N1, N2, P2Out.P1H1.Value, P2Out.P2, P2Out.P1H0.OddsRatio,
                                                                                 P_Z, P_Therefore_Not)
                                    DenomW = TrialPowerCalculator.ComputeRelativeStdError(P_Z, P_Therefore_Not, N1, N2)
                                    DenomX = TrialPowerCalculator.ComputeRelativeStdError(P2Out.P1H1.Value, P2Out.P2, N1, N2)
                                    ' For the odds-ratio form, THETA is built from each group's
                                    ' observed-minus-boundary proportion, scaled by the boundary
                                    ' value's p(1 - p).
                                    THETA = (P2Out.P1H1.Value - P_Z) / (P_Z * (1 - P_Z)) -
                                            (P2Out.P2 - P_Therefore_Not) / (P_Therefore_Not * (1 - P_Therefore_Not))
                                    Z_Exponent = 0

                            End Select

                            ' Test 6 scales the null standard error by sqrt(N / (N - 1)), about
                            ' 1.005 when N = 100. Abs keeps the square root defined if N1 + N2 is
                            ' below 1.
                            If iTest = 6 Then
                                DenomW = DenomW * Sqrt(Abs((N1 + N2) / (N1 + N2 - 1)))
                            End If

                    End Select

                    ' For example, with THETA = 0.2, DenomW = DenomX = 0.1, ZCrit = 1.96 and
                    ' Z_Exponent = 0, the Positive case gives Φ((0.2 - 0.196) / 0.1) = Φ(0.04),
                    ' about 0.516. The two-sided case adds the lower-tail probability to this.
                    Select Case P2Parms.AltHypo

                        Case PASS_2025.Enums._AltHypo.Positive
                            PowerFact = ApproximationMath.StandardNormalCdf((THETA - Z_Exponent * COMLAM - ZCrit * DenomW) / DenomX)
                            BETAFact = 1 - PowerFact

                        Case PASS_2025.Enums._AltHypo.Negative
                            BETAFact = ApproximationMath.StandardNormalCdf((THETA + Z_Exponent * COMLAM + ZCrit * DenomW) / DenomX)
                            PowerFact = 1 - BETAFact

                        Case Else
                            PowerFact = ApproximationMath.StandardNormalCdf((THETA - Z_Exponent * COMLAM - ZCrit * DenomW) / DenomX) + 1 -
                                        ApproximationMath.StandardNormalCdf((THETA + Z_Exponent * COMLAM + ZCrit * DenomW) / DenomX)
                            BETAFact = 1 - PowerFact

                    End Select

                    ' The approximation produces no actual alpha, so ActAlpha is set to the
                    ' marker.
                    P2Parms.T(iTest).BetaTrial = BETAFact
                    P2Parms.T(iTest).PowerTrial = PowerFact
                    P2Parms.T(iTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)

                End If

            Next

        Else

            ' This is the exact path. Each active test starts its accumulators at zero, and test 4
            ' takes TCrit as its critical value while all the others take ZCrit.
            For iTest = 0 To P2Parms.NumTests
                With P2Parms.T(iTest)
                    If .Active Then
                        .BetaTrial = 0
                        .PowerTrial = 0
                        .ActAlpha = 0
                        If iTest = 4 Then
                            .ZCrit = P2Out.TCrit
                        Else
                            .ZCrit = P2Out.ZCrit
                        End If
                    End If
                End With
            Next

            ' This builds a table of ln(k) for k = 1 to the larger of the two group sizes. CInt
            ' rounds half values to even, so a size of 10.5 becomes 10. Index 0 is never read,
            ' because the recurrences below only index values of k that are at least 1.
            MaxN = CInt(NumericHelpers.MaxDouble(N1, N2))
            ReDim LnXArray(MaxN)

            For LnIndex = 1 To MaxN
                LnXArray(LnIndex) = Log(LnIndex)
            Next

            N1Int = CInt(N1)
            N2Int = CInt(N2)

            ' Proportions of exactly 0 or 1 make these logs negative infinity, so finite
            ' probabilities need every proportion strictly between 0 and 1.
            LnP2 = Log(P2Out.P2)
            LnP1H0 = Log(P2Out.P1H0.Value)
            LnP1H1 = Log(P2Out.P1H1.Value)
            LnQ2 = Log(1 - P2Out.P2)
            LnQ1H1 = Log(1 - P2Out.P1H1.Value)
            LnQ1H0 = Log(1 - P2Out.P1H0.Value)
            LogitP2 = LnP2 - LnQ2
            LogitP1H0 = LnP1H0 - LnQ1H0
            LogitP1H1 = LnP1H1 - LnQ1H1

            ' The notes text is saved once. Each progress message is written as the saved text
            ' plus the message, so progress lines replace one another instead of piling up. A
            ' message appears once every ConstantHashValue(65) values of Count1.
            NotesText = RichTextFormatter.GetTaggedText(Panel.RichTextBox_Notes)

            For Count1 = 0 To N1Int

                If Count1 Mod ConstantTable2.ConstantHashValue(65) = 0 Then
                    RichTextFormatter.InsertTaggedText(Panel.RichTextBox_Notes, NotesText & StringTable.GetString(1361811) & CStr(Count1) &
                                                       StringTable.GetString(1360176) & CStr(N1Int))
                End If

                ' The log binomial probability is updated by a recurrence: ln P(k) = ln P(k - 1) +
                ' logit(p) + ln(n - k + 1) - ln(k), starting from n * ln(q). For example, n = 2
                ' and p = 0.5 give 0.25, then 0.5, then 0.25.
                If Count1 = 0 Then
                    LnProbH0 = LnQ1H0 * N1Int
                    LnProbH1 = LnQ1H1 * N1Int
                Else
                    LnProbH0 = LnProbH0 + LogitP1H0 + LnXArray(N1Int - Count1 + 1) - LnXArray(Count1)
                    LnProbH1 = LnProbH1 + LogitP1H1 + LnXArray(N1Int - Count1 + 1) - LnXArray(Count1)
                End If

                ' The group-2 probability uses the same recurrence with P2, which serves under
                ' both H0 and H1, and it restarts for each value of Count1.
                For Count2 = 0 To N2Int

                    If Count2 = 0 Then
                        LnProb2 = LnQ2 * N2Int
                    Else
                        LnProb2 = LnProb2 + LogitP2 + LnXArray(N2Int - Count2 + 1) - LnXArray(Count2)
                    End If

                    ' This fills each test's ZCalc for the outcome pair (Count1, Count2). A test
                    ' whose ZCalc is the marker is skipped for that outcome.
                    Call TrialPowerCalculator.ComputeTestZScores(Count1, Count2, N1Int, N2Int, P2Out, P2Parms)

                    For iTest = 0 To P2Parms.NumTests

                        With P2Parms.T(iTest)

                            If .ZCalc <> ConstantTable2.ConstantKeyValue(9) And .Active Then

                                Reject = 0

                                ' Positive rejects when ZCalc ≤ ZCrit, Negative rejects when ZCalc
                                ' ≥ ZCrit, and any other value rejects when |ZCalc| ≥ |ZCrit|.
                                Select Case P2Out.AltHypo

                                    Case PASS_2025.Enums._AltHypo.Positive
                                        If .ZCalc <= .ZCrit Then Reject = 1

                                    Case PASS_2025.Enums._AltHypo.Negative
                                        If .ZCalc >= .ZCrit Then Reject = 1

                                    Case Else
                                        If Abs(.ZCalc) >= Abs(.ZCrit) Then Reject = 1

                                End Select

                                ' Each rejected outcome adds its joint probability under H0 to
                                ' ActAlpha and under H1 to PowerTrial; the two differ only in the
                                ' group-1 factor. For example, joint log probabilities of -3 and
                                ' -2 add e^-3 and e^-2.
                                If Reject = 1 Then
                                    AlphaTerm = Exp(LnProb2 + LnProbH0)
                                    PowerTerm = Exp(LnProb2 + LnProbH1)
                                    .PowerTrial = .PowerTrial + PowerTerm
                                    .ActAlpha = .ActAlpha + AlphaTerm
                                End If

                            End If

                        End With

                    Next

                Next

            Next

            ' The ZCalc checked here is the one left by the last outcome pair, (N1Int, N2Int). A
            ' test with no usable value gets the marker in all three results. ActAlpha is capped
            ' at 1.
            For iTest = 0 To P2Parms.NumTests

                With P2Parms.T(iTest)

                    If .Active And .ZCalc <> ConstantTable2.ConstantKeyValue(9) Then
                        .BetaTrial = 1 - .PowerTrial
                        If .ActAlpha > 1 Then
                            .ActAlpha = 1
                        End If
                    Else
                        .BetaTrial = ConstantTable2.ConstantKeyValue(9)
                        .PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        .ActAlpha = ConstantTable2.ConstantKeyValue(9)
                    End If

                End With

            Next

        End If

        ' Both paths end here, so P2Out always receives the selected test's power and beta.
        P2Out.PowerTrial = P2Parms.T(P2Parms.WhichTest).PowerTrial
        P2Out.BetaTrial = P2Parms.T(P2Parms.WhichTest).BetaTrial

    End Sub

    ''' <summary>
    ''' Converts between a group-1 proportion and an input value relative to P2. Which 0 applies P1
    ''' = (1 - Ratio) * P2, Which 1 takes P1 = Ratio, and Which 2 computes Ratio = P1 / P2. Only
    ''' InputType 2 does any arithmetic; other values leave the outputs unchanged. Adjusted is 1 or
    ''' 2 when P1 had to be clamped.
    ''' </summary>
    Private Sub SetStuffFromP2Parms(ByRef Which As Integer, ByRef InputType As Integer, ByRef Ratio As Double,
                                    ByRef P2 As Double, ByRef P1 As Double, ByRef Adjusted As Integer)

        Dim Q As Double

        Adjusted = 0

        Select Case Which

            Case 0

                If Ratio = ConstantTable2.ConstantKeyValue(9) Then
                    P1 = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If

                Select Case InputType

                    Case 2
                        ' For example, Ratio = 0.6 and P2 = 0.5 give P1 = 0.2. If P1 falls outside
                        ' the interval (0, 1), it is replaced by the key-29 or key-96 constant,
                        ' and Ratio is recomputed from that P1 so the two stay consistent.
                        Q = 1 - Ratio
                        P1 = Q * P2

                        If P1 <= 0 Then
                            P1 = ConstantTable2.ConstantKeyValue(29)
                            Ratio = 1 - P1 / P2
                            Adjusted = 1
                        End If

                        If P1 >= 1 Then
                            P1 = ConstantTable2.ConstantKeyValue(96)
                            Ratio = 1 - P1 / P2
                            Adjusted = 2
                        End If

                End Select

            Case 1

                If Ratio = ConstantTable2.ConstantKeyValue(9) Then
                    P1 = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If

                Select Case InputType

                    Case 2
                        P1 = Ratio

                End Select

            Case 2

                ' A marker in either proportion, or a P2 of zero, produces the marker instead of a
                ' ratio. Otherwise, for example, P1 = 0.2 and P2 = 0.5 give 0.4.
                If P2 = ConstantTable2.ConstantKeyValue(9) Or P1 = ConstantTable2.ConstantKeyValue(9) Then
                    Ratio = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If

                Select Case InputType

                    Case 2
                        If P2 = 0 Then
                            Ratio = ConstantTable2.ConstantKeyValue(9)
                        Else
                            Ratio = P1 / P2
                        End If

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Text that is not numeric after trimming returns GlobalState.DefaultValue unchanged. Numeric
    ''' text is converted with CDbl under the current culture and then clamped, first up to the
    ''' key-10 constant and then down to the key-149 constant.
    ''' </summary>
    Private Function GetBoundedValue(ByVal Value As Object) As Double

        Dim Text As String = UCase(Trim(CStr(Value)))
        Dim Result As Double = GlobalState.DefaultValue

        If NumericHelpers.IsNumericText(Text) Then

            Result = CDbl(Text)

            If Result < ConstantTable2.ConstantKeyValue(10) Then
                Result = ConstantTable2.ConstantKeyValue(10)
            End If

            If Result > ConstantTable2.ConstantKeyValue(149) Then
                Result = ConstantTable2.ConstantKeyValue(149)
            End If

        End If

        Return Result

    End Function

    ''' <summary>
    ''' Fills the title fields for report sections 0 or 1, 2 and 3 from string-table pieces combined
    ''' with Section1, the T7 symbol and Names(NameIndex), so NameIndex must be valid for Names. T9
    ''' is cleared first, so an unknown SectionNo leaves T9 empty while T1 to T8 keep their earlier
    ''' values. Direction values that no case matches leave T6 and T8 untouched.
    ''' </summary>
    Private Sub DebugP2TitleType(ByRef Section1 As String, ByRef SectionNo As Integer,
                                 ByRef Direction As PASS_2025.Enums._AltHypoDirection2, ByRef NameIndex As Integer,
                                 ByRef UseSymbol As Integer, ByRef Names() As String,
                                 ByRef Titles As PowerTypes.PASSP2TitleType, Optional ByVal Alternate As Boolean = False)

        Titles.T9 = ""

        Select Case SectionNo

            Case 0, 1

                Titles.T1 = StringTable.GetString(1360754)
                Titles.T2 = StringTable.GetString(1365184)
                Titles.T3 = StringTable.GetString(1365346)
                Titles.T4 = StringTable.GetString(1365349)
                Titles.T5 = Section1
                Titles.T9 = StringTable.GetString(1365336) & Names(NameIndex)

                ' UseSymbol selects which string fills T7, and T7 is then inserted repeatedly into
                ' the T6 and T8 hypothesis lines.
                If UseSymbol = 0 Then
                    Titles.T7 = StringTable.GetString(1365603)
                Else
                    Titles.T7 = StringTable.GetString(1365346)
                End If

                Select Case Direction

                    Case PASS_2025.Enums._AltHypoDirection2.Up
                        Titles.T6 = StringTable.GetString(1365593) & Titles.T7 & StringTable.GetString(1365669) & Titles.T7 &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1365716) & Titles.T7 & StringTable.GetString(1365669) & Titles.T7

                    Case PASS_2025.Enums._AltHypoDirection2.TwoSided
                        Titles.T6 = StringTable.GetString(1365809) & Titles.T7 & StringTable.GetString(1365780) & Titles.T7 &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1365870) & Titles.T7 & StringTable.GetString(1365780) & Titles.T7

                    Case PASS_2025.Enums._AltHypoDirection2.Down
                        Titles.T6 = StringTable.GetString(1365809) & Titles.T7 & StringTable.GetString(1365780) & Titles.T7 &
                                    StringTable.GetString(1365930) & Titles.T7 & StringTable.GetString(1365669) & Titles.T7 &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1365870) & Titles.T7 & StringTable.GetString(1365780) & Titles.T7 &
                                    StringTable.GetString(1365930) & Titles.T7 & StringTable.GetString(1365669) & Titles.T7

                    ' UpAndDown replaces T7 and adds a second symbol, T7U, and the two alternate
                    ' in the built lines.
                    Case PASS_2025.Enums._AltHypoDirection2.UpAndDown
                        Titles.T7 = StringTable.GetString(1365892)
                        Titles.T7U = StringTable.GetString(1364735)
                        Titles.T6 = StringTable.GetString(1365809) & Titles.T7 & StringTable.GetString(1364669) & Titles.T7U &
                                    StringTable.GetString(1364654) & Titles.T7 & StringTable.GetString(1364636) & Titles.T7U &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1365870) & Titles.T7 & StringTable.GetString(1364669) & Titles.T7U &
                                    StringTable.GetString(1364654) & Titles.T7 & StringTable.GetString(1364636) & Titles.T7U

                    Case PASS_2025.Enums._AltHypoDirection2.Equivalence
                        Titles.T6 = StringTable.GetString(1364692) & Titles.T7 & StringTable.GetString(1364791) & Titles.T7 &
                                    StringTable.GetString(1364737) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1364833) & Titles.T7 & StringTable.GetString(1364791) & Titles.T7

                End Select

            Case 2

                ' Alternate changes only T1, and only in section 2.
                If Alternate Then
                    Titles.T1 = StringTable.GetString(1364920)
                Else
                    Titles.T1 = StringTable.GetString(1364911)
                End If

                Titles.T2 = StringTable.GetString(1387560)
                Titles.T3 = StringTable.GetString(1387555)
                Titles.T4 = StringTable.GetString(1385927)
                Titles.T5 = Section1
                Titles.T9 = StringTable.GetString(1365336) & Names(NameIndex)

                If UseSymbol = 0 Then
                    Titles.T7 = StringTable.GetString(1386022)
                Else
                    Titles.T7 = StringTable.GetString(1386008)
                End If

                Select Case Direction

                    Case PASS_2025.Enums._AltHypoDirection2.Up
                        Titles.T8 = StringTable.GetString(1386011)

                    Case PASS_2025.Enums._AltHypoDirection2.TwoSided
                        Titles.T6 = StringTable.GetString(1386068) & Titles.T7 & StringTable.GetString(1386161) & Titles.T7 &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1386151) & Titles.T7 & StringTable.GetString(1386161) & Titles.T7

                    Case PASS_2025.Enums._AltHypoDirection2.Down
                        Titles.T6 = StringTable.GetString(1386068) & Titles.T7 & StringTable.GetString(1386161) & Titles.T7 &
                                    StringTable.GetString(1386114) & Titles.T7 & StringTable.GetString(1386217) & Titles.T7 &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1386151) & Titles.T7 & StringTable.GetString(1386161) & Titles.T7 &
                                    StringTable.GetString(1386114) & Titles.T7 & StringTable.GetString(1386217) & Titles.T7

                    Case PASS_2025.Enums._AltHypoDirection2.UpAndDown
                        Titles.T7 = StringTable.GetString(1386185)
                        Titles.T7U = StringTable.GetString(1391052)
                        Titles.T6 = StringTable.GetString(1386068) & Titles.T7 & StringTable.GetString(1386246) & Titles.T7U &
                                    StringTable.GetString(1364654) & Titles.T7 & StringTable.GetString(1386347) & Titles.T7U &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1386151) & Titles.T7 & StringTable.GetString(1386246) & Titles.T7U &
                                    StringTable.GetString(1364654) & Titles.T7 & StringTable.GetString(1386347) & Titles.T7U

                    Case PASS_2025.Enums._AltHypoDirection2.Equivalence
                        Titles.T6 = StringTable.GetString(1377895) & Titles.T7 & StringTable.GetString(1383883) & Titles.T7 &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1383990) & Titles.T7 & StringTable.GetString(1383883) & Titles.T7

                End Select

            Case 3

                Titles.T1 = StringTable.GetString(1384102)
                Titles.T2 = StringTable.GetString(1384092)
                Titles.T3 = StringTable.GetString(1384084)
                Titles.T4 = StringTable.GetString(1382372)
                Titles.T5 = Section1
                Titles.T9 = StringTable.GetString(1365336) & Names(NameIndex)

                ' Section 3 with UseSymbol 0 takes T7 from the same string-table entry that
                ' section 2 uses.
                If UseSymbol = 0 Then
                    Titles.T7 = StringTable.GetString(1386022)
                Else
                    Titles.T7 = StringTable.GetString(1384084)
                End If

                Select Case Direction

                    Case PASS_2025.Enums._AltHypoDirection2.Up
                        Titles.T6 = StringTable.GetString(1380789) & Titles.T7 & StringTable.GetString(1380857) & Titles.T7 &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1380919) & Titles.T7 & StringTable.GetString(1380857) & Titles.T7

                    Case PASS_2025.Enums._AltHypoDirection2.TwoSided
                        Titles.T6 = StringTable.GetString(1380989) & Titles.T7 & StringTable.GetString(1380937) & Titles.T7 &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1381245) & Titles.T7 & StringTable.GetString(1380937) & Titles.T7

                    Case PASS_2025.Enums._AltHypoDirection2.Down
                        Titles.T6 = StringTable.GetString(1380989) & Titles.T7 & StringTable.GetString(1380937) & Titles.T7 &
                                    StringTable.GetString(1381223) & Titles.T7 & StringTable.GetString(1380857) & Titles.T7 &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1381245) & Titles.T7 & StringTable.GetString(1380937) & Titles.T7 &
                                    StringTable.GetString(1381223) & Titles.T7 & StringTable.GetString(1380857) & Titles.T7

                    Case PASS_2025.Enums._AltHypoDirection2.UpAndDown
                        Titles.T7 = StringTable.GetString(1381271)
                        Titles.T7U = StringTable.GetString(1381375)
                        Titles.T6 = StringTable.GetString(1380989) & Titles.T7 & StringTable.GetString(1381324) & Titles.T7U &
                                    StringTable.GetString(1364654) & Titles.T7 & StringTable.GetString(1404822) & Titles.T7U &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1381245) & Titles.T7 & StringTable.GetString(1381324) & Titles.T7U &
                                    StringTable.GetString(1364654) & Titles.T7 & StringTable.GetString(1404822) & Titles.T7U

                    Case PASS_2025.Enums._AltHypoDirection2.Equivalence
                        Titles.T6 = StringTable.GetString(1403046) & Titles.T7 & StringTable.GetString(1403022) & Titles.T7 &
                                    StringTable.GetString(1365745) & Names(NameIndex)
                        Titles.T8 = StringTable.GetString(1403086) & Titles.T7 & StringTable.GetString(1403022) & Titles.T7

                End Select

        End Select

    End Sub

End Module
