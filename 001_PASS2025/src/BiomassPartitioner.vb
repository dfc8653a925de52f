''' <summary>
''' Turns one column grp of the table z into a PassStructures.RiskInputs record and computes a power
''' value from it. ReadInputs stores the two mode codes. It then fills RU and RLowerLimit according
''' to RatioInputType, and the sizes N1, N2 and N according to Allocation. CalculatePower checks RU,
''' RLowerLimit, R1, Alpha, N1 and N2 from that record and turns F-distribution quantiles and CDF
''' values into CalculatedPower. BuildLabels builds a label array by indexing a name list through
''' F_num.
''' </summary>
Module BiomassPartitioner
    Private Enum BiomassPool As Integer
        Unset = 0
        RU = 1
        Leaf = 2
        R1 = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Grain = 8
        Seed = 12
        R = 13
        Husk = 11
    End Enum

    ''' <summary>
    ''' All results go into G through ByRef. z is indexed as z(row, grp), with each row chosen
    ''' through ConstantTable2.ConstantHashValue, so one call reads one column.
    ''' </summary>
    Private Sub ReadInputs(ByRef Iter As Integer, ByRef Intv As Integer, ByRef grp As Integer, ByRef G As PassStructures.RiskInputs, ByRef z As Double(,), ByRef chosen As Integer, ByRef Mtd As Integer)
        G.RatioInputType = Mtd
        G.Allocation = chosen
        ' RatioInputType says which of RU and RLowerLimit is entered, and the other is derived as a quotient.
        ' Because / is floating-point division, a zero input gives a non-finite result instead of
        ' an exception. Other RatioInputType values leave both fields unchanged.
        Select Case G.RatioInputType
            Case 0
                G.RU = z(ConstantTable2.ConstantHashValue(1), grp)
                G.RLowerLimit = z(ConstantTable2.ConstantHashValue(2), grp)
            Case 1
                G.RU = z(ConstantTable2.ConstantHashValue(1), grp)
                G.RLowerLimit = ConstantTable2.ConstantKeyValue(0) / G.RU
            Case 2
                G.RLowerLimit = z(ConstantTable2.ConstantHashValue(2), grp)
                G.RU = ConstantTable2.ConstantKeyValue(0) / G.RLowerLimit
        End Select
        G.R1 = z(ConstantTable2.ConstantHashValue(12), grp)
        G.Alpha = z(ConstantTable2.ConstantHashValue(15), grp)
        ' CalculatedPower and askf are both read from the same row.
        G.CalculatedPower = z(ConstantTable2.ConstantHashValue(8), grp)
        G.askf = z(ConstantTable2.ConstantHashValue(8), grp)
        ' Allocation 1, 11 and 12 read both sizes. 0, 2, 10 and 13 derive the second size from N1
        ' and the ratio EnteredRatio. 3 and 14 split a total N.
        Select Case G.Allocation
            Case 1, 11, 12
                ' The lookup at ConstantHashValue(6) supplies N1 here and the one at 24 supplies
                ' N2. The other allocation groups reuse these two rows for N1 or N and for a ratio
                ' or percentage.
                G.N1 = NumericHelpers.RoundHalfAway(z(ConstantTable2.ConstantHashValue(6), grp))
                If G.N1 < ConstantTable2.ConstantKeyValue(0) Then G.N1 = ConstantTable2.ConstantKeyValue(0)
                G.N2 = NumericHelpers.RoundHalfAway(z(ConstantTable2.ConstantHashValue(24), grp))
                If G.N2 < ConstantTable2.ConstantKeyValue(0) Then G.N2 = ConstantTable2.ConstantKeyValue(0)
                G.N = G.N1 + G.N2
            Case 0, 2, 10, 13
                G.N1 = NumericHelpers.RoundHalfAway(z(ConstantTable2.ConstantHashValue(6), grp))
                If G.N1 < ConstantTable2.ConstantKeyValue(0) Then G.N1 = ConstantTable2.ConstantKeyValue(0)
                G.EnteredRatio = z(ConstantTable2.ConstantHashValue(24), grp)
                ' When N1 equals key value 5, N2 and AchievedRatio take that same value and no
                ' division by N1 happens.
                Select Case G.N1
                    Case ConstantTable2.ConstantKeyValue(5)
                        G.N1 = ConstantTable2.ConstantKeyValue(5)
                        G.N2 = ConstantTable2.ConstantKeyValue(5)
                        G.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                    Case Else
                        ' Example: N1 7 and EnteredRatio 1.3 give 9.1, rounded to N2 9 and
                        ' AchievedRatio 9/7, about 1.286. Abs keeps N2 non-negative when
                        ' EnteredRatio is negative.
                        G.N2 = System.Math.Abs(NumericHelpers.RoundHalfAway(G.N1 * G.EnteredRatio))
                        If G.N2 < ConstantTable2.ConstantKeyValue(0) Then G.N2 = ConstantTable2.ConstantKeyValue(0)
                        G.AchievedRatio = G.N2 / G.N1
                End Select
                G.N = G.N1 + G.N2
            Case 3, 14
                ' N is rounded as it is read; N1 is rounded below.
                G.N = NumericHelpers.RoundHalfAway(z(ConstantTable2.ConstantHashValue(6), grp))
                G.EnteredPercentN1 = z(ConstantTable2.ConstantHashValue(24), grp)
                Select Case G.N
                    Case ConstantTable2.ConstantKeyValue(5)
                        G.N1 = ConstantTable2.ConstantKeyValue(5)
                        G.N2 = ConstantTable2.ConstantKeyValue(5)
                        G.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                        Exit Sub
                    Case ConstantTable2.ConstantKeyValue(0)
                        ' With N equal to key value 0, the percentage only picks which group gets
                        ' key value 0 and which gets key value 5. At or above key value 6, N1 gets
                        ' key value 0; below it, N2 does.
                        If G.EnteredPercentN1 >= ConstantTable2.ConstantKeyValue(6) Then
                            G.N1 = ConstantTable2.ConstantKeyValue(0)
                            G.N2 = ConstantTable2.ConstantKeyValue(5)
                            G.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(10)
                        Else
                            G.N1 = ConstantTable2.ConstantKeyValue(5)
                            G.N2 = ConstantTable2.ConstantKeyValue(0)
                            G.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                        End If
                        Exit Sub
                    Case ConstantTable2.ConstantKeyValue(8)
                        G.N1 = ConstantTable2.ConstantKeyValue(0)
                        G.N2 = ConstantTable2.ConstantKeyValue(0)
                        G.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(6)
                        Exit Sub
                    Case Else
                        Dim NT1 As Double
                        Dim NT2 As Double
                        ' NT2 is N times EnteredPercentN1 divided by key value 10. It is rounded
                        ' into NT1 and then rounded again, with Abs, into N1.
                        NT2 = G.N * G.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10)
                        NT1 = NumericHelpers.RoundHalfAway(NT2)
                        G.N1 = System.Math.Abs(NumericHelpers.RoundHalfAway(NT1))
                        If G.N1 < ConstantTable2.ConstantKeyValue(0) Then G.N1 = ConstantTable2.ConstantKeyValue(0)
                        ' N2 takes the absolute difference, so N1 + N2 equals N only while N1 is
                        ' at most N. A percentage that puts N1 above N makes N2 equal N1 minus N.
                        G.N2 = System.Math.Abs(G.N - G.N1)
                        ' AchievedPercentN1 is recomputed from the rounded N1, so it can differ from the EnteredPercentN1
                        ' that was entered.
                        G.AchievedPercentN1 = G.N1 / G.N * ConstantTable2.ConstantKeyValue(10)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' The result goes only into H.CalculatedPower. It is the F-distribution mass, with DF1 and DF2
    ''' degrees of freedom, between RLow and RHigh, or a fixed value when a check fails or that
    ''' interval is empty.
    ''' </summary>
    Private Sub CalculatePower(ByRef H As PassStructures.RiskInputs, ByRef lData As PassStructures.BinaryInputSet)
        Dim DF1 As Double
        Dim DF2 As Double
        Dim PUpper As Double
        Dim FUpper As Double
        Dim FLower As Double
        Dim RLow As Double
        Dim RHigh As Double

        ' CalculatedPower starts at a fixed sentinel, so every failed check below leaves that value as the
        ' result.
        H.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        If H.RU <= ConstantTable2.ConstantKeyValue(0) Then Exit Sub
        ' RLowerLimit must lie strictly between the two key values. And evaluates both comparisons.
        If Not (H.RLowerLimit > ConstantTable2.ConstantKeyValue(5) And H.RLowerLimit < ConstantTable2.ConstantKeyValue(0)) Then Exit Sub
        ' R1 divides both bounds below, so it must exceed key value 5. Alpha equal to key value 9,
        ' the same value as the sentinel, also stops the calculation.
        If H.R1 <= ConstantTable2.ConstantKeyValue(5) Then Exit Sub
        If H.Alpha = ConstantTable2.ConstantKeyValue(9) Then Exit Sub
        If H.N1 <= ConstantTable2.ConstantKeyValue(5) Then Exit Sub
        If H.N2 <= ConstantTable2.ConstantKeyValue(5) Then Exit Sub
        DF1 = H.N1 - ConstantTable2.ConstantKeyValue(0)
        DF2 = H.N2 - ConstantTable2.ConstantKeyValue(0)
        PUpper = ConstantTable2.ConstantKeyValue(0) - H.Alpha
        FUpper = ApproximationMath.FDistributionQuantile(PUpper, DF1, DF2)
        FLower = ApproximationMath.FDistributionQuantile(H.Alpha, DF1, DF2)
        ' Example: FUpper 2, RLowerLimit 0.8 and R1 1.6 give RLow 1.0.
        RLow = FUpper * H.RLowerLimit / H.R1
        RHigh = FLower * H.RU / H.R1
        ' Example: FLower 0.5, RU 1.25 and R1 1.6 give RHigh 0.390625. That does not exceed the
        ' RLow of 1.0 from the example above, so CalculatedPower takes key value 5 rather than a
        ' negative CDF difference.
        If RHigh > RLow Then
            H.CalculatedPower = ApproximationMath.FDistributionCdf(RHigh, DF1, DF2) - ApproximationMath.FDistributionCdf(RLow, DF1, DF2)
        Else
            H.CalculatedPower = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub

    ''' <summary>
    ''' ReDim without Preserve replaces Labels with a new array whose upper bound is UserDim. Each
    ''' position i takes ObsVarL(F_num(i)), so F_num(i) = 2 copies ObsVarL(2), and every F_num entry
    ''' the loop reaches must be a valid ObsVarL index.
    ''' </summary>
    Private Sub BuildLabels(ByVal UserDim As Integer, ByVal ObsVarL() As String, ByVal F_num() As Integer, ByRef Labels() As String)
        ReDim Labels(UserDim)
        Dim i As Integer
        Dim Upper As Integer
        Upper = UserDim
        For i = ConstantTable2.ConstantHashValue(0) To Upper
            Labels(i) = ObsVarL(F_num(i))
        Next i
    End Sub

End Module
