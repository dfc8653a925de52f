''' <summary>
''' Reads one scenario's risk inputs from a values matrix and computes a power value from standard
''' normal quantiles and CDF values. LoadInputs copies one scenario column of values into the ByRef
''' RiskInputs structure, taking each row through ConstantTable2.ConstantHashValue. It then derives
''' N1, N2 and N according to the allocation code. ComputePower reads those same fields plus the
''' settings' test type and replaces PowerValue only when every guard passes, so LoadInputs must
''' fill the structure first. ReorderLabels stands apart and permutes a label array through an index
''' array.
''' </summary>
Module CurveSolver3

    ''' <summary>
    ''' values is indexed as (row, scenario), so scenario must be a valid column and every
    ''' ConstantHashValue row used here a valid row. All results are written into the caller's
    ''' inputs structure.
    ''' </summary>
    Private Sub LoadInputs(ByRef rowIndex As Integer, ByRef pageIndex As Integer, ByRef scenario As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef values(,) As Double, ByRef allocation As Integer)
        Dim allocationType As Integer
        inputs.Allocation = allocation
        inputs.M = values(ConstantTable2.ConstantHashValue(7), scenario)
        inputs.R0 = values(ConstantTable2.ConstantHashValue(1), scenario)
        inputs.R1 = values(ConstantTable2.ConstantHashValue(2), scenario)
        inputs.TermA = values(ConstantTable2.ConstantHashValue(12), scenario)
        inputs.TermB = values(ConstantTable2.ConstantHashValue(4), scenario)
        inputs.TermC = values(ConstantTable2.ConstantHashValue(25), scenario)
        inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), scenario)
        ' PowerValue and PowerTarget come from the same row, so PowerValue holds the target until
        ' ComputePower overwrites it.
        inputs.PowerValue = values(ConstantTable2.ConstantHashValue(8), scenario)
        inputs.PowerTarget = values(ConstantTable2.ConstantHashValue(8), scenario)
        allocationType = inputs.Allocation
        ' Codes 0, 2, 10 and 13 derive N2 from a ratio, codes 1, 11 and 12 read both sizes, and
        ' codes 3 and 14 split a total by a percentage. Any other code leaves N1, N2, N and the
        ' ratio and percent fields as the structure already held them.
        Select Case allocationType
            Case 0, 2, 10, 13
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), scenario))
                ' N1 is rounded and then clamped up to ConstantKeyValue(0), so it is never below
                ' that floor.
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Row ConstantHashValue(24) means a size ratio here. It is read as N2 under codes
                ' 1, 11 and 12 and as a percentage under 3 and 14, so its meaning depends on the
                ' allocation code.
                inputs.SizeRatio = values(ConstantTable2.ConstantHashValue(24), scenario)
                ' When N1 equals ConstantKeyValue(5), both sizes and the ratio are set to that
                ' value, so the division below runs only for other N1 values.
                Select Case inputs.N1
                    Case ConstantTable2.ConstantKeyValue(5)
                        inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                        inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                        inputs.RatioResult = ConstantTable2.ConstantKeyValue(5)
                    Case Else
                        ' Example: N1 = 40 (not caught by the equality arm) and SizeRatio 1.5 give
                        ' N2 = 60, RatioResult 1.5 and N = 100. Math.Abs turns a size from a
                        ' negative ratio positive before the floor check.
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
                ' The second size is read directly, rounded and floored like N1, and no ratio is
                ' computed on this path.
                inputs.N2 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(24), scenario))
                If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.N = inputs.N1 + inputs.N2
            Case 3, 14
                ' N is rounded as it is read, so the Select Case below compares the rounded value.
                inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), scenario))
                inputs.PercentInput = values(ConstantTable2.ConstantHashValue(24), scenario)
                ' Select Case takes the first matching arm, so if any of these ConstantKeyValue
                ' keys were equal, the earlier arm would win. Only totals matching none of them
                ' reach the general split.
                Select Case inputs.N
                    Case ConstantTable2.ConstantKeyValue(5)
                        inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                        inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                        inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
                    Case ConstantTable2.ConstantKeyValue(0)
                        ' For this total, PercentInput compared with ConstantKeyValue(6) decides
                        ' which of N1 and N2 receives ConstantKeyValue(0) and which receives
                        ' ConstantKeyValue(5).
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
                        ' N1 is the rounded share N * PercentInput / ConstantKeyValue(10). N2
                        ' takes the rest as an absolute difference, so it stays non-negative even
                        ' when N1 exceeds N.
                        inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(inputs.N * inputs.PercentInput / ConstantTable2.ConstantKeyValue(10))))
                        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                        End If
                        inputs.N2 = Math.Abs(inputs.N - inputs.N1)
                        ' PercentN1 is recomputed from the rounded N1, so it can differ slightly
                        ' from PercentInput.
                        inputs.PercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' PowerValue is reset to ConstantKeyValue(9) first. That value remains when any guard fails,
    ''' when the variance root is too small, or when the test type matches no arm.
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.RiskInputs, ByRef settings As PassStructures.BinaryInputSet)
        Dim termA, termB, termC, termD, varianceSum, shift As Double
        Dim testType As Integer
        Dim zCritical, tailValue, zLower, zUpper, lowerTail, upperTail As Double
        inputs.PowerValue = ConstantTable2.ConstantKeyValue(9)
        If inputs.R0 > ConstantTable2.ConstantKeyValue(5) Then
            If inputs.R1 > ConstantTable2.ConstantKeyValue(5) Then
                ' Every size, rate and term must exceed ConstantKeyValue(5), and M must reach
                ' ConstantKeyValue(8), before any division by M, N1 or M - ConstantKeyValue(0)
                ' happens below.
                If inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.M >= ConstantTable2.ConstantKeyValue(8) AndAlso inputs.TermA > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.TermB > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.TermC > ConstantTable2.ConstantKeyValue(5) Then
                    ' The variance is built from four parts. Two are squared mixes of the rates
                    ' with TermA and the M-scaled TermC or TermB. The other two are the squared
                    ' TermC and R0-weighted TermB, each divided by M * M * (M -
                    ' ConstantKeyValue(0)).
                    termA = (inputs.R1 * inputs.TermA + inputs.TermC / inputs.M) ^ ConstantTable2.ConstantKeyValue(8)
                    termB = inputs.R0 * inputs.R0 * (inputs.TermA + inputs.TermB / inputs.M) ^ ConstantTable2.ConstantKeyValue(8)
                    termC = inputs.TermC * inputs.TermC / (inputs.M * inputs.M * (inputs.M - ConstantTable2.ConstantKeyValue(0)))
                    termD = inputs.R0 * inputs.R0 * inputs.TermB * inputs.TermB / (inputs.M * inputs.M * (inputs.M - ConstantTable2.ConstantKeyValue(0)))
                    varianceSum = ConstantTable2.ConstantKeyValue(8) * (termA + termB + termC + termD)
                    If Math.Sqrt(Math.Abs(varianceSum)) > ConstantTable2.ConstantKeyValue(5) Then
                        ' The shift is the rate gap times TermA, divided by Sqrt(|varianceSum /
                        ' N1|). Math.Abs keeps Sqrt from returning NaN when the sum is negative.
                        shift = (inputs.R1 - inputs.R0) * inputs.TermA / Math.Sqrt(Math.Abs(varianceSum / inputs.N1))
                        testType = settings.TestType
                        ' Test types are offset by ConstantHashValue(1). Arm 0 uses the quantile
                        ' at ConstantKeyValue(0) - Alpha and the upper tail. Arm 1 uses the lower
                        ' tail at the Alpha quantile. Arm 2 splits Alpha by ConstantKeyValue(8)
                        ' between both tails and adds the two tail probabilities.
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
    ''' The caller's result array is replaced with a new one. The loop runs from
    ''' ConstantHashValue(0) through count inclusive, so order needs an entry at each of those
    ''' indices and each entry must index source; otherwise an IndexOutOfRangeException is thrown.
    ''' Example: source {"x","y","z"} and order {2,0,1} put "z", "x", "y" at positions 0, 1 and 2
    ''' when the loop covers them.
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
    Private Enum ParamFieldA As Integer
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
