''' <summary>
''' Reads one column of a two-dimensional table of values into a PassStructures.RiskInputs record,
''' sets N1, N2 and their sum N according to an allocation code, and computes a power value into
''' CalculatedPower through StandardNormalQuantile and StandardNormalCdf. ReadInputs also reads
''' askd, and ComputePower uses it in a range check and in a term taken out of efla. ComputePower
''' reads the counts and parameters ReadInputs writes, so it relies on running after ReadInputs on
''' the same ByRef record. ReorderStrings separately gathers strings by an index array.
''' </summary>
Module ColumnLimitsB

    Private Enum ParamIndexB As Integer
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
        Extent = 14
    End Enum

    ''' <summary>
    ''' Each field comes from row ConstantHashValue(k) of values at column. An allocationCode in no
    ''' Case list leaves N1, N2, N and the achieved fields as the caller passed them.
    ''' </summary>
    Private Sub ReadInputs(ByRef state As Integer, ByRef mode As Integer, _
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
        ' askd comes from row ConstantHashValue(3). Only ComputePower reads it, and ComputePower
        ' stops unless askd passes both of its bound tests.
        inputs.askd = values(ConstantTable2.ConstantHashValue(3), column)
        inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
        inputs.CalculatedPower = values(ConstantTable2.ConstantHashValue(8), column)
        inputs.askf = values(ConstantTable2.ConstantHashValue(8), column)
        selector = inputs.Allocation
        Select Case selector
            Case 1, 11, 12
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(24), column))
                If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                inputs.N = inputs.N1 + inputs.N2

            ' Codes 0, 2, 10 and 13 take N1 and a multiplier EnteredRatio, and N2 is derived from them.
            Case 0, 2, 10, 13
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.EnteredRatio = values(ConstantTable2.ConstantHashValue(24), column)
                current = inputs.N1
                If current = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                Else
                    ' Example: N1 = 40 and EnteredRatio = 0.5 give temp = 20, N2 = 20, AchievedRatio = 0.5 and N
                    ' = 60.
                    temp = inputs.N1 * inputs.EnteredRatio
                    inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(temp))
                    If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    ' The ratio kept follows the rounded N2: N1 = 9 and EnteredRatio = 0.7 give
                    ' temp = 6.3, N2 = 6 and AchievedRatio = 6 / 9, about 0.667.
                    inputs.AchievedRatio = inputs.N2 / inputs.N1
                End If
                inputs.N = inputs.N1 + inputs.N2

            ' Codes 3 and 14 take the total N, rounded as it is read, and a share EnteredPercentN1 scaled by
            ' ConstantKeyValue(10).
            Case 3, 14
                ' Here rows ConstantHashValue(6) and ConstantHashValue(24) hold a total and a
                ' share, not two counts or a count and a ratio. N skips the lower clamp the other
                ' cases apply.
                inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                inputs.EnteredPercentN1 = values(ConstantTable2.ConstantHashValue(24), column)
                temp = inputs.N
                If temp = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                ElseIf temp = ConstantTable2.ConstantKeyValue(0) Then
                    ' For this N no division happens. EnteredPercentN1 at or above
                    ' ConstantKeyValue(6) puts ConstantKeyValue(0) in N1 and ConstantKeyValue(5)
                    ' in N2; below it the two swap.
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
                    ' N2 is the rest of N, kept non-negative by Math.Abs. AchievedPercentN1 is the share
                    ' recomputed from the rounded N1, so it can differ from EnteredPercentN1.
                    scaled = inputs.N * inputs.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10)
                    rounded = NumericHelpers.RoundHalfAway(scaled)
                    inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(rounded))
                    If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                    ' Since N and N1 are whole, N1 + N2 equals N while N1 is at most N. N = 8 and
                    ' N1 = 11 give N2 = 3, so the counts sum to 14.
                    inputs.N2 = Math.Abs(inputs.N - inputs.N1)
                    inputs.AchievedPercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes the power to inputs.CalculatedPower. Unlike ColumnLimits, it divides efla by degrees instead of
    ''' N1 and subtracts a cross term built from askd.
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.RiskInputs, ByRef settings As PassStructures.BinaryInputSet)
        Dim akl As Double, lead As Double, tc As Double, tem3 As Double, tem2 As Double, _
            tem5 As Double, crossTerm As Double, efla As Double, alfba As Double, rng As Integer
        Dim alfb As Double, zValue As Double, result As Double, tailPower As Double, _
            zLower As Double, zUpper As Double, lowerPart As Double, upperPart As Double
        Dim degrees As Double
        Dim invalid As Integer, invalidD As Integer

        ' ConstantKeyValue(9) stays as the result when any check fails or Sides matches no case.
        inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        ' degrees is computed before the checks so the guard below can test it. N1 = 20 and N2 =
        ' 30 give 50 minus ConstantKeyValue(8), and it later divides efla inside alfba.
        degrees = inputs.N1 + inputs.N2 - ConstantTable2.ConstantKeyValue(8)
        If inputs.NullRatio > ConstantTable2.ConstantKeyValue(5) Then
            ' All conditions are joined by AndAlso, so the first one that fails stops evaluation
            ' and CalculatedPower keeps ConstantKeyValue(9). degrees must reach
            ' ConstantKeyValue(0) before it serves as a divisor.
            If inputs.R1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso _
               inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso _
               degrees >= ConstantTable2.ConstantKeyValue(0) AndAlso inputs.aska > ConstantTable2.ConstantKeyValue(5) Then
                ' The inner If is 1 when aska is below askb and 0 otherwise, and is matched
                ' against ConstantHashValue(0). And evaluates both operands before invalid is
                ' chosen.
                If inputs.askb > ConstantTable2.ConstantKeyValue(5) And _
                   If(Not (inputs.aska >= inputs.askb), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                    invalid = 0
                Else
                    invalid = 1
                End If
                If invalid = 0 AndAlso inputs.askc > ConstantTable2.ConstantKeyValue(5) Then
                    ' askd is tested against ConstantKeyValue(49) and ConstantKeyValue(0).
                    ' invalidD set to 1 skips the rest and leaves CalculatedPower unchanged.
                    If If(Not (inputs.askd >= ConstantTable2.ConstantKeyValue(49)), 1, 0) = ConstantTable2.ConstantHashValue(0) And _
                       If(Not (inputs.askd <= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                        ' Each If gives 0 when its comparison holds and 1 otherwise. invalidD is 0
                        ' only when both results equal ConstantHashValue(0), so askd must meet
                        ' both comparisons at once.
                        invalidD = 0
                    Else
                        invalidD = 1
                    End If
                    If invalidD = 0 Then
                        akl = inputs.aska - inputs.askb
                        ' lead is kept in its own variable because tc and crossTerm both use it.
                        lead = inputs.R1 * inputs.aska - inputs.askc
                        tc = Math.Pow(lead + inputs.askc / inputs.M, ConstantTable2.ConstantKeyValue(8))
                        tem3 = inputs.NullRatio * inputs.NullRatio *
                               Math.Pow(akl + inputs.askb / inputs.M, ConstantTable2.ConstantKeyValue(8))
                        tem2 = inputs.askc * inputs.askc *
                               (inputs.M - ConstantTable2.ConstantKeyValue(0)) / (inputs.M * inputs.M)
                        tem5 = inputs.NullRatio * inputs.NullRatio * inputs.askb * inputs.askb *
                               (inputs.M - ConstantTable2.ConstantKeyValue(0)) / (inputs.M * inputs.M)
                        ' NullRatio = 1, lead = 2, akl = 3 and askd = 0.5 give crossTerm =
                        ' ConstantKeyValue(8) times 1.5.
                        crossTerm = ConstantTable2.ConstantKeyValue(8) * inputs.NullRatio * lead * akl * inputs.askd * inputs.askd
                        ' Subtracting crossTerm can make efla negative, and the Math.Abs calls
                        ' below then use its size. A NaN efla fails the next test and keeps
                        ' ConstantKeyValue(9).
                        efla = ConstantTable2.ConstantKeyValue(8) * (tc + tem3 + tem2 + tem5 - crossTerm)
                        If Math.Sqrt(Math.Abs(efla)) > ConstantTable2.ConstantKeyValue(5) Then
                            ' With R1 = 1.2, NullRatio = 1.0, aska = 2 and efla / degrees = 4,
                            ' alfba is 0.2 * 2 / 2 = 0.2. R1 below NullRatio makes it negative.
                            alfba = (inputs.R1 - inputs.NullRatio) * inputs.aska /
                                    Math.Sqrt(Math.Abs(efla / degrees))
                            rng = settings.Sides
                            ' settings.Sides, offset by ConstantHashValue(1), picks the test. Cases
                            ' 0 and 1 are the one-sided tails, and case 2 is two-sided.
                            Select Case rng - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    ' The critical value sits at the quantile of
                                    ' ConstantKeyValue(0) - Alpha. A larger alfba lowers the CDF
                                    ' term and so raises this power.
                                    alfb = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
                                    zValue = ApproximationMath.StandardNormalQuantile(alfb)
                                    alfb = zValue - alfba
                                    result = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(alfb)
                                    inputs.CalculatedPower = result
                                Case 1
                                    ' This tail uses the Alpha quantile directly, so here a larger
                                    ' alfba lowers the power.
                                    alfb = ApproximationMath.StandardNormalQuantile(inputs.Alpha) - alfba
                                    tailPower = ApproximationMath.StandardNormalCdf(alfb)
                                    inputs.CalculatedPower = tailPower
                                Case 2
                                    alfb = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                                    zLower = ApproximationMath.StandardNormalQuantile(alfb)
                                    alfb = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                                    zUpper = ApproximationMath.StandardNormalQuantile(alfb)
                                    ' Both halves shift by the same alfba. As alfba grows,
                                    ' lowerPart shrinks and upperPart grows.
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
    ''' Fills a fresh stvar so that stvar(i) = strvar(K(i)) for i from ConstantHashValue(0) to nn.
    ''' With K(1) = 4, stvar(1) is strvar(4). Any K(i) outside strvar's bounds throws
    ''' IndexOutOfRangeException, and strvar and K are only read.
    ''' </summary>
    Private Sub ReorderStrings(ByVal nn As Integer, ByVal strvar() As String, _
                        ByVal K() As Integer, ByRef stvar() As String)
        Dim ub As Integer, i As Integer

        ReDim stvar(nn + ConstantTable2.ConstantHashValue(1) - 1)

        ub = nn
        For i = ConstantTable2.ConstantHashValue(0) To ub Step ConstantTable2.ConstantHashValue(1)
            stvar(i) = strvar(K(i))
        Next i
    End Sub
End Module
