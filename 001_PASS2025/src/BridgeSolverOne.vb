''' <summary>
''' Prepares a paired bridging record and then scores its trial power with a normal approximation.
''' Equivalence_Bridge_Paired resets the search fields and turns Po1, Po2, Pb1 and Pb2 into spreads
''' through bridge. It then writes the entered values into column J of output, rewrites N1 and N2
''' according to SolveType, and hands the finished record to Temp2. Equivalence_Paired reads S1, S2,
''' C1, C2 and D, which only the setup routine fills here, so it must run after that setup.
''' </summary>
Module BridgeSolverOne

    ''' <summary>
    ''' Returns the square root of x times (ConstantKeyValue(0) minus x) only when x lies strictly
    ''' between ConstantKeyValue(5) and ConstantKeyValue(0). Any x on either bound, outside that
    ''' range, or NaN keeps the default ConstantKeyValue(9).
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

    ''' <summary>
    ''' Temp is changed in place. Temp.J must be a valid column of output, and every
    ''' ConstantHashValue row used below must exist, or the writes throw.
    ''' </summary>
    Private Sub Equivalence_Bridge_Paired(ByRef Temp As AdjustmentModels.BridgeDetailType, ByRef Temp2 As AdjustmentModels.BridgeDetailType, ByRef output As Double(,))
        Dim z As Double
        Dim x As Double
        Dim y As Double

        Temp.Finish = ConstantTable2.ConstantHashValue(0)
        Temp.iter = ConstantTable2.ConstantHashValue(0)
        Temp.Power = ConstantTable2.ConstantKeyValue(0) - Temp.Beta
        Temp.Old1 = ConstantTable2.ConstantKeyValue(9)
        Temp.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' Each spread depends only on its own proportion, so an out-of-range proportion gives the
        ' default spread rather than an error.
        Temp.S1 = bridge(Temp.Po1)
        Temp.S2 = bridge(Temp.Po2)
        Temp.C1 = bridge(Temp.Pb1)
        Temp.C2 = bridge(Temp.Pb2)
        Temp.D = Temp.Po1 - Temp.Po2
        ' These writes come before the SolveType block, so column J keeps N1 and N2 as entered
        ' even though Temp.N1 and Temp.N2 are rewritten below.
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

        ' In every case z becomes the new N1 and x the new N2. A SolveType outside 0 to 8 matches
        ' nothing and leaves both at their Dim default of zero.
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
            ' N2 holds a ratio here, so the second size is the rounded first size times that
            ' ratio, rounded and made non-negative. For example, if z settles at 20 and N2 is 1.5,
            ' then y is 30 and x is the absolute rounded value of 30.
            Case 3
                'R
                z = NumericHelpers.RoundHalfAway(Temp.N1)
                If z < ConstantTable2.ConstantKeyValue(0) Then z = ConstantTable2.ConstantKeyValue(0)
                y = z * Temp.N2
                x = Math.Abs(NumericHelpers.RoundHalfAway(y))
                Temp.R = Temp.N2
            ' N2 holds a share here: z is the rounded share of the rounded N1 scaled by
            ' ConstantKeyValue(10), and x is the absolute remainder. A share larger than N1
            ' therefore still yields a positive second size.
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
            ' w is N1 rounded twice. Unlike case 4, the remainder w minus z is clamped at
            ' ConstantKeyValue(0) rather than made absolute, so an oversized share gives that
            ' floor.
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
        ' Any second size below ConstantKeyValue(5) is stored as that value, which
        ' Equivalence_Paired then swaps for ConstantKeyValue(0).
        If Temp.N2 < ConstantTable2.ConstantKeyValue(5) Then Temp.N2 = ConstantTable2.ConstantKeyValue(5)
        output(ConstantTable2.ConstantHashValue(31), Temp.J) = Temp.HoldInputPower
        Temp2 = Temp
    End Sub

    Private Sub Equivalence_Paired(ByRef Temp As AdjustmentModels.BridgeDetailType)
        Dim Variance As Double
        Dim Zvalue As Double
        Dim Tail As Double
        Dim Gamma As Double = ApproximationMath.StandardNormalQuantile(Temp.Alpha)
        If Temp.N2 = ConstantTable2.ConstantKeyValue(5) Then
            Temp.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        Dim NCombo As Double = Temp.N1 / (Temp.N1 + Temp.N2)

        ' An EquivType matching neither case leaves Delta, E and Factual as they were before the
        ' call.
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
        If Temp.D = ConstantTable2.ConstantKeyValue(5) Then
            Temp.CV = ConstantTable2.ConstantKeyValue(9)
        Else
            Temp.CV = ConstantTable2.ConstantKeyValue(8) * Temp.W / Math.Abs(Temp.D)
        End If
        Temp.N = Temp.N1 + Temp.N2

        ' Only the A1 term depends on the trial sizes, through N; A3 comes from the M counts and
        ' spreads alone.
        Variance = Temp.A1 / Temp.N + Temp.A3
        ' A variance exactly equal to ConstantKeyValue(5) yields ConstantKeyValue(9). Otherwise
        ' the margin over the root variance is shifted by Gamma, and PowerTrial is
        ' ConstantKeyValue(0) minus ConstantKeyValue(8) times the normal CDF there, floored at
        ' ConstantKeyValue(5).
        If Variance = ConstantTable2.ConstantKeyValue(5) Then
            Temp.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        Else
            Zvalue = -Temp.Delta / Math.Sqrt(Math.Abs(Variance))
            Zvalue -= Gamma
            Tail = ApproximationMath.StandardNormalCdf(Zvalue)
            Temp.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(8) * Tail
            If Temp.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                Temp.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
        End If
    End Sub

    Private Enum StageKindA As Integer
        Stage0 = 0
        Stage1 = 1
        Stage2 = 2
        Stage3 = 3
        F = 4
        Stage5 = 5
        Stage6 = 6
        Stage7 = 7
        M1 = 8
        M2 = 9
        Stage10 = 10
        Stage11 = 11
        Stage12 = 12
    End Enum

    Private Enum StageKindB As Integer
        Phase0 = 0
        Phase1 = 1
        Phase2 = 2
        Phase3 = 3
        Phase4 = 4
        Phase5 = 5
        NA = 6
        N1 = 7
        Phase8 = 8
        Phase9 = 9
        M2 = 10
        S1 = 11
        S2 = 12
        Phase13 = 13
        M1 = 14
        Phase15 = 15
        Phase16 = 16
        Phase17 = 17
        Phase18 = 18
        Phase19 = 19
    End Enum

End Module
