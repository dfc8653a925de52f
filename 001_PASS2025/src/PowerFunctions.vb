''' <summary>
''' Module that prepares and evaluates one column of a study design for a binary outcome.
''' AssignColumns copies design values from a column of a shared Double grid into a MenRandBinType
''' record and may overwrite that column's power or sample-size row. ComputePowerTrial then reads N,
''' R2, PC, OR1, Alpha and AltHypo from the same record and stores a normal-approximation power in
''' PowerTrial. Both routines take the record ByRef, so their changes reach the caller. Most row
''' numbers, codes and constants come from ConstantTable2 lookups rather than literals.
''' </summary>
Module PowerFunctions

    ''' <summary>
    ''' Named slot numbers from 0 to 12, with no member for 7.
    ''' </summary>
    Private Enum ParameterIndex
        None = 0
        Power = 1
        Alpha = 2
        N = 3
        Slot4 = 4
        PC = 5
        Slot6 = 6
        Slot8 = 8
        Slot9 = 9
        Slot10 = 10
        Slot11 = 11
        Slot12 = 12
    End Enum

    ''' <summary>
    ''' Per-column working record that AssignColumns fills and resets and ComputePowerTrial reads.
    ''' Nothing in this module writes most of its search and bookkeeping fields (Upper, Lower, NCP,
    ''' Sides and others).
    ''' </summary>
    <Serializable>
    Private Structure MenRandBinType
        Dim AltHypo As Integer
        'Conventional design variables
        Dim Alpha As Double
        Dim Power As Double
        Dim N As Double
        Dim PowerTrial As Double
        'Other Arguments
        Dim OR1 As Double 'Exposed odds ratio
        Dim PC As Double 'Pr(Y = 1 | X = 0)
        Dim R2 As Double 'R2 for the regression on X
        Dim SX As Double 'sd(X)
        Dim SY As Double 'sqrt[V(Y)] marginal
        Dim SdByx As Double 'sqrt[V(Y | X)] conditional
        Dim VarEy As Double
        Dim CovEyEx As Double
        Dim NCP As Double
        Dim SolveFor As Integer
        Dim Finish As Integer
        Dim LogicType As Integer
        Dim Upper As Double 'upper end of search interval
        Dim Lower As Double 'lower end of search interval
        Dim iter As Integer '# of evaluations taken
        Dim MaxIters As Double
        Dim Old1 As Double
        Dim Old2 As Double
        Dim ParmDbl As Double
        Dim Sides As Integer
    End Structure

    Private Sub AssignColumns(ByVal column As Integer, ByRef info As MenRandBinType, ByRef grid As Double(,))
        'Assign_Columns
        Dim solveFor As Integer
        'CPP_BEGIN_EXCLUDE
        'Assign the Variables to Columns
        info.Finish = ConstantTable2.ConstantHashValue(0)
        Dim caseKey As Integer
        Dim branchKey As Integer
        Dim dispatchKey As Integer
        ' Control moves between labels through three integer keys. Advance, Branch and Dispatch
        ' each XOR a key with a table value before choosing the next label, so the order of the
        ' field reads depends on ConstantTable2 contents.
        GoTo Start
Advance:
        ' After the case key changes, Reset reloads branchKey and sets dispatchKey to -1 before
        ' dispatching again.
        caseKey = caseKey Xor ConstantTable2.ConstantHashValue(62)
        GoTo Reset
Branch:
        branchKey = branchKey Xor ConstantTable2.ConstantHashValue(681)
        GoTo Seed
Dispatch:
        dispatchKey = dispatchKey Xor ConstantTable2.ConstantHashValue(49)
        ' Only -174 selects a target by branchKey. A branchKey with no matching case goes to
        ' Fallback, and a dispatchKey with no matching case falls through into Seed.
        Select Case dispatchKey
            Case -174
                Select Case branchKey
                    Case 172
                        GoTo Start
                    Case 173
                        GoTo Evaluate
                    Case 174
                        GoTo Repeat
                End Select
                GoTo Fallback
            Case -173
                GoTo Reset
            Case -172
                GoTo Branch
        End Select
Seed:
        dispatchKey = SampleSizeCalculator2.SelectConstant(78)
        GoTo Dispatch
Reset:
        branchKey = ConstantTable2.ConstantHashValue(458)
        dispatchKey = -1
        GoTo Dispatch
Start:
        caseKey = TrialBoundsThree.GetCaseValue(86)
        branchKey = 24
        GoTo Branch
Evaluate:
        ' Each case does one read or test, then sets the next caseKey and goes through Advance. An
        ' unknown caseKey sets branchKey to 26 and re-enters Branch.
        Select Case caseKey
            Case -170
                ' solveFor stays 0 until case -161 copies info.SolveFor, so this test sees
                ' whatever has been copied by the time it runs.
                If solveFor = ConstantTable2.ConstantHashValue(1) Then
                    GoTo SetPowerColumn
                End If
                caseKey = Support.ValueSource.SeedKey(76)
                GoTo Advance
            Case -169
                ' Each design value comes from a row of the given column, with the row index taken
                ' from ConstantTable2.
                info.Alpha = grid(ConstantTable2.ConstantHashValue(2), column)
                caseKey = -24
                GoTo Advance
            Case -168
                info.iter = ConstantTable2.ConstantHashValue(0)
                caseKey = -20
                GoTo Advance
            Case -167
                info.PC = grid(ConstantTable2.ConstantHashValue(15), column)
                caseKey = -23
                GoTo Advance
            Case -166
                info.N = grid(ConstantTable2.ConstantHashValue(12), column)
                caseKey = -17
                GoTo Advance
            Case -165
                info.R2 = grid(ConstantTable2.ConstantHashValue(8), column)
                caseKey = -19
                GoTo Advance
            Case -164
                If solveFor = ConstantTable2.ConstantHashValue(12) Then
                    GoTo SetSampleColumn
                End If
                caseKey = -46
                GoTo Advance
            Case -163
                info.OR1 = grid(ConstantTable2.ConstantHashValue(7), column)
                caseKey = -21
                GoTo Advance
            Case -162
                ' The row read into Power here is the same row that SetPowerColumn overwrites, so
                ' the stored Power depends on which of the two runs first.
                info.Power = grid(ConstantTable2.ConstantHashValue(1), column)
                caseKey = -27
                GoTo Advance
            Case -161
                solveFor = info.SolveFor
                caseKey = -28
                GoTo Advance
            Case -160
                GoTo Done
            Case Else
                branchKey = 26
                GoTo Branch
        End Select
Repeat:
        GoTo Advance
SetPowerColumn:
        ' Writes to the caller's grid, replacing the column's power entry with a table constant,
        ' then ends.
        grid(ConstantTable2.ConstantHashValue(1), column) = ConstantTable2.ConstantKeyValue(87)
        GoTo Done
SetSampleColumn:
        ' Replaces the sample-size entry, which is the same row read into N, and falls through
        ' into Done.
        grid(ConstantTable2.ConstantHashValue(12), column) = ConstantTable2.ConstantKeyValue(19)
Done:
        'CPP_END_EXCLUDE
        info.Old1 = ConstantTable2.ConstantKeyValue(9)
        info.Old2 = ConstantTable2.ConstantKeyValue(9)
        Return
Fallback:
        ' Reached only when dispatch -174 finds no matching branchKey. It retries with dispatchKey
        ' -8.
        dispatchKey = -8
        GoTo Dispatch
    End Sub

    Private Sub ComputePowerTrial(ByRef info As MenRandBinType)
        Dim quantileArg As Double
        Dim route As Integer

        ' Both N and OR1 must exceed the same table constant. VB's And evaluates both sides.
        If info.N > ConstantTable2.ConstantKeyValue(5) And info.OR1 > ConstantTable2.ConstantKeyValue(5) Then
            route = 0
        Else
            route = 1
        End If

        If route = 0 Then
            ' The log odds ratio is the effect size that is scaled in Compute.
            Dim logOdds As Double = Math.Log(info.OR1)
            Dim z As Double
            Dim caseKey As Integer
            Dim branchKey As Integer
            Dim dispatchKey As Integer
            GoTo Start
Advance:
            caseKey = caseKey Xor ConstantTable2.ConstantHashValue(191)
            GoTo Reset
Branch:
            branchKey = branchKey Xor ConstantTable2.ConstantHashValue(271)
            GoTo Seed
Dispatch:
            dispatchKey = dispatchKey Xor ConstantTable2.ConstantHashValue(636)
            Select Case dispatchKey
                Case 184
                    Select Case branchKey
                        Case 180
                            GoTo Start
                        Case 181
                            GoTo Evaluate
                        Case 182
                            GoTo Repeat
                    End Select
                    dispatchKey = 9
                    GoTo Dispatch
                Case 185
                    GoTo Reset
                Case 186
                    GoTo Branch
            End Select
Seed:
            dispatchKey = ConstantTable2.ConstantHashValue(24)
            GoTo Dispatch
Reset:
            branchKey = ConstantTable2.ConstantHashValue(66)
            dispatchKey = 10
            GoTo Dispatch
Start:
            caseKey = SampleSizeCalculator2.SelectConstant(78)
            branchKey = 25
            GoTo Branch
Evaluate:
            Select Case caseKey
                Case -179
                    ' When AltHypo differs from the table code, the one-sided quantile is used.
                    If info.AltHypo <> ConstantTable2.ConstantHashValue(12) Then
                        GoTo OneSided
                    End If
                    caseKey = -6
                    GoTo Advance
                Case -178
                    ' Two-sided case: alpha is divided by a table constant before it is
                    ' subtracted.
                    quantileArg = ConstantTable2.ConstantKeyValue(0) - info.Alpha / ConstantTable2.ConstantKeyValue(8)
                    caseKey = -5
                    GoTo Advance
                Case -177
                    GoTo Compute
                Case Else
                    branchKey = 27
                    GoTo Branch
            End Select
Repeat:
            GoTo Advance
OneSided:
            ' Falls straight into Compute.
            quantileArg = ConstantTable2.ConstantKeyValue(0) - info.Alpha
Compute:
            ' The square root of N·R2·PC·(c−PC), where c is the table constant, times log(OR1),
            ' minus the normal quantile. For example, N=100, R2=0.25 and PC=0.4 give N·R2·PC = 10
            ' before the (c−PC) factor.
            z = Math.Sqrt(info.N * info.R2 * info.PC * (ConstantTable2.ConstantKeyValue(0) - info.PC)) * logOdds - ApproximationMath.StandardNormalQuantile(quantileArg)
            ' Power is the standard normal CDF of z.
            info.PowerTrial = ApproximationMath.StandardNormalCdf(z)
            Return
        End If

        ' When the guard fails, PowerTrial takes the same constant used in the guard.
        info.PowerTrial = ConstantTable2.ConstantKeyValue(5)
    End Sub

End Module
