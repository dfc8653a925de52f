''' <summary>
''' Rounds a trial's sample sizes and computes a power for them with PowerCalculator13's exact
''' routine. SolveForBetaOneVariance resets x's per-trial fields, logs N1 and N2 in column x.J of
''' Trial and rounds them by UseR. TestsForOneVariance packs x's proportions, Alpha, Power and R0,
''' together with the given SampleSize and TargetRatio, into a fresh TrialData array and hands it to
''' SetupSinglePower. It then takes R1 from P2.P1H1.OddsRatio and, for an active test, stores the
''' ComputeExactPower result in x.PowerTrial.
''' </summary>
Module SampleSizeSolver3

    Private Sub SolveForBetaOneVariance(ByRef x As AdjustmentModels.BADetailType, ByRef Trial As Double(,))
        Dim NewN1 As Double
        Dim NewN2 As Double

        x.Finish = ConstantTable2.ConstantHashValue(0)
        x.iter = ConstantTable2.ConstantHashValue(0)
        x.Beta = ConstantTable2.ConstantKeyValue(0) - x.Power
        x.Old1 = ConstantTable2.ConstantKeyValue(9)
        x.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' The sizes are logged before rounding, so Trial keeps the incoming values.
        Trial(ConstantTable2.ConstantHashValue(1), x.J) = x.N1
        Trial(ConstantTable2.ConstantHashValue(2), x.J) = x.N2

        ' UseR 0 rounds each size, UseR 1 treats N2 as a multiplier on NewN1, and UseR 2 splits
        ' the rounded N1; any other UseR leaves both sizes at 0.
        Select Case x.UseR
            Case 0
                NewN1 = NumericHelpers.RoundHalfAway(x.N1)
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then NewN1 = ConstantTable2.ConstantKeyValue(0)
                NewN2 = NumericHelpers.RoundHalfAway(x.N2)
            Case 1
                NewN1 = NumericHelpers.RoundHalfAway(x.N1)
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then
                    NewN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                Dim ND As Double = NewN1 * x.N2
                NewN2 = Math.Abs(NumericHelpers.RoundHalfAway(ND))
            Case 2
                ' With UseR 2, NewN2 is the remainder of the rounded N1 after NewN1 is taken.
                Dim ND As Double = NumericHelpers.RoundHalfAway(x.N1) * x.N2 / ConstantTable2.ConstantKeyValue(10)
                NewN1 = Math.Abs(NumericHelpers.RoundHalfAway(ND))
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then NewN1 = ConstantTable2.ConstantKeyValue(0)
                NewN2 = Math.Abs(NumericHelpers.RoundHalfAway(x.N1) - NewN1)
        End Select
        x.N1 = NewN1
        x.N2 = NewN2
        If x.N2 < ConstantTable2.ConstantKeyValue(0) Then
            x.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        Trial(ConstantTable2.ConstantHashValue(7), x.J) = x.Alpha
        Trial(ConstantTable2.ConstantHashValue(12), x.J) = x.Beta

    End Sub


    '********************************************************************************
    Private Sub TestsForOneVariance(ByRef SampleSize As Double, ByRef TargetRatio As Double, ByRef X As AdjustmentModels.BADetailType, ByRef P2 As PowerTypes.P2Type, ByRef ErrorReport As PowerTypes.PassP2Type, ByRef Passf As PASS_2025.PanelFrm)
        Dim A As Double
        Dim b As Double

        ' PowerTrial starts at ConstantKeyValue(5), so it keeps that value unless an active test
        ' overwrites it below.
        X.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        ' VB array bounds are upper indices, so the array has ConstantHashValue(41) rows and
        ' ConstantHashValue(2) columns, all zero until filled.
        Dim TrialData(ConstantTable2.ConstantHashValue(41) - 1, ConstantTable2.ConstantHashValue(2) - 1) As Double

        ' Only P2 is tested here; when it is not above ConstantKeyValue(5), P1 is set to
        ' ConstantKeyValue(52) and the A / b cell stays 0.
        If X.P2 > ConstantTable2.ConstantKeyValue(5) Then
            A = X.P1 / (ConstantTable2.ConstantKeyValue(0) - X.P1)
            b = X.P2 / (ConstantTable2.ConstantKeyValue(0) - X.P2)
            TrialData(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = A / b
        Else
            X.P1 = ConstantTable2.ConstantKeyValue(52)
        End If
        TrialData(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1)) = X.P2

        TrialData(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) = X.Alpha
        TrialData(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(1)) = X.Power
        TrialData(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1)) = SampleSize
        TrialData(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = TargetRatio
        TrialData(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(1)) = X.R0
        ' The call receives Finish, iter, Old1 and Old2, the fields that SolveForBetaOneVariance
        ' resets, along with the filled TrialData.
        Call PowerCalculator13.SetupSinglePower(X.Finish, X.iter, ConstantTable2.ConstantHashValue(1), X.Old1, X.Old2, P2, TrialData, ErrorReport)
        ' R1 is read from P2 after the call, so it reflects whatever SetupSinglePower placed in
        ' P2.P1H1.
        X.R1 = P2.P1H1.OddsRatio

        ' An inactive test, one whose Active equals ConstantHashValue(0), skips the exact
        ' computation and leaves PowerTrial at ConstantKeyValue(5).
        If ErrorReport.T(ErrorReport.WhichTest).Active <> ConstantTable2.ConstantHashValue(0) Then
            Call PowerCalculator13.ComputeExactPower(P2, ErrorReport, Passf)
            X.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ErrorReport.T(ErrorReport.WhichTest).BetaTrial
        Else
            X.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If

    End Sub


    ''' <summary>
    ''' Here R1 takes the value 15, and the values skip 2, 12 and 16 through 18.
    ''' </summary>
    Private Enum PowerStep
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
        R1 = 15
        Stage19 = 19
        Stage20 = 20
        Stage21 = 21
    End Enum

End Module
