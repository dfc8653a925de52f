Module NitrogenPartitioner
    ''' <summary>
    ''' Member values are set explicitly and are not in declaration order (Husk 11 follows Seed 12,
    ''' D1 14 follows D0 15), so refer to members by name, never by position.
    ''' </summary>
    Private Enum PartitionPool As Integer
        Unset = 0
        Leaf = 1
        Stem = 2
        Root = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Grain = 8
        Seed = 12
        R = 13
        Husk = 11
        D0 = 15
        D1 = 14
    End Enum


    ''' <summary>
    ''' Fills S from scenario column i of z. Alloc is stored first because the group-size rules
    ''' further down switch on it.
    ''' </summary>
    Private Sub ReadInputs(ByRef i As Integer, ByRef S As PassStructures.AllocationResults, ByRef z As Double(,), ByRef Alloc As Integer)
        S.Allocation = Alloc
        S.M = z(ConstantTable2.ConstantHashValue(7), i)
        S.ReferenceLevel = z(ConstantTable2.ConstantHashValue(12), i)
        ' When ReferenceLevel equals this key value, CalculatedPower gets its fixed value and the sub returns. Every
        ' later field keeps whatever S held before the call.
        If S.ReferenceLevel = ConstantTable2.ConstantKeyValue(9) Then
            S.CalculatedPower = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If


        ' asij says how the two inputs are entered: as levels, with the differences derived, or as
        ' differences from ReferenceLevel, with the levels derived. For example, ReferenceLevel 0.2 and NullLevel 0.35 give
        ' D0 0.15 either way. Any other asij leaves all four fields unchanged.
        Select Case S.asij
            Case 0
                S.NullLevel = z(ConstantTable2.ConstantHashValue(1), i)
                S.AlternativeLevel = z(ConstantTable2.ConstantHashValue(2), i)
                S.D0 = S.NullLevel - S.ReferenceLevel
                S.D1 = S.AlternativeLevel - S.ReferenceLevel
            Case 1
                S.D0 = z(ConstantTable2.ConstantHashValue(1), i)
                S.D1 = z(ConstantTable2.ConstantHashValue(2), i)
                S.NullLevel = S.ReferenceLevel + S.D0
                S.AlternativeLevel = S.ReferenceLevel + S.D1
        End Select


        S.Alpha = z(ConstantTable2.ConstantHashValue(15), i)

        ' CalculatedPower and asir are both read from the same row.
        S.CalculatedPower = z(ConstantTable2.ConstantHashValue(8), i)
        S.asir = z(ConstantTable2.ConstantHashValue(8), i)
        Select Case S.Allocation
            ' N1 is rounded half away from zero and clamped from below. The second group size
            ' comes from N1 times the ratio EnteredRatio.
            Case 0, 2, 10, 13
                S.N1 = NumericHelpers.RoundHalfAway(z(ConstantTable2.ConstantHashValue(6), i))
                If S.N1 < ConstantTable2.ConstantKeyValue(0) Then S.N1 = ConstantTable2.ConstantKeyValue(0)
                S.EnteredRatio = z(ConstantTable2.ConstantHashValue(24), i)
                ' Select Case takes the first matching branch, so the listed N1 values are handled
                ' before Case Else divides by N1.
                Select Case S.N1
                    Case ConstantTable2.ConstantKeyValue(5)
                        S.N1 = ConstantTable2.ConstantKeyValue(5)
                        S.N2 = ConstantTable2.ConstantKeyValue(5)
                        S.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                    Case Else
                        ' Example: N1 40 and EnteredRatio 1.5 give N2 60 and AchievedRatio 1.5. AchievedRatio is
                        ' recomputed from the rounded N2, so it can differ slightly from EnteredRatio.
                        S.N2 = System.Math.Abs(NumericHelpers.RoundHalfAway(S.N1 * S.EnteredRatio))
                        If S.N2 < ConstantTable2.ConstantKeyValue(0) Then S.N2 = ConstantTable2.ConstantKeyValue(0)
                        S.AchievedRatio = S.N2 / S.N1
                End Select
                ' N is summed after the inner Select, so it also covers the special-case sizes.
                S.N = S.N1 + S.N2
            ' Both group sizes are read directly, and each is rounded and clamped from below.
            Case 1, 11, 12
                S.N1 = NumericHelpers.RoundHalfAway(z(ConstantTable2.ConstantHashValue(6), i))
                If S.N1 < ConstantTable2.ConstantKeyValue(0) Then S.N1 = ConstantTable2.ConstantKeyValue(0)
                S.N2 = NumericHelpers.RoundHalfAway(z(ConstantTable2.ConstantHashValue(24), i))
                If S.N2 < ConstantTable2.ConstantKeyValue(0) Then S.N2 = ConstantTable2.ConstantKeyValue(0)
                S.N = S.N1 + S.N2
            ' The total N is rounded as it is read and split by EnteredPercentN1; N1 is rounded below.
            Case 3, 14
                S.N = NumericHelpers.RoundHalfAway(z(ConstantTable2.ConstantHashValue(6), i))
                S.EnteredPercentN1 = z(ConstantTable2.ConstantHashValue(24), i)
                Select Case S.N
                    Case ConstantTable2.ConstantKeyValue(5)
                        S.N1 = ConstantTable2.ConstantKeyValue(5)
                        S.N2 = ConstantTable2.ConstantKeyValue(5)
                        S.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                    Case ConstantTable2.ConstantKeyValue(0)
                        If S.EnteredPercentN1 >= ConstantTable2.ConstantKeyValue(6) Then
                            S.N1 = ConstantTable2.ConstantKeyValue(0)
                            S.N2 = ConstantTable2.ConstantKeyValue(5)
                            S.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(10)
                        Else
                            S.N1 = ConstantTable2.ConstantKeyValue(5)
                            S.N2 = ConstantTable2.ConstantKeyValue(0)
                            S.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                        End If
                    Case ConstantTable2.ConstantKeyValue(8)
                        S.N1 = ConstantTable2.ConstantKeyValue(0)
                        S.N2 = ConstantTable2.ConstantKeyValue(0)
                        S.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(6)
                    Case Else
                        S.N1 = System.Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(S.N * S.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10))))
                        If S.N1 < ConstantTable2.ConstantKeyValue(0) Then S.N1 = ConstantTable2.ConstantKeyValue(0)
                        S.N2 = System.Math.Abs(S.N - S.N1)
                        ' AchievedPercentN1 is recomputed from the rounded N1, so it reports the split actually
                        ' used rather than the EnteredPercentN1 that was entered.
                        S.AchievedPercentN1 = S.N1 / S.N * ConstantTable2.ConstantKeyValue(10)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' CalculatedPower starts at a fixed sentinel. Every early exit below, and any TestType other than 1, 2 or 3,
    ''' leaves it at that value.
    ''' </summary>
    Private Sub CalculatePower(ByRef l As PassStructures.AllocationResults, ByRef lData As PassStructures.CrossoverInputSet)
        l.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        If l.D1 = ConstantTable2.ConstantKeyValue(9) Then Exit Sub
        If l.asik = ConstantTable2.ConstantKeyValue(9) Then Exit Sub
        If l.ReferenceLevel = ConstantTable2.ConstantKeyValue(9) Then Exit Sub
        If l.Alpha = ConstantTable2.ConstantKeyValue(9) Then Exit Sub
        ' N1 and N2 are divisors in StdErr, and M is a divisor in (M + M), which is why these
        ' are checked before any arithmetic.
        If l.N1 <= ConstantTable2.ConstantKeyValue(5) Then Exit Sub
        If l.N2 <= ConstantTable2.ConstantKeyValue(5) Then Exit Sub
        If l.M < ConstantTable2.ConstantKeyValue(8) Then Exit Sub

        Dim D2 As Double = l.AlternativeLevel * l.AlternativeLevel
        Dim Var1 As Double
        Dim Var2 As Double
        Dim StdErr As Double
        Dim Z As Double
        Dim A As Double
        Dim T As Double
        Dim P As Double
        Dim ZLow As Double
        Dim TLow As Double
        Dim TUp As Double
        Dim PLow As Double
        Dim PUp As Double
        Dim C2 As Double = l.ReferenceLevel * l.ReferenceLevel
        ' Example: AlternativeLevel 0.5 gives D2 0.25. With M 5, Var1 = 0.25 / 10 + 0.0625 = 0.0875.
        Var1 = D2 / (l.M + l.M) + D2 * D2
        Var2 = C2 / (l.M + l.M) + C2 * C2
        StdErr = System.Math.Sqrt(Var1 / l.N1 + Var2 / l.N2)
        Z = (l.D1 - l.D0) / StdErr
        ' TestType selects the test sides. Case 3 splits Alpha across two tails and adds both tail
        ' probabilities.
        Select Case lData.TestType
            Case 1
                A = ConstantTable2.ConstantKeyValue(0) - l.Alpha
                T = ApproximationMath.StandardNormalQuantile(A) - Z
                P = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(T)
                l.CalculatedPower = P
            Case 2
                T = ApproximationMath.StandardNormalQuantile(l.Alpha) - Z
                P = ApproximationMath.StandardNormalCdf(T)
                l.CalculatedPower = P
            Case 3
                A = l.Alpha / ConstantTable2.ConstantKeyValue(8)
                ZLow = ApproximationMath.StandardNormalQuantile(A)
                A = ConstantTable2.ConstantKeyValue(0) - l.Alpha / ConstantTable2.ConstantKeyValue(8)
                TLow = ZLow - Z
                TUp = ApproximationMath.StandardNormalQuantile(A) - Z
                PLow = ApproximationMath.StandardNormalCdf(TLow)
                PUp = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(TUp)
                l.CalculatedPower = PLow + PUp
        End Select
    End Sub
    ''' <summary>
    ''' ReDim discards any earlier contents of Labels and gives it indices 0 to Start. F_num needs
    ''' at least Start + 1 entries, each a valid index into LabelL; otherwise an
    ''' IndexOutOfRangeException is raised.
    ''' </summary>
    Private Sub BuildLabels(ByVal Start As Integer, ByVal LabelL() As String, ByVal F_num() As Integer, ByRef Labels() As String)
        ReDim Labels(Start)
        Dim i As Integer
        Dim Upper As Integer
        Upper = Start
        For i = ConstantTable2.ConstantHashValue(0) To Upper
            Labels(i) = LabelL(F_num(i))
        Next i
    End Sub
End Module
