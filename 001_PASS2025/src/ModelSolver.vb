' Computes power and beta for a model test from a PassProp2Type record, and fills that record from
' one column of a table. LoadParameters sets Alpha, Beta, ES and N from table rows and derives
' Power and NumDF; CalculatePower reads those fields. CalculatePower sets Df1 and Df2, then for
' ModelType 0 uses the squared-multiple-correlation inverse CDF and CDF from ApproximationMath.
' For the ModelType equal to hash entry 1, it uses an F quantile and a noncentral F CDF with
' Lambda = N·ES. Steps run through integer states XORed with table values and chosen by Select
' Case.
Imports System.Math

Module ModelSolver
    ''' <summary>
    ''' Members take the default ordinal values 0 through 5, in declaration order.
    ''' </summary>
    Private Enum ModelParamIndex
        Test
        Beta
        N
        Alpha
        Es
        Power
    End Enum

    ''' <summary>
    ''' Needs N, NumDF, NumVars, ES and Alpha already set in props; LoadParameters fills all of them
    ''' except NumVars. TotalR2, Df1 and Df2 are written for every ModelType. A ModelType matching
    ''' neither case leaves power and beta as the caller passed them.
    ''' </summary>
    Private Sub CalculatePower(ByRef power As Double _
                          , ByRef beta As Double _
                          , ByRef props As PowerTypes.PassProp2Type)
        Dim criticalValue As Double
        Dim criticalR2 As Double
        Dim confidence As Double
        Dim errorDf As Double
        Dim criticalBound As Double
        Dim state As Integer
        Dim state2 As Integer
        Dim state3 As Integer

        props.TotalR2 = ConstantTable2.ConstantKeyValue(5)
        ' Since LoadParameters sets NumDF to both NumVars entries plus the KeyValue(0) value, N
        ' 100 with NumDF 6 gives Df2 94.
        props.Df2 = props.N - props.NumDF
        props.Df1 = props.NumVars(ConstantTable2.ConstantHashValue(0))

        Select Case props.ModelType
            Case 0
                ' errorDf subtracts only the NumVars entry at hash index 1, unlike Df2, which
                ' subtracts NumDF.
                errorDf = props.N - props.NumVars(ConstantTable2.ConstantHashValue(1))
                GoTo StartStates
NextState:
                ' confidence must be set before the inverse CDF, criticalR2 before the CDF, and
                ' power before beta. The two errorDf checks and the R2 assignments have to precede
                ' the comparison that chooses CriticalRegion. Case -174 returns.
                state = state Xor ConstantTable2.ConstantHashValue(62)
                Select Case state
                    Case -183
                        beta = ConstantTable2.ConstantKeyValue(0) - power
                        state = -32
                        GoTo NextState
                    Case -182
                        ' Too small an errorDf gives up before any distribution call. TooFewCases
                        ' returns the same power and beta as the other invalid paths.
                        If Not (errorDf >= props.NumVars(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1)) Then
                            GoTo TooFewCases
                        End If
                        state = -3
                        GoTo NextState
                    Case -181
                        ' Converts ES into the R2 entry that both CDF calls use as the alternative
                        ' value; the entry at hash index 1 is reset separately.
                        props.R2(ConstantTable2.ConstantHashValue(0)) = props.ES / (ConstantTable2.ConstantKeyValue(0) + props.ES)
                        state = -8
                        GoTo NextState
                    Case -180
                        ' CInt rounds errorDf half to even, so a fractional 10.5 is passed as 10.
                        criticalR2 = ApproximationMath.SquaredMultipleCorrelationInverseCdf(confidence, CInt(errorDf) _
                                     , props.NumVars(ConstantTable2.ConstantHashValue(0)), props.R2(ConstantTable2.ConstantHashValue(1)) _
                                     , ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
                        state = Support.ValueSource.SeedKey(80)
                        GoTo NextState
                    Case -179
                        If Not (errorDf - props.NumVars(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(0)) Then
                            GoTo InvalidDf
                        End If
                        state = -30
                        GoTo NextState
                    Case -178
                        props.R2(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(5)
                        state = -7
                        GoTo NextState
                    Case -177
                        ' When the R2 entry at hash 1 does not exceed the one at hash 0, power is
                        ' the CDF at the bound from confidence. Otherwise CriticalRegion uses
                        ' Alpha and takes KeyValue(0) minus the CDF, which measures the opposite
                        ' tail.
                        If Not (props.R2(ConstantTable2.ConstantHashValue(1)) <= props.R2(ConstantTable2.ConstantHashValue(0))) Then
                            GoTo CriticalRegion
                        End If
                        state = -29
                        GoTo NextState
                    Case -176
                        power = ApproximationMath.SquaredMultipleCorrelationCdf(CInt(errorDf), props.NumVars(ConstantTable2.ConstantHashValue(0)) _
                                     , criticalR2, props.R2(ConstantTable2.ConstantHashValue(0)) _
                                     , ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
                        state = -5
                        GoTo NextState
                    Case -175
                        confidence = ConstantTable2.ConstantKeyValue(0) - props.Alpha
                        state = -2
                        GoTo NextState
                    Case -174
                        Return
                End Select
StartStates:
                state = TrialBoundsThree.GetCaseValue(87)
                GoTo NextState
InvalidDf:
                ' Every invalid path sets power to KeyValue(0) and beta to KeyValue(5) and
                ' returns, so these outputs alone cannot tell the failures apart.
                power = ConstantTable2.ConstantKeyValue(0)
                beta = ConstantTable2.ConstantKeyValue(5)
                Return
CriticalRegion:
                criticalBound = ApproximationMath.SquaredMultipleCorrelationInverseCdf(props.Alpha, CInt(errorDf) _
                             , props.NumVars(ConstantTable2.ConstantHashValue(0)), props.R2(ConstantTable2.ConstantHashValue(1)) _
                             , ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
                GoTo StartStates2
NextState2:
                ' The errorDf check must pass before the CDF call, and power must be set before
                ' beta. Case 185 returns.
                state2 = state2 Xor ConstantTable2.ConstantHashValue(49)
                Select Case state2
                    Case 182
                        power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.SquaredMultipleCorrelationCdf(CInt(errorDf) _
                                         , props.NumVars(ConstantTable2.ConstantHashValue(0)), criticalBound _
                                         , props.R2(ConstantTable2.ConstantHashValue(0)) _
                                         , ConstantTable2.ConstantKeyValue(225), ConstantTable2.ConstantHashValue(541))
                        state2 = 19
                        GoTo NextState2
                    Case 183
                        If Not (errorDf - props.NumVars(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(0)) Then
                            GoTo InvalidDf2
                        End If
                        state2 = 29
                        GoTo NextState2
                    Case 184
                        beta = ConstantTable2.ConstantKeyValue(0) - power
                        state2 = ConstantTable2.ConstantHashValue(64)
                        GoTo NextState2
                    Case 185
                        Return
                End Select
StartStates2:
                state2 = ConstantTable2.ConstantHashValue(30)
                GoTo NextState2
InvalidDf2:
                power = ConstantTable2.ConstantKeyValue(0)
                beta = ConstantTable2.ConstantKeyValue(5)
                Return
TooFewCases:
                power = ConstantTable2.ConstantKeyValue(0)
                beta = ConstantTable2.ConstantKeyValue(5)
                Return

            Case ConstantTable2.ConstantHashValue(1)
                ' Df2 at or below the KeyValue(5) threshold skips the F calculation and falls
                ' through to the defaults below.
                If props.Df2 > ConstantTable2.ConstantKeyValue(5) Then
                    ' Noncentrality grows with both N and ES; for example, N 100 and ES 0.15 give
                    ' Lambda 15.
                    props.Lambda = props.N * props.ES
                    GoTo StartStates3
NextState3:
                    ' confidence (case 181) must precede the F quantile (case 184), criticalValue
                    ' must precede NoncentralFCdf (case 183), and power must precede beta (case
                    ' 182). Case 185 returns.
                    state3 = state3 Xor ConstantTable2.ConstantHashValue(271)
                    Select Case state3
                        Case 181
                            confidence = ConstantTable2.ConstantKeyValue(0) - props.Alpha
                            state3 = 23
                            GoTo NextState3
                        Case 182
                            beta = ConstantTable2.ConstantKeyValue(0) - power
                            state3 = 22
                            GoTo NextState3
                        Case 183
                            power = ApproximationMath.NoncentralFCdf(criticalValue, props.Df1, props.Df2, props.Lambda)
                            state3 = 25
                            GoTo NextState3
                        Case 184
                            criticalValue = ApproximationMath.FDistributionQuantile(confidence, props.Df1, props.Df2)
                            state3 = ConstantTable2.ConstantHashValue(87)
                            GoTo NextState3
                        Case 185
                            Return
                    End Select
StartStates3:
                    state3 = ConstantTable2.ConstantHashValue(66)
                    GoTo NextState3
                End If
                ' Reached only when the Df2 test fails. Lambda, power and beta are then set to
                ' fixed table values.
                props.Lambda = ConstantTable2.ConstantKeyValue(9)
                power = ConstantTable2.ConstantKeyValue(0)
                beta = ConstantTable2.ConstantKeyValue(5)
        End Select

    End Sub

    ''' <summary>
    ''' Copies Alpha, Beta, ES and N from rows of one column into props, derives Power from Beta and
    ''' NumDF from NumVars, and resets status, errorCode, defaultA and defaultB. column must be a
    ''' valid second index of table.
    ''' </summary>
    Private Sub LoadParameters(ByRef status As Integer _
                          , ByRef errorCode As Integer _
                          , ByRef column As Integer _
                          , ByRef defaultA As Double _
                          , ByRef defaultB As Double _
                          , ByRef table(,) As Double _
                          , ByRef props As PowerTypes.PassProp2Type)
        Dim state As Integer
        Dim state2 As Integer
        Dim state3 As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo Start
Advance:
        ' Advance re-keys state, and Reset2 then resets state2 and state3 so Dispatch can route
        ' back to Assign; which label runs depends on the XOR results.
        state = state Xor ConstantTable2.ConstantHashValue(61)
        GoTo Reset2
Advance2:
        state2 = state2 Xor ConstantTable2.ConstantHashValue(681)
        GoTo Reset3
Dispatch:
        state3 = state3 Xor ConstantTable2.ConstantHashValue(49)
        Select Case state3
            Case 172
                Select Case state2
                    Case 173
                        GoTo Assign
                    Case 174
                        GoTo Start
                    Case 175
                        GoTo Repeat
                End Select
                GoTo Retry
            Case 173
                GoTo Reset2
            Case 174
                GoTo Advance2
        End Select
Reset3:
        state3 = ConstantTable2.ConstantHashValue(6)
        GoTo Dispatch
Reset2:
        state2 = ConstantTable2.ConstantHashValue(458)
        state3 = 5
        GoTo Dispatch
Assign:
        ' Each case does one copy or derivation, sets the next state and goes through Advance.
        ' Case Else re-enters Advance2 with a new state2, and case -163 ends the Sub.
        Select Case state
            Case -172
                props.Alpha = table(ConstantTable2.ConstantHashValue(12) _
                            , column)
                state = -23
                GoTo Advance
            Case -171
                props.Beta = table(ConstantTable2.ConstantHashValue(1), column)
                state = -24
                GoTo Advance
            Case -170
                defaultA = ConstantTable2.ConstantKeyValue(9)
                state = -26
                GoTo Advance
            Case -169
                defaultB = ConstantTable2.ConstantKeyValue(9)
                state = PASS_2025.ShapeFrm2.ComputeSelectorCode(110)
                GoTo Advance
            Case -168
                props.ES = table(ConstantTable2.ConstantHashValue(7), column)
                state = -21
                GoTo Advance
            Case -167
                ' Power is derived from Beta, so the Beta read in case -171 must run first or
                ' Power is built from the previous Beta.
                props.Power = ConstantTable2.ConstantKeyValue(0) - props.Beta
                state = -19
                GoTo Advance
            Case -166
                ' NumVars is not read from the table here, so its two entries must already be set
                ' before NumDF is derived.
                props.NumDF = _
                props.NumVars(ConstantTable2.ConstantHashValue(0)) + props.NumVars(ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantKeyValue(0)
                state = -25
                GoTo Advance
            Case -165
                errorCode = ConstantTable2.ConstantHashValue(0)
                state = -28
                GoTo Advance
            Case -164
                ' N feeds both Df2 and Lambda in CalculatePower. This case continues through
                ' AfterSampleSize rather than setting state inline.
                props.N = table(ConstantTable2.ConstantHashValue(2), column)
                GoTo AfterSampleSize
            Case -163
                Return
            Case Else
                state2 = 24
                GoTo Advance2
        End Select
Start:
        state = TrialBoundsThree.GetCaseValue(86)
        state2 = 25
        GoTo Advance2
Repeat:
        GoTo Advance
Retry:
        state3 = 6
        GoTo Dispatch
AfterSampleSize:
        state = -27
        GoTo Advance
    End Sub
End Module
