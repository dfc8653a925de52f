''' <summary>
''' Computes a probability and its complement through ApproximationMath's
''' squared-multiple-correlation inverse CDF and CDF, with the inputs taken from one column of a
''' value matrix. LoadParameters fills a PassProp2Type record with both R2 entries, N, Alpha and
''' Power from column J, fixed NumVars entries, a derived NumDF and Beta. ComputePower uses N,
''' NumVars, R2 and Alpha from that kind of record and writes its result only to the ByRef Alpha and
''' Beta. It works only when ModelType is 0 and picks one of two quantile-then-CDF routes from how
''' the two R2 values compare. XOR of case variables with ConstantTable2 entries fixes the order of
''' steps in both methods.
''' </summary>
Module PowerProp2CalcB
    ''' <summary>
    ''' Alpha and Beta keep their incoming values when ModelType is not 0, because no branch assigns
    ''' them then.
    ''' </summary>
    Private Sub ComputePower(ByRef Alpha As Double, ByRef Beta As Double, ByRef TTTE As PowerTypes.PassProp2Type)
        Dim Alpha3 As Double
        Dim Alpha4 As Double
        If TTTE.ModelType = 0 Then
            ' dfDiff subtracts the second NumVars entry from N. Each distribution call rounds it
            ' with CInt, which throws OverflowException outside the Integer range.
            Dim dfDiff As Double = TTTE.N - TTTE.NumVars(ConstantTable2.ConstantHashValue(1))
            Dim Alpha5 As Double
            Dim outerState As Integer = ConstantTable2.ConstantHashValue(7)
            Do
                outerState = outerState Xor ConstantTable2.ConstantHashValue(236)
                Select Case outerState
                    Case 165
                        ' A second R2 larger than the first, or a NaN comparison, leaves the loop
                        ' for the route after it. Otherwise case 168 computes and returns from
                        ' inside.
                        If Not (TTTE.R2(ConstantTable2.ConstantHashValue(1)) <= TTTE.R2(ConstantTable2.ConstantHashValue(0))) Then
                            Exit Do
                        End If
                        outerState = ConstantTable2.ConstantHashValue(15)
                    Case 166
                        ' Alpha3, the complement of TTTE.Alpha against ConstantKeyValue(0), feeds
                        ' Alpha4, so this step has to come before it.
                        Alpha3 = ConstantTable2.ConstantKeyValue(0) - TTTE.Alpha
                        outerState = 11
                    Case 167
                        ' When dfDiff is below the first NumVars entry plus ConstantHashValue(1),
                        ' the method returns fixed Alpha and Beta without calling any
                        ' distribution.
                        If Not (dfDiff >= TTTE.NumVars(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1)) Then
                            Alpha = ConstantTable2.ConstantKeyValue(0)
                            Beta = ConstantTable2.ConstantKeyValue(5)
                            Return
                        End If
                        outerState = 6
                    Case 168
                        Dim innerState As Integer = Support.ValueSource.SeedKey(80)
                        Do
                            innerState = innerState Xor ConstantTable2.ConstantHashValue(238)
                            Select Case innerState
                                Case -169
                                    Beta = ConstantTable2.ConstantKeyValue(0) - Alpha
                                    innerState = SampleSizeCalculator2.SelectConstant(70)
                                Case -168
                                    ' The CDF is evaluated at the cut-off Alpha4 under the first
                                    ' R2, while Alpha4 itself came from the second R2. Beta is
                                    ' then derived from this Alpha.
                                    Alpha = ApproximationMath.SquaredMultipleCorrelationCdf(CInt(dfDiff), TTTE.NumVars(ConstantTable2.ConstantHashValue(0)), Alpha4, TTTE.R2(ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
                                    innerState = -14
                                Case -167
                                    ' dfDiff minus the first NumVars entry must exceed
                                    ' ConstantKeyValue(0); otherwise the fixed Alpha and Beta are
                                    ' returned.
                                    If Not (dfDiff - TTTE.NumVars(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(0)) Then
                                        Alpha = ConstantTable2.ConstantKeyValue(0)
                                        Beta = ConstantTable2.ConstantKeyValue(5)
                                        Return
                                    End If
                                    innerState = -3
                                Case -166
                                    ' Alpha4 is the inverse CDF at Alpha3 under the second R2,
                                    ' with the rounded dfDiff and the first NumVars entry as the
                                    ' other inputs.
                                    Alpha4 = ApproximationMath.SquaredMultipleCorrelationInverseCdf(Alpha3, CInt(dfDiff), TTTE.NumVars(ConstantTable2.ConstantHashValue(0)), TTTE.R2(ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
                                    innerState = -4
                                Case -165
                                    Return
                                Case Else
                                    innerState = Support.ValueSource.SeedKey(80)
                            End Select
                        Loop
                    Case Else
                        outerState = ConstantTable2.ConstantHashValue(7)
                End Select
            Loop
            ' This route passes TTTE.Alpha directly to the inverse CDF and returns the complement
            ' of the CDF at Alpha5. Alpha5 is evaluated before the loop, so its call happens even
            ' when the bound inside then returns fixed values.
            Alpha5 = ApproximationMath.SquaredMultipleCorrelationInverseCdf(TTTE.Alpha, CInt(dfDiff), TTTE.NumVars(ConstantTable2.ConstantHashValue(0)), TTTE.R2(ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
            Dim selector As Integer = ConstantTable2.ConstantHashValue(1)
            Do
                selector = selector Xor ConstantTable2.ConstantHashValue(526)
                Select Case selector
                    Case 169
                        If Not (dfDiff - TTTE.NumVars(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(0)) Then
                            Alpha = ConstantTable2.ConstantKeyValue(0)
                            Beta = ConstantTable2.ConstantKeyValue(5)
                            Return
                        End If
                        selector = 3
                    Case 170
                        ' Beta is Alpha's complement and needs the step that sets Alpha to have
                        ' run first.
                        Beta = ConstantTable2.ConstantKeyValue(0) - Alpha
                        selector = ConstantTable2.ConstantHashValue(7)
                    Case 171
                        Alpha = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.SquaredMultipleCorrelationCdf(CInt(dfDiff), TTTE.NumVars(ConstantTable2.ConstantHashValue(0)), Alpha5, TTTE.R2(ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
                        selector = 2
                    Case 172
                        Return
                    Case Else
                        selector = ConstantTable2.ConstantHashValue(1)
                End Select
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Loads TTTE from column J of Values. It reads Power, N, Alpha and both R2 entries; sets both
    ''' NumVars entries to table values; and derives NumDF and Beta. Alpha and N are returned as
    ''' ConstantKeyValue(9), and RowCount and RowNumber as ConstantHashValue(0).
    ''' </summary>
    Private Sub LoadParameters(ByRef RowCount As Integer, ByRef RowNumber As Integer, ByRef J As Integer, ByRef N As Double, ByRef Alpha As Double, ByRef Values As Double(,), ByRef TTTE As PowerTypes.PassProp2Type)
        Dim state As Integer
        Dim branch As Integer
        Dim selector As Integer
        RowCount = ConstantTable2.ConstantHashValue(0)
        ' Case 5 seeds state and branch. Cases 1 to 4 and 8 re-key branch or selector until case 2
        ' routes to case 6. Case 6 makes the one assignment that state selects and then re-keys
        ' state through case 0.
        Dim target As Integer = 5
        Do
            Select Case target
                Case 0
                    state = state Xor ConstantTable2.ConstantHashValue(52)
                    target = 4
                Case 1
                    branch = branch Xor ConstantTable2.ConstantHashValue(271)
                    target = 3
                Case 2
                    selector = selector Xor ConstantTable2.ConstantHashValue(50)
                    Select Case selector
                        Case -174
                            Select Case branch
                                Case -176
                                    target = 5
                                Case -175
                                    target = 6
                                Case -174
                                    target = 0
                                Case Else
                                    target = 8
                            End Select
                        Case -173
                            target = 4
                        Case -172
                            target = 1
                        Case Else
                            target = 3
                    End Select
                Case 3
                    selector = SampleSizeCalculator2.SelectConstant(70)
                    target = 2
                Case 4
                    branch = SampleSizeCalculator2.SelectConstant(70)
                    selector = -8
                    target = 2
                Case 5
                    state = ConstantTable2.ConstantHashValue(1000)
                    branch = -3
                    target = 1
                Case 6
                    target = 0
                    Select Case state
                        Case 181
                            TTTE.Power = Values(ConstantTable2.ConstantHashValue(1), J)
                            state = 20
                        Case 182
                            TTTE.N = Values(ConstantTable2.ConstantHashValue(2), J)
                            state = 19
                        Case 183
                            TTTE.NumVars(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(0)
                            state = 21
                        Case 184
                            TTTE.NumVars(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(1)
                            state = 22
                        Case 185
                            ' Beta depends on Power, so the read of Power from the column must
                            ' come first.
                            TTTE.Beta = ConstantTable2.ConstantKeyValue(0) - TTTE.Power
                            state = 27
                        Case 186
                            N = ConstantTable2.ConstantKeyValue(9)
                            state = 18
                        Case 187
                            ' NumDF is the sum of both NumVars entries plus ConstantKeyValue(0),
                            ' so both NumVars assignments must come before it.
                            TTTE.NumDF = TTTE.NumVars(ConstantTable2.ConstantHashValue(0)) + TTTE.NumVars(ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantKeyValue(0)
                            state = 23
                        Case 188
                            TTTE.R2(ConstantTable2.ConstantHashValue(1)) = Values(ConstantTable2.ConstantHashValue(15), J)
                            state = 26
                        Case 189
                            TTTE.R2(ConstantTable2.ConstantHashValue(0)) = Values(ConstantTable2.ConstantHashValue(7), J)
                            state = 17
                        Case 190
                            TTTE.Alpha = Values(ConstantTable2.ConstantHashValue(12), J)
                            state = 16
                        Case 191
                            Alpha = ConstantTable2.ConstantKeyValue(9)
                            state = ConstantTable2.ConstantHashValue(817)
                        Case 192
                            RowNumber = ConstantTable2.ConstantHashValue(0)
                            state = 24
                        Case 193
                            Return
                        Case Else
                            ' A state with no matching case re-keys branch and loops again; only
                            ' case 193 leaves the method.
                            branch = -1
                            target = 1
                    End Select
                Case 8
                    selector = -1
                    target = 2
            End Select
        Loop
    End Sub

    Private Enum PropParamIndexB As Integer
        Test = 0
        Power = 1
        N = 2
        Alpha = 3
        Sigma = 4
        Rho = 5
    End Enum

End Module
