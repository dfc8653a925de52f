''' <summary>
''' Computes the power of a test that compares group means over repeated time points, and searches
''' for a total sample size across the groups. ReadColumn and ReadColumnPair load spreadsheet
''' columns into column records, checking that each entry lies between 0 and 1. CalcQ turns the
''' input form in q.InType into per-time values Qi and a time-by-time matrix Qij through the
''' QLinear, QStep, QInterpolated or QFixedCorr helpers, and blends two variants by Weight when ImMm
''' is 2. CalcPower builds the correlation matrix, calls CalcQ, and forms a noncentral chi-square
''' power from the group means, the spread of the times and Qij. SearchSampleSize splits each trial
''' total over the groups by their ratios, calls CalcPower, and logs the trial; arrays are 1-based,
''' and Ni(0) holds the total.
''' </summary>
Module GeeCalculator
    ''' <summary>
    ''' Numbers the model inputs 1 to 9, with Unset as 0 and Count as 10, one past the last input.
    ''' </summary>
    Private Enum ModelParameter As Integer
        Unset = 0
        Power = 1
        Alpha = 2
        N = 3
        R = 4
        Rho = 5
        Sigma = 6
        Mu = 7
        Times = 8
        Weight = 9
        Count = 10
    End Enum

    ''' <summary>
    ''' Parses rangeText into spreadsheet column numbers and loads only the first one, reading rows
    ''' 1 to the sheet's row count as Doubles into Values(1..NumValues), with index 0 unused. Errors
    ''' come back through column.ErrFlag = 1 and ErrMsg rather than exceptions. The read stops at
    ''' the first bad cell and leaves the earlier Values filled. DataRangeFlag is read here but
    ''' never reset, so the caller must set it before the call.
    ''' </summary>
    Private Sub ReadColumn(ByVal rangeText As String, ByRef sheet As PASS_2025.SpreadsheetFrm, ByRef column As SampleSizeCalc.GEEColumnOfDataType)
        Dim rangeCount As Integer, columns() As Integer, cell As SpreadFormats.ValueType, count As Integer
        ' Error and size fields are cleared first, so a record reused from an earlier read does
        ' not carry a stale error or length.
        column.ErrFlag = 0
        column.ErrMsg = ""
        column.ColNum = 0
        column.NumValues = 0
        count = 1
        PageRangeParser.ParseRanges(count, rangeText, rangeCount, columns, sheet)
        ' With no range parsed, columns(1) cannot be used, so the read ends here; ErrMsg stays
        ' empty in this case and only ErrFlag signals the failure.
        If rangeCount < 1 Then
            column.ErrFlag = 1
            Exit Sub
        End If
        column.ColNum = columns(1)
        column.ColName = sheet._sheetData.ColumnNames(column.ColNum)
        column.NumValues = SpreadsheetNative.GetRowCount(sheet, column.ColNum)
        If column.NumValues < 1 Then
            column.ErrMsg = StringTable.GetString(1961844)
            column.ErrFlag = 1
            Exit Sub
        End If
        ' ReDim with upper bound NumValues gives indices 0..NumValues, and sheet rows map to
        ' 1..NumValues.
        ReDim column.Values(column.NumValues)
        Dim cellValues(1) As Object
        cell.VarNo = column.ColNum
        count = column.NumValues
        Dim k As Integer
        For k = 1 To count
            cell.Row = k
            cellValues(1) = SpreadsheetNative.GetValue(cell, sheet)
            column.Values(k) = CDbl(cellValues(1))
            ' A cell whose value equals ConstantTable2.ConstantKeyValue(9) is rejected and ends
            ' the read.
            If column.Values(k) = ConstantTable2.ConstantKeyValue(9) Then
                column.ErrMsg = StringTable.GetString(1960062)
                column.ErrFlag = 1
                Exit Sub
            End If
            ' With DataRangeFlag = 1, each entry must lie in the closed range 0 to 1: 0 and 1
            ' pass, while 1.2 or -0.1 stops the read with an error.
            If column.DataRangeFlag = 1 Then
                Select Case column.Values(k) > 1 Or column.Values(k) < 0
                    Case True
                        'Entry is no good
                        column.ErrFlag = 1
                        column.ErrMsg = StringTable.GetString(1960186)
                        Exit Sub
                    Case False
                        'All is well
                End Select
            End If
        Next k
    End Sub

    ''' <summary>
    ''' Loads two columns whose ranges are the text in panelObjects(firstIndex) and
    ''' panelObjects(secondIndex), trimmed and upper-cased, then checks that they have equal,
    ''' nonzero length. errFlag is only ever set to 1 here and never cleared, so the caller must
    ''' start it at 0. The first failure stops the later checks, and errMsg tells which step failed.
    ''' </summary>
    Private Sub ReadColumnPair(ByVal firstIndex As Integer, ByVal secondIndex As Integer, ByRef panelObjects() As PassStructures.PanelObjType, ByRef firstColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef secondColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef sheet As PASS_2025.SpreadsheetFrm, ByRef errFlag As Integer, ByRef errMsg As String)
        Dim secondName As String
        ' Setting the flag before either read makes ReadColumn hold both columns to the 0..1
        ' range.
        firstColumn.DataRangeFlag = 1
        secondColumn.DataRangeFlag = 1
        Dim firstName As String = UCase(Trim(CStr(panelObjects(firstIndex).ValueArray(0))))
        secondName = UCase(Trim(CStr(panelObjects(secondIndex).ValueArray(0))))
        ReadColumn(firstName, sheet, firstColumn)
        If firstColumn.ErrFlag = 1 Then
            errMsg = StringTable.GetString(1960710)
            errFlag = 1 'Calling routine will handle error
            Exit Sub
        End If
        ReadColumn(secondName, sheet, secondColumn)
        If secondColumn.ErrFlag = 1 Then
            errMsg = StringTable.GetString(1960889)
            errFlag = 1 'Calling routine will handle error
            Exit Sub
        End If
        'Columns must be the same length
        If secondColumn.NumValues <> firstColumn.NumValues Then
            errFlag = 1 'Calling routine will handle error
            errMsg = StringTable.GetString(1960850)
            Exit Sub
        End If
        If firstColumn.NumValues = 0 Then
            errFlag = 1 'Calling routine will handle error
            errMsg = StringTable.GetString(1963477)
            Exit Sub
        End If
        If secondColumn.NumValues = 0 Then
            errFlag = 1 'Calling routine will handle error
            errMsg = StringTable.GetString(1963710)
        End If
    End Sub

    ''' <summary>
    ''' Computes detail.ActualPower from the group sizes Ni, means Mu, Sigma, Alpha and the time
    ''' design Tm, and also sets SigmaM. Order matters: the correlation matrix Rhoo is built first,
    ''' and an error there aborts before CalcQ fills Qs, because the covariance sum below reads
    ''' both. Power is 1 minus the noncentral chi-square CDF at the 1 - Alpha critical value, with G
    ''' - 1 degrees of freedom.
    ''' </summary>
    Private Sub CalcPower(ByRef detail As SampleSizeCalc.GEEContDetailType)
        Dim noncentrality As Double, criticalValue As Double, confidence As Double
        PanelCalculator.BuildRhoMatrix(detail.Tm, detail.Rhoo)
        If detail.Rhoo.ErrFlag = 1 Then
            detail.ErrFlag = 1
            detail.ErrMsg = detail.Rhoo.ErrMsg
            Exit Sub
        End If
        ' CalcQ rewrites Qs.Qi and Qs.Qij for Tm.M time points on each call, so they match the
        ' current Times.
        CalcQ(detail.Tm.M, detail.Tm.Times, detail.Qs)
        Dim meanMu As Double = 0
        Dim weights(detail.G) As Double
        Dim dfCount As Integer
        Dim deviations() As Double
        Dim sumSq As Double, sumDev As Double, between As Double, sumQ As Double, meanTime As Double, timeVar As Double
        Dim sumQAll As Double, meanT As Double, meanT2 As Double, weightedCov As Double, totalN As Double, variance As Double
        Dim g As Integer
        ' Weights are each group's share of Ni(0), and meanMu stays 0 when Ni(0) is 0. With Ni of
        ' 30 and 10 and a total of 40, the weights are 0.75 and 0.25; with Mu of 1 and 3, meanMu
        ' is 1.5.
        For g = 1 To detail.G
            If detail.Ni(0) > 0 Then
                weights(g) = detail.Ni(g) / detail.Ni(0)
            Else
                weights(g) = 0
            End If
            meanMu = meanMu + weights(g) * detail.Mu(g)
        Next g
        ' Only the first G - 1 deviations are kept, matching the degrees of freedom; the last
        ' group's part is recovered from them below.
        dfCount = detail.G - 1
        ReDim deviations(detail.G)
        For g = 1 To dfCount
            deviations(g) = detail.Mu(g) - meanMu
        Next g
        detail.SigmaM = 0
        sumSq = 0
        sumDev = 0
        For g = 1 To dfCount
            sumSq = sumSq + weights(g) * deviations(g) * deviations(g)
            sumDev = sumDev + weights(g) * deviations(g)
        Next g
        ' SigmaM is the weighted standard deviation of all G group means about meanMu.
        For g = 1 To detail.G
            detail.SigmaM = detail.SigmaM + weights(g) * (detail.Mu(g) - meanMu) * (detail.Mu(g) - meanMu)
        Next g
        ' The square root is taken only with more than one group; with a single group, SigmaM
        ' keeps the raw weighted sum.
        If detail.G > 1 Then
            detail.SigmaM = Math.Sqrt(detail.SigmaM)
        End If
        ' When the weights sum to 1, the weighted deviations sum to zero, so the last group's
        ' squared term is sumDev squared over its weight. In the example, sumSq is 0.1875 and
        ' sumDev is -0.375, so between is 0.1875 + 0.140625 / 0.25 = 0.75, the full weighted sum
        ' of squares. A zero last weight drops the term instead of dividing by zero.
        If weights(detail.G) > 0 Then
            between = sumSq + sumDev * sumDev / weights(detail.G)
        Else
            between = sumSq
        End If
        ' sumQ and meanTime give the Qi-weighted mean of the time points; if sumQ is 0, meanTime
        ' is left as the undivided weighted sum.
        sumQ = 0
        For g = 1 To detail.Tm.M
            sumQ = sumQ + detail.Qs.Qi(g)
        Next g
        meanTime = 0
        For g = 1 To detail.Tm.M
            meanTime = meanTime + detail.Qs.Qi(g) * detail.Tm.Times(g)
        Next g
        If sumQ <> 0 Then
            meanTime = meanTime / sumQ
        End If
        ' timeVar is the Qi-weighted variance of the times about meanTime. With times 0 and 1 and
        ' Qi of 1 and 1, meanTime is 0.5 and timeVar is 0.25.
        timeVar = 0
        Dim term As Double
        For g = 1 To detail.Tm.M
            term = detail.Qs.Qi(g) * (detail.Tm.Times(g) - meanTime) * (detail.Tm.Times(g) - meanTime)
            timeVar = timeVar + term
        Next g
        timeVar = timeVar / sumQ
        sumQAll = 0
        meanT = 0
        meanT2 = 0
        For g = 1 To detail.Tm.M
            sumQAll = sumQAll + detail.Qs.Qi(g)
            meanT = meanT + detail.Qs.Qi(g) * detail.Tm.Times(g)
            meanT2 = meanT2 + detail.Qs.Qi(g) * detail.Tm.Times(g) * detail.Tm.Times(g)
        Next g
        meanT = meanT / sumQAll
        meanT2 = meanT2 / sumQAll
        weightedCov = 0
        Dim c As Integer, t As Integer
        Dim cell As Double
        ' weightedCov sums Qij times the correlation times the two centred times over every
        ' ordered pair of time points, including each point with itself.
        For c = 1 To detail.Tm.M
            For t = 1 To detail.Tm.M
                cell = detail.Qs.Qij(c, t) * detail.Rhoo.RhoMat(c, t) * (detail.Tm.Times(c) - meanTime) * (detail.Tm.Times(t) - meanTime)
                weightedCov = weightedCov + cell
            Next t
        Next c
        ' The noncentrality is Ni(0) * sumQ^2 * timeVar^2 * between, divided by Sigma^2 *
        ' weightedCov, so with everything else fixed it grows in proportion to the total Ni(0).
        totalN = detail.Ni(0) * sumQ * sumQ * timeVar * timeVar * between
        variance = detail.Sigma * detail.Sigma * weightedCov
        noncentrality = totalN / variance
        confidence = 1 - detail.Alpha
        Dim dfValue As Double = dfCount
        ' The critical value is the 1 - Alpha quantile of the central chi-square with G - 1
        ' degrees of freedom, which is 0 degrees of freedom when G is 1.
        criticalValue = ApproximationMath.ChiSquareInverseCdf(confidence, dfValue)
        dfValue = dfCount
        detail.ActualPower = 1 - ApproximationMath.NoncentralChiSquareCdf(criticalValue, dfValue, noncentrality)
    End Sub

    ''' <summary>
    ''' Tries total sample sizes between 1 and GlobalState.MaxSampleSize. Each pass splits the trial
    ''' total over the groups by the ratios in detail.Ri.R, computes ActualPower, and hands the
    ''' trial to LogWriter.WriteBinLog. The loop stops when Lower equals Upper or info.Done is set.
    ''' Inside this routine the bounds change only when the range is no longer positive, so any
    ''' other narrowing comes from the calls that receive info.
    ''' </summary>
    Private Sub SearchSampleSize(ByRef detail As SampleSizeCalc.GEEContDetailType, ByRef panel As PASS_2025.PanelFrm)
        Dim info As StatModels.BinInfo
        Dim range As Double
        Dim groupCount As Integer, j As Integer, logMode As Integer
        FormNavigator.ClampToRange(info.Increment)
        info.BinCount = 2
        info.Lower = 1
        info.Upper = GlobalState.MaxSampleSize
        info.Iteration = 0
        Do
            info.Iteration += 1
            ' A non-positive range collapses Lower onto Upper, which also meets the loop's exit
            ' test after this pass.
            range = info.Upper - info.Lower
            If range <= 0 Then
                info.Lower = info.Upper
                range = 0
            End If
            Dim sampleSize As Double
            ' The trial point sits at a fraction of the range that depends on how wide the range
            ' still is, using ConstantTable2 entries 42 to 47. The last branch uses both bounds
            ' instead of a fraction of the range, and Fix truncates toward zero in every branch.
            If range > ConstantTable2.ConstantKeyValue(42) Then
                sampleSize = Fix(info.Lower + range * ConstantTable2.ConstantKeyValue(43))
            ElseIf range > ConstantTable2.ConstantKeyValue(44) Then
                sampleSize = Fix(info.Lower + range * ConstantTable2.ConstantKeyValue(45))
            ElseIf range > ConstantTable2.ConstantKeyValue(46) Then
                sampleSize = Fix(info.Lower + range * ConstantTable2.ConstantKeyValue(47))
            Else
                sampleSize = Fix((info.Lower + info.Upper) / ConstantTable2.ConstantKeyValue(8))
            End If
            ' Ni is rebuilt on each pass so that its size follows G, and Ni(0) is the sum of the
            ' truncated group sizes rather than sampleSize itself. With R of 0.5 and 0.5 and a
            ' trial of 25, each group gets Fix(12.5) = 12, so Ni(0) is 24.
            ReDim detail.Ni(detail.G)
            detail.Ni(0) = 0
            groupCount = detail.G
            For j = 1 To groupCount
                detail.Ni(j) = Math.Abs(-Fix(detail.Ri.R(j) * sampleSize))
                detail.Ni(0) = detail.Ni(0) + detail.Ni(j)
            Next j
            CalcPower(detail)
            ' info.Power carries the target detail.Power, info.Weight carries the computed
            ' ActualPower, and SampleSize carries the trial total before splitting.
            info.Power = detail.Power
            info.Weight = detail.ActualPower
            info.SampleSize = sampleSize
            logMode = 0
            LogWriter.WriteBinLog(logMode, info, panel)
        Loop Until (info.Lower = info.Upper) Or info.Done
    End Sub

    ''' <summary>
    ''' Fills q.Qi and q.PmIndex for 1..count and q.Qij for count by count, from the input form in
    ''' q.InType, using times for the forms that depend on time. For InType 2 to 6, q.ImMm picks the
    ''' IM helper (0), the MM helper (1) or a blend of both (2); any other ImMm value leaves the
    ''' arrays as they were. InType 0 and 1 also set ImMm to 1, and an InType outside 0 to 7 changes
    ''' nothing.
    ''' </summary>
    Private Sub CalcQ(ByVal count As Integer, ByRef times() As Double, ByRef q As SampleSizeCalc.GeeQType)
        Dim inType As Integer = q.InType
        Dim g As Integer, h As Integer
        Select Case inType
            ' Every Qi and Qij entry is 1 and every PmIndex is 0.
            Case 0
                ReDim q.Qij(count, count)
                ReDim q.PmIndex(count)
                ReDim q.Qi(count)
                q.ImMm = 1
                For g = 1 To count
                    q.PmIndex(g) = 0
                    q.Qi(g) = 1
                    For h = 1 To count
                        q.Qij(g, h) = 1
                    Next h
                Next g
            ' One QValue holds for all times, and Qij is filled with Qi itself rather than a
            ' product. With a QValue of 0.2, every Qi and Qij is 0.8.
            Case 1
                ReDim q.Qij(count, count)
                ReDim q.PmIndex(count)
                ReDim q.Qi(count)
                q.ImMm = 1
                For g = 1 To count
                    q.PmIndex(g) = q.QValue
                    q.Qi(g) = 1 - q.QValue / 1
                    For h = 1 To count
                        q.Qij(g, h) = q.Qi(g)
                    Next h
                Next g
            ' In cases 2 to 4, PMi_IM or PMi_MM are outputs, overwritten with the per-time values
            ' that the helper computes.
            Case 2
                Select Case q.ImMm
                    Case 0
                        QLinearIM(count, times, q.FirstIM, q.LastIM, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        QLinearMM(count, times, q.FirstMM, q.LastMM, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    ' The blend weights the IM result by Weight and the MM result by 1 - Weight,
                    ' then recomputes PmIndex from the blended Qi. With Weight 0.25, qiIM 0.8 and
                    ' qiMM 0.6, Qi is 0.2 + 0.45 = 0.65 and PmIndex is 0.35.
                    Case 2
                        Dim pmiIM() As Double, qiIM() As Double, qijIM(,) As Double
                        Dim pmiMM() As Double, qiMM() As Double, qijMM(,) As Double
                        QLinearIM(count, times, q.FirstIM, q.LastIM, q.PMi_IM, pmiIM, qiIM, qijIM)
                        QLinearMM(count, times, q.FirstMM, q.LastMM, q.PMi_MM, pmiMM, qiMM, qijMM)
                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        Dim weight As Double = q.Weight / 1
                        For g = 1 To count
                            q.Qi(g) = weight * qiIM(g) + (1 - weight) * qiMM(g)
                            q.PmIndex(g) = (1 - q.Qi(g)) * 1
                        Next g
                        ReDim q.Qij(count, count)
                        For g = 1 To count
                            For h = 1 To count
                                q.Qij(g, h) = weight * qijIM(g, h) + (1 - weight) * qijMM(g, h)
                            Next h
                        Next g
                End Select
            Case 3
                Select Case q.ImMm
                    Case 0
                        QStep(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        QStep(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        Dim pmiIM() As Double, qiIM() As Double, qijIM(,) As Double
                        Dim pmiMM() As Double, qiMM() As Double, qijMM(,) As Double
                        QStep(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, pmiIM, qiIM, qijIM)
                        QStep(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, pmiMM, qiMM, qijMM)
                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        Dim weight As Double = q.Weight / 1
                        For g = 1 To count
                            q.Qi(g) = weight * qiIM(g) + (1 - weight) * qiMM(g)
                            q.PmIndex(g) = (1 - q.Qi(g)) * 1
                        Next g
                        ReDim q.Qij(count, count)
                        For g = 1 To count
                            For h = 1 To count
                                q.Qij(g, h) = weight * qijIM(g, h) + (1 - weight) * qijMM(g, h)
                            Next h
                        Next g
                End Select
            Case 4
                Select Case q.ImMm
                    Case 0
                        QInterpolated(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        QInterpolated(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        Dim pmiIM() As Double, qiIM() As Double, qijIM(,) As Double
                        Dim pmiMM() As Double, qiMM() As Double, qijMM(,) As Double
                        QInterpolated(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, pmiIM, qiIM, qijIM)
                        QInterpolated(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, pmiMM, qiMM, qijMM)
                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        Dim weight As Double = q.Weight / 1
                        For g = 1 To count
                            q.Qi(g) = weight * qiIM(g) + (1 - weight) * qiMM(g)
                            q.PmIndex(g) = (1 - q.Qi(g)) * 1
                        Next g
                        ReDim q.Qij(count, count)
                        For g = 1 To count
                            For h = 1 To count
                                q.Qij(g, h) = weight * qijIM(g, h) + (1 - weight) * qijMM(g, h)
                            Next h
                        Next g
                End Select
            ' In cases 5 and 6, PMi_IM and PMi_MM are inputs, read for up to NQiIMs or NQiMMs
            ' entries; both cases take the same path.
            Case 5
                Select Case q.ImMm
                    Case 0
                        QFixedCorrIM(count, q.NQiIMs, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        QFixedCorrMM(count, q.NQiMMs, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        Dim pmiIM() As Double, qiIM() As Double, qijIM(,) As Double
                        Dim pmiMM() As Double, qiMM() As Double, qijMM(,) As Double
                        QFixedCorrIM(count, q.NQiIMs, q.PMi_IM, pmiIM, qiIM, qijIM)
                        QFixedCorrMM(count, q.NQiMMs, q.PMi_MM, pmiMM, qiMM, qijMM)
                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        Dim weight As Double = q.Weight / 1
                        For g = 1 To count
                            q.Qi(g) = weight * qiIM(g) + (1 - weight) * qiMM(g)
                            q.PmIndex(g) = (1 - q.Qi(g)) * 1
                        Next g
                        ReDim q.Qij(count, count)
                        For g = 1 To count
                            For h = 1 To count
                                q.Qij(g, h) = weight * qijIM(g, h) + (1 - weight) * qijMM(g, h)
                            Next h
                        Next g
                End Select
            Case 6
                Select Case q.ImMm
                    Case 0
                        QFixedCorrIM(count, q.NQiIMs, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        QFixedCorrMM(count, q.NQiMMs, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        Dim pmiIM() As Double, qiIM() As Double, qijIM(,) As Double
                        Dim pmiMM() As Double, qiMM() As Double, qijMM(,) As Double
                        QFixedCorrIM(count, q.NQiIMs, q.PMi_IM, pmiIM, qiIM, qijIM)
                        QFixedCorrMM(count, q.NQiMMs, q.PMi_MM, pmiMM, qiMM, qijMM)
                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        Dim weight As Double = q.Weight / 1
                        For g = 1 To count
                            q.Qi(g) = weight * qiIM(g) + (1 - weight) * qiMM(g)
                            q.PmIndex(g) = (1 - q.Qi(g)) * 1
                        Next g
                        ReDim q.Qij(count, count)
                        For g = 1 To count
                            For h = 1 To count
                                q.Qij(g, h) = weight * qijIM(g, h) + (1 - weight) * qijMM(g, h)
                            Next h
                        Next g
                End Select
            ' Qi comes from the diagonal of the Qij already in q, so the caller must have sized
            ' and filled Qij for count points.
            Case 7
                ReDim q.Qi(count)
                ReDim q.PmIndex(count)
                For g = 1 To count
                    q.Qi(g) = q.Qij(g, g)
                    q.PmIndex(g) = (1 - q.Qi(g)) * 1
                Next g
        End Select
    End Sub

    ''' <summary>
    ''' Uses the first limit entries of source as per-time values and repeats source(limit) for
    ''' later times; qi is 1 minus that value. qij is the product qi(m) * qi(r) off the diagonal and
    ''' qi(m) on it. With limit 2, source values 0.1 and 0.2, and count 4, pmi is 0.1, 0.2, 0.2,
    ''' 0.2, qi is 0.9, 0.8, 0.8, 0.8, and qij(1, 2) is 0.72. source must have an entry at index
    ''' limit.
    ''' </summary>
    Private Sub QFixedCorrIM(ByVal count As Integer, ByRef limit As Integer, ByRef source() As Double, ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim last As Integer, j As Integer
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)
        last = count
        For j = 1 To last
            If j <= limit Then
                pmi(j) = source(j)
            Else
                pmi(j) = source(limit)
            End If
            qi(j) = (1 - pmi(j)) / 1
        Next j
        Dim m As Integer, r As Integer
        For m = 1 To count
            For r = 1 To count
                If m = r Then
                    qij(m, r) = qi(m)
                Else
                    qij(m, r) = qi(m) * qi(r)
                End If
            Next r
        Next m
    End Sub

    ''' <summary>
    ''' Builds pmi and qi the same way as QFixedCorrIM, except that each qij(m, r) is a single qi
    ''' entry. That entry sits at the index NumericHelpers.MaxIntValue returns for m and r, so no
    ''' entry is a product of two qi values.
    ''' </summary>
    Private Sub QFixedCorrMM(ByVal count As Integer, ByRef limit As Integer, ByRef source() As Double, ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim last As Integer, j As Integer
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)
        last = count
        For j = 1 To last
            If j <= limit Then
                pmi(j) = source(j)
            Else
                pmi(j) = source(limit)
            End If
            qi(j) = 1 - pmi(j)
        Next j
        Dim m As Integer, r As Integer, larger As Integer
        For m = 1 To count
            For r = 1 To count
                larger = NumericHelpers.MaxIntValue(m, r)
                qij(m, r) = qi(larger)
            Next r
        Next m
    End Sub

    ''' <summary>
    ''' For each time, finds the first segment of timePoints that contains it and reads pmi off the
    ''' straight line through the two neighbouring probs; pmiModel gets the same values. A
    ''' zero-length segment gives slope 0 and takes the prob at its start. With points 1 and 3,
    ''' probs 0.1 and 0.3, and time 2, the slope is 0.1, the intercept is 0 and pmi is 0.2. A time
    ''' inside no segment keeps the 0 from ReDim, so its qi is 1; a descending pair of points never
    ''' matches.
    ''' </summary>
    Private Sub QInterpolated(ByVal count As Integer, ByRef probs As SampleSizeCalc.GEEColumnOfDataType, ByRef timePoints As SampleSizeCalc.GEEColumnOfDataType, ByRef times() As Double, ByRef pmiModel() As Double, ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim last As Integer, t As Integer
        Dim span As Double, slope As Double
        ReDim pmiModel(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)
        last = count
        Dim r As Integer
        For t = 1 To last
            For r = 1 To timePoints.NumValues - 1
                If timePoints.Values(r) <= times(t) AndAlso times(t) <= timePoints.Values(r + 1) Then
                    Dim rise As Double = probs.Values(r + 1) - probs.Values(r)
                    span = timePoints.Values(r + 1) - timePoints.Values(r)
                    If span <> 0 Then
                        slope = rise / span
                    Else
                        slope = 0
                    End If
                    Dim intercept As Double = probs.Values(r) - slope * timePoints.Values(r)
                    pmi(t) = intercept + slope * times(t)
                    pmiModel(t) = pmi(t)
                    Exit For
                End If
            Next r
        Next t
        ' qij uses qi on the diagonal and the product of two qi values elsewhere, as QStep and
        ' QLinearIM do.
        Dim g As Integer, h As Integer
        For g = 1 To count
            qi(g) = 1 - pmi(g)
        Next g
        For g = 1 To count
            For h = 1 To count
                If g = h Then
                    qij(g, h) = qi(g)
                Else
                    qij(g, h) = qi(g) * qi(h)
                End If
            Next h
        Next g
    End Sub

    ''' <summary>
    ''' Maps each time to the prob of a step function over timePoints, then builds qi and qij as
    ''' QInterpolated does. A timePoints column with no values leaves every pmi at 0 and every qi at
    ''' 1.
    ''' </summary>
    Private Sub QStep(ByVal count As Integer, ByRef probs As SampleSizeCalc.GEEColumnOfDataType, ByRef timePoints As SampleSizeCalc.GEEColumnOfDataType, ByRef times() As Double, ByRef pmiModel() As Double, ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim last As Integer, t As Integer
        ReDim pmiModel(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)
        last = count
        Dim r As Integer
        For t = 1 To last
            For r = 1 To timePoints.NumValues
                ' Takes the prob at the first time point at or after the time. With points 1, 3,
                ' 5, probs 0.05, 0.1, 0.2 and time 4, pmi is 0.2. Times past the last point take
                ' the last prob.
                If times(t) <= timePoints.Values(r) OrElse r = timePoints.NumValues Then
                    pmi(t) = probs.Values(r)
                    pmiModel(t) = pmi(t)
                    Exit For
                End If
            Next r
        Next t
        Dim g As Integer, h As Integer
        For g = 1 To count
            qi(g) = 1 - pmi(g)
        Next g
        For g = 1 To count
            For h = 1 To count
                If g = h Then
                    qij(g, h) = qi(g)
                Else
                    qij(g, h) = qi(g) * qi(h)
                End If
            Next h
        Next g
    End Sub

    ''' <summary>
    ''' Sets pmi along a straight line in time, from first at times(1) to last at times(count), and
    ''' copies it to pmiModel. It then builds qi, and qij with products off the diagonal. Equal
    ''' first and last give the same value at every time. When the first and last times are equal,
    ''' the slope stays 0 and every time takes first.
    ''' </summary>
    Private Sub QLinearIM(ByVal count As Integer, ByRef times() As Double, ByRef first As Double, ByRef last As Double, ByRef pmiModel() As Double, ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim slope As Double, intercept As Double
        Dim upper As Integer, r As Integer
        ReDim pmiModel(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)
        Dim g As Integer, h As Integer
        If last = first Then
            For g = 1 To count
                pmiModel(g) = last
                pmi(g) = last
            Next g
        Else
            slope = 0
            If times(count) <> times(1) Then slope = (last - first) / (times(count) - times(1))
            intercept = first - slope * times(1)
            upper = count
            For r = 1 To upper
                ' The line reaches first at the first time and last at the last time. With
                ' first 0.1, last 0.3, times 0 and 1, and time 0.5, pmi is 0.2.
                pmiModel(r) = intercept + slope * times(r)
                pmi(r) = pmiModel(r)
            Next r
        End If
        For g = 1 To count
            qi(g) = (1 - pmi(g)) / 1
        Next g
        ' Two times with pmi 0.1 and 0.3 give qi of 0.9 and 0.7, and a qij of 0.63 between them.
        For g = 1 To count
            For h = 1 To count
                If g = h Then
                    qij(g, h) = qi(g)
                Else
                    qij(g, h) = qi(g) * qi(h)
                End If
            Next h
        Next g
    End Sub

    ''' <summary>
    ''' Builds pmi and qi exactly as QLinearIM does and differs only in qij. Each qij entry is the
    ''' qi at the index NumericHelpers.MaxIntValue returns for g and h, as in QFixedCorrMM.
    ''' </summary>
    Private Sub QLinearMM(ByVal count As Integer, ByRef times() As Double, ByRef first As Double, ByRef last As Double, ByRef pmiModel() As Double, ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim slope As Double, intercept As Double
        Dim upper As Integer, r As Integer
        ReDim pmiModel(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pmi(count)
        Dim g As Integer, h As Integer
        If last = first Then
            For g = 1 To count
                pmiModel(g) = last
                pmi(g) = last
            Next g
        Else
            slope = 0
            If times(count) <> times(1) Then slope = (last - first) / (times(count) - times(1))
            intercept = first - slope * times(1)
            upper = count
            For r = 1 To upper
                ' Same straight line as QLinearIM: first at the first time, last at the last time.
                pmiModel(r) = intercept + slope * times(r)
                pmi(r) = pmiModel(r)
            Next r
        End If
        For g = 1 To count
            qi(g) = (1 - pmi(g)) / 1
        Next g
        ' The Do While loop visits g from 1 to count, the same rows a For loop would, advancing g
        ' at the end of each row.
        Dim larger As Integer
        g = 1
        Do While g <= count
            For h = 1 To count
                larger = NumericHelpers.MaxIntValue(g, h)
                qij(g, h) = qi(larger)
            Next h
            g = g + 1
        Loop
    End Sub
End Module
