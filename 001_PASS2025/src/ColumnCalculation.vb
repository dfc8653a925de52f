''' <summary>
''' Reads two columns from a spreadsheet and computes power for a multi-group design measured at
''' several time points, then logs one power result for each candidate value in a bracketed search.
''' ParseTableColumns resolves both column specifications through LoadColumnData, which fills a
''' GEEColumnOfDataType with checked values or sets its error fields. GenerateEffectSizes sizes
''' every group from its ratio and calls ComputePower, which builds the rho matrix, asks
''' ComputeQValues for the per-time Qi and Qij terms, and combines them with the group means into a
''' noncentral chi-square power. ComputeQValues uses q.InType and q.ImMm to choose a linear,
''' stepwise, interpolated or list-based routine, or to blend an IM result with an MM result. Arrays
''' are sized by ReDim to their upper index, and the loops that read them start at
''' ConstantHashValue(1).
''' </summary>
Module ColumnCalculation
    Private Enum ContDetailField
        Sigma
        Power
        Alpha
        N
        R
        Beta
        Gamma
        Delta
        Epsilon
        Zeta
        Eta
    End Enum

    ''' <summary>
    ''' Resets the column's error fields and counts, then returns at the first problem with ErrFlag
    ''' set to ConstantHashValue(1). A failed parse leaves ErrMsg empty, while an empty column, a
    ''' sentinel cell or an out-of-range cell each set their own StringTable message. Because it
    ''' stops at the first bad cell, Values may be only partly filled after a failure, so callers
    ''' must test ErrFlag before reading Values.
    ''' </summary>
    Private Sub LoadColumnData(ByVal spec As String, _
                      ByRef sheet As PASS_2025.SpreadsheetFrm, _
                      ByRef column As SampleSizeCalc.GEEColumnOfDataType)

        Dim rangeCount As Integer
        Dim columns() As Integer
        Dim cell As SpreadFormats.ValueType
        Dim maxRanges As Integer

        ' These fields are cleared first so that a caller inspecting the column after an early
        ' return does not see counts left over from an earlier load.
        column.ErrFlag = ConstantTable2.ConstantHashValue(0)
        column.ErrMsg = ""
        column.ColNum = ConstantTable2.ConstantHashValue(0)
        column.NumValues = ConstantTable2.ConstantHashValue(0)

        ' Parse column number.
        maxRanges = ConstantTable2.ConstantHashValue(1)
        ' ParseRanges receives maxRanges as its limit and returns rangeCount and the columns
        ' array. A count below ConstantHashValue(1) counts as a failed parse, and
        ' ParseTableColumns then supplies the message.
        PageRangeParser.ParseRanges(maxRanges, spec, rangeCount, columns, sheet)
        If (rangeCount < ConstantTable2.ConstantHashValue(1)) Then
            column.ErrFlag = ConstantTable2.ConstantHashValue(1)
            Return
        End If

        ' Only the entry at ConstantHashValue(1) of columns is used, so any further ranges in the
        ' spec text have no effect on the column chosen.
        column.ColNum = columns(ConstantTable2.ConstantHashValue(1))
        column.ColName = sheet._sheetData.ColumnNames(column.ColNum)

        ' The row count comes from the workspace column itself, not from the spec, so it reflects
        ' however many rows the sheet currently reports for that column.
        column.NumValues = SpreadsheetNative.WorkspaceColumnLength(sheet, column.ColNum)
        If (column.NumValues < ConstantTable2.ConstantHashValue(1)) Then
            column.ErrMsg = StringTable.GetString(2045375)
            column.ErrFlag = ConstantTable2.ConstantHashValue(1)
            Return
        End If

        ' Dimension number of values.
        ReDim column.Values(column.NumValues)

        ' Retrieve values from spreadsheet.
        Dim row As Integer
        ' This buffer has upper bound ConstantHashValue(2) - 1. Only the slot at
        ' ConstantHashValue(1) is used, and it holds each raw cell before conversion.
        Dim cellValue(ConstantTable2.ConstantHashValue(2) - 1) As Object
        ' The column number is set once here, outside the loop; only cell.Row changes from one
        ' pass to the next.
        cell.VarNo = column.ColNum
        For row = ConstantTable2.ConstantHashValue(1) To column.NumValues
            cell.Row = row
            cellValue(ConstantTable2.ConstantHashValue(1)) = SpreadsheetNative.ReadWorkspaceCell(cell, sheet)
            ' CDbl raises InvalidCastException for a cell holding text that cannot be converted,
            ' so such a cell ends the load with an exception rather than through ErrFlag.
            column.Values(row) = CDbl(cellValue(ConstantTable2.ConstantHashValue(1)))
            ' A cell equal to ConstantKeyValue(9) is rejected with message 2045429, and the load
            ' stops at that row.
            If (column.Values(row) = ConstantTable2.ConstantKeyValue(9)) Then
                column.ErrMsg = StringTable.GetString(2045429)
                column.ErrFlag = ConstantTable2.ConstantHashValue(1)
                Return
            End If

            ' Check that the value lies within the allowed range.
            If (column.DataRangeFlag = ConstantTable2.ConstantHashValue(1)) Then
                Dim inRange As Integer
                If (column.Values(row) > ConstantTable2.ConstantKeyValue(0) Or _
                    column.Values(row) < ConstantTable2.ConstantKeyValue(5)) Then
                    inRange = 0
                Else
                    inRange = 1
                End If
                If (inRange = 0) Then
                    column.ErrFlag = ConstantTable2.ConstantHashValue(1)
                    column.ErrMsg = StringTable.GetString(2045377)
                    Return
                End If
            End If
        Next row
    End Sub
    ''' <summary>
    ''' Loads the two table columns named by items(firstIndex) and items(secondIndex) and checks
    ''' that their data agree. errFlag and errMsg are written only on failure, so the caller must
    ''' clear them beforehand to tell success from failure. A column-level failure is reported with
    ''' a message naming which column failed, while that column's own ErrMsg stays in firstColumn or
    ''' secondColumn.
    ''' </summary>
    Private Sub ParseTableColumns(ByVal firstIndex As Integer, _
                     ByVal secondIndex As Integer, _
                     ByRef items() As PassStructures.PanelObjType, _
                     ByRef firstColumn As SampleSizeCalc.GEEColumnOfDataType, _
                     ByRef secondColumn As SampleSizeCalc.GEEColumnOfDataType, _
                     ByRef sheet As PASS_2025.SpreadsheetFrm, _
                     ByRef errFlag As Integer, _
                     ByRef errMsg As String)

        ' Parses column specifications and validates the data.
        Dim firstName As String
        Dim secondName As String

        ' Initialize data flags.
        firstColumn.DataRangeFlag = ConstantTable2.ConstantHashValue(1)
        secondColumn.DataRangeFlag = ConstantTable2.ConstantHashValue(1)

        ' Retrieve names of the columns.
        firstName = UCase(Trim(CStr(items(firstIndex).ValueArray(ConstantTable2.ConstantHashValue(0)))))
        secondName = UCase(Trim(CStr(items(secondIndex).ValueArray(ConstantTable2.ConstantHashValue(0)))))

        ' Check validity of first table column.
        LoadColumnData(firstName, sheet, firstColumn)
        If (firstColumn.ErrFlag = ConstantTable2.ConstantHashValue(1)) Then
            errMsg = StringTable.GetString(2045742)
            errFlag = ConstantTable2.ConstantHashValue(1)
            Return
        End If

        ' Check validity of second table column.
        LoadColumnData(secondName, sheet, secondColumn)
        If (secondColumn.ErrFlag = ConstantTable2.ConstantHashValue(1)) Then
            errMsg = StringTable.GetString(2044351)
            errFlag = ConstantTable2.ConstantHashValue(1)
            Return
        End If

        ' Check that the number of data values is consistent.
        If (secondColumn.NumValues <> firstColumn.NumValues) Then
            errFlag = ConstantTable2.ConstantHashValue(1)
            errMsg = StringTable.GetString(2044371)
            Return
        End If

        ' Check that there are data values.
        If (firstColumn.NumValues = 0) Then
            errFlag = ConstantTable2.ConstantHashValue(1)
            errMsg = StringTable.GetString(2044532)
            Return
        End If

        ' Check that there are data values.
        If (secondColumn.NumValues = 0) Then
            errFlag = ConstantTable2.ConstantHashValue(1)
            errMsg = StringTable.GetString(2044495)
            Return
        End If
    End Sub
    ''' <summary>
    ''' Reads Tm, Rhoo, Qs, G, Ni, Mu, Sigma and Alpha, and writes SigmaM and ActualPower, or
    ''' ErrFlag and ErrMsg when the rho matrix fails. Ni must already be sized to G, with
    ''' Ni(ConstantHashValue(0)) holding the total across groups, as GenerateEffectSizes arranges.
    ''' Power is ConstantKeyValue(0) minus a noncentral chi-square CDF taken at the central
    ''' chi-square critical value.
    ''' </summary>
    Private Sub ComputePower(ByRef detail As SampleSizeCalc.GEEContDetailType)

        ' Computes the actual power for the current group sizes.
        Dim weightedMean As Double
        Dim muSum As Double
        Dim weights() As Double
        Dim totalEffect As Double
        Dim logTerm As Double
        Dim scale As Double
        Dim level As Double

        ' The rho matrix is built first because the variance step reads RhoMat. On failure, Rhoo's
        ' message is copied and the method returns with ActualPower not updated.
        PanelCalculator.BuildRhoMatrix(detail.Tm, detail.Rhoo)
        If (detail.Rhoo.ErrFlag = ConstantTable2.ConstantHashValue(1)) Then
            detail.ErrFlag = ConstantTable2.ConstantHashValue(1)
            detail.ErrMsg = detail.Rhoo.ErrMsg
            Return
        End If

        ' Retrieve Q(s).
        ComputeQValues(detail.Tm.M, detail.Tm.Times, detail.Qs)

        Dim meanMu As Double
        Dim sumSquares As Double
        Dim degrees As Integer
        Dim deviations() As Double
        Dim q1 As Double
        Dim q2 As Double
        Dim q0 As Double
        Dim variance As Double
        Dim g As Integer
        Dim t As Integer
        Dim s As Integer

        ' Compute weighted mean.
        weightedMean = ConstantTable2.ConstantKeyValue(5)
        muSum = ConstantTable2.ConstantKeyValue(5)
        ' Each weight is the group's share of the total; for example, 20 out of a total of 50
        ' gives 0.4. When the total is not above ConstantKeyValue(5), every weight is set to
        ' ConstantKeyValue(5) instead, which avoids dividing by that total.
        ReDim weights(detail.G)
        For g = ConstantTable2.ConstantHashValue(1) To detail.G
            If (detail.Ni(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(5)) Then
                weights(g) = detail.Ni(g) / detail.Ni(ConstantTable2.ConstantHashValue(0))
            Else
                weights(g) = ConstantTable2.ConstantKeyValue(5)
            End If
            weightedMean += weights(g) * detail.Mu(g)
            muSum += detail.Mu(g)
        Next g

        ' Compute standard deviation of the means.
        meanMu = muSum / detail.G
        sumSquares = ConstantTable2.ConstantKeyValue(5)
        For g = ConstantTable2.ConstantHashValue(1) To detail.G
            sumSquares += (detail.Mu(g) - meanMu) ^ ConstantTable2.ConstantKeyValue(8)
        Next g
        detail.SigmaM = ConstantTable2.ConstantKeyValue(5)
        If (detail.G > ConstantTable2.ConstantHashValue(1)) Then detail.SigmaM = Math.Sqrt(sumSquares / detail.G)

        ' degrees is G minus ConstantHashValue(1). It sizes deviations, bounds the q1 and q2
        ' loops, and serves as the degrees of freedom for both chi-square calls. Groups past
        ' degrees get no deviation entry and enter q0 only through weights(detail.G).
        degrees = detail.G - ConstantTable2.ConstantHashValue(1)
        ReDim deviations(degrees)
        For g = ConstantTable2.ConstantHashValue(1) To degrees
            deviations(g) = detail.Mu(g) - weightedMean
        Next g

        ' Compute q_1, q_2, Q_0
        q1 = ConstantTable2.ConstantKeyValue(5)
        q2 = ConstantTable2.ConstantKeyValue(5)
        For g = ConstantTable2.ConstantHashValue(1) To degrees
            q1 += weights(g) * deviations(g) * deviations(g)
            q2 += weights(g) * deviations(g)
        Next g
        ' The last group's weight divides q2 squared. A group G truncated to no subjects has
        ' weight 0, and then q2 is 0 too, so q0 is q1.
        If weights(detail.G) > ConstantTable2.ConstantKeyValue(5) Then
            q0 = q1 + q2 * q2 / weights(detail.G)
        Else
            q0 = q1
        End If

        ' Compute total treatment effect.
        totalEffect = ConstantTable2.ConstantKeyValue(5)
        For t = ConstantTable2.ConstantHashValue(1) To detail.Tm.M
            totalEffect += detail.Qs.Qi(t)
        Next t

        ' Compute QRQ' scaled by the variance.
        variance = ConstantTable2.ConstantKeyValue(5)
        For t = ConstantTable2.ConstantHashValue(1) To detail.Tm.M
            For s = ConstantTable2.ConstantHashValue(1) To detail.Tm.M
                variance += detail.Qs.Qij(t, s) * detail.Rhoo.RhoMat(t, s)
            Next s
        Next t
        variance *= detail.Sigma * detail.Sigma

        ' Compute actual power.
        q0 = totalEffect * totalEffect / variance * q0
        level = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
        logTerm = ApproximationMath.ChiSquareInverseCdf(level, CDbl(degrees))
        scale = q0 * detail.Ni(ConstantTable2.ConstantHashValue(0))
        detail.ActualPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralChiSquareCdf(logTerm, CDbl(degrees), scale)
    End Sub
    ''' <summary>
    ''' Logs one bin per pass of the loop. Each pass picks an effect size between bin.BracketLow and
    ''' bin.BracketHigh, sizes the groups from the ratios in Ri, computes power and writes the bin to the
    ''' panel.
    ''' </summary>
    Private Sub GenerateEffectSizes(ByRef detail As SampleSizeCalc.GEEContDetailType, _
                    ByRef panel As PASS_2025.PanelFrm)

        ' Generates experimental conditions for a specified effect size.

        Dim bin As StatModels.BinInfo
        Dim range As Double
        Dim group As Integer
        Dim logMode As Integer

        ' StepLimit is adjusted by ClampToRange before the loop. The brackets start at
        ' ConstantKeyValue(0) and GlobalState.SampleSizeCeiling, so the first value is chosen from
        ' the full span.
        FormNavigator.ClampToRange(bin.StepLimit)
        bin.BinCount = ConstantTable2.ConstantHashValue(2)
        bin.BracketLow = ConstantTable2.ConstantKeyValue(0)
        bin.BracketHigh = GlobalState.SampleSizeCeiling
        ' SearchPass counts passes. It starts at ConstantHashValue(0) and is incremented at the top of
        ' each pass, before anything else runs.
        bin.SearchPass = ConstantTable2.ConstantHashValue(0)

        Dim effectSize As Double
        Dim more As Integer

        Do
            bin.SearchPass += ConstantTable2.ConstantHashValue(1)

            ' Test for sufficient separation between
            ' the lower and upper effect size.
            range = bin.BracketHigh - bin.BracketLow
            If (range <= ConstantTable2.ConstantKeyValue(0)) Then
                bin.BracketLow = bin.BracketHigh
                range = ConstantTable2.ConstantKeyValue(5)
            End If

            ' Determine effect size tic.
            If (range > ConstantTable2.ConstantKeyValue(42)) Then
                effectSize = Fix(bin.BracketLow + range * ConstantTable2.ConstantKeyValue(43))
            ElseIf (range > ConstantTable2.ConstantKeyValue(44)) Then
                effectSize = Fix(bin.BracketLow + range * ConstantTable2.ConstantKeyValue(45))
            ElseIf (range > ConstantTable2.ConstantKeyValue(46)) Then
                effectSize = Fix(bin.BracketLow + range * ConstantTable2.ConstantKeyValue(47))
            Else
                effectSize = Fix((bin.BracketLow + bin.BracketHigh) / ConstantTable2.ConstantKeyValue(8))
            End If

            ' Compute the limiting sample size.
            ReDim detail.Ni(detail.G)
            detail.Ni(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
            For group = ConstantTable2.ConstantHashValue(1) To detail.G
                detail.Ni(group) = Math.Abs(-Fix(detail.Ri.R(group) * effectSize))
                detail.Ni(ConstantTable2.ConstantHashValue(0)) += detail.Ni(group)
            Next group

            ' Compute actual power.
            ComputePower(detail)

            ' The bin carries the target Power, the computed ActualPower as Weight and the
            ' truncated value as TrialValue, and that is what WriteBinLog receives for this pass.
            bin.Power = detail.Power
            bin.Weight = detail.ActualPower
            bin.TrialValue = effectSize
            ' The same log mode, ConstantHashValue(0), is passed on every pass.
            logMode = ConstantTable2.ConstantHashValue(0)
            LogWriter.WriteBinLog(logMode, bin, panel)
            ' This test is the only way out of the loop. It stops once the two limits are equal or
            ' when bin.SearchDone is true.
            If ((bin.BracketLow = bin.BracketHigh) Or bin.SearchDone) Then

                ' Max and min effect size is equal OR
                ' no lower effect sizes.
                more = 0
            Else

                ' More effect sizes to output.
                more = 1
            End If
            If (more = 0) Then Exit Do
        Loop

    End Sub
    ''' <summary>
    ''' count is the number of time points and times holds their values. For InType 2 through 6,
    ''' ImMm 0 takes the IM routine, 1 the MM routine and 2 a blend of both; any other ImMm, or an
    ''' InType outside 0 to 7, leaves q's arrays as they were. InType 0 and 1 also overwrite q.ImMm
    ''' with ConstantHashValue(1).
    ''' </summary>
    Private Sub ComputeQValues(ByVal count As Integer, _
                     ByRef times() As Double, _
                     ByRef q As SampleSizeCalc.GeeQType)

        Select Case q.InType
            ' Every Qi and every Qij cell is set to ConstantKeyValue(0) and every PmIndex to
            ' ConstantKeyValue(5), so all time points contribute alike.
            Case 0
                ' Set of all ones.
                ReDim q.Qij(count, count)
                ReDim q.PmIndex(count)
                ReDim q.Qi(count)
                q.ImMm = ConstantTable2.ConstantHashValue(1)
                Dim row As Integer
                Dim col As Integer
                For row = ConstantTable2.ConstantHashValue(1) To count
                    q.PmIndex(row) = ConstantTable2.ConstantKeyValue(5)
                    q.Qi(row) = ConstantTable2.ConstantKeyValue(0)
                    For col = ConstantTable2.ConstantHashValue(1) To count
                        q.Qij(row, col) = ConstantTable2.ConstantKeyValue(0)
                    Next col
                Next row

            ' A single QValue drives every time point: PmIndex copies it and Qi is
            ' ConstantKeyValue(0) minus QValue over ConstantKeyValue(0). Each Qij cell copies its
            ' row's Qi, so off-diagonal cells equal the diagonal rather than being products.
            Case 1
                ReDim q.Qij(count, count)
                ReDim q.PmIndex(count)
                ReDim q.Qi(count)

                q.ImMm = ConstantTable2.ConstantHashValue(1)
                Dim row As Integer
                Dim col As Integer

                For row = ConstantTable2.ConstantHashValue(1) To count

                    q.PmIndex(row) = q.QValue
                    q.Qi(row) = ConstantTable2.ConstantKeyValue(0) - q.QValue / ConstantTable2.ConstantKeyValue(0)
                    For col = ConstantTable2.ConstantHashValue(1) To count

                        q.Qij(row, col) = q.Qi(row)
                    Next col
                Next row

            Case 2
                Select Case q.ImMm
                    Case 0
                        ' q_i values
                        ComputeImQValuesLinear(count, times, q.FirstIM, q.LastIM, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)

                    Case 1
                        ComputeMmQValuesLinear(count, times, q.FirstMM, q.LastMM, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)

                    ' Both routines fill local arrays and, through their sourcePmi argument, also
                    ' reallocate and fill q.PMi_IM and q.PMi_MM. Qi and Qij are mixed cell by cell
                    ' as weight times the IM value plus ConstantKeyValue(0) minus weight times the
                    ' MM value, with weight equal to q.Weight over ConstantKeyValue(0). PmIndex is
                    ' then derived back from the mixed Qi.
                    Case 2
                        Dim imPmi() As Double
                        Dim imQi() As Double
                        Dim imQij(,) As Double
                        Dim mmPmi() As Double
                        Dim mmQi() As Double
                        Dim mmQij(,) As Double
                        Dim weight As Double
                        Dim row As Integer
                        Dim col As Integer

                        ComputeImQValuesLinear(count, times, q.FirstIM, q.LastIM, q.PMi_IM, imPmi, imQi, imQij)
                        ComputeMmQValuesLinear(count, times, q.FirstMM, q.LastMM, q.PMi_MM, mmPmi, mmQi, mmQij)

                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        weight = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For row = ConstantTable2.ConstantHashValue(1) To count

                            q.Qi(row) = weight * imQi(row) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQi(row)
                            q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                        Next row
                        ReDim q.Qij(count, count)
                        For row = ConstantTable2.ConstantHashValue(1) To count

                            For col = ConstantTable2.ConstantHashValue(1) To count
                                q.Qij(row, col) = weight * imQij(row, col) + (ConstantTable2.ConstantKeyValue(0) - _
                                          weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select

            ' Same three-way choice as above, but each side takes, for every time point, the
            ' tabulated value at the first listed time at or after it.
            Case 3
                Select Case q.ImMm
                    Case 0
                        ' q_i values
                        ComputeQValuesStepwise(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)

                    Case 1
                        ComputeQValuesStepwise(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)

                    Case 2
                        Dim imPmi() As Double
                        Dim imQi() As Double
                        Dim imQij(,) As Double
                        Dim mmPmi() As Double
                        Dim mmQi() As Double
                        Dim mmQij(,) As Double
                        Dim weight As Double
                        Dim row As Integer
                        Dim col As Integer

                        ComputeQValuesStepwise(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, imPmi, imQi, imQij)
                        ComputeQValuesStepwise(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, mmPmi, mmQi, mmQij)

                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        weight = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For row = ConstantTable2.ConstantHashValue(1) To count

                            q.Qi(row) = weight * imQi(row) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQi(row)
                            q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                        Next row
                        ReDim q.Qij(count, count)
                        For row = ConstantTable2.ConstantHashValue(1) To count

                            For col = ConstantTable2.ConstantHashValue(1) To count
                                q.Qij(row, col) = weight * imQij(row, col) + (ConstantTable2.ConstantKeyValue(0) - _
                                       weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select

            ' Same three-way choice, but each side linearly interpolates between adjacent
            ' tabulated points.
            Case 4
                Select Case q.ImMm
                    Case 0
                        ' q_i values
                        ComputeQValuesInterpolated(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)

                    Case 1
                        ComputeQValuesInterpolated(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)

                    Case 2
                        Dim imPmi() As Double
                        Dim imQi() As Double
                        Dim imQij(,) As Double
                        Dim mmPmi() As Double
                        Dim mmQi() As Double
                        Dim mmQij(,) As Double
                        Dim weight As Double
                        Dim row As Integer
                        Dim col As Integer

                        ComputeQValuesInterpolated(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, imPmi, imQi, imQij)
                        ComputeQValuesInterpolated(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, mmPmi, mmQi, mmQij)

                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        weight = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For row = ConstantTable2.ConstantHashValue(1) To count

                            q.Qi(row) = weight * imQi(row) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQi(row)
                            q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                        Next row
                        ReDim q.Qij(count, count)
                        For row = ConstantTable2.ConstantHashValue(1) To count

                            For col = ConstantTable2.ConstantHashValue(1) To count
                                q.Qij(row, col) = weight * imQij(row, col) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select

            ' Each side reads its values from the stored list, repeating the last list entry for
            ' any time points beyond the list's length.
            Case 5
                Select Case q.ImMm
                    Case 0
                        ComputeImQValuesFromList(count, q.NQiIMs, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)

                    Case 1
                        ComputeMmQValuesFromList(count, q.NQiMMs, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)

                    Case 2
                        Dim imPmi() As Double
                        Dim imQi() As Double
                        Dim imQij(,) As Double
                        Dim mmPmi() As Double
                        Dim mmQi() As Double
                        Dim mmQij(,) As Double
                        Dim weight As Double
                        Dim row As Integer
                        Dim col As Integer

                        ComputeImQValuesFromList(count, q.NQiIMs, q.PMi_IM, imPmi, imQi, imQij)
                        ComputeMmQValuesFromList(count, q.NQiMMs, q.PMi_MM, mmPmi, mmQi, mmQij)

                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        weight = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For row = ConstantTable2.ConstantHashValue(1) To count

                            q.Qi(row) = weight * imQi(row) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQi(row)
                            q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                        Next row
                        ReDim q.Qij(count, count)
                        For row = ConstantTable2.ConstantHashValue(1) To count

                            For col = ConstantTable2.ConstantHashValue(1) To count
                                q.Qij(row, col) = weight * imQij(row, col) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select

            ' InType 6 runs exactly the same list-based code as InType 5.
            Case 6
                Select Case q.ImMm
                    Case 0
                        ComputeImQValuesFromList(count, q.NQiIMs, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)

                    Case 1
                        ComputeMmQValuesFromList(count, q.NQiMMs, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)

                    Case 2
                        Dim imPmi() As Double
                        Dim imQi() As Double
                        Dim imQij(,) As Double
                        Dim mmPmi() As Double
                        Dim mmQi() As Double
                        Dim mmQij(,) As Double
                        Dim weight As Double
                        Dim row As Integer
                        Dim col As Integer

                        ComputeImQValuesFromList(count, q.NQiIMs, q.PMi_IM, imPmi, imQi, imQij)
                        ComputeMmQValuesFromList(count, q.NQiMMs, q.PMi_MM, mmPmi, mmQi, mmQij)

                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        weight = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For row = ConstantTable2.ConstantHashValue(1) To count

                            q.Qi(row) = weight * imQi(row) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQi(row)
                            q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                        Next row
                        ReDim q.Qij(count, count)
                        For row = ConstantTable2.ConstantHashValue(1) To count

                            For col = ConstantTable2.ConstantHashValue(1) To count
                                q.Qij(row, col) = weight * imQij(row, col) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select

            ' Qij is not reallocated here, so it must already hold count by count entries. Qi
            ' reads its diagonal, and PmIndex is rebuilt from Qi by the same formula used in the
            ' blends.
            Case 7
                ReDim q.Qi(count)
                ReDim q.PmIndex(count)

                Dim row As Integer
                For row = ConstantTable2.ConstantHashValue(1) To count

                    q.Qi(row) = q.Qij(row, row)
                    q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - _
                              q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                Next row

        End Select

    End Sub
    ''' <summary>
    ''' pmi copies the list entry for each time point; for example, with count 5 and valueCount 3,
    ''' time points 4 and 5 both reuse values(3). The list is only read, unlike the table routines,
    ''' which reallocate their sourcePmi. Qi is ConstantKeyValue(0) minus pmi, over
    ''' ConstantKeyValue(0). Qij keeps Qi on the diagonal and uses the product of the two Qi
    ''' elsewhere.
    ''' </summary>
    Private Sub ComputeImQValuesFromList(ByVal count As Integer, _
                      ByRef valueCount As Integer, _
                      ByRef values() As Double, _
                      ByRef pmi() As Double, _
                      ByRef qi() As Double, _
                      ByRef qij(,) As Double)

        ' Computes q_i values for IMs from a list of values.

        Dim g As Integer
        Dim row As Integer
        Dim col As Integer

        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)

        ' Compute Q_i.
        For g = ConstantTable2.ConstantHashValue(1) To count

            If (g <= valueCount) Then
                pmi(g) = values(g)
            Else
                pmi(g) = values(valueCount)
            End If
            qi(g) = (ConstantTable2.ConstantKeyValue(0) - pmi(g)) / ConstantTable2.ConstantKeyValue(0)
        Next g

        ' Compute q_ij, q_ji
        For row = ConstantTable2.ConstantHashValue(1) To count
            For col = ConstantTable2.ConstantHashValue(1) To count
                If (row = col) Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row

    End Sub
    ''' <summary>
    ''' Unlike the IM version, Qi here is ConstantKeyValue(0) minus pmi with no division. Each Qij
    ''' cell takes the Qi at whichever index NumericHelpers.MaxIntValue returns for the row and
    ''' column pair, so every cell depends on one time point only.
    ''' </summary>
    Private Sub ComputeMmQValuesFromList(ByVal count As Integer, _
                      ByRef valueCount As Integer, _
                      ByRef values() As Double, _
                      ByRef pmi() As Double, _
                      ByRef qi() As Double, _
                      ByRef qij(,) As Double)

        ' Computes q_i values for MMs from a list of values.

        Dim g As Integer
        Dim row As Integer
        Dim col As Integer
        Dim index As Integer

        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)

        ' Compute Q_i.
        For g = ConstantTable2.ConstantHashValue(1) To count

            If (g <= valueCount) Then
                pmi(g) = values(g)
            Else
                pmi(g) = values(valueCount)
            End If
            qi(g) = ConstantTable2.ConstantKeyValue(0) - pmi(g)
        Next g

        ' Compute q_ij, q_ji
        For row = ConstantTable2.ConstantHashValue(1) To count
            For col = ConstantTable2.ConstantHashValue(1) To count
                index = NumericHelpers.MaxIntValue(row, col)
                qij(row, col) = qi(index)
            Next col
        Next row
    End Sub
    ''' <summary>
    ''' For each time point, scans adjacent tabulated pairs and uses the first pair whose times
    ''' bracket it, with both ends inclusive. For example, the points (2, 0.1) and (4, 0.3) give
    ''' slope 0.1 and intercept -0.1, so time 3 gets 0.2. Pairs must be in ascending time order to
    ''' match, and a time outside every pair keeps the zero that ReDim gave pmi.
    ''' </summary>
    Private Sub ComputeQValuesInterpolated(ByVal count As Integer, _
                   ByRef valueColumn As SampleSizeCalc.GEEColumnOfDataType, _
                   ByRef timeColumn As SampleSizeCalc.GEEColumnOfDataType, _
                   ByRef times() As Double, _
                   ByRef sourcePmi() As Double, _
                   ByRef pmi() As Double, _
                   ByRef qi() As Double, _
                   ByRef qij(,) As Double)

        ' Computes q_i values for IMs or MMs by linear interpolation
        ' between the tabulated values.

        Dim row As Integer
        Dim n As Integer
        Dim rise As Double
        Dim run As Double
        Dim slope As Double
        Dim intercept As Double
        Dim g As Integer
        Dim col As Integer

        ReDim sourcePmi(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)

        ' Compute q_i and Q values.
        For row = ConstantTable2.ConstantHashValue(1) To count
            For n = ConstantTable2.ConstantHashValue(1) To timeColumn.NumValues - ConstantTable2.ConstantHashValue(1)
                If (timeColumn.Values(n) <= times(row) _
                    AndAlso times(row) <= timeColumn.Values(n + ConstantTable2.ConstantHashValue(1))) Then

                    ' Compute slope and intercept.
                    rise = valueColumn.Values(n + ConstantTable2.ConstantHashValue(1)) - _
                        valueColumn.Values(n)
                    run = timeColumn.Values(n + ConstantTable2.ConstantHashValue(1)) - _
                        timeColumn.Values(n)
                    ' Two equal tabulated times would make the run zero, so the slope falls back
                    ' to ConstantKeyValue(5) and the value is taken from the first point's
                    ' intercept.
                    If (run = ConstantTable2.ConstantKeyValue(5)) Then
                        slope = ConstantTable2.ConstantKeyValue(5)
                    Else
                        slope = rise / run
                    End If
                    intercept = valueColumn.Values(n) - slope * timeColumn.Values(n)
                    pmi(row) = intercept + slope * times(row)
                    sourcePmi(row) = pmi(row)
                    Exit For
                End If
            Next n
        Next row

        ' Compute Q_i.
        For g = ConstantTable2.ConstantHashValue(1) To count
            qi(g) = ConstantTable2.ConstantKeyValue(0) - pmi(g)
        Next g

        ' Compute q_ij, q_ji
        For row = ConstantTable2.ConstantHashValue(1) To count
            For col = ConstantTable2.ConstantHashValue(1) To count
                If (row = col) Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub
    ''' <summary>
    ''' Takes the value at the first tabulated time at or after each time point, scanning in stored
    ''' order. For example, tabulated times 1, 3 and 5 with values 0.2, 0.4 and 0.6 give 0.4 at time
    ''' 3 and 0.6 at time 4. A time after the last tabulated time keeps the zero from ReDim.
    ''' </summary>
    Private Sub ComputeQValuesStepwise(ByVal count As Integer, _
                   ByRef valueColumn As SampleSizeCalc.GEEColumnOfDataType, _
                   ByRef timeColumn As SampleSizeCalc.GEEColumnOfDataType, _
                   ByRef times() As Double, _
                   ByRef sourcePmi() As Double, _
                   ByRef pmi() As Double, _
                   ByRef qi() As Double, _
                   ByRef qij(,) As Double)

        ' Computes q_i values for IMs or MMs from the first tabulated
        ' time at or after each time point.

        Dim row As Integer
        Dim n As Integer
        Dim g As Integer
        Dim col As Integer

        ReDim sourcePmi(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)

        For row = ConstantTable2.ConstantHashValue(1) To count
            For n = ConstantTable2.ConstantHashValue(1) To timeColumn.NumValues
                If (times(row) <= timeColumn.Values(n)) Then
                    pmi(row) = valueColumn.Values(n)
                    sourcePmi(row) = pmi(row)
                    Exit For
                End If
            Next n
        Next row

        ' Compute Q_i.
        For g = ConstantTable2.ConstantHashValue(1) To count
            qi(g) = ConstantTable2.ConstantKeyValue(0) - pmi(g)
        Next g

        ' Compute q_ij
        For row = ConstantTable2.ConstantHashValue(1) To count
            For col = ConstantTable2.ConstantHashValue(1) To count
                If (row = col) Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub
    ''' <summary>
    ''' Draws a straight line from first at the first time point to last at the last time point. For
    ''' example, first 0.9 and last 0.6 over times 1 to 4 give slope -0.1, intercept 1.0 and pmi
    ''' values 0.9, 0.8, 0.7 and 0.6. Qi is ConstantKeyValue(0) minus pmi, over ConstantKeyValue(0),
    ''' and Qij uses products off the diagonal.
    ''' </summary>
    Private Sub ComputeImQValuesLinear(ByVal count As Integer, _
                      ByRef times() As Double, _
                      ByRef first As Double, _
                      ByRef last As Double, _
                      ByRef sourcePmi() As Double, _
                      ByRef pmi() As Double, _
                      ByRef qi() As Double, _
                      ByRef qij(,) As Double)

        ' Computes q_i values for the first IM.

        Dim slope As Double
        Dim intercept As Double
        Dim g As Integer
        Dim row As Integer
        Dim col As Integer

        ReDim sourcePmi(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)

        If (last = first) Then
            For g = ConstantTable2.ConstantHashValue(1) To count
                sourcePmi(g) = last
                pmi(g) = last
            Next g
        Else
            slope = ConstantTable2.ConstantKeyValue(5)
            ' If the first and last times coincide, the division is skipped and the slope stays at
            ' ConstantKeyValue(5).
            If times(count) <> times(ConstantTable2.ConstantHashValue(1)) Then slope = (last - first) / (times(count) - times(ConstantTable2.ConstantHashValue(1)))
            intercept = first - slope * times(ConstantTable2.ConstantHashValue(1))

            ' Compute q_i values.
            For g = ConstantTable2.ConstantHashValue(1) To count
                sourcePmi(g) = intercept + slope * times(g)
                pmi(g) = sourcePmi(g)
            Next g
        End If

        ' Compute Q_i.
        For g = ConstantTable2.ConstantHashValue(1) To count
            qi(g) = (ConstantTable2.ConstantKeyValue(0) - pmi(g)) / ConstantTable2.ConstantKeyValue(0)
        Next g

        ' Compute q_ij and q_ji.
        For row = ConstantTable2.ConstantHashValue(1) To count
            For col = ConstantTable2.ConstantHashValue(1) To count
                If (row = col) Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub
    ''' <summary>
    ''' Builds pmi along the same line as the IM routine and scales Qi the same way, unlike the MM
    ''' list routine, which does not divide. Qij is taken from the Qi at the index
    ''' NumericHelpers.MaxIntValue returns for each row and column pair.
    ''' </summary>
    Private Sub ComputeMmQValuesLinear(ByVal count As Integer, _
                      ByRef times() As Double, _
                      ByRef first As Double, _
                      ByRef last As Double, _
                      ByRef sourcePmi() As Double, _
                      ByRef pmi() As Double, _
                      ByRef qi() As Double, _
                      ByRef qij(,) As Double)

        ' Computes q_i values for the first MM.

        Dim slope As Double
        Dim intercept As Double
        Dim g As Integer
        Dim row As Integer
        Dim col As Integer
        Dim index As Integer

        ReDim sourcePmi(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)

        If (last = first) Then
            For g = ConstantTable2.ConstantHashValue(1) To count
                sourcePmi(g) = last
                pmi(g) = last
            Next g
        Else
            slope = ConstantTable2.ConstantKeyValue(5)
            ' If the first and last times coincide, the division is skipped and the slope stays at
            ' ConstantKeyValue(5).
            If times(count) <> times(ConstantTable2.ConstantHashValue(1)) Then slope = (last - first) / (times(count) - times(ConstantTable2.ConstantHashValue(1)))
            intercept = first - slope * times(ConstantTable2.ConstantHashValue(1))

            ' Compute q_i values.
            For g = ConstantTable2.ConstantHashValue(1) To count
                sourcePmi(g) = intercept + slope * times(g)
                pmi(g) = sourcePmi(g)
            Next g
        End If

        ' Compute Q_i.
        For g = ConstantTable2.ConstantHashValue(1) To count
            qi(g) = (ConstantTable2.ConstantKeyValue(0) - pmi(g)) / ConstantTable2.ConstantKeyValue(0)
        Next g

        ' Compute q_ij and q_ji.
        For row = ConstantTable2.ConstantHashValue(1) To count
            For col = ConstantTable2.ConstantHashValue(1) To count
                index = NumericHelpers.MaxIntValue(row, col)
                qij(row, col) = qi(index)
            Next col
        Next row

    End Sub
End Module
