''' <summary>
''' Estimates the power of a contrast among group means on the logit scale, measured repeatedly over
''' time, and searches for the sample size that gives a target power. SearchSampleSize sets
''' per-group sizes for each trial total and calls ComputeActualPower. ComputeActualPower builds the
''' correlation matrix through PanelCalculator and the Q matrices through BuildQMatrix, then turns
''' these into a normal-approximation power. BuildQMatrix chooses a builder from q.InType and
''' q.ImMm, and may blend the output of two builders. The step and interpolated builders read their
''' knots from column records of the kind LoadColumn and LoadColumnPair fill from the spreadsheet.
''' </summary>
Module GeePowerCalculator

#Region "Enumerations"

    Private Enum PowerParameter
        None = 0
        Power = 1
        Alpha = 2
        SampleSize = 3
        Ratio = 4
        Rho = 5
        Sigma = 6
        Beta = 7
        Delta = 8
        Theta = 9
        Lambda = 10
    End Enum

#End Region

    ''' <summary>
    ''' Reads the first column named in columnText into a 1-based Values array, where index 0 is
    ''' unused. On failure it sets column.ErrFlag to 1 and returns at the first problem, so rows
    ''' that were already read stay filled. The caller sets DataRangeFlag; this method never resets
    ''' it.
    ''' </summary>
    Private Sub LoadColumn(ByVal columnText As String, ByRef sheet As PASS_2025.SpreadsheetFrm, ByRef column As SampleSizeCalc.GEEColumnOfDataType)
        Dim rangeCount As Integer
        Dim columnList() As Integer
        Dim cellValues() As Object
        Dim node As SpreadFormats.ValueType
        Dim parseMode As Integer
        Dim rowIndex As Integer

        ' Clearing the flag, message and counts first keeps a result left from an earlier load of
        ' the same record from leaking into this one.
        column.ErrFlag = 0
        column.ErrMsg = ""
        column.ColNum = 0
        column.NumValues = 0
        parseMode = 1
        ' If the text names several columns or ranges, only columnList(1) is used below. A parse
        ' that finds no range sets ErrFlag with no message; the caller is expected to supply its
        ' own message.
        PageRangeParser.ParseRanges(parseMode, columnText, rangeCount, columnList, sheet)
        If rangeCount < 1 Then
            column.ErrFlag = 1
            Exit Sub
        End If

        ' The column name is stored before the length check, so a record rejected as empty still
        ' carries its name.
        column.ColNum = columnList(1)
        column.ColName = sheet._sheetData.ColumnNames(column.ColNum)
        column.NumValues = SpreadsheetNative.GetColumnLength(sheet, column.ColNum)
        If column.NumValues < 1 Then
            column.ErrMsg = StringTable.GetString(1959021)
            column.ErrFlag = 1
            Exit Sub
        End If

        ' Values is sized to NumValues, so the loop can fill indexes 1 through NumValues.
        ' cellValues only ever uses element 1.
        ReDim column.Values(column.NumValues)
        ReDim cellValues(ConstantTable2.ConstantHashValue(2) - 1)
        node.VarNo = column.ColNum
        For rowIndex = 1 To column.NumValues
            node.Row = rowIndex
            cellValues(1) = SpreadsheetNative.GetValue(node, sheet)
            column.Values(rowIndex) = CDbl(cellValues(1))
            ' A cell whose value equals ConstantKeyValue(9) is treated as invalid data and ends
            ' the whole load, not just that row.
            If column.Values(rowIndex) = ConstantTable2.ConstantKeyValue(9) Then
                column.ErrMsg = StringTable.GetString(1963669)
                column.ErrFlag = 1
                Exit Sub
            End If
            ' With the range flag set, each value must lie between ConstantKeyValue(5) and
            ' ConstantKeyValue(0), both ends included. Anything outside that range rejects the
            ' column.
            If column.DataRangeFlag = 1 Then
                If column.Values(rowIndex) > ConstantTable2.ConstantKeyValue(0) Or column.Values(rowIndex) < ConstantTable2.ConstantKeyValue(5) Then
                    column.ErrFlag = 1
                    column.ErrMsg = StringTable.GetString(1963745)
                    Exit Sub
                End If
            End If
        Next rowIndex
    End Sub

    ''' <summary>
    ''' Loads two columns for a matched pair, such as pm values and their times, from the text in
    ''' two panel objects. errFlag is only ever set to 1 and never cleared here, so the caller must
    ''' reset it first. The per-column messages from LoadColumn are replaced by a message that names
    ''' which of the two columns failed.
    ''' </summary>
    Private Sub LoadColumnPair(ByVal firstIndex As Integer, ByVal secondIndex As Integer, ByRef panelObjects() As PassStructures.PanelObjType,
                               ByRef firstColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef secondColumn As SampleSizeCalc.GEEColumnOfDataType,
                               ByRef sheet As PASS_2025.SpreadsheetFrm, ByRef errFlag As Integer, ByRef errMsg As String)
        Dim firstText As String
        Dim secondText As String

        ' Both columns are range-checked during loading because the flag is set before either
        ' LoadColumn call.
        firstColumn.DataRangeFlag = 1
        secondColumn.DataRangeFlag = 1

        ' Column text is trimmed and upper-cased before parsing, so the same reference typed with
        ' different spacing or case parses the same way.
        firstText = UCase(Trim(CStr(panelObjects(firstIndex).ValueArray(0))))
        secondText = UCase(Trim(CStr(panelObjects(secondIndex).ValueArray(0))))
        ' The second column is only loaded when the first loads without error.
        LoadColumn(firstText, sheet, firstColumn)
        If firstColumn.ErrFlag = 1 Then
            errMsg = StringTable.GetString(1963917)
            errFlag = 1
            Exit Sub
        End If

        LoadColumn(secondText, sheet, secondColumn)
        If secondColumn.ErrFlag = 1 Then
            errMsg = StringTable.GetString(1963998)
            errFlag = 1
            Exit Sub
        End If

        ' The two columns are used index for index, so they must hold the same number of rows. For
        ' example, 4 times with 3 pm values fails here.
        If secondColumn.NumValues <> firstColumn.NumValues Then
            errFlag = 1
            errMsg = StringTable.GetString(1962627)
            Exit Sub
        End If

        If firstColumn.NumValues = 0 Then
            errFlag = 1
            errMsg = StringTable.GetString(1952070)
            Exit Sub
        End If

        If secondColumn.NumValues = 0 Then
            errFlag = 1
            errMsg = StringTable.GetString(1952279)
        End If
    End Sub

    ''' <summary>
    ''' Fills detail.ActualPower for the current group sizes in detail.Ni, and sets detail.CB as a
    ''' side result. Ni(0) must already hold the total of Ni(1..G), as SearchSampleSize arranges.
    ''' Errors are reported through detail.ErrFlag and ErrMsg, and leave ActualPower unchanged.
    ''' </summary>
    Private Sub ComputeActualPower(ByRef detail As SampleSizeCalc.GEEContDetailType)
        Dim zAlpha As Double
        Dim zPower As Double
        Dim varNumerator As Double
        Dim varDenominator As Double
        Dim alphaLevel As Double

        ' A contrast needs at least ConstantHashValue(2) groups, so fewer groups stop the
        ' calculation before any arrays are built.
        If detail.G < ConstantTable2.ConstantHashValue(2) Then
            detail.ErrFlag = 1
            detail.ErrMsg = StringTable.GetString(1954364)
            Exit Sub
        End If

        Dim coefficients(detail.G) As Double
        Dim logits(detail.G) As Double
        Dim logitSum As Double = ConstantTable2.ConstantKeyValue(5)
        Dim qiSum As Double
        Dim ratios() As Double
        Dim contrastLogit As Double
        Dim contrastMu As Double
        Dim qrSum As Double
        Dim variances() As Double
        Dim varianceFactor As Double
        Dim weightedVariance As Double

        ' logitSum starts at ConstantKeyValue(5) and adds up the clamped logit of each group mean.
        ' It is used only for the mean when coefficients are derived below.
        For g As Integer = 1 To detail.G
            logits(g) = Logit(detail.Mu(g))
            logitSum += logits(g)
        Next g

        ' When this input type is chosen, the coefficients come from the data: each logit minus
        ' their mean, divided by the largest absolute deviation. For example, logits -1, 0 and 2
        ' have mean 1/3, deviations -4/3, -1/3 and 5/3, and scaled coefficients -0.8, -0.2 and 1.
        If detail.Con.InType = ConstantTable2.ConstantHashValue(15) Then
            Dim meanLogit As Double = logitSum / detail.G
            Dim maxDeviation As Double = ConstantTable2.ConstantKeyValue(5)
            For g As Integer = 1 To detail.G
                coefficients(g) = logits(g) - meanLogit
                If maxDeviation < Math.Abs(coefficients(g)) Then
                    maxDeviation = Math.Abs(coefficients(g))
                End If
            Next g
            ' The scaled values are written back into detail.Con.Coef, so the caller sees the
            ' derived contrast. If no deviation exceeds ConstantKeyValue(5), Con.Coef is left as
            ' it was.
            If maxDeviation > ConstantTable2.ConstantKeyValue(5) Then
                For g As Integer = 1 To detail.G
                    coefficients(g) = coefficients(g) / maxDeviation
                    detail.Con.Coef(g) = coefficients(g)
                Next g
            End If
        End If

        ' From here on, detail.Con.Coef is the only source of coefficients, so it must hold at
        ' least G entries in every input mode.
        For g As Integer = 1 To detail.G
            coefficients(g) = detail.Con.Coef(g)
        Next g

        ' The rho matrix is built before the Q matrix because both are combined entry by entry in
        ' qrSum. A rho failure stops the calculation and passes its message up.
        PanelCalculator.BuildRhoMatrix(detail.Tm, detail.Rhoo)
        If detail.Rhoo.ErrFlag = 1 Then
            detail.ErrFlag = 1
            detail.ErrMsg = detail.Rhoo.ErrMsg
            Exit Sub
        End If

        ' BuildQMatrix reshapes detail.Qs.Qi and Qij to M by M, matching the rho matrix's
        ' dimension taken from detail.Tm.
        BuildQMatrix(detail.Tm.M, detail.Tm.Times, detail.Qs)

        ' qiSum adds up the diagonal-related Qi values over all M time points. It is squared later
        ' to scale qrSum.
        qiSum = ConstantTable2.ConstantKeyValue(5)
        For t As Integer = 1 To detail.Tm.M
            qiSum += detail.Qs.Qi(t)
        Next t

        ReDim ratios(detail.G)
        contrastLogit = ConstantTable2.ConstantKeyValue(5)
        contrastMu = ConstantTable2.ConstantKeyValue(5)
        For g As Integer = 1 To detail.G
            ' Each group's share is taken of the total in Ni(0). An empty total gives every ratio
            ' ConstantKeyValue(5), which then makes that group's variance unbounded below.
            If detail.Ni(0) > ConstantTable2.ConstantKeyValue(5) Then
                ratios(g) = detail.Ni(g) / detail.Ni(0)
            Else
                ratios(g) = ConstantTable2.ConstantKeyValue(5)
            End If
            contrastLogit += coefficients(g) * logits(g)
            contrastMu += coefficients(g) * detail.Mu(g)
        Next g

        ' CB keeps the absolute contrast on the original mean scale. The power itself uses the
        ' logit-scale contrast.
        detail.CB = Math.Abs(contrastMu)

        ' qrSum adds up Qij(t,u) times RhoMat(t,u) over every pair of time points, diagonal
        ' included.
        qrSum = ConstantTable2.ConstantKeyValue(5)
        For t As Integer = 1 To detail.Tm.M
            For u As Integer = 1 To detail.Tm.M
                qrSum += detail.Qs.Qij(t, u) * detail.Rhoo.RhoMat(t, u)
            Next u
        Next t

        ReDim variances(detail.G)
        varianceFactor = ConstantTable2.ConstantKeyValue(0)
        ' varianceFactor stays at ConstantKeyValue(0) unless qiSum exceeds ConstantKeyValue(5). In
        ' that case it becomes qrSum divided by qiSum squared.
        If qiSum > ConstantTable2.ConstantKeyValue(5) Then
            varianceFactor = qrSum / qiSum / qiSum
        End If

        For g As Integer = 1 To detail.G
            Dim expLogit As Double = Math.Exp(logits(g))
            varNumerator = (ConstantTable2.ConstantKeyValue(0) + expLogit) * (ConstantTable2.ConstantKeyValue(0) + expLogit) * varianceFactor
            varDenominator = ratios(g) * expLogit
            ' A zero share or exp(logit) would make this denominator non-positive. The variance is
            ' then treated as unbounded and set to Double.MaxValue.
            If varDenominator > ConstantTable2.ConstantKeyValue(5) Then
                variances(g) = varNumerator / varDenominator
            Else
                variances(g) = Double.MaxValue
            End If
        Next g

        ' Each group's variance is weighted by its squared coefficient, so a group with
        ' coefficient ConstantKeyValue(5) adds ConstantKeyValue(5) times its variance. A group
        ' whose variance was set to Double.MaxValue and whose coefficient is non-zero makes this
        ' sum enormous.
        weightedVariance = ConstantTable2.ConstantKeyValue(5)
        For g As Integer = 1 To detail.G
            weightedVariance += variances(g) * coefficients(g) * coefficients(g)
        Next g
        ' The variable is reused to hold the squared logit contrast divided by the weighted
        ' variance sum. A huge sum drives this ratio toward zero, which pulls power toward
        ' StandardNormalCdf(-zAlpha).
        weightedVariance = contrastLogit * contrastLogit / weightedVariance

        ' Alpha is divided by ConstantKeyValue(8) before it is taken from ConstantKeyValue(0), so
        ' the critical value uses that share of alpha in one tail.
        alphaLevel = ConstantTable2.ConstantKeyValue(0) - detail.Alpha / ConstantTable2.ConstantKeyValue(8)
        zAlpha = ApproximationMath.StandardNormalQuantile(alphaLevel)
        ' Taking Math.Abs before Math.Sqrt keeps the square root defined even if the product is
        ' negative. Power is then the normal CDF of the standardised effect minus the critical
        ' value.
        zPower = Math.Sqrt(Math.Abs(detail.Ni(0) * weightedVariance)) - zAlpha
        detail.ActualPower = ApproximationMath.StandardNormalCdf(zPower)
    End Sub

    ''' <summary>
    ''' Returns log(p/(ConstantKeyValue(0) - p)). Inputs at or beyond either end are clamped to the
    ''' logit of a fixed interior value instead of giving an infinite result.
    ''' </summary>
    Private Function Logit(ByVal p As Double) As Double
        Dim result As Double = ConstantTable2.ConstantKeyValue(5)

        ' The recursive calls end only because ConstantKeyValue(62) and ConstantKeyValue(100) are
        ' themselves handled by the Else branch. Each clamped input therefore costs exactly one
        ' extra call.
        If p <= ConstantTable2.ConstantKeyValue(5) Then
            result = Logit(ConstantTable2.ConstantKeyValue(62))
        ElseIf p >= ConstantTable2.ConstantKeyValue(0) Then
            result = Logit(ConstantTable2.ConstantKeyValue(100))
        Else
            result = p / (ConstantTable2.ConstantKeyValue(0) - p)
            result = Math.Log(result)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Tries total sample sizes between ConstantKeyValue(0) and GlobalState.MaxN. Each pass writes
    ''' the per-group sizes into detail.Ni, computes power, and hands the target power, the achieved
    ''' power and the trial size to LogWriter.WriteBinLog. Within this method the bounds change only
    ''' through the collapse step, so the loop's end depends on LowerN, UpperN or StopFlag being
    ''' changed through the bin record.
    ''' </summary>
    Private Sub SearchSampleSize(ByRef detail As SampleSizeCalc.GEEContDetailType, ByRef panel As PASS_2025.PanelFrm)
        Dim bin As StatModels.BinInfo
        Dim range As Double
        Dim trialN As Double
        Dim g As Integer
        Dim logMode As Integer

        FormNavigator.ClampToRange(bin.SearchValue)
        ' The bin starts with the full range, the iteration counter at zero, and
        ' ConstantHashValue(2) as its bin count.
        bin.BinCount = ConstantTable2.ConstantHashValue(2)
        bin.LowerN = ConstantTable2.ConstantKeyValue(0)
        bin.UpperN = GlobalState.MaxN
        bin.Iteration = 0

        Do
            bin.Iteration = bin.Iteration + 1

            ' When the range shrinks to ConstantKeyValue(0) or less, the lower bound jumps to the
            ' upper bound. The Until test can then end the loop after this final pass at UpperN.
            range = bin.UpperN - bin.LowerN
            If range <= ConstantTable2.ConstantKeyValue(0) Then
                bin.LowerN = bin.UpperN
                range = ConstantTable2.ConstantKeyValue(5)
            End If

            ' Wide ranges place the trial at a fixed fraction of the range above LowerN, using
            ' ConstantKeyValue(43), (45) or (47) depending on the range's size. Only the narrowest
            ' ranges use the plain midpoint. Fix truncates every trial to a whole number.
            If range > ConstantTable2.ConstantKeyValue(42) Then
                trialN = Fix(bin.LowerN + range * ConstantTable2.ConstantKeyValue(43))
            ElseIf range > ConstantTable2.ConstantKeyValue(44) Then
                trialN = Fix(bin.LowerN + range * ConstantTable2.ConstantKeyValue(45))
            ElseIf range > ConstantTable2.ConstantKeyValue(46) Then
                trialN = Fix(bin.LowerN + range * ConstantTable2.ConstantKeyValue(47))
            Else
                trialN = Fix((bin.LowerN + bin.UpperN) / ConstantTable2.ConstantKeyValue(8))
            End If

            ' ReDim clears the previous pass's sizes. Ni(0) is then rebuilt as the running total
            ' that ComputeActualPower divides by.
            ReDim detail.Ni(detail.G)
            detail.Ni(0) = ConstantTable2.ConstantKeyValue(5)
            For g = 1 To detail.G
                ' Each group size is its allocation share R(g) times the trial total, truncated
                ' toward zero. Because of this truncation, Ni(0) can fall below trialN: for
                ' example, shares 0.5 and 0.5 of 7 give 3 and 3, a total of 6.
                detail.Ni(g) = Math.Abs(-Fix(detail.Ri.R(g) * trialN))
                detail.Ni(0) = detail.Ni(0) + detail.Ni(g)
            Next g

            ComputeActualPower(detail)

            ' bin.Power holds the target power and bin.Weight the power reached at this trial
            ' size. These are the two values the log step compares.
            bin.Power = detail.Power
            bin.Weight = detail.ActualPower
            bin.TrialN = trialN
            logMode = 0
            LogWriter.WriteBinLog(logMode, bin, panel)
        Loop Until (bin.LowerN = bin.UpperN) Or bin.StopFlag
    End Sub

    ''' <summary>
    ''' Fills q.Qi, q.Qij and q.PmIndex for count time points. q.InType chooses how the values are
    ''' produced, and for InType 2 to 6, q.ImMm chooses between the product-form builder, the
    ''' max-index builder, or a blend of the two.
    ''' </summary>
    Private Sub BuildQMatrix(ByVal count As Integer, ByRef times() As Double, ByRef q As SampleSizeCalc.GeeQType)
        Dim pmFirst() As Double
        Dim qiFirst() As Double
        Dim qijFirst(,) As Double
        Dim pmSecond() As Double
        Dim qiSecond() As Double
        Dim qijSecond(,) As Double
        Dim w As Double

        Select Case q.InType
            ' The flat case sets every Qi and Qij entry to ConstantKeyValue(0) and every PmIndex
            ' to ConstantKeyValue(5). It also forces ImMm to 1.
            Case 0
                ReDim q.Qij(count, count)
                ReDim q.PmIndex(count)
                ReDim q.Qi(count)
                q.ImMm = 1
                For row As Integer = 1 To count
                    q.PmIndex(row) = ConstantTable2.ConstantKeyValue(5)
                    q.Qi(row) = ConstantTable2.ConstantKeyValue(0)
                    For col As Integer = 1 To count
                        q.Qij(row, col) = ConstantTable2.ConstantKeyValue(0)
                    Next col
                Next row

            ' Every time point gets the same Qi, taken from q.QValue, and each row of Qij repeats
            ' that row's Qi. ImMm is forced to 1 here as well.
            Case 1
                ReDim q.Qij(count, count)
                ReDim q.PmIndex(count)
                ReDim q.Qi(count)
                q.ImMm = 1
                For row As Integer = 1 To count
                    q.PmIndex(row) = q.QValue
                    q.Qi(row) = ConstantTable2.ConstantKeyValue(0) - q.QValue / ConstantTable2.ConstantKeyValue(0)
                    For col As Integer = 1 To count
                        q.Qij(row, col) = q.Qi(row)
                    Next col
                Next row

            Case 2
                ' With ImMm 2, each builder writes into local arrays, which the builders size
                ' themselves. The results are then mixed with weight w = q.Weight /
                ' ConstantKeyValue(0) on the first result and the remainder on the second.
                Select Case q.ImMm
                    Case 0
                        BuildQLinear(count, times, q.FirstIM, q.LastIM, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        BuildQLinearMax(count, times, q.FirstMM, q.LastMM, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        BuildQLinear(count, times, q.FirstIM, q.LastIM, q.PMi_IM, pmFirst, qiFirst, qijFirst)
                        BuildQLinearMax(count, times, q.FirstMM, q.LastMM, q.PMi_MM, pmSecond, qiSecond, qijSecond)
                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        w = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For row As Integer = 1 To count
                            q.Qi(row) = w * qiFirst(row) + (ConstantTable2.ConstantKeyValue(0) - w) * qiSecond(row)
                            ' In the blend, PmIndex is recovered from the blended Qi rather than
                            ' by blending the two pm arrays.
                            q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                        Next row
                        ReDim q.Qij(count, count)
                        For row As Integer = 1 To count
                            For col As Integer = 1 To count
                                q.Qij(row, col) = w * qijFirst(row, col) + (ConstantTable2.ConstantKeyValue(0) - w) * qijSecond(row, col)
                            Next col
                        Next row
                End Select

            Case 3
                Select Case q.ImMm
                    Case 0
                        BuildQStep(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        BuildQStep(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        BuildQStep(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, pmFirst, qiFirst, qijFirst)
                        BuildQStep(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, pmSecond, qiSecond, qijSecond)
                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        w = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For row As Integer = 1 To count
                            q.Qi(row) = w * qiFirst(row) + (ConstantTable2.ConstantKeyValue(0) - w) * qiSecond(row)
                            q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                        Next row
                        ReDim q.Qij(count, count)
                        For row As Integer = 1 To count
                            For col As Integer = 1 To count
                                q.Qij(row, col) = w * qijFirst(row, col) + (ConstantTable2.ConstantKeyValue(0) - w) * qijSecond(row, col)
                            Next col
                        Next row
                End Select

            Case 4
                Select Case q.ImMm
                    Case 0
                        BuildQInterpolated(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        BuildQInterpolated(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        BuildQInterpolated(count, q.CMP_IM, q.CTm_IM, times, q.PMi_IM, pmFirst, qiFirst, qijFirst)
                        BuildQInterpolated(count, q.CMP_MM, q.CTm_MM, times, q.PMi_MM, pmSecond, qiSecond, qijSecond)
                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        w = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For row As Integer = 1 To count
                            q.Qi(row) = w * qiFirst(row) + (ConstantTable2.ConstantKeyValue(0) - w) * qiSecond(row)
                            q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                        Next row
                        ReDim q.Qij(count, count)
                        For row As Integer = 1 To count
                            For col As Integer = 1 To count
                                q.Qij(row, col) = w * qijFirst(row, col) + (ConstantTable2.ConstantKeyValue(0) - w) * qijSecond(row, col)
                            Next col
                        Next row
                End Select

            Case 5
                Select Case q.ImMm
                    Case 0
                        BuildQFromList(count, q.NQiIMs, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        BuildQFromListMax(count, q.NQiMMs, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        BuildQFromList(count, q.NQiIMs, q.PMi_IM, pmFirst, qiFirst, qijFirst)
                        BuildQFromListMax(count, q.NQiMMs, q.PMi_MM, pmSecond, qiSecond, qijSecond)
                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        w = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For row As Integer = 1 To count
                            q.Qi(row) = w * qiFirst(row) + (ConstantTable2.ConstantKeyValue(0) - w) * qiSecond(row)
                            q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                        Next row
                        ReDim q.Qij(count, count)
                        For row As Integer = 1 To count
                            For col As Integer = 1 To count
                                q.Qij(row, col) = w * qijFirst(row, col) + (ConstantTable2.ConstantKeyValue(0) - w) * qijSecond(row, col)
                            Next col
                        Next row
                End Select

            ' InType 6 runs exactly the same list-based builders as InType 5.
            Case 6
                Select Case q.ImMm
                    Case 0
                        BuildQFromList(count, q.NQiIMs, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        BuildQFromListMax(count, q.NQiMMs, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        BuildQFromList(count, q.NQiIMs, q.PMi_IM, pmFirst, qiFirst, qijFirst)
                        BuildQFromListMax(count, q.NQiMMs, q.PMi_MM, pmSecond, qiSecond, qijSecond)
                        ReDim q.Qi(count)
                        ReDim q.PmIndex(count)
                        w = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For row As Integer = 1 To count
                            q.Qi(row) = w * qiFirst(row) + (ConstantTable2.ConstantKeyValue(0) - w) * qiSecond(row)
                            q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                        Next row
                        ReDim q.Qij(count, count)
                        For row As Integer = 1 To count
                            For col As Integer = 1 To count
                                q.Qij(row, col) = w * qijFirst(row, col) + (ConstantTable2.ConstantKeyValue(0) - w) * qijSecond(row, col)
                            Next col
                        Next row
                End Select

            ' This case keeps the Qij that the caller already supplied, since it is not resized
            ' here, and takes Qi from its diagonal. Qij must therefore already be at least count
            ' by count.
            Case 7
                ReDim q.Qi(count)
                ReDim q.PmIndex(count)
                For row As Integer = 1 To count
                    q.Qi(row) = q.Qij(row, row)
                    q.PmIndex(row) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(row)) * ConstantTable2.ConstantKeyValue(0)
                Next row
        End Select
    End Sub

    ''' <summary>
    ''' Builds Q from a list of pm values given per time point. Once the list runs out, the last
    ''' entry is repeated: with listCount 2 and count 4, points 3 and 4 both use pmList(2). Diagonal
    ''' entries are qi, and off-diagonal entries are the product qi(row) times qi(col). listCount
    ''' must be at least 1.
    ''' </summary>
    Private Sub BuildQFromList(ByVal count As Integer, ByRef listCount As Integer, ByRef pmList() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pm(count)

        For idx As Integer = 1 To count
            If idx <= listCount Then
                pm(idx) = pmList(idx)
            Else
                pm(idx) = pmList(listCount)
            End If
            qi(idx) = (ConstantTable2.ConstantKeyValue(0) - pm(idx)) / ConstantTable2.ConstantKeyValue(0)
        Next idx

        For row As Integer = 1 To count
            For col As Integer = 1 To count
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub

    ''' <summary>
    ''' Same padding rule as BuildQFromList, but qi is ConstantKeyValue(0) minus pm without the
    ''' division. Each Qij entry takes the qi of the later of its two time points.
    ''' </summary>
    Private Sub BuildQFromListMax(ByVal count As Integer, ByRef listCount As Integer, ByRef pmList() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim maxIndex As Integer

        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pm(count)

        For idx As Integer = 1 To count
            If idx <= listCount Then
                pm(idx) = pmList(idx)
            Else
                pm(idx) = pmList(listCount)
            End If
            qi(idx) = ConstantTable2.ConstantKeyValue(0) - pm(idx)
        Next idx

        ' For count 3, qij(1,3), qij(3,1), qij(2,3) and qij(3,3) all equal qi(3), while qij(1,2)
        ' and qij(2,1) equal qi(2).
        For row As Integer = 1 To count
            For col As Integer = 1 To count
                maxIndex = NumericHelpers.MaxIntValue(row, col)
                qij(row, col) = qi(maxIndex)
            Next col
        Next row
    End Sub

    ''' <summary>
    ''' Finds pm at each requested time by straight-line interpolation between neighbouring knots in
    ''' the time and pm columns. Both columns must have matching lengths and times sorted in
    ''' ascending order. pmList, which is a q.PMi field in the caller, is overwritten with the
    ''' interpolated values.
    ''' </summary>
    Private Sub BuildQInterpolated(ByVal count As Integer, ByRef pmColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef timeColumn As SampleSizeCalc.GEEColumnOfDataType,
                                   ByRef times() As Double, ByRef pmList() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim pmSpan As Double
        Dim timeSpan As Double
        Dim slope As Double
        Dim intercept As Double

        ReDim pmList(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pm(count)

        For idx As Integer = 1 To count
            ' The first segment that contains the time wins, so a time exactly on an inner knot
            ' uses the segment that ends there. A time before the first knot or after the last
            ' matches no segment and keeps the zero that ReDim left.
            For seg As Integer = 1 To timeColumn.NumValues - 1
                If timeColumn.Values(seg) <= times(idx) AndAlso times(idx) <= timeColumn.Values(seg + 1) Then
                    pmSpan = pmColumn.Values(seg + 1) - pmColumn.Values(seg)
                    timeSpan = timeColumn.Values(seg + 1) - timeColumn.Values(seg)
                    ' For example, knots at times 2 and 4 with pm values a and b give time 3 the
                    ' value a + (b - a) * (3 - 2) / (4 - 2), the midpoint. A zero-width segment
                    ' uses slope ConstantKeyValue(5) instead of dividing by zero.
                    If timeSpan <> ConstantTable2.ConstantKeyValue(5) Then
                        slope = pmSpan / timeSpan
                    Else
                        slope = ConstantTable2.ConstantKeyValue(5)
                    End If
                    intercept = pmColumn.Values(seg) - slope * timeColumn.Values(seg)
                    pm(idx) = intercept + slope * times(idx)
                    pmList(idx) = pm(idx)
                    Exit For
                End If
            Next seg
        Next idx

        For idx As Integer = 1 To count
            qi(idx) = ConstantTable2.ConstantKeyValue(0) - pm(idx)
        Next idx

        For row As Integer = 1 To count
            For col As Integer = 1 To count
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub

    ''' <summary>
    ''' Gives each time the pm of the first knot whose time is at or after it, so the value steps up
    ''' at each knot. For example, knots 1, 3 and 5 with pm values a, b and c give time 2 the value
    ''' b and time 0 the value a. pmList, a q.PMi field in the caller, is overwritten.
    ''' </summary>
    Private Sub BuildQStep(ByVal count As Integer, ByRef pmColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef timeColumn As SampleSizeCalc.GEEColumnOfDataType,
                           ByRef times() As Double, ByRef pmList() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        ReDim pmList(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pm(count)

        For idx As Integer = 1 To count
            ' Times beyond the last knot take the last knot's pm.
            For seg As Integer = 1 To timeColumn.NumValues
                If times(idx) <= timeColumn.Values(seg) OrElse seg = timeColumn.NumValues Then
                    pm(idx) = pmColumn.Values(seg)
                    pmList(idx) = pm(idx)
                    Exit For
                End If
            Next seg
        Next idx

        For idx As Integer = 1 To count
            qi(idx) = ConstantTable2.ConstantKeyValue(0) - pm(idx)
        Next idx

        For row As Integer = 1 To count
            For col As Integer = 1 To count
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub

    ''' <summary>
    ''' Places pm on a line through (0, firstValue) and (ConstantKeyValue(0), lastValue), evaluated
    ''' at each time. Qi scales ConstantKeyValue(0) minus pm down by ConstantKeyValue(0), and Qij
    ''' uses products off the diagonal. pmList, a q.PMi field in the caller, is overwritten.
    ''' </summary>
    Private Sub BuildQLinear(ByVal count As Integer, ByRef times() As Double, ByRef firstValue As Double, ByRef lastValue As Double,
                             ByRef pmList() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim slope As Double
        Dim offset As Double

        ReDim pmList(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pm(count)

        ' Equal end values give a flat pm, and skip the slope calculation entirely.
        If lastValue = firstValue Then
            For idx As Integer = 1 To count
                pmList(idx) = lastValue
                pm(idx) = lastValue
            Next idx
        Else
            ' The offset works out to lastValue - (lastValue - firstValue) = firstValue, so at
            ' time 0 the line gives firstValue.
            slope = (lastValue - firstValue) / ConstantTable2.ConstantKeyValue(0)
            offset = lastValue - slope * ConstantTable2.ConstantKeyValue(0)
            For idx As Integer = 1 To count
                pmList(idx) = offset + slope * times(idx)
                pm(idx) = pmList(idx)
            Next idx
        End If

        For idx As Integer = 1 To count
            qi(idx) = (ConstantTable2.ConstantKeyValue(0) - pm(idx)) / ConstantTable2.ConstantKeyValue(0)
        Next idx

        For row As Integer = 1 To count
            For col As Integer = 1 To count
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub

    ''' <summary>
    ''' Uses the same pm line and Qi as BuildQLinear. Each Qij entry takes the qi of the later time
    ''' index rather than a product, so the matrix is constant along each stretch that runs to the
    ''' diagonal.
    ''' </summary>
    Private Sub BuildQLinearMax(ByVal count As Integer, ByRef times() As Double, ByRef firstValue As Double, ByRef lastValue As Double,
                                ByRef pmList() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim slope As Double
        Dim offset As Double
        Dim maxIndex As Integer

        ReDim pmList(count)
        ReDim qi(count)
        ReDim qij(count, count)
        ReDim pm(count)

        If lastValue = firstValue Then
            For idx As Integer = 1 To count
                pmList(idx) = lastValue
                pm(idx) = lastValue
            Next idx
        Else
            slope = (lastValue - firstValue) / ConstantTable2.ConstantKeyValue(0)
            offset = lastValue - slope * ConstantTable2.ConstantKeyValue(0)
            For idx As Integer = 1 To count
                pmList(idx) = offset + slope * times(idx)
                pm(idx) = pmList(idx)
            Next idx
        End If

        For idx As Integer = 1 To count
            qi(idx) = (ConstantTable2.ConstantKeyValue(0) - pm(idx)) / ConstantTable2.ConstantKeyValue(0)
        Next idx

        For row As Integer = 1 To count
            For col As Integer = 1 To count
                maxIndex = NumericHelpers.MaxIntValue(row, col)
                qij(row, col) = qi(maxIndex)
            Next col
        Next row
    End Sub

End Module
