''' <summary>
''' Loads one case of a parameter matrix into a RiskInputs record and computes RINGGEAR_FORCE from
''' it, and also builds a name list from tag indexes. Get_1strowDXFdata copies rows of column CaseNo
''' into z, then uses startAllocation to decide how N1, E_R, N, R and Wa are derived.
''' Get_2ndrowDXFdata reads Power, R1, Alpha, N1, E_R, M, Omega, Page, E and EZ, which the first
''' routine writes, so that routine must run on the same z first. GetResultsArray is independent of
''' both. Every routine orders its steps with XOR-ed integer states dispatched through Select Case.
''' </summary>
Module StateCalculator

    Private Enum StateField
        Unknown
        Initial
        R1
        Intermediate
        M
        Alpha
        Power
        N1
        Final
        Extra1
        Extra2
        Extra3
        Extra4
        Extra5
        R
    End Enum

    ''' <summary>
    ''' Works on z in place with CaseNo as the column of CalcNPar. startAllocation is stored in
    ''' z.Allocation, copied into allocationStep in case -166, and decides which derivation runs
    ''' once the plain field copies are done.
    ''' </summary>
    Private Sub Get_1strowDXFdata(ByRef reserved1 As Integer, ByRef reserved2 As Integer, ByRef CaseNo As Integer, ByRef z As PassStructures.RiskInputs, ByRef CalcNPar(,) As Double, ByRef startAllocation As Integer)
        Dim allocationStep As Integer
        Dim product As Double
        Dim n1Value, rounded, scaled As Double
        Dim state As Integer
        Dim state2 As Integer

        z.Allocation = startAllocation
        GoTo L1
L0:
        state = state Xor ConstantTable2.IndexAt(49)
        Select Case state
            Case -174
                z.R1 = CalcNPar(ConstantTable2.IndexAt(2), CaseNo)
                GoTo L8
            Case -173
                z.Power = CalcNPar(ConstantTable2.IndexAt(1), CaseNo)
                state = -7
                GoTo L0
            Case -172
                ' Allocation steps 0, 2, 10 and 13 derive the second group from a multiplier (L3).
                ' Steps 1, 11 and 12 read both group sizes (L2), and steps 3 and 14 split a total
                ' by a rate (L4). Steps 4 to 9 end without deriving sizes, and unlisted values set
                ' state -11 and keep dispatching.
                Select Case allocationStep
                    Case 0, 2, 10, 13
                        GoTo L3
                    Case 1, 11, 12
                        GoTo L2
                    Case 3, 14
                        GoTo L4
                    Case 4 To 9
                        GoTo L10
                End Select
                state = -11
                GoTo L0
            Case -171
                z.RINGGEAR_FORCE = CalcNPar(ConstantTable2.IndexAt(8), CaseNo)
                state = -13
                GoTo L0
            Case -170
                z.E = CalcNPar(ConstantTable2.IndexAt(25), CaseNo)
                state = -4
                GoTo L0
            Case -169
                z.EZ = CalcNPar(ConstantTable2.IndexAt(3), CaseNo)
                state = -16
                GoTo L0
            Case -168
                z.AuxForce = CalcNPar(ConstantTable2.IndexAt(8), CaseNo)
                state = Support.ValueSource.SeedAt(83)
                GoTo L0
            Case -167
                z.Omega = CalcNPar(ConstantTable2.IndexAt(12), CaseNo)
                state = -10
                GoTo L0
            Case -166
                allocationStep = z.Allocation
                state = -1
                GoTo L0
            Case -165
                z.Alpha = CalcNPar(ConstantTable2.IndexAt(15), CaseNo)
                state = -2
                GoTo L0
            Case -164
                z.M = CalcNPar(ConstantTable2.IndexAt(7), CaseNo)
                state = -8
                GoTo L0
            Case -163
                z.Page = CalcNPar(ConstantTable2.IndexAt(4), CaseNo)
                state = -3
                GoTo L0
            Case -162
                Return
        End Select
L1:
        state = Support.ValueSource.SeedAt(74)
        GoTo L0
L2:
        ' Both sizes are read, rounded and floored at ValueAt(0), then added. For example, 30.4
        ' and 19.6 give N1 = 30, E_R = 20 and N = 50.
        z.N1 = NumericHelpers.RoundHalfAway(CalcNPar(ConstantTable2.IndexAt(6), CaseNo))
        If z.N1 < ConstantTable2.ValueAt(0) Then
            z.N1 = ConstantTable2.ValueAt(0)
        End If
        z.E_R = NumericHelpers.RoundHalfAway(CalcNPar(ConstantTable2.IndexAt(24), CaseNo))
        If z.E_R < ConstantTable2.ValueAt(0) Then
            z.E_R = ConstantTable2.ValueAt(0)
        End If
        z.N = z.N1 + z.E_R
        Return
L3:
        z.N1 = NumericHelpers.RoundHalfAway(CalcNPar(ConstantTable2.IndexAt(6), CaseNo))
        If z.N1 < ConstantTable2.ValueAt(0) Then
            z.N1 = ConstantTable2.ValueAt(0)
        End If
        z.E_delta = CalcNPar(ConstantTable2.IndexAt(24), CaseNo)
        n1Value = z.N1
        ' N1 is already floored here, so any value read below ValueAt(0) takes the ValueAt(0)
        ' branch. The three listed N1 values get fixed E_R and R, and other values go to the
        ' general product rule.
        If n1Value = ConstantTable2.ValueAt(5) Then
            z.N1 = ConstantTable2.ValueAt(5)
            z.E_R = ConstantTable2.ValueAt(5)
            z.R = ConstantTable2.ValueAt(5)
        ElseIf n1Value = ConstantTable2.ValueAt(0) Then
            ' For N1 equal to ValueAt(0), the sign of E_delta relative to ValueAt(0) decides which
            ' group keeps that size and which R is stored.
            If z.E_delta >= ConstantTable2.ValueAt(0) Then
                z.N1 = ConstantTable2.ValueAt(0)
                z.E_R = ConstantTable2.ValueAt(5)
                z.R = ConstantTable2.ValueAt(5)
            Else
                z.N1 = ConstantTable2.ValueAt(5)
                z.E_R = ConstantTable2.ValueAt(0)
                z.R = ConstantTable2.ValueAt(9)
            End If
        ElseIf n1Value = ConstantTable2.ValueAt(8) Then
            z.N1 = ConstantTable2.ValueAt(8)
            z.E_R = ConstantTable2.ValueAt(8)
            z.R = ConstantTable2.ValueAt(0)
        Else
            ' General rule: E_R = |round(N1·E_delta)|, floored, and R = E_R/N1. For example, N1 =
            ' 20 and E_delta = 1.5 give E_R = 30, R = 1.5 and N = 50.
            product = z.N1 * z.E_delta
            z.E_R = Math.Abs(NumericHelpers.RoundHalfAway(product))
            If z.E_R < ConstantTable2.ValueAt(0) Then
                z.E_R = ConstantTable2.ValueAt(0)
            End If
            z.R = z.E_R / z.N1
        End If
        z.N = z.N1 + z.E_R
        Return
L4:
        ' The total N is read directly here. The L5 machine then loads E_Rate and handles the
        ' special totals before the general split at L7.
        z.N = CalcNPar(ConstantTable2.IndexAt(6), CaseNo)
        GoTo L6
L5:
        state2 = state2 Xor ConstantTable2.IndexAt(681)
        Select Case state2
            Case -182
                ' A total other than ValueAt(5) goes to L7. A total equal to ValueAt(5) sets N1,
                ' E_R and Wa to ValueAt(5) and returns.
                If product <> ConstantTable2.ValueAt(5) Then
                    GoTo L7
                End If
                state2 = TrialBoundsThree.GetCaseValue(97)
                GoTo L5
            Case -181
                z.N1 = ConstantTable2.ValueAt(5)
                state2 = -7
                GoTo L5
            Case -180
                product = z.N
                state2 = -4
                GoTo L5
            Case -179
                z.E_Rate = CalcNPar(ConstantTable2.IndexAt(24), CaseNo)
                state2 = -6
                GoTo L5
            Case -178
                z.Wa = ConstantTable2.ValueAt(5)
                state2 = -26
                GoTo L5
            Case -177
                z.E_R = ConstantTable2.ValueAt(5)
                state2 = -8
                GoTo L5
            Case -176
                Return
        End Select
L6:
        state2 = Support.ValueSource.SeedAt(88)
        GoTo L5
L7:
        ' Totals of ValueAt(0) and ValueAt(8) get fixed splits and Wa values. For the first,
        ' comparing E_Rate with ValueAt(6) decides which group gets the single member.
        If product = ConstantTable2.ValueAt(0) Then
            If z.E_Rate >= ConstantTable2.ValueAt(6) Then
                z.N1 = ConstantTable2.ValueAt(0)
                z.E_R = ConstantTable2.ValueAt(5)
                z.Wa = ConstantTable2.ValueAt(10)
                Return
            End If
            z.N1 = ConstantTable2.ValueAt(5)
            z.E_R = ConstantTable2.ValueAt(0)
            z.Wa = ConstantTable2.ValueAt(5)
            Return
        End If
        If product = ConstantTable2.ValueAt(8) Then
            z.N1 = ConstantTable2.ValueAt(0)
            z.E_R = ConstantTable2.ValueAt(0)
            z.Wa = ConstantTable2.ValueAt(6)
            Return
        End If
        ' General split: N1 = |round(N·E_Rate/ValueAt(10))|, floored at ValueAt(0), and E_R is the
        ' remainder |N − N1|, so N1 + E_R equals a whole-number N whenever N1 does not exceed it.
        scaled = z.N * z.E_Rate / ConstantTable2.ValueAt(10)
        rounded = NumericHelpers.RoundHalfAway(scaled)
        z.N1 = Math.Abs(NumericHelpers.RoundHalfAway(rounded))
        If z.N1 < ConstantTable2.ValueAt(0) Then
            z.N1 = ConstantTable2.ValueAt(0)
        End If
        z.E_R = Math.Abs(z.N - z.N1)
        GoTo L9
L8:
        state = -14
        GoTo L0
L9:
        ' Wa is recomputed from the rounded N1, so it can differ slightly from the E_Rate read
        ' from the matrix.
        z.Wa = z.N1 / z.N * ConstantTable2.ValueAt(10)
L10:
    End Sub

    ''' <summary>
    ''' RINGGEAR_FORCE is reset to ValueAt(9) first. Every failed check, and the zero-variance exit
    ''' to L10, leaves it at that value.
    ''' </summary>
    Private Sub Get_2ndrowDXFdata(ByRef z As PassStructures.RiskInputs, ByRef NTables As PassStructures.BinaryInputSet)
        Dim termF, termH, termI, termJ, termK, termM, sumTerms, shift As Double
        Dim option_no As Integer
        Dim lower, tail, lowerNeg, cdfHigh, cdfLow As Double
        Dim arg, cdf As Double
        Dim state, state2, state3 As Integer
        Dim pageOption, ezOption As Integer

        z.RINGGEAR_FORCE = ConstantTable2.ValueAt(9)
        ' surplus must be at least ValueAt(0) and is also the divisor inside the square root that
        ' scales shift.
        Dim surplus As Double = z.N1 + z.E_R - ConstantTable2.ValueAt(8)
        If z.Power > ConstantTable2.ValueAt(5) Then
            If z.R1 > ConstantTable2.ValueAt(5) AndAlso z.Alpha <> ConstantTable2.ValueAt(9) AndAlso z.N1 > ConstantTable2.ValueAt(5) AndAlso z.E_R > ConstantTable2.ValueAt(5) AndAlso surplus >= ConstantTable2.ValueAt(0) AndAlso z.M >= ConstantTable2.ValueAt(8) AndAlso z.Omega > ConstantTable2.ValueAt(5) Then
                ' pageOption and ezOption act as gates. A value of 1 in either one skips the whole
                ' computation.
                If z.Page > ConstantTable2.ValueAt(5) And If(Not (z.Omega >= z.Page), 1, 0) = ConstantTable2.IndexAt(0) Then
                    pageOption = 0
                Else
                    pageOption = 1
                End If
                If pageOption = 0 AndAlso z.E > ConstantTable2.ValueAt(5) Then
                    If If(Not (z.EZ >= ConstantTable2.ValueAt(49)), 1, 0) = ConstantTable2.IndexAt(0) And If(Not (z.EZ <= ConstantTable2.ValueAt(0)), 1, 0) = ConstantTable2.IndexAt(0) Then
                        ezOption = 0
                    Else
                        ezOption = 1
                    End If
                    If ezOption = 0 Then
                        Dim omegaDiff As Double = z.Omega - z.Page
                        GoTo L1
L0:
                        ' This state machine builds termF, termH, termI, termJ, termK and termM
                        ' from z, and combines them into sumTerms = ValueAt(8)·(termH + termI +
                        ' termJ + termK − termM). It then computes shift and reads option_no from
                        ' NTables.Power2. Each term must be set before sumTerms, and sumTerms
                        ' before the square-root check and shift.
                        state = state Xor ConstantTable2.IndexAt(53)
                        Select Case state
                            Case -177
                                option_no = NTables.Power2
                                state = -8
                                GoTo L0
                            Case -176
                                shift = (z.R1 - z.Power) * z.Omega / Math.Sqrt(Math.Abs(sumTerms / surplus))
                                state = -31
                                GoTo L0
                            Case -175
                                ' If the square root of |sumTerms| is not positive, the routine
                                ' exits before shift divides by it, so RINGGEAR_FORCE keeps its
                                ' reset value.
                                If Not (Math.Sqrt(Math.Abs(sumTerms)) > ConstantTable2.ValueAt(5)) Then
                                    GoTo L10
                                End If
                                state = -2
                                GoTo L0
                            Case -174
                                sumTerms = ConstantTable2.ValueAt(8) * (termH + termI + termJ + termK - termM)
                                state = -1
                                GoTo L0
                            Case -173
                                termI = z.Power * z.Power * Math.Pow(omegaDiff + z.Page / z.M, ConstantTable2.ValueAt(8))
                                state = SampleSizeCalculator2.SelectConstant(78)
                                GoTo L0
                            Case -172
                                termK = z.Power * z.Power * z.Page * z.Page * (z.M - ConstantTable2.ValueAt(0)) / (z.M * z.M)
                                state = -10
                                GoTo L0
                            Case -171
                                termH = Math.Pow(termF + z.E / z.M, ConstantTable2.ValueAt(8))
                                state = -3
                                GoTo L0
                            Case -170
                                ' option_no offset by IndexAt(1) selects the formula: 0 uses the
                                ' bound from ValueAt(0) − Alpha (L2), 1 uses the bound from Alpha
                                ' (L5), and 2 uses two bounds at Alpha/ValueAt(8) (L6). Other
                                ' values set state -12 and continue dispatching.
                                Select Case option_no - ConstantTable2.IndexAt(1)
                                    Case 0
                                        GoTo L2
                                    Case 1
                                        GoTo L5
                                    Case 2
                                        GoTo L6
                                End Select
                                state = -12
                                GoTo L0
                            Case -169
                                termJ = z.E * z.E * (z.M - ConstantTable2.ValueAt(0)) / (z.M * z.M)
                                state = -6
                                GoTo L0
                            Case -168
                                termM = ConstantTable2.ValueAt(8) * z.Power * termF * omegaDiff * z.EZ * z.EZ
                                state = -4
                                GoTo L0
                            Case -167
                                termF = z.R1 * z.Omega - z.E
                                state = -5
                                GoTo L0
                            Case -166
                                Return
                        End Select
L1:
                        state = Support.ValueSource.SeedAt(74)
                        GoTo L0
L2:
                        ' Here RINGGEAR_FORCE = ValueAt(0) −
                        ' StandardNormalCdf(StandardNormalQuantile(ValueAt(0) − Alpha) − shift).
                        arg = ConstantTable2.ValueAt(0) - z.Alpha
                        GoTo L4
L3:
                        state2 = state2 Xor ConstantTable2.IndexAt(191)
                        Select Case state2
                            Case 182
                                Dim zero1 As Double = ConstantTable2.ValueAt(0)
                                arg = lower - shift
                                tail = zero1 - ApproximationMath.StandardNormalCdf(arg)
                                state2 = 12
                                GoTo L3
                            Case 183
                                lower = ApproximationMath.StandardNormalQuantile(arg)
                                state2 = ConstantTable2.IndexAt(2)
                                GoTo L3
                            Case 184
                                z.RINGGEAR_FORCE = tail
                                state2 = 13
                                GoTo L3
                            Case 185
                                Return
                        End Select
L4:
                        state2 = ConstantTable2.IndexAt(12)
                        GoTo L3
L5:
                        arg = ApproximationMath.StandardNormalQuantile(z.Alpha) - shift
                        cdf = ApproximationMath.StandardNormalCdf(arg)
                        z.RINGGEAR_FORCE = cdf
                        Return
L6:
                        ' Two-bound result: cdfHigh =
                        ' StandardNormalCdf(StandardNormalQuantile(Alpha/ValueAt(8)) − shift) and
                        ' cdfLow = ValueAt(0) −
                        ' StandardNormalCdf(StandardNormalQuantile(ValueAt(0) − Alpha/ValueAt(8))
                        ' − shift). RINGGEAR_FORCE is their sum.
                        arg = z.Alpha / ConstantTable2.ValueAt(8)
                        GoTo L8
L7:
                        state3 = state3 Xor ConstantTable2.IndexAt(62)
                        Select Case state3
                            Case -182
                                cdfHigh = ApproximationMath.StandardNormalCdf(arg)
                                state3 = -7
                                GoTo L7
                            Case -181
                                Dim zero2 As Double = ConstantTable2.ValueAt(0)
                                arg = lowerNeg - shift
                                cdfLow = zero2 - ApproximationMath.StandardNormalCdf(arg)
                                state3 = -1
                                GoTo L7
                            Case -180
                                ' lowerPos must be taken from arg before arg is overwritten with
                                ' the second quantile input, so these three assignments cannot be
                                ' reordered.
                                Dim lowerPos As Double = ApproximationMath.StandardNormalQuantile(arg)
                                arg = ConstantTable2.ValueAt(0) - z.Alpha / ConstantTable2.ValueAt(8)
                                lowerNeg = ApproximationMath.StandardNormalQuantile(arg)
                                arg = lowerPos - shift
                                state3 = -8
                                GoTo L7
                            Case -179
                                GoTo L9
                        End Select
L8:
                        state3 = SampleSizeCalculator2.SelectConstant(70)
                        GoTo L7
L9:
                        z.RINGGEAR_FORCE = cdfHigh + cdfLow
                    End If
                End If
            End If
        End If
L10:
    End Sub

    ''' <summary>
    ''' Builds stringfields so that position index holds names(tags(index)). tags therefore selects
    ''' and orders entries of names, and a repeated tag repeats the same name.
    ''' </summary>
    Private Sub GetResultsArray(selectedfields As Integer, names() As String, tags() As Integer, ByRef stringfields As String())
        Dim lastIndex, index As Integer
        Dim stateA, stateB, stateC As Integer

        ' ReDim without Preserve replaces whatever array the caller passed in.
        ReDim stringfields(selectedfields + ConstantTable2.IndexAt(1) - 1)
        GoTo L6
L0:
        stateA = stateA Xor ConstantTable2.IndexAt(678)
        GoTo L4
L1:
        stateB = stateB Xor ConstantTable2.IndexAt(678)
        GoTo L3
L2:
        stateC = stateC Xor ConstantTable2.IndexAt(633)
        Select Case stateC
            Case 181
                GoTo L4
            Case 182
                Select Case stateB
                    Case -172
                        GoTo L5
                    Case -171
                        GoTo L6
                    Case -170
                        GoTo L7
                End Select
                stateC = 2
                GoTo L2
            Case 183
                GoTo L1
        End Select
L3:
        stateC = ConstantTable2.IndexAt(1)
        GoTo L2
L4:
        stateB = TrialBoundsThree.GetCaseValue(103)
        stateC = 0
        GoTo L2
L5:
        ' Within L5, stateA steps through three stages: setting lastIndex from selectedfields,
        ' setting the start index, and running the copy loop. Any other stateA sets stateB and
        ' goes back to the outer dispatch.
        Select Case stateA
            Case -172
                lastIndex = selectedfields
                stateA = -32
                GoTo L0
            Case -171
                index = ConstantTable2.IndexAt(0)
                stateA = -29
                GoTo L0
            Case -170
                ' The loop is inclusive of lastIndex. If selectedfields is below the start index,
                ' nothing is copied and the new array keeps Nothing in every slot.
                While index <= lastIndex
                    stringfields(index) = names(tags(index))
                    index = index + ConstantTable2.IndexAt(1)
                End While
                Return
            Case Else
                stateB = -32
                GoTo L1
        End Select
L6:
        stateA = TrialBoundsThree.GetCaseValue(103)
        stateB = -29
        GoTo L1
L7:
        GoTo L0
    End Sub

End Module
