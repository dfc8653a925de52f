''' <summary>
''' Computes power, detectable Delta or sample size for a continuous GEE detail record, and builds
''' the Q weights those formulas need. CalculatePower, CalculateDelta and CalculateSampleSize each
''' read Alpha, AltHypo, Sigma, Rbar and Power, Delta or N from a GEEContDetailType. Each has
''' PanelCalculator.BuildRhoMatrix fill Rhoo from Tm and then calls BuildQMatrix to fill Qs. Each
''' combines the sum of Qi with the Qij-times-RhoMat sum in one normal-approximation expression,
''' solved for a different unknown. BuildQMatrix picks a builder by Qs.InType and ImMm, using either
''' one pattern or a blend of two through MixQMatrices. LoadColumnPair and ReadColumnValues read and
''' check spreadsheet columns, and they report problems through ErrFlag/ErrMsg fields or
''' flag/message arguments that callers must check.
''' </summary>
Friend Module GeeSampleSizeHelpers

    ''' <summary>
    ''' Reads one spreadsheet column named by rangeText into column.Values. It first resets ErrFlag,
    ''' ErrMsg, ColNum and NumValues, so a column rejected early does not keep an earlier read's
    ''' count. Only the first column found by the range parse is used. DataRangeFlag is not reset
    ''' here: the caller sets it beforehand to choose whether values are bound-checked.
    ''' </summary>
    Private Sub ReadColumnValues(ByVal rangeText As String, ByRef sheet As PASS_2025.SpreadsheetFrm, ByRef column As SampleSizeCalc.GEEColumnOfDataType)
        Dim rangeCount As Integer
        Dim columns() As Integer = Nothing
        Dim cell As SpreadFormats.ValueType
        Dim count As Integer
        Dim cellValues() As Object

        column.ErrFlag = ConstantTable2.ConstantHashValue(0)
        column.ErrMsg = ""
        column.ColNum = ConstantTable2.ConstantHashValue(0)
        column.NumValues = ConstantTable2.ConstantHashValue(0)
        count = ConstantTable2.ConstantHashValue(1)
        ' ParseRanges fills columns and rangeCount from the text; count is primed with
        ' ConstantHashValue(1) just before and passed as its first argument.
        PageRangeParser.ParseRanges(count, rangeText, rangeCount, columns, sheet)
        ' If the text names no column, the flag is raised but ErrMsg stays empty; LoadColumnPair
        ' replaces it with its own message in that case.
        If rangeCount < ConstantTable2.ConstantHashValue(1) Then
            column.ErrFlag = ConstantTable2.ConstantHashValue(1)
            Exit Sub
        End If

        ' Any further columns named in the range text are ignored.
        column.ColNum = columns(ConstantTable2.ConstantHashValue(1))
        column.ColName = sheet._sheetData.ColumnNames(column.ColNum)
        ' The sheet's own count for the column sets both the size of Values and how many rows the
        ' loop reads.
        column.NumValues = SpreadsheetNative.GetColumnValueCount(sheet, column.ColNum)
        ' This exit comes before Values is reallocated, so Values may still hold an earlier array;
        ' only ErrFlag tells whether the read succeeded.
        If column.NumValues < ConstantTable2.ConstantHashValue(1) Then
            column.ErrFlag = ConstantTable2.ConstantHashValue(1)
            column.ErrMsg = StringTable.GetString(1723014)
            Exit Sub
        End If

        ' The upper bound keeps index NumValues valid, matching the loop that writes rows from
        ' ConstantHashValue(1) through NumValues.
        column.Values = New Double(column.NumValues + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' Scratch buffer; only the slot at ConstantHashValue(1) is ever written or read.
        cellValues = New Object(ConstantTable2.ConstantHashValue(2) - 1) {}
        cell.VarNo = column.ColNum
        count = column.NumValues
        For index As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            ' VarNo stays fixed to the chosen column, and only the row advances on each pass.
            cell.Row = index
            cellValues(ConstantTable2.ConstantHashValue(1)) = SpreadsheetNative.GetValue(cell, sheet)
            ' CDbl throws InvalidCastException on non-numeric text, which ends the read with an
            ' exception instead of an ErrFlag; a Nothing result converts to zero.
            column.Values(index) = CDbl(cellValues(ConstantTable2.ConstantHashValue(1)))
            ' A cell equal to ConstantKeyValue(9) stops the read; rows stored before it stay in
            ' Values, but ErrFlag marks the whole column as failed.
            If column.Values(index) = ConstantTable2.ConstantKeyValue(9) Then
                column.ErrFlag = ConstantTable2.ConstantHashValue(1)
                column.ErrMsg = StringTable.GetString(1723199)
                Exit Sub
            End If
            If column.DataRangeFlag = ConstantTable2.ConstantHashValue(1) Then
                ' The bounds are inclusive: values exactly equal to ConstantKeyValue(5) or
                ' ConstantKeyValue(0) pass.
                If column.Values(index) > ConstantTable2.ConstantKeyValue(0) Or column.Values(index) < ConstantTable2.ConstantKeyValue(5) Then
                    column.ErrFlag = ConstantTable2.ConstantHashValue(1)
                    column.ErrMsg = StringTable.GetString(1723147)
                    Exit Sub
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the two columns named in panelObjects(firstIndex) and panelObjects(secondIndex) and
    ''' checks that their lengths match. flag and message are written only on failure, so the caller
    ''' must clear them first and test flag afterward. After a failure, either column may be partly
    ''' filled.
    ''' </summary>
    Private Sub LoadColumnPair(ByVal firstIndex As Integer, ByVal secondIndex As Integer, ByRef panelObjects() As PassStructures.PanelObjType, ByRef firstColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef secondColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef sheet As PASS_2025.SpreadsheetFrm, ByRef flag As Integer, ByRef message As String)
        Dim secondRange As String = Nothing

        ' Both columns get the bound check, because ReadColumnValues tests DataRangeFlag and never
        ' changes it.
        firstColumn.DataRangeFlag = ConstantTable2.ConstantHashValue(1)
        secondColumn.DataRangeFlag = ConstantTable2.ConstantHashValue(1)
        ' Trimming and upper-casing mean spacing and letter case in the panel entry don't change
        ' what the range parser sees.
        Dim firstRange As String = UCase(Trim(CStr(panelObjects(firstIndex).ValueArray(ConstantTable2.ConstantHashValue(0)))))
        secondRange = UCase(Trim(CStr(panelObjects(secondIndex).ValueArray(ConstantTable2.ConstantHashValue(0)))))
        ' The second column is read only if the first succeeds, and the column's own ErrMsg is
        ' replaced by this routine's message.
        ReadColumnValues(firstRange, sheet, firstColumn)
        If firstColumn.ErrFlag = ConstantTable2.ConstantHashValue(1) Then
            flag = ConstantTable2.ConstantHashValue(1)
            message = StringTable.GetString(1723312)
            Exit Sub
        End If

        ReadColumnValues(secondRange, sheet, secondColumn)
        If secondColumn.ErrFlag = ConstantTable2.ConstantHashValue(1) Then
            message = StringTable.GetString(1721467)
            flag = ConstantTable2.ConstantHashValue(1)
            Exit Sub
        End If
        ' The builders index the value and time columns with the same row number, so the pair must
        ' have equal lengths.
        If secondColumn.NumValues <> firstColumn.NumValues Then
            flag = ConstantTable2.ConstantHashValue(1)
            message = StringTable.GetString(1721428)
            Exit Sub
        End If
        If firstColumn.NumValues = 0 Then
            flag = ConstantTable2.ConstantHashValue(1)
            message = StringTable.GetString(1721594)
            Exit Sub
        End If
        If secondColumn.NumValues = 0 Then
            flag = ConstantTable2.ConstantHashValue(1)
            message = StringTable.GetString(1721554)
        End If
    End Sub

    ''' <summary>
    ''' Computes power for the given N and Delta as
    ''' StandardNormalCdf(Sqrt(N·Delta²·(ΣQi)²·Rbar·(K0−Rbar) / (Sigma²·Σ Qij·RhoMat)) − zAlpha),
    ''' where K0 is ConstantKeyValue(0). CalculateDelta and CalculateSampleSize rearrange the same
    ''' quantities.
    ''' </summary>
    Private Sub CalculatePower(ByRef detail As SampleSizeCalc.GEEContDetailType)
        Dim zAlpha As Double
        Dim delta As Double
        Dim binomialVariance As Double
        Dim variance As Double
        Dim sampleSize As Double
        Dim qSum As Double
        Dim probability As Double
        Dim lastTime As Integer
        Dim rhoSum As Double
        Dim denominator As Double
        Dim zValue As Object

        ' Alpha is divided by AltHypo + ConstantHashValue(1) before the quantile is taken, so
        ' AltHypo controls how the test level is split.
        Dim groups As Double = detail.AltHypo + ConstantTable2.ConstantHashValue(1)
        probability = ConstantTable2.ConstantKeyValue(0) - detail.Alpha / groups
        zAlpha = ApproximationMath.StandardNormalQuantile(probability)
        delta = detail.Delta
        ' When Rbar is zero, this factor is zero, the square root is zero, and power becomes
        ' StandardNormalCdf(−zAlpha).
        binomialVariance = detail.Rbar * (ConstantTable2.ConstantKeyValue(0) - detail.Rbar)
        variance = detail.Sigma * detail.Sigma
        sampleSize = detail.N
        ' Rhoo must be built before the double sum reads RhoMat. On a rho error, the detail takes
        ' Rhoo's message and returns with power unchanged.
        PanelCalculator.BuildRhoMatrix(detail.Tm, detail.Rhoo)
        If detail.Rhoo.ErrFlag = ConstantTable2.ConstantHashValue(1) Then
            detail.ErrFlag = ConstantTable2.ConstantHashValue(1)
            detail.ErrMsg = detail.Rhoo.ErrMsg
            Exit Sub
        End If

        ' Qs is rebuilt on every call from Tm.M and Tm.Times, so Qs.InType and its inputs must be
        ' set before the call.
        BuildQMatrix(detail.Tm.M, detail.Tm.Times, detail.Qs)
        qSum = ConstantTable2.ConstantKeyValue(5)
        lastTime = detail.Tm.M
        For t As Integer = ConstantTable2.ConstantHashValue(1) To lastTime Step ConstantTable2.ConstantHashValue(1)
            qSum += detail.Qs.Qi(t)
        Next
        rhoSum = ConstantTable2.ConstantKeyValue(5)
        ' Sums Qij times RhoMat over every pair of time points, diagonal included, so both
        ' matrices must be indexable through Tm.M in each dimension.
        For row As Integer = ConstantTable2.ConstantHashValue(1) To detail.Tm.M Step ConstantTable2.ConstantHashValue(1)
            For col As Integer = ConstantTable2.ConstantHashValue(1) To detail.Tm.M Step ConstantTable2.ConstantHashValue(1)
                Dim term As Double = detail.Qs.Qij(row, col) * detail.Rhoo.RhoMat(row, col)
                rhoSum += term
            Next
        Next
        Dim numerator As Double = sampleSize * delta * delta * qSum * qSum * binomialVariance
        ' A zero Sigma or rhoSum makes the Double division give Infinity or NaN rather than raise
        ' an exception, and that value then goes into StandardNormalCdf.
        denominator = variance * rhoSum
        zValue = Math.Sqrt(numerator / denominator) - zAlpha
        detail.ActualPower = ApproximationMath.StandardNormalCdf(zValue)
        ' Power is overwritten with the computed value so that both fields agree.
        detail.Power = detail.ActualPower
    End Sub

    ''' <summary>
    ''' Solves for Delta given Power and N using the same terms as CalculatePower: Delta =
    ''' Sqrt(Sigma²·Σ Qij·RhoMat·(zAlpha+zBeta)^ConstantKeyValue(8) / (N·(ΣQi)²·Rbar·(K0−Rbar))),
    ''' where zBeta is the quantile of Power.
    ''' </summary>
    Private Sub CalculateDelta(ByRef detail As SampleSizeCalc.GEEContDetailType)
        Dim zAlpha As Double
        Dim zBeta As Double
        Dim binomialVariance As Double
        Dim variance As Double
        Dim sampleSize As Double
        Dim qSum As Double
        Dim probability As Double
        Dim lastTime As Integer
        Dim rhoSum As Double
        Dim denominator As Double
        Dim ratio As Double

        Dim groups As Double = detail.AltHypo + ConstantTable2.ConstantHashValue(1)
        probability = ConstantTable2.ConstantKeyValue(0) - detail.Alpha / groups
        zAlpha = ApproximationMath.StandardNormalQuantile(probability)
        zBeta = ApproximationMath.StandardNormalQuantile(detail.Power)
        binomialVariance = detail.Rbar * (ConstantTable2.ConstantKeyValue(0) - detail.Rbar)
        variance = detail.Sigma * detail.Sigma
        sampleSize = detail.N
        ' Delta is cleared before the rho step, so an early return on a rho error leaves
        ' ConstantKeyValue(5) in Delta rather than the caller's value.
        detail.Delta = ConstantTable2.ConstantKeyValue(5)
        PanelCalculator.BuildRhoMatrix(detail.Tm, detail.Rhoo)
        If detail.Rhoo.ErrFlag = ConstantTable2.ConstantHashValue(1) Then
            detail.ErrFlag = ConstantTable2.ConstantHashValue(1)
            detail.ErrMsg = detail.Rhoo.ErrMsg
            Exit Sub
        End If

        BuildQMatrix(detail.Tm.M, detail.Tm.Times, detail.Qs)
        qSum = ConstantTable2.ConstantKeyValue(5)
        lastTime = detail.Tm.M
        For t As Integer = ConstantTable2.ConstantHashValue(1) To lastTime Step ConstantTable2.ConstantHashValue(1)
            qSum += detail.Qs.Qi(t)
        Next
        rhoSum = ConstantTable2.ConstantKeyValue(5)
        For row As Integer = ConstantTable2.ConstantHashValue(1) To detail.Tm.M Step ConstantTable2.ConstantHashValue(1)
            For col As Integer = ConstantTable2.ConstantHashValue(1) To detail.Tm.M Step ConstantTable2.ConstantHashValue(1)
                Dim term As Double = detail.Qs.Qij(row, col) * detail.Rhoo.RhoMat(row, col)
                rhoSum += term
            Next
        Next
        Dim numerator As Double = variance * rhoSum * Math.Pow(zAlpha + zBeta, ConstantTable2.ConstantKeyValue(8))
        ' A zero N or Rbar makes this denominator zero, and the Double ratio then becomes Infinity
        ' or NaN, which Math.Sqrt passes through.
        denominator = sampleSize * qSum * qSum * binomialVariance
        ratio = numerator / denominator
        detail.Delta = Math.Sqrt(ratio)
        ' The requested power is kept as the actual power, because Delta is solved directly from
        ' it.
        detail.ActualPower = detail.Power
    End Sub

    ''' <summary>
    ''' Solves for N, rounds up to a whole count, then recomputes power at that rounded N with
    ''' CalculatePower's expression. NExact keeps the unrounded solution, and ActualPower describes
    ''' the integer N that is reported.
    ''' </summary>
    Private Sub CalculateSampleSize(ByRef detail As SampleSizeCalc.GEEContDetailType)
        Dim zAlpha As Double
        Dim zBeta As Double
        Dim delta As Double
        Dim binomialVariance As Double
        Dim variance As Double
        Dim qSum As Double
        Dim denominator As Double
        Dim zValue As Object = Nothing
        Dim probability As Double
        Dim lastTime As Integer
        Dim rhoSum As Double
        Dim numerator As Double

        Dim groups As Double = detail.AltHypo + ConstantTable2.ConstantHashValue(1)
        probability = ConstantTable2.ConstantKeyValue(0) - detail.Alpha / groups
        zAlpha = ApproximationMath.StandardNormalQuantile(probability)
        zBeta = ApproximationMath.StandardNormalQuantile(detail.Power)
        delta = detail.Delta
        binomialVariance = detail.Rbar * (ConstantTable2.ConstantKeyValue(0) - detail.Rbar)
        variance = detail.Sigma * detail.Sigma
        PanelCalculator.BuildRhoMatrix(detail.Tm, detail.Rhoo)
        If detail.Rhoo.ErrFlag = ConstantTable2.ConstantHashValue(1) Then
            detail.ErrFlag = ConstantTable2.ConstantHashValue(1)
            detail.ErrMsg = detail.Rhoo.ErrMsg
            Exit Sub
        End If

        BuildQMatrix(detail.Tm.M, detail.Tm.Times, detail.Qs)
        qSum = ConstantTable2.ConstantKeyValue(5)
        lastTime = detail.Tm.M
        For t As Integer = ConstantTable2.ConstantHashValue(1) To lastTime Step ConstantTable2.ConstantHashValue(1)
            qSum += detail.Qs.Qi(t)
        Next
        rhoSum = ConstantTable2.ConstantKeyValue(5)
        For row As Integer = ConstantTable2.ConstantHashValue(1) To detail.Tm.M Step ConstantTable2.ConstantHashValue(1)
            For col As Integer = ConstantTable2.ConstantHashValue(1) To detail.Tm.M Step ConstantTable2.ConstantHashValue(1)
                Dim term As Double = detail.Qs.Qij(row, col) * detail.Rhoo.RhoMat(row, col)
                rhoSum += term
            Next
        Next
        numerator = variance * rhoSum * Math.Pow(zAlpha + zBeta, ConstantTable2.ConstantKeyValue(8))
        denominator = delta * delta * qSum * qSum * binomialVariance
        detail.NExact = numerator / denominator
        ' Example: NExact 37.2 becomes 38 and 40.0 stays 40. A zero Delta or Rbar makes NExact
        ' Infinity or NaN, and CInt then throws OverflowException.
        detail.N = CInt(Math.Ceiling(detail.NExact))
        ' The rounded detail.N is used here, not NExact, which is why ActualPower can differ from
        ' the requested Power.
        Dim powerNumerator As Double = detail.N * delta * delta * qSum * qSum * binomialVariance
        Dim powerDenominator As Double = variance * rhoSum
        zValue = Math.Sqrt(powerNumerator / powerDenominator) - zAlpha
        detail.ActualPower = ApproximationMath.StandardNormalCdf(zValue)
    End Sub

    ''' <summary>
    ''' Fills q.Qi, q.Qij and q.PmIndex for timeCount time points according to q.InType, sizing
    ''' arrays so that indices through timeCount are valid. An InType value with no case leaves q
    ''' unchanged. For InType 2 to 6, an ImMm outside 0 to 2 also leaves q unchanged.
    ''' </summary>
    Private Sub BuildQMatrix(ByVal timeCount As Integer, ByRef timeValues() As Double, ByRef q As SampleSizeCalc.GeeQType)
        Dim imPm() As Double = Nothing
        Dim imQi() As Double = Nothing
        Dim imQij(,) As Double = Nothing
        Dim mmPm() As Double = Nothing
        Dim mmQi() As Double = Nothing
        Dim mmQij(,) As Double = Nothing
        Dim weight As Double

        Dim inType As Integer = q.InType
        Select Case inType
            ' InType 0 gives every time point PmIndex ConstantKeyValue(5) and sets every Qi and
            ' Qij entry to ConstantKeyValue(0).
            Case 0
                q.Qij = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1, timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                q.PmIndex = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                q.Qi = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' ImMm is overwritten here and in InType 1, so any earlier choice of pattern is
                ' lost.
                q.ImMm = ConstantTable2.ConstantHashValue(1)
                For row As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                    q.PmIndex(row) = ConstantTable2.ConstantKeyValue(5)
                    q.Qi(row) = ConstantTable2.ConstantKeyValue(0)
                    For col As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                        q.Qij(row, col) = ConstantTable2.ConstantKeyValue(0)
                    Next
                Next

            ' InType 1 uses one QValue for every time point. Each Qi is K0 − QValue/K0, and each
            ' Qij row copies that row's Qi, so the whole matrix holds one number.
            Case 1
                q.Qij = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1, timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                q.PmIndex = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                q.Qi = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                q.ImMm = ConstantTable2.ConstantHashValue(1)
                For row As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                    q.PmIndex(row) = q.QValue
                    q.Qi(row) = ConstantTable2.ConstantKeyValue(0) - q.QValue / ConstantTable2.ConstantKeyValue(0)
                    For col As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                        q.Qij(row, col) = q.Qi(row)
                    Next
                Next

            ' InType 2 draws a straight line from FirstIM/LastIM or FirstMM/LastMM. ImMm 0 uses
            ' the independent builder and 1 the monotone builder, while 2 builds both into locals
            ' and blends them.
            Case 2
                Select Case q.ImMm
                    Case 0
                        ' PMi_IM here, and PMi_MM in the branch below, are overwritten with the
                        ' per-time values rather than read.
                        BuildQLinearIndependent(timeCount, timeValues, q.FirstIM, q.LastIM, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        BuildQLinearMonotone(timeCount, timeValues, q.FirstMM, q.LastMM, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        BuildQLinearIndependent(timeCount, timeValues, q.FirstIM, q.LastIM, q.PMi_IM, imPm, imQi, imQij)
                        BuildQLinearMonotone(timeCount, timeValues, q.FirstMM, q.LastMM, q.PMi_MM, mmPm, mmQi, mmQij)
                        MixQMatrices(timeCount, q, imQi, imQij, mmQi, mmQij, weight)
                End Select

            ' InType 3 steps through the column pairs, passing CMP_IM/CMP_MM as the value column
            ' and CTm_IM/CTm_MM as the time column.
            Case 3
                Select Case q.ImMm
                    Case 0
                        BuildQStepwise(timeCount, q.CMP_IM, q.CTm_IM, timeValues, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        BuildQStepwise(timeCount, q.CMP_MM, q.CTm_MM, timeValues, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        BuildQStepwise(timeCount, q.CMP_IM, q.CTm_IM, timeValues, q.PMi_IM, imPm, imQi, imQij)
                        BuildQStepwise(timeCount, q.CMP_MM, q.CTm_MM, timeValues, q.PMi_MM, mmPm, mmQi, mmQij)
                        MixQMatrices(timeCount, q, imQi, imQij, mmQi, mmQij, weight)
                End Select

            ' InType 4 uses the same column pairs as InType 3 but interpolates linearly between
            ' rows.
            Case 4
                Select Case q.ImMm
                    Case 0
                        BuildQInterpolated(timeCount, q.CMP_IM, q.CTm_IM, timeValues, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        BuildQInterpolated(timeCount, q.CMP_MM, q.CTm_MM, timeValues, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        BuildQInterpolated(timeCount, q.CMP_IM, q.CTm_IM, timeValues, q.PMi_IM, imPm, imQi, imQij)
                        BuildQInterpolated(timeCount, q.CMP_MM, q.CTm_MM, timeValues, q.PMi_MM, mmPm, mmQi, mmQij)
                        MixQMatrices(timeCount, q, imQi, imQij, mmQi, mmQij, weight)
                End Select

            ' InType 5 and 6 share the list builders. NQiIMs/NQiMMs give the list length and
            ' PMi_IM/PMi_MM supply the values, so these PMi arrays are inputs here but overwritten
            ' outputs for InType 2 to 4.
            Case 5, 6
                Select Case q.ImMm
                    Case 0
                        BuildQListIndependent(timeCount, q.NQiIMs, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                    Case 1
                        BuildQListMonotone(timeCount, q.NQiMMs, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                    Case 2
                        BuildQListIndependent(timeCount, q.NQiIMs, q.PMi_IM, imPm, imQi, imQij)
                        BuildQListMonotone(timeCount, q.NQiMMs, q.PMi_MM, mmPm, mmQi, mmQij)
                        MixQMatrices(timeCount, q, imQi, imQij, mmQi, mmQij, weight)
                End Select

            ' InType 7 treats q.Qij as already filled, derives Qi from its diagonal and PmIndex
            ' from Qi, and never reallocates Qij, so Qij must be indexable through timeCount.
            Case 7
                q.Qi = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                q.PmIndex = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                    q.Qi(t) = q.Qij(t, t)
                    q.PmIndex(t) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(t)) * ConstantTable2.ConstantKeyValue(0)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Blends an IM build and an MM build. weight is q.Weight / ConstantKeyValue(0), and every Qi
    ''' and Qij entry becomes weight·IM + (K0 − weight)·MM. PmIndex is recomputed from the blended
    ''' Qi. The scaled weight is also written back through the ByRef argument.
    ''' </summary>
    Private Sub MixQMatrices(ByVal timeCount As Integer, ByRef q As SampleSizeCalc.GeeQType, ByRef imQi() As Double, ByRef imQij(,) As Double, ByRef mmQi() As Double, ByRef mmQij(,) As Double, ByRef weight As Double)
        q.Qi = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        q.PmIndex = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        weight = q.Weight / ConstantTable2.ConstantKeyValue(0)
        For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            q.Qi(t) = weight * imQi(t) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQi(t)
            q.PmIndex(t) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(t)) * ConstantTable2.ConstantKeyValue(0)
        Next
        q.Qij = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1, timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        For row As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            For col As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                q.Qij(row, col) = weight * imQij(row, col) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQij(row, col)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Builds Q from a list of values per time point. Time points past listCount reuse the last
    ''' entry, so with listCount 3 and timeCount 5, points 4 and 5 both take listValues(3).
    ''' listCount must therefore be a valid index of listValues. The diagonal holds qi, and the
    ''' off-diagonals hold qi(row)·qi(col).
    ''' </summary>
    Private Sub BuildQListIndependent(ByVal timeCount As Integer, ByRef listCount As Integer, ByRef listValues() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        qi = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        pm = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        qij = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1, timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            If t <= listCount Then
                pm(t) = listValues(t)
            Else
                pm(t) = listValues(listCount)
            End If
            ' Unlike BuildQListMonotone, this difference is also divided by ConstantKeyValue(0).
            qi(t) = (ConstantTable2.ConstantKeyValue(0) - pm(t)) / ConstantTable2.ConstantKeyValue(0)
        Next
        For row As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            For col As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Uses the same list-filling rule as BuildQListIndependent, with qi = K0 − pm and no division.
    ''' Every Qij entry copies qi at the index NumericHelpers.MaxIntValue returns for that row and
    ''' column.
    ''' </summary>
    Private Sub BuildQListMonotone(ByVal timeCount As Integer, ByRef listCount As Integer, ByRef listValues() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim lastIndex As Integer

        qi = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        pm = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        qij = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1, timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            If t <= listCount Then
                pm(t) = listValues(t)
            Else
                pm(t) = listValues(listCount)
            End If
            qi(t) = ConstantTable2.ConstantKeyValue(0) - pm(t)
        Next
        For row As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            For col As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                lastIndex = NumericHelpers.MaxIntValue(row, col)
                qij(row, col) = qi(lastIndex)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Interpolates pm at each time point from the row pairs of the time and value columns, then
    ''' builds qi and the product-pattern Qij as the stepwise builder does. pmCopy receives the same
    ''' values as pm.
    ''' </summary>
    Private Sub BuildQInterpolated(ByVal timeCount As Integer, ByRef valueColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef timeColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef timeValues() As Double, ByRef pmCopy() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim timeSpan As Double
        Dim slope As Double

        pmCopy = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        pm = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        qi = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        qij = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1, timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            ' The loop stops one row early so that index r + ConstantHashValue(1) stays inside
            ' both columns. Pairs are tried in row order, and the first whose times bracket the
            ' point wins.
            For r As Integer = ConstantTable2.ConstantHashValue(1) To timeColumn.NumValues - ConstantTable2.ConstantHashValue(1) Step ConstantTable2.ConstantHashValue(1)
                If timeColumn.Values(r) <= timeValues(t) AndAlso timeValues(t) <= timeColumn.Values(r + ConstantTable2.ConstantHashValue(1)) Then
                    Dim valueSpan As Double = valueColumn.Values(r + ConstantTable2.ConstantHashValue(1)) - valueColumn.Values(r)
                    timeSpan = timeColumn.Values(r + ConstantTable2.ConstantHashValue(1)) - timeColumn.Values(r)
                    ' Two rows with the same time would divide by zero, so slope is set to
                    ' ConstantKeyValue(5) instead.
                    If timeSpan = ConstantTable2.ConstantKeyValue(5) Then
                        slope = ConstantTable2.ConstantKeyValue(5)
                    Else
                        slope = valueSpan / timeSpan
                    End If
                    ' Example: rows at time 2 with value 10 and time 6 with value 30 give slope
                    ' 20/4 = 5 and intercept 10 − 5·2 = 0, so a point at time 3 gets 15.
                    Dim intercept As Double = valueColumn.Values(r) - slope * timeColumn.Values(r)
                    pm(t) = intercept + slope * timeValues(t)
                    pmCopy(t) = pm(t)
                    Exit For
                End If
            Next
        Next
        ' A time point that no pair brackets keeps the array's default of zero in pm, so its qi
        ' equals ConstantKeyValue(0).
        For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            qi(t) = ConstantTable2.ConstantKeyValue(0) - pm(t)
        Next
        For row As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            For col As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Uses the same product-pattern Qij as the linear and interpolated builders. The value column
    ''' must have at least as many rows as the time column, because rows are read from both with the
    ''' same index.
    ''' </summary>
    Private Sub BuildQStepwise(ByVal timeCount As Integer, ByRef valueColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef timeColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef timeValues() As Double, ByRef pmCopy() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        pmCopy = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        pm = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        qi = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        qij = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1, timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            ' A time point takes the value of the first row whose time is at or after it. Time
            ' points past the last row take the last row's value.
            For r As Integer = ConstantTable2.ConstantHashValue(1) To timeColumn.NumValues Step ConstantTable2.ConstantHashValue(1)
                ' Example: with row times 2, 4 and 6, a point at 4 matches the row at 4 because
                ' the test is inclusive, a point at 5 matches the row at 6, and a point at 7 falls
                ' through to the last row.
                If timeValues(t) <= timeColumn.Values(r) OrElse r = timeColumn.NumValues Then
                    pm(t) = valueColumn.Values(r)
                    pmCopy(t) = pm(t)
                    Exit For
                End If
            Next
        Next
        ' As in the interpolated builder, qi is not divided by ConstantKeyValue(0).
        For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            qi(t) = ConstantTable2.ConstantKeyValue(0) - pm(t)
        Next
        For row As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            For col As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Places pm on a line with slope (lastValue − firstValue)/K0 and evaluates it at each
    ''' timeValues entry. qi is (K0 − pm)/K0, with the diagonal holding qi and the off-diagonals
    ''' holding products.
    ''' </summary>
    Private Sub BuildQLinearIndependent(ByVal timeCount As Integer, ByRef timeValues() As Double, ByRef firstValue As Double, ByRef lastValue As Double, ByRef pmCopy() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim slope As Double
        Dim intercept As Double

        pmCopy = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        pm = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        qi = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        qij = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1, timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' Equal end values skip the line, and every time point gets lastValue directly.
        If lastValue = firstValue Then
            For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                pmCopy(t) = lastValue
                pm(t) = lastValue
            Next
        Else
            slope = (lastValue - firstValue) / ConstantTable2.ConstantKeyValue(0)
            ' The intercept makes the line pass through lastValue at time ConstantKeyValue(0),
            ' because intercept + slope·K0 equals lastValue.
            intercept = lastValue - slope * ConstantTable2.ConstantKeyValue(0)
            For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                pmCopy(t) = intercept + slope * timeValues(t)
                pm(t) = pmCopy(t)
            Next
        End If
        For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            qi(t) = (ConstantTable2.ConstantKeyValue(0) - pm(t)) / ConstantTable2.ConstantKeyValue(0)
        Next
        For row As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            For col As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                If row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Computes pm and qi exactly as BuildQLinearIndependent does, but each Qij entry copies qi at
    ''' the index NumericHelpers.MaxIntValue returns for that row and column, instead of a product.
    ''' </summary>
    Private Sub BuildQLinearMonotone(ByVal timeCount As Integer, ByRef timeValues() As Double, ByRef firstValue As Double, ByRef lastValue As Double, ByRef pmCopy() As Double, ByRef pm() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim slope As Double
        Dim intercept As Double
        Dim lastIndex As Integer

        pmCopy = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        pm = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        qi = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        qij = New Double(timeCount + ConstantTable2.ConstantHashValue(1) - 1, timeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        If lastValue = firstValue Then
            For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                pmCopy(t) = lastValue
                pm(t) = lastValue
            Next
        Else
            slope = (lastValue - firstValue) / ConstantTable2.ConstantKeyValue(0)
            intercept = lastValue - slope * ConstantTable2.ConstantKeyValue(0)
            For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                pmCopy(t) = intercept + slope * timeValues(t)
                pm(t) = pmCopy(t)
            Next
        End If
        For t As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            qi(t) = (ConstantTable2.ConstantKeyValue(0) - pm(t)) / ConstantTable2.ConstantKeyValue(0)
        Next
        For row As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
            For col As Integer = ConstantTable2.ConstantHashValue(1) To timeCount Step ConstantTable2.ConstantHashValue(1)
                lastIndex = NumericHelpers.MaxIntValue(row, col)
                qij(row, col) = qi(lastIndex)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Integer codes naming fields of the continuous detail record; Unspecified, at zero, names
    ''' none.
    ''' </summary>
    Private Enum ContDetailField As Integer
        Unspecified = 0
        Power = 1
        Alpha = 2
        N = 3
        R = 4
        Delta = 5
        Sigma = 6
        Rbar = 7
        Qs = 8
        Tm = 9
        Rhoo = 10
    End Enum

End Module
