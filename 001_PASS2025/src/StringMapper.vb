''' <summary>
''' Holds a name-selection helper and a second PrepareTrial and ComputePower pair that compare R1
''' against RL. SelectNames builds a new array whose entries follow a list of indexes into names.
''' PrepareTrial rounds sizes and fills results in the same way as the IterationSolver version,
''' writing RL where that version writes R0. ComputePower may first flip the record when HighMeans
''' matches ConstantHashValue(1) and then evaluates a single one-sided test.
''' </summary>
Module StringMapper

    Private Enum ShapeFieldIndex As Integer
        Code1 = 1
        R1 = 2
        Code3 = 3
        Code4 = 4
        Code5 = 5
        Code6 = 6
        Code7 = 7
        Code8 = 8
        Code9 = 9
    End Enum

    ''' <summary>
    ''' Entry z of selected is names(order(z)), so the result follows the order of the indexes and
    ''' repeats a name when an index repeats. Every value in order must be a valid index of names.
    ''' ReDim sizes the array from order.Count, and the loop writes each slot from
    ''' ConstantHashValue(0) up to lastIndex.
    ''' </summary>
    Private Sub SelectNames(ByVal order() As Integer, ByVal names() As String, ByRef selected() As String)

        Dim lastIndex As Integer = order.Count - ConstantTable2.ConstantHashValue(1)

        ReDim selected(lastIndex + ConstantTable2.ConstantHashValue(1) - 1)
        Dim z As Integer = ConstantTable2.ConstantHashValue(0)
        Do While z <= lastIndex
            selected(z) = names(order(z))
            z += ConstantTable2.ConstantHashValue(1)
        Loop

    End Sub

    ''' <summary>
    ''' The sizes and bookkeeping follow the same UseR rules as IterationSolver.PrepareTrial; only
    ''' the parameter recorded in the first results row differs.
    ''' </summary>
    Private Sub PrepareTrial(ByRef trial As AdjustmentModels.PASSEquivRType, ByRef saved As AdjustmentModels.PASSEquivRType, ByRef results As Double(,))

        Dim Ntotal As Double, H As Double
        Dim Vartemp As Double
        trial.Finish = ConstantTable2.ConstantHashValue(0)
        trial.iter = ConstantTable2.ConstantHashValue(0)
        trial.Power = ConstantTable2.ConstantKeyValue(0) - trial.Beta
        trial.Old1 = ConstantTable2.ConstantKeyValue(9)
        trial.Old2 = ConstantTable2.ConstantKeyValue(9)
        results(ConstantTable2.ConstantHashValue(6), trial.J) = trial.N1
        results(ConstantTable2.ConstantHashValue(24), trial.J) = trial.N2

        Select Case trial.UseR
            Case 0
                Ntotal = NumericHelpers.RoundHalfAway(trial.N1)
                If Ntotal < ConstantTable2.ConstantKeyValue(0) Then Ntotal = ConstantTable2.ConstantKeyValue(0)
                H = NumericHelpers.RoundHalfAway(trial.N2)
            Case 1
                Ntotal = NumericHelpers.RoundHalfAway(trial.N1)
                If Ntotal < ConstantTable2.ConstantKeyValue(0) Then Ntotal = ConstantTable2.ConstantKeyValue(0)
                Vartemp = Ntotal * trial.N2
                H = Math.Abs(NumericHelpers.RoundHalfAway(Vartemp))
            Case 2
                ' Case 2 scales the rounded total by the share and ConstantKeyValue(10). The
                ' second size is whatever the rounded total has left after the first size.
                Vartemp = NumericHelpers.RoundHalfAway(trial.N1) * trial.N2 / ConstantTable2.ConstantKeyValue(10)
                Ntotal = Math.Abs(NumericHelpers.RoundHalfAway(Vartemp))
                If Ntotal < ConstantTable2.ConstantKeyValue(0) Then Ntotal = ConstantTable2.ConstantKeyValue(0)
                H = Math.Abs(NumericHelpers.RoundHalfAway(trial.N1) - Ntotal)
        End Select

        trial.N1 = Ntotal
        trial.N2 = H
        If trial.N2 < ConstantTable2.ConstantKeyValue(0) Then trial.N2 = ConstantTable2.ConstantKeyValue(0)
        saved = trial

        ' RL fills the results row that IterationSolver's version fills with R0.
        results(ConstantTable2.ConstantHashValue(1), saved.J) = saved.RL
        results(ConstantTable2.ConstantHashValue(2), saved.J) = saved.R1
        results(ConstantTable2.ConstantHashValue(12), saved.J) = saved.COV
        results(ConstantTable2.ConstantHashValue(7), saved.J) = saved.Lam
        results(ConstantTable2.ConstantHashValue(15), saved.J) = saved.Alpha
        results(ConstantTable2.ConstantHashValue(8), saved.J) = saved.Beta
        results(ConstantTable2.ConstantHashValue(25), saved.J) = saved.HoldInputPower

    End Sub

    ''' <summary>
    ''' One-sided only: each TestStatistic case matches the first AltHypo branch of
    ''' IterationSolver.ComputePower, with RL in place of R0. Only PowerTrial is copied back to
    ''' trial.
    ''' </summary>
    Private Sub ComputePower(ByRef trial As AdjustmentModels.PASSEquivRType)

        Dim current As AdjustmentModels.PASSEquivRType = trial
        Dim Numtrial As Double, Varjunk As Double, P2 As Double, psi0 As Double
        Dim critical As Double, ZCOV As Double, scale As Double
        Dim numerator As Double, denominator As Double, shifted As Double

        ' The flip swaps the two sizes, replaces R1, RL and Lam with ConstantKeyValue(0) divided
        ' by each, and rescales COV. Each right side reads trial, not current, so every line uses
        ' the original values and their order does not matter. A zero R1, RL or Lam gives an
        ' infinite value under Double division.
        If trial.HighMeans = ConstantTable2.ConstantHashValue(1) Then
            ' Clearing HighMeans on current keeps the flipped view from being read as needing
            ' another flip; trial itself keeps its HighMeans value.
            current.HighMeans = ConstantTable2.ConstantHashValue(0)
            current.N1 = trial.N2
            current.N2 = trial.N1
            current.R1 = ConstantTable2.ConstantKeyValue(0) / trial.R1
            current.RL = ConstantTable2.ConstantKeyValue(0) / trial.RL
            current.Lam = ConstantTable2.ConstantKeyValue(0) / trial.Lam
            current.COV = trial.COV * trial.Lam / trial.R1
        End If

        ' This is computed after any flip, so a flipped record gives the original N2 / N1.
        Numtrial = current.N1 / current.N2

        Select Case current.TestStatistic
            Case 0 ' t-test
                ' Degrees of freedom come only from the two sizes, which a flip swaps but leaves
                ' with the same sum.
                P2 = current.N1 + current.N2 - ConstantTable2.ConstantKeyValue(8)
                Varjunk = ConstantTable2.ConstantKeyValue(0) - current.Alpha
                critical = ApproximationMath.StudentTQuantile(Varjunk, P2)
                psi0 = (current.R1 - current.RL) / current.COV
                ZCOV = current.Lam * current.Lam / Numtrial + current.RL * current.RL
                scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                psi0 *= scale
                current.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(critical, P2, psi0)
            Case 1 ' normal
                Varjunk = ConstantTable2.ConstantKeyValue(0) - current.Alpha
                critical = ApproximationMath.StandardNormalQuantile(Varjunk)
                psi0 = (current.R1 - current.RL) / current.COV
                ZCOV = current.Lam * current.Lam / Numtrial + current.RL * current.RL
                scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                psi0 *= scale
                shifted = psi0 - critical
                current.PowerTrial = ApproximationMath.StandardNormalCdf(shifted)
            Case 2
                numerator = (current.RL ^ ConstantTable2.ConstantKeyValue(8) + current.Lam ^ ConstantTable2.ConstantKeyValue(8) / Numtrial) ^ ConstantTable2.ConstantKeyValue(8)
                ' As in the other module, a zero N2 - ConstantKeyValue(0) or Numtrial * N2 -
                ' ConstantKeyValue(0) factor makes P2 infinite or NaN.
                denominator = current.Lam ^ ConstantTable2.ConstantKeyValue(50) / (Numtrial ^ ConstantTable2.ConstantKeyValue(8) * (Numtrial * current.N2 - ConstantTable2.ConstantKeyValue(0))) + current.RL ^ ConstantTable2.ConstantKeyValue(50) / (current.N2 - ConstantTable2.ConstantKeyValue(0))
                P2 = Math.Ceiling(numerator / denominator)
                Varjunk = ConstantTable2.ConstantKeyValue(0) - current.Alpha
                critical = ApproximationMath.StudentTQuantile(Varjunk, P2)
                psi0 = (current.R1 - current.RL) / current.COV
                ZCOV = current.Lam * current.Lam / Numtrial + current.RL * current.RL
                scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                psi0 *= scale
                current.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(critical, P2, psi0)
            Case 3
                Varjunk = ConstantTable2.ConstantKeyValue(0) - current.Alpha
                critical = ApproximationMath.StandardNormalQuantile(Varjunk)
                psi0 = (current.R1 - current.RL) / current.COV
                ' Case 3 uses R1 squared, so after a flip it is the inverted R1 that sets the
                ' scale.
                ZCOV = current.Lam * current.Lam / Numtrial + current.R1 * current.R1
                scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                psi0 *= scale
                shifted = psi0 - critical
                current.PowerTrial = ApproximationMath.StandardNormalCdf(shifted)
        End Select

        ' Copying back only PowerTrial keeps the flipped sizes and parameters from replacing the
        ' caller's record.
        trial.PowerTrial = current.PowerTrial
    End Sub

End Module
