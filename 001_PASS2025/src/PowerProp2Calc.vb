''' <summary>
''' Computes a probability and its complement using ApproximationMath's squared-multiple-correlation
''' inverse CDF and CDF, and loads the inputs from one column of a value matrix. LoadParameters
''' fills a PassProp2Type record from column J: the R2 entries, NumVars, NumDF, N, Alpha, Power and
''' Beta. ComputePower reads N, NumVars, R2 and Alpha from such a record and returns its answer in
''' the ByRef Alpha and Beta. It acts only for ModelType 0, and it picks one of two routes by
''' comparing the two R2 entries. Loops that XOR a case variable with ConstantTable2 entries set the
''' order of steps.
''' </summary>
Module PowerProp2Calc
    ''' <summary>
    ''' For any ModelType other than 0 nothing is assigned, so Alpha and Beta come back holding
    ''' whatever the caller passed in.
    ''' </summary>
    Private Sub ComputePower(ByRef Alpha As Double, ByRef Beta As Double, ByRef TTTE As PowerTypes.PassProp2Type)
        Dim Alpha3 As Double
        Dim Alpha4 As Double
        If TTTE.ModelType = 0 Then
            ' dfDiff is N minus the second NumVars entry. CInt later rounds it to the nearest
            ' integer for each distribution call, and throws OverflowException outside the Integer
            ' range.
            Dim dfDiff As Double = TTTE.N - TTTE.NumVars(ConstantTable2.ConstantHashValue(1))
            Dim Alpha5 As Double
            Dim outerState As Integer = ConstantTable2.ConstantHashValue(0)
            Do
                outerState = outerState Xor ConstantTable2.ConstantHashValue(218)
                Select Case outerState
                    Case 170
                        ' When dfDiff is below the first NumVars entry plus ConstantHashValue(1),
                        ' fixed Alpha and Beta are stored and the method returns without calling
                        ' any distribution.
                        If Not (dfDiff >= TTTE.NumVars(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1)) Then
                            Alpha = ConstantTable2.ConstantKeyValue(0)
                            Beta = ConstantTable2.ConstantKeyValue(5)
                            Return
                        End If
                        outerState = 1
                    Case 171
                        ' If the second R2 exceeds the first, or either is NaN, the loop exits to
                        ' the route that follows it. Otherwise case 173 runs its own route and
                        ' returns from inside.
                        If Not (TTTE.R2(ConstantTable2.ConstantHashValue(1)) <= TTTE.R2(ConstantTable2.ConstantHashValue(0))) Then
                            Exit Do
                        End If
                        outerState = 6
                    Case 172
                        ' Alpha3 is the complement of TTTE.Alpha against ConstantKeyValue(0), and
                        ' it must be set before Alpha4 uses it.
                        Alpha3 = ConstantTable2.ConstantKeyValue(0) - TTTE.Alpha
                        outerState = ConstantTable2.ConstantHashValue(6)
                    Case 173
                        Dim innerState As Integer = SampleSizeCalculator2.SelectConstant(71)
                        Do
                            innerState = innerState Xor ConstantTable2.ConstantHashValue(633)
                            Select Case innerState
                                Case -171
                                    ' The critical value Alpha4 comes from the inverse CDF at
                                    ' Alpha3 under the second R2. Alpha then evaluates the CDF at
                                    ' Alpha4 under the first R2, so one R2 fixes the cut-off and
                                    ' the other gives the probability.
                                    Alpha4 = ApproximationMath.SquaredMultipleCorrelationInverseCdf(Alpha3, CInt(dfDiff), TTTE.NumVars(ConstantTable2.ConstantHashValue(0)), TTTE.R2(ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
                                    innerState = -17
                                Case -170
                                    Alpha = ApproximationMath.SquaredMultipleCorrelationCdf(CInt(dfDiff), TTTE.NumVars(ConstantTable2.ConstantHashValue(0)), Alpha4, TTTE.R2(ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
                                    innerState = -32
                                Case -169
                                    Beta = ConstantTable2.ConstantKeyValue(0) - Alpha
                                    innerState = -18
                                Case -168
                                    ' A second bound: dfDiff minus the first NumVars entry must
                                    ' exceed ConstantKeyValue(0). Otherwise the same fixed Alpha
                                    ' and Beta are returned.
                                    If Not (dfDiff - TTTE.NumVars(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(0)) Then
                                        Alpha = ConstantTable2.ConstantKeyValue(0)
                                        Beta = ConstantTable2.ConstantKeyValue(5)
                                        Return
                                    End If
                                    innerState = TrialBoundsThree.GetCaseValue(103)
                                Case -167
                                    Return
                                Case Else
                                    innerState = SampleSizeCalculator2.SelectConstant(71)
                            End Select
                        Loop
                    Case Else
                        outerState = ConstantTable2.ConstantHashValue(0)
                End Select
            Loop
            ' This route feeds TTTE.Alpha itself to the inverse CDF and returns the complement of
            ' the CDF at Alpha5, while the route above complements Alpha first and uses the CDF
            ' directly. Alpha5 is computed before the loop, so its call runs even when the bound
            ' below then returns fixed values.
            Alpha5 = ApproximationMath.SquaredMultipleCorrelationInverseCdf(TTTE.Alpha, CInt(dfDiff), TTTE.NumVars(ConstantTable2.ConstantHashValue(0)), TTTE.R2(ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
            Dim selector As Integer = SampleSizeCalculator2.SelectConstant(70)
            Do
                selector = selector Xor ConstantTable2.ConstantHashValue(61)
                Select Case selector
                    Case -179
                        ' Beta is the complement of Alpha, so it must follow the step that sets
                        ' Alpha.
                        Beta = ConstantTable2.ConstantKeyValue(0) - Alpha
                        selector = -31
                    Case -178
                        Alpha = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.SquaredMultipleCorrelationCdf(CInt(dfDiff), TTTE.NumVars(ConstantTable2.ConstantHashValue(0)), Alpha5, TTTE.R2(ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
                        selector = TrialBoundsThree.GetCaseValue(87)
                    Case -177
                        If Not (dfDiff - TTTE.NumVars(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(0)) Then
                            Alpha = ConstantTable2.ConstantKeyValue(0)
                            Beta = ConstantTable2.ConstantKeyValue(5)
                            Return
                        End If
                        selector = -1
                    Case -176
                        Return
                    Case Else
                        selector = SampleSizeCalculator2.SelectConstant(70)
                End Select
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Fills TTTE from column J of Values. It reads the first R2, Alpha, N and Power; puts fixed
    ''' table values into both NumVars entries and the second R2; and derives NumDF and Beta. Alpha
    ''' and N come back as ConstantKeyValue(9), and RowCount and RowNumber as ConstantHashValue(0).
    ''' </summary>
    Private Sub LoadParameters(ByRef RowCount As Integer, ByRef RowNumber As Integer, ByRef J As Integer, ByRef N As Double, ByRef Alpha As Double, ByRef Values As Double(,), ByRef TTTE As PowerTypes.PassProp2Type)
        Dim state As Integer
        Dim branch As Integer
        Dim selector As Integer
        RowCount = ConstantTable2.ConstantHashValue(0)
        ' Case 6 seeds state and branch. Cases 1 to 4 and 8 re-key branch or selector until case 2
        ' sends control to case 5. Case 5 performs one assignment chosen by state and then re-keys
        ' state through case 0.
        Dim target As Integer = 6
        Do
            Select Case target
                Case 0
                    state = state Xor ConstantTable2.ConstantHashValue(191)
                    target = 4
                Case 1
                    branch = branch Xor ConstantTable2.ConstantHashValue(218)
                    target = 3
                Case 2
                    selector = selector Xor ConstantTable2.ConstantHashValue(61)
                    Select Case selector
                        Case -177
                            Select Case branch
                                Case 173
                                    target = 5
                                Case 174
                                    target = 6
                                Case 175
                                    target = 0
                                Case Else
                                    target = 8
                            End Select
                        Case -176
                            target = 4
                        Case -175
                            target = 1
                        Case Else
                            target = 3
                    End Select
                Case 3
                    selector = SampleSizeCalculator2.SelectConstant(70)
                    target = 2
                Case 4
                    branch = ConstantTable2.ConstantHashValue(6)
                    selector = -32
                    target = 2
                Case 5
                    target = 0
                    Select Case state
                        Case 173
                            Alpha = ConstantTable2.ConstantKeyValue(9)
                            state = 13
                        Case 174
                            TTTE.R2(ConstantTable2.ConstantHashValue(0)) = Values(ConstantTable2.ConstantHashValue(7), J)
                            state = 3
                        Case 175
                            TTTE.Alpha = Values(ConstantTable2.ConstantHashValue(12), J)
                            state = 26
                        Case 176
                            N = ConstantTable2.ConstantKeyValue(9)
                            state = 25
                        Case 177
                            TTTE.NumVars(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(1)
                            state = ConstantTable2.ConstantHashValue(8)
                        Case 178
                            ' NumDF adds both NumVars entries and ConstantKeyValue(0), so both
                            ' NumVars steps must have run before it.
                            TTTE.NumDF = TTTE.NumVars(ConstantTable2.ConstantHashValue(0)) + TTTE.NumVars(ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantKeyValue(0)
                            state = 4
                        Case 179
                            TTTE.NumVars(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(0)
                            state = 5
                        Case 180
                            TTTE.N = Values(ConstantTable2.ConstantHashValue(2), J)
                            state = 27
                        Case 181
                            ' Beta is derived from Power, so the step that reads Power from the
                            ' column must come first.
                            TTTE.Beta = ConstantTable2.ConstantKeyValue(0) - TTTE.Power
                            state = 0
                        Case 182
                            TTTE.Power = Values(ConstantTable2.ConstantHashValue(1), J)
                            state = 1
                        Case 183
                            TTTE.R2(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(5)
                            state = 7
                        Case 184
                            RowNumber = ConstantTable2.ConstantHashValue(0)
                            state = 2
                        Case 185
                            Return
                        Case Else
                            ' An unmatched state does not stop the loop: it re-keys branch and
                            ' goes round again until case 185 returns.
                            branch = 4
                            target = 1
                    End Select
                Case 6
                    state = ConstantTable2.ConstantHashValue(31)
                    branch = 5
                    target = 1
                Case 8
                    selector = -31
                    target = 2
            End Select
        Loop
    End Sub

    Private Enum PropParamIndex As Integer
        Test = 0
        Power = 1
        N = 2
        Alpha = 3
        Beta = 4
    End Enum

End Module
