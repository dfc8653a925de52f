''' <summary>
''' Computes a probability from a noncentral F distribution, and its complement, for one R2 value,
''' and loads the inputs from one column of a value matrix. LoadParameters fills TTTE with the first
''' R2, N, Power, Alpha, a derived Beta and a fixed NumDF. ComputePower reads R2, N, NumDF and Alpha
''' from such a record, stores the degrees of freedom and noncentrality in TTTE, and returns the
''' result through Alpha and Beta. An out-of-range R2 and a Df2 not above ConstantKeyValue(5) both
''' end in fixed outputs instead of a distribution call.
''' </summary>
Module R2BoundsCalc
    ''' <summary>
    ''' Besides Alpha and Beta, it writes TotalR2, R2AB, R2ABC, Df1, Df2 and Lambda into TTTE as
    ''' side results.
    ''' </summary>
    Private Sub ComputePower(ByRef Alpha As Double, ByRef Beta As Double, ByRef TTTE As PowerTypes.PassProp2Type)
        Dim Size1 As Double
        Dim Alpha2 As Double
        TTTE.TotalR2 = TTTE.R2(ConstantTable2.ConstantHashValue(0))
        ' Or evaluates both sides. The inline If gives 1 when TotalR2 is not at least
        ' ConstantKeyValue(0), NaN included, and 0 otherwise, and that flag is compared with
        ' ConstantHashValue(0). A TotalR2 below ConstantKeyValue(5) also exits here, setting both
        ' outputs to ConstantKeyValue(9) and leaving Df1, Df2 and Lambda untouched.
        If (If(Not (TTTE.TotalR2 >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or TTTE.TotalR2 < ConstantTable2.ConstantKeyValue(5) Then
            Alpha = ConstantTable2.ConstantKeyValue(9)
            Beta = ConstantTable2.ConstantKeyValue(9)
            Return
        End If
        ' R2AB takes TotalR2, and case -169 copies it into R2ABC, so Lambda works out to N times
        ' TotalR2 divided by (ConstantKeyValue(0) − TotalR2).
        TTTE.R2AB = TTTE.TotalR2
        Dim state As Integer = TrialBoundsThree.GetCaseValue(87)
        Do
            state = state Xor ConstantTable2.ConstantHashValue(49)
            Select Case state
                Case -172
                    ' Df2 uses the NumDF already in TTTE and must be set before the check in case
                    ' -168 reads it.
                    TTTE.Df2 = TTTE.N - TTTE.NumDF
                    state = -3
                Case -171
                    ' Lambda needs R2ABC to be assigned first. When R2ABC equals
                    ' ConstantKeyValue(0), the divisor is zero and Double division gives Infinity
                    ' or NaN.
                    TTTE.Lambda = TTTE.N * TTTE.R2AB / (ConstantTable2.ConstantKeyValue(0) - TTTE.R2ABC)
                    state = SampleSizeCalculator2.SelectConstant(82)
                Case -170
                    TTTE.Df1 = ConstantTable2.ConstantKeyValue(0)
                    state = -13
                Case -169
                    TTTE.R2ABC = TTTE.R2AB
                    state = -1
                Case -168
                    ' Not (>) sends a NaN Df2 to the exit as well. The code after the loop then
                    ' overwrites Lambda and returns fixed Alpha and Beta.
                    If Not (TTTE.Df2 > ConstantTable2.ConstantKeyValue(5)) Then
                        Exit Do
                    End If
                    state = -2
                Case -167
                    Dim innerState As Integer = ConstantTable2.ConstantHashValue(1)
                    Do
                        innerState = innerState Xor ConstantTable2.ConstantHashValue(637)
                        Select Case innerState
                            Case 183
                                ' Alpha is the noncentral F CDF at the critical value Size1, with
                                ' Df1, Df2 and Lambda, and Beta is its complement.
                                Alpha = ApproximationMath.NoncentralFCdf(Size1, TTTE.Df1, TTTE.Df2, TTTE.Lambda)
                                innerState = 0
                            Case 184
                                Beta = ConstantTable2.ConstantKeyValue(0) - Alpha
                                innerState = 3
                            Case 185
                                ' Alpha2 complements the requested Alpha and is the probability
                                ' passed to the F quantile. Alpha2, Size1, Alpha and Beta
                                ' therefore depend on each other in that order.
                                Alpha2 = ConstantTable2.ConstantKeyValue(0) - TTTE.Alpha
                                innerState = 2
                            Case 186
                                Size1 = ApproximationMath.FDistributionQuantile(Alpha2, TTTE.Df1, TTTE.Df2)
                                innerState = ConstantTable2.ConstantHashValue(67)
                            Case 187
                                Return
                            Case Else
                                innerState = ConstantTable2.ConstantHashValue(1)
                        End Select
                    Loop
                Case Else
                    state = TrialBoundsThree.GetCaseValue(87)
            End Select
        Loop
        ' The fallback for a small Df2 replaces Lambda with ConstantKeyValue(9), so TTTE does not
        ' keep the computed noncentrality.
        TTTE.Lambda = ConstantTable2.ConstantKeyValue(9)
        Dim closing As Integer = SampleSizeCalculator2.SelectConstant(84)
        Do
            closing = closing Xor ConstantTable2.ConstantHashValue(50)
            Select Case closing
                Case -173
                    Beta = ConstantTable2.ConstantKeyValue(5)
                    closing = -7
                Case -172
                    Alpha = ConstantTable2.ConstantKeyValue(0)
                    closing = -1
                Case -171
                    Return
                Case Else
                    closing = SampleSizeCalculator2.SelectConstant(84)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Reads the first R2, N, Power and Alpha from column J of Values. It fixes the second R2 and
    ''' NumDF to table values and derives Beta from Power. Alpha and N are returned as
    ''' ConstantKeyValue(9), and RowCount and RowNumber as ConstantHashValue(0).
    ''' </summary>
    Private Sub LoadParameters(ByRef RowCount As Integer, ByRef RowNumber As Integer, ByRef J As Integer, ByRef N As Double, ByRef Alpha As Double, ByRef Values As Double(,), ByRef TTTE As PowerTypes.PassProp2Type)
        Dim state As Integer
        Dim branch As Integer
        Dim selector As Integer
        RowCount = ConstantTable2.ConstantHashValue(0)
        ' Case 5 seeds state and branch. Cases 1 to 4 re-key branch or selector until case 2
        ' routes to case 6. Case 6 makes the assignment chosen by state and then re-keys state
        ' through case 0.
        Dim target As Integer = 5
        Do
            Select Case target
                Case 0
                    state = state Xor ConstantTable2.ConstantHashValue(191)
                    target = 4
                Case 1
                    branch = branch Xor ConstantTable2.ConstantHashValue(637)
                    target = 3
                Case 2
                    selector = selector Xor ConstantTable2.ConstantHashValue(49)
                    Select Case selector
                        Case -182
                            target = 4
                        Case -181
                            Select Case branch
                                Case 172
                                    target = 5
                                Case 173
                                    target = 6
                                Case 174
                                    target = 0
                                Case Else
                                    selector = -31
                                    target = 2
                            End Select
                        Case -180
                            target = 1
                        Case Else
                            target = 3
                    End Select
                Case 3
                    selector = SampleSizeCalculator2.SelectConstant(81)
                    target = 2
                Case 4
                    branch = ConstantTable2.ConstantHashValue(41)
                    selector = -25
                    target = 2
                Case 5
                    state = TrialBoundsThree.GetCaseValue(103)
                    branch = 22
                    target = 1
                Case 6
                    target = 0
                    Select Case state
                        Case -172
                            N = ConstantTable2.ConstantKeyValue(9)
                            state = -19
                        Case -171
                            RowNumber = ConstantTable2.ConstantHashValue(0)
                            state = -24
                        Case -170
                            TTTE.R2(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(5)
                            state = -20
                        Case -169
                            TTTE.R2(ConstantTable2.ConstantHashValue(0)) = Values(ConstantTable2.ConstantHashValue(7), J)
                            state = -30
                        Case -168
                            ' NumDF is a fixed table value here, so the Df2 that ComputePower
                            ' derives is N minus that constant.
                            TTTE.NumDF = ConstantTable2.ConstantKeyValue(8)
                            state = -32
                        Case -167
                            Alpha = ConstantTable2.ConstantKeyValue(9)
                            state = -22
                        Case -166
                            TTTE.N = Values(ConstantTable2.ConstantHashValue(1), J)
                            state = -23
                        Case -165
                            ' Beta is the complement of Power, so the step that reads Power must
                            ' already have run.
                            TTTE.Beta = ConstantTable2.ConstantKeyValue(0) - TTTE.Power
                            state = Support.ValueSource.SeedKey(76)
                        Case -164
                            TTTE.Power = Values(ConstantTable2.ConstantHashValue(2), J)
                            state = -17
                        Case -163
                            TTTE.Alpha = Values(ConstantTable2.ConstantHashValue(12), J)
                            state = -29
                        Case -162
                            Return
                        Case Else
                            ' An unmatched state re-keys branch and keeps looping; case -162 is
                            ' the only exit.
                            branch = 20
                            target = 1
                    End Select
            End Select
        Loop
    End Sub

    Private Enum R2ParamIndex As Integer
        Test = 0
        N = 1
        Power = 2
        Alpha = 3
        Sigma = 4
    End Enum

End Module
