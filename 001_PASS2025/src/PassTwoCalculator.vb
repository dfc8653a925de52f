''' <summary>
''' Feeds one trial of a sample-size search into PowerCalculator13 and stores the resulting power in
''' X.PowerTrial. CreateOutput resets X's per-trial fields and records N1 and N2 in column X.J of
''' Trial. FillInTrialArray loads X's values into P2, ErrorReport and column ConstantHashValue(1) of
''' Out, runs SetupUpperLowerPower and copies two Out cells back into Trial. RunTrialAndError wraps
''' that fill with ComputeApproxPower. All state is shared through ByRef arguments, so every write
''' lands in the caller's variables.
''' </summary>
Module PassTwoCalculator

    Private Sub CreateOutput(ByRef X As AdjustmentModels.BADetailType, ByRef ErrorReport As PowerTypes.PassP2Type, ByRef Count As Integer, ByRef P2 As PowerTypes.P2Type, ByRef Trial As Double(,), ByRef Out As Double(,))

        X.Finish = ConstantTable2.ConstantHashValue(0)
        X.Beta = ConstantTable2.ConstantKeyValue(0) - X.Power
        X.Old1 = ConstantTable2.ConstantKeyValue(9)
        X.Old2 = ConstantTable2.ConstantKeyValue(9)
        P2.Alpha = X.Alpha
        P2.ParmType = X.ParmType
        ' FillInTrialArray later overwrites these same two cells with what SetupUpperLowerPower
        ' leaves in Out.
        Trial(ConstantTable2.ConstantHashValue(1), X.J) = X.N1
        Trial(ConstantTable2.ConstantHashValue(2), X.J) = X.N2

    End Sub


    '********************************************************************************
    Private Sub FillInTrialArray(ByRef X As AdjustmentModels.BADetailType, ByRef ErrorReport As PowerTypes.PassP2Type, ByRef Count As Integer, ByRef P2 As PowerTypes.P2Type, ByRef Trial As Double(,), ByRef Out As Double(,))

        P2.P2 = X.P2
        P2.P1H1.Value = X.P1
        ErrorReport.Alpha = X.Alpha
        Trial(ConstantTable2.ConstantHashValue(7), X.J) = X.Alpha
        Trial(ConstantTable2.ConstantHashValue(12), X.J) = X.Beta
        Out(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1)) = X.P2

        ' The strict bounds keep ConstantKeyValue(0) minus P1 and ConstantKeyValue(0) minus P2
        ' positive, so A / b is formed only with nonzero denominators; when the test fails, this
        ' Out cell keeps its earlier value.
        If X.P2 > ConstantTable2.ConstantKeyValue(5) And X.P1 > ConstantTable2.ConstantKeyValue(5) And X.P2 < ConstantTable2.ConstantKeyValue(0) And X.P1 < ConstantTable2.ConstantKeyValue(0) Then
            Dim A As Double = X.P1 / (ConstantTable2.ConstantKeyValue(0) - X.P1)
            Dim b As Double = X.P2 / (ConstantTable2.ConstantKeyValue(0) - X.P2)
            Out(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = A / b
        End If
        Out(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(1)) = X.EU
        Out(ConstantTable2.ConstantHashValue(86), ConstantTable2.ConstantHashValue(1)) = X.EL

        ' Only a Count equal to ConstantHashValue(12) gives SolveFor ConstantHashValue(7); any
        ' other count gives ConstantHashValue(15).
        Select Case Count
            Case ConstantTable2.ConstantHashValue(12)
                ErrorReport.SolveFor = ConstantTable2.ConstantHashValue(7)
            Case Else
                ErrorReport.SolveFor = ConstantTable2.ConstantHashValue(15)
        End Select
        Out(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) = ErrorReport.Alpha

        Out(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(47)
        Out(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1)) = X.N1
        P2.M = X.N1
        ' All three branches store X.TargetR in the same cell, so the result does not depend on
        ' UseR.
        Select Case ErrorReport.UseR
            Case 0
                Out(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = X.TargetR
            Case ConstantTable2.ConstantHashValue(1)
                Out(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = X.TargetR
            Case Else
                Out(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = X.TargetR
        End Select

        PowerCalculator13.SetupUpperLowerPower(X.Finish, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), X.Old1, X.Old2, P2, Out, ErrorReport)

        ' These rows are read back after the call, so Trial gets whatever the call left in them;
        ' if the call left them untouched, they still hold X.N1 and X.TargetR.
        Trial(ConstantTable2.ConstantHashValue(1), X.J) = Out(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1))
        Trial(ConstantTable2.ConstantHashValue(2), X.J) = Out(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1))

    End Sub


    '********************************************************************************
    Private Sub RunTrialAndError(ByRef Index As Integer, ByRef X As AdjustmentModels.BADetailType, ByRef Count As Integer, ByRef P2 As PowerTypes.P2Type, ByRef ErrorReport As PowerTypes.PassP2Type, ByRef Trial As Double(,), ByRef Out As Double(,), ByRef Passf As PASS_2025.PanelFrm)
        ' UseR is saved because both calls below receive ErrorReport ByRef; it is written back at
        ' the end so the caller sees its original value.
        Dim UseR As Double = ErrorReport.UseR

        Call FillInTrialArray(X, ErrorReport, Count, P2, Trial, Out)
        ' Presetting BetaTrial means that if ComputeApproxPower does not write it, PowerTrial
        ' comes from ConstantKeyValue(5) and not from an earlier trial.
        ErrorReport.T(ErrorReport.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(5)
        Call PowerCalculator13.ComputeApproxPower(P2, ErrorReport, Passf)
        X.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ErrorReport.T(ErrorReport.WhichTest).BetaTrial
        ErrorReport.UseR = CInt(UseR)

    End Sub


    ''' <summary>
    ''' The values skip 2, 12, 17 and 18, so those numbers have no named member.
    ''' </summary>
    Private Enum PassTwoStep
        Stage0 = 0
        Stage1 = 1
        Stage3 = 3
        Stage4 = 4
        Stage5 = 5
        NA = 6
        N1 = 7
        Stage8 = 8
        Stage9 = 9
        Stage10 = 10
        Stage11 = 11
        Stage13 = 13
        Stage14 = 14
        Stage15 = 15
        R1 = 16
        Stage19 = 19
        Stage20 = 20
        Stage21 = 21
    End Enum

End Module
