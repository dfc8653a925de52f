''' <summary>
''' Reads spreadsheet columns named in input panels and computes power and sample size for the
''' Binary Fixed model, whose response is summed over Tm.M measurement times. ReadTwoColumns passes
''' each panel text to ReadColumnValues, which fills a GEEColumnOfDataType record and reports
''' problems through flag and message fields rather than exceptions. CalcBinFixedPower and
''' CalcBinFixedSampleSize follow the same steps: normal quantiles, a log difference of P11 and P21,
''' a correlation matrix from PanelCalculator.BuildRhoMatrix, and Q values from GetMarginalQ, all
''' reduced to one variance ratio. GetMarginalQ dispatches on qData.InType and qData.ImMm to list
''' builders that allocate and fill p-list, q-vector and Q-matrix arrays by reference, and it can
''' blend two of those results with qData.Weight. Every array is walked from ConstantHashValue(1)
''' and every numeric limit comes from ConstantTable2, so all routines depend on the same table of
''' constants.
''' </summary>
Module GeeCalculations

#Region "Private Subroutines Used by Public Subroutines; Public Subroutines"

    ''' <summary>
    ''' Parses inputText as a column reference on sheet, then copies the values of that column into
    ''' column.Values as Double, stopping at the first problem. On any failure ErrFlag is set to
    ''' ConstantHashValue(1) and the routine returns at once. Only one element of the columns array
    ''' returned by ParseRanges is read, so a range that names several columns reads just one of
    ''' them. DataRangeFlag is read here but never written, so the caller must set it before the
    ''' call.
    ''' </summary>
    Private Sub ReadColumnValues(ByVal inputText As String, ByRef sheet As PASS_2025.SpreadsheetFrm, _
                    ByRef column As SampleSizeCalc.GEEColumnOfDataType)
        'Purpose:
        'Read values of an input factor into column / indexed variable of type GEEColumnOfDataType
        '
        Dim rangeCount As Integer
        Dim columns() As Integer
        Dim cell As SpreadFormats.ValueType
        Dim limit As Integer
        Dim cellValues() As Object
        Dim row As Integer
        '
        column.ErrFlag = ConstantTable2.ConstantHashValue(0)
        ' ErrMsg, ColNum and NumValues are reset along with ErrFlag, so no value from an earlier
        ' call on the same record survives. A parse failure leaves ErrMsg empty, and the caller
        ' supplies the message.
        column.ErrMsg = ""
        column.ColNum = ConstantTable2.ConstantHashValue(0)
        column.NumValues = ConstantTable2.ConstantHashValue(0)
        ' limit is handed to ParseRanges and later reused as the last row to read; the two uses
        ' are independent of each other.
        limit = ConstantTable2.ConstantHashValue(1)
        'Input text will be validated and the column location obtained
        PageRangeParser.ParseRanges(limit, inputText, rangeCount, columns, sheet)
        '
        'Terminate subroutine on error
        '
        If rangeCount < ConstantTable2.ConstantHashValue(1) Then
            ' A range count below ConstantHashValue(1) means no column number exists, so ColName,
            ' NumValues and Values are left untouched.
            column.ErrFlag = ConstantTable2.ConstantHashValue(1)
            Exit Sub
        End If
        ' ColNum is then used as a direct index into ColumnNames, so the parser and the sheet data
        ' must use the same column numbering.
        column.ColNum = columns(ConstantTable2.ConstantHashValue(1))
        '
        'Then use column location to find column name
        column.ColName = sheet._sheetData.ColumnNames(column.ColNum)
        '
        'Get number of values in the column
        column.NumValues = SpreadsheetNative.CountColumnValues(sheet, column.ColNum)
        '
        'Verify that number of values is greater than zero
        If column.NumValues < ConstantTable2.ConstantHashValue(1) Then
            ' An empty column ends the read before any storage is reserved, so Values is never
            ' resized for zero rows.
            column.ErrMsg = StringTable.GetString(1787168)
            column.ErrFlag = ConstantTable2.ConstantHashValue(1)
            Exit Sub
        End If
        '
        'Number of values is greater than 0, so reserve storage for the indexed variable
        ReDim column.Values(column.NumValues + ConstantTable2.ConstantHashValue(1) - 1)
        '
        ReDim cellValues(ConstantTable2.ConstantHashValue(2) - 1)
        '
        'Prepare to read the values
        '
        cell.VarNo = column.ColNum
        ' limit now becomes the last row read. Values was just sized so that indexes from
        ' ConstantHashValue(1) up to NumValues are valid. The loop below and the step and
        ' interpolation builders rely on that sizing. cell.VarNo stays fixed, and only cell.Row
        ' changes per iteration.
        limit = column.NumValues
        '
        For row = ConstantTable2.ConstantHashValue(1) To limit
            '
            cell.Row = row
            '
            cellValues(ConstantTable2.ConstantHashValue(1)) = SpreadsheetNative.GetValue(cell, sheet)
            ' Each cell passes through the single used slot of cellValues as an Object. If
            ' GetValue returns something CDbl cannot convert, the conversion throws instead of
            ' setting ErrFlag.
            column.Values(row) = CDbl(cellValues(ConstantTable2.ConstantHashValue(1)))
            ' ApplyAdjustment treats this same ConstantKeyValue(9) as its error-situation value,
            ' and CalcBinFixedPower uses it as its no-result power. A cell already holding it
            ' therefore stops the read with an error.
            If column.Values(row) = ConstantTable2.ConstantKeyValue(9) Then
                column.ErrMsg = StringTable.GetString(1787229)
                column.ErrFlag = ConstantTable2.ConstantHashValue(1)
                Exit Sub
            End If
            '
            'Value range error
            If column.DataRangeFlag = ConstantTable2.ConstantHashValue(1) Then
                ' This check runs only when the caller set DataRangeFlag, and ReadTwoColumns
                ' always sets it. Both comparisons are strict, so a value exactly equal to
                ' ConstantKeyValue(0) or ConstantKeyValue(5) passes.
                If column.Values(row) > ConstantTable2.ConstantKeyValue(0) Or _
                            column.Values(row) < ConstantTable2.ConstantKeyValue(5) Then
                    '
                    'Value not in range, so issue warning
                    '
                    column.ErrFlag = ConstantTable2.ConstantHashValue(1)
                    column.ErrMsg = StringTable.GetString(1787384)
                    Exit Sub
                End If
            End If
        Next row

    End Sub

    ''' <summary>
    ''' Reads two panel entries as column references. Both columns must read cleanly and hold the
    ''' same number of values; GetStepPList and GetInterpolatedPList index a probability column and
    ''' a time column with the same level, which needs equal counts. errFlag and errMsg are written
    ''' only on failure, so the caller must clear them beforehand to tell success apart. Column 1 is
    ''' read and checked before column 2 is touched.
    ''' </summary>
    Private Sub ReadTwoColumns(ByVal firstIndex As Integer, ByVal secondIndex As Integer, ByRef panels() As PassStructures.PanelObjType, ByRef column1 As SampleSizeCalc.GEEColumnOfDataType, ByRef column2 As SampleSizeCalc.GEEColumnOfDataType, ByRef sheet As PASS_2025.SpreadsheetFrm, ByRef errFlag As Integer, ByRef errMsg As String)
        'Purpose:
        'Read values of two input factors into columns / indexed variables of type GEEColumnOfDataType
        '
        Dim secondText As String
        '
        column1.DataRangeFlag = ConstantTable2.ConstantHashValue(1)
        ' Setting the flag on both records makes ReadColumnValues reject values outside the
        ' ConstantKeyValue(5) to ConstantKeyValue(0) bounds.
        column2.DataRangeFlag = ConstantTable2.ConstantHashValue(1)
        '
        Dim firstText As String = UCase(Trim(CStr(panels(firstIndex).ValueArray(ConstantTable2.ConstantHashValue(0)))))
        ' Both panel texts are trimmed and upper-cased before parsing. Only element
        ' ConstantHashValue(0) of each panel's ValueArray is used.
        secondText = UCase(Trim(CStr(panels(secondIndex).ValueArray(ConstantTable2.ConstantHashValue(0)))))
        '
        'Read values into column of data no. 1
        ReadColumnValues(firstText, sheet, column1)
        '
        'Terminate subroutine on error
        '
        If column1.ErrFlag = ConstantTable2.ConstantHashValue(1) Then
            ' The detailed message from ReadColumnValues is replaced here by a first-column
            ' message, while column1.ErrMsg still holds the detail.
            errMsg = StringTable.GetString(1786211)
            errFlag = ConstantTable2.ConstantHashValue(1)
            Exit Sub
        End If
        '
        'Read values into column of data no. 2
        ReadColumnValues(secondText, sheet, column2)
        '
        'Terminate subroutine on error
        '
        If column2.ErrFlag = ConstantTable2.ConstantHashValue(1) Then
            errMsg = StringTable.GetString(1786319)
            errFlag = ConstantTable2.ConstantHashValue(1)
            Exit Sub
        End If
        ' The count mismatch is tested before the zero checks, so it takes precedence when one
        ' column is empty and the other is not.
        If column2.NumValues <> column1.NumValues Then
            errFlag = ConstantTable2.ConstantHashValue(1)
            errMsg = StringTable.GetString(1786392)
            Exit Sub
        End If
        If column1.NumValues = 0 Then
            errFlag = ConstantTable2.ConstantHashValue(1)
            errMsg = StringTable.GetString(1786541)
            Exit Sub
        End If
        ' This last check sets the flag without Exit Sub. Because it is the final statement, the
        ' effect is the same as exiting.
        If column2.NumValues = 0 Then
            errFlag = ConstantTable2.ConstantHashValue(1)
            errMsg = StringTable.GetString(1786846)
        End If
        '
    End Sub

    ''' <summary>
    ''' Computes power for a given N. zValue is the square root of N times DiffSlope over the
    ''' variance ratio, minus zAlpha, and the power is the standard normal CDF of zValue. If
    ''' BuildRhoMatrix reports an error, its message is copied and the routine returns before Power
    ''' is written. detail.DiffSlope, detail.Rhoo and detail.Qs are rewritten as side effects.
    ''' </summary>
    Private Sub CalcBinFixedPower(ByRef detail As SampleSizeCalc.GEEBinDetailType)
        'Calculate the power for the Binary Fixed model
        Dim zAlpha As Double, logitP11 As Double, logitP21 As Double, meanTerm As Double, sumQi As Double
        Dim sumQijRho As Double, denominator As Double, ratio As Double, alphaArg As Double
        Dim lastTime As Integer, row As Integer, col As Integer
        Dim numerator As Double, zValue As Double
        ' Alpha is divided by AltHypo plus ConstantHashValue(1) before the quantile is taken, so
        ' AltHypo changes zAlpha. CalcBinFixedSampleSize repeats this exact step, and the two must
        ' stay identical for its actual power to match this routine.
        Dim hypotheses As Double = detail.AltHypo + ConstantTable2.ConstantHashValue(1)
        '
        'Get first component
        '
        alphaArg = ConstantTable2.ConstantKeyValue(0) - detail.Alpha / hypotheses
        zAlpha = ApproximationMath.StandardNormalQuantile(alphaArg)
        ' LogTransform returns a natural log and substitutes a table value for non-positive input,
        ' so a zero P11 or P21 never reaches Math.Log.
        logitP11 = LogTransform(detail.P11)
        logitP21 = LogTransform(detail.P21)
        ' DiffSlope is stored on detail, so the caller can read it after the run.
        detail.DiffSlope = (logitP21 - logitP11) ^ ConstantTable2.ConstantKeyValue(8)
        ' BuildRhoMatrix must run before the summation loop, which reads Rhoo.RhoMat for every row
        ' and column up to Tm.M.
        PanelCalculator.BuildRhoMatrix(detail.Tm, detail.Rhoo)
        If detail.Rhoo.ErrFlag = ConstantTable2.ConstantHashValue(1) Then
            detail.ErrFlag = ConstantTable2.ConstantHashValue(1)
            detail.ErrMsg = detail.Rhoo.ErrMsg
            Exit Sub
        End If
        ' For the InType values it handles, GetMarginalQ resizes Qs.Qi and Qs.Qij to Tm.M, and the
        ' loops below assume that sizing.
        GetMarginalQ(detail.Tm.M, detail.Tm.Times, detail.Qs)
        '
        'Calculate summation terms - the term within the brackets:
        meanTerm = (ConstantTable2.ConstantKeyValue(0) - detail.Rbar) * detail.P21 + detail.Rbar * detail.P11
        '
        'Initialize the 'power calculation' terms:
        sumQi = ConstantTable2.ConstantKeyValue(5)
        sumQijRho = ConstantTable2.ConstantKeyValue(5)
        lastTime = detail.Tm.M
        '
        For row = ConstantTable2.ConstantHashValue(1) To lastTime
            ' sumQi adds the marginal Q values. The inner loop adds every Qij times the matching
            ' correlation over the full Tm.M by Tm.M square, off-diagonal cells included.
            sumQi = sumQi + detail.Qs.Qi(row)
            '
            For col = ConstantTable2.ConstantHashValue(1) To detail.Tm.M
                sumQijRho = sumQijRho + detail.Qs.Qij(row, col) * detail.Rhoo.RhoMat(row, col)
            Next col
        Next row
        ' ratio is the only place where the Q values and correlations enter; N and DiffSlope are
        ' applied afterwards.
        numerator = meanTerm * sumQijRho
        '
        denominator = sumQi * sumQi * detail.P11 * detail.P21 * detail.Rbar * (ConstantTable2.ConstantKeyValue(0) - detail.Rbar)
        ' When the denominator does not exceed ConstantKeyValue(5), ratio is set to that same
        ' constant. That value cannot pass the ratio > ConstantKeyValue(5) test below, so no power
        ' is computed.
        If denominator > ConstantTable2.ConstantKeyValue(5) Then
            ratio = numerator / denominator
        Else
            ratio = ConstantTable2.ConstantKeyValue(5)
        End If
        '
        detail.ActualPower = ConstantTable2.ConstantKeyValue(9)
        '
        If ratio > ConstantTable2.ConstantKeyValue(5) Then
            ' ActualPower was preset to the ConstantKeyValue(9) marker and keeps it unless ratio
            ' passes and Rbar lies strictly between ConstantKeyValue(5) and ConstantKeyValue(0).
            ' Power then carries the marker back to the caller.
            If detail.Rbar > ConstantTable2.ConstantKeyValue(5) And detail.Rbar < ConstantTable2.ConstantKeyValue(0) Then
                '
                'Absolute value used to avoid problems with negative inner terms
                zValue = Math.Sqrt(Math.Abs(detail.N * detail.DiffSlope / ratio)) - zAlpha
                ' Example: with N 50, DiffSlope 0.16 and ratio 2, the root is sqrt(4) = 2. A
                ' zAlpha of 1.96 then gives zValue 0.04 and a power of about 0.516.
                detail.ActualPower = ApproximationMath.StandardNormalCdf(zValue)
            End If
        End If
        '
        'Assign the output
        '
        detail.Power = detail.ActualPower
        '
    End Sub

    Private Function LogTransform(ByVal value As Double) As Double
        '
        'Log transform of the value
        '
        Dim result As Double = ConstantTable2.ConstantKeyValue(5)
        '
        If value <= ConstantTable2.ConstantKeyValue(5) Then
            ' Any value not above ConstantKeyValue(5) is replaced by ConstantKeyValue(45) before
            ' the log is taken, so zero and negative input never reach Math.Log.
            result = Math.Log(ConstantTable2.ConstantKeyValue(45))
        Else
            result = Math.Log(value)
        End If
        '
        Return result
        '
    End Function

    ''' <summary>
    ''' Inverts the power formula. NExact is (zAlpha + zBeta) squared times ratio over DiffSlope, N
    ''' is its ceiling, and ActualPower is recomputed from that integer N so it reflects the
    ''' rounding. detail.Power is read here as the target and is not written, unlike in
    ''' CalcBinFixedPower. The rho, Q and ratio steps match CalcBinFixedPower line for line, so a
    ''' change to one formula must be made in both.
    ''' </summary>
    Private Sub CalcBinFixedSampleSize(ByRef detail As SampleSizeCalc.GEEBinDetailType)
        'Calculate the sample size and power for the Binary Fixed model
        Dim zAlpha As Double, zBeta As Double, logitP11 As Double, logitP21 As Double, meanTerm As Double
        Dim sumQi As Double, sumQijRho As Double, denominator As Double, ratio As Double, alphaArg As Double
        Dim lastTime As Integer, row As Integer, col As Integer
        Dim numerator As Double, nNumerator As Double, slopeValue As Double, scaled As Double, ratioCopy As Double, zValue As Double
        Dim hypotheses As Double = detail.AltHypo + ConstantTable2.ConstantHashValue(1)
        '
        'Get start values
        '
        alphaArg = ConstantTable2.ConstantKeyValue(0) - detail.Alpha / hypotheses
        zAlpha = ApproximationMath.StandardNormalQuantile(alphaArg)
        ' zBeta is the standard normal quantile of the target power itself.
        zBeta = ApproximationMath.StandardNormalQuantile(detail.Power)
        logitP11 = LogTransform(detail.P11)
        logitP21 = LogTransform(detail.P21)
        detail.DiffSlope = (logitP21 - logitP11) ^ ConstantTable2.ConstantKeyValue(8)
        PanelCalculator.BuildRhoMatrix(detail.Tm, detail.Rhoo)
        If detail.Rhoo.ErrFlag = ConstantTable2.ConstantHashValue(1) Then
            detail.ErrFlag = ConstantTable2.ConstantHashValue(1)
            detail.ErrMsg = detail.Rhoo.ErrMsg
            ' This exit happens before N and ActualPower are reset, so on a rho error they keep
            ' whatever the caller left in them.
            Exit Sub
        End If
        GetMarginalQ(detail.Tm.M, detail.Tm.Times, detail.Qs)
        '
        meanTerm = (ConstantTable2.ConstantKeyValue(0) - detail.Rbar) * detail.P21 + detail.Rbar * detail.P11
        sumQi = ConstantTable2.ConstantKeyValue(5)
        sumQijRho = ConstantTable2.ConstantKeyValue(5)
        lastTime = detail.Tm.M
        '
        For row = ConstantTable2.ConstantHashValue(1) To lastTime
            sumQi = sumQi + detail.Qs.Qi(row)
            '
            For col = ConstantTable2.ConstantHashValue(1) To detail.Tm.M
                sumQijRho = sumQijRho + detail.Qs.Qij(row, col) * detail.Rhoo.RhoMat(row, col)
            Next col
        Next row
        '
        'Standard formula
        '
        numerator = meanTerm * sumQijRho
        denominator = sumQi * sumQi * detail.P11 * detail.P21 * detail.Rbar * (ConstantTable2.ConstantKeyValue(0) - detail.Rbar)
        If denominator > ConstantTable2.ConstantKeyValue(5) Then
            ratio = numerator / denominator
        Else
            ratio = ConstantTable2.ConstantKeyValue(5)
        End If
        '
        'Get the exact and actual sample size and power
        detail.N = ConstantTable2.ConstantHashValue(0)
        ' After these resets, any failed test below returns N as ConstantHashValue(0) and
        ' ActualPower as ConstantKeyValue(5), not the ConstantKeyValue(9) marker used by the power
        ' routine. NExact is not reset and keeps its earlier value.
        detail.ActualPower = ConstantTable2.ConstantKeyValue(5)
        '
        If ratio > ConstantTable2.ConstantKeyValue(5) Then
            If detail.Rbar > ConstantTable2.ConstantKeyValue(5) And detail.Rbar < ConstantTable2.ConstantKeyValue(0) Then
                nNumerator = (zAlpha + zBeta) * (zAlpha + zBeta) * ratio
                '
                slopeValue = detail.DiffSlope
                ' A DiffSlope not above ConstantKeyValue(5) leaves N at its reset value instead of
                ' being used as a divisor.
                If slopeValue > ConstantTable2.ConstantKeyValue(5) Then
                    '
                    'Standard calculation.
                    detail.NExact = nNumerator / slopeValue
                    '
                    'For consistency, use a Ceiling rather than a round.
                    detail.N = CInt(Math.Ceiling(detail.NExact))
                    '
                    'Calculate the actual power
                    scaled = detail.N * detail.DiffSlope
                    ' Example: with zAlpha 1.96, zBeta 0.84, ratio 0.5 and DiffSlope 0.2, NExact =
                    ' 7.84 × 0.5 / 0.2 = 19.6, so N = 20. The actual power then uses sqrt(20 × 0.2
                    ' / 0.5) = 2.83, which gives zValue 0.87 and a power of about 0.81, just above
                    ' a 0.80 target.
                    ratioCopy = ratio
                    If ratioCopy > ConstantTable2.ConstantKeyValue(5) Then
                        ' At NExact the root equals zAlpha + zBeta whenever that sum is positive,
                        ' and the root grows with N. Taking the Ceiling therefore keeps the actual
                        ' power from falling below the target.
                        zValue = Math.Sqrt(Math.Abs(scaled / ratioCopy)) - zAlpha
                        detail.ActualPower = ApproximationMath.StandardNormalCdf(zValue)
                    End If
                End If
            End If
        End If
        '
    End Sub

    ''' <summary>
    ''' Builds qData.Qi, qData.PmIndex and qData.Qij for numTimes times according to qData.InType.
    ''' For InType 2 to 6, qData.ImMm picks the IM-suffixed inputs, the MM-suffixed inputs, or a
    ''' blend of both weighted by qData.Weight. InType 0 and 1 set ImMm themselves, and InType 7
    ''' reads a Qij that must already exist. An InType outside 0 to 7, or an ImMm outside 0 to 2 in
    ''' the inner cases, changes nothing, so the arrays keep their previous contents and sizes.
    ''' </summary>
    Private Sub GetMarginalQ(ByVal numTimes As Integer, ByRef times() As Double, ByRef qData As SampleSizeCalc.GeeQType)
        'Obtain the marginal generic Q matrix.
        Dim imP() As Double, imQ() As Double, mmP() As Double, mmQ() As Double
        Dim imQij(,) As Double, mmQij(,) As Double
        Dim weight As Double
        Dim idx As Integer, row As Integer, col As Integer
        Dim inType As Integer = qData.InType
        '
        Select Case inType
            ' InType 0 ignores times and the inputs: every Qi and Qij cell becomes
            ' ConstantKeyValue(0) and every PmIndex becomes ConstantKeyValue(5).
            Case 0
                ReDim qData.Qij(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                ReDim qData.PmIndex(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                ReDim qData.Qi(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                '
                'Indicate the type of input used.
                qData.ImMm = ConstantTable2.ConstantHashValue(1)
                For row = ConstantTable2.ConstantHashValue(1) To numTimes
                    qData.PmIndex(row) = ConstantTable2.ConstantKeyValue(5)
                    qData.Qi(row) = ConstantTable2.ConstantKeyValue(0)
                    For col = ConstantTable2.ConstantHashValue(1) To numTimes
                        qData.Qij(row, col) = ConstantTable2.ConstantKeyValue(0)
                    Next col
                Next row
            ' InType 1 derives a single Qi from QValue and copies it to every time and to every
            ' Qij cell, so each row of Qij is constant.
            Case 1
                'Set every element of the measurement matrix from the QValue
                ReDim qData.Qij(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                ReDim qData.PmIndex(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                ReDim qData.Qi(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                '
                'Indicate the type of input used.
                qData.ImMm = ConstantTable2.ConstantHashValue(1)
                '
                For row = ConstantTable2.ConstantHashValue(1) To numTimes
                    qData.PmIndex(row) = qData.QValue
                    qData.Qi(row) = ConstantTable2.ConstantKeyValue(0) - qData.QValue / ConstantTable2.ConstantKeyValue(0)
                    '
                    For col = ConstantTable2.ConstantHashValue(1) To numTimes
                        qData.Qij(row, col) = qData.Qi(row)
                    Next col
                Next row
            Case 2
                Select Case qData.ImMm
                    Case 0
                        GetLinearPList(numTimes, times, qData.FirstIM, qData.LastIM, qData.PMi_IM, qData.PmIndex, qData.Qi, qData.Qij)
                    ' In the single-source branches the builder writes straight into qData. Its
                    ' marginal argument, PMi_IM or PMi_MM, is resized and overwritten with the
                    ' computed p-list.
                    Case 1
                        GetRegressivePList(numTimes, times, qData.FirstMM, qData.LastMM, qData.PMi_MM, qData.PmIndex, qData.Qi, qData.Qij)
                    ' In the blend branch both builders write into local arrays, yet PMi_IM and
                    ' PMi_MM are still overwritten with their own p-lists.
                    Case 2
                        'Store user input marginal p-vector
                        GetLinearPList(numTimes, times, qData.FirstIM, qData.LastIM, qData.PMi_IM, imP, imQ, imQij)
                        'Calculate the model matrix p-vectors
                        GetRegressivePList(numTimes, times, qData.FirstMM, qData.LastMM, qData.PMi_MM, mmP, mmQ, mmQij)
                        'Calculate the marginal Q-vector and the marginal p-matrix
                        ReDim qData.Qi(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        ReDim qData.PmIndex(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        ' The IM result gets weight and the MM result gets ConstantKeyValue(0)
                        ' minus weight. Example: with weight 0.25, a complement of 0.75, and Qi
                        ' entries of 0.4 and 0.8, the blend is 0.1 + 0.6 = 0.7.
                        weight = qData.Weight / ConstantTable2.ConstantKeyValue(0)
                        For idx = ConstantTable2.ConstantHashValue(1) To numTimes
                            'The marginal list is a combination of the user input list
                            'and the model matrix list.
                            qData.Qi(idx) = weight * imQ(idx) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQ(idx)
                            ' PmIndex is rebuilt from the blended Qi rather than blended from the
                            ' two p-lists.
                            qData.PmIndex(idx) = (ConstantTable2.ConstantKeyValue(0) - qData.Qi(idx)) * ConstantTable2.ConstantKeyValue(0)
                        Next idx
                        ' Qij is blended cell by cell with the same weight and is not recomputed
                        ' from the blended Qi. Its off-diagonal cells therefore need not equal
                        ' products of blended Qi values.
                        ReDim qData.Qij(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        For row = ConstantTable2.ConstantHashValue(1) To numTimes
                            For col = ConstantTable2.ConstantHashValue(1) To numTimes
                                qData.Qij(row, col) = weight * imQij(row, col) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select
            Case 3
                Select Case qData.ImMm
                    Case 0
                        ' InType 3 passes the CMP_ and CTm_ columns to the step builder as the
                        ' probability and time columns, so each pair must hold matching value
                        ' counts.
                        GetStepPList(numTimes, qData.CMP_IM, qData.CTm_IM, times, qData.PMi_IM, qData.PmIndex, qData.Qi, qData.Qij)
                    Case 1
                        GetStepPList(numTimes, qData.CMP_MM, qData.CTm_MM, times, qData.PMi_MM, qData.PmIndex, qData.Qi, qData.Qij)
                    Case 2
                        GetStepPList(numTimes, qData.CMP_IM, qData.CTm_IM, times, qData.PMi_IM, imP, imQ, imQij)
                        GetStepPList(numTimes, qData.CMP_MM, qData.CTm_MM, times, qData.PMi_MM, mmP, mmQ, mmQij)
                        'Calculate the composite Qi- and Qij-list
                        ReDim qData.Qi(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        ReDim qData.PmIndex(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        weight = qData.Weight / ConstantTable2.ConstantKeyValue(0)
                        For idx = ConstantTable2.ConstantHashValue(1) To numTimes
                            qData.Qi(idx) = weight * imQ(idx) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQ(idx)
                            qData.PmIndex(idx) = (ConstantTable2.ConstantKeyValue(0) - qData.Qi(idx)) * ConstantTable2.ConstantKeyValue(0)
                        Next idx
                        ReDim qData.Qij(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        For row = ConstantTable2.ConstantHashValue(1) To numTimes
                            For col = ConstantTable2.ConstantHashValue(1) To numTimes
                                qData.Qij(row, col) = weight * imQij(row, col) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select
            Case 4
                Select Case qData.ImMm
                    Case 0
                        ' InType 4 takes the same inputs as InType 3 but interpolates linearly
                        ' between levels instead of stepping.
                        GetInterpolatedPList(numTimes, qData.CMP_IM, qData.CTm_IM, times, qData.PMi_IM, qData.PmIndex, qData.Qi, qData.Qij)
                    Case 1
                        GetInterpolatedPList(numTimes, qData.CMP_MM, qData.CTm_MM, times, qData.PMi_MM, qData.PmIndex, qData.Qi, qData.Qij)
                    Case 2
                        'Done like this to make consistent with the marginal models for binary data.
                        GetInterpolatedPList(numTimes, qData.CMP_IM, qData.CTm_IM, times, qData.PMi_IM, imP, imQ, imQij)
                        GetInterpolatedPList(numTimes, qData.CMP_MM, qData.CTm_MM, times, qData.PMi_MM, mmP, mmQ, mmQij)
                        ReDim qData.Qi(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        ReDim qData.PmIndex(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        weight = qData.Weight / ConstantTable2.ConstantKeyValue(0)
                        For idx = ConstantTable2.ConstantHashValue(1) To numTimes
                            qData.Qi(idx) = weight * imQ(idx) + _
                                (ConstantTable2.ConstantKeyValue(0) - weight) * mmQ(idx)
                            qData.PmIndex(idx) = (ConstantTable2.ConstantKeyValue(0) - qData.Qi(idx)) * ConstantTable2.ConstantKeyValue(0)
                        Next idx
                        ReDim qData.Qij(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        For row = ConstantTable2.ConstantHashValue(1) To numTimes
                            For col = ConstantTable2.ConstantHashValue(1) To numTimes
                                qData.Qij(row, col) = weight * imQij(row, col) + (ConstantTable2.ConstantKeyValue(0) - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select
            ' InType 5 and InType 6 run identical code.
            Case 5
                Select Case qData.ImMm
                    Case 0
                        ' Here PMi_IM and PMi_MM are read as the input lists rather than replaced,
                        ' and PmIndex receives the expanded p-list.
                        GetUnstructuredIM(numTimes, qData.NQiIMs, qData.PMi_IM, qData.PmIndex, qData.Qi, qData.Qij)
                    Case 1
                        GetUnstructuredMM(numTimes, qData.NQiMMs, qData.PMi_MM, qData.PmIndex, qData.Qi, qData.Qij)
                    Case 2
                        'Obtain the new unstructured matrices
                        GetUnstructuredIM(numTimes, qData.NQiIMs, qData.PMi_IM, imP, imQ, imQij)
                        GetUnstructuredMM(numTimes, qData.NQiMMs, qData.PMi_MM, mmP, mmQ, mmQij)
                        '
                        'Calculate the composite Qi- and Qij-list
                        ReDim qData.Qi(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        ReDim qData.PmIndex(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        weight = qData.Weight / ConstantTable2.ConstantKeyValue(0)
                        For idx = ConstantTable2.ConstantHashValue(1) To numTimes
                            qData.Qi(idx) = weight * imQ(idx) + _
                                (ConstantTable2.ConstantKeyValue(0) - weight) * mmQ(idx)
                            qData.PmIndex(idx) = (ConstantTable2.ConstantKeyValue(0) - qData.Qi(idx)) * ConstantTable2.ConstantKeyValue(0)
                        Next idx
                        ReDim qData.Qij(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        For row = ConstantTable2.ConstantHashValue(1) To numTimes
                            For col = ConstantTable2.ConstantHashValue(1) To numTimes
                                qData.Qij(row, col) = weight * imQij(row, col) + _
                                    (ConstantTable2.ConstantKeyValue(0) - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select
            Case 6
                Select Case qData.ImMm
                    Case 0
                        GetUnstructuredIM(numTimes, qData.NQiIMs, qData.PMi_IM, qData.PmIndex, qData.Qi, qData.Qij)
                    Case 1
                        GetUnstructuredMM(numTimes, qData.NQiMMs, qData.PMi_MM, qData.PmIndex, qData.Qi, qData.Qij)
                    Case 2
                        GetUnstructuredIM(numTimes, qData.NQiIMs, qData.PMi_IM, imP, imQ, imQij)
                        GetUnstructuredMM(numTimes, qData.NQiMMs, qData.PMi_MM, mmP, mmQ, mmQij)
                        '
                        'Calculate the composite Qi- and Qij-list
                        ReDim qData.Qi(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        ReDim qData.PmIndex(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        weight = qData.Weight / ConstantTable2.ConstantKeyValue(0)
                        For idx = ConstantTable2.ConstantHashValue(1) To numTimes
                            qData.Qi(idx) = weight * imQ(idx) + _
                                (ConstantTable2.ConstantKeyValue(0) - weight) * mmQ(idx)
                            qData.PmIndex(idx) = (ConstantTable2.ConstantKeyValue(0) - qData.Qi(idx)) * ConstantTable2.ConstantKeyValue(0)
                        Next idx
                        ReDim qData.Qij(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                        For row = ConstantTable2.ConstantHashValue(1) To numTimes
                            For col = ConstantTable2.ConstantHashValue(1) To numTimes
                                qData.Qij(row, col) = weight * imQij(row, col) + _
                                    (ConstantTable2.ConstantKeyValue(0) - weight) * mmQij(row, col)
                            Next col
                        Next row
                End Select
            ' InType 7 needs qData.Qij filled and sized to at least numTimes before the call. Only
            ' its diagonal is read, and Qij itself is left as it is.
            Case 7
                'Take the marginal values from the diagonal of the Qij matrix
                ReDim qData.Qi(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                ReDim qData.PmIndex(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
                For idx = ConstantTable2.ConstantHashValue(1) To numTimes
                    qData.Qi(idx) = qData.Qij(idx, idx)
                    qData.PmIndex(idx) = (ConstantTable2.ConstantKeyValue(0) - qData.Qi(idx)) * ConstantTable2.ConstantKeyValue(0)
                Next idx
        End Select
    End Sub

    ''' <summary>
    ''' Expands the first numLevels entries of inputP to numTimes by repeating inputP(numLevels).
    ''' Each p becomes q = (ConstantKeyValue(0) − p) / ConstantKeyValue(0), and the matrix holds q
    ''' on the diagonal and q(row) × q(col) elsewhere. Example: with numTimes 5 and numLevels 3,
    ''' times 4 and 5 reuse inputP(3). numLevels must be a valid index of inputP. pList, qList and
    ''' qMatrix are replaced, not reused.
    ''' </summary>
    Private Sub GetUnstructuredIM(ByVal numTimes As Integer, ByRef numLevels As Integer, ByRef inputP() As Double, ByRef pList() As Double, ByRef qList() As Double, ByRef qMatrix(,) As Double)
        'For the unstructured conditional input methods, obtain the marginal p-vector,
        'the q-vector and the matrix from the input list.
        Dim idx As Integer, row As Integer, col As Integer
        '
        ReDim qList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim qMatrix(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim pList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        For idx = ConstantTable2.ConstantHashValue(1) To numTimes
            If idx <= numLevels Then
                pList(idx) = inputP(idx)
            Else
                pList(idx) = inputP(numLevels)
            End If
            qList(idx) = (ConstantTable2.ConstantKeyValue(0) - pList(idx)) / ConstantTable2.ConstantKeyValue(0)
        Next idx
        For row = ConstantTable2.ConstantHashValue(1) To numTimes
            For col = ConstantTable2.ConstantHashValue(1) To numTimes
                If row = col Then
                    qMatrix(row, col) = qList(row)
                Else
                    qMatrix(row, col) = qList(row) * qList(col)
                End If
            Next col
        Next row
        '
    End Sub

    ''' <summary>
    ''' Expands inputP exactly as GetUnstructuredIM does, but q is ConstantKeyValue(0) − p without
    ''' the division. Each matrix cell takes qList at the index NumericHelpers.MaxIntValue returns
    ''' for row and col, so all cells sharing that index share one q and no products are formed.
    ''' </summary>
    Private Sub GetUnstructuredMM(ByVal numTimes As Integer, ByRef numLevels As Integer, ByRef inputP() As Double, ByRef pList() As Double, ByRef qList() As Double, ByRef qMatrix(,) As Double)
        'For the unstructured conditional input methods, obtain the marginal p-vector,
        'the q-vector and the matrix from the model matrix list.
        Dim idx As Integer, row As Integer, col As Integer, x As Integer
        '
        ReDim qList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim qMatrix(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim pList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        For idx = ConstantTable2.ConstantHashValue(1) To numTimes
            If idx <= numLevels Then
                pList(idx) = inputP(idx)
            Else
                pList(idx) = inputP(numLevels)
            End If
            qList(idx) = ConstantTable2.ConstantKeyValue(0) - pList(idx)
        Next idx
        For row = ConstantTable2.ConstantHashValue(1) To numTimes
            For col = ConstantTable2.ConstantHashValue(1) To numTimes
                x = NumericHelpers.MaxIntValue(row, col)
                qMatrix(row, col) = qList(x)
            Next col
        Next row
        '
    End Sub

    ''' <summary>
    ''' For each time, finds the first pair of adjacent levels in timeColumn that brackets it, then
    ''' reads p off the straight line through the matching probColumn values. Example: levels at
    ''' times 2 and 4 with probabilities 0.3 and 0.5 give slope 0.1 and intercept 0.1, so time 3
    ''' yields 0.4. A time outside every bracket keeps the zero that ReDim leaves in pList and
    ''' marginal. The q-vector and the product-form matrix match GetStepPList.
    ''' </summary>
    Private Sub GetInterpolatedPList(ByVal numTimes As Integer, ByRef probColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef timeColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef times() As Double, ByRef marginal() As Double, ByRef pList() As Double, ByRef qList() As Double, ByRef qMatrix(,) As Double)
        'Obtain marginal p-list and form distortion values by linear interpolation.
        Dim timeIdx As Integer, level As Integer
        Dim rise As Double, span As Double, slope As Double, intercept As Double
        Dim idx As Integer, row As Integer, col As Integer
        '
        ReDim marginal(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim qList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim qMatrix(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim pList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        '
        For timeIdx = ConstantTable2.ConstantHashValue(1) To numTimes
            ' The upper bound leaves room for the level + ConstantHashValue(1) read inside, so
            ' each step reads one level and the level after it.
            For level = ConstantTable2.ConstantHashValue(1) To timeColumn.NumValues - ConstantTable2.ConstantHashValue(1)
                ' Both ends are inclusive, so a time equal to a shared level matches the earlier
                ' pair first. Both pairs give the same value at that point.
                If timeColumn.Values(level) <= times(timeIdx) AndAlso times(timeIdx) <= timeColumn.Values(level + ConstantTable2.ConstantHashValue(1)) Then
                    '
                    'Calculate the slope between the two levels.
                    rise = probColumn.Values(level + ConstantTable2.ConstantHashValue(1)) - probColumn.Values(level)
                    span = timeColumn.Values(level + ConstantTable2.ConstantHashValue(1)) - timeColumn.Values(level)
                    ' Two equal level times give a zero span, and the slope then becomes
                    ' ConstantKeyValue(5) instead of a division by zero.
                    If span <> ConstantTable2.ConstantKeyValue(5) Then
                        slope = rise / span
                    Else
                        slope = ConstantTable2.ConstantKeyValue(5)
                    End If
                    '
                    'Calculate the y-intercept
                    intercept = probColumn.Values(level) - slope * timeColumn.Values(level)
                    '
                    pList(timeIdx) = intercept + slope * times(timeIdx)
                    marginal(timeIdx) = pList(timeIdx)
                    '
                    'Exit the loop.
                    Exit For
                End If
            Next level
        Next timeIdx
        '
        'Form the q-vector
        For idx = ConstantTable2.ConstantHashValue(1) To numTimes
            qList(idx) = ConstantTable2.ConstantKeyValue(0) - pList(idx)
        Next idx
        'Form the matrix
        For row = ConstantTable2.ConstantHashValue(1) To numTimes
            For col = ConstantTable2.ConstantHashValue(1) To numTimes
                If row = col Then
                    qMatrix(row, col) = qList(row)
                Else
                    qMatrix(row, col) = qList(row) * qList(col)
                End If
            Next col
        Next row
        '
    End Sub

    ''' <summary>
    ''' Gives each time the probability of the first level whose time is at or after it, and falls
    ''' back to the last level for times beyond all levels. Example: levels at times 1, 3 and 6 with
    ''' probabilities 0.2, 0.4 and 0.5 give time 2 the value 0.4 and time 7 the value 0.5. The scan
    ''' stops at the first match, so timeColumn is expected in ascending order.
    ''' </summary>
    Private Sub GetStepPList(ByVal numTimes As Integer, ByRef probColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef timeColumn As SampleSizeCalc.GEEColumnOfDataType, ByRef times() As Double, ByRef marginal() As Double, ByRef pList() As Double, ByRef qList() As Double, ByRef qMatrix(,) As Double)
        'Obtain marginal p-list and form distortion values as a step function.
        Dim timeIdx As Integer, level As Integer
        Dim idx As Integer, row As Integer, col As Integer
        '
        ReDim marginal(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim qList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim qMatrix(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim pList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        '
        For timeIdx = ConstantTable2.ConstantHashValue(1) To numTimes
            For level = ConstantTable2.ConstantHashValue(1) To timeColumn.NumValues
                '
                If times(timeIdx) <= timeColumn.Values(level) OrElse level = timeColumn.NumValues Then
                    ' The level = NumValues clause guarantees a match on the last level, so every
                    ' time gets a value whenever timeColumn holds at least one.
                    pList(timeIdx) = probColumn.Values(level)
                    marginal(timeIdx) = pList(timeIdx)
                    Exit For
                End If
            Next level
        Next timeIdx
        For idx = ConstantTable2.ConstantHashValue(1) To numTimes
            qList(idx) = ConstantTable2.ConstantKeyValue(0) - pList(idx)
        Next idx
        For row = ConstantTable2.ConstantHashValue(1) To numTimes
            For col = ConstantTable2.ConstantHashValue(1) To numTimes
                If row = col Then
                    qMatrix(row, col) = qList(row)
                Else
                    qMatrix(row, col) = qList(row) * qList(col)
                End If
            Next col
        Next row
        '
    End Sub

    ''' <summary>
    ''' Places a straight line through firstValue at time zero and lastValue at time
    ''' ConstantKeyValue(0), and evaluates it at each times entry. Each p is then turned into q =
    ''' (ConstantKeyValue(0) − p) / ConstantKeyValue(0), and the matrix uses the product form off
    ''' the diagonal.
    ''' </summary>
    Private Sub GetLinearPList(ByVal numTimes As Integer, ByRef times() As Double, ByRef firstValue As Double, ByRef lastValue As Double, ByRef marginal() As Double, ByRef pList() As Double, ByRef qList() As Double, ByRef qMatrix(,) As Double)
        'Get the marginal generic Q matrix for the linear input method
        Dim slope As Double, intercept As Double
        Dim lastIdx As Integer, idx As Integer, row As Integer, col As Integer
        '
        ReDim marginal(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim qList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim qMatrix(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim pList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ' Exact equality of the endpoints fills a constant list, so times is never read on this
        ' path.
        If lastValue = firstValue Then
            'Set all the probabilities to the last value
            For idx = ConstantTable2.ConstantHashValue(1) To numTimes
                marginal(idx) = lastValue
                pList(idx) = lastValue
            Next idx
        Else
            ' intercept works out to firstValue. Times beyond ConstantKeyValue(0) extrapolate past
            ' lastValue.
            slope = (lastValue - firstValue) / ConstantTable2.ConstantKeyValue(0)
            intercept = lastValue - slope * ConstantTable2.ConstantKeyValue(0)
            lastIdx = numTimes
            For idx = ConstantTable2.ConstantHashValue(1) To lastIdx
                marginal(idx) = intercept + slope * times(idx)
                pList(idx) = marginal(idx)
            Next idx
        End If
        'Get the marginal q-values.
        For idx = ConstantTable2.ConstantHashValue(1) To numTimes
            qList(idx) = (ConstantTable2.ConstantKeyValue(0) - pList(idx)) / ConstantTable2.ConstantKeyValue(0)
        Next idx
        'Get the matrix
        For row = ConstantTable2.ConstantHashValue(1) To numTimes
            For col = ConstantTable2.ConstantHashValue(1) To numTimes
                If row = col Then
                    qMatrix(row, col) = qList(row)
                Else
                    qMatrix(row, col) = qList(row) * qList(col)
                End If
            Next col
        Next row
        '
    End Sub

    ''' <summary>
    ''' Copies baseValue (method 0), adds adjustment to it (method 1), or multiplies it by
    ''' adjustment (method 2). When the adjusted result is not above ConstantKeyValue(5), result is
    ''' forced to ConstantKeyValue(29), baseValue is solved back from it, and errFlag is set, so
    ''' callers see changed inputs on that path. Any other method leaves result as it was passed in.
    ''' </summary>
    Private Sub ApplyAdjustment(ByRef method As Integer, ByRef baseValue As Double, ByRef result As Double, ByRef adjustment As Double, ByRef errFlag As Integer)
        '
        errFlag = ConstantTable2.ConstantHashValue(0)
        'Test for an error situation value
        '
        If baseValue = ConstantTable2.ConstantKeyValue(9) Then
            ' errFlag has already been cleared, so a marker input returns the marker with errFlag
            ' clear.
            result = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        '
        Select Case method
            Case 0
                result = baseValue
            Case 1
                result = baseValue + adjustment
                If result <= ConstantTable2.ConstantKeyValue(5) Then
                    'Set the error flag and the values to be returned
                    result = ConstantTable2.ConstantKeyValue(29)
                    ' Solving back keeps baseValue + adjustment equal to the forced result, so
                    ' both returned values stay consistent.
                    baseValue = result - adjustment
                    errFlag = ConstantTable2.ConstantHashValue(1)
                End If
            Case 2
                result = baseValue * adjustment
                If result <= ConstantTable2.ConstantKeyValue(5) Then
                    result = ConstantTable2.ConstantKeyValue(29)
                    ' Solving back keeps baseValue × adjustment equal to the forced result.
                    baseValue = result / adjustment
                    errFlag = ConstantTable2.ConstantHashValue(1)
                End If
        End Select
        '
    End Sub

    ''' <summary>
    ''' Builds the same straight-line p-list and q-vector as GetLinearPList, including the shortcut
    ''' for equal endpoints. Only the matrix differs: each cell takes qList at the index
    ''' NumericHelpers.MaxIntValue returns for row and col, as GetUnstructuredMM does.
    ''' </summary>
    Private Sub GetRegressivePList(ByVal numTimes As Integer, ByRef times() As Double, ByRef firstValue As Double, ByRef lastValue As Double, ByRef marginal() As Double, ByRef pList() As Double, ByRef qList() As Double, ByRef qMatrix(,) As Double)
        'Get the marginal generic Q and PMi matrices for the Regressive input method
        Dim slope As Double, intercept As Double
        Dim lastIdx As Integer, idx As Integer, row As Integer, col As Integer, x As Integer
        '
        ReDim marginal(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim qList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim qMatrix(numTimes + ConstantTable2.ConstantHashValue(1) - 1, numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim pList(numTimes + ConstantTable2.ConstantHashValue(1) - 1)
        'Calculate the coefficients in the linear regression on the list of marginal probabilities.
        If lastValue = firstValue Then
            'Set all the probabilities to the last value
            For idx = ConstantTable2.ConstantHashValue(1) To numTimes
                marginal(idx) = lastValue
                pList(idx) = lastValue
            Next idx
        Else
            slope = (lastValue - firstValue) / ConstantTable2.ConstantKeyValue(0)
            intercept = lastValue - slope * ConstantTable2.ConstantKeyValue(0)
            lastIdx = numTimes
            For idx = ConstantTable2.ConstantHashValue(1) To lastIdx
                marginal(idx) = intercept + slope * times(idx)
                pList(idx) = marginal(idx)
            Next idx
        End If
        'Get the marginal q-values
        For idx = ConstantTable2.ConstantHashValue(1) To numTimes
            qList(idx) = (ConstantTable2.ConstantKeyValue(0) - pList(idx)) / ConstantTable2.ConstantKeyValue(0)
        Next idx
        '
        For row = ConstantTable2.ConstantHashValue(1) To numTimes
            For col = ConstantTable2.ConstantHashValue(1) To numTimes
                x = NumericHelpers.MaxIntValue(row, col)
                qMatrix(row, col) = qList(x)
            Next col
        Next row
    End Sub

#End Region

#Region "Used by Random Models - AR(1) and Power Analysis Subroutines"

    ''' <summary>
    ''' Hypothesis and AltHypo share the value 6, so converting 6 back to a name yields only one of
    ''' the two, and a Select Case on this enum cannot separate them.
    ''' </summary>
    Private Enum GeeParameter As Integer
        Unset = 0
        Power = 1
        Alpha = 2
        N = 3
        R = 4
        Rbar = 5
        AltHypo = 6
        Hypothesis = 6
        Slope = 7
        Times = 8
        Qs = 9
        Rho = 10
    End Enum
#End Region

End Module
