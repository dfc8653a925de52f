''' <summary>
''' Computes trial power by handing the record's values to PowerCalculator13 rather than by a closed
''' formula. InitializeSampleSizes resets the search fields and sizes. ComputeExactPower loads P1,
''' P2, Alpha, Power and the passed Power and Beta into a local array. SetupSinglePower then
''' configures x and y from that array and from the record's Finish, iter, Old1 and Old2. Finally
''' PowerTrial is set to a fixed value for an inactive test, or PowerCalculator13.ComputeExactPower
''' runs and PowerTrial comes from the selected test's BetaTrial.
''' </summary>
Friend Module TrialBoundsTwo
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
        Ns(ConstantTable2.ConstantHashValue(1), A.J) = A.N1
        Ns(ConstantTable2.ConstantHashValue(2), A.J) = A.N2

        '   Compute M1 and M2 given information
        Select Case A.UseR
            ' UseR 0 uses N1 and N2 directly as the two sizes after RoundHalfAway; only nm1 is
            ' floored here, and N2 is floored after the Select.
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
        A.N1 = nm1
        A.N2 = nm2
        If A.N2 < ConstantTable2.ConstantKeyValue(0) Then
            A.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        Ns(ConstantTable2.ConstantHashValue(7), A.J) = A.Alpha
        Ns(ConstantTable2.ConstantHashValue(12), A.J) = A.Beta
    End Sub

    ''' <summary>
    ''' Power and Beta are passed ByRef but only read here; the results are B.PowerTrial and
    ''' whatever SetupSinglePower and PowerCalculator13.ComputeExactPower leave in B, x and y.
    ''' </summary>
    Private Sub ComputeExactPower(ByRef Power As Double,
         ByRef Beta As Double,
         ByRef B As AdjustmentModels.BADetailType,
         ByRef x As PowerTypes.P2Type,
         ByRef y As PowerTypes.PassP2Type,
         ByRef z As PASS_2025.PanelFrm)

        ' Visual Basic bounds are upper indexes, so this array has ConstantHashValue(41) rows and
        ' ConstantHashValue(2) columns, all starting at zero, and only column ConstantHashValue(1)
        ' is filled below.
        Dim N(ConstantTable2.ConstantHashValue(41) - 1, ConstantTable2.ConstantHashValue(2) - 1) As Double

        N(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = B.P1
        N(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1)) = B.P2
        N(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) = B.Alpha
        N(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(1)) = B.Power
        N(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1)) = Power
        N(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = Beta

        ' Finish, iter, Old1 and Old2 go in ByRef, so SetupSinglePower sees them as
        ' InitializeSampleSizes left them if it ran on B first.
        PowerCalculator13.SetupSinglePower(B.Finish, B.iter, ConstantTable2.ConstantHashValue(1), B.Old1, B.Old2,
                        x, N, y)

        '   Now that we have the sample sizes, compute the statistical power,
        '      if that is what is requested.
        If y.T(y.WhichTest).Active = ConstantTable2.ConstantHashValue(0) Then
            B.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Else
            '         Now compute the power and set the output variables.
            PowerCalculator13.ComputeExactPower(x, y, z)
            ' PowerTrial is a table constant minus the selected test's BetaTrial as it stands
            ' after PowerCalculator13.ComputeExactPower has run on x, y and z.
            B.PowerTrial = ConstantTable2.ConstantKeyValue(0) - y.T(y.WhichTest).BetaTrial
        End If

    End Sub

    Private Enum BoundStep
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
        Reopened = 13
        Archived = 14
        Deferred = 19
        Cancelled = 20
        Expired = 21
    End Enum

End Module
