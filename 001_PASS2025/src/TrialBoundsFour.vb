''' <summary>
''' Prepares a BADetailType record for a bound search and runs two PowerCalculations3 steps on it.
''' InitializeSampleSizes resets the search fields and records the raw sizes and the Alpha and Beta
''' targets in column J of Ns. It then turns N1 and N2 into group sizes according to UseR.
''' ComputeBoundsPower passes the updated fields through ComputeVarianceRatio and then
''' DeriveSecondaryBound. Both routines take the record ByRef, so fields assigned through A reach
''' the caller.
''' </summary>
Friend Module TrialBoundsFour
    Private Sub InitializeSampleSizes(
           ByRef A As AdjustmentModels.BADetailType,
           ByRef Ns As Double(,))

        Dim nm1 As Double
        Dim nm2 As Double

        '   ---Initialize---
        A.Finish = ConstantTable2.ConstantHashValue(0)
        A.iter = ConstantTable2.ConstantHashValue(0)
        A.Beta = ConstantTable2.ConstantKeyValue(0) - A.Power
        A.Old1 = ConstantTable2.ConstantKeyValue(9)
        A.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' The caller's inputs go into Ns before the Select overwrites A.N1 and A.N2, so Ns keeps
        ' what was supplied rather than the derived sizes.
        Ns(ConstantTable2.ConstantHashValue(1), A.J) = A.N1
        Ns(ConstantTable2.ConstantHashValue(2), A.J) = A.N2

        '   Compute M1 and M2 given information
        Select Case A.UseR
            Case 0
                nm1 = NumericHelpers.RoundHalfAway(A.N1)
                If nm1 < ConstantTable2.ConstantKeyValue(0) Then nm1 = ConstantTable2.ConstantKeyValue(0)
                nm2 = NumericHelpers.RoundHalfAway(A.N2)
            Case 1
                nm1 = NumericHelpers.RoundHalfAway(A.N1)
                If nm1 < ConstantTable2.ConstantKeyValue(0) Then nm1 = ConstantTable2.ConstantKeyValue(0)
                Dim tempr As Double = nm1 * A.N2
                nm2 = Math.Abs(NumericHelpers.RoundHalfAway(tempr))
            Case 2
                Dim tempr As Double = NumericHelpers.RoundHalfAway(A.N1) * A.N2 / ConstantTable2.ConstantKeyValue(10)
                nm1 = Math.Abs(NumericHelpers.RoundHalfAway(tempr))
                If nm1 < ConstantTable2.ConstantKeyValue(0) Then nm1 = ConstantTable2.ConstantKeyValue(0)
                nm2 = Math.Abs(NumericHelpers.RoundHalfAway(A.N1) - nm1)
        End Select
        ' When UseR is not 0, 1 or 2, nm1 and nm2 still hold their default of zero, so A.N1
        ' becomes zero and only A.N2 is lifted to the floor below.
        A.N1 = nm1
        A.N2 = nm2
        If A.N2 < ConstantTable2.ConstantKeyValue(0) Then
            A.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        Ns(ConstantTable2.ConstantHashValue(7), A.J) = A.Alpha
        Ns(ConstantTable2.ConstantHashValue(12), A.J) = A.Beta
    End Sub

    Private Sub ComputeBoundsPower(ByRef A As AdjustmentModels.BADetailType)

        PowerCalculations3.ComputeVarianceRatio(A.Alpha,
            A.N1, A.N2, A.df, A.TL, A.TU, A.SD1, A.SD2)
        ' DeriveSecondaryBound receives df, TL, TU, SD1 and SD2 after ComputeVarianceRatio has
        ' been handed the same fields, so the two calls must stay in this order.
        PowerCalculations3.DeriveSecondaryBound(A.Alpha,
            A.TL, A.TU, A.df, A.Delta, ConstantTable2.ConstantKeyValue(5),
            A.EL, A.EU, A.SD1, A.SD2,
            A.N1, A.N2, A.BetaTrial, A.PowerTrial)
    End Sub

    ''' <summary>
    ''' Values are explicit and not ascending, and several integers such as 2 have no member, so a
    ''' cast of those numbers gives an unnamed value rather than an error.
    ''' </summary>
    Private Enum AnalysisCode
        Initial = 0
        Ready = 1
        Lower = 3
        Upper = 4
        Middle = 5
        NotApplicable = 6
        FirstGroup = 7
        Pending = 8
        [Partial] = 9
        Complete = 10
        Closed = 11
        Archived = 12
        Deferred = 15
        Cancelled = 16
        Reopened = 13
        Expired = 14
        Valid = 19
        Invalid = 20
        Stale = 21
    End Enum

End Module
