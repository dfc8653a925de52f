''' <summary>
''' Sets up and solves power calculations on a PowerTypes.PASSProp1aType record (P0, P1, N, Alpha,
''' Power) under the options in a PassProp1Type. LoadDesignParameters fills the record from one
''' column of a parameter table and sets PP.AltHypo, DetermineAltHypoDirection sets
''' PP.AltHypoDirection, and AddApproximationFooter appends notes that depend on the
''' approximate/exact settings. The two search routines find the smallest N, or the P1, whose power
''' reaches the record's Power. They work on a DeepCopy of the record, bracket the answer (growing
''' an upper bound by a constant factor where needed), then bisect, logging each trial to the
''' panel's notes box. Each trial calls PowerCalculator10.ComputeTestPower, and the N search first
''' calls ComputeRejectionThresholds whenever CalcApproxPower is 0; only the final answer and its
''' power are written back to the caller's record.
''' </summary>
Module PowerCalculator4

    ''' Find the smallest N that reaches the desired power:
    ''' first step N up by a factor until the power is reached, then bisect between the bounds.
    Private Sub SearchSampleSize(ByRef PPA1 As PowerTypes.PASSProp1aType, ByRef PP As PowerTypes.PassProp1Type, ByRef PF1 As PanelFrm)

        ' qNH is the upper bound on N, and qNL is the lower bound; qNL starts at
        ' ConstantKeyValue(26) and later holds the last N whose power fell short.
        Dim qNH As Double
        Dim qNL As Double = ConstantTable2.ConstantKeyValue(26)
        Dim qPA As PowerTypes.PASSProp1aType
        Dim qFound As Integer
        Dim qPowHigh As Double
        Dim qPowLow As Double

        qNH = ConstantTable2.ConstantKeyValue(19)
        ' When PP.PopN exceeds ConstantKeyValue(5), every candidate N is capped at PopN, both here
        ' and after each growth step.
        If PP.PopN > ConstantTable2.ConstantKeyValue(5) Then qNH = Math.Min(qNH, PP.PopN)

        ' Trials change only qPA, so PPA1.Power stays the fixed target for every comparison, and
        ' PPA1 is written only once the answer is known.
        qPA = CType(WindowHelpers.DeepCopy(PPA1), PowerTypes.PASSProp1aType)
        ' Bisection runs only if qFound is set to ConstantHashValue(1); otherwise the routine ends
        ' in the no-solution branch.
        qFound = ConstantTable2.ConstantHashValue(0)

        ''' Iterate upward till you find an upper bound for N
        If qPA.P0 <> qPA.P1 Then
            ' When P0 equals P1 this growth stage is skipped, qFound keeps its start value, and
            ' the result is the no-solution value.
            For qIter As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                qPA.N = qNH
                ' In exact mode (CalcApproxPower = 0) the rejection thresholds are rebuilt for
                ' each new N before its power is evaluated.
                If PP.CalcApproxPower = 0 Then PowerCalculator10.ComputeRejectionThresholds(qPA, PP)
                PowerCalculator10.ComputeTestPower(qPA, PP)
                ' The first N that meets the target becomes the upper bound, while qNL keeps the
                ' previous failing N, so the answer lies between them.
                If qPA.PowerTrial >= PPA1.Power Then
                    qNH = qPA.N
                    qFound = ConstantTable2.ConstantHashValue(1)
                    Exit For
                End If
                ' On failure the bound grows by the factor ConstantKeyValue(20), and the N just
                ' tested becomes the new lower bound.
                qNH = qNH * ConstantTable2.ConstantKeyValue(20)
                qNL = qPA.N
                If PP.PopN > ConstantTable2.ConstantKeyValue(5) Then qNH = Math.Min(qNH, PP.PopN)
                ' Growth stops without a bound once the failing N passes
                ' GlobalState.MaxSampleSize; otherwise it stops after ConstantHashValue(541)
                ' iterations.
                If qNL > GlobalState.MaxSampleSize Then Exit For
            Next
        End If

        ''' Bisect between the lower and upper bound for the minimum N
        If qFound = ConstantTable2.ConstantHashValue(1) Then
            ' Start values for the powers at the two bounds; each one is replaced by a trial power
            ' once a midpoint lands on that side.
            qPowHigh = ConstantTable2.ConstantKeyValue(20)
            qPowLow = ConstantTable2.ConstantKeyValue(27)
            For qIter As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                ' The midpoint may be fractional. Math.Ceiling is applied only for the log line
                ' and for the stopping tests.
                qPA.N = (qNL + qNH) / ConstantTable2.ConstantKeyValue(8)
                ' Logs the rounded-up trial N, with one of two prefixes chosen by CalcApproxPower.
                RichTextFormatter.InsertTaggedText(PF1.RichTextBox_Notes, If(PP.CalcApproxPower <> ConstantTable2.ConstantHashValue(0), StringTable.GetString(2507367), StringTable.GetString(2507377)) & StringTable.GetString(2507423) & CStr(Math.Ceiling(qPA.N)))
                If PP.CalcApproxPower = 0 Then PowerCalculator10.ComputeRejectionThresholds(qPA, PP)
                PowerCalculator10.ComputeTestPower(qPA, PP)
                ' qNH only ever moves to an N whose power met the target, so the upper end of the
                ' bracket stays a valid answer throughout.
                If qPA.PowerTrial >= PPA1.Power Then
                    qNH = qPA.N
                    qPowHigh = qPA.PowerTrial
                Else
                    qNL = qPA.N
                    qPowLow = qPA.PowerTrial
                End If
                ' Stops when the bound powers differ by less than ConstantKeyValue(29), or when
                ' both bounds round up to the same integer. For example, qNL 52.1 and qNH 52.7
                ' both give 53.
                If qPowHigh - qPowLow < ConstantTable2.ConstantKeyValue(29) Or Math.Ceiling(qNH) = Math.Ceiling(qNL) Then Exit For
                ' In exact mode the search also stops once the rounded bounds are within
                ' ConstantKeyValue(0) of each other.
                If PP.CalcApproxPower = ConstantTable2.ConstantHashValue(0) And Math.Ceiling(qNH) - Math.Ceiling(qNL) <= ConstantTable2.ConstantKeyValue(0) Then Exit For
            Next
            ' Rounding qNH up gives an integer N no smaller than a tested N that met the target.
            ' Thresholds and power are then recomputed on PPA1, so PowerTrial matches that integer
            ' N.
            PPA1.N = Math.Ceiling(qNH)
            If PP.CalcApproxPower = 0 Then PowerCalculator10.ComputeRejectionThresholds(PPA1, PP)
            PowerCalculator10.ComputeTestPower(PPA1, PP)
            Return
        End If

        ''' No solution
        PPA1.N = ConstantTable2.ConstantKeyValue(9)
        ' With no bound found, N, Alpha and Power all receive the same value, ConstantKeyValue(9).
        PPA1.Alpha = ConstantTable2.ConstantKeyValue(9)
        PPA1.Power = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' Find the P1 that yields the desired power for the given N
    Private Sub SearchAlternativeP1(ByRef PPA1 As PowerTypes.PASSProp1aType, ByRef PP As PowerTypes.PassProp1Type, ByRef PF1 As PanelFrm)

        ' qLow and qHigh bracket P1, and qHigh always ends on a value whose power met the target.
        Dim qLow As Double
        Dim qHigh As Double
        Dim qPA As PowerTypes.PASSProp1aType
        Dim qFound As Integer
        Dim qPowHigh As Double
        Dim qPowLow As Double

        ' PP.Search picks which side of P0 is searched. Values other than the two cases leave PPA1
        ' untouched.
        Select Case PP.Search
            Case 0
                qHigh = ConstantTable2.ConstantKeyValue(18)
                qLow = PPA1.P0 - ConstantTable2.ConstantKeyValue(18)
                qPA = CType(WindowHelpers.DeepCopy(PPA1), PowerTypes.PASSProp1aType)
                qPA.P1 = qHigh
                ' Unlike the other case, this one tests only the fixed qHigh end first. If that
                ' end does not strictly exceed the target, no bracket exists and the bisection is
                ' skipped.
                PowerCalculator10.ComputeTestPower(qPA, PP)

                If qPA.PowerTrial > PPA1.Power Then
                    qPowLow = ConstantTable2.ConstantKeyValue(27)
                    qPowHigh = ConstantTable2.ConstantKeyValue(20)
                    ' At most ConstantHashValue(32) iterations. Thresholds are not rebuilt here,
                    ' because N does not change during this search.
                    For qIter As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                        qPA.P1 = (qHigh + qLow) / ConstantTable2.ConstantKeyValue(8)
                        RichTextFormatter.InsertTaggedText(PF1.RichTextBox_Notes, StringTable.GetString(2513977) & CStr(qPA.P1))
                        PowerCalculator10.ComputeTestPower(qPA, PP)
                        If qPA.PowerTrial >= PPA1.Power Then
                            qHigh = qPA.P1
                            qPowHigh = qPA.PowerTrial
                        Else
                            qLow = qPA.P1
                            qPowLow = qPA.PowerTrial
                        End If
                        ' There is no rounding test here, because P1 is continuous; only the power
                        ' gap ends the loop early.
                        If qPowHigh - qPowLow < ConstantTable2.ConstantKeyValue(29) Then Exit For
                    Next
                    ' Power is re-evaluated at the final qHigh, and only PowerTrial and P1 are
                    ' copied back to PPA1.
                    qPA.P1 = qHigh
                    PowerCalculator10.ComputeTestPower(qPA, PP)
                    PPA1.PowerTrial = qPA.PowerTrial
                    PPA1.P1 = qPA.P1
                Else
                    ' Reached when the qHigh end's power does not exceed the target; PowerTrial
                    ' and P1 receive ConstantKeyValue(9).
                    PPA1.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    PPA1.P1 = ConstantTable2.ConstantKeyValue(9)
                End If

            ' qLow starts at an offset above P0, and qHigh starts at ConstantKeyValue(0). Growth
            ' multiplies qHigh by ConstantKeyValue(20), and the failed value trails as qLow, which
            ' mirrors the N search but without a size cutoff.
            Case ConstantTable2.ConstantHashValue(1)
                qLow = PPA1.P0 + ConstantTable2.ConstantKeyValue(18)
                qHigh = ConstantTable2.ConstantKeyValue(0)
                qPA = CType(WindowHelpers.DeepCopy(PPA1), PowerTypes.PASSProp1aType)
                qFound = ConstantTable2.ConstantHashValue(0)

                ''' Step P1 up till the desired power is reached
                For qIter As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                    qPA.P1 = qHigh
                    PowerCalculator10.ComputeTestPower(qPA, PP)
                    If qPA.PowerTrial >= PPA1.Power Then
                        qHigh = qPA.P1
                        qFound = ConstantTable2.ConstantHashValue(1)
                        Exit For
                    End If
                    qHigh = qHigh * ConstantTable2.ConstantKeyValue(20)
                    qLow = qPA.P1
                Next

                ' Same bisection as in the other case, started from the bracket that the growth
                ' loop found.
                If qFound = ConstantTable2.ConstantHashValue(1) Then
                    qPowHigh = ConstantTable2.ConstantKeyValue(20)
                    qPowLow = ConstantTable2.ConstantKeyValue(27)
                    For qIter As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                        qPA.P1 = (qLow + qHigh) / ConstantTable2.ConstantKeyValue(8)
                        RichTextFormatter.InsertTaggedText(PF1.RichTextBox_Notes, StringTable.GetString(2513977) & CStr(qPA.P1))
                        PowerCalculator10.ComputeTestPower(qPA, PP)
                        If qPA.PowerTrial >= PPA1.Power Then
                            qHigh = qPA.P1
                            qPowHigh = qPA.PowerTrial
                        Else
                            qLow = qPA.P1
                            qPowLow = qPA.PowerTrial
                        End If
                        If qPowHigh - qPowLow < ConstantTable2.ConstantKeyValue(29) Then Exit For
                    Next
                    qPA.P1 = qHigh
                    PowerCalculator10.ComputeTestPower(qPA, PP)
                    PPA1.PowerTrial = qPA.PowerTrial
                    PPA1.P1 = qPA.P1
                    ' Return skips the no-solution assignments below.
                    Return
                End If

                ' Reached when no growth trial within ConstantHashValue(541) iterations met the
                ' target.
                PPA1.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                PPA1.P1 = ConstantTable2.ConstantKeyValue(9)
        End Select

    End Sub

    ''' Load the design parameters of column iCol into the PASS variables
    Private Sub LoadDesignParameters(ByRef iCol As Integer, ByRef iHee As Double(,), ByRef PPA1 As PowerTypes.PASSProp1aType, ByRef PP As PowerTypes.PassProp1Type)

        ' Rows of iHee are selected through ConstantHashValue indexes in column iCol. Those rows
        ' feed P0, the input for P1, N, Alpha and Beta in turn.
        Dim qErrorMessage As Integer
        Dim qOption As Integer
        Dim qSN2 As Enums._AltHypo2

        ' Resets Finish and iter so that each column starts from a fresh state.
        PPA1.Finish = ConstantTable2.ConstantHashValue(0)
        PPA1.iter = ConstantTable2.ConstantHashValue(0)
        PPA1.P0 = iHee(ConstantTable2.ConstantHashValue(1), iCol)
        qOption = ConstantTable2.ConstantHashValue(0)
        ' P1 is derived from the table entry and P0 according to PP.ParmType. qErrorMessage is
        ' returned but not examined here.
        PowerCalculator10.DeriveBoundedValue(qOption, PP.ParmType, iHee(ConstantTable2.ConstantHashValue(2), iCol), PPA1.P0, PPA1.P1, qErrorMessage)
        PPA1.N = iHee(ConstantTable2.ConstantHashValue(12), iCol)
        ' N is raised to at least ConstantKeyValue(0).
        If PPA1.N < ConstantTable2.ConstantKeyValue(0) Then PPA1.N = ConstantTable2.ConstantKeyValue(0)

        PPA1.Alpha = iHee(ConstantTable2.ConstantHashValue(7), iCol)
        PPA1.Beta = iHee(ConstantTable2.ConstantHashValue(15), iCol)
        ' The target power is derived from Beta by subtracting it from ConstantKeyValue(0).
        PPA1.Power = ConstantTable2.ConstantKeyValue(0) - PPA1.Beta
        PPA1.Old1 = ConstantTable2.ConstantKeyValue(9)
        PPA1.Old2 = ConstantTable2.ConstantKeyValue(9)

        ''' Ascertain AltHypo
        qSN2 = PP.AltHypo2
        ' For AltHypo2 value ConstantHashValue(1), the direction follows P1 against P0, and equal
        ' values take the second branch. Value ConstantHashValue(2) maps to ConstantHashValue(12),
        ' and any other value leaves PP.AltHypo unchanged.
        If qSN2 = ConstantTable2.ConstantHashValue(1) Then
            If PPA1.P1 > PPA1.P0 Then
                PP.AltHypo = CType(ConstantTable2.ConstantHashValue(1), Enums._AltHypo)
            Else
                PP.AltHypo = CType(ConstantTable2.ConstantHashValue(2), Enums._AltHypo)
            End If
        ElseIf qSN2 = ConstantTable2.ConstantHashValue(2) Then
            PP.AltHypo = CType(ConstantTable2.ConstantHashValue(12), Enums._AltHypo)
        End If

        ' Thresholds are computed last, after N, Alpha and PP.AltHypo are all set.
        If PP.CalcApproxPower = 0 Then PowerCalculator10.ComputeRejectionThresholds(PPA1, PP)

    End Sub

    ''' Set the direction of the alternative hypothesis
    Private Sub DetermineAltHypoDirection(ByVal dims As Integer(), ByVal iHee As Double(), ByVal pValues As Double(), ByRef PP As PowerTypes.PassProp1Type)

        ' dims gives the two loop counts, pValues is indexed by ib and iHee by nb, and both are
        ' read from index 1.
        Dim PV1 As Double
        Dim qErrorMessage As Integer
        Dim qOption As Integer
        Dim qSN2 As Enums._AltHypo2 = PP.AltHypo2

        If qSN2 = ConstantTable2.ConstantHashValue(1) Then

            ' When SolveFor is ConstantHashValue(2), the direction depends on PP.Search alone, and
            ' the loops are skipped.
            If PP.SolveFor = ConstantTable2.ConstantHashValue(2) Then
                If PP.Search = ConstantTable2.ConstantHashValue(1) Then
                    PP.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(2), Enums._AltHypoDirection2)
                Else
                    PP.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(1), Enums._AltHypoDirection2)
                End If
                Return
            End If

            ' Each pair feeds its derived PV1 and the current direction to
            ' ResolveAlternativeDirection, so the result builds up across pairs. The loops return
            ' early once ConstantHashValue(12) is reached.
            For ib As Integer = 1 To dims(ConstantTable2.ConstantHashValue(1))
                For nb As Integer = 1 To dims(ConstantTable2.ConstantHashValue(2))
                    qOption = ConstantTable2.ConstantHashValue(0)
                    PowerCalculator10.DeriveBoundedValue(qOption, PP.ParmType, iHee(nb), pValues(ib), PV1, qErrorMessage)
                    PP.AltHypoDirection = ArrayHelpers.ResolveAlternativeDirection(PV1, pValues(ib), PP.AltHypoDirection)
                    If PP.AltHypoDirection = ConstantTable2.ConstantHashValue(12) Then Return
                Next
            Next

        ElseIf qSN2 = ConstantTable2.ConstantHashValue(2) Then
            ' Any other AltHypo2 value leaves PP.AltHypoDirection unchanged.
            PP.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(7), Enums._AltHypoDirection2)
        End If

    End Sub

    ''' Add the footer lines that describe approximate/exact power calculations
    Private Sub AddApproximationFooter(ByVal iCase As Integer, ByRef PP As PowerTypes.PassProp1Type, ByRef Hply As PassStructures.HeType)

        ' The footer text depends on CalcApproxPower, PopN, ApproxUsedForExact, iCase and, in one
        ' case, SolveFor.
        Dim qText As String

        ' In approximate mode, iCase 0 gets one line and every other iCase gets another; the
        ' routine returns before any exact-mode text is added.
        If PP.CalcApproxPower = ConstantTable2.ConstantHashValue(1) Then
            If iCase = 0 Then
                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2512171), ConstantTable2.ConstantHashValue(0), Hply, ConstantTable2.ConstantHashValue(0))
                Return
            End If
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2531580), ConstantTable2.ConstantHashValue(0), Hply, ConstantTable2.ConstantHashValue(0))
            Return
        End If

        ' qText is spliced into every exact-mode line. It switches when PopN exceeds
        ' ConstantKeyValue(5), which is the same threshold the N search uses to cap N.
        qText = StringTable.GetString(2531598)
        If PP.PopN > ConstantTable2.ConstantKeyValue(5) Then qText = StringTable.GetString(2531677)

        ' These lines embed PP.MaxNExactPower. Only iCase 0 to 3 add text, and iCase 3 uses its
        ' own middle string.
        If PP.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1) Then
            Select Case iCase
                Case 0
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2538144) & qText & StringTable.GetString(2538214) & CStr(PP.MaxNExactPower) & StringTable.GetString(2538274), ConstantTable2.ConstantHashValue(0), Hply, ConstantTable2.ConstantHashValue(0))
                Case 1
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2538417) & qText & StringTable.GetString(2538214) & CStr(PP.MaxNExactPower) & StringTable.GetString(2536513), ConstantTable2.ConstantHashValue(0), Hply, ConstantTable2.ConstantHashValue(0))
                Case 2
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2536700) & qText & StringTable.GetString(2538214) & CStr(PP.MaxNExactPower) & StringTable.GetString(2536808), ConstantTable2.ConstantHashValue(0), Hply, ConstantTable2.ConstantHashValue(0))
                Case 3
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2536888) & qText & StringTable.GetString(2525371) & CStr(PP.MaxNExactPower) & StringTable.GetString(2525424), ConstantTable2.ConstantHashValue(0), Hply, ConstantTable2.ConstantHashValue(0))
            End Select
            Return
        End If

        ' Only iCase 0 to 2 add a line here. iCase 0 gets a second line when SolveFor is
        ' ConstantHashValue(2).
        Select Case iCase
            Case 0
                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2538144) & qText & StringTable.GetString(2525386), ConstantTable2.ConstantHashValue(0), Hply, ConstantTable2.ConstantHashValue(0))
                If PP.SolveFor = ConstantTable2.ConstantHashValue(2) Then
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2525473) & qText & StringTable.GetString(2525542), ConstantTable2.ConstantHashValue(0), Hply, ConstantTable2.ConstantHashValue(0))
                End If
            Case 1
                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2538417) & qText & StringTable.GetString(2525386), ConstantTable2.ConstantHashValue(0), Hply, ConstantTable2.ConstantHashValue(0))
            Case 2
                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2536700) & qText & StringTable.GetString(2525386), ConstantTable2.ConstantHashValue(0), Hply, ConstantTable2.ConstantHashValue(0))
        End Select

    End Sub

End Module
