''' <summary>
''' Computes power, the detectable effect Delta, or the sample size for a two-group comparison whose
''' effect is scaled by the spread of the visit times, with each visit time given an observation
''' probability. FillUpGeeQDetails first builds the per-time probabilities Qi and the pairwise
''' probabilities Qij from one of several input forms, handing off to the interpolation, step and
''' list builders below. Each Find routine calls PanelCalculator.BuildRhoMatrix and then
''' FillUpGeeQDetails, in that order, and combines Qi, Qij, RhoMat and the visit times into weighted
''' sums. The three Find routines solve one normal-approximation equation, each for a different
''' unknown. LoadColumnData and LoadColumnPair read spreadsheet columns into GEEColumnOfDataType
''' records, the same record type the step and linear builders read as time and value tables.
''' </summary>
Module CorrelationBuilder
    Private Enum CorrelationParameter
        Slot0 = 0
        Power = 1
        Alpha = 2
        N = 3
        R = 4
        Slot5 = 5
        Slot6 = 6
        Slot7 = 7
        Slot8 = 8
        Slot9 = 9
        Slot10 = 10
    End Enum

    ''' <summary>
    ''' Reads one spreadsheet column, named by columnText, into column.Values. It reports failure
    ''' only through column.ErrFlag and column.ErrMsg and never raises an error to the caller.
    ''' </summary>
    Private Sub LoadColumnData(ByVal columnText As String, ByRef frm As PASS_2025.SpreadsheetFrm, ByRef column As SampleSizeCalc.GEEColumnOfDataType)
        Dim columnCount As Integer
        Dim columnList() As Integer
        Dim cell As SpreadFormats.ValueType
        Dim count As Integer
        Dim cellValue() As Object
        Dim row As Integer
        Dim inRange As Integer
        ' The result fields are reset first, so a failed parse leaves ColNum and NumValues at 0.
        ' That path sets ErrFlag but leaves ErrMsg empty; every later failure also sets a message.
        column.ErrFlag = 0
        column.ErrMsg = ""
        column.ColNum = 0
        column.NumValues = 0
        count = 1
        PageRangeParser.ParseRanges(count, columnText, columnCount, columnList, frm)
        If columnCount < 1 Then
            column.ErrFlag = 1
            Exit Sub
        End If
        ' Only the first parsed column number, columnList(1), is used, so text that names several
        ' columns loads just the first of them.
        column.ColNum = columnList(1)
        column.ColName = frm._sheetData.ColumnNames(column.ColNum)
        column.NumValues = SpreadsheetNative.WorkspaceColumnLength(frm, column.ColNum)
        ' A column the workspace reports as empty is an error here, so a record with ErrFlag 0
        ' always holds at least one value.
        If column.NumValues < 1 Then
            column.ErrMsg = StringTable.GetString(1803949)
            column.ErrFlag = 1
            Exit Sub
        End If
        ' Values is read from index 1 to NumValues, so the array is sized NumValues + 1 and
        ' element 0 is left unused.
        ReDim column.Values(column.NumValues)
        ReDim cellValue(1)
        cell.VarNo = column.ColNum
        count = column.NumValues
        For row = 1 To count
            cell.Row = row
            cellValue(1) = SpreadsheetNative.ReadWorkspaceCell(cell, frm)
            ' Each cell goes through CDbl. A cell equal to ConstantTable2.ConstantKeyValue(9)
            ' stops the load with an error, and rows read before it stay in Values.
            column.Values(row) = CDbl(cellValue(1))
            If column.Values(row) = ConstantTable2.ConstantKeyValue(9) Then
                column.ErrMsg = StringTable.GetString(1803992)
                column.ErrFlag = 1
                Exit Sub
            End If
            ' With DataRangeFlag 1, every value must lie in the closed range 0 to 1. For example,
            ' 0 and 1 pass but 1.2 or -0.1 fails, and loading stops at the first such row.
            If column.DataRangeFlag = 1 Then
                If column.Values(row) > 1 Or column.Values(row) < 0 Then
                    inRange = 0
                Else
                    inRange = 1
                End If
                If inRange = 0 Then
                    column.ErrFlag = 1
                    column.ErrMsg = StringTable.GetString(1830031)
                    Exit Sub
                End If
            End If
        Next row
    End Sub

    ''' <summary>
    ''' Loads two columns named in panels(firstIndex) and panels(secondIndex) and checks that they
    ''' can be used together row by row. It reports the first failure through errFlag and errMsg.
    ''' </summary>
    Private Sub LoadColumnPair(ByVal firstIndex As Integer, ByVal secondIndex As Integer, ByRef panels() As PassStructures.PanelObjType, ByRef firstColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef secondColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef frm As PASS_2025.SpreadsheetFrm, ByRef errFlag As Integer, ByRef errMsg As String)
        Dim firstText As String
        Dim secondText As String
        ' Both flags are set before loading, so both columns must hold values between 0 and 1
        ' inclusive.
        firstColumn.DataRangeFlag = 1
        secondColumn.DataRangeFlag = 1
        ' Each column's text comes from ValueArray(0) of its panel and is passed to the parser
        ' trimmed and in upper case.
        firstText = UCase(Trim(CStr(panels(firstIndex).ValueArray(0))))
        secondText = UCase(Trim(CStr(panels(secondIndex).ValueArray(0))))
        LoadColumnData(firstText, frm, firstColumn)
        ' The checks run in a fixed order: first column, second column, length match, then zero
        ' lengths. The first failure wins. errFlag is only ever set to 1 here and is never
        ' cleared, so on success the caller's previous value stays.
        If firstColumn.ErrFlag = 1 Then
            errMsg = StringTable.GetString(1831192)
            errFlag = 1
            Exit Sub
        End If
        LoadColumnData(secondText, frm, secondColumn)
        If secondColumn.ErrFlag = 1 Then
            errMsg = StringTable.GetString(1846130)
            errFlag = 1
            Exit Sub
        End If
        ' Equal lengths are required so that row i of one column lines up with row i of the other.
        If secondColumn.NumValues <> firstColumn.NumValues Then
            errFlag = 1
            errMsg = StringTable.GetString(1846196)
            Exit Sub
        End If
        If firstColumn.NumValues = 0 Then
            errFlag = 1
            errMsg = StringTable.GetString(1846245)
            Exit Sub
        End If
        If secondColumn.NumValues = 0 Then
            errFlag = 1
            errMsg = StringTable.GetString(1837642)
        End If
    End Sub

    ''' <summary>
    ''' Solves for power given N, Delta, Sigma, Rbar, Alpha and the visit layout. It writes the
    ''' result to both ActualPower and Power, so any Power value set before the call is replaced.
    ''' </summary>
    Private Sub FindPowerGEESC(ByRef detail As SampleSizeCalc.GEEContDetailType)
        Dim sides As Double
        Dim probability As Double
        Dim zAlpha As Double
        Dim delta As Double
        Dim groupVariance As Double
        Dim sigmaSq As Double
        Dim subjects As Double
        Dim sumQ As Double
        Dim meanTime As Double
        Dim meanTimeSq As Double
        Dim sumW As Double
        Dim sumWT As Double
        Dim sumWTT As Double
        Dim weight As Double
        Dim timeVariance As Double
        Dim slopeVariance As Double
        Dim numerator As Double
        Dim denominator As Double
        Dim zPower As Double
        Dim row As Integer
        Dim col As Integer
        ' AltHypo + 1 sets how alpha is split. Example: AltHypo = 1 and Alpha = 0.05 pass 0.975 to
        ' StandardNormalQuantile.
        sides = detail.AltHypo + 1
        probability = 1 - detail.Alpha / sides
        zAlpha = ApproximationMath.StandardNormalQuantile(probability)
        delta = detail.Delta
        ' groupVariance peaks at an even split. Rbar 0.5 gives 0.25, and Rbar 0.2 gives 0.16.
        groupVariance = detail.Rbar * (1 - detail.Rbar)
        sigmaSq = detail.Sigma * detail.Sigma
        subjects = detail.N
        ' The rho matrix must be built before the sums below read RhoMat. On failure its message
        ' is copied and the routine returns with ActualPower and Power unchanged.
        PanelCalculator.BuildRhoMatrix(detail.Tm, detail.Rhoo)
        If detail.Rhoo.ErrFlag = 1 Then
            detail.ErrFlag = 1
            detail.ErrMsg = detail.Rhoo.ErrMsg
            Exit Sub
        End If
        ' Rebuilds Qs.Qi and Qs.Qij for the Tm.M visit times, so whatever Qs held before is
        ' replaced according to Qs.InType.
        FillUpGeeQDetails(detail.Tm.M, detail.Tm.Times, detail.Qs)
        sumQ = 0
        meanTime = 0
        meanTimeSq = 0
        ' Forms Qi-weighted sums of the times and the squared times. Example: times 0 and 1 with
        ' Qi = 1 each give sumQ 2, a time sum of 1 and a squared-time sum of 1.
        For row = 1 To detail.Tm.M
            sumQ = sumQ + detail.Qs.Qi(row)
            meanTime = meanTime + detail.Qs.Qi(row) * detail.Tm.Times(row)
            meanTimeSq = meanTimeSq + detail.Qs.Qi(row) * detail.Tm.Times(row) * detail.Tm.Times(row)
        Next row
        ' Turns the sums into weighted means; in the example meanTime = 0.5 and meanTimeSq = 0.5.
        ' A sumQ of 0 makes both NaN, and the NaN carries through to the power.
        meanTime = meanTime / sumQ
        meanTimeSq = meanTimeSq / sumQ
        sumW = 0
        sumWT = 0
        sumWTT = 0
        ' Each pair of times is weighted by Qij times RhoMat. sumWT uses only the row time, which
        ' the slopeVariance step relies on.
        For row = 1 To detail.Tm.M
            For col = 1 To detail.Tm.M
                weight = detail.Qs.Qij(row, col) * detail.Rhoo.RhoMat(row, col)
                sumW = sumW + weight
                sumWT = sumWT + weight * detail.Tm.Times(row)
                sumWTT = sumWTT + weight * detail.Tm.Times(row) * detail.Tm.Times(col)
            Next col
        Next row
        ' This is the Qi-weighted variance of the times. In the example it is 0.5 - 0.5 * 0.5 =
        ' 0.25.
        timeVariance = meanTimeSq - meanTime * meanTime
        ' Equals the sum of w(ti - mean)(tj - mean) when the weight matrix is symmetric, as the
        ' Qij built in this module are. Example: identity RhoMat and all Qij 1 with times 0 and 1
        ' give sumW 2, sumWT 1 and sumWTT 1, so 1 - 1 + 0.5 = 0.5.
        slopeVariance = sumWTT - 2 * meanTime * sumWT + meanTime * meanTime * sumW
        numerator = subjects * delta * delta * sumQ * sumQ * groupVariance * timeVariance ^ 2
        denominator = sigmaSq * slopeVariance
        ' The z value is sqrt(N * Delta² * sumQ² * groupVariance * timeVariance² / (Sigma² *
        ' slopeVariance)) minus zAlpha, and power is the normal CDF of it.
        zPower = Math.Sqrt(numerator / denominator) - zAlpha
        detail.ActualPower = ApproximationMath.StandardNormalCdf(zPower)
        detail.Power = detail.ActualPower
    End Sub

    ''' <summary>
    ''' Solves the same equation for the effect Delta, given N and a target Power. Power is used as
    ''' a normal quantile probability, so it must lie strictly between 0 and 1.
    ''' </summary>
    Private Sub FindDeltaGEESC(ByRef detail As SampleSizeCalc.GEEContDetailType)
        Dim sides As Double
        Dim probability As Double
        Dim zAlpha As Double
        Dim zPower As Double
        Dim groupVariance As Double
        Dim sigmaSq As Double
        Dim subjects As Double
        Dim sumQ As Double
        Dim meanTime As Double
        Dim meanTimeSq As Double
        Dim sumW As Double
        Dim sumWT As Double
        Dim sumWTT As Double
        Dim weight As Double
        Dim timeVariance As Double
        Dim slopeVariance As Double
        Dim numerator As Double
        Dim denominator As Double
        Dim ratio As Double
        Dim row As Integer
        Dim col As Integer
        sides = detail.AltHypo + 1
        probability = 1 - detail.Alpha / sides
        zAlpha = ApproximationMath.StandardNormalQuantile(probability)
        zPower = ApproximationMath.StandardNormalQuantile(detail.Power)
        ' Delta is cleared before the rho check, so a failed BuildRhoMatrix returns with Delta =
        ' 0.
        detail.Delta = 0
        groupVariance = detail.Rbar * (1 - detail.Rbar)
        sigmaSq = detail.Sigma * detail.Sigma
        subjects = detail.N
        PanelCalculator.BuildRhoMatrix(detail.Tm, detail.Rhoo)
        If detail.Rhoo.ErrFlag = 1 Then
            detail.ErrFlag = 1
            detail.ErrMsg = detail.Rhoo.ErrMsg
            Exit Sub
        End If
        FillUpGeeQDetails(detail.Tm.M, detail.Tm.Times, detail.Qs)
        sumQ = 0
        meanTime = 0
        meanTimeSq = 0
        For row = 1 To detail.Tm.M
            sumQ = sumQ + detail.Qs.Qi(row)
            meanTime = meanTime + detail.Qs.Qi(row) * detail.Tm.Times(row)
            meanTimeSq = meanTimeSq + detail.Qs.Qi(row) * detail.Tm.Times(row) * detail.Tm.Times(row)
        Next row
        meanTime = meanTime / sumQ
        meanTimeSq = meanTimeSq / sumQ
        sumW = 0
        sumWT = 0
        sumWTT = 0
        For row = 1 To detail.Tm.M
            For col = 1 To detail.Tm.M
                weight = detail.Qs.Qij(row, col) * detail.Rhoo.RhoMat(row, col)
                sumW = sumW + weight
                sumWT = sumWT + weight * detail.Tm.Times(row)
                sumWTT = sumWTT + weight * detail.Tm.Times(row) * detail.Tm.Times(col)
            Next col
        Next row
        timeVariance = meanTimeSq - meanTime * meanTime
        slopeVariance = sumWTT - 2 * meanTime * sumWT + meanTime * meanTime * sumW
        ' Rearranges the power equation: Delta² = Sigma² * slopeVariance * (zAlpha + zPower)² / (N
        ' * sumQ² * groupVariance * timeVariance²).
        numerator = sigmaSq * slopeVariance * (zAlpha + zPower) ^ 2
        denominator = subjects * sumQ * sumQ * groupVariance * timeVariance ^ 2
        ratio = numerator / denominator
        detail.Delta = Math.Sqrt(ratio)
        ' Delta is solved exactly for the target, so the achieved power is reported as the
        ' requested one.
        detail.ActualPower = detail.Power
    End Sub

    ''' <summary>
    ''' Solves the power equation for the number of subjects N, then reports the power actually
    ''' reached at the rounded N.
    ''' </summary>
    Private Sub FindSampleSizeGEESC(ByRef detail As SampleSizeCalc.GEEContDetailType)
        Dim sides As Double
        Dim probability As Double
        Dim zAlpha As Double
        Dim zPower As Double
        Dim delta As Double
        Dim groupVariance As Double
        Dim sigmaSq As Double
        Dim sumQ As Double
        Dim meanTime As Double
        Dim meanTimeSq As Double
        Dim sumW As Double
        Dim sumWT As Double
        Dim sumWTT As Double
        Dim weight As Double
        Dim timeVariance As Double
        Dim slopeVariance As Double
        Dim numerator As Double
        Dim denominator As Double
        Dim achieved As Double
        Dim achievedVariance As Double
        Dim zActual As Double
        Dim row As Integer
        Dim col As Integer
        sides = detail.AltHypo + 1
        probability = 1 - detail.Alpha / sides
        zAlpha = ApproximationMath.StandardNormalQuantile(probability)
        zPower = ApproximationMath.StandardNormalQuantile(detail.Power)
        delta = detail.Delta
        groupVariance = detail.Rbar * (1 - detail.Rbar)
        sigmaSq = detail.Sigma * detail.Sigma
        PanelCalculator.BuildRhoMatrix(detail.Tm, detail.Rhoo)
        If detail.Rhoo.ErrFlag = 1 Then
            detail.ErrFlag = 1
            detail.ErrMsg = detail.Rhoo.ErrMsg
            Exit Sub
        End If
        FillUpGeeQDetails(detail.Tm.M, detail.Tm.Times, detail.Qs)
        sumQ = 0
        meanTime = 0
        meanTimeSq = 0
        For row = 1 To detail.Tm.M
            sumQ = sumQ + detail.Qs.Qi(row)
            meanTime = meanTime + detail.Qs.Qi(row) * detail.Tm.Times(row)
            meanTimeSq = meanTimeSq + detail.Qs.Qi(row) * detail.Tm.Times(row) * detail.Tm.Times(row)
        Next row
        meanTime = meanTime / sumQ
        meanTimeSq = meanTimeSq / sumQ
        sumW = 0
        sumWT = 0
        sumWTT = 0
        For row = 1 To detail.Tm.M
            For col = 1 To detail.Tm.M
                weight = detail.Qs.Qij(row, col) * detail.Rhoo.RhoMat(row, col)
                sumW = sumW + weight
                sumWT = sumWT + weight * detail.Tm.Times(row)
                sumWTT = sumWTT + weight * detail.Tm.Times(row) * detail.Tm.Times(col)
            Next col
        Next row
        timeVariance = meanTimeSq - meanTime * meanTime
        slopeVariance = sumWTT - 2 * meanTime * sumWT + meanTime * meanTime * sumW
        numerator = sigmaSq * slopeVariance * (zAlpha + zPower) ^ 2
        ' Delta enters squared, so a Delta of 0 makes the denominator 0 and NExact infinite.
        denominator = delta * delta * sumQ * sumQ * groupVariance * timeVariance ^ 2
        ' NExact is the fractional solution, and N rounds it up. For example, 41.2 gives 42 and
        ' 41.0 stays 41.
        detail.NExact = numerator / denominator
        detail.N = CInt(Math.Ceiling(detail.NExact))
        ' The power formula is re-run at the rounded N. Since N is not below NExact, ActualPower
        ' is not below the requested power.
        achieved = detail.N * delta * delta * sumQ * sumQ * groupVariance * timeVariance ^ 2
        achievedVariance = sigmaSq * slopeVariance
        zActual = Math.Sqrt(achieved / achievedVariance) - zAlpha
        detail.ActualPower = ApproximationMath.StandardNormalCdf(zActual)
    End Sub

    ''' <summary>
    ''' Fills details.Qi, details.Qij and details.PmIndex for count visit times, chosen by
    ''' details.InType. PmIndex always ends up as 1 minus Qi. In the builder paths the PMi arrays
    ''' are either overwritten or read as input, as noted per case. An InType outside 0 to 7, or an
    ''' ImMm outside 0 to 2 in cases 2 to 6, leaves the arrays as they were.
    ''' </summary>
    Private Sub FillUpGeeQDetails(ByVal count As Integer, ByRef times() As Double, ByRef details As SampleSizeCalc.GeeQType)
        Dim inType As Integer
        Dim row As Integer
        Dim col As Integer
        Dim weight As Double
        Dim imPm() As Double
        Dim imQi() As Double
        Dim imQij(,) As Double
        Dim mmPm() As Double
        Dim mmQi() As Double
        Dim mmQij(,) As Double
        inType = details.InType
        Select Case inType
            Case 0
                ReDim details.Qij(count, count)
                ReDim details.PmIndex(count)
                ReDim details.Qi(count)
                ' Cases 0 and 1 force ImMm to 1, replacing any earlier choice. With every Qi = 1,
                ' case 0 gives every pair probability 1.
                details.ImMm = 1
                For row = 1 To count
                    details.PmIndex(row) = 0
                    details.Qi(row) = 1
                    For col = 1 To count
                        details.Qij(row, col) = 1
                    Next col
                Next row
            Case 1
                ReDim details.Qij(count, count)
                ReDim details.PmIndex(count)
                ReDim details.Qi(count)
                details.ImMm = 1
                For row = 1 To count
                    ' Example: QValue 0.2 gives PmIndex 0.2 and Qi 0.8, and every Qij is 0.8,
                    ' including the off-diagonal entries.
                    details.PmIndex(row) = details.QValue
                    details.Qi(row) = 1 - details.QValue / 1
                    For col = 1 To count
                        details.Qij(row, col) = details.Qi(row)
                    Next col
                Next row
            Case 2
                ' ImMm 0 uses the independent pair rule, ImMm 1 uses the later-time rule, and ImMm
                ' 2 blends both with details.Weight.
                Select Case details.ImMm
                    Case 0
                        ' Here PMi_IM is passed as the builder's pm output, so it is overwritten
                        ' with the interpolated per-time values. PmIndex receives the same
                        ' numbers.
                        FillUpGeeQuantitiesIM(count, times, details.FirstIM, details.LastIM, details.PMi_IM, details.PmIndex, details.Qi, details.Qij)
                    Case 1
                        FillUpGeeQuantitiesMM(count, times, details.FirstMM, details.LastMM, details.PMi_MM, details.PmIndex, details.Qi, details.Qij)
                    Case 2
                        ' For the blend, both forms are built into local arrays, which the
                        ' builders size through ByRef ReDim, and only the mix is stored in
                        ' details.
                        FillUpGeeQuantitiesIM(count, times, details.FirstIM, details.LastIM, details.PMi_IM, imPm, imQi, imQij)
                        FillUpGeeQuantitiesMM(count, times, details.FirstMM, details.LastMM, details.PMi_MM, mmPm, mmQi, mmQij)
                        ReDim details.Qi(count)
                        ReDim details.PmIndex(count)
                        weight = details.Weight / 1
                        For row = 1 To count
                            ' Example: Weight 0.25, imQi 0.8 and mmQi 0.6 give Qi = 0.2 + 0.45 =
                            ' 0.65 and PmIndex 0.35.
                            details.Qi(row) = weight * imQi(row) + (1 - weight) * mmQi(row)
                            details.PmIndex(row) = (1 - details.Qi(row)) * 1
                        Next row
                        ReDim details.Qij(count, count)
                        For row = 1 To count
                            For col = 1 To count
                                ' Qij is blended entry by entry with the same weight, so the
                                ' result stays symmetric.
                                details.Qij(row, col) = weight * imQij(row, col) + (1 - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select
            Case 3
                Select Case details.ImMm
                    Case 0
                        ' The step builder reads the CMP and CTm column records as value and time
                        ' tables. Like case 2, it overwrites PMi_IM or PMi_MM with the looked-up
                        ' values.
                        FillUpStepGeeQuantities(count, details.CMP_IM, details.CTm_IM, times, details.PMi_IM, details.PmIndex, details.Qi, details.Qij)
                    Case 1
                        FillUpStepGeeQuantities(count, details.CMP_MM, details.CTm_MM, times, details.PMi_MM, details.PmIndex, details.Qi, details.Qij)
                    Case 2
                        FillUpStepGeeQuantities(count, details.CMP_IM, details.CTm_IM, times, details.PMi_IM, imPm, imQi, imQij)
                        FillUpStepGeeQuantities(count, details.CMP_MM, details.CTm_MM, times, details.PMi_MM, mmPm, mmQi, mmQij)
                        ReDim details.Qi(count)
                        ReDim details.PmIndex(count)
                        weight = details.Weight / 1
                        For row = 1 To count
                            details.Qi(row) = weight * imQi(row) + (1 - weight) * mmQi(row)
                            details.PmIndex(row) = (1 - details.Qi(row)) * 1
                        Next row
                        ReDim details.Qij(count, count)
                        For row = 1 To count
                            For col = 1 To count
                                details.Qij(row, col) = weight * imQij(row, col) + (1 - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select
            Case 4
                Select Case details.ImMm
                    Case 0
                        ' The linear builder uses the same tables as the step case but
                        ' interpolates between tabulated times instead of stepping.
                        FillUpLinearGeeQuantities(count, details.CMP_IM, details.CTm_IM, times, details.PMi_IM, details.PmIndex, details.Qi, details.Qij)
                    Case 1
                        FillUpLinearGeeQuantities(count, details.CMP_MM, details.CTm_MM, times, details.PMi_MM, details.PmIndex, details.Qi, details.Qij)
                    Case 2
                        FillUpLinearGeeQuantities(count, details.CMP_IM, details.CTm_IM, times, details.PMi_IM, imPm, imQi, imQij)
                        FillUpLinearGeeQuantities(count, details.CMP_MM, details.CTm_MM, times, details.PMi_MM, mmPm, mmQi, mmQij)
                        ReDim details.Qi(count)
                        ReDim details.PmIndex(count)
                        weight = details.Weight / 1
                        For row = 1 To count
                            details.Qi(row) = weight * imQi(row) + (1 - weight) * mmQi(row)
                            details.PmIndex(row) = (1 - details.Qi(row)) * 1
                        Next row
                        ReDim details.Qij(count, count)
                        For row = 1 To count
                            For col = 1 To count
                                details.Qij(row, col) = weight * imQij(row, col) + (1 - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select
            Case 5, 6
                Select Case details.ImMm
                    Case 0
                        ' Unlike cases 2 to 4, PMi_IM and PMi_MM are read here as the input list
                        ' of per-time values, with NQiIMs or NQiMMs giving how many entries are
                        ' filled.
                        FillUpNQiIM(count, details.NQiIMs, details.PMi_IM, details.PmIndex, details.Qi, details.Qij)
                    Case 1
                        FillUpNQiMM(count, details.NQiMMs, details.PMi_MM, details.PmIndex, details.Qi, details.Qij)
                    Case 2
                        FillUpNQiIM(count, details.NQiIMs, details.PMi_IM, imPm, imQi, imQij)
                        FillUpNQiMM(count, details.NQiMMs, details.PMi_MM, mmPm, mmQi, mmQij)
                        ReDim details.Qi(count)
                        ReDim details.PmIndex(count)
                        weight = details.Weight / 1
                        For row = 1 To count
                            details.Qi(row) = weight * imQi(row) + (1 - weight) * mmQi(row)
                            details.PmIndex(row) = (1 - details.Qi(row)) * 1
                        Next row
                        ReDim details.Qij(count, count)
                        For row = 1 To count
                            For col = 1 To count
                                details.Qij(row, col) = weight * imQij(row, col) + (1 - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select
            Case 7
                ReDim details.Qi(count)
                ReDim details.PmIndex(count)
                For row = 1 To count
                    ' Case 7 keeps the existing details.Qij, which must already be sized for count
                    ' times, and copies its diagonal into Qi.
                    details.Qi(row) = details.Qij(row, row)
                    details.PmIndex(row) = (1 - details.Qi(row)) * 1
                Next row
        End Select
    End Sub

    ''' <summary>
    ''' Builds per-time values from a given list and pairs the times as independent. Each output
    ''' array is resized to count, so its earlier contents are dropped.
    ''' </summary>
    Private Sub FillUpNQiIM(ByVal count As Integer, ByRef knownCount As Integer, ByRef knownPm() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim index As Integer
        Dim row As Integer
        Dim col As Integer
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pm(count)
        ' Times past the end of the list reuse its last entry. Example: knownCount 2 with values
        ' 0.1 and 0.2 and count 4 gives 0.1, 0.2, 0.2, 0.2.
        For index = 1 To count
            If index <= knownCount Then
                pm(index) = knownPm(index)
            Else
                pm(index) = knownPm(knownCount)
            End If
            qi(index) = (1 - pm(index)) / 1
        Next index
        ' A time pairs with itself at qi, and two different times pair at qi(row) * qi(col).
        ' Example: qi 0.9 and 0.8 give 0.72.
        For row = 1 To count
            For col = 1 To count
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub

    ''' <summary>
    ''' Uses the same list padding as FillUpNQiIM, but pairs two times by the later of the two.
    ''' </summary>
    Private Sub FillUpNQiMM(ByVal count As Integer, ByRef knownCount As Integer, ByRef knownPm() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim index As Integer
        Dim row As Integer
        Dim col As Integer
        Dim later As Integer
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pm(count)
        For index = 1 To count
            If index <= knownCount Then
                pm(index) = knownPm(index)
            Else
                pm(index) = knownPm(knownCount)
            End If
            qi(index) = 1 - pm(index)
        Next index
        For row = 1 To count
            For col = 1 To count
                ' Each pair takes qi of the later index. Example: qi 0.9 and 0.8 give qij(1, 2) =
                ' qij(2, 1) = 0.8.
                later = NumericHelpers.MaxIntValue(row, col)
                qij(row, col) = qi(later)
            Next col
        Next row
    End Sub

    ''' <summary>
    ''' Interpolates a value for each visit time along the polyline of (time, value) points in the
    ''' two columns. qi is 1 minus that value, and times are paired as independent.
    ''' </summary>
    Private Sub FillUpLinearGeeQuantities(ByVal count As Integer, ByRef valueColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef timeColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef times() As Double, ByRef pm() As Double, ByRef values() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim index As Integer
        Dim segment As Integer
        Dim row As Integer
        Dim col As Integer
        Dim rise As Double
        Dim run As Double
        Dim slope As Double
        Dim intercept As Double
        ReDim pm(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim values(count)
        For index = 1 To count
            ' Scans for the first segment whose ends bracket the visit time. A time equal to a
            ' shared end point uses the earlier segment, which gives the same value.
            For segment = 1 To timeColumn.NumValues - 1
                If timeColumn.Values(segment) <= times(index) AndAlso times(index) <= timeColumn.Values(segment + 1) Then
                    rise = valueColumn.Values(segment + 1) - valueColumn.Values(segment)
                    run = timeColumn.Values(segment + 1) - timeColumn.Values(segment)
                    ' Two equal tabulated times give slope 0, so the value at the segment start is
                    ' used.
                    If run <> 0 Then
                        slope = rise / run
                    Else
                        slope = 0
                    End If
                    intercept = valueColumn.Values(segment) - slope * timeColumn.Values(segment)
                    ' Example: points (0, 0.1) and (2, 0.3) give slope 0.1, intercept 0.1 and a
                    ' value of 0.2 at time 1.
                    values(index) = intercept + slope * times(index)
                    pm(index) = values(index)
                    Exit For
                End If
            Next segment
        Next index
        ' A visit time outside the tabulated range matches no segment. Its value stays 0 from the
        ' ReDim, so its qi is 1. With a single tabulated time there are no segments at all.
        For index = 1 To count
            qi(index) = 1 - values(index)
        Next index
        For row = 1 To count
            For col = 1 To count
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub

    Private Sub FillUpStepGeeQuantities(ByVal count As Integer, ByRef valueColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef timeColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef times() As Double, ByRef pm() As Double, ByRef values() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim index As Integer
        Dim segment As Integer
        Dim row As Integer
        Dim col As Integer
        ReDim pm(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim values(count)
        For index = 1 To count
            For segment = 1 To timeColumn.NumValues
                ' Takes the value of the first tabulated time at or after the visit time. Example:
                ' times 1, 3, 5 with values 0.1, 0.2, 0.3 and a visit at time 2 gives 0.2. A visit
                ' after the last tabulated time takes the last value.
                If times(index) <= timeColumn.Values(segment) OrElse segment = timeColumn.NumValues Then
                    values(index) = valueColumn.Values(segment)
                    pm(index) = values(index)
                    Exit For
                End If
            Next segment
        Next index
        For index = 1 To count
            qi(index) = 1 - values(index)
        Next index
        ' Pairs are built with the independent rule: diagonal qi, off-diagonal the product.
        For row = 1 To count
            For col = 1 To count
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub

    ''' <summary>
    ''' Fills per-time values along a line from firstValue to lastValue, then pairs times as
    ''' independent. pm and values receive the same numbers.
    ''' </summary>
    Private Sub FillUpGeeQuantitiesIM(ByVal count As Integer, ByRef times() As Double, ByRef firstValue As Double, ByRef lastValue As Double, ByRef pm() As Double, ByRef values() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim slope As Double
        Dim intercept As Double
        Dim index As Integer
        Dim row As Integer
        Dim col As Integer
        ReDim pm(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim values(count)
        ' Equal end values give the same value at every time, without using times at all.
        If lastValue = firstValue Then
            For index = 1 To count
                pm(index) = lastValue
                values(index) = lastValue
            Next index
        Else
            ' Straight line through firstValue at the first time and lastValue at the last time.
            ' Example: first 0.1, last 0.3, times 0 and 1, t = 0.5 gives 0.2.
            slope = 0
            ' If the first and last times are equal, slope stays 0 and every time gets firstValue.
            ' The line is anchored at times(1) and times(count), not at the smallest and largest
            ' times.
            If times(count) <> times(1) Then slope = (lastValue - firstValue) / (times(count) - times(1))
            intercept = firstValue - slope * times(1)
            For index = 1 To count
                pm(index) = intercept + slope * times(index)
                values(index) = pm(index)
            Next index
        End If
        For index = 1 To count
            qi(index) = (1 - values(index)) / 1
        Next index
        ' Off-diagonal pairs are products of the two qi values. Example: 0.9 and 0.8 give 0.72.
        For row = 1 To count
            For col = 1 To count
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub

    ''' <summary>
    ''' Computes the same per-time line as FillUpGeeQuantitiesIM but pairs times by the later one.
    ''' </summary>
    Private Sub FillUpGeeQuantitiesMM(ByVal count As Integer, ByRef times() As Double, ByRef firstValue As Double, ByRef lastValue As Double, ByRef pm() As Double, ByRef values() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim slope As Double
        Dim intercept As Double
        Dim index As Integer
        Dim row As Integer
        Dim col As Integer
        Dim later As Integer
        ReDim pm(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim values(count)
        If lastValue = firstValue Then
            For index = 1 To count
                pm(index) = lastValue
                values(index) = lastValue
            Next index
        Else
            slope = 0
            If times(count) <> times(1) Then slope = (lastValue - firstValue) / (times(count) - times(1))
            intercept = firstValue - slope * times(1)
            For index = 1 To count
                pm(index) = intercept + slope * times(index)
                values(index) = pm(index)
            Next index
        End If
        For index = 1 To count
            qi(index) = (1 - values(index)) / 1
        Next index
        ' Each pair takes qi of the later index, so row 1 of qij repeats the qi values and the
        ' matrix is symmetric.
        For row = 1 To count
            For col = 1 To count
                later = NumericHelpers.MaxIntValue(row, col)
                qij(row, col) = qi(later)
            Next col
        Next row
    End Sub
End Module
