''' <summary>
''' Computes the sample size and the power for comparing two groups' log-scale slopes over repeated
''' time points. Both compute routines take four endpoint means and draw a line on the log scale
''' from the first time to the last for each group. They turn that line back into per-time means,
''' take a correlation matrix from PanelCalculator.BuildRhoMatrix, and take Qi weights and a Qij
''' matrix from Determine_QMatrices_From_IMorMM, which picks one Compute_*_Q_Matrix helper by
''' Q.InType. The column readers copy spreadsheet columns into GEEColumnOfDataType records and
''' report failures through flag and message fields. Adjust_Value_By_Type shifts or scales a value
''' and puts a floor under results that are not positive.
''' </summary>
Module GeePowerHelpers
    ''' <summary>
    ''' Numbers the parameter kinds, with Unknown as 0 and the named kinds from 1 upward.
    ''' </summary>
    Private Enum ParameterKind As Integer
        Unknown = 0
        Power = 1
        Alpha = 2
        N = 3
        R = 4
        Beta = 5
        Gamma = 6
        Delta = 6
        Epsilon = 7
        Zeta = 8
        Eta = 9
        Theta = 10
        Iota = 11
        Kappa = 12
    End Enum
    ''' <summary>
    ''' Parses R1C1 as a range, keeps only the first column the parser returns, and copies that
    ''' column's first NumValues rows into ColData.Values as doubles. Every failure sets ErrFlag to
    ''' 1 and leaves at once, so Values may hold only the rows read before the bad one.
    ''' </summary>
    Private Sub Cnst_ColumnOfData(ByVal R1C1 As String, ByRef Spreadsheet As PASS_2025.SpreadsheetFrm, ByRef ColData As SampleSizeCalc.GEEColumnOfDataType)
        '******************************************************************************
        ' Reads the column named by R1C1 into Values.  Error checking is made
        ' here and it checks to be sure that the column read has been filled with data.
        ' ... ColNum = column number
        ' ... NumValues = number of values for this variable
        ' ... Values( ) = array to be filled
        ' ... ErrFlag = 0 (no error), 1(error)
        ' ... DataRangeFlag = 0 (no range restricions on the data); 1 (check the range of the data)
        Dim Column As Integer
        Dim t_Col() As Integer
        Dim LastRow As Integer
        ' The outputs are reset first, so a caller sees ErrFlag 0, an empty message and zero
        ' counts unless a later step changes them.
        ColData.ErrFlag = 0
        ColData.ErrMsg = ""
        ColData.ColNum = 0
        ColData.NumValues = 0
        ' LastRow is only an argument for the parser here; it is set again to the value count
        ' before the copy loop.
        LastRow = 1
        Call PageRangeParser.ParseRanges(LastRow, R1C1, Column, t_Col, Spreadsheet)
        ' A column count below 1 means the range named no column. ErrMsg stays empty in this case,
        ' and Cnst_JoinedColumnsOfData puts its own message in place of it.
        If Column < 1 Then
            ColData.ErrFlag = 1
            GoTo GetExit_ColData
        End If
        ' t_Col is read from index 1, so the parser's result is taken as 1-based.
        ColData.ColNum = t_Col(1)
        ColData.ColName = Spreadsheet._sheetData.ColumnNames(ColData.ColNum)
        ' The value count from the sheet sets how many rows are read; rows after it are never
        ' looked at.
        ColData.NumValues = SpreadsheetNative.GetNumDataFromCol(Spreadsheet, ColData.ColNum)
        If ColData.NumValues < 1 Then
            ColData.ErrMsg = StringTable.GetString(1837991)
            ColData.ErrFlag = 1
            GoTo GetExit_ColData
        End If
        '
        'Reserve and fill the data array starting with index 1.
        ReDim ColData.Values(ColData.NumValues)
        ' Holds one cell value at index 1 before it is converted.
        Dim tempString(1) As Object
        Dim R1C1t As SpreadFormats.ValueType
        R1C1t.VarNo = ColData.ColNum
        LastRow = ColData.NumValues
        ' Each cell goes through CDbl, so a cell value that CDbl cannot convert raises an
        ' exception here instead of setting ErrFlag.
        For Row As Integer = 1 To LastRow
            R1C1t.Row = Row
            tempString(1) = SpreadsheetNative.Value_From_R1C1(R1C1t, Spreadsheet)
            ColData.Values(Row) = CDbl(tempString(1))
            ' A value equal to constant table entry 9 is rejected as an error, and the read stops
            ' at that row.
            If ColData.Values(Row) = ConstantTable2.ConstantKeyValue(9) Then
                ColData.ErrMsg = StringTable.GetString(1836297)
                ColData.ErrFlag = 1
                GoTo GetExit_ColData
            End If
            ' The 0 to 1 check runs only when the caller set DataRangeFlag to 1 before the call;
            ' this method never sets or clears that flag.
            If ColData.DataRangeFlag = 1 Then
                If (ColData.Values(Row) > 1.0# Or ColData.Values(Row) < 0.0#) Then
                    ColData.ErrFlag = 1
                    ColData.ErrMsg = StringTable.GetString(1836389)
                    ' Leaving here ends the method just as the jump to GetExit_ColData does, with
                    ' the message for an out-of-range value.
                    Exit Sub
                End If
            End If
        Next Row
GetExit_ColData:
    End Sub
    ''' <summary>
    ''' Reads the two columns named by the first value of panel rows Row1 and Row2, checks both
    ''' against the 0 to 1 range, and requires them to have the same length. Failures set
    ''' AnyErrorFlag to 1 and AnyErrorMsg; this method never resets either, so a caller must clear
    ''' them before the call.
    ''' </summary>
    Private Sub Cnst_JoinedColumnsOfData(ByVal Row1 As Integer, ByVal Row2 As Integer, ByRef PanelObject() As PassStructures.PanelObjType, ByRef Col1Data As SampleSizeCalc.GEEColumnOfDataType, ByRef Col2Data As SampleSizeCalc.GEEColumnOfDataType, ByRef Spreadsheet As PASS_2025.SpreadsheetFrm, ByRef AnyErrorFlag As Integer, ByRef AnyErrorMsg As String)
        '        Read the two columns needed here and do the error checking.
        Dim Col1EStr As String
        Dim ColEStr As String
        ' Both range flags are set before reading, so Cnst_ColumnOfData rejects any value below 0
        ' or above 1 in either column.
        Col1Data.DataRangeFlag = 1
        Col2Data.DataRangeFlag = 1
        ' The panel text is trimmed and upper-cased, so " c1 " and "C1" name the same range.
        Col1EStr = UCase(Trim(CStr(PanelObject(Row1).ValueArray(0))))
        ColEStr = UCase(Trim(CStr(PanelObject(Row2).ValueArray(0))))
        '        GET FIRST COLUMN OF DATA.
        Call Cnst_ColumnOfData(Col1EStr, Spreadsheet, Col1Data)
        ' If the first column fails, the second is not read. The column's own ErrMsg stays in
        ' Col1Data, but AnyErrorMsg receives the general first-column message.
        If Col1Data.ErrFlag = 1 Then
            AnyErrorMsg = StringTable.GetString(1836419)
            AnyErrorFlag = 1
            GoTo GetExit_Joined
        End If
        Call Cnst_ColumnOfData(ColEStr, Spreadsheet, Col2Data)
        If Col2Data.ErrFlag = 1 Then
            AnyErrorMsg = StringTable.GetString(1836489)
            AnyErrorFlag = 1
            GoTo GetExit_Joined
        End If
        ' Columns of unequal length cannot be paired row by row; for example 5 rows against 6 rows
        ' stops here.
        If Col2Data.NumValues <> Col1Data.NumValues Then
            AnyErrorFlag = 1
            AnyErrorMsg = StringTable.GetString(1836578)
            GoTo GetExit_Joined
        End If
        ' The zero-length checks come after the length comparison, so when both columns are empty
        ' the first-column message is the one reported.
        If Col1Data.NumValues = 0 Then
            AnyErrorFlag = 1
            AnyErrorMsg = StringTable.GetString(1836627)
            GoTo GetExit_Joined
        End If
        If Col2Data.NumValues = 0 Then
            AnyErrorFlag = 1
            AnyErrorMsg = StringTable.GetString(1836705)
            GoTo GetExit_Joined
        End If
GetExit_Joined:
    End Sub
    ''' <summary>
    ''' Fills Q.Qi and Q.PmIndex (1-based, length M) and Q.Qij (M x M) according to Q.InType. For
    ''' types 2 to 6, Q.ImMm picks the IM inputs (0), the MM inputs (1) or a weighted blend of both
    ''' (2); any other ImMm value, or an InType outside 0 to 7, leaves Q unchanged. Times is used
    ''' only by types 2, 3 and 4.
    ''' </summary>
    Private Sub Determine_QMatrices_From_IMorMM(ByVal M As Integer, ByRef Times() As Double, ByRef Q As SampleSizeCalc.GeeQType)
        '****************************************************************
        ' These are the procedures to determine the M x M Q matricies. Determine the Q
        ' matrix for,
        ' Q matrix type 0  Default
        ' Q matrix type 1  One constant value
        ' Q matrix type 2  Exchangeable data
        ' Q matrix type 3  Separate R or N for each group
        ' Q matrix type 4  Varies data richly with time if input M values
        '                      are used.
        ' Q matrix type 5, 6  k groups
        ' Q matrix type 7  User-defined Q matrix
        '****************************************************************
        Dim N As Integer
        Dim N1 As Integer
        Dim i As Integer
        Select Case Q.InType
            Case 0
                ReDim Q.Qij(M, M)
                ReDim Q.PmIndex(M)
                ReDim Q.Qi(M)
                ' Types 0 and 1 also record ImMm as 1 as they fill the arrays.
                Q.ImMm = 1
                ' Type 0 gives every time the same weight: each Qi and each Qij is 1, and each
                ' PmIndex is 0.
                For N = 1 To M
                    Q.PmIndex(N) = 0.0#
                    Q.Qi(N) = 1.0#
                    For i = 1 To M
                        Q.Qij(N, i) = 1.0#
                    Next i
                Next N
                Exit Sub
            Case 1
                ReDim Q.Qij(M, M)
                ReDim Q.PmIndex(M)
                ReDim Q.Qi(M)
                Q.ImMm = 1
                ' Type 1 takes one constant: each PmIndex is QValue, and each Qi and every Qij
                ' entry, off the diagonal as well, is 1 - QValue. For example, QValue 0.2 gives
                ' 0.8 everywhere.
                For N = 1 To M
                    Q.PmIndex(N) = Q.QValue
                    Q.Qi(N) = 1.0# - (Q.QValue / 1.0#)
                    For N1 = 1 To M
                        Q.Qij(N, N1) = Q.Qi(N)
                    Next N1
                Next N
                Exit Sub
            Case 2
                Select Case Q.ImMm
                    Case 0
                        Call Compute_Exchangeable_Q_Matrix(M, Times, Q.FirstIM, Q.LastIM, Q.PMi_IM, Q.PmIndex, Q.Qi, Q.Qij)
                        Exit Sub
                    Case 1
                        Call Compute_Exchangeable_Q_Matrix_MM(M, Times, Q.FirstMM, Q.LastMM, Q.PMi_MM, Q.PmIndex, Q.Qi, Q.Qij)
                        Exit Sub
                    Case 2
                        ' The blend runs both helpers into local arrays; the helpers also
                        ' overwrite Q.PMi_IM and Q.PMi_MM through their PMvector argument.
                        Dim PMi0(), Qi0(), PMi1(), Qi1() As Double
                        Dim Qij0(,), Qij1(,) As Double
                        Call Compute_Exchangeable_Q_Matrix(M, Times, Q.FirstIM, Q.LastIM, Q.PMi_IM, PMi0, Qi0, Qij0)
                        ' Now get the MM information.
                        Call Compute_Exchangeable_Q_Matrix_MM(M, Times, Q.FirstMM, Q.LastMM, Q.PMi_MM, PMi1, Qi1, Qij1)
                        'Now use the groups vector to get the actual Q matrices.
                        ReDim Q.Qi(M)
                        ReDim Q.PmIndex(M)
                        Dim prop_in_ImpMeth_rel_to_MM As Double
                        ' With weight w, each entry becomes w*IM + (1-w)*MM. For example, w 0.25,
                        ' Qi0 0.9 and Qi1 0.7 give Qi 0.225 + 0.525 = 0.75, and PmIndex 0.25.
                        prop_in_ImpMeth_rel_to_MM = Q.Weight / 1.0#
                        For N1 = 1 To M
                            Q.Qi(N1) = prop_in_ImpMeth_rel_to_MM * Qi0(N1) + (1.0# - prop_in_ImpMeth_rel_to_MM) * Qi1(N1)
                            ' PmIndex is taken again as 1 minus the blended Qi, not as a blend of
                            ' the helpers' PMi arrays.
                            Q.PmIndex(N1) = (1.0# - Q.Qi(N1)) * 1.0#
                        Next N1
                        ReDim Q.Qij(M, M)
                        For N = 1 To M
                            For i = 1 To M
                                Q.Qij(N, i) = prop_in_ImpMeth_rel_to_MM * Qij0(N, i) + (1.0# - prop_in_ImpMeth_rel_to_MM) * Qij1(N, i)
                            Next i
                        Next N
                        Exit Sub
                End Select
            Case 3
                Select Case Q.ImMm
                    Case 0
                        ' Type 3 gives each time the value of the first listed time that is not
                        ' earlier than it (a step function), from the CMP column over the CTm
                        ' times.
                        Call Compute_Separate_Q_Matrix(M, Q.CMP_IM, Q.CTm_IM, Times, Q.PMi_IM, Q.PmIndex, Q.Qi, Q.Qij)
                        Exit Sub
                    Case 1
                        Call Compute_Separate_Q_Matrix(M, Q.CMP_MM, Q.CTm_MM, Times, Q.PMi_MM, Q.PmIndex, Q.Qi, Q.Qij)
                        Exit Sub
                    Case 2
                        Dim PMi0(), Qi0(), PMi1(), Qi1() As Double
                        Dim Qij0(,), Qij1(,) As Double
                        Dim tempInt1 As Integer
                        ' The IM and MM step functions are built on the same Times, so the two
                        ' results line up index by index for the blend below.
                        Call Compute_Separate_Q_Matrix(M, Q.CMP_IM, Q.CTm_IM, Times, Q.PMi_IM, PMi0, Qi0, Qij0)
                        ' Now get the MM information.
                        Call Compute_Separate_Q_Matrix(M, Q.CMP_MM, Q.CTm_MM, Times, Q.PMi_MM, PMi1, Qi1, Qij1)
                        'Now use the groups vector to get the actual Q matrices.
                        ReDim Q.Qi(M)
                        ReDim Q.PmIndex(M)
                        Dim prop_in_ImpMeth_rel_to_MM As Double
                        prop_in_ImpMeth_rel_to_MM = Q.Weight / 1.0#
                        For tempInt1 = 1 To M
                            Q.Qi(tempInt1) = prop_in_ImpMeth_rel_to_MM * Qi0(tempInt1) + (1.0# - prop_in_ImpMeth_rel_to_MM) * Qi1(tempInt1)
                            Q.PmIndex(tempInt1) = (1.0# - Q.Qi(tempInt1)) * 1.0#
                        Next tempInt1
                        ReDim Q.Qij(M, M)
                        For N = 1 To M
                            For i = 1 To M
                                Q.Qij(N, i) = prop_in_ImpMeth_rel_to_MM * Qij0(N, i) + (1.0# - prop_in_ImpMeth_rel_to_MM) * Qij1(N, i)
                            Next i
                        Next N
                        Exit Sub
                End Select
            Case 4
                Select Case Q.ImMm
                    Case 0
                        ' Type 4 interpolates the CMP values linearly between the CTm times.
                        Call Compute_IM_MM_Q_Matrix(M, Q.CMP_IM, Q.CTm_IM, Times, Q.PMi_IM, Q.PmIndex, Q.Qi, Q.Qij)
                        Exit Sub
                    Case 1
                        Call Compute_IM_MM_Q_Matrix(M, Q.CMP_MM, Q.CTm_MM, Times, Q.PMi_MM, Q.PmIndex, Q.Qi, Q.Qij)
                        Exit Sub
                    Case 2
                        Dim PMi0(), Qi0(), PMi1(), Qi1() As Double
                        Dim Qij0(,), Qij1(,) As Double
                        Dim tempsht As Integer
                        Call Compute_IM_MM_Q_Matrix(M, Q.CMP_IM, Q.CTm_IM, Times, Q.PMi_IM, PMi0, Qi0, Qij0)
                        ' Now get the MM information.
                        Call Compute_IM_MM_Q_Matrix(M, Q.CMP_MM, Q.CTm_MM, Times, Q.PMi_MM, PMi1, Qi1, Qij1)
                        'Now use the groups vector to get the actual Q matrices.
                        ReDim Q.Qi(M)
                        ReDim Q.PmIndex(M)
                        Dim prop_in_ImpMeth_rel_to_MM As Double
                        prop_in_ImpMeth_rel_to_MM = Q.Weight / 1.0#
                        For tempsht = 1 To M
                            Q.Qi(tempsht) = prop_in_ImpMeth_rel_to_MM * Qi0(tempsht) + (1.0# - prop_in_ImpMeth_rel_to_MM) * Qi1(tempsht)
                            Q.PmIndex(tempsht) = (1.0# - Q.Qi(tempsht)) * 1.0#
                        Next tempsht
                        ReDim Q.Qij(M, M)
                        For N = 1 To M
                            For i = 1 To M
                                Q.Qij(N, i) = prop_in_ImpMeth_rel_to_MM * Qij0(N, i) + (1.0# - prop_in_ImpMeth_rel_to_MM) * Qij1(N, i)
                            Next i
                        Next N
                        Exit Sub
                End Select
            Case 5
                Select Case Q.ImMm
                    Case 0
                        ' Type 5 takes one value per time from a list; the IM helper multiplies Qi
                        ' values off the diagonal, while the MM helper uses one Qi value per pair.
                        Call Compute_k_Group_Q_Matrix_IM(M, Q.NQiIMs, Q.PMi_IM, Q.PmIndex, Q.Qi, Q.Qij)
                        Exit Sub
                    Case 1
                        Call Compute_k_Group_Q_Matrix_MM(M, Q.NQiMMs, Q.PMi_MM, Q.PmIndex, Q.Qi, Q.Qij)
                        Exit Sub
                    Case 2
                        Dim PMi0(), Qi0(), PMi1(), Qi1() As Double
                        Dim Qij0(,), Qij1(,) As Double
                        Dim tempsht1 As Integer
                        Call Compute_k_Group_Q_Matrix_IM(M, Q.NQiIMs, Q.PMi_IM, PMi0, Qi0, Qij0)
                        Call Compute_k_Group_Q_Matrix_MM(M, Q.NQiMMs, Q.PMi_MM, PMi1, Qi1, Qij1)
                        'Now use the groups vector to get the actual Q matrices.
                        ReDim Q.Qi(M)
                        ReDim Q.PmIndex(M)
                        Dim prop_in_ImpMeth_rel_to_MM As Double
                        prop_in_ImpMeth_rel_to_MM = Q.Weight / 1.0#
                        For tempsht1 = 1 To M
                            Q.Qi(tempsht1) = prop_in_ImpMeth_rel_to_MM * Qi0(tempsht1) + (1.0# - prop_in_ImpMeth_rel_to_MM) * Qi1(tempsht1)
                            Q.PmIndex(tempsht1) = (1.0# - Q.Qi(tempsht1)) * 1.0#
                        Next tempsht1
                        ReDim Q.Qij(M, M)
                        For N = 1 To M
                            For i = 1 To M
                                Q.Qij(N, i) = prop_in_ImpMeth_rel_to_MM * Qij0(N, i) + (1.0# - prop_in_ImpMeth_rel_to_MM) * Qij1(N, i)
                            Next i
                        Next N
                        Exit Sub
                End Select
            Case 6
                Select Case Q.ImMm
                    Case 0
                        ' Types 5 and 6 run the same helpers with the same inputs, so they give
                        ' the same result.
                        Call Compute_k_Group_Q_Matrix_IM(M, Q.NQiIMs, Q.PMi_IM, Q.PmIndex, Q.Qi, Q.Qij)
                        Exit Sub
                    Case 1
                        Call Compute_k_Group_Q_Matrix_MM(M, Q.NQiMMs, Q.PMi_MM, Q.PmIndex, Q.Qi, Q.Qij)
                        Exit Sub
                    Case 2
                        Dim PMi0(), Qi0(), PMi1(), Qi1() As Double
                        Dim Qij0(,), Qij1(,) As Double
                        Dim tempsht2 As Integer
                        Call Compute_k_Group_Q_Matrix_IM(M, Q.NQiIMs, Q.PMi_IM, PMi0, Qi0, Qij0)
                        Call Compute_k_Group_Q_Matrix_MM(M, Q.NQiMMs, Q.PMi_MM, PMi1, Qi1, Qij1)
                        'Now use the groups vector to get the actual Q matrices.
                        ReDim Q.Qi(M)
                        ReDim Q.PmIndex(M)
                        Dim prop_in_ImpMeth_rel_to_MM As Double
                        prop_in_ImpMeth_rel_to_MM = Q.Weight / 1.0#
                        For tempsht2 = 1 To M
                            Q.Qi(tempsht2) = prop_in_ImpMeth_rel_to_MM * Qi0(tempsht2) + (1.0# - prop_in_ImpMeth_rel_to_MM) * Qi1(tempsht2)
                            Q.PmIndex(tempsht2) = (1.0# - Q.Qi(tempsht2)) * 1.0#
                        Next tempsht2
                        ReDim Q.Qij(M, M)
                        For N = 1 To M
                            For i = 1 To M
                                Q.Qij(N, i) = prop_in_ImpMeth_rel_to_MM * Qij0(N, i) + (1.0# - prop_in_ImpMeth_rel_to_MM) * Qij1(N, i)
                            Next i
                        Next N
                        Exit Sub
                End Select
            ' Type 7 keeps the Qij already in Q and reads only its diagonal. Qij must therefore be
            ' filled and sized at least M x M before the call, or the index goes out of range.
            Case 7
                'User-defined: the Qi's are the diagonal of the Q matrix.
                ReDim Q.Qi(M)
                ReDim Q.PmIndex(M)
                For i = 1 To M
                    Q.Qi(i) = Q.Qij(i, i)
                    Q.PmIndex(i) = (1.0# - Q.Qi(i)) * 1.0#
                Next i
        End Select
    End Sub
    ''' <summary>
    ''' Builds one value per time in PMi from FirstValue and LastValue, sets Qi = 1 - PMi, and fills
    ''' Qij with Qi on the diagonal and Qi(N)*Qi(N1) off it. Times must hold at least M entries from
    ''' index 1.
    ''' </summary>
    Private Sub Compute_Exchangeable_Q_Matrix(ByVal M As Integer, ByRef Times() As Double, ByRef FirstValue As Double, ByRef LastValue As Double, ByRef PMvector() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij As Double(,))
        '****************************************************************
        ' These are the procedures to finish the Q matrix for,
        ' Q matrix type 2  Exchangeable data
        '****************************************************************
        Dim N, N1 As Integer
        Dim Slope, Intercept As Double
        ' All four outputs are reallocated here, so any arrays passed in are replaced and handed
        ' back through ByRef.
        ReDim PMvector(M)
        ReDim Qi(M)
        ReDim Qij(M, M)
        ReDim PMi(M)
        ' Equal endpoints give every time the same value without reading Times.
        If LastValue = FirstValue Then
            For N = 1 To M
                PMvector(N) = LastValue
                PMi(N) = LastValue
            Next N
        Else
            ' Slope is LastValue - FirstValue and the intercept is LastValue - Slope, so PMi(N) =
            ' Intercept + Slope*Times(N). For example, First 0.1, Last 0.3 and times 1 and 2 give
            ' slope 0.2, intercept 0.1 and values 0.3 and 0.5.
            Slope = (LastValue - FirstValue) / 1.0#
            Intercept = LastValue - Slope * 1.0#
            For N = 1 To M
                PMvector(N) = Intercept + Slope * Times(N)
                PMi(N) = PMvector(N)
            Next N
        End If
        For N = 1 To M
            Qi(N) = (1.0# - PMi(N)) / 1.0#
        Next N
        ' Return from here with the Q matrix.
        For N = 1 To M
            For N1 = 1 To M
                If N = N1 Then
                    Qij(N, N1) = Qi(N)
                Else
                    Qij(N, N1) = Qi(N) * Qi(N1)
                End If
            Next N1
        Next N
    End Sub
    ''' <summary>
    ''' Builds PMi and Qi exactly as Compute_Exchangeable_Q_Matrix does, but each Qij entry is a
    ''' single Qi taken at the index NumericHelpers.MaxIntValue returns for the pair (N, N1), not a
    ''' product of two Qi values.
    ''' </summary>
    Private Sub Compute_Exchangeable_Q_Matrix_MM(ByVal M As Integer, ByRef Times() As Double, ByRef FirstValue As Double, ByRef LastValue As Double, ByRef PMvector() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij As Double(,))
        Dim N, N1 As Integer
        Dim Slope, Intercept As Double
        ReDim PMvector(M)
        ReDim Qi(M)
        ReDim Qij(M, M)
        ReDim PMi(M)
        If LastValue = FirstValue Then
            For N = 1 To M
                PMvector(N) = LastValue
                PMi(N) = LastValue
            Next N
        Else
            Slope = (LastValue - FirstValue) / 1.0#
            Intercept = LastValue - Slope * 1.0#
            For N = 1 To M
                PMvector(N) = Intercept + Slope * Times(N)
                PMi(N) = PMvector(N)
            Next N
        End If
        For N = 1 To M
            Qi(N) = (1.0# - PMi(N)) / 1.0#
        Next N
        For N = 1 To M
            For N1 = 1 To M
                ' On the diagonal both indices are equal, so Qij(N, N) is Qi(N), as in the
                ' exchangeable version.
                Qij(N, N1) = Qi(NumericHelpers.MaxIntValue(N, N1))
            Next N1
        Next N
    End Sub
    ''' <summary>
    ''' Assigns each time the CoVariableTimes value of the first listed Dtimes entry that is not
    ''' earlier than it, then fills Qij as Qi on the diagonal and products off it. CoVariableTimes
    ''' must hold at least as many values as Dtimes, and Dtimes should be ascending so that the
    ''' first match is the nearest later time.
    ''' </summary>
    Private Sub Compute_Separate_Q_Matrix(ByVal M As Integer, ByRef CoVariableTimes As SampleSizeCalc.GEEColumnOfDataType, ByRef Dtimes As SampleSizeCalc.GEEColumnOfDataType, ByRef Times() As Double, ByRef PMvector() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij As Double(,))
        '=============================================================================================
        ' Q matrix type 3  Separate R or N for each group
        ' For each time the value of the first listed time that is not earlier is used.
        '=============================================================================================
        Dim N, TimeIndex, row, col As Integer
        ReDim PMvector(M)
        ReDim Qi(M)
        ReDim Qij(M, M)
        ReDim PMi(M)
        For N = 1 To M
            ' For example, Dtimes 2, 5, 9 with values 0.1, 0.2, 0.3 give time 3 the value 0.2 and
            ' time 5 the value 0.2. A time after 9 matches nothing, so PMi stays 0 and Qi becomes
            ' 1.
            For TimeIndex = 1 To Dtimes.NumValues
                If Times(N) <= Dtimes.Values(TimeIndex) Then
                    PMi(N) = CoVariableTimes.Values(TimeIndex)
                    PMvector(N) = PMi(N)
                    Exit For
                End If
            Next TimeIndex
        Next N
        For N = 1 To M
            Qi(N) = 1.0# - PMi(N)
        Next N
        For row = 1 To M
            For col = 1 To M
                If row = col Then
                    Qij(row, col) = Qi(row)
                Else
                    Qij(row, col) = Qi(row) * Qi(col)
                End If
            Next col
        Next row
    End Sub
    ''' <summary>
    ''' Interpolates a value linearly for each time inside the first interval of Dtimes that
    ''' contains it, then fills Qij as Qi on the diagonal and products off it. A time outside every
    ''' interval, or every time when fewer than two Dtimes are given, keeps PMi 0 and so gets Qi 1.
    ''' </summary>
    Private Sub Compute_IM_MM_Q_Matrix(ByVal M As Integer, ByRef CoVariableTimes As SampleSizeCalc.GEEColumnOfDataType, ByRef Dtimes As SampleSizeCalc.GEEColumnOfDataType, ByRef Times() As Double, ByRef PMvector() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij As Double(,))
        '****************************************************************
        ' These are the procdures to continue with Q Matrix computations below as,
        ' Q matrix type 4  Varies data richly with time if input M values
        '                      are used.
        ' The values are interpolated linearly between the listed times.
        '****************************************************************
        Dim N, TimeIndex, row, col As Integer
        Dim Rise, Run, Slope, Intercept As Double
        ReDim PMvector(M)
        ReDim Qi(M)
        ReDim Qij(M, M)
        ReDim PMi(M)
        For N = 1 To M
            For TimeIndex = 1 To Dtimes.NumValues - 1
                ' A time equal to a shared boundary is caught by the earlier interval; both
                ' intervals give the same value there.
                If Dtimes.Values(TimeIndex) <= Times(N) AndAlso Times(N) <= Dtimes.Values(TimeIndex + 1) Then
                    Rise = CoVariableTimes.Values(TimeIndex + 1) - CoVariableTimes.Values(TimeIndex)
                    Run = Dtimes.Values(TimeIndex + 1) - Dtimes.Values(TimeIndex)
                    ' Two equal listed times give a run of 0; the slope is then 0, so the value is
                    ' the left point's value.
                    If Run <> 0.0# Then
                        Slope = Rise / Run
                    Else
                        Slope = 0.0#
                    End If
                    ' For example, Dtimes 2 and 6 with values 0.2 and 0.4 give slope 0.05 and
                    ' intercept 0.1, so time 3 gets 0.25.
                    Intercept = CoVariableTimes.Values(TimeIndex) - Slope * Dtimes.Values(TimeIndex)
                    PMi(N) = Intercept + Slope * Times(N)
                    PMvector(N) = PMi(N)
                    Exit For
                End If
            Next TimeIndex
        Next N
        For N = 1 To M
            Qi(N) = 1.0# - PMi(N)
        Next N
        For row = 1 To M
            For col = 1 To M
                If row = col Then
                    Qij(row, col) = Qi(row)
                Else
                    Qij(row, col) = Qi(row) * Qi(col)
                End If
            Next col
        Next row
    End Sub
    ''' <summary>
    ''' Takes the first Num_Q_Mi_Vects entries of Q_Mi_Vect as one value per time and repeats the
    ''' last entry for later times. Qi is 1 minus that value, with products off the diagonal of Qij.
    ''' </summary>
    Private Sub Compute_k_Group_Q_Matrix_IM(ByVal M As Integer, ByRef Num_Q_Mi_Vects As Integer, ByRef Q_Mi_Vect() As Double, ByRef P_Mvects() As Double, ByRef Qi() As Double, ByRef Qij As Double(,))
        Dim row, col As Integer
        ReDim Qi(M)
        ReDim Qij(M, M)
        ReDim P_Mvects(M)
        ' Translate this Q_Mi_Vect which is in terms of being in state M to
        ' the probability of being in state m, i.e. having 'R'.
        For row = 1 To M
            ' For example, Num 2, vector 0.1 and 0.2, and M 4 give 0.1, 0.2, 0.2, 0.2.
            If row <= Num_Q_Mi_Vects Then
                P_Mvects(row) = Q_Mi_Vect(row)
            Else
                P_Mvects(row) = Q_Mi_Vect(Num_Q_Mi_Vects)
            End If
            Qi(row) = (1.0# - P_Mvects(row)) / 1.0#
        Next row
        For row = 1 To M
            For col = 1 To M
                If row = col Then
                    Qij(row, col) = Qi(row)
                Else
                    Qij(row, col) = Qi(row) * Qi(col)
                End If
            Next col
        Next row
    End Sub
    ''' <summary>
    ''' Extends the list the same way as the IM version, but each Qij entry is the single Qi at the
    ''' index NumericHelpers.MaxIntValue returns for the pair.
    ''' </summary>
    Private Sub Compute_k_Group_Q_Matrix_MM(ByVal M As Integer, ByRef Num_Q_Mi_Vects As Integer, ByRef Q_Mi_Vect() As Double, ByRef P_Mvects() As Double, ByRef Qi() As Double, ByRef Qij As Double(,))
        Dim row, col, LaterIndex As Integer
        ReDim Qi(M)
        ReDim Qij(M, M)
        ReDim P_Mvects(M)
        ' Translate this Q_Mi_Vect which is in terms of being in state M to
        ' the probability of being in state m, i.e. having 'R'.
        For row = 1 To M
            If row <= Num_Q_Mi_Vects Then
                P_Mvects(row) = Q_Mi_Vect(row)
            Else
                P_Mvects(row) = Q_Mi_Vect(Num_Q_Mi_Vects)
            End If
            Qi(row) = 1.0# - P_Mvects(row)
        Next row
        For row = 1 To M
            For col = 1 To M
                LaterIndex = NumericHelpers.MaxIntValue(row, col)
                Qij(row, col) = Qi(LaterIndex)
            Next col
        Next row
    End Sub
    ''' <summary>
    ''' Finds the power from CntDetail.N, the four endpoint means, the times, the correlation and
    ''' the Q weights. Power is set at the end from ActualPower on every path that reaches the
    ''' label, so a failed check leaves the value preset from constant table entry 9. An error from
    ''' BuildRhoMatrix sets ErrFlag and leaves both power fields unchanged.
    ''' </summary>
    Private Sub Compute_Power_GEE_Repeated_Groups(ByRef CntDetail As SampleSizeCalc.GEECntDetailType)
        '*************************************************************************
        ' Compute power for this 2 group test. Here we will assume a Binomial data
        ' type, Binary, variance function with exchangeable correlation structure for
        ' the QMatrix here if it is not assigned by the user.
        ' Approximate formula for 2 groups, i.e.,
        '
        ' Ss = (Sa + Sb)2 (za/2 + zb)2 / D2  (Eq. 1 for Ss)
        '
        ' za/2 = Qinv(1 - Sig_Level/(1 + Alt))
        '*************************************************************************
        Dim zalphahalfsided As Double
        ' With AltHypo 1 the quantile is taken at 1 - Alpha/2; with 0 it is taken at 1 - Alpha.
        ' For example, Alpha 0.05 and AltHypo 1 give 0.975, whose standard normal quantile is
        ' about 1.96.
        zalphahalfsided = 1.0# - CntDetail.Alpha / (CntDetail.AltHypo + 1)
        Dim Qinv_1_minus_siglevel_div_1_plus_alt As Double
        Qinv_1_minus_siglevel_div_1_plus_alt = ApproximationMath.StandardNormalQuantile(zalphahalfsided)
        Dim N1 As Double
        Dim Gamma1_0, Gamma2_0, Gamma1_1, Gamma2_1 As Double
        Dim Tm_min, Tm_max As Double
        N1 = CntDetail.N
        ' Each group's line runs from (Tm_min, log U_0) to (Tm_max, log U_1), so U10 and U11 are
        ' group 1's means at the first and last times, and U20 and U21 are group 2's.
        Gamma1_0 = GET_SLOPE_STUFF_FOR_LOG_LINK(CntDetail.U10)
        Gamma2_0 = GET_SLOPE_STUFF_FOR_LOG_LINK(CntDetail.U20)
        Gamma1_1 = GET_SLOPE_STUFF_FOR_LOG_LINK(CntDetail.U11)
        Gamma2_1 = GET_SLOPE_STUFF_FOR_LOG_LINK(CntDetail.U21)
        ' The first and last entries of Times are used as the end points, so Times must be in
        ' ascending order. A first time not below the last is widened by i10 so that the span is
        ' not zero.
        Tm_min = CntDetail.Tm.Times(1)
        Tm_max = CntDetail.Tm.Times(CntDetail.Tm.M)
        If Tm_min >= Tm_max Then
            Tm_max = Tm_min + CntDetail.i10
        End If
        ' For example, U10 2, U11 4 and times 0 to 2 give Slope1 = ln 2 / 2, about 0.347, and
        ' Intercept1 = ln 2.
        CntDetail.Slope1 = (Gamma1_1 - Gamma1_0) / (Tm_max - Tm_min)
        CntDetail.Slope2 = (Gamma2_1 - Gamma2_0) / (Tm_max - Tm_min)
        CntDetail.Intercept1 = Gamma1_0 - CntDetail.Slope1 * Tm_min
        CntDetail.Intercept2 = Gamma2_0 - CntDetail.Slope2 * Tm_min
        CntDetail.DiffSlope = CntDetail.Slope1 - CntDetail.Slope2
        'Compute U's with the slopes.
        Dim Ncnt As Integer
        ReDim CntDetail.U1(CntDetail.Tm.M)
        ReDim CntDetail.U2(CntDetail.Tm.M)
        Dim NumTimes As Integer
        NumTimes = CntDetail.Tm.M
        'Get U's at the time points.
        For Ncnt = 1 To NumTimes
            ' Exp returns each line to the mean scale, so U1 at the first time equals U10 whenever
            ' U10 is positive.
            CntDetail.U1(Ncnt) = CntDetail.Intercept1 + CntDetail.Slope1 * CntDetail.Tm.Times(Ncnt)
            CntDetail.U2(Ncnt) = CntDetail.Intercept2 + CntDetail.Slope2 * CntDetail.Tm.Times(Ncnt)
            CntDetail.U1(Ncnt) = Math.Exp(CntDetail.U1(Ncnt))
            CntDetail.U2(Ncnt) = Math.Exp(CntDetail.U2(Ncnt))
        Next Ncnt
        '     Now compute the variance of the slope.
        'Get the rho matrix first.
        Call PanelCalculator.BuildRhoMatrix(CntDetail.Tm, CntDetail.Rhoo)
        ' The correlation error is copied to the caller's fields, and the method returns before
        ' any Q matrix is built.
        If CntDetail.Rhoo.ErrFlag = 1 Then
            CntDetail.ErrFlag = 1
            CntDetail.ErrMsg = CntDetail.Rhoo.ErrMsg
            Exit Sub
        End If
        '    Get the Qi's and Qij's.
        Call Determine_QMatrices_From_IMorMM(CntDetail.Tm.M, CntDetail.Tm.Times, CntDetail.Qs)
        ' Indices 1 and 2 hold each group's mean time weighted by U*Qi; index 0 is unused. A zero
        ' total weight gives a mean time of 0.
        Dim AvgTimes(2) As Double
        Dim FiTi, Fi, Fi2Ti, Fi2 As Double
        FiTi = 0.0#
        Fi = 0.0#
        Fi2Ti = 0.0#
        Fi2 = 0.0#
        Dim tempWgt, tempWgt2 As Double
        For Ncnt = 1 To CntDetail.Tm.M
            tempWgt = CntDetail.U1(Ncnt) * CntDetail.Qs.Qi(Ncnt)
            tempWgt2 = CntDetail.U2(Ncnt) * CntDetail.Qs.Qi(Ncnt)
            FiTi = FiTi + tempWgt * CntDetail.Tm.Times(Ncnt)
            Fi = Fi + tempWgt
            Fi2Ti = Fi2Ti + tempWgt2 * CntDetail.Tm.Times(Ncnt)
            Fi2 = Fi2 + tempWgt2
        Next Ncnt
        If Fi <> 0.0# Then
            AvgTimes(1) = FiTi / Fi
        Else
            AvgTimes(1) = 0.0#
        End If
        If Fi2 <> 0.0# Then
            AvgTimes(2) = Fi2Ti / Fi2
        Else
            AvgTimes(2) = 0.0#
        End If
        Dim SumSq1, SumSq2 As Double
        SumSq1 = 0.0#
        SumSq2 = 0.0#
        For Ncnt = 1 To CntDetail.Tm.M
            ' SumSq is the sum over times of Qi*U*(t - mean time) squared for each group, a
            ' weighted spread of the times.
            SumSq1 = SumSq1 + CntDetail.Qs.Qi(Ncnt) * CntDetail.U1(Ncnt) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(1)) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(1))
            SumSq2 = SumSq2 + CntDetail.Qs.Qi(Ncnt) * CntDetail.U2(Ncnt) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(2)) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(2))
        Next Ncnt
        'Now do pairwise combinations with if test here TS<>T(S)
        Dim FI2S As Double
        FI2S = 0.0#
        Dim FI2TS As Double
        FI2TS = 0.0#
        Dim TS, TS1, TRS, TRS1 As Double
        Dim Ncnt2 As Integer
        ' The cross terms add Qij*rho*sqrt(U_s)(t_s - mean)*sqrt(U_t)(t_t - mean) over ordered
        ' pairs s not equal to t, so each unordered pair is counted twice.
        For Ncnt = 1 To CntDetail.Tm.M
            TS = Math.Sqrt(CntDetail.U1(Ncnt)) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(1))
            TS1 = Math.Sqrt(CntDetail.U2(Ncnt)) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(2))
            For Ncnt2 = 1 To CntDetail.Tm.M
                If Ncnt <> Ncnt2 Then
                    TRS = Math.Sqrt(CntDetail.U1(Ncnt2)) * (CntDetail.Tm.Times(Ncnt2) - AvgTimes(1))
                    TRS1 = Math.Sqrt(CntDetail.U2(Ncnt2)) * (CntDetail.Tm.Times(Ncnt2) - AvgTimes(2))
                    FI2S = FI2S + CntDetail.Qs.Qij(Ncnt, Ncnt2) * TS * TRS * CntDetail.Rhoo.RhoMat(Ncnt, Ncnt2)
                    FI2TS = FI2TS + CntDetail.Qs.Qij(Ncnt, Ncnt2) * TS1 * TRS1 * CntDetail.Rhoo.RhoMat(Ncnt, Ncnt2)
                End If
            Next Ncnt2
        Next Ncnt
        Dim V1, V2 As Double
        ' Dividing by SumSq squared below gives num11 = (SumSq1 + FI2S) / SumSq1^2, and likewise
        ' num12 for group 2.
        V1 = (SumSq1 * SumSq1)
        V2 = (SumSq2 * SumSq2)
        ' The preset stays in place for the non-positive checks and when DenomTemp is not
        ' positive.
        CntDetail.ActualPower = ConstantTable2.ConstantKeyValue(9)
        If Not ((V1 > 0.0#) And (V2 > 0.0#)) Then GoTo GetActualPow_Bad
        'Use the estimate of the variance here for a test.
        Dim num11, num12 As Double
        num11 = (SumSq1 + FI2S) / V1
        num12 = (SumSq2 + FI2TS) / V2
        Dim r, Rtemp As Double
        r = CntDetail.Rbar
        Rtemp = 1.0# - r
        ' Rbar must lie strictly between 0 and 1; it divides group 1's variance term and 1 - Rbar
        ' divides group 2's.
        If Not ((r > 0.0#) And (Rtemp > 0.0#)) Then GoTo GetActualPow_Bad
        Dim SS, DenomTemp As Double
        Dim altpower As Double
        ' Power inverts the sample size formula: z = sqrt(N * DiffSlope^2 / (num11/r + num12/(1 -
        ' r))) minus the critical value, which StandardNormalCdf then turns into the power.
        SS = (N1 * CntDetail.DiffSlope * CntDetail.DiffSlope)
        DenomTemp = (num11 / r + num12 / Rtemp)
        If DenomTemp > 0.0# Then
            ' For example, SS/DenomTemp 16 gives sqrt 4 - 1.96 = 2.04, and StandardNormalCdf of
            ' that is about 0.979.
            altpower = Math.Sqrt(Math.Abs(SS / DenomTemp)) - Qinv_1_minus_siglevel_div_1_plus_alt
            CntDetail.ActualPower = ApproximationMath.StandardNormalCdf(altpower)
        End If
GetActualPow_Bad:
        ' Power always takes the value held in ActualPower, whether it was computed or preset.
        CntDetail.Power = CntDetail.ActualPower
    End Sub
    ''' <summary>
    ''' Takes the natural log of X. Zero or negative X is replaced by constant table entry 45, so
    ''' Math.Log does not return negative infinity or NaN.
    ''' </summary>
    Private Function GET_SLOPE_STUFF_FOR_LOG_LINK(ByVal X As Double) As Double
        Dim Temp_Result_For_Slope_Stuf As Double
        Temp_Result_For_Slope_Stuf = 0.0#
        If (X <= 0.0#) Then
            Temp_Result_For_Slope_Stuf = Math.Log(ConstantTable2.ConstantKeyValue(45))
        Else
            Temp_Result_For_Slope_Stuf = Math.Log(X)
        End If
        Return Temp_Result_For_Slope_Stuf
    End Function
    ''' <summary>
    ''' Solves the same variance terms as the power routine for N, then finds the power reached with
    ''' the rounded-up N. On a failed check, N, NExact and ActualPower keep their earlier values and
    ''' ErrFlag is not set; only an error from BuildRhoMatrix sets ErrFlag.
    ''' </summary>
    Private Sub Compute_N_GEE_Repeated_Groups(ByRef CntDetail As SampleSizeCalc.GEECntDetailType)
        '*************************************************************************
        ' Compute N for this test. Here we will assume a Binomial data
        ' type, Binary, variance function with exchangeable correlation structure for
        ' the QMatrix here if it is not assigned by the user.
        ' Approximate formula for 2 groups, i.e.,
        '
        ' Ss = (Sa + Sb)2 (za/2 + zb)2 / D2  (Eq. 1 for Ss)
        '
        ' za/2 = Qinv(1 - Sig_Level/(1 + Alt))
        ' zb   = Qinv(Power)
        '*************************************************************************
        Dim zalphahalfsided As Double
        zalphahalfsided = 1.0# - CntDetail.Alpha / (CntDetail.AltHypo + 1)
        Dim Qinv_1_minus_siglevel_div_1_plus_alt As Double
        Qinv_1_minus_siglevel_div_1_plus_alt = ApproximationMath.StandardNormalQuantile(zalphahalfsided)
        Dim Qinv_PWR As Double
        ' The power quantile is taken before any validation, so a Power outside 0 to 1 reaches
        ' StandardNormalQuantile unchecked here.
        Qinv_PWR = ApproximationMath.StandardNormalQuantile(CntDetail.Power)
        'Also compute the slopes with the givens.
        Dim Gamma1_0, Gamma2_0, Gamma1_1, Gamma2_1 As Double
        Dim Tm_min, Tm_max As Double
        Gamma1_0 = GET_SLOPE_STUFF_FOR_LOG_LINK(CntDetail.U10)
        Gamma2_0 = GET_SLOPE_STUFF_FOR_LOG_LINK(CntDetail.U20)
        Gamma1_1 = GET_SLOPE_STUFF_FOR_LOG_LINK(CntDetail.U11)
        Gamma2_1 = GET_SLOPE_STUFF_FOR_LOG_LINK(CntDetail.U21)
        Tm_min = CntDetail.Tm.Times(1)
        Tm_max = CntDetail.Tm.Times(CntDetail.Tm.M)
        If Tm_min >= Tm_max Then
            Tm_max = Tm_min + CntDetail.i10
        End If
        CntDetail.Slope1 = (Gamma1_1 - Gamma1_0) / (Tm_max - Tm_min)
        CntDetail.Slope2 = (Gamma2_1 - Gamma2_0) / (Tm_max - Tm_min)
        'Compute Intercepts here.
        CntDetail.Intercept1 = Gamma1_0 - CntDetail.Slope1 * Tm_min
        CntDetail.Intercept2 = Gamma2_0 - CntDetail.Slope2 * Tm_min
        CntDetail.DiffSlope = CntDetail.Slope1 - CntDetail.Slope2
        'Compute U's with the slopes.
        Dim Ncnt As Integer
        ReDim CntDetail.U1(CntDetail.Tm.M)
        ReDim CntDetail.U2(CntDetail.Tm.M)
        Dim NumTimes As Integer
        NumTimes = CntDetail.Tm.M
        'Get U's at the time points.
        For Ncnt = 1 To NumTimes
            CntDetail.U1(Ncnt) = CntDetail.Intercept1 + CntDetail.Slope1 * CntDetail.Tm.Times(Ncnt)
            CntDetail.U2(Ncnt) = CntDetail.Intercept2 + CntDetail.Slope2 * CntDetail.Tm.Times(Ncnt)
            CntDetail.U1(Ncnt) = Math.Exp(CntDetail.U1(Ncnt))
            CntDetail.U2(Ncnt) = Math.Exp(CntDetail.U2(Ncnt))
        Next Ncnt
        '     Now compute the variance of the slope.
        'Get the rho matrix first.
        Call PanelCalculator.BuildRhoMatrix(CntDetail.Tm, CntDetail.Rhoo)
        ' Here too an error from BuildRhoMatrix ends the call before N is touched.
        If CntDetail.Rhoo.ErrFlag = 1 Then
            CntDetail.ErrFlag = 1
            CntDetail.ErrMsg = CntDetail.Rhoo.ErrMsg
            Exit Sub
        End If
        '    Get the Qi's and Qij's.
        Call Determine_QMatrices_From_IMorMM(CntDetail.Tm.M, CntDetail.Tm.Times, CntDetail.Qs)
        Dim AvgTimes(2) As Double
        Dim FiTi, Fi, Fi2Ti, Fi2 As Double
        FiTi = 0.0#
        Fi = 0.0#
        Fi2Ti = 0.0#
        Fi2 = 0.0#
        Dim tempWgt, tempWgt2 As Double
        For Ncnt = 1 To CntDetail.Tm.M
            tempWgt = CntDetail.U1(Ncnt) * CntDetail.Qs.Qi(Ncnt)
            tempWgt2 = CntDetail.U2(Ncnt) * CntDetail.Qs.Qi(Ncnt)
            FiTi = FiTi + tempWgt * CntDetail.Tm.Times(Ncnt)
            Fi = Fi + tempWgt
            Fi2Ti = Fi2Ti + tempWgt2 * CntDetail.Tm.Times(Ncnt)
            Fi2 = Fi2 + tempWgt2
        Next Ncnt
        If Fi <> 0.0# Then
            AvgTimes(1) = FiTi / Fi
        Else
            AvgTimes(1) = 0.0#
        End If
        If Fi2 <> 0.0# Then
            AvgTimes(2) = Fi2Ti / Fi2
        Else
            AvgTimes(2) = 0.0#
        End If
        Dim SumSq1, SumSq2 As Double
        SumSq1 = 0.0#
        SumSq2 = 0.0#
        For Ncnt = 1 To CntDetail.Tm.M
            SumSq1 = SumSq1 + CntDetail.Qs.Qi(Ncnt) * CntDetail.U1(Ncnt) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(1)) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(1))
            SumSq2 = SumSq2 + CntDetail.Qs.Qi(Ncnt) * CntDetail.U2(Ncnt) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(2)) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(2))
        Next Ncnt
        'Now do pairwise combinations with if test here TS<>T(S)
        Dim FI2S As Double
        FI2S = 0.0#
        Dim FI2TS As Double
        FI2TS = 0.0#
        Dim TS, TS1, TRS, TRS1 As Double
        Dim temp1, temp2 As Double
        Dim Ncnt2 As Integer
        For Ncnt = 1 To CntDetail.Tm.M
            TS = Math.Sqrt(CntDetail.U1(Ncnt)) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(1))
            TS1 = Math.Sqrt(CntDetail.U2(Ncnt)) * (CntDetail.Tm.Times(Ncnt) - AvgTimes(2))
            For Ncnt2 = 1 To CntDetail.Tm.M
                If Ncnt <> Ncnt2 Then
                    TRS = Math.Sqrt(CntDetail.U1(Ncnt2)) * (CntDetail.Tm.Times(Ncnt2) - AvgTimes(1))
                    TRS1 = Math.Sqrt(CntDetail.U2(Ncnt2)) * (CntDetail.Tm.Times(Ncnt2) - AvgTimes(2))
                    ' Each ordered pair's term is collected in temp1 and temp2 and then added; the
                    ' sum is the same as the inline form in the power routine.
                    temp1 = CntDetail.Qs.Qij(Ncnt, Ncnt2) * TS * TRS * CntDetail.Rhoo.RhoMat(Ncnt, Ncnt2)
                    temp2 = CntDetail.Qs.Qij(Ncnt, Ncnt2) * TS1 * TRS1 * CntDetail.Rhoo.RhoMat(Ncnt, Ncnt2)
                    FI2S = FI2S + temp1
                    FI2TS = FI2TS + temp2
                End If
            Next Ncnt2
        Next Ncnt
        Dim V1, V2 As Double
        V1 = (SumSq1 * SumSq1)
        V2 = (SumSq2 * SumSq2)
        If Not ((V1 > 0.0#) And (V2 > 0.0#)) Then GoTo GetNERROR_GEEREP
        'Use the estimate of the variance here for a test.
        Dim num11, num12 As Double
        num11 = (SumSq1 + FI2S) / V1
        num12 = (SumSq2 + FI2TS) / V2
        Dim Numerator, r, Rtemp, DenomTemp As Double
        r = CntDetail.Rbar
        Rtemp = 1.0# - r
        If Not ((r > 0.0#) And (Rtemp > 0.0#)) Then GoTo GetNERROR_GEEREP
        ' N = (z_alpha + z_power)^2 * (num11/r + num12/(1 - r)) / DiffSlope^2. For example, 1.96
        ' and 0.8416 sum to 2.8016, which squares to 7.849; with a variance term of 2 and
        ' DiffSlope 0.5 this gives 15.70 / 0.25 = 62.8.
        Numerator = (Qinv_1_minus_siglevel_div_1_plus_alt + Qinv_PWR) * (Qinv_1_minus_siglevel_div_1_plus_alt + Qinv_PWR) * (num11 / r + num12 / Rtemp)
        DenomTemp = (CntDetail.DiffSlope * CntDetail.DiffSlope)
        ' Equal slopes make DiffSlope zero, so no N can be found and the method leaves without an
        ' answer.
        If Not (DenomTemp > 0.0#) Then GoTo GetNERROR_GEEREP
        CntDetail.NExact = Numerator / DenomTemp
        ' Math.Ceiling rounds up, so 62.8 becomes 63. An NExact beyond the Integer range makes
        ' CInt throw.
        CntDetail.N = CInt(Math.Ceiling(CntDetail.NExact)) 'Give them the next largest integer.
        'Code to do actual power calculation.
        Dim Nact, DenomTemp2, altpower As Double
        ' With the rounded N, the expression inside the square root is at least (z_alpha +
        ' z_power)^2. So when that sum is positive, ActualPower is at least the requested Power.
        Nact = CntDetail.N * CntDetail.DiffSlope * CntDetail.DiffSlope
        DenomTemp2 = (num11 / r + num12 / Rtemp)
        If DenomTemp2 > 0.0# Then
            altpower = Math.Sqrt(Math.Abs(Nact / DenomTemp2)) - Qinv_1_minus_siglevel_div_1_plus_alt
            CntDetail.ActualPower = ApproximationMath.StandardNormalCdf(altpower)
        End If
        ' Returns here so a successful run does not fall into the error label.
        Exit Sub
GetNERROR_GEEREP:
    End Sub
    ''' <summary>
    ''' Makes Result equal BaseValue, BaseValue plus Amount, or BaseValue times Amount. Any other
    ''' AdjustType leaves Result unchanged. A base equal to constant table entry 9 passes straight
    ''' to Result with LimitFlag 0.
    ''' </summary>
    Private Sub Adjust_Value_By_Type(ByRef AdjustType As Integer, ByRef BaseValue As Double, ByRef Result As Double, ByRef Amount As Double, ByRef LimitFlag As Integer)
        ' AdjustType = 0 (value as is), 1 (value plus amount), 2 (value times amount).
        ' A result that is not positive is replaced by the lower limit and the base value is
        ' recomputed from it.
        LimitFlag = 0
        If BaseValue = ConstantTable2.ConstantKeyValue(9) Then
            Result = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        Select Case AdjustType
            Case 0
                Result = BaseValue
            Case 1
                Result = BaseValue + Amount
                ' Result is clamped and BaseValue is changed through ByRef to match it. For
                ' example, base 2 and amount -3 give -1, so Result becomes entry 29, BaseValue
                ' becomes entry 29 + 3, and LimitFlag becomes 1.
                If Result <= 0.0# Then
                    Result = ConstantTable2.ConstantKeyValue(29)
                    BaseValue = Result - Amount
                    LimitFlag = 1
                End If
            Case 2
                Result = BaseValue * Amount
                If Result <= 0.0# Then
                    Result = ConstantTable2.ConstantKeyValue(29)
                    ' The base is recomputed by dividing the clamped result by Amount, so base
                    ' times Amount again equals Result.
                    BaseValue = Result / Amount
                    LimitFlag = 1
                End If
        End Select
    End Sub

End Module
