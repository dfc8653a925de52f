''' <summary>
''' Works out the power of a comparison between two groups, and the group sizes needed to reach a
''' target power, where each group's effect is the product of a P and a U value. LoadComparison
''' unpacks one column of the result matrix X into a CompDetailType record. It derives the
''' difference, the ratio RR and the VE measures, then rounds N1 and N2 by the allocation mode in
''' UseR. ComputePower finds normal-approximation power for a record. SolveN1 and SolveN2 call it
''' over and over, first widening and then narrowing a bracket to find the smallest N1 or N2 that
''' meets the target, capped by GlobalState.MaxSampleSize. OrderLabels maps variable names into
''' display order.
''' </summary>
Module PowerSampleCalculator2

    ''' <summary>
    ''' Names positions from 0 to 10 in one consecutive run, so each member's value equals its
    ''' position.
    ''' </summary>
    Private Enum DataSlot
        DataSlot0 = 0
        DataSlot1 = 1
        DataSlot2 = 2
        N1 = 3
        DataSlot4 = 4
        DataSlot5 = 5
        DataSlot6 = 6
        DataSlot7 = 7
        DataSlot8 = 8
        S1 = 9
        S2 = 10
    End Enum

    ''' <summary>
    ''' Members are not declared in value order: S2 is 4 and S1 is 5, and some values are skipped,
    ''' so look members up by value rather than by position.
    ''' </summary>
    Private Enum ResultSlot
        ResultSlot1 = 1
        N1 = 2
        ResultSlot3 = 3
        ResultSlot8 = 8
        ResultSlot6 = 6
        ResultSlot7 = 7
        ResultSlot9 = 9
        S1 = 5
        S2 = 4
        ResultSlot10 = 10
        ResultSlot11 = 11
        ResultSlot17 = 17
        ResultSlot18 = 18
        ResultSlot21 = 21
        ResultSlot22 = 22
        ResultSlot23 = 23
        ResultSlot24 = 24
    End Enum

    Private Sub OrderLabels(ByRef Loc As Integer(), ByRef Var As String(), ByRef Labels As String(), ByRef N As Integer)
        'Sorts variables into displayed order, and adds labels.
        Dim last As Integer
        Dim i As Integer
        ' N goes back to the caller as the count of Loc, and ReDim discards whatever Labels held
        ' before.
        N = Loc.Count()
        ReDim Labels(N - ConstantTable2.ConstantHashValue(1))
        last = N - ConstantTable2.ConstantHashValue(1)
        For i = ConstantTable2.ConstantHashValue(0) To last
            ' Loc holds indexes into Var in display order; for example, Loc(i) = 2 puts Var(2) at
            ' Labels(i), and an index outside Var raises an out-of-range error.
            Labels(i) = Var(Loc(i))
        Next i
    End Sub

    ''' <summary>
    ''' Fills E2 from column N1N2 of X and resets the search counters, so a solver can start from
    ''' this record.
    ''' </summary>
    Private Sub LoadComparison(ByRef iter As Integer, ByRef MoveWhat As Integer, ByRef N1N2 As Integer, ByRef Old1 As Double, ByRef Old2 As Double, ByRef E2 As PowerTypes.CompDetailType, ByRef X As Double(,), ByRef E1 As PowerTypes.CompType)
        Dim denom As Double
        Dim newN1 As Double
        Dim newN2 As Double
        Dim scaled As Double
        Dim allocation As Integer
        iter = ConstantTable2.ConstantHashValue(0)
        MoveWhat = ConstantTable2.ConstantHashValue(0)
        E2.Finish = ConstantTable2.ConstantHashValue(0)
        E2.iter = ConstantTable2.ConstantHashValue(0)
        ' Each field has its own fixed row in X, and only the column changes between comparisons.
        E2.P1 = X(ConstantTable2.ConstantHashValue(15), N1N2)
        E2.P2 = X(ConstantTable2.ConstantHashValue(8), N1N2)
        E2.U1 = X(ConstantTable2.ConstantHashValue(6), N1N2)
        E2.U2 = X(ConstantTable2.ConstantHashValue(24), N1N2)
        ' Worked example: P1 = 0.4, U1 = 10, P2 = 0.5 and U2 = 10 give Diff = 5 - 4 = 1.
        E2.Diff = E2.P2 * E2.U2 - E2.P1 * E2.U1
        E2.S1 = X(ConstantTable2.ConstantHashValue(25), N1N2)
        E2.S2 = X(ConstantTable2.ConstantHashValue(4), N1N2)
        E2.Alpha = X(ConstantTable2.ConstantHashValue(2), N1N2)
        E2.Power = X(ConstantTable2.ConstantHashValue(1), N1N2)
        E2.Beta = ConstantTable2.ConstantKeyValue(0) - E2.Power
        E2.AltHypo = E1.AltHypo
        E2.UseR = E1.UseR
        ' RR divides by P2*U2, so the threshold check keeps a zero or tiny denominator from being
        ' used; with the numbers above RR = 4 / 5 = 0.8.
        denom = E2.P2 * E2.U2
        If denom > ConstantTable2.ConstantKeyValue(5) Then
            E2.RR = E2.P1 * E2.U1 / denom
        Else
            ' On this path only RR, Ecode and VE are set before the early exit; VEBOI, N1, N2,
            ' Old1 and Old2 keep whatever E2 already held.
            E2.RR = ConstantTable2.ConstantKeyValue(0)
            E2.Ecode = ConstantTable2.ConstantHashValue(1)
            E2.VE = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        E2.VE = ConstantTable2.ConstantKeyValue(0) - E2.P1 / E2.P2
        E2.VEBOI = ConstantTable2.ConstantKeyValue(0) - E2.RR
        E2.N1 = X(ConstantTable2.ConstantHashValue(12), N1N2)
        E2.N2 = X(ConstantTable2.ConstantHashValue(7), N1N2)
        ' Mode 0 rounds both sizes on their own, mode 1 treats N2 as a ratio of N1, and mode 2
        ' splits one rounded total between the groups.
        allocation = E1.UseR
        Select Case allocation
            Case 0
                newN1 = NumericHelpers.RoundHalfAway(E2.N1)
                If newN1 < ConstantTable2.ConstantKeyValue(0) Then newN1 = ConstantTable2.ConstantKeyValue(0)
                newN2 = NumericHelpers.RoundHalfAway(E2.N2)
            Case 1
                newN1 = NumericHelpers.RoundHalfAway(E2.N1)
                If newN1 < ConstantTable2.ConstantKeyValue(0) Then newN1 = ConstantTable2.ConstantKeyValue(0)
                ' For example, newN1 = 20 and a ratio N2 = 1.5 give newN2 = 30.
                scaled = newN1 * E2.N2
                newN2 = Math.Abs(NumericHelpers.RoundHalfAway(scaled))
            Case 2
                ' newN2 is whatever is left of the rounded total after newN1; for example, a total
                ' of 100 with scaled = 40 gives newN1 = 40 and newN2 = 60.
                scaled = NumericHelpers.RoundHalfAway(E2.N1) * E2.N2 / ConstantTable2.ConstantKeyValue(10)
                newN1 = Math.Abs(NumericHelpers.RoundHalfAway(scaled))
                If newN1 < ConstantTable2.ConstantKeyValue(0) Then newN1 = ConstantTable2.ConstantKeyValue(0)
                newN2 = Math.Abs(NumericHelpers.RoundHalfAway(E2.N1) - newN1)
        End Select
        E2.N1 = newN1
        E2.N2 = newN2
        E2.Old1 = ConstantTable2.ConstantKeyValue(9)
        E2.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Variance contribution of one group: the proportion pn times the sum of sd squared and a
    ''' ub-squared term weighted by the complement of pn, all divided by the group size N.
    ''' </summary>
    Private Function VarianceTerm(ByRef pn As Double, ByRef ub As Double, ByRef sd As Double, ByRef N As Double) As Double
        Return pn * (sd * sd + ub * ub * (ConstantTable2.ConstantKeyValue(0) - pn)) / N
    End Function

    ''' <summary>
    ''' Sets ZCrit, PowerTrial and BetaTrial on A from its proportions, means, SDs and sizes; the
    ''' other fields are not changed.
    ''' </summary>
    Private Sub ComputePower(ByRef A As PowerTypes.CompDetailType, ByRef Me1 As PASS_2025.PanelFrm)
        Dim diff As Double
        Dim varNull As Double
        Dim varAlt As Double
        Dim seNull As Double
        Dim seAlt As Double
        Dim lowerBound As Double
        Dim upperBound As Double
        Dim zLower As Double
        Dim zUpper As Double
        Dim powerUpper As Double
        Dim powerLower As Double
        Dim hypo As Integer
        ' Case 0 splits Alpha across both tails, to match the two-tail sum taken below, while
        ' cases 1 and 2 put all of Alpha in one tail.
        Select Case A.AltHypo
            Case 0
                A.ZCrit = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - A.Alpha / ConstantTable2.ConstantKeyValue(8))
            Case 1
                A.ZCrit = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - A.Alpha)
            Case 2
                A.ZCrit = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - A.Alpha)
        End Select
        diff = A.P2 * A.U2 - A.P1 * A.U1
        ' The null variance uses group 2's P and U for both groups and keeps each group's own SD
        ' and N; the alternative variance uses each group's own parameters.
        varNull = VarianceTerm(A.P2, A.U2, A.S2, A.N2) + VarianceTerm(A.P2, A.U2, A.S1, A.N1)
        varAlt = VarianceTerm(A.P2, A.U2, A.S2, A.N2) + VarianceTerm(A.P1, A.U1, A.S1, A.N1)
        ' Abs keeps Sqrt from returning NaN if a variance term comes out negative.
        seNull = Math.Sqrt(Math.Abs(varNull))
        seAlt = Math.Sqrt(Math.Abs(varAlt))
        ' Example: Diff = 1, ZCrit = 2 and seNull = seAlt = 0.5 give bounds 0 and 2, hence z
        ' values 0 and 4 and a lower-bound tail of 0.5.
        lowerBound = diff - A.ZCrit * seNull
        upperBound = diff + A.ZCrit * seNull
        ' A near-zero seAlt would make the z values blow up, so that case falls back to fixed
        ' table constants for power and beta.
        If seAlt > ConstantTable2.ConstantKeyValue(5) Then
            zLower = lowerBound / seAlt
            zUpper = upperBound / seAlt
            powerUpper = ApproximationMath.StandardNormalCdf(zLower)
            powerLower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zUpper)
            hypo = A.AltHypo
            Select Case hypo
                Case 0
                    A.PowerTrial = powerUpper + powerLower
                Case 1
                    A.PowerTrial = powerUpper
                Case 2
                    A.PowerTrial = powerLower
            End Select
            A.BetaTrial = ConstantTable2.ConstantKeyValue(0) - A.PowerTrial
        Else
            A.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            A.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    Private Sub SolveN1(ByVal R As Double, ByRef A As PowerTypes.CompDetailType, ByRef Me1 As PASS_2025.PanelFrm)
        Dim powerLow As Double
        Dim lastN1 As Double
        Dim lastN2 As Double
        Dim lowN As Double = ConstantTable2.ConstantKeyValue(0)
        Dim highN As Double = ConstantTable2.ConstantKeyValue(19)
        Dim trial As PowerTypes.CompDetailType
        Dim found As Integer
        Dim attempt As Integer
        Dim powerHigh As Double
        Dim powerGap As Double
        Dim iteration As Integer
        ' Searching on a deep copy keeps A.Power fixed as the target while trial.Power is
        ' overwritten on each pass.
        trial = CType(WindowHelpers.DeepCopy(A), PowerTypes.CompDetailType)
        found = ConstantTable2.ConstantHashValue(0)
        ' Growth phase: multiplies highN by a fixed factor until power reaches the target, moving
        ' lowN up to the last size that fell short.
        For attempt = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(65)
            trial.N1 = highN
            Select Case trial.UseR
                Case 0
                    trial.N2 = R
                Case 1
                    trial.N2 = trial.N1 * R
                Case 2
                    ' In mode 2, R acts as group 1's share, so N2 is N1 scaled by the rest of the
                    ' total over R.
                    trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - R) / R
            End Select
            ComputePower(trial, Me1)
            If trial.PowerTrial >= A.Power Then
                highN = trial.N1
                found = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            highN *= ConstantTable2.ConstantKeyValue(8)
            lowN = trial.N1
            ' Stops growing once the size that fell short passes MaxSampleSize; found stays unset
            ' and the failure markers below apply.
            If lowN > GlobalState.MaxSampleSize Then Exit For
        Next attempt
        ' Narrowing phase: highN always meets the target and lowN never does, so the bracket
        ' shrinks toward the smallest size that passes.
        If found = ConstantTable2.ConstantHashValue(1) Then
            powerHigh = ConstantTable2.ConstantKeyValue(20)
            powerLow = ConstantTable2.ConstantKeyValue(27)
            lastN1 = ConstantTable2.ConstantKeyValue(5)
            lastN2 = ConstantTable2.ConstantKeyValue(5)
            For iteration = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(107)
                trial.N1 = Math.Ceiling((lowN + highN) / ConstantTable2.ConstantKeyValue(8))
                Select Case trial.UseR
                    Case 0
                        trial.N2 = R
                    Case 1
                        trial.N2 = trial.N1 * R
                    Case 2
                        trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - R) / R
                End Select
                ComputePower(trial, Me1)
                trial.Power = trial.PowerTrial
                If trial.Power >= A.Power Then
                    highN = trial.N1
                    powerHigh = trial.Power
                Else
                    lowN = trial.N1
                    powerLow = trial.Power
                End If
                powerGap = powerHigh - powerLow
                ' Stops when a pass repeats the previous N1 and N2, meaning the bracket can no
                ' longer move, or when the power gap between the two ends falls below the
                ' tolerance.
                If (lastN1 = trial.N1 And lastN2 = trial.N2) OrElse powerGap < ConstantTable2.ConstantKeyValue(29) Then Exit For
                lastN1 = trial.N1
                lastN2 = trial.N2
            Next iteration
            ' Reruns power at the ceiling of highN so that the record copied back into A matches
            ' the returned sizes.
            trial.N1 = Math.Ceiling(highN)
            Select Case trial.UseR
                Case 0
                    trial.N2 = R
                Case 1
                    trial.N2 = trial.N1 * R
                Case 2
                    trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - R) / R
            End Select
            ComputePower(trial, Me1)
            A = trial
            Exit Sub
        End If
        ' Failure marks N1, Alpha, Power and PowerTrial with the same constant LoadComparison
        ' writes for invalid values, and leaves A's other fields unchanged.
        A.N1 = ConstantTable2.ConstantKeyValue(9)
        A.Alpha = ConstantTable2.ConstantKeyValue(9)
        A.Power = ConstantTable2.ConstantKeyValue(9)
        A.PowerTrial = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Same bracketing search as SolveN1, but N1 stays fixed and only N2 is searched.
    ''' </summary>
    Private Sub SolveN2(ByRef A As PowerTypes.CompDetailType, ByRef Me1 As PASS_2025.PanelFrm)
        Dim highN As Double
        Dim lowN As Double = ConstantTable2.ConstantKeyValue(0)
        Dim trial As PowerTypes.CompDetailType
        Dim found As Integer
        Dim attempt As Integer
        Dim powerHigh As Double
        Dim powerLow As Double
        Dim powerGap As Double
        Dim iteration As Integer
        Dim lastN1 As Double
        Dim lastN2 As Double
        highN = ConstantTable2.ConstantKeyValue(19)
        ' UseR is forced on A before the copy, so both the trial and the caller's record carry the
        ' fixed-N1 mode.
        A.UseR = ConstantTable2.ConstantHashValue(0)
        trial = CType(WindowHelpers.DeepCopy(A), PowerTypes.CompDetailType)
        found = ConstantTable2.ConstantHashValue(0)
        ' N2 grows by the same factor until the target power is reached or MaxSampleSize is
        ' exceeded.
        For attempt = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(65)
            trial.N2 = highN
            ComputePower(trial, Me1)
            If trial.PowerTrial >= A.Power Then
                highN = trial.N2
                found = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            highN *= ConstantTable2.ConstantKeyValue(8)
            lowN = trial.N2
            If lowN > GlobalState.MaxSampleSize Then Exit For
        Next attempt
        If found = ConstantTable2.ConstantHashValue(1) Then
            powerHigh = ConstantTable2.ConstantKeyValue(20)
            powerLow = ConstantTable2.ConstantKeyValue(27)
            lastN1 = ConstantTable2.ConstantKeyValue(5)
            lastN2 = ConstantTable2.ConstantKeyValue(5)
            For iteration = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                trial.N2 = Math.Ceiling((lowN + highN) / ConstantTable2.ConstantKeyValue(8))
                ComputePower(trial, Me1)
                trial.Power = trial.PowerTrial
                If trial.Power >= A.Power Then
                    highN = trial.N2
                    powerHigh = trial.Power
                Else
                    lowN = trial.N2
                    powerLow = trial.Power
                End If
                powerGap = powerHigh - powerLow
                ' N1 never changes here, so the repeat test fires only when N2 stops moving.
                If (lastN1 = trial.N1 And lastN2 = trial.N2) OrElse powerGap < ConstantTable2.ConstantKeyValue(29) Then Exit For
                lastN1 = trial.N1
                lastN2 = trial.N2
            Next iteration
            ' The final N2 is the ceiling of the passing end of the bracket, and power is
            ' recomputed for it before A takes the trial.
            trial.N2 = Math.Ceiling(highN)
            ComputePower(trial, Me1)
            A = trial
            Exit Sub
        End If
        ' Failure marks N2 instead of N1, and otherwise uses the same markers as SolveN1.
        A.N2 = ConstantTable2.ConstantKeyValue(9)
        A.Alpha = ConstantTable2.ConstantKeyValue(9)
        A.Power = ConstantTable2.ConstantKeyValue(9)
        A.PowerTrial = ConstantTable2.ConstantKeyValue(9)
    End Sub
End Module
