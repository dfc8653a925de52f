''' <summary>
''' Holds two private routines that work on a PowerTypes.BlandAltmanType record passed by reference.
''' ReadInputs fills the record's fields from one column of the matrix C1 and resets several
''' outputs. ComputePowerTrial derives t.PowerTrial from those fields using normal and Student t
''' quantiles and two noncentral t probabilities from ApproximationMath. Both routines move between
''' labelled steps by setting or xor-ing integer state variables with values from ConstantTable2,
''' SampleSizeCalculator2, VarianceMath and HypothesisSolverA, so the order in which steps run rests
''' on those returned values. Because t is ByRef, every field assigned here is visible to the
''' caller.
''' </summary>
Module BlandAltmanHelpers
    ''' <summary>
    ''' Every check that fails jumps to Step14, the end of the method, so t keeps whatever
    ''' PowerTrial holds at that moment, which before the calculation is the value set on entry.
    ''' </summary>
    Private Sub ComputePowerTrial(ByRef t As PowerTypes.BlandAltmanType)
        Dim loaComplement As Double
        Dim ciComplement As Double
        Dim zValue As Double
        Dim lowerMargin As Double
        Dim upperMargin As Double
        Dim effectiveN As Double
        Dim standardError As Double
        Dim probability As Double
        Dim lowerRatio As Double
        Dim upperRatio As Double
        Dim regionValue As Double
        Dim lowerTail As Double
        Dim upperTail As Double
        Dim degreesOfFreedom As Double
        Dim stepState As Integer
        Dim branchState As Integer
        Dim dispatchState As Integer

        ' Sets the result before anything else so every early exit returns a defined value instead
        ' of one left from an earlier call.
        t.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        GoTo Step3
Step0:
        branchState = branchState Xor ConstantTable2.ConstantHashValue(238)
        GoTo Step2
Step1:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(262)
        ' A dispatchState value that matches no case falls through into Step2, which reloads
        ' dispatchState from the table and dispatches again.
        Select Case dispatchState
            Case 166
                GoTo Step3
            Case 167
                ' Picks the next input check or setup step; a branchState that matches no case
                ' sets dispatchState to 1 and dispatches again.
                Select Case branchState
                    Case 172
                        GoTo Step4
                    Case 173
                        GoTo Step5
                    Case 174
                        GoTo Step6
                    Case 175
                        GoTo Step7
                    Case 176
                        GoTo Step8
                    Case 177
                        GoTo Step9
                    Case 178
                        GoTo Step10
                End Select
                dispatchState = 1
                GoTo Step1
            Case 168
                GoTo Step0
        End Select
Step2:
        dispatchState = ConstantTable2.ConstantHashValue(0)
        GoTo Step1
Step3:
        branchState = ConstantTable2.ConstantHashValue(4)
        dispatchState = 15
        GoTo Step1
Step4:
        ' This difference from ConstantKeyValue(0) is later divided by ConstantKeyValue(8) and
        ' subtracted from ConstantKeyValue(0) to form a quantile probability at case -151.
        loaComplement = ConstantTable2.ConstantKeyValue(0) - t.CLLoA
        branchState = ConstantTable2.ConstantHashValue(86)
        GoTo Step0
Step5:
        ' N must exceed ConstantKeyValue(0), because effectiveN, the 1/N term of the standard
        ' error and the degrees of freedom all depend on it.
        If Not (t.N > ConstantTable2.ConstantKeyValue(0)) Then
            GoTo Step14
        End If
        branchState = 9
        GoTo Step0
Step6:
        If Not (t.SD > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo Step14
        End If
        branchState = 8
        GoTo Step0
Step7:
        If Not (t.CLLoA > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo Step14
        End If
        branchState = 20
        GoTo Step0
Step8:
        ' A Delta equal to ConstantKeyValue(9), the same constant PowerTrial starts with, ends the
        ' method without computing.
        If t.Delta = ConstantTable2.ConstantKeyValue(9) Then
            GoTo Step14
        End If
        branchState = 11
        GoTo Step0
Step9:
        If Not (t.CLCI > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo Step14
        End If
        branchState = 21
        GoTo Step0
Step10:
        GoTo Step12
Step11:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(50)
        Select Case stepState
            Case -163
                ' Degrees of freedom are recomputed here and in both tail cases, so each case uses
                ' the current N whatever order the cases run in.
                degreesOfFreedom = t.N - ConstantTable2.ConstantKeyValue(0)
                ' regionValue is the single critical point at which both noncentral t tails are
                ' evaluated at -154 and -152.
                regionValue = ApproximationMath.StudentTQuantile(probability, degreesOfFreedom)
                stepState = -60
                GoTo Step11
            Case -162
                ' The upper and lower margins share the zValue * SD term and differ only in the
                ' sign of D around Delta; each is divided by standardError to give the
                ' noncentrality for one tail.
                upperMargin = t.Delta + t.D - zValue * t.SD
                stepState = VarianceMath.ResolveSelector(163)
                GoTo Step11
            Case -161
                lowerRatio = lowerMargin / standardError
                stepState = -53
                GoTo Step11
            Case -160
                probability = ConstantTable2.ConstantKeyValue(0) - ciComplement / ConstantTable2.ConstantKeyValue(8)
                stepState = -15
                GoTo Step11
            Case -159
                ciComplement = ConstantTable2.ConstantKeyValue(0) - t.CLCI
                stepState = -59
                GoTo Step11
            Case -158
                zValue = ApproximationMath.StandardNormalQuantile(probability)
                stepState = -64
                GoTo Step11
            Case -157
                ' The result is ConstantKeyValue(0) less the sum of the two noncentral t values,
                ' both taken at the same regionValue and degrees of freedom.
                t.PowerTrial = ConstantTable2.ConstantKeyValue(0) - (lowerTail + upperTail)
                stepState = -57
                GoTo Step11
            Case -156
                ' Both ratios at -161 and -153 divide by standardError, so a zero or negative
                ' value stops the method first.
                If Not (standardError > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo Step14
                End If
                stepState = -13
                GoTo Step11
            Case -155
                ' effectiveN is twice N less ConstantKeyValue(8); it is the denominator of the
                ' zValue squared term in the standard error.
                effectiveN = t.N + t.N - ConstantTable2.ConstantKeyValue(8)
                stepState = -58
                GoTo Step11
            Case -154
                degreesOfFreedom = t.N - ConstantTable2.ConstantKeyValue(0)
                upperTail = ApproximationMath.NoncentralTCdf(regionValue, degreesOfFreedom, upperRatio)
                stepState = -49
                GoTo Step11
            Case -153
                upperRatio = upperMargin / standardError
                stepState = -52
                GoTo Step11
            Case -152
                degreesOfFreedom = t.N - ConstantTable2.ConstantKeyValue(0)
                lowerTail = ApproximationMath.NoncentralTCdf(regionValue, degreesOfFreedom, lowerRatio)
                stepState = -54
                GoTo Step11
            Case -151
                probability = ConstantTable2.ConstantKeyValue(0) - loaComplement / ConstantTable2.ConstantKeyValue(8)
                stepState = -50
                GoTo Step11
            Case -150
                ' Math.Abs keeps the square root argument non-negative, since Math.Sqrt returns
                ' NaN for a negative input, which can arise when effectiveN is negative.
                standardError = t.SD * Math.Sqrt(Math.Abs(ConstantTable2.ConstantKeyValue(0) / t.N + zValue * zValue / effectiveN))
                stepState = -56
                GoTo Step11
            Case -149
                ' A computed PowerTrial that is not below ConstantKeyValue(5) is kept and the
                ' method returns; a smaller one lets the steps continue.
                If Not (t.PowerTrial < ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo Step14
                End If
                stepState = -63
                GoTo Step11
            Case -148
                lowerMargin = t.Delta - t.D - zValue * t.SD
                stepState = -14
                GoTo Step11
            Case -147
                GoTo Step13
        End Select
Step12:
        stepState = HypothesisSolverA.MapCodeToValue(105)
        GoTo Step11
Step13:
        ' Overwrites the result with ConstantKeyValue(5), the same bound used by the checks on SD,
        ' CLLoA, CLCI, standardError and the computed PowerTrial.
        t.PowerTrial = ConstantTable2.ConstantKeyValue(5)
Step14:
    End Sub

    ''' <summary>
    ''' Loads the inputs that ComputePowerTrial reads, taking each from column Col1 of C1 with a row
    ''' index drawn from ConstantTable2.ConstantHashValue; every parameter is ByRef, so the caller
    ''' receives RowY, RowE, CLLoU, CLCt and the filled record.
    ''' </summary>
    Private Sub ReadInputs(ByRef RowY As Integer,
  ByRef RowE As Integer,
  ByRef Col1 As Integer,
  ByRef CLLoU As Double,
  ByRef CLCt As Double,
  ByRef C1 As Double(,),
  ByRef t As PowerTypes.BlandAltmanType)
        Dim fieldState As Integer
        Dim branchState As Integer
        Dim dispatchState As Integer

        ' RowY is assigned before any state dispatch, so it is set even if the field loop leaves
        ' early.
        RowY = ConstantTable2.ConstantHashValue(0)
        GoTo Step6
Step0:
        fieldState = fieldState Xor ConstantTable2.ConstantHashValue(233)
        GoTo Step4
Step1:
        branchState = branchState Xor ConstantTable2.ConstantHashValue(236)
        GoTo Step3
Step2:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(49)
        Select Case dispatchState
            Case -163
                Select Case branchState
                    Case -171
                        GoTo Step5
                    Case -170
                        GoTo Step6
                    Case -169
                        GoTo Step7
                End Select
                GoTo Step8
            Case -162
                GoTo Step4
            Case -161
                GoTo Step1
        End Select
Step3:
        dispatchState = SampleSizeCalculator2.SelectConstant(77)
        GoTo Step2
Step4:
        branchState = SampleSizeCalculator2.SelectConstant(77)
        dispatchState = -12
        GoTo Step2
Step5:
        ' Each case assigns one value and then xors fieldState at Step0 to choose the next one.
        ' Case 181 goes by way of Step9, which sets fieldState to 18 first. Case 182 is the only
        ' exit, and any other value goes back through Step1 to dispatch again.
        Select Case fieldState
            Case 171
                ' C1 needs a row for every ConstantHashValue index read here and a column Col1, or
                ' the array access throws IndexOutOfRangeException.
                t.N = C1(ConstantTable2.ConstantHashValue(2), Col1)
                fieldState = 22
                GoTo Step0
            Case 172
                RowE = ConstantTable2.ConstantHashValue(0)
                fieldState = 10
                GoTo Step0
            Case 173
                t.CLCI = C1(ConstantTable2.ConstantHashValue(7), Col1)
                fieldState = 15
                GoTo Step0
            Case 174
                ' Resets the output to the same starting constant that ComputePowerTrial assigns
                ' on entry.
                t.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                fieldState = 20
                GoTo Step0
            Case 175
                t.SD = C1(ConstantTable2.ConstantHashValue(6), Col1)
                fieldState = 23
                GoTo Step0
            Case 176
                t.Power = C1(ConstantTable2.ConstantHashValue(1), Col1)
                fieldState = 21
                GoTo Step0
            Case 177
                t.CLLoA = C1(ConstantTable2.ConstantHashValue(12), Col1)
                fieldState = 9
                GoTo Step0
            Case 178
                t.D = C1(ConstantTable2.ConstantHashValue(8), Col1)
                fieldState = 11
                GoTo Step0
            Case 179
                t.Delta = C1(ConstantTable2.ConstantHashValue(15), Col1)
                fieldState = ConstantTable2.ConstantHashValue(26)
                GoTo Step0
            Case 180
                CLLoU = ConstantTable2.ConstantKeyValue(9)
                fieldState = 17
                GoTo Step0
            Case 181
                CLCt = ConstantTable2.ConstantKeyValue(9)
                GoTo Step9
            Case 182
                Exit Sub
            Case Else
                branchState = -11
                GoTo Step1
        End Select
Step6:
        fieldState = ConstantTable2.ConstantHashValue(24)
        branchState = -12
        GoTo Step1
Step7:
        GoTo Step0
Step8:
        dispatchState = -11
        GoTo Step2
Step9:
        fieldState = 18
        GoTo Step0
    End Sub

    Private Enum BlandAltmanField As Integer
        Test = 0
        Power = 1
        N = 2
        Difference = 3
        Average = 4
        Limit = 5
        D = 6
        SD = 7
    End Enum
End Module
