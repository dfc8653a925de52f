''' <summary>
''' Fills a PowerInputs record for one case and then derives two results from it. Calculation copies
''' OptionNo and N_lcalc from NTables and several rows of the CaseNo column of CalcNPar into z. It
''' derives N1, Ndiff and their sum N according to N_lcalc, and sets the limit and NegPower fields.
''' ShowGetpr reads N1, N, TestValue, Alpha and OptionNo from the same z and writes Ring_Force and
''' Euler_Angle, so Calculation has to run on z first. Both routines order their steps with integer
''' states that are XOR-ed with ConstantTable2 entries and dispatched by Select Case, so execution
''' follows those values rather than text order.
''' </summary>
Module RowCalculator

    ''' <summary>
    ''' Fills z in place. CaseNo picks the column of CalcNPar and each ConstantTable2.IndexAt picks
    ''' a row, so every value read belongs to that one case.
    ''' </summary>
    Private Sub Calculation(CaseNo As Integer, ByRef z As PassStructures.PowerInputs, ByRef CalcNPar(,) As Double, ByRef NTables As PassStructures.PlotInputSet)
        Dim calcOption As Integer
        Dim temp As Double
        Dim stepNo As Integer
        Dim tailState, flow As Integer

        z.Allocation = ConstantTable2.IndexAt(0)
        GoTo L3
L0:
        ' This is the dispatcher hub. Each step stores a small stepNo and jumps here, and the XOR
        ' turns it into the value that is matched against cases 177 to 186 once flow reaches -184.
        stepNo = stepNo Xor ConstantTable2.IndexAt(636)
        GoTo L2
L1:
        flow = flow Xor ConstantTable2.IndexAt(633)
        Select Case flow
            Case -184
                Select Case stepNo
                    Case 177
                        GoTo L4
                    Case 178
                        GoTo L5
                    Case 179
                        GoTo L6
                    Case 180
                        GoTo L7
                    Case 181
                        GoTo L8
                    Case 182
                        GoTo L9
                    Case 183
                        GoTo L10
                    Case 184
                        GoTo L11
                    Case 185
                        GoTo L12
                    Case 186
                        GoTo L13
                End Select
                GoTo L18
            Case -183
                GoTo L3
            Case -182
                GoTo L0
        End Select
L2:
        flow = Support.ValueSource.SeedAt(80)
        GoTo L1
L3:
        stepNo = ConstantTable2.IndexAt(15)
        flow = -3
        GoTo L1
L4:
        z.OptionNo = NTables.OptionNo
        stepNo = 9
        GoTo L0
L5:
        z.Power = CalcNPar(ConstantTable2.IndexAt(12), CaseNo)
        stepNo = 1
        GoTo L0
L6:
        calcOption = z.N_lcalc
        stepNo = 4
        GoTo L0
L7:
        ' N_lcalc chooses how the group sizes are derived. Option 0 reads N1 and Ndiff directly.
        ' Option 1 reads N1 and uses row IndexAt(15) as a multiplier. Option 2 splits a total at
        ' L14. Any other value sets stepNo 10 and keeps dispatching.
        Select Case calcOption
            Case 0
                z.N1 = NumericHelpers.RoundHalfAway(CalcNPar(ConstantTable2.IndexAt(7), CaseNo))
                If z.N1 < ConstantTable2.ValueAt(0) Then
                    z.N1 = ConstantTable2.ValueAt(0)
                End If
                z.Ndiff = NumericHelpers.RoundHalfAway(CalcNPar(ConstantTable2.IndexAt(15), CaseNo))
                GoTo L15
            Case 1
                z.N1 = NumericHelpers.RoundHalfAway(CalcNPar(ConstantTable2.IndexAt(7), CaseNo))
                If z.N1 < ConstantTable2.ValueAt(0) Then
                    z.N1 = ConstantTable2.ValueAt(0)
                End If
                ' Example: N1 = 40 and a multiplier of 0.5 give temp = 20, so Ndiff = 20 and N =
                ' 60 at L15, provided neither value is below the floor.
                temp = z.N1 * CalcNPar(ConstantTable2.IndexAt(15), CaseNo)
                z.Ndiff = Math.Abs(NumericHelpers.RoundHalfAway(temp))
                GoTo L15
            Case 2
                GoTo L14
            Case Else
                stepNo = 10
                GoTo L0
        End Select
L8:
        z.Current_Step = ConstantTable2.IndexAt(0)
        stepNo = ConstantTable2.IndexAt(24)
        GoTo L0
L9:
        z.Alpha = CalcNPar(ConstantTable2.IndexAt(2), CaseNo)
        stepNo = 2
        GoTo L0
L10:
        z.TestValue = CalcNPar(ConstantTable2.IndexAt(1), CaseNo)
        stepNo = 6
        GoTo L0
L11:
        z.CaseNo = CaseNo
        stepNo = 7
        GoTo L0
L12:
        z.N_lcalc = NTables.N_lcalc
        stepNo = 3
        GoTo L0
L13:
        GoTo L15
L14:
        ' Option 2 treats row IndexAt(7) as a total. N1 is its rounded share scaled by row
        ' IndexAt(15) over ValueAt(10), and Ndiff is the remainder, so a total of 100 with N1 = 30
        ' gives Ndiff = 70 and N = 100.
        temp = NumericHelpers.RoundHalfAway(CalcNPar(ConstantTable2.IndexAt(7), CaseNo)) * CalcNPar(ConstantTable2.IndexAt(15), CaseNo) / ConstantTable2.ValueAt(10)
        z.N1 = Math.Abs(NumericHelpers.RoundHalfAway(temp))
        If z.N1 < ConstantTable2.ValueAt(0) Then
            z.N1 = ConstantTable2.ValueAt(0)
        End If
        z.Ndiff = Math.Abs(CalcNPar(ConstantTable2.IndexAt(7), CaseNo) - z.N1)
L15:
        ' All three options meet here. Ndiff gets the same floor as N1, and N is summed only after
        ' both floors are applied.
        If z.Ndiff < ConstantTable2.ValueAt(0) Then
            z.Ndiff = ConstantTable2.ValueAt(0)
        End If
        z.N = z.N1 + z.Ndiff
        GoTo L17
L16:
        ' The closing state machine sets LowerLimit and UpperLimit to ValueAt(9) and NegPower from
        ' the Power read earlier in this call, then leaves through case -173.
        tailState = tailState Xor ConstantTable2.IndexAt(53)
        Select Case tailState
            Case -176
                z.LowerLimit = ConstantTable2.ValueAt(9)
                tailState = -3
                GoTo L16
            Case -175
                z.NegPower = ConstantTable2.ValueAt(0) - z.Power
                tailState = -4
                GoTo L16
            Case -174
                z.UpperLimit = ConstantTable2.ValueAt(9)
                GoTo L19
            Case -173
                Return
        End Select
L17:
        tailState = Support.ValueSource.SeedAt(80)
        GoTo L16
L18:
        flow = -2
        GoTo L1
L19:
        tailState = -2
        GoTo L16
    End Sub

    ''' <summary>
    ''' Computes Ring_Force and Euler_Angle from the sizes and settings Calculation stored in z. If
    ''' TestValue fails the range check, both fields get ValueAt(9).
    ''' </summary>
    Private Sub ShowGetpr(ByRef z As PassStructures.PowerInputs)
        Dim spread As Double
        Dim optionNo As Integer
        Dim lowerI, cdfLowJ, cdfHighK As Double
        Dim flag As Integer
        Dim lowerF, arg As Double
        Dim stateM, stateN, stateR As Integer
        Dim useFlag As Integer

        ' flag is 0 only when TestValue lies strictly between ValueAt(5) and ValueAt(0) and the
        ' ValueAt(11) equality indicator equals IndexAt(0). And evaluates all three tests.
        If z.TestValue > ConstantTable2.ValueAt(5) And z.TestValue < ConstantTable2.ValueAt(0) And If(z.TestValue = ConstantTable2.ValueAt(11), 1, 0) = ConstantTable2.IndexAt(0) Then
            flag = 0
        Else
            flag = 1
        End If
        If flag = 0 Then
            Dim ratio As Double = z.N1 / z.N
            GoTo L1
L0:
            stateN = stateN Xor ConstantTable2.IndexAt(191)
            Select Case stateN
                Case -177
                    If optionNo = 0 Then
                        GoTo L2
                    End If
                    stateN = -26
                    GoTo L0
                Case -176
                    ' spread grows with the square root of ValueAt(138)·N·ratio·(ValueAt(0) −
                    ' ratio) and with TestValue's distance from ValueAt(11). Math.Abs keeps the
                    ' root's argument non-negative.
                    spread = Math.Sqrt(Math.Abs(ConstantTable2.ValueAt(138) * z.N * ratio * (ConstantTable2.ValueAt(0) - ratio))) * Math.Abs(z.TestValue - ConstantTable2.ValueAt(11))
                    stateN = -27
                    GoTo L0
                Case -175
                    optionNo = z.OptionNo
                    stateN = Support.ValueSource.SeedAt(88)
                    GoTo L0
                Case -174
                    useFlag = 0
                    GoTo L3
            End Select
L1:
            stateN = SampleSizeCalculator2.SelectConstant(73)
            GoTo L0
L2:
            useFlag = 1
L3:
            If useFlag = 0 Then
                ' On the useFlag 0 path, only an OptionNo equal to IndexAt(1) continues to the
                ' two-bound computation. Any other option returns and leaves both result fields
                ' untouched.
                If optionNo <> ConstantTable2.IndexAt(1) Then
                    Return
                End If
            Else
                ' Single-bound result for OptionNo 0: Ring_Force = StandardNormalCdf(spread +
                ' StandardNormalQuantile(Alpha)), and Euler_Angle = ValueAt(0) − Ring_Force.
                lowerF = ApproximationMath.StandardNormalQuantile(z.Alpha)
                GoTo L5
L4:
                stateR = stateR Xor ConstantTable2.IndexAt(49)
                Select Case stateR
                    Case -178
                        arg = spread + lowerF
                        z.Ring_Force = ApproximationMath.StandardNormalCdf(arg)
                        stateR = -28
                        GoTo L4
                    Case -177
                        z.Euler_Angle = ConstantTable2.ValueAt(0) - z.Ring_Force
                        stateR = -5
                        GoTo L4
                    Case -176
                        Return
                End Select
L5:
                stateR = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                GoTo L4
            End If
            arg = z.Alpha / ConstantTable2.ValueAt(8)
            GoTo L7
L6:
            stateM = stateM Xor ConstantTable2.IndexAt(271)
            Select Case stateM
                Case -178
                    lowerI = ApproximationMath.StandardNormalQuantile(arg)
                    stateM = -4
                    GoTo L6
                Case -177
                    z.Euler_Angle = ConstantTable2.ValueAt(0) - z.Ring_Force
                    stateM = -5
                    GoTo L6
                Case -176
                    ' Ring_Force = cdfHighK − cdfLowJ, where both come from lowerI, the quantile
                    ' of Alpha/ValueAt(8). lowerI and both CDF values must exist before this case
                    ' runs, and Euler_Angle is taken from the result afterwards.
                    z.Ring_Force = cdfHighK - cdfLowJ
                    stateM = -32
                    GoTo L6
                Case -175
                    arg = spread + lowerI
                    stateM = -3
                    GoTo L6
                Case -174
                    cdfHighK = ApproximationMath.StandardNormalCdf(arg)
                    stateM = -1
                    GoTo L6
                Case -173
                    Dim zero As Double = ConstantTable2.ValueAt(0)
                    arg = spread - lowerI
                    cdfLowJ = zero - ApproximationMath.StandardNormalCdf(arg)
                    stateM = -2
                    GoTo L6
                Case -172
                    Return
            End Select
L7:
            stateM = TrialBoundsThree.GetCaseValue(103)
            GoTo L6
        End If

        ' The flag-0 block leaves only through Return, so these fallback assignments run only when
        ' flag is 1.
        z.Euler_Angle = ConstantTable2.ValueAt(9)
        z.Ring_Force = ConstantTable2.ValueAt(9)

    End Sub

    Private Enum RowField
        Test
        Unused
        Alpha
        Power
        N1
        Extra
    End Enum

End Module
