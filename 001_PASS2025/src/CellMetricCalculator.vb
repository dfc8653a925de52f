''' <summary>
''' Fills a RiskInputs record from one column of a two-dimensional table of doubles, derives the two
''' group sizes according to an allocation code, and sets Power from F-distribution quantiles and
''' CDFs that ApproximationMath supplies. LoadInputs and CalculatePower share data only through the
''' RiskInputs argument passed ByRef, so CalculatePower works on the N1, N2, M, Alpha, RU and R1
''' values that LoadInputs wrote. Each routine advances through integer state variables: a step
''' stores a successor value and jumps to a dispatch label, where the value is XORed with a
''' ConstantTable2 entry and a Select Case chooses the next step. ReorderLabels builds a fresh
''' string array whose positions are filled from labels through an index array.
''' </summary>
Module CellMetricCalculator
    ''' <summary>
    ''' Reads scalar fields from column `column` of values, where each field has its own first index
    ''' given by ConstantHashValue, then chooses a sample-size block by allocation code. Codes 1, 11
    ''' and 12 read N1 and N2 directly. Codes 0, 2, 10 and 13 read N1 and a size ratio. Codes 3 and
    ''' 14 read a total and a percentage. Codes 4 to 9 leave every sample-size field as it was.
    ''' </summary>
    Private Sub LoadInputs(ByRef row As Integer, ByRef scenario As Integer, ByRef column As Integer, ByRef inputs As PassStructures.RiskInputs, _
                    ByRef values(,) As Double, ByRef allocation As Integer)
        Dim allocationCase As Integer = 0
        Dim groupSize As Double = 0
        Dim workValue As Double = 0
        Dim roundedValue As Double
        Dim scaledValue As Double
        Dim loadState As Integer
        Dim percentState As Integer
        Dim ratioState As Integer
        ' Allocation is stored before the state machine starts because case -172 reads it back
        ' from inputs into allocationCase, which drives the block choice in case -170.
        inputs.Allocation = allocation
        GoTo L1
L0:
        ' Every transition of the load machine passes through here, so a literal assigned in a
        ' case becomes its successor only after this XOR with ConstantHashValue(236).
        loadState = loadState Xor ConstantTable2.ConstantHashValue(236)
        Select Case loadState
            Case -173
                ' RU is the only field here that leaves through L12 instead of setting loadState
                ' inside its case; L12 then resumes the machine.
                inputs.RU = values(ConstantTable2.ConstantHashValue(1), column)
                GoTo L12
            Case -172
                allocationCase = inputs.Allocation
                loadState = HypothesisSolverA.MapCodeToValue(95)
                GoTo L0
            Case -171
                inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
                loadState = -12
                GoTo L0
            Case -170
                ' A code outside all four lists falls through to loadState = -8, and the machine
                ' keeps running without touching the sample sizes.
                Select Case allocationCase
                    Case 0, 2, 10, 13
                        GoTo L3
                    Case 1, 11, 12
                        GoTo L2
                    Case 3, 14
                        GoTo L8
                    ' Codes 4 through 9 jump straight to the end label, so N, N1, N2, Ratio,
                    ' SizeRatio and PercentN1 keep whatever inputs already held.
                    Case 4 To 9
                        GoTo L14
                End Select
                loadState = -8
                GoTo L0
            Case -169
                inputs.Power = values(ConstantTable2.ConstantHashValue(8), column)
                loadState = -5
                GoTo L0
            Case -168
                ' TargetPower and Power are read from the same first index, ConstantHashValue(8),
                ' so both hold the same value for a given column when loading finishes.
                inputs.TargetPower = values(ConstantTable2.ConstantHashValue(8), column)
                loadState = -9
                GoTo L0
            Case -167
                inputs.R1 = values(ConstantTable2.ConstantHashValue(12), column)
                loadState = -10
                GoTo L0
            Case -166
                inputs.M = values(ConstantTable2.ConstantHashValue(7), column)
                loadState = -16
                GoTo L0
            Case -165
                Exit Sub
        End Select
L1:
        ' The starting state comes from SampleSizeCalculator2.SelectConstant(78), so that call and
        ' the XOR at L0 together fix the order in which fields are loaded.
        loadState = SampleSizeCalculator2.SelectConstant(78)
        GoTo L0
L2:
        ' Both group sizes are taken as given: each is rounded through
        ' NumericHelpers.RoundHalfAway and raised to at least ConstantKeyValue(0).
        inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N2 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(24), column))
        If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' N is the plain sum; for example N1 = 10 and N2 = 15, both above the floor, give N = 25.
        inputs.N = inputs.N1 + inputs.N2
        Exit Sub
L3:
        ' N1 is read, rounded and floored as in L2, but the second value is kept as SizeRatio and
        ' N2 is derived from it later.
        inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.SizeRatio = values(ConstantTable2.ConstantHashValue(24), column)
        GoTo L5
L4:
        ' The ratio machine dispatches the same way as the load machine, XORing ratioState with
        ' ConstantHashValue(11).
        ratioState = ratioState Xor ConstantTable2.ConstantHashValue(11)
        Select Case ratioState
            Case -169
                ' Every groupSize except ConstantKeyValue(5) goes to L6. The other cases of this
                ' machine copy N1 into groupSize, set N1, N2 and Ratio to ConstantKeyValue(5), and
                ' reach L7 through case -164.
                If groupSize <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L6
                End If
                ratioState = -6
                GoTo L4
            Case -168
                groupSize = inputs.N1
                ratioState = -10
                GoTo L4
            Case -167
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                ratioState = Support.ValueSource.SeedKey(88)
                GoTo L4
            Case -166
                inputs.Ratio = ConstantTable2.ConstantKeyValue(5)
                ratioState = -3
                GoTo L4
            Case -165
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                ratioState = -8
                GoTo L4
            Case -164
                GoTo L7
        End Select
L5:
        ratioState = SampleSizeCalculator2.SelectConstant(78)
        GoTo L4
L6:
        ' Two values of N1 get preset results instead of a product. ConstantKeyValue(0) picks one
        ' of two fixed splits, depending on whether SizeRatio reaches ConstantKeyValue(0).
        ' ConstantKeyValue(8) gives both groups ConstantKeyValue(8) with Ratio
        ' ConstantKeyValue(0).
        If groupSize = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.SizeRatio >= ConstantTable2.ConstantKeyValue(0) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.Ratio = ConstantTable2.ConstantKeyValue(5)
            Else
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                inputs.Ratio = ConstantTable2.ConstantKeyValue(9)
            End If
        ElseIf groupSize = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(8)
            inputs.N2 = ConstantTable2.ConstantKeyValue(8)
            inputs.Ratio = ConstantTable2.ConstantKeyValue(0)
        Else
            ' Otherwise N2 is N1 times SizeRatio, rounded and made non-negative. For example, N1 =
            ' 20 and SizeRatio = 1.5 give workValue 30, N2 = 30 and Ratio = 30 / 20 = 1.5,
            ' provided 30 clears the floor.
            workValue = inputs.N1 * inputs.SizeRatio
            inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(workValue))
            If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            End If
            ' Ratio comes from the rounded N2, so it can differ from SizeRatio when N1 * SizeRatio
            ' is not whole; the division needs a nonzero N1.
            inputs.Ratio = inputs.N2 / inputs.N1
        End If
L7:
        ' Both the L6 path and case -164 end here, so N equals N1 + N2 whenever the ratio block
        ' finishes through this label.
        inputs.N = inputs.N1 + inputs.N2
        Exit Sub
L8:
        ' For codes 3 and 14, the first value is the total N, and the machine below splits it into
        ' N1 and N2 using a percentage read from the second index.
        inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
        GoTo L10
L9:
        ' The percent machine is dispatched by XOR with ConstantHashValue(236), starting from
        ' ConstantHashValue(31) set at L10.
        percentState = percentState Xor ConstantTable2.ConstantHashValue(236)
        Select Case percentState
            Case 171
                inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
                percentState = 18
                GoTo L9
            Case 172
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                percentState = 8
                GoTo L9
            Case 173
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                percentState = ConstantTable2.ConstantHashValue(67)
                GoTo L9
            Case 174
                workValue = inputs.N
                percentState = 19
                GoTo L9
            Case 175
                inputs.PercentInput = values(ConstantTable2.ConstantHashValue(24), column)
                percentState = 13
                GoTo L9
            Case 176
                ' Totals other than ConstantKeyValue(5) continue at L11. For that total, the other
                ' cases set N1, N2 and PercentN1 to ConstantKeyValue(5) and the machine exits in
                ' case 177.
                If workValue <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L11
                End If
                percentState = 14
                GoTo L9
            Case 177
                Exit Sub
        End Select
L10:
        percentState = ConstantTable2.ConstantHashValue(31)
        GoTo L9
L11:
        ' Totals of ConstantKeyValue(0) and ConstantKeyValue(8) get preset splits and exit before
        ' L13, so PercentN1 becomes a fixed constant instead of N1 / N.
        If workValue = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.PercentInput >= ConstantTable2.ConstantKeyValue(6) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.PercentN1 = ConstantTable2.ConstantKeyValue(10)
                Exit Sub
            End If
            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        If workValue = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(6)
            Exit Sub
        End If
        ' N1 is N times PercentInput divided by ConstantKeyValue(10), rounded; N2 then takes the
        ' remainder of the total.
        scaledValue = inputs.N * inputs.PercentInput / ConstantTable2.ConstantKeyValue(10)
        roundedValue = NumericHelpers.RoundHalfAway(scaledValue)
        inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(roundedValue))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' If the rounded and floored N1 exceeds N, Math.Abs returns N1 - N instead of a negative
        ' N2.
        inputs.N2 = Math.Abs(inputs.N - inputs.N1)
        GoTo L13
L12:
        ' Resumes the load machine after RU is read; -6 passes through the XOR at L0 like every
        ' other successor.
        loadState = -6
        GoTo L0
L13:
        ' PercentN1 is recomputed from the rounded N1, so it gives N1's actual share of N, scaled
        ' by ConstantKeyValue(10), and can differ from PercentInput. N here is none of the three
        ' totals handled earlier.
        inputs.PercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
L14:
    End Sub

    ''' <summary>
    ''' Sets inputs.Power from ApproximationMath F-distribution quantiles and CDFs. Degrees of
    ''' freedom are (M - ConstantKeyValue(0)) times each group size, and critical values are scaled
    ''' by RU / R1. binary.Alternative picks one of three formulas; Power keeps its starting value
    ''' when a guard fails or the alternative matches none.
    ''' </summary>
    Private Sub CalculatePower(ByRef inputs As PassStructures.RiskInputs, ByRef binary As PassStructures.BinaryInputSet)
        Dim method As Integer = 0
        Dim lowerCriticalOneSided As Double = 0
        Dim lowerQuantile As Double = 0
        Dim lowerCritical As Double = 0
        Dim upperCritical As Double = 0
        Dim critical As Double
        Dim probability As Double
        Dim lowerPart As Double
        Dim upperPart As Double
        Dim upperQuantile As Double
        Dim sideState As Integer
        Dim mainState As Integer
        Dim tailState As Integer
        Dim useBoth As Integer
        ' This starting value remains the result whenever any of the nested guards below is false.
        inputs.Power = ConstantTable2.ConstantKeyValue(9)
        If inputs.RU > ConstantTable2.ConstantKeyValue(5) Then
            If inputs.R1 > ConstantTable2.ConstantKeyValue(5) Then
                ' All of these must hold before any F-distribution call: RU and R1 must differ,
                ' Alpha must not be ConstantKeyValue(9), both groups must exceed
                ' ConstantKeyValue(5), and M must reach ConstantKeyValue(8).
                If inputs.RU <> inputs.R1 AndAlso inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.M >= ConstantTable2.ConstantKeyValue(8) Then
                    Dim scale As Double = inputs.M - ConstantTable2.ConstantKeyValue(0)
                    ' Both degrees of freedom share the factor M - ConstantKeyValue(0); for
                    ' example, a factor of 3 with N1 = 10 and N2 = 12 gives degrees1 = 30 and
                    ' degrees2 = 36.
                    Dim degrees1 As Double = scale * inputs.N1
                    Dim degrees2 As Double = scale * inputs.N2
                    GoTo L1
L0:
                    mainState = mainState Xor ConstantTable2.ConstantHashValue(236)
                    Select Case mainState
                        Case 172
                            ' The alternative code is offset by ConstantHashValue(1), so offsets
                            ' 0, 1 and 2 select L2, L3 and L7; any other code stores 13 and the
                            ' machine keeps running.
                            Select Case method - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    GoTo L2
                                Case 1
                                    GoTo L3
                                Case 2
                                    GoTo L7
                            End Select
                            mainState = 13
                            GoTo L0
                        Case 173
                            method = binary.Alternative
                            mainState = 15
                            GoTo L0
                        Case 174
                            Exit Sub
                    End Select
L1:
                    mainState = ConstantTable2.ConstantHashValue(18)
                    GoTo L0
L2:
                    ' L2 evaluates the quantile at Alpha itself and scales it by RU / R1; the CDF
                    ' at that critical value becomes Power.
                    critical = ApproximationMath.FDistributionQuantile(inputs.Alpha, degrees1, degrees2) * inputs.RU / inputs.R1
                    If critical > ConstantTable2.ConstantKeyValue(5) Then
                        inputs.Power = ApproximationMath.FDistributionCdf(critical, degrees1, degrees2)
                        Exit Sub
                    End If
                    ' A critical value not above ConstantKeyValue(5) gives power
                    ' ConstantKeyValue(5) without calling FDistributionCdf.
                    inputs.Power = ConstantTable2.ConstantKeyValue(5)
                    Exit Sub
L3:
                    ' L3 evaluates the quantile at ConstantKeyValue(0) - Alpha instead of at
                    ' Alpha, and case -163 then reports the CDF complement.
                    probability = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
                    GoTo L5
L4:
                    tailState = tailState Xor ConstantTable2.ConstantHashValue(52)
                    Select Case tailState
                        Case -165
                            ' A critical value not above ConstantKeyValue(5) goes to L6, which
                            ' fixes Power at ConstantKeyValue(5) without calling the CDF.
                            If Not (lowerCriticalOneSided > ConstantTable2.ConstantKeyValue(5)) Then
                                GoTo L6
                            End If
                            tailState = -16
                            GoTo L4
                        Case -164
                            lowerCriticalOneSided = ApproximationMath.FDistributionQuantile(probability, degrees1, degrees2) * inputs.RU / inputs.R1
                            tailState = -10
                            GoTo L4
                        Case -163
                            ' This branch reports ConstantKeyValue(0) minus FDistributionCdf at
                            ' the critical value.
                            inputs.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(lowerCriticalOneSided, degrees1, degrees2)
                            tailState = -13
                            GoTo L4
                        Case -162
                            Exit Sub
                    End Select
L5:
                    tailState = Support.ValueSource.SeedKey(83)
                    GoTo L4
L6:
                    inputs.Power = ConstantTable2.ConstantKeyValue(5)
                    Exit Sub
L7:
                    ' L7 divides Alpha by ConstantKeyValue(8) across two tails: one quantile uses
                    ' Alpha / ConstantKeyValue(8) and the other uses ConstantKeyValue(0) minus
                    ' that amount.
                    probability = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                    GoTo L9
L8:
                    sideState = sideState Xor ConstantTable2.ConstantHashValue(116)
                    Select Case sideState
                        Case 166
                            ' lowerQuantile and upperQuantile both read the shared probability
                            ' variable, so case 168 has to run between cases 166 and 167, or the
                            ' two quantiles would come out equal.
                            lowerQuantile = ApproximationMath.FDistributionQuantile(probability, degrees1, degrees2)
                            sideState = 8
                            GoTo L8
                        Case 167
                            upperQuantile = ApproximationMath.FDistributionQuantile(probability, degrees1, degrees2)
                            lowerCritical = lowerQuantile * inputs.RU / inputs.R1
                            upperCritical = upperQuantile * inputs.RU / inputs.R1
                            sideState = 9
                            GoTo L8
                        Case 168
                            probability = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                            sideState = ConstantTable2.ConstantHashValue(6)
                            GoTo L8
                        Case 169
                            ' The two-part sum needs both scaled critical values above
                            ' ConstantKeyValue(5); otherwise L10 sets useBoth to 1 and Power
                            ' becomes ConstantKeyValue(5).
                            If Not (upperCritical > ConstantTable2.ConstantKeyValue(5) And lowerCritical > ConstantTable2.ConstantKeyValue(5)) Then
                                GoTo L10
                            End If
                            sideState = 10
                            GoTo L8
                        Case 170
                            useBoth = 0
                            GoTo L11
                    End Select
L9:
                    sideState = ConstantTable2.ConstantHashValue(8)
                    GoTo L8
L10:
                    useBoth = 1
L11:
                    ' useBoth is 0 only on the path through case 170, that is, after both critical
                    ' values passed the check in case 169.
                    If useBoth = 0 Then
                        ' Power adds FDistributionCdf at the lower critical value to the
                        ' complement at the upper one.
                        lowerPart = ApproximationMath.FDistributionCdf(lowerCritical, degrees1, degrees2)
                        upperPart = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(upperCritical, degrees1, degrees2)
                        inputs.Power = lowerPart + upperPart
                        Exit Sub
                    End If
                    inputs.Power = ConstantTable2.ConstantKeyValue(5)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds result so that result(i) = labels(order(i)) for i from ConstantHashValue(0) through
    ''' count. order needs an entry for each such i, and every entry must be a valid labels index,
    ''' or the access throws IndexOutOfRangeException. For example, order(i) = 2 places labels(2) at
    ''' result(i).
    ''' </summary>
    Private Sub ReorderLabels(ByVal count As Integer, ByVal labels() As String, ByVal order() As Integer, ByRef result() As String)
        Dim lastIndex As Integer = 0
        Dim index As Integer = 0
        Dim loopState As Integer
        Dim branchState As Integer
        Dim dispatchState As Integer

        ' ReDim without Preserve allocates a new array, so whatever the caller passed in result is
        ' replaced, not filled.
        ReDim result(count + ConstantTable2.ConstantHashValue(1) - 1)
        GoTo L6
L0:
        ' Three state variables interlock: loopState picks the copy step, branchState picks which
        ' label L5, L6 or L7 runs, and dispatchState chooses between them, each XORed with its own
        ' ConstantHashValue entry.
        loopState = loopState Xor ConstantTable2.ConstantHashValue(11)
        GoTo L4
L1:
        branchState = branchState Xor ConstantTable2.ConstantHashValue(218)
        GoTo L3
L2:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(53)
        Select Case dispatchState
            Case 161
                GoTo L4
            Case 162
                Select Case branchState
                    Case 171
                        GoTo L5
                    Case 172
                        GoTo L6
                    Case 173
                        GoTo L7
                End Select
                dispatchState = 15
                GoTo L2
            Case 163
                GoTo L1
        End Select
L3:
        dispatchState = ConstantTable2.ConstantHashValue(31)
        GoTo L2
L4:
        branchState = ConstantTable2.ConstantHashValue(1)
        dispatchState = 13
        GoTo L2
L5:
        ' Case 170 sets the inclusive upper bound, case 171 sets the start index and case 172 runs
        ' the copy; any other loopState stores 6 in branchState and returns to the branch machine.
        Select Case loopState
            Case 170
                lastIndex = count
                loopState = 10
                GoTo L0
            Case 171
                index = ConstantTable2.ConstantHashValue(0)
                loopState = 13
                GoTo L0
            Case 172
                ' The comparison is inclusive, so result(count) is written as well as the lower
                ' positions.
                Do While index <= lastIndex
                    result(index) = labels(order(index))
                    index = index + ConstantTable2.ConstantHashValue(1)
                Loop
                Exit Sub
            Case Else
                branchState = 6
                GoTo L1
        End Select
L6:
        loopState = ConstantTable2.ConstantHashValue(3)
        branchState = 7
        GoTo L1
L7:
        GoTo L0
    End Sub

    ''' <summary>
    ''' Integer names for field positions; 9 and 10 have no member, and Eleven is declared after R
    ''' although its value is smaller.
    ''' </summary>
    Private Enum CellFieldIndex As Integer
        Zero = 0
        One = 1
        Two = 2
        R1 = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Eight = 8
        Twelve = 12
        R = 13
        Eleven = 11
    End Enum
End Module
