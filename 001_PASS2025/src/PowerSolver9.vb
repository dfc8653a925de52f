''' <summary>
''' Sizes a one-proportion test. It searches for the sample size N, or the alternative proportion
''' P1, that reaches a requested power, and it computes the critical counts and the alpha, beta and
''' power that those searches rely on. LoadProp1Parameters fills one record from a column of the
''' input table and sets the hypothesis type. SetCritFor1Prop then fixes the critical counts and z
''' cut-offs for the current N, and CalcAlphaAndPowerFor1Prop turns them into a trial power, either
''' exactly or by a normal approximation. The search routines work on a deep copy of the record and
''' repeat that pair of calls until they can settle on an answer. Only then do they write the result
''' back to the caller's record.
''' </summary>
Module PowerSolver9

#Region " SearchN1Prop "

    ''' <summary>
    ''' Finds the N that reaches lParm1.Power in two phases. First it grows an upper bound until the
    ''' power target is met. Then it narrows the gap between MinN and MaxN until the rounded-up
    ''' sizes agree. On failure it writes ConstantKeyValue(9) into N, Alpha and Power as a marker.
    ''' </summary>
    Private Sub SearchN1Prop(ByRef lParm1 As PowerTypes.PASSProp1aType, ByRef Parm1 As PowerTypes.PassProp1Type, _
                     ByRef Form As PanelFrm)

        Dim MaxN As Double
        ' MinN is the lower end of the bracket. If the first trial already reaches the target,
        ' this starting value stays the lower bound for the refinement loop.
        Dim MinN As Double = ConstantTable2.ConstantKeyValue(26)
        Dim lParmC As PowerTypes.PASSProp1aType
        Dim FoundN As Integer
        Dim LP1 As Integer
        Dim Lvl3 As Integer
        Dim PowerLower As Double
        Dim PowerUpper As Double

        ' MaxN is the first trial size. It is clamped to PopN whenever PopN exceeds
        ' ConstantKeyValue(5), so a trial never asks for more items than the population holds.
        MaxN = ConstantTable2.ConstantKeyValue(19)

        '   Find upper bound on sample size for N
        If Parm1.PopN > ConstantTable2.ConstantKeyValue(5) Then
            MaxN = Math.Min(MaxN, Parm1.PopN)
        End If

        ' Every trial works on this copy, so lParm1 keeps its input values until the final N is
        ' known.
        lParmC = CType(WindowHelpers.DeepCopy(lParm1), PowerTypes.PASSProp1aType)

        ' FoundN switches to ConstantHashValue(1) only when a trial size reaches the power target.
        ' Any other outcome leads to the failure marker at the end.
        FoundN = ConstantTable2.ConstantHashValue(0)
        ' When P0 equals P1 no search is run, and control falls straight through to the failure
        ' marker.
        If lParmC.P0 <> lParmC.P1 Then
            ' Expanding phase. It runs for at most ConstantHashValue(541) trials, or until the
            ' last tried N exceeds GlobalState.MaxSearchN.
            For LP1 = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)

                lParmC.N = MaxN
                If Not CBool(Parm1.CalcApproxPower) Then SetCritFor1Prop(lParmC, Parm1)
                CalcAlphaAndPowerFor1Prop(lParmC, Parm1)

                ' The first size that meets the target becomes MaxN. The previous, failing size is
                ' kept in MinN, so the answer lies between them.
                If lParmC.PowerTrial >= lParm1.Power Then
                    MaxN = lParmC.N
                    FoundN = ConstantTable2.ConstantHashValue(1)
                    Exit For
                End If

                ' Grows the bound by the factor ConstantKeyValue(20) and re-applies the PopN cap.
                ' The size that just failed becomes the new lower end.
                MaxN *= ConstantTable2.ConstantKeyValue(20)
                MinN = lParmC.N
                If Parm1.PopN > ConstantTable2.ConstantKeyValue(5) Then
                    MaxN = Math.Min(MaxN, Parm1.PopN)
                End If
                ' Stops the expansion once the last failing size passes the global limit. FoundN
                ' then still signals failure.
                If MinN > GlobalState.MaxSearchN Then Exit For

            Next
        End If

        ' Refinement phase. Each step tries the value (MinN + MaxN) / ConstantKeyValue(8). A trial
        ' that meets the target lowers MaxN, and one that misses raises MinN. So MaxN always holds
        ' a size that reaches the power.
        If FoundN = ConstantTable2.ConstantHashValue(1) Then

            '   Found N with 1st SearchInc, Refine the computations
            '   Find N that gives the desired power within 1 observation
            PowerUpper = ConstantTable2.ConstantKeyValue(20)
            PowerLower = ConstantTable2.ConstantKeyValue(27)

            For Lvl3 = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)

                ' N may be fractional here. The note shows it rounded up, because the final answer
                ' is the rounded-up MaxN.
                lParmC.N = (MinN + MaxN) / ConstantTable2.ConstantKeyValue(8)
                ' Logs each trial to the notes box, with a label that depends on whether
                ' approximate power is being used.
                RichTextFormatter.InsertTaggedText(Form.RichTextBox_Notes, _
                    If(Parm1.CalcApproxPower <> ConstantTable2.ConstantHashValue(0), StringTable.GetString(656675), StringTable.GetString(656502)) & _
                    StringTable.GetString(683357) & Math.Ceiling(lParmC.N))

                ' In exact mode the critical counts depend on N, so they must be reset before
                ' every power call. Otherwise the power would be computed against the cut-offs of
                ' an earlier size.
                If Not CBool(Parm1.CalcApproxPower) Then SetCritFor1Prop(lParmC, Parm1)
                CalcAlphaAndPowerFor1Prop(lParmC, Parm1)

                If lParmC.PowerTrial >= lParm1.Power Then
                    MaxN = lParmC.N
                    PowerUpper = lParmC.PowerTrial
                Else
                    MinN = lParmC.N
                    PowerLower = lParmC.PowerTrial
                End If

                ' Stops when the power bracket is narrower than ConstantKeyValue(29), or when both
                ' ends round up to the same integer. For example, MinN = 56.8 and MaxN = 57.3 both
                ' round up to 57.
                If PowerUpper - PowerLower < ConstantTable2.ConstantKeyValue(29) Or Math.Ceiling(MaxN) = Math.Ceiling(MinN) Then
                    Exit For
                End If

                ' In exact mode it also stops once the rounded-up ends are at most
                ' ConstantKeyValue(0) apart.
                If Parm1.CalcApproxPower = ConstantTable2.ConstantHashValue(0) And Math.Ceiling(MaxN) - Math.Ceiling(MinN) <= ConstantTable2.ConstantKeyValue(0) Then
                    Exit For
                End If

            Next

            '   True Sample Size
            lParm1.N = Math.Ceiling(MaxN)
            ' The final integer N is evaluated on lParm1 itself. This leaves the caller with the
            ' critical values, alpha and power for exactly the size reported.
            If Not CBool(Parm1.CalcApproxPower) Then SetCritFor1Prop(lParm1, Parm1)
            CalcAlphaAndPowerFor1Prop(lParm1, Parm1)

            Exit Sub

        End If

        ' Reached when P0 equals P1, when the expansion never meets the target, or when it passes
        ' MaxSearchN.
        lParm1.N = ConstantTable2.ConstantKeyValue(9)
        lParm1.Alpha = ConstantTable2.ConstantKeyValue(9)
        lParm1.Power = ConstantTable2.ConstantKeyValue(9)

    End Sub

#End Region

#Region " SearchP1Prop "

    ''' <summary>
    ''' Solves for the alternative proportion P1 at the fixed N. Parm1.Search chooses between a
    ''' search below P0 (Case 0) and a search that starts above P0 (Case ConstantHashValue(1)).
    ''' SetCritFor1Prop is not called here, because the critical values depend on N, P0 and Alpha
    ''' but not on P1.
    ''' </summary>
    Private Sub SearchP1Prop(ByRef lParm1 As PowerTypes.PASSProp1aType, ByRef Parm1 As PowerTypes.PassProp1Type, _
                       ByRef Form As PanelFrm)

        Dim lParmC As PowerTypes.PASSProp1aType
        Dim P0Lower As Double
        Dim P0Upper As Double
        Dim PowerLower As Double
        Dim PowerUpper As Double
        Dim Found_Beta As Integer
        Dim LP1 As Integer
        Dim Lvl1 As Integer

        ' A Search value that matches neither case leaves lParm1 untouched.
        Select Case Parm1.Search

            Case 0

                ' The bracket for P1 runs from P0 - ConstantKeyValue(18) up to
                ' ConstantKeyValue(18). The upper end is tested first to confirm that the target
                ' can be reached at all.
                P0Upper = ConstantTable2.ConstantKeyValue(18)
                P0Lower = lParm1.P0 - ConstantTable2.ConstantKeyValue(18)

                lParmC = CType(WindowHelpers.DeepCopy(lParm1), PowerTypes.PASSProp1aType)
                lParmC.P1 = P0Upper
                CalcAlphaAndPowerFor1Prop(lParmC, Parm1)

                ' The check is strict. A power exactly equal to the target at the upper end is
                ' treated as not found.
                If lParmC.PowerTrial > lParm1.Power Then

                    PowerLower = ConstantTable2.ConstantKeyValue(27)
                    PowerUpper = ConstantTable2.ConstantKeyValue(20)

                    ' Bisection is capped at ConstantHashValue(32) steps. The end that meets the
                    ' target is kept in P0Upper, and the one that misses is kept in P0Lower.
                    For Lvl1 = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)

                        ' Each trial P1 is (P0Upper + P0Lower) / ConstantKeyValue(8), and it is
                        ' logged to the notes.
                        lParmC.P1 = (P0Upper + P0Lower) / ConstantTable2.ConstantKeyValue(8)
                        RichTextFormatter.InsertTaggedText(Form.RichTextBox_Notes, StringTable.GetString(683989) & lParmC.P1)

                        CalcAlphaAndPowerFor1Prop(lParmC, Parm1)

                        If lParmC.PowerTrial >= lParm1.Power Then
                            P0Upper = lParmC.P1
                            PowerUpper = lParmC.PowerTrial
                        Else
                            P0Lower = lParmC.P1
                            PowerLower = lParmC.PowerTrial
                        End If

                        If PowerUpper - PowerLower < ConstantTable2.ConstantKeyValue(29) Then
                            Exit For
                        End If

                    Next

                    '   True Power
                    lParmC.P1 = P0Upper
                    ' The final P1 is recomputed at P0Upper, so the reported PowerTrial belongs to
                    ' a value known to meet the target. Only PowerTrial and P1 are copied back to
                    ' lParm1.
                    CalcAlphaAndPowerFor1Prop(lParmC, Parm1)
                    lParm1.PowerTrial = lParmC.PowerTrial
                    lParm1.P1 = lParmC.P1

                Else
                    ' If the upper end misses the target, PowerTrial and P1 both get the marker
                    ' ConstantKeyValue(9).
                    lParm1.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    lParm1.P1 = ConstantTable2.ConstantKeyValue(9)
                End If

            ' This case starts above P0. P0Upper begins at ConstantKeyValue(0) and grows until it
            ' meets the power target. The same bisection as in Case 0 then narrows the bracket.
            Case ConstantTable2.ConstantHashValue(1)

                '   Solving for minimum Alternative Parameter value
                P0Lower = lParm1.P0 + ConstantTable2.ConstantKeyValue(18)
                P0Upper = ConstantTable2.ConstantKeyValue(0)

                lParmC = CType(WindowHelpers.DeepCopy(lParm1), PowerTypes.PASSProp1aType)

                Found_Beta = ConstantTable2.ConstantHashValue(0)
                ' Expanding phase, capped at ConstantHashValue(541) trials. Each failing value
                ' becomes the new lower end, and the bound is multiplied by ConstantKeyValue(20).
                For LP1 = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)

                    lParmC.P1 = P0Upper
                    CalcAlphaAndPowerFor1Prop(lParmC, Parm1)

                    If lParmC.PowerTrial >= lParm1.Power Then
                        P0Upper = lParmC.P1
                        Found_Beta = ConstantTable2.ConstantHashValue(1)
                        Exit For
                    End If

                    P0Upper *= ConstantTable2.ConstantKeyValue(20)
                    P0Lower = lParmC.P1

                Next

                If Found_Beta = ConstantTable2.ConstantHashValue(1) Then

                    '   Found Beta with 1st SearchInc, Refine computations
                    PowerUpper = ConstantTable2.ConstantKeyValue(20)
                    PowerLower = ConstantTable2.ConstantKeyValue(27)

                    For Lvl1 = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)

                        ' Bisects between the last failing value and the first value that met the
                        ' target, keeping P0Upper on the side that meets it.
                        lParmC.P1 = (P0Lower + P0Upper) / ConstantTable2.ConstantKeyValue(8)
                        RichTextFormatter.InsertTaggedText(Form.RichTextBox_Notes, StringTable.GetString(683989) & lParmC.P1)

                        CalcAlphaAndPowerFor1Prop(lParmC, Parm1)

                        If lParmC.PowerTrial >= lParm1.Power Then
                            P0Upper = lParmC.P1
                            PowerUpper = lParmC.PowerTrial
                        Else
                            P0Lower = lParmC.P1
                            PowerLower = lParmC.PowerTrial
                        End If

                        If PowerUpper - PowerLower < ConstantTable2.ConstantKeyValue(29) Then
                            Exit For
                        End If

                    Next

                    '   True Power
                    lParmC.P1 = P0Upper
                    ' Recomputes the power at the accepted P0Upper before copying the power and P1
                    ' back.
                    CalcAlphaAndPowerFor1Prop(lParmC, Parm1)
                    lParm1.PowerTrial = lParmC.PowerTrial
                    lParm1.P1 = lParmC.P1

                Else
                    ' Marker for no P1 found within the expansion limit.
                    lParm1.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    lParm1.P1 = ConstantTable2.ConstantKeyValue(9)
                End If

        End Select

    End Sub

#End Region

#Region " LoadProp1Parameters "

    ''' <summary>
    ''' Copies column Count of PassPropX into the per-run record. Rows ConstantHashValue(8), (1),
    ''' (2), (12), (7) and (15) feed C, P0, the P1 input, N, Alpha and Beta. The routine then maps
    ''' AltHypo2 onto AltHypo and finishes by computing the critical values. Both parameters are
    ''' ByRef, so the caller's records are changed.
    ''' </summary>
    Private Sub LoadProp1Parameters(ByRef Count As Integer, ByRef PassPropX(,) As Double, ByRef _
             Prop1aType1 As PowerTypes.PASSProp1aType, ByRef Prop1Type As PowerTypes.PassProp1Type)

        Dim ParmCode As Integer
        Dim ParmResult As Integer

        ' Clears the Finish and iter counters so that a reused record starts fresh.
        Prop1aType1.Finish = ConstantTable2.ConstantHashValue(0)
        Prop1aType1.iter = ConstantTable2.ConstantHashValue(0)

        Prop1aType1.C = PassPropX(ConstantTable2.ConstantHashValue(8), Count)
        Prop1aType1.P0 = PassPropX(ConstantTable2.ConstantHashValue(1), Count)

        ParmCode = ConstantTable2.ConstantHashValue(0)
        ' P1 is not read directly from the table. DeriveBoundedValue builds it from row
        ' ConstantHashValue(2) together with P0 and Prop1Type.ParmType, so P0 must already be
        ' loaded.
        PowerCalculator10.DeriveBoundedValue(ParmCode, Prop1Type.ParmType, _
                 PassPropX(ConstantTable2.ConstantHashValue(2), Count), _
                 Prop1aType1.P0, Prop1aType1.P1, ParmResult)

        ' N is raised to at least ConstantKeyValue(0).
        Prop1aType1.N = PassPropX(ConstantTable2.ConstantHashValue(12), Count)
        If Prop1aType1.N < ConstantTable2.ConstantKeyValue(0) Then
            Prop1aType1.N = ConstantTable2.ConstantKeyValue(0)
        End If

        ' The risk targets mirror the inputs: the producer target copies Alpha and the consumer
        ' target copies Beta. The target power is ConstantKeyValue(0) - Beta.
        Prop1aType1.Alpha = PassPropX(ConstantTable2.ConstantHashValue(7), Count)
        Prop1aType1.Beta = PassPropX(ConstantTable2.ConstantHashValue(15), Count)
        Prop1aType1.ConsRiskTarget = Prop1aType1.Beta
        Prop1aType1.ProdRiskTarget = Prop1aType1.Alpha
        Prop1aType1.Power = ConstantTable2.ConstantKeyValue(0) - Prop1aType1.Beta
        Prop1aType1.Old1 = ConstantTable2.ConstantKeyValue(9)
        Prop1aType1.Old2 = ConstantTable2.ConstantKeyValue(9)

        ' For one-sided runs, the sign of P1 - P0 picks ApproxSLT or ApproxSRT. Two-sided runs
        ' always use ExactTwo. Any other AltHypo2 value leaves AltHypo as it was.
        Select Case Prop1Type.AltHypo2
            Case Enums._AltHypo2.OneSided
                If Prop1aType1.P1 > Prop1aType1.P0 Then
                    Prop1Type.AltHypo = Enums._AltHypo.ApproxSLT
                Else
                    Prop1Type.AltHypo = Enums._AltHypo.ApproxSRT
                End If

            Case Enums._AltHypo2.TwoSided
                Prop1Type.AltHypo = Enums._AltHypo.ExactTwo
        End Select

        '   Compute the critical values
        If Not CBool(Prop1Type.CalcApproxPower) Then SetCritFor1Prop(Prop1aType1, Prop1Type)

    End Sub
#End Region

#Region " SetAltHypoDirection "

    ''' <summary>
    ''' Sets Prop1Type.AltHypoDirection. A two-sided run becomes TwoTail. A one-sided run solving
    ''' for SolveFor = ConstantHashValue(2) takes its direction from Search. Other one-sided runs
    ''' combine the direction over every pair of D and E inputs.
    ''' </summary>
    Private Sub SetAltHypoDirection(ByVal NumArray() As Integer, ByVal EArray() As Double, _
            ByVal DArray() As Double, ByRef Prop1Type As PowerTypes.PassProp1Type)

        Dim z As Double
        Dim ResultCode As Integer
        Dim PrecRes As Integer
        Dim ArrFlag As Integer
        Dim J As Integer

        Select Case Prop1Type.AltHypo2

            Case Enums._AltHypo2.OneSided

                '   SolveFor R?
                If Prop1Type.SolveFor = ConstantTable2.ConstantHashValue(2) Then
                    ' Search = ConstantHashValue(1) gives OneTailD. Any other Search value gives
                    ' OneTailU.
                    If Prop1Type.Search = ConstantTable2.ConstantHashValue(1) Then
                        Prop1Type.AltHypoDirection = Enums._AltHypoDirection2.OneTailD
                    Else
                        Prop1Type.AltHypoDirection = Enums._AltHypoDirection2.OneTailU
                    End If
                    Exit Sub
                End If

                ' The loop bounds come from NumArray slots ConstantHashValue(1) and
                ' ConstantHashValue(2). They give the D and E counts, and the arrays are read from
                ' index ConstantHashValue(1).
                For ArrFlag = ConstantTable2.ConstantHashValue(1) To NumArray(ConstantTable2.ConstantHashValue(1))

                    For J = ConstantTable2.ConstantHashValue(1) To NumArray(ConstantTable2.ConstantHashValue(2))

                        PrecRes = ConstantTable2.ConstantHashValue(0)
                        ' Derives z from EArray(J) and DArray(ArrFlag) in the same way that
                        ' LoadProp1Parameters derives P1 from P0.
                        PowerCalculator10.DeriveBoundedValue(PrecRes, Prop1Type.ParmType, EArray(J), DArray(ArrFlag), z, ResultCode)

                        ' The direction builds up across iterations, because the current value is
                        ' passed back in. Once it becomes Both, no further pair can change it, so
                        ' the method returns early.
                        Prop1Type.AltHypoDirection = ArrayHelpers.ResolveAlternativeDirection(z, DArray(ArrFlag), Prop1Type.AltHypoDirection)
                        If Prop1Type.AltHypoDirection = Enums._AltHypoDirection2.Both Then
                            Exit Sub
                        End If

                    Next
                Next

            Case Enums._AltHypo2.TwoSided
                Prop1Type.AltHypoDirection = Enums._AltHypoDirection2.TwoTail

        End Select

    End Sub

#End Region

#Region " SetCritFor1Prop "
    ''' <summary>
    ''' Sets the exact critical counts (R0, or R01 and R02) and the exact alpha for the current N,
    ''' P0 and Alpha. Then it writes a z cut-off into each T entry from ConstantHashValue(1) to
    ''' NumTests. It must be rerun whenever N changes, because CalcAlphaAndPowerFor1Prop reads these
    ''' fields in exact mode.
    ''' </summary>
    Private Sub SetCritFor1Prop(ByRef Prop1aType1 As PowerTypes.PASSProp1aType, ByRef Prop1Type As PowerTypes.PassProp1Type)

        Dim ProdAlpha As Double
        Dim ZCritD As Double
        Dim ZCritU As Double
        Dim M As Integer

        ' When P0 is not above ConstantKeyValue(5), no case runs. ZCritD and ZCritU then keep the
        ' default Double value of zero, and every T entry gets a zero cut-off.
        If Prop1aType1.P0 > ConstantTable2.ConstantKeyValue(5) Then

            Select Case Prop1Type.AltHypo

                Case Enums._AltHypo.ApproxSLT
                    ' ProdAlpha here is the upper-tail level ConstantKeyValue(0) - Alpha, while
                    ' the critical count comes from C.
                    ProdAlpha = ConstantTable2.ConstantKeyValue(0) - Prop1aType1.Alpha

                    ' For ApproxSLT the critical count comes straight from C, not from
                    ' BinomialOrHypergeometricQuantile.
                    Prop1aType1.R0 = Prop1aType1.C
                    ' The actual alpha is the complement of the Cdf at R0. Of the three cases,
                    ' only this one also records it as ProdRiskActual.
                    Prop1aType1.ActAlpha = ConstantTable2.ConstantKeyValue(0) - _
                        Interpolation.BinomialOrHypergeometricCdf(Prop1aType1.R0, Prop1aType1.N, Prop1aType1.P0, Prop1Type.PopN)
                    Prop1aType1.ProdRiskActual = Prop1aType1.ActAlpha
                    Prop1aType1.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = Prop1aType1.ActAlpha

                    ZCritD = ApproximationMath.StandardNormalQuantile(ProdAlpha)
                    ' Below N = ConstantKeyValue(8), StudentTQuantile gets ConstantKeyValue(0)
                    ' instead of N minus ConstantKeyValue(0).
                    If Prop1aType1.N >= ConstantTable2.ConstantKeyValue(8) Then
                        ZCritU = ApproximationMath.StudentTQuantile(ProdAlpha, Prop1aType1.N - ConstantTable2.ConstantKeyValue(0))
                    Else
                        ZCritU = ApproximationMath.StudentTQuantile(ProdAlpha, ConstantTable2.ConstantKeyValue(0))
                    End If

                ' The cut-off is the quantile at Alpha, lowered by ConstantKeyValue(0) and floored
                ' at ConstantKeyValue(5). The actual alpha is then the Cdf at that count.
                Case Enums._AltHypo.ApproxSRT
                    ProdAlpha = Prop1aType1.Alpha

                    Prop1aType1.R0 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(ProdAlpha, Prop1aType1.N, Prop1aType1.P0, Prop1Type.PopN))
                    Prop1aType1.R0 -= ConstantTable2.ConstantKeyValue(0)
                    If Prop1aType1.R0 < ConstantTable2.ConstantKeyValue(5) Then
                        Prop1aType1.R0 = ConstantTable2.ConstantKeyValue(5)
                    End If

                    Prop1aType1.ActAlpha = Interpolation.BinomialOrHypergeometricCdf(Prop1aType1.R0, Prop1aType1.N, Prop1aType1.P0, Prop1Type.PopN)
                    Prop1aType1.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = Prop1aType1.ActAlpha

                    ZCritD = ApproximationMath.StandardNormalQuantile(ProdAlpha)
                    If Prop1aType1.N >= ConstantTable2.ConstantKeyValue(8) Then
                        ZCritU = ApproximationMath.StudentTQuantile(ProdAlpha, Prop1aType1.N - ConstantTable2.ConstantKeyValue(0))
                    Else
                        ZCritU = ApproximationMath.StudentTQuantile(ProdAlpha, ConstantTable2.ConstantKeyValue(0))
                    End If

                ' Two-sided case. Alpha is split by ConstantKeyValue(8) between the two tails. R01
                ' is the lower-tail quantile, minus ConstantKeyValue(0) and floored. R02 is the
                ' quantile at the complementary level.
                Case Enums._AltHypo.ExactTwo
                    ProdAlpha = Prop1aType1.Alpha / ConstantTable2.ConstantKeyValue(8)

                    Prop1aType1.R01 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(ProdAlpha, Prop1aType1.N, Prop1aType1.P0, Prop1Type.PopN))
                    Prop1aType1.R01 -= ConstantTable2.ConstantKeyValue(0)
                    If Prop1aType1.R01 < ConstantTable2.ConstantKeyValue(5) Then
                        Prop1aType1.R01 = ConstantTable2.ConstantKeyValue(5)
                    End If

                    Prop1aType1.R02 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(ConstantTable2.ConstantKeyValue(0) - ProdAlpha, _
                                     Prop1aType1.N, Prop1aType1.P0, Prop1Type.PopN))

                    ' The swap guarantees R01 <= R02. That keeps Cdf(R02) - Cdf(R01) from going
                    ' negative, both in the actual alpha below and in the exact beta computed
                    ' later.
                    If Prop1aType1.R01 > Prop1aType1.R02 Then NumericHelpers.SwapDoubles(Prop1aType1.R01, Prop1aType1.R02)

                    ' The actual alpha is ConstantKeyValue(0) minus the Cdf mass between R01 and
                    ' R02.
                    Prop1aType1.ActAlpha = _
                      ConstantTable2.ConstantKeyValue(0) - (Interpolation.BinomialOrHypergeometricCdf(Prop1aType1.R02, Prop1aType1.N, Prop1aType1.P0, _
                           Prop1Type.PopN) _
                           - Interpolation.BinomialOrHypergeometricCdf(Prop1aType1.R01, Prop1aType1.N, Prop1aType1.P0, _
                           Prop1Type.PopN))
                    Prop1aType1.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = Prop1aType1.ActAlpha

                    ' Absolute values are taken because the two-sided check in
                    ' CalcAlphaAndPowerFor1Prop tests ZCalc against the band -ZCrit to ZCrit.
                    ZCritD = Math.Abs(ApproximationMath.StandardNormalQuantile(ProdAlpha))
                    If Prop1aType1.N >= ConstantTable2.ConstantKeyValue(8) Then
                        ZCritU = Math.Abs(ApproximationMath.StudentTQuantile(ProdAlpha, Prop1aType1.N - ConstantTable2.ConstantKeyValue(0)))
                    Else
                        ZCritU = Math.Abs(ApproximationMath.StudentTQuantile(ProdAlpha, ConstantTable2.ConstantKeyValue(0)))
                    End If

            End Select

        End If

        '   Critical values of each test
        For M = ConstantTable2.ConstantHashValue(1) To Prop1aType1.NumTests
            ' Select Case uses the first range that matches. Entries ConstantHashValue(1) through
            ' ConstantHashValue(1) + ConstantHashValue(12) get ZCritD. Entry ConstantHashValue(15)
            ' gets ZCritU only if it lies outside that range. Everything else gets ZCritD.
            Select Case M

                Case ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(12)
                    Prop1aType1.T(M).ZCrit = ZCritD

                Case ConstantTable2.ConstantHashValue(15)
                    Prop1aType1.T(M).ZCrit = ZCritU

                Case Else
                    Prop1aType1.T(M).ZCrit = ZCritD

            End Select
        Next

    End Sub

#End Region

#Region " CalcAlphaAndPowerFor1Prop "

    ''' <summary>
    ''' Fills BetaTrial, PowerTrial and ActAlpha from the T entry picked by Prop1Type.WhichTest. It
    ''' uses normal approximations when requested or when N exceeds MaxNExactPower. Otherwise it
    ''' uses the exact Cdf at the critical counts from SetCritFor1Prop, optionally adding an
    ''' enumeration over every outcome count.
    ''' </summary>
    Private Sub CalcAlphaAndPowerFor1Prop(ByRef Prop1aType1 As PowerTypes.PASSProp1aType, ByRef Prop1Type As PowerTypes.PassProp1Type)

        Dim BetaTarg As Double
        Dim H1 As Double
        Dim D2 As Double
        Dim O As Double
        Dim L1 As Double
        Dim R12 As Double
        Dim D11 As Double
        Dim As1 As Double
        Dim N2 As Integer
        Dim Q As Double
        Dim D4 As Double
        Dim QBeta As Double
        Dim QR As Double
        Dim BugBeta As Integer
        Dim BugAlpha As Integer
        Dim Bug As Integer
        Dim M As Integer
        Dim CK As Integer

        '   Are we computing approximate power?
        If Prop1Type.CalcApproxPower = ConstantTable2.ConstantHashValue(1) Or Prop1aType1.N > Prop1Type.MaxNExactPower Then

            ' Flags that the approximation replaced exact power only because N was too large, not
            ' because approximation was requested.
            If Prop1aType1.N > Prop1Type.MaxNExactPower Then
                Prop1Type.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1)
            End If

            Select Case Prop1Type.AltHypo

                Case Enums._AltHypo.ApproxSLT
                    BetaTarg = Prop1aType1.Alpha

                Case Enums._AltHypo.ApproxSRT
                    BetaTarg = ConstantTable2.ConstantKeyValue(0) - Prop1aType1.Alpha

                Case Enums._AltHypo.ExactTwo
                    BetaTarg = Prop1aType1.Alpha / ConstantTable2.ConstantKeyValue(8)

            End Select

            ' H1 is the absolute normal quantile at the tail level chosen by AltHypo. An AltHypo
            ' outside the three cases leaves BetaTarg at zero.
            H1 = ApproximationMath.StandardNormalQuantile(BetaTarg)
            H1 = Math.Abs(H1)

            ' D11 is ConstantKeyValue(11) / Sqrt(N). It is replaced by ConstantKeyValue(5) when
            ' |P1 - P0| is below ConstantKeyValue(11) / N.
            D11 = ConstantTable2.ConstantKeyValue(11) / Math.Sqrt(Prop1aType1.N)
            If Math.Abs(Prop1aType1.P1 - Prop1aType1.P0) < ConstantTable2.ConstantKeyValue(11) / Prop1aType1.N Then
                D11 = ConstantTable2.ConstantKeyValue(5)
            End If

            ' This loop starts at ConstantHashValue(0), while the exact enumeration below starts
            ' at ConstantHashValue(1). In approximate mode, every entry is reset and recomputed.
            For M = ConstantTable2.ConstantHashValue(0) To Prop1aType1.NumTests

                With Prop1aType1.T(M)
                    .Beta = ConstantTable2.ConstantKeyValue(5)
                    .ActAlpha = ConstantTable2.ConstantKeyValue(9)
                End With

                '   Each T is a different test
                D2 = Prop1aType1.N

                ' M is matched against the literals 0 to 4. For any M above 4, no case runs, so
                ' As1, O, L1 and R12 carry over from the previous iteration.
                Select Case M

                    Case 0
                        As1 = Prop1aType1.P0 - Prop1aType1.P1  '   Diff between P0 and P1
                        O = Math.Sqrt(Prop1aType1.P0 * (ConstantTable2.ConstantKeyValue(0) - Prop1aType1.P0))
                        L1 = Math.Sqrt(Prop1aType1.P1 * (ConstantTable2.ConstantKeyValue(0) - Prop1aType1.P1))
                        R12 = ConstantTable2.ConstantKeyValue(5)
                        ' Only the M = 0 form shrinks both spreads by Sqrt((PopN - N) / (PopN -
                        ' ConstantKeyValue(0))) when a population size is given.
                        If Prop1Type.PopN > ConstantTable2.ConstantKeyValue(5) Then
                            O *= Math.Sqrt((Prop1Type.PopN - Prop1aType1.N) / (Prop1Type.PopN - ConstantTable2.ConstantKeyValue(0)))
                            L1 *= Math.Sqrt((Prop1Type.PopN - Prop1aType1.N) / (Prop1Type.PopN - ConstantTable2.ConstantKeyValue(0)))
                        End If

                    Case 1
                        As1 = Prop1aType1.P0 - Prop1aType1.P1  '   Diff between P0 and P1
                        O = Math.Sqrt(Prop1aType1.P0 * (ConstantTable2.ConstantKeyValue(0) - Prop1aType1.P0))
                        L1 = Math.Sqrt(Prop1aType1.P1 * (ConstantTable2.ConstantKeyValue(0) - Prop1aType1.P1))
                        R12 = ConstantTable2.ConstantKeyValue(5)

                    Case 2
                        As1 = Prop1aType1.P0 - Prop1aType1.P1  '   Diff between P0 and P1
                        O = Math.Sqrt(Prop1aType1.P0 * (ConstantTable2.ConstantKeyValue(0) - Prop1aType1.P0))
                        L1 = Math.Sqrt(Prop1aType1.P1 * (ConstantTable2.ConstantKeyValue(0) - Prop1aType1.P1))
                        R12 = ConstantTable2.ConstantKeyValue(0)

                    ' Cases 3 and 4 use the P1-based spread for both O and L1, while cases 0 to 2
                    ' use the P0 spread for O.
                    Case 3
                        As1 = Prop1aType1.P0 - Prop1aType1.P1  '   Diff between P0 and P1
                        L1 = Math.Sqrt(Prop1aType1.P1 * (ConstantTable2.ConstantKeyValue(0) - Prop1aType1.P1))
                        O = L1
                        R12 = ConstantTable2.ConstantKeyValue(5)

                    Case 4
                        As1 = Prop1aType1.P0 - Prop1aType1.P1  '   Diff between P0 and P1
                        L1 = Math.Sqrt(Prop1aType1.P1 * (ConstantTable2.ConstantKeyValue(0) - Prop1aType1.P1))
                        O = L1
                        R12 = ConstantTable2.ConstantKeyValue(0)

                End Select

                Select Case Prop1Type.AltHypo

                    ' Each formula is clamped to the range ConstantKeyValue(5) to
                    ' ConstantKeyValue(0). Beta and power are then kept as complements. When L1 is
                    ' zero, the division has a zero denominator.
                    Case Enums._AltHypo.ApproxSLT
                        '   Get Beta
                        Prop1aType1.T(M).Beta = ApproximationMath.StandardNormalCdf((Math.Sqrt(D2) * As1 + R12 * D11 + H1 * O) / L1)

                        If Prop1aType1.T(M).Beta < ConstantTable2.ConstantKeyValue(5) Then
                            Prop1aType1.T(M).Beta = ConstantTable2.ConstantKeyValue(5)
                        End If

                        If Prop1aType1.T(M).Beta > ConstantTable2.ConstantKeyValue(0) Then
                            Prop1aType1.T(M).Beta = ConstantTable2.ConstantKeyValue(0)
                        End If

                        Prop1aType1.T(M).Power = ConstantTable2.ConstantKeyValue(0) - Prop1aType1.T(M).Beta

                    Case Enums._AltHypo.ApproxSRT
                        '   Get Power
                        Prop1aType1.T(M).Power = ApproximationMath.StandardNormalCdf((Math.Sqrt(D2) * As1 - R12 * D11 - H1 * O) / L1)

                        If Prop1aType1.T(M).Power < ConstantTable2.ConstantKeyValue(5) Then
                            Prop1aType1.T(M).Power = ConstantTable2.ConstantKeyValue(5)
                        End If

                        If Prop1aType1.T(M).Power > ConstantTable2.ConstantKeyValue(0) Then
                            Prop1aType1.T(M).Power = ConstantTable2.ConstantKeyValue(0)
                        End If

                        Prop1aType1.T(M).Beta = ConstantTable2.ConstantKeyValue(0) - Prop1aType1.T(M).Power

                    ' Two-sided power adds the two tail areas, one computed with -H1 and one with
                    ' +H1.
                    Case Enums._AltHypo.ExactTwo
                        '   Get Power
                        Prop1aType1.T(M).Power = ApproximationMath.StandardNormalCdf((Math.Sqrt(D2) * As1 - R12 * D11 - H1 * O) / L1) + _
                             ConstantTable2.ConstantKeyValue(0) - _
                             ApproximationMath.StandardNormalCdf((Math.Sqrt(Prop1aType1.N) * As1 + R12 * D11 + H1 * O) / L1)

                        If Prop1aType1.T(M).Power < ConstantTable2.ConstantKeyValue(5) Then
                            Prop1aType1.T(M).Power = ConstantTable2.ConstantKeyValue(5)
                        End If

                        If Prop1aType1.T(M).Power > ConstantTable2.ConstantKeyValue(0) Then
                            Prop1aType1.T(M).Power = ConstantTable2.ConstantKeyValue(0)
                        End If

                        Prop1aType1.T(M).Beta = ConstantTable2.ConstantKeyValue(0) - Prop1aType1.T(M).Power

                End Select

            Next

            ' Approximate mode reports no actual alpha, so ActAlpha gets the marker
            ' ConstantKeyValue(9).
            With Prop1aType1.T(Prop1Type.WhichTest)
                Prop1aType1.BetaTrial = .Beta
                Prop1aType1.PowerTrial = .Power
                Prop1aType1.ActAlpha = ConstantTable2.ConstantKeyValue(9)
            End With

            ' Returns early so that the exact branch below never overwrites the approximate
            ' results.
            Exit Sub

        End If

        '   Exact alpha and power
        Select Case Prop1Type.AltHypo

            ' The exact branch reads R0, R01 and R02 at the alternative P1. These must already
            ' match the current N, which is why the search routines call SetCritFor1Prop first.
            Case Enums._AltHypo.ApproxSLT
                Prop1aType1.BetaTrial = _
                  Interpolation.BinomialOrHypergeometricCdf(Prop1aType1.R0, Prop1aType1.N, Prop1aType1.P1, _
                   Prop1Type.PopN)

                Prop1aType1.ConsRiskActual = Prop1aType1.BetaTrial

                '   Power
                Prop1aType1.PowerTrial = ConstantTable2.ConstantKeyValue(0) - Prop1aType1.BetaTrial

                Prop1aType1.T(ConstantTable2.ConstantHashValue(0)).Beta = Prop1aType1.BetaTrial
                Prop1aType1.T(ConstantTable2.ConstantHashValue(0)).Power = ConstantTable2.ConstantKeyValue(0) - Prop1aType1.T(ConstantTable2.ConstantHashValue(0)).Beta

            Case Enums._AltHypo.ApproxSRT
                Prop1aType1.PowerTrial = _
                 Interpolation.BinomialOrHypergeometricCdf(Prop1aType1.R0, Prop1aType1.N, Prop1aType1.P1, _
                  Prop1Type.PopN)

                Prop1aType1.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Prop1aType1.PowerTrial

                '   Beta
                Prop1aType1.T(ConstantTable2.ConstantHashValue(0)).Beta = Prop1aType1.BetaTrial
                Prop1aType1.T(ConstantTable2.ConstantHashValue(0)).Power = Prop1aType1.PowerTrial

            Case Enums._AltHypo.ExactTwo
                D4 = _
                 Interpolation.BinomialOrHypergeometricCdf(Prop1aType1.R01, Prop1aType1.N, Prop1aType1.P1, _
                     Prop1Type.PopN)
                Q = Interpolation.BinomialOrHypergeometricCdf(Prop1aType1.R02, Prop1aType1.N, _
                     Prop1aType1.P1, Prop1Type.PopN)

                ' Two-sided beta is the Cdf mass between the two cut-offs under P1, and power is
                ' its complement.
                Prop1aType1.BetaTrial = Q - D4
                Prop1aType1.PowerTrial = ConstantTable2.ConstantKeyValue(0) - Prop1aType1.BetaTrial

                Prop1aType1.T(ConstantTable2.ConstantHashValue(0)).Beta = Prop1aType1.BetaTrial
                Prop1aType1.T(ConstantTable2.ConstantHashValue(0)).Power = Prop1aType1.PowerTrial

        End Select

        ' CInt uses banker's rounding. A fractional trial N of 56.5 enumerates counts 0 to 56,
        ' while 57.5 enumerates 0 to 58.
        N2 = CInt(Prop1aType1.N)

        ' Enumeration runs only when all tests are requested or when the chosen test is not entry
        ' ConstantHashValue(0). That entry already holds its exact values from the step above.
        If Prop1Type.ComputeAllTests Or Prop1Type.WhichTest <> ConstantTable2.ConstantHashValue(0) Then

            ' Beta and ActAlpha are reset to ConstantKeyValue(5) here because they are used as
            ' running sums in the loop below.
            For M = ConstantTable2.ConstantHashValue(1) To Prop1aType1.NumTests
                With Prop1aType1.T(M)
                    .Beta = ConstantTable2.ConstantKeyValue(5)
                    .ActAlpha = ConstantTable2.ConstantKeyValue(5)
                End With
            Next

            For CK = ConstantTable2.ConstantHashValue(0) To N2

                ' For outcome count CK, fills ZCalc for the entries with indices
                ' ConstantHashValue(1), (2), (12) and (7). Other entries keep whatever ZCalc they
                ' already had.
                PowerCalculator10.ComputeStandardErrors(CK, Prop1aType1.P0, Prop1aType1.N, _
                   Prop1aType1.T(ConstantTable2.ConstantHashValue(1)).ZCalc, _
                   Prop1aType1.T(ConstantTable2.ConstantHashValue(2)).ZCalc, _
                   Prop1aType1.T(ConstantTable2.ConstantHashValue(12)).ZCalc, _
                   Prop1aType1.T(ConstantTable2.ConstantHashValue(7)).ZCalc, _
                   ConstantTable2.ConstantKeyValue(5))

                ' BugBeta and BugAlpha reset for each count. The outcome's probabilities under P1
                ' and P0 are then fetched at most once per CK and shared by every entry that
                ' counts this CK.
                BugBeta = ConstantTable2.ConstantHashValue(0)
                BugAlpha = ConstantTable2.ConstantHashValue(0)

                For M = ConstantTable2.ConstantHashValue(1) To Prop1aType1.NumTests

                    With Prop1aType1.T(M)
                        Bug = ConstantTable2.ConstantHashValue(0)

                        ' The check follows the tail: at or below ZCrit for ApproxSLT, at or above
                        ' ZCrit for ApproxSRT, and inside the band -ZCrit to ZCrit for ExactTwo.
                        Select Case Prop1Type.AltHypo

                            Case Enums._AltHypo.ApproxSLT
                                If .ZCalc <= .ZCrit Then Bug = ConstantTable2.ConstantHashValue(1)

                            Case Enums._AltHypo.ApproxSRT
                                If .ZCalc >= .ZCrit Then Bug = ConstantTable2.ConstantHashValue(1)

                            Case Enums._AltHypo.ExactTwo
                                If .ZCalc >= -.ZCrit And .ZCalc <= .ZCrit Then Bug = ConstantTable2.ConstantHashValue(1)

                        End Select

                        If Bug = ConstantTable2.ConstantHashValue(1) Then

                            If Not CBool(BugBeta) Then
                                BugBeta = ConstantTable2.ConstantHashValue(1)
                                QBeta = Interpolation.CachedBinomialProbability(ConstantTable2.ConstantHashValue(0), CK, N2, Prop1aType1.P1)
                            End If

                            If Not CBool(BugAlpha) Then
                                BugAlpha = ConstantTable2.ConstantHashValue(1)
                                QR = Interpolation.CachedBinomialProbability(ConstantTable2.ConstantHashValue(0), CK, N2, Prop1aType1.P0)
                            End If

                            ' Outcomes that meet the check add their P1 probability to Beta and
                            ' their P0 probability to ActAlpha.
                            .Beta += QBeta
                            .ActAlpha += QR
                        End If
                    End With
                Next

            Next

            ' Beta is capped at ConstantKeyValue(0) before taking its complement as power. The
            ' summed P0 mass is also capped and then complemented, so ActAlpha ends up as the P0
            ' mass of the outcomes that did not meet the check.
            For M = ConstantTable2.ConstantHashValue(1) To Prop1aType1.NumTests
                With Prop1aType1.T(M)
                    If .Beta > ConstantTable2.ConstantKeyValue(0) Then .Beta = ConstantTable2.ConstantKeyValue(0)
                    .Power = ConstantTable2.ConstantKeyValue(0) - .Beta

                    If .ActAlpha > ConstantTable2.ConstantKeyValue(0) Then .ActAlpha = ConstantTable2.ConstantKeyValue(0)
                    .ActAlpha = ConstantTable2.ConstantKeyValue(0) - .ActAlpha
                End With
            Next

        End If

        '   Return Beta, Power and ActAlpha of the selected test
        With Prop1aType1.T(Prop1Type.WhichTest)
            ' In exact mode, when no enumeration ran, the entry for ConstantHashValue(0) supplies
            ' the ActAlpha last stored by SetCritFor1Prop.
            Prop1aType1.BetaTrial = .Beta
            Prop1aType1.PowerTrial = .Power
            Prop1aType1.ActAlpha = .ActAlpha
        End With

    End Sub
#End Region

End Module
