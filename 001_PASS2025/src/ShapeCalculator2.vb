' Reads one column of a two-dimensional results array into a SimResult record, works out the
' remaining cell values from the one value that was supplied, and writes footer lines for a
' report. ReadResultColumn copies rows of the chosen column into the record. It picks one of two
' reading paths by settings.Layer and sets InputMode from settings.Version. ComputeCellProportions
' then uses InputMode to know which field holds the given value. Both methods mark an unusable
' column by writing a code into GroupIndex, and a later check can overwrite an earlier code.
' AddPowerFooter depends only on the report settings and the header it appends to.
Partial Module ShapeCalculator2
    ''' <summary>
    ''' Fills result from the column named by column, where each row index comes from
    ''' ConstantTable2.ConstantHashValue. It also copies Layer, PageNumber, Border and Version from
    ''' settings. state and flag are given ConstantHashValue(0). The first loop leaves in only two
    ''' ways: the Layer test picks branch 0, and case 186 picks branch 1.
    ''' </summary>
    Private Sub ReadResultColumn(ByRef state As Integer, ByRef flag As Integer, ByRef column As Integer, ByRef result As TrialSimulator.SimResult, ByRef values(,) As Double, ByRef settings As TrialSimulator.ReportSettings)
        Dim branch As Integer
        Dim selector As Integer
        Dim bound As Double

        state = ConstantTable2.ConstantHashValue(0)
        selector = ConstantTable2.ConstantHashValue(6)
        Do
            ' Each pass XORs the stored selector with a fixed value, so a case that assigns
            ' selector = n sends control to the case equal to n Xor that value. Any unmatched
            ' value restarts from the initial selector.
            selector = selector Xor ConstantTable2.ConstantHashValue(208)
            Select Case selector
                Case 178
                    ' A Layer of 0 takes the first reading path. Otherwise the loop goes on until
                    ' case 186 chooses branch 1.
                    If settings.Layer = 0 Then
                        GoTo FirstBranch
                    Else
                        selector = 9
                    End If
                Case 179
                    result.Rank = settings.PageNumber
                    selector = 10
                Case 180
                    flag = ConstantTable2.ConstantHashValue(0)
                    selector = 0
                Case 181
                    result.BetaValue = values(ConstantTable2.ConstantHashValue(1), column)
                    selector = ConstantTable2.ConstantHashValue(3)
                Case 182
                    result.LayerType = settings.Layer
                    selector = 4
                Case 183
                    result.CountA = settings.Border
                    selector = 6
                Case 184
                    result.GroupIndex = ConstantTable2.ConstantHashValue(0)
                    selector = 1
                Case 185
                    ' InputMode records which field the Version switch further down fills, so
                    ' ComputeCellProportions knows which cell value was given.
                    result.InputMode = settings.Version
                    selector = 5
                Case 186
                    branch = 1
                    GoTo BranchChosen
                Case Else
                    selector = ConstantTable2.ConstantHashValue(6)
            End Select
        Loop
FirstBranch:
        branch = 0
BranchChosen:
        ' Branch 0 reads Residual and Median, sets SecondProportion to BetaValue + Median, and may
        ' flag the column. Branch 1 reads Numerator and RatioValue and sets SecondProportion to
        ' BetaValue * RatioValue instead. Example: BetaValue 0.3 with Median 0.1 gives 0.4 on
        ' branch 0, while BetaValue 0.3 with RatioValue 2 gives 0.6 on branch 1.
        If branch = 0 Then
            result.Residual = values(ConstantTable2.ConstantHashValue(2), column)
            selector = ConstantTable2.ConstantHashValue(458)
            Do
                selector = selector Xor ConstantTable2.ConstantHashValue(191)
                Select Case selector
                    Case 172
                        result.GroupIndex = ConstantTable2.ConstantHashValue(1)
                        selector = 5
                    Case 173
                        ' When CountA, copied from settings.Border, differs from
                        ' ConstantHashValue(1), the loop jumps straight to the difference check.
                        ' Otherwise the loop continues.
                        If result.CountA <> ConstantTable2.ConstantHashValue(1) Then
                            GoTo CheckDifference
                        Else
                            selector = 4
                        End If
                    Case 174
                        result.SecondProportion = result.BetaValue + result.Median
                        selector = 25
                    Case 175
                        result.Median = values(ConstantTable2.ConstantHashValue(12), column)
                        selector = 26
                    Case 176
                        ' A Median at or below -Residual keeps the loop running. A larger Median
                        ' skips the difference check and goes straight to the shared reads.
                        If result.Median <= -result.Residual Then
                            selector = ConstantTable2.ConstantHashValue(87)
                        Else
                            GoTo ReadCommon
                        End If
                    Case 177
                        GoTo ReadCommon
                    Case Else
                        selector = ConstantTable2.ConstantHashValue(458)
                End Select
            Loop
CheckDifference:
            ' Flags the column when the size of Median reaches Residual. For example, Residual
            ' 0.05 and Median -0.07 give 0.07 >= 0.05, so GroupIndex becomes ConstantHashValue(2).
            If Math.Abs(result.Median) >= result.Residual Then
                result.GroupIndex = ConstantTable2.ConstantHashValue(2)
            End If
        Else
            result.Numerator = values(ConstantTable2.ConstantHashValue(2), column)
            result.RatioValue = values(ConstantTable2.ConstantHashValue(12), column)
            result.SecondProportion = result.BetaValue * result.RatioValue
            ' A Numerator at or above ConstantKeyValue(0) flags the column with
            ' ConstantHashValue(12).
            If result.Numerator >= ConstantTable2.ConstantKeyValue(0) Then
                result.GroupIndex = ConstantTable2.ConstantHashValue(12)
            End If
        End If
' Both branches, and the early exits from the branch-0 loop, meet here to read N, InputValue and
' Alpha.
ReadCommon:
        result.N = values(ConstantTable2.ConstantHashValue(7), column)
        result.InputValue = values(ConstantTable2.ConstantHashValue(15), column)
        ' The same row read into InputValue is stored again in the one field that Version names,
        ' which is the field ComputeCellProportions treats as given. A Version outside 0 to 7
        ' fills none of these fields.
        Select Case settings.Version
            Case 0
                result.CellProportion = values(ConstantTable2.ConstantHashValue(15), column)
            Case 1
                result.StdError = values(ConstantTable2.ConstantHashValue(15), column)
            Case 2
                result.Intercept = values(ConstantTable2.ConstantHashValue(15), column)
            Case 3
                result.Slope = values(ConstantTable2.ConstantHashValue(15), column)
            Case 4
                result.Weight = values(ConstantTable2.ConstantHashValue(15), column)
            Case 5
                result.Estimate = values(ConstantTable2.ConstantHashValue(15), column)
            Case 6
                result.Bias = values(ConstantTable2.ConstantHashValue(15), column)
            Case 7
                result.Denominator = values(ConstantTable2.ConstantHashValue(15), column)
        End Select
        result.Alpha = values(ConstantTable2.ConstantHashValue(8), column)
        ' This loop reads LowerBound and computes CriticalValue from Alpha. It leaves either to
        ' SetMaximum or, when settings.Shading equals ConstantHashValue(6), straight to SetPower,
        ' in which case Maximum is not set.
        selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        Do
            selector = selector Xor ConstantTable2.ConstantHashValue(636)
            Select Case selector
                Case -170
                    bound = ConstantTable2.ConstantKeyValue(0) - result.Alpha
                    result.CriticalValue = ApproximationMath.StandardNormalQuantile(bound)
                    selector = Support.ValueSource.SeedKey(89)
                Case -169
                    If settings.Shading = ConstantTable2.ConstantHashValue(6) Then
                        GoTo SetPower
                    Else
                        selector = -23
                    End If
                Case -168
                    result.LowerBound = values(ConstantTable2.ConstantHashValue(6), column)
                    selector = -25
                Case -167
                    GoTo SetMaximum
                Case Else
                    selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
            End Select
        Loop
SetMaximum:
        ' Maximum uses the same quantile transform as CriticalValue, applied to LowerBound instead
        ' of Alpha.
        bound = ConstantTable2.ConstantKeyValue(0) - result.LowerBound
        result.Maximum = ApproximationMath.StandardNormalQuantile(bound)
SetPower:
        ' When LowerBound equals ConstantKeyValue(9), Power is set to that same constant.
        ' Otherwise Power is ConstantKeyValue(0) minus LowerBound; for example, LowerBound 0.2
        ' gives ConstantKeyValue(0) - 0.2.
        If result.LowerBound = ConstantTable2.ConstantKeyValue(9) Then
            result.Power = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        Else
            result.Power = ConstantTable2.ConstantKeyValue(0) - result.LowerBound
        End If
    End Sub

    ''' <summary>
    ''' Derives the four cells CellProportion, Intercept, Slope and StdError from the one input that
    ''' InputMode names, using BetaValue and SecondProportion as margins. In modes 0 to 3, 6 and 7,
    ''' Intercept + CellProportion equals BetaValue and Slope + CellProportion equals
    ''' SecondProportion, and StdError takes what remains of ConstantKeyValue(0). The method expects
    ''' InputMode, BetaValue and SecondProportion as ReadResultColumn leaves them.
    ''' </summary>
    Private Sub ComputeCellProportions(ByRef result As TrialSimulator.SimResult)
        Dim selector As Integer

        Select Case result.InputMode
            Case 0
                ' Example for mode 0: BetaValue 0.6, SecondProportion 0.5 and CellProportion 0.2
                ' give Intercept 0.4 and Slope 0.3. StdError is then ConstantKeyValue(0) minus
                ' 0.9.
                result.Intercept = result.BetaValue - result.CellProportion
                result.Slope = result.SecondProportion - result.CellProportion
                result.StdError = ConstantTable2.ConstantKeyValue(0) - result.CellProportion - result.Intercept - result.Slope
            Case 1
                result.Intercept = ConstantTable2.ConstantKeyValue(0) - result.SecondProportion - result.StdError
                result.Slope = ConstantTable2.ConstantKeyValue(0) - result.BetaValue - result.StdError
                result.CellProportion = ConstantTable2.ConstantKeyValue(0) - result.StdError - result.Intercept - result.Slope
            Case 2
                result.CellProportion = result.BetaValue - result.Intercept
                result.Slope = result.SecondProportion - result.CellProportion
                result.StdError = ConstantTable2.ConstantKeyValue(0) - result.CellProportion - result.Intercept - result.Slope
            Case 3
                result.CellProportion = result.SecondProportion - result.Slope
                result.Intercept = result.BetaValue - result.CellProportion
                result.StdError = ConstantTable2.ConstantKeyValue(0) - result.CellProportion - result.Intercept - result.Slope
            Case 4
                ' Mode 4 treats Weight as given. Intercept comes from Weight and the two margins
                ' divided by ConstantKeyValue(8). The loop then derives CellProportion and Slope
                ' from Intercept, and StdError from Weight and CellProportion.
                result.Intercept = (ConstantTable2.ConstantKeyValue(0) - result.Weight - result.SecondProportion + result.BetaValue) / ConstantTable2.ConstantKeyValue(8)
                selector = ConstantTable2.ConstantHashValue(65)
                Do
                    selector = selector Xor ConstantTable2.ConstantHashValue(637)
                    Select Case selector
                        Case 170
                            result.StdError = result.Weight - result.CellProportion
                            selector = 21
                        Case 171
                            result.CellProportion = result.BetaValue - result.Intercept
                            selector = 18
                        Case 172
                            result.Slope = ConstantTable2.ConstantKeyValue(0) - result.Intercept - result.Weight
                            selector = 19
                        Case 173
                            Exit Do
                        Case Else
                            selector = ConstantTable2.ConstantHashValue(65)
                    End Select
                Loop
            Case 5
                ' Mode 5 treats Estimate as given and derives Slope first. In the loop, Intercept
                ' needs Slope, CellProportion needs Intercept, and StdError needs CellProportion,
                ' so these steps depend on running in that order.
                result.Slope = (result.Estimate + result.SecondProportion - result.BetaValue) / ConstantTable2.ConstantKeyValue(8)
                selector = ConstantTable2.ConstantHashValue(9)
                Do
                    selector = selector Xor ConstantTable2.ConstantHashValue(50)
                    Select Case selector
                        Case 177
                            result.CellProportion = result.BetaValue - result.Intercept
                            selector = ConstantTable2.ConstantHashValue(107)
                        Case 178
                            result.StdError = ConstantTable2.ConstantKeyValue(0) - result.CellProportion - result.Estimate
                            selector = 24
                        Case 179
                            result.Intercept = result.Estimate - result.Slope
                            selector = 29
                        Case 180
                            Exit Do
                        Case Else
                            selector = ConstantTable2.ConstantHashValue(9)
                    End Select
                Loop
            Case 6
                ' Mode 6 scales BetaValue by Bias to get CellProportion; for example, Bias 0.5 and
                ' BetaValue 0.6 give 0.3. The other three cells are then derived as in mode 0.
                result.CellProportion = result.Bias * result.BetaValue
                result.Intercept = result.BetaValue - result.CellProportion
                result.Slope = result.SecondProportion - result.CellProportion
                result.StdError = ConstantTable2.ConstantKeyValue(0) - result.CellProportion - result.Intercept - result.Slope
            Case 7
                ' Mode 7 takes Denominator as the given value. When IsCorrelationInRange returns
                ' False, the column is flagged, but the cells are still computed.
                If Not IsCorrelationInRange(result.SecondProportion, result.BetaValue, result.Denominator) Then
                    result.GroupIndex = ConstantTable2.ConstantHashValue(7)
                End If
                ' CellProportion is Denominator times the square root of the product of both
                ' margins and their complements to ConstantKeyValue(0), plus the product of the
                ' margins. A Denominator of 0 leaves just SecondProportion * BetaValue.
                result.CellProportion = result.Denominator * Math.Sqrt(result.SecondProportion * result.BetaValue * (ConstantTable2.ConstantKeyValue(0) - result.SecondProportion) * (ConstantTable2.ConstantKeyValue(0) - result.BetaValue)) + result.SecondProportion * result.BetaValue
                selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                Do
                    selector = selector Xor ConstantTable2.ConstantHashValue(191)
                    Select Case selector
                        Case -175
                            result.Intercept = result.BetaValue - result.CellProportion
                            selector = -26
                        Case -174
                            result.Slope = result.SecondProportion - result.CellProportion
                            selector = -25
                        Case -173
                            Exit Do
                        Case Else
                            selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                    End Select
                Loop
                ' StdError is computed after the loop because it needs both Intercept and Slope
                ' from it.
                result.StdError = ConstantTable2.ConstantKeyValue(0) - result.CellProportion - result.Intercept - result.Slope
            Case Else
        End Select

        ' Each cell whose size is under GlobalState.Tolerance is replaced by ConstantKeyValue(5)
        ' before the range checks. Values this close to zero are therefore judged as that
        ' constant.
        If Math.Abs(result.StdError) < GlobalState.Tolerance Then result.StdError = ConstantTable2.ConstantKeyValue(5)
        If Math.Abs(result.CellProportion) < GlobalState.Tolerance Then result.CellProportion = ConstantTable2.ConstantKeyValue(5)
        If Math.Abs(result.Intercept) < GlobalState.Tolerance Then result.Intercept = ConstantTable2.ConstantKeyValue(5)
        If Math.Abs(result.Slope) < GlobalState.Tolerance Then result.Slope = ConstantTable2.ConstantKeyValue(5)
        ' Each of the four cells must lie between ConstantKeyValue(5) and ConstantKeyValue(0)
        ' inclusive. Any failure writes ConstantHashValue(7) into GroupIndex, replacing any code
        ' set earlier, including one from ReadResultColumn.
        If result.StdError < ConstantTable2.ConstantKeyValue(5) Or result.StdError > ConstantTable2.ConstantKeyValue(0) Then
            result.GroupIndex = ConstantTable2.ConstantHashValue(7)
        End If
        If result.CellProportion < ConstantTable2.ConstantKeyValue(5) Or result.CellProportion > ConstantTable2.ConstantKeyValue(0) Then
            result.GroupIndex = ConstantTable2.ConstantHashValue(7)
        End If
        If result.Intercept < ConstantTable2.ConstantKeyValue(5) Or result.Intercept > ConstantTable2.ConstantKeyValue(0) Then
            result.GroupIndex = ConstantTable2.ConstantHashValue(7)
        End If
        If result.Slope < ConstantTable2.ConstantKeyValue(5) Or result.Slope > ConstantTable2.ConstantKeyValue(0) Then
            result.GroupIndex = ConstantTable2.ConstantHashValue(7)
        End If
    End Sub

    ''' <summary>
    ''' Appends footer lines to header through ArgumentPacker.AddFooter1Indexed. A Compact setting
    ''' equal to ConstantHashValue(1) adds one fixed line and stops. Otherwise a line chosen by
    ''' Height is added, with PageNumber placed between two strings when Height equals
    ''' ConstantHashValue(1). A further fixed line follows in every non-compact call.
    ''' </summary>
    Private Sub AddPowerFooter(ByRef settings As TrialSimulator.ReportSettings, ByRef header As PassStructures.HeType)
        If settings.Compact = ConstantTable2.ConstantHashValue(1) Then
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(3452136), ConstantTable2.ConstantHashValue(0), header, ConstantTable2.ConstantHashValue(0))
            Exit Sub
        End If
        If settings.Height = ConstantTable2.ConstantHashValue(1) Then
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(3452212) & CStr(settings.PageNumber) & StringTable.GetString(3452334), ConstantTable2.ConstantHashValue(0), header, ConstantTable2.ConstantHashValue(0))
        Else
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(3452389), ConstantTable2.ConstantHashValue(0), header, ConstantTable2.ConstantHashValue(0))
        End If
        ArgumentPacker.AddFooter1Indexed(StringTable.GetString(3452434), ConstantTable2.ConstantHashValue(0), header, ConstantTable2.ConstantHashValue(0))
    End Sub

End Module
