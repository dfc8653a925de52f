''' <summary>
''' Reads one scenario's risk inputs and computes a power value from standard normal quantiles and
''' CDF values, with R0 held at ConstantKeyValue(0) and a total term split into parts. LoadInputs
''' fills the ByRef RiskInputs structure from one scenario column of values and derives N1, N2 and N
''' from the allocation code. ComputePower needs those fields and the settings' test type, and it
''' writes PowerValue only when every guard and the TermB-versus-TermTotal check pass. ReorderLabels
''' stands apart and permutes labels through an index array.
''' </summary>
Module CurveSolverAlt

    ''' <summary>
    ''' values is indexed as (row, scenario), so scenario must be a valid column and every
    ''' ConstantHashValue row a valid row. Results are written into the caller's inputs structure.
    ''' </summary>
    Private Sub LoadInputs(ByRef rowIndex As Integer, ByRef pageIndex As Integer, ByRef scenario As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef values(,) As Double, ByRef allocation As Integer)
        Dim allocationType As Integer
        inputs.Allocation = allocation
        inputs.M = values(ConstantTable2.ConstantHashValue(7), scenario)
        ' R0 is fixed rather than read from values, and row ConstantHashValue(12) fills TermTotal.
        inputs.R0 = ConstantTable2.ConstantKeyValue(0)
        inputs.R1 = values(ConstantTable2.ConstantHashValue(2), scenario)
        inputs.TermTotal = values(ConstantTable2.ConstantHashValue(12), scenario)
        inputs.TermB = values(ConstantTable2.ConstantHashValue(4), scenario)
        inputs.TermC = values(ConstantTable2.ConstantHashValue(25), scenario)
        inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), scenario)
        ' PowerValue starts as the same value as PowerTarget until ComputePower replaces it.
        inputs.PowerValue = values(ConstantTable2.ConstantHashValue(8), scenario)
        inputs.PowerTarget = values(ConstantTable2.ConstantHashValue(8), scenario)
        allocationType = inputs.Allocation
        ' Codes 0, 2, 10 and 13 derive N2 from a ratio, codes 1, 11 and 12 read both sizes, and
        ' codes 3 and 14 split a total. Any other code leaves N1, N2, N and the ratio and percent
        ' fields unchanged.
        Select Case allocationType
            Case 0, 2, 10, 13
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), scenario))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.SizeRatio = values(ConstantTable2.ConstantHashValue(24), scenario)
                ' Equality with ConstantKeyValue(5) sets both sizes and the ratio to that value,
                ' which keeps the division below away from that N1.
                Select Case inputs.N1
                    Case ConstantTable2.ConstantKeyValue(5)
                        inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                        inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                        inputs.RatioResult = ConstantTable2.ConstantKeyValue(5)
                    Case Else
                        ' Example: N1 = 40 and SizeRatio 1.5 give N2 = 60, RatioResult 1.5 and N =
                        ' 100. A negative ratio is made positive by Math.Abs before the floor
                        ' check.
                        inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(inputs.N1 * inputs.SizeRatio))
                        If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                        End If
                        inputs.RatioResult = inputs.N2 / inputs.N1
                End Select
                inputs.N = inputs.N1 + inputs.N2
            Case 1, 11, 12
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), scenario))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Row ConstantHashValue(24) is the second size here, rounded and floored like N1,
                ' with no ratio computed.
                inputs.N2 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(24), scenario))
                If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.N = inputs.N1 + inputs.N2
            Case 3, 14
                ' N is rounded as it is read, so the Select Case below compares the rounded value.
                inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), scenario))
                inputs.PercentInput = values(ConstantTable2.ConstantHashValue(24), scenario)
                ' The first matching arm wins, and only totals matching none of these
                ' ConstantKeyValue keys reach the general percentage split.
                Select Case inputs.N
                    Case ConstantTable2.ConstantKeyValue(5)
                        inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                        inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                        inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
                    Case ConstantTable2.ConstantKeyValue(0)
                        If inputs.PercentInput >= ConstantTable2.ConstantKeyValue(6) Then
                            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                            inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(10)
                        Else
                            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
                        End If
                    Case ConstantTable2.ConstantKeyValue(8)
                        inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                        inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                        inputs.PercentN1 = ConstantTable2.ConstantKeyValue(6)
                    Case Else
                        ' N1 is the rounded share N * PercentInput / ConstantKeyValue(10). N2 is
                        ' the absolute remainder, and PercentN1 is recomputed from the rounded N1.
                        inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(inputs.N * inputs.PercentInput / ConstantTable2.ConstantKeyValue(10))))
                        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                        End If
                        inputs.N2 = Math.Abs(inputs.N - inputs.N1)
                        inputs.PercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' PowerValue defaults to ConstantKeyValue(9), which remains when a guard fails, the variance
    ''' root is too small, or no test-type arm matches.
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.RiskInputs, ByRef settings As PassStructures.BinaryInputSet)
        Dim difference, termA, termB, termC, termD, varianceSum, shift As Double
        Dim testType As Integer
        Dim zCritical, tailValue, zLower, zUpper, lowerTail, upperTail As Double
        inputs.PowerValue = ConstantTable2.ConstantKeyValue(9)
        ' R0 is forced to ConstantKeyValue(0) here as well, so the caller's R0 never affects the
        ' result, and the outer test depends only on constants.
        inputs.R0 = ConstantTable2.ConstantKeyValue(0)
        If inputs.R0 > ConstantTable2.ConstantKeyValue(5) Then
            ' TermTotal, rather than TermB or TermC, is checked here. Those two are checked in the
            ' shape test below.
            If inputs.R1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.M >= ConstantTable2.ConstantKeyValue(8) AndAlso inputs.TermTotal > ConstantTable2.ConstantKeyValue(5) Then
                Dim shapeFlag As Integer
                ' The If expression yields 1 when TermTotal is below TermB and 0 otherwise, and
                ' that result is compared with ConstantHashValue(0). Because this is And, not
                ' AndAlso, both sides are always evaluated.
                If inputs.TermB > ConstantTable2.ConstantKeyValue(5) And If(Not (inputs.TermTotal >= inputs.TermB), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                    shapeFlag = 0
                Else
                    shapeFlag = 1
                End If
                ' TermC must also exceed ConstantKeyValue(5); if it does not, or the shape test
                ' fails, PowerValue keeps its default.
                If shapeFlag = 0 AndAlso inputs.TermC > ConstantTable2.ConstantKeyValue(5) Then
                    ' The difference is the part of TermTotal left after TermB, and it is used in
                    ' the R0 variance term.
                    difference = inputs.TermTotal - inputs.TermB
                    ' The R1 term subtracts TermC from R1 * TermTotal before adding TermC / M.
                    termA = (inputs.R1 * inputs.TermTotal - inputs.TermC + inputs.TermC / inputs.M) ^ ConstantTable2.ConstantKeyValue(8)
                    termB = inputs.R0 * inputs.R0 * (difference + inputs.TermB / inputs.M) ^ ConstantTable2.ConstantKeyValue(8)
                    ' These two terms multiply by (M - ConstantKeyValue(0)) and divide by M * M,
                    ' so M must reach ConstantKeyValue(8) as guarded.
                    termC = inputs.TermC * inputs.TermC * (inputs.M - ConstantTable2.ConstantKeyValue(0)) / (inputs.M * inputs.M)
                    termD = inputs.R0 * inputs.R0 * inputs.TermB * inputs.TermB * (inputs.M - ConstantTable2.ConstantKeyValue(0)) / (inputs.M * inputs.M)
                    varianceSum = ConstantTable2.ConstantKeyValue(8) * (termA + termB + termC + termD)
                    If Math.Sqrt(Math.Abs(varianceSum)) > ConstantTable2.ConstantKeyValue(5) Then
                        ' The rate gap is scaled by TermTotal and divided by Sqrt(|varianceSum /
                        ' N1|). Math.Abs prevents NaN from a negative sum.
                        shift = (inputs.R1 - inputs.R0) * inputs.TermTotal / Math.Sqrt(Math.Abs(varianceSum / inputs.N1))
                        testType = settings.TestType
                        ' Test types are offset by ConstantHashValue(1). Arm 0 uses the upper
                        ' tail, arm 1 the lower tail at the Alpha quantile, and arm 2 splits Alpha
                        ' by ConstantKeyValue(8) between both tails and adds them.
                        Select Case testType - ConstantTable2.ConstantHashValue(1)
                            Case 0
                                zCritical = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - inputs.Alpha)
                                tailValue = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zCritical - shift)
                                inputs.PowerValue = tailValue
                            Case 1
                                inputs.PowerValue = ApproximationMath.StandardNormalCdf(ApproximationMath.StandardNormalQuantile(inputs.Alpha) - shift)
                            Case 2
                                zLower = ApproximationMath.StandardNormalQuantile(inputs.Alpha / ConstantTable2.ConstantKeyValue(8))
                                zUpper = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8))
                                lowerTail = ApproximationMath.StandardNormalCdf(zLower - shift)
                                upperTail = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zUpper - shift)
                                inputs.PowerValue = lowerTail + upperTail
                        End Select
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A new result array replaces the caller's array. The loop covers ConstantHashValue(0) through
    ''' count inclusive, so order needs an entry at each of those indices and each entry must index
    ''' source.
    ''' </summary>
    Private Sub ReorderLabels(ByVal count As Integer, ByVal source() As String, ByVal order() As Integer, ByRef result() As String)
        Dim lastIndex As Integer, index As Integer
        result = New String(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        lastIndex = count
        For index = ConstantTable2.ConstantHashValue(0) To lastIndex Step ConstantTable2.ConstantHashValue(1)
            result(index) = source(order(index))
        Next
    End Sub

    ''' <summary>
    ''' Members run consecutively from 0 to 13, giving each named field a fixed integer. The enum is
    ''' private to this module.
    ''' </summary>
    Private Enum ParamFieldB As Integer
        Origin = 0
        Unit = 1
        R1 = 2
        Ratio = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Limit = 8
        Bound = 9
        Span = 10
        Depth = 11
        Height = 12
        Radius = 13
    End Enum

End Module
