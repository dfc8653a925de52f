''' <summary>
''' Prepares a bridging record and scores its trial power with a normal approximation.
''' StudyTypeBridge turns Po1, Po2, Pb1 and Pb2 into spreads through bridge and records the entered
''' values in column J of output. It then rewrites N1 and N2 according to SolveType and copies the
''' record into Temp2. StudyTypePower reads the spreads and D set there, so it must run afterwards;
''' it fills Delta, A1, A3, W, N and PowerTrial on the same record.
''' </summary>
Module BridgeSolverTwo

    ''' <summary>
    ''' Gives the square root of x times (ConstantKeyValue(0) minus x) only for x strictly between
    ''' ConstantKeyValue(5) and ConstantKeyValue(0); any other x, or NaN, returns
    ''' ConstantKeyValue(9).
    ''' </summary>
    Private Function bridge(ByVal x As Double) As Double

        Dim y As Double = ConstantTable2.ConstantKeyValue(9)

        If x < ConstantTable2.ConstantKeyValue(0) Then
            If x > ConstantTable2.ConstantKeyValue(5) Then
                y = Math.Sqrt(x * (ConstantTable2.ConstantKeyValue(0) - x))
            End If
        End If

        Return y
    End Function

    Private Sub StudyTypeBridge(ByRef Temp As AdjustmentModels.BridgeDetailType, ByRef Temp2 As AdjustmentModels.BridgeDetailType, ByRef output As Double(,))
        Dim z As Double
        Dim x As Double
        Dim y As Double

        Temp.Finish = ConstantTable2.ConstantHashValue(0)
        Temp.iter = ConstantTable2.ConstantHashValue(0)
        Temp.Power = ConstantTable2.ConstantKeyValue(0) - Temp.Beta
        Temp.Old1 = ConstantTable2.ConstantKeyValue(9)
        Temp.Old2 = ConstantTable2.ConstantKeyValue(9)
        Temp.S1 = bridge(Temp.Po1)
        Temp.S2 = bridge(Temp.Po2)
        Temp.C1 = bridge(Temp.Pb1)
        Temp.C2 = bridge(Temp.Pb2)
        ' D is Po1 minus Po2, with sign kept. StudyTypePower either scales it by F into Delta or
        ' divides Delta by it.
        Temp.D = Temp.Po1 - Temp.Po2
        ' Recorded before SolveType rewrites N1 and N2, so column J keeps the entered sizes.
        output(ConstantTable2.ConstantHashValue(24), Temp.J) = Temp.M1
        output(ConstantTable2.ConstantHashValue(25), Temp.J) = Temp.M2
        output(ConstantTable2.ConstantHashValue(4), Temp.J) = Temp.Po1
        output(ConstantTable2.ConstantHashValue(3), Temp.J) = Temp.Po2
        output(ConstantTable2.ConstantHashValue(15), Temp.J) = Temp.Pb1
        output(ConstantTable2.ConstantHashValue(8), Temp.J) = Temp.Pb2
        output(ConstantTable2.ConstantHashValue(6), Temp.J) = Temp.Alpha
        output(ConstantTable2.ConstantHashValue(1), Temp.J) = Temp.Beta
        output(ConstantTable2.ConstantHashValue(7), Temp.J) = Temp.F
        output(ConstantTable2.ConstantHashValue(2), Temp.J) = Temp.N1
        output(ConstantTable2.ConstantHashValue(12), Temp.J) = Temp.N2
        Temp.R = ConstantTable2.ConstantKeyValue(5)
        Temp.PctN1 = ConstantTable2.ConstantKeyValue(5)

        ' z becomes the new N1 and x the new N2. A SolveType outside 0 to 8 leaves both at zero.
        ' Case 4 takes the absolute remainder, while case 8 clamps it at ConstantKeyValue(0).
        Select Case Temp.SolveType
            Case 0
                z = NumericHelpers.RoundHalfAway(Temp.N1)
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                x = z
            Case 1
                z = Temp.N1
                x = Temp.N2
            Case 2
                z = Temp.N1
                x = Temp.N2
            Case 3
                'R
                z = NumericHelpers.RoundHalfAway(Temp.N1)
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                y = z * Temp.N2
                x = Math.Abs(NumericHelpers.RoundHalfAway(y))
                Temp.R = Temp.N2
            Case 4
                'pct N1
                y = NumericHelpers.RoundHalfAway(Temp.N1) * Temp.N2 / ConstantTable2.ConstantKeyValue(10)
                z = Math.Abs(NumericHelpers.RoundHalfAway(y))
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                x = Math.Abs(NumericHelpers.RoundHalfAway(Temp.N1) - z)
                Temp.PctN1 = Temp.N2
            Case 5
                z = NumericHelpers.RoundHalfAway(Temp.N1)
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                x = z
            Case 6
                z = Temp.N1
                x = Temp.N2
            Case 7
                'R
                z = NumericHelpers.RoundHalfAway(Temp.N1)
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                y = z * Temp.N2
                x = Math.Abs(NumericHelpers.RoundHalfAway(y))
                Temp.R = Temp.N2
            Case 8
                'pct N1
                Dim w As Double = NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(Temp.N1))
                z = NumericHelpers.RoundHalfAway(w * Temp.N2 / ConstantTable2.ConstantKeyValue(10))
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                x = w - z
                If x < ConstantTable2.ConstantKeyValue(0) Then x = ConstantTable2.ConstantKeyValue(0)
                Temp.PctN1 = Temp.N2
        End Select

        Temp.N1 = z
        Temp.N2 = x
        ' The floor here marks a missing second size that StudyTypePower replaces with
        ' ConstantKeyValue(0).
        If Temp.N2 < ConstantTable2.ConstantKeyValue(5) Then Temp.N2 = ConstantTable2.ConstantKeyValue(5)
        output(ConstantTable2.ConstantHashValue(31), Temp.J) = Temp.HoldInputPower
        Temp2 = Temp
    End Sub

    Private Sub StudyTypePower(ByRef Temp As AdjustmentModels.BridgeDetailType)
        Dim Variance As Double
        Dim Zvalue As Double
        Dim Tail As Double
        Dim Gamma As Double = ApproximationMath.StandardNormalQuantile(Temp.Alpha)
        If Temp.N2 = ConstantTable2.ConstantKeyValue(5) Then
            Temp.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' NCombo is the first group's share of the total. A1 weights C1 squared by its inverse and
        ' C2 squared by the inverse of the rest.
        Dim NCombo As Double = Temp.N1 / (Temp.N1 + Temp.N2)

        ' Type 0 scales D by F, while the other matched type uses F directly and derives Factual
        ' as F over D unless D equals ConstantKeyValue(5). Any other EquivType leaves those fields
        ' unchanged.
        Select Case Temp.EquivType
            Case 0
                'MD
                Temp.Delta = Temp.D * Temp.F
                Temp.Factual = Temp.F
                Temp.E = Temp.Delta
            Case ConstantTable2.ConstantHashValue(1)
                'R
                Temp.Delta = Temp.F
                Temp.E = Temp.F
                If Temp.D <> ConstantTable2.ConstantKeyValue(5) Then
                    Temp.Factual = Temp.Delta / Temp.D
                Else
                    Temp.Factual = Temp.Delta
                End If
        End Select

        Temp.A1 = Temp.C1 * Temp.C1 / NCombo + Temp.C2 * Temp.C2 / (ConstantTable2.ConstantKeyValue(0) - NCombo)

        Temp.A3 = Temp.S1 * Temp.S1 / (Temp.M1) + Temp.S2 * Temp.S2 / (Temp.M2)
        Temp.W2 = (Temp.S1 * Temp.S1 * Temp.M1 + Temp.S2 * Temp.S2 * Temp.M2) / (Temp.M1 + Temp.M2)
        Temp.W = Math.Sqrt(Math.Abs(Temp.W2))
        Temp.N = Temp.N1 + Temp.N2

        ' A1 shrinks with the total size N, while A3 depends only on the M counts and S spreads.
        Variance = Temp.A1 / Temp.N + Temp.A3
        ' A variance exactly equal to ConstantKeyValue(5) gives ConstantKeyValue(9). Otherwise
        ' PowerTrial is ConstantKeyValue(0) minus a single normal tail, with no
        ' ConstantKeyValue(8) factor as in Equivalence_Paired, floored at ConstantKeyValue(5).
        If Variance = ConstantTable2.ConstantKeyValue(5) Then
            Temp.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        Else
            Zvalue = -Temp.Delta / Math.Sqrt(Math.Abs(Variance))
            Zvalue -= Gamma
            Tail = ApproximationMath.StandardNormalCdf(Zvalue)
            Temp.PowerTrial = ConstantTable2.ConstantKeyValue(0) - Tail
            If Temp.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                Temp.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
        End If
    End Sub

    Private Enum StageKindC As Integer
        Step0 = 0
        Step1 = 1
        Step2 = 2
        Step3 = 3
        F = 4
        Step5 = 5
        Step6 = 6
        Step7 = 7
        M1 = 8
        M2 = 9
        Step10 = 10
        Step11 = 11
        Step12 = 12
    End Enum

    Private Enum StageKindD As Integer
        Mark0 = 0
        Mark1 = 1
        Mark2 = 2
        Mark3 = 3
        Mark4 = 4
        Mark5 = 5
        NA = 6
        N1 = 7
        Mark8 = 8
        Mark9 = 9
        M2 = 10
        S1 = 11
        S2 = 12
        Mark13 = 13
        M1 = 14
        Mark15 = 15
        Mark16 = 16
        Mark17 = 17
        Mark18 = 18
        Mark19 = 19
    End Enum

End Module
