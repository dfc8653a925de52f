''' <summary>
''' Reads one column of a two-dimensional table of values into a PassStructures.RiskInputs record,
''' sets the counts N1, N2 and their sum N in one of three ways chosen by an allocation code, and
''' computes a power value through StandardNormalQuantile and StandardNormalCdf. ComputePower reads
''' fields that ReadInputs writes (NullRatio, R1, aska, askb, askc, M, Alpha, N1, N2), so it relies
''' on running after ReadInputs on the same record. Both methods take the record ByRef and update
''' the caller's copy in place. ReorderStrings stands apart and gathers strings into a new array in
''' the order an index array gives.
''' </summary>
Module ColumnLimits

    Private Enum ParamIndex As Integer
        Origin = 0
        [Step] = 1
        Ratio = 2
        Gain = 3
        Mass = 4
        Alpha = 5
        Power = 6
        Start = 7
        Offset = 8
        Margin = 9
        Spread = 10
        Weight = 11
        Bias = 12
        Radius = 13
    End Enum

    ''' <summary>
    ''' Each field comes from row ConstantHashValue(k) of values at the given column, so values
    ''' needs enough rows for the largest index used. An allocationCode in none of the Case lists
    ''' leaves N1, N2, N and the achieved fields as they were on entry.
    ''' </summary>
    Private Sub ReadInputs(ByRef state As Integer, ByRef mode As Integer,
               ByRef column As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef values As Double(,), _
                        ByRef allocationCode As Integer)
        Dim selector As Integer, current As Double, temp As Double, rounded As Double, scaled As Double
        inputs.Allocation = allocationCode
        inputs.M = values(ConstantTable2.ConstantHashValue(7), column)
        inputs.NullRatio = values(ConstantTable2.ConstantHashValue(1), column)
        inputs.R1 = values(ConstantTable2.ConstantHashValue(2), column)
        inputs.aska = values(ConstantTable2.ConstantHashValue(12), column)
        inputs.askb = values(ConstantTable2.ConstantHashValue(4), column)
        inputs.askc = values(ConstantTable2.ConstantHashValue(25), column)
        inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
        ' CalculatedPower and askf both start from row ConstantHashValue(8). ComputePower later
        ' overwrites only CalculatedPower, so askf keeps the entered value.
        inputs.CalculatedPower = values(ConstantTable2.ConstantHashValue(8), column)
        inputs.askf = values(ConstantTable2.ConstantHashValue(8), column)
        selector = inputs.Allocation
        Select Case selector
            ' Rows ConstantHashValue(6) and ConstantHashValue(24) change meaning with the code:
            ' here they are N1 and N2, next N1 and EnteredRatio, last N and EnteredPercentN1. Each
            ' size is rounded and raised to at least ConstantKeyValue(0) on its own, so N1 = 13
            ' and N2 = 7 give N = 20.
            Case 1, 11, 12
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(24), column))
                If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                inputs.N = inputs.N1 + inputs.N2

            ' Codes 0, 2, 10 and 13 read N1 and a multiplier EnteredRatio, and N2 comes from their
            ' product.
            Case 0, 2, 10, 13
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.EnteredRatio = values(ConstantTable2.ConstantHashValue(24), column)
                current = inputs.N1
                ' When N1 equals ConstantKeyValue(5), N1, N2 and AchievedRatio all get that same
                ' constant, and the AchievedRatio division by N1 is not reached.
                If current = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                Else
                    ' Example: N1 = 20 and EnteredRatio = 1.5 give temp = 30, N2 = 30, AchievedRatio = 1.5 and N
                    ' = 50. Math.Abs keeps N2 non-negative when EnteredRatio is negative.
                    temp = inputs.N1 * inputs.EnteredRatio
                    inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(temp))
                    If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    ' AchievedRatio follows the rounded N2, so it can drift from EnteredRatio: N1
                    ' = 7 and EnteredRatio = 1.3 give temp = 9.1, N2 = 9 and AchievedRatio = 9 /
                    ' 7, about 1.286.
                    inputs.AchievedRatio = inputs.N2 / inputs.N1
                End If
                inputs.N = inputs.N1 + inputs.N2

            ' Codes 3 and 14 read the total N and a share EnteredPercentN1 scaled by ConstantKeyValue(10). N
            ' is rounded as it is read.
            Case 3, 14
                ' Unlike N1 and N2 in the other cases, N is not raised to ConstantKeyValue(0). The
                ' three exact values tested next are settled without any division.
                inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                inputs.EnteredPercentN1 = values(ConstantTable2.ConstantHashValue(24), column)
                temp = inputs.N
                If temp = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                ElseIf temp = ConstantTable2.ConstantKeyValue(0) Then
                    ' For this N the split depends only on EnteredPercentN1. At or above
                    ' ConstantKeyValue(6), N1 gets ConstantKeyValue(0) and N2 gets
                    ' ConstantKeyValue(5); below it the two swap, and AchievedPercentN1 is set to
                    ' match.
                    If inputs.EnteredPercentN1 >= ConstantTable2.ConstantKeyValue(6) Then
                        inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                        inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                        inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(10)
                    Else
                        inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                        inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                        inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                    End If
                ElseIf temp = ConstantTable2.ConstantKeyValue(8) Then
                    ' This N ignores EnteredPercentN1 and gives both counts ConstantKeyValue(0).
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(6)
                Else
                    ' N2 is the rest of N, and Math.Abs keeps it non-negative when N1 exceeds N.
                    ' AchievedPercentN1 recomputes the share from the rounded N1, so it can differ slightly
                    ' from EnteredPercentN1.
                    scaled = inputs.N * inputs.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10)
                    ' AchievedPercentN1 below reverses this step as N1 / N times
                    ' ConstantKeyValue(10), so when scaled is already whole the achieved share
                    ' equals the entered one.
                    rounded = NumericHelpers.RoundHalfAway(scaled)
                    inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(rounded))
                    If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                    ' Since N and N1 are whole, N1 + N2 equals N while N1 is at most N. N = 10 and
                    ' N1 = 12 give N2 = 2, so the counts sum to 14.
                    inputs.N2 = Math.Abs(inputs.N - inputs.N1)
                    inputs.AchievedPercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Writes the power to inputs.CalculatedPower and replaces whatever ReadInputs put there. A failed check
    ''' below, or an Sides value outside the three cases, leaves CalculatedPower at ConstantKeyValue(9).
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.RiskInputs, ByRef settings As PassStructures.BinaryInputSet)
        Dim akl As Double, efla As Double, tem2 As Double, tem3 As Double, _
            tem5 As Double, rng As Integer, alfb As Double, _
            alfba As Double, tc As Double, result As Double
        Dim zValue As Double, zLower As Double, zUpper As Double, tailPower As Double, _
            lowerPart As Double, upperPart As Double
        Dim invalid As Integer

        inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(9)

        If inputs.NullRatio > ConstantTable2.ConstantKeyValue(5) Then
            If inputs.R1 > ConstantTable2.ConstantKeyValue(5) Then
                ' These conditions are joined by AndAlso, so evaluation stops at the first that
                ' fails. M later divides in tc, tem3, tem2 and tem5, and N1 divides inside alfba.
                If inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso _
                   inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.M >= ConstantTable2.ConstantKeyValue(8) AndAlso _
                   inputs.aska > ConstantTable2.ConstantKeyValue(5) Then
                    ' The inner If yields 1 when aska is below askb and 0 otherwise, and that
                    ' result is compared with ConstantHashValue(0). And evaluates both operands,
                    ' and invalid is 0 only when both hold.
                    If inputs.askb > ConstantTable2.ConstantKeyValue(5) And _
                       If(Not (inputs.aska >= inputs.askb), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                        invalid = 0
                    Else
                        invalid = 1
                    End If
                    If invalid = 0 AndAlso inputs.askc > ConstantTable2.ConstantKeyValue(5) Then
                        akl = inputs.aska - inputs.askb
                        ' efla is ConstantKeyValue(8) times four terms. tc and tem3 raise a lead
                        ' term plus a share over M to the power ConstantKeyValue(8), with tem3
                        ' scaled by NullRatio squared. tem2 and tem5 share the factor (M -
                        ' ConstantKeyValue(0)) / (M * M).
                        tc = Math.Pow(inputs.R1 * inputs.aska - inputs.askc + inputs.askc / inputs.M,
                                      ConstantTable2.ConstantKeyValue(8))
                        tem3 = inputs.NullRatio * inputs.NullRatio *
                               Math.Pow(akl + inputs.askb / inputs.M, ConstantTable2.ConstantKeyValue(8))
                        tem2 = inputs.askc * inputs.askc *
                               (inputs.M - ConstantTable2.ConstantKeyValue(0)) / (inputs.M * inputs.M)
                        tem5 = inputs.NullRatio * inputs.NullRatio * inputs.askb * inputs.askb *
                               (inputs.M - ConstantTable2.ConstantKeyValue(0)) / (inputs.M * inputs.M)
                        efla = ConstantTable2.ConstantKeyValue(8) * (tc + tem3 + tem2 + tem5)
                        ' A NaN efla fails this comparison, so CalculatedPower keeps
                        ' ConstantKeyValue(9). Because of Math.Abs, a negative efla is judged by
                        ' its size only, both here and in alfba.
                        If Math.Sqrt(Math.Abs(efla)) > ConstantTable2.ConstantKeyValue(5) Then
                            ' With R1 = 1.2, NullRatio = 1.0, aska = 2 and efla / N1 = 4, alfba is
                            ' 0.2 * 2 / 2 = 0.2. An R1 below NullRatio makes it negative.
                            alfba = (inputs.R1 - inputs.NullRatio) * inputs.aska /
                                    Math.Sqrt(Math.Abs(efla / inputs.N1))
                            rng = settings.Sides
                            ' settings.Sides, offset by ConstantHashValue(1), picks the test. Cases
                            ' 0 and 1 are the two one-sided tails, and case 2 splits Alpha across
                            ' both tails and adds them.
                            Select Case rng - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    ' The critical value comes from StandardNormalQuantile at
                                    ' ConstantKeyValue(0) - Alpha. Shifting it by alfba and taking
                                    ' ConstantKeyValue(0) minus the tail gives the power.
                                    alfb = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
                                    zValue = ApproximationMath.StandardNormalQuantile(alfb)
                                    alfb = zValue - alfba
                                    result = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(alfb)
                                    inputs.CalculatedPower = result
                                Case 1
                                    ' This tail subtracts alfba from the Alpha quantile before the
                                    ' CDF, so a larger alfba lowers this power while it raises the
                                    ' power in case 0.
                                    alfb = ApproximationMath.StandardNormalQuantile(inputs.Alpha) - alfba
                                    tailPower = ApproximationMath.StandardNormalCdf(alfb)
                                    inputs.CalculatedPower = tailPower
                                Case 2
                                    alfb = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                                    zLower = ApproximationMath.StandardNormalQuantile(alfb)
                                    alfb = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                                    zUpper = ApproximationMath.StandardNormalQuantile(alfb)
                                    ' Both critical values move by the same alfba. As alfba grows,
                                    ' lowerPart shrinks and upperPart grows, so the sum responds
                                    ' to a shift in either direction.
                                    alfb = zLower - alfba
                                    lowerPart = ApproximationMath.StandardNormalCdf(alfb)
                                    alfb = zUpper - alfba
                                    upperPart = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(alfb)
                                    inputs.CalculatedPower = lowerPart + upperPart
                            End Select
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' For each i from ConstantHashValue(0) to nn, stvar(i) receives strvar(K(i)), so K names the
    ''' source slot of each output slot: if K(3) is 0, stvar(3) is strvar(0). A K(i) outside
    ''' strvar's bounds throws IndexOutOfRangeException. ReDim replaces whatever array stvar held,
    ''' and strvar and K are only read.
    ''' </summary>
    Private Sub ReorderStrings(ByVal nn As Integer, ByVal strvar() As String, _
                        ByVal K() As Integer, ByRef stvar() As String)
        Dim Ub As Integer, i As Integer

        ReDim stvar(nn + ConstantTable2.ConstantHashValue(1) - 1)

        Ub = nn
        For i = ConstantTable2.ConstantHashValue(0) To Ub Step ConstantTable2.ConstantHashValue(1)
            stvar(i) = strvar(K(i))
        Next i

    End Sub

End Module
