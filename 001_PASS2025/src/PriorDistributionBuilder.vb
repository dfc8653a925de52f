''' <summary>
''' Turns user entries for up to six parameters into discrete priors, points whose probabilities add
''' to 1, and formats them for reports. For one parameter, LoadSingleParm reads a custom value and
''' runs ReadPriorParms. ComputePriorProbabilities then spreads NumPoints grid points over a range
''' and weights them by the chosen density, or uses a point mass or data columns. LoadTwoParmPrior
''' to LoadSixParmPrior read a weight column and value columns through ReadColumnValues and check
''' each row. Steps report through the shared ErrFlag and ErrMsg, and most stop at their first
''' failure. Configure methods set panel indexes from Xstart, and Build and Write methods turn
''' fields into text.
''' </summary>
Friend Module PriorDistributionBuilder

    <Serializable()>
    Partial Public Structure BAPSubType

        Public Width0 As Integer
        ''' <summary>
        ''' Base added to every point-index offset in the Configure*Detail methods.
        ''' </summary>
        Public Xstart As Integer
        ''' <summary>
        ''' Grid size for the computed priors, and it must be at least 2 for the step to span the
        ''' range.
        ''' </summary>
        Public NumPoints As Integer
        ''' <summary>
        ''' 1 when the points come from the NumPoints grid, 0 for a point mass or for values read
        ''' from data columns.
        ''' </summary>
        Public UsePoints As Integer

        Public DetailText() As String
        Public DetailTextCombined() As String
        ''' <summary>
        ''' Holds thirteen ColumnsText segments with twelve separators between them.
        ''' InitializeDetailTexts assembles it, and it keeps its old value until that method runs
        ''' again.
        ''' </summary>
        Public DetailTextAll As String

        ''' <summary>
        ''' Each group holds the panel indexes for one choice. The Configure*Detail methods fill
        ''' them, and ConfigureDetailType calls them all.
        ''' </summary>
        Public XBoundaries As BAPDetailType
        Public XMinMax As BAPDetailType
        Public XNone As BAPDetailType
        Public XBeta As BAPDetailType
        Public XGamma As BAPDetailType
        Public XInvGamma As BAPDetailType
        Public XLogNorm As BAPDetailType
        Public XLogT As BAPDetailType
        Public XLogistic As BAPDetailType
        Public XNormal As BAPDetailType
        Public XStudentT As BAPDetailType
        Public XTriangle As BAPDetailType
        Public XUniform As BAPDetailType
        Public XWeibull As BAPDetailType
        Public XCustom1 As BAPDetailType

        ''' <summary>
        ''' A flag of 1 means the parameter uses the custom value in the matching
        ''' CustomPowerParmValue field instead of its prior.
        ''' </summary>
        Public CustomPowerParmFlag As Integer
        ''' <summary>
        ''' Flags 1 to 6 belong to the first to sixth value columns of the multi-column loaders. A
        ''' loader with n columns writes only flags 1 to n, so the higher flags keep whatever an
        ''' earlier call left in them.
        ''' </summary>
        Public CustomPowerParmFlag1 As Integer
        Public CustomPowerParmFlag2 As Integer
        Public CustomPowerParmFlag3 As Integer
        Public CustomPowerParmFlag4 As Integer
        Public CustomPowerParmFlag5 As Integer
        Public CustomPowerParmFlag6 As Integer

        ''' <summary>
        ''' ReadParmValue writes these only when the matching flag is 1. With any other flag it
        ''' exits before parsing, so the value from an earlier run stays in place.
        ''' </summary>
        Public CustomPowerParmValue As Double
        Public CustomPowerParmValue1 As Double
        Public CustomPowerParmValue2 As Double
        Public CustomPowerParmValue3 As Double
        Public CustomPowerParmValue4 As Double
        Public CustomPowerParmValue5 As Double
        Public CustomPowerParmValue6 As Double

        Public Average As Double
        Public Average1 As Double
        Public Average2 As Double
        Public Average3 As Double
        Public Average4 As Double
        Public Average5 As Double
        Public Average6 As Double

        ''' <summary>
        ''' BuildSymbolDisplay and BuildParmDisplay insert these strings as they stand and do no
        ''' formatting of their own, so the strings must be filled before either display method
        ''' runs.
        ''' </summary>
        Public AverageFormatted As String
        Public AverageFormatted1 As String
        Public AverageFormatted2 As String
        Public AverageFormatted3 As String
        Public AverageFormatted4 As String
        Public AverageFormatted5 As String
        Public AverageFormatted6 As String

        ''' <summary>
        ''' Each distribution case of ComputePriorProbabilities sets this, and for the cases with a
        ''' bounds mode the mode branch sets it again. BuildPriorDistNameFull replaces its numbered
        ''' placeholders to make the full name.
        ''' </summary>
        Public PriorDistName As String
        ''' <summary>
        ''' Holds only the result of the most recent BuildPriorDistNameFull call. It goes stale if
        ''' the name or the parameters change afterwards.
        ''' </summary>
        Public PriorDistNameFull As String
        Public ErrMsg As String
        ''' <summary>
        ''' Nonzero means failure. Codes used here: 1 and 2 for bound types 1 and 2, which also
        ''' carry "no variable" and "no rows" passed up from ReadColumnValues. 3 means row counts
        ''' differ and 4 means a cell held ConstantKeyValue(9). 6 means a computed point is out of
        ''' range, 7 to 9 a bad user range, 11 a custom value that is not a number, and 16 a
        ''' boundary that is not a number.
        ''' </summary>
        Public ErrFlag As Integer
        ''' <summary>
        ''' 0 is set by LoadSingleParm and 1 by the multi-column loaders. BuildSymbolDisplay uses it
        ''' to choose between the unnumbered fields and field set 1.
        ''' </summary>
        Public PriorType As Integer
        ''' <summary>
        ''' Selects the case in ComputePriorProbabilities, from 0 (point mass) to 12 (data columns).
        ''' It also steers WrapWithParmSymbol, GetParmSuffix, BuildPriorDistNameFull, WriteParmTable
        ''' and BuildSymbolDisplay.
        ''' </summary>
        Public PriorDistType As Integer
        ''' <summary>
        ''' The loaders set it to their column count, 2 to 6. ColName and PriorParmListofValues are
        ''' sized to it, and BuildPriorDistNameFull and WriteParmTable loop from 1 to it.
        ''' </summary>
        Public NPriorParms As Integer

        ''' <summary>
        ''' 1-based, and the meaning of each slot depends on PriorDistType. For Gamma, slot 1 is
        ''' shape, 2 is scale, 3 is the bounds mode, and 4 and 5 are the user range ends.
        ''' </summary>
        Public PriorParmsDbl() As Double
        ''' <summary>
        ''' ReadBoundaries always sets it to 3, the number of Boundary slots it fills.
        ''' </summary>
        Public NumBoundary As Integer
        ''' <summary>
        ''' 1-based with three entries: the boundary type, then the second and third entries read by
        ''' ReadBoundaries.
        ''' </summary>
        Public Boundary() As Double

        ''' <summary>
        ''' Index 0 is the weight column and 1 to NPriorParms are the parameter columns, unlike the
        ''' 1-based value arrays.
        ''' </summary>
        Public ColName() As String
        ''' <summary>
        ''' Indexed like ColName. Each entry is the separator-joined text of one column's values,
        ''' built by ReadColumnValues and later shown by WriteParmTable and the Write*ParmErrors
        ''' methods.
        ''' </summary>
        Public PriorParmListofValues() As String
        ''' <summary>
        ''' Number of used entries in PriorDistVals, PriorDistVals1 to 6 and PriorDistProbs. Those
        ''' entries run from 1 to NumPriorVals, and slot 0 is never filled.
        ''' </summary>
        Public NumPriorVals As Integer

        ''' <summary>
        ''' Bound type 1 needs values above 0 and 2 values strictly between 0 and 1.
        ''' ComputePriorProbabilities also checks types 3 to 6.
        ''' </summary>
        Public ParmBndType As Integer
        ''' <summary>
        ''' Each multi-column loader checks the numbered types through CheckParmBounds. The
        ''' unnumbered ParmBndType is checked only by the final range loop of
        ''' ComputePriorProbabilities.
        ''' </summary>
        Public ParmBndType1 As Integer
        Public ParmBndType2 As Integer
        Public ParmBndType3 As Integer
        Public ParmBndType4 As Integer
        Public ParmBndType5 As Integer
        Public ParmBndType6 As Integer

        Public ParmValue As Double
        Public ParmValue1 As Double
        Public ParmValue2 As Double
        Public ParmValue3 As Double
        Public ParmValue4 As Double
        Public ParmValue5 As Double
        Public ParmValue6 As Double

        ''' <summary>
        ''' PriorDistVals holds the single-parameter prior, and PriorDistVals1 to 6 are filled by
        ''' the multi-column loaders. All of them share PriorDistProbs, with the same 1-based index.
        ''' </summary>
        Public PriorDistVals() As Double
        Public PriorDistVals1() As Double
        Public PriorDistVals2() As Double
        Public PriorDistVals3() As Double
        Public PriorDistVals4() As Double
        Public PriorDistVals5() As Double
        Public PriorDistVals6() As Double

        Public PriorDistLowers() As Double
        Public PriorDistUppers() As Double
        ''' <summary>
        ''' After a successful load the entries from 1 to NumPriorVals add to 1. When the raw
        ''' weights or densities add to 0, they are left unnormalized.
        ''' </summary>
        Public PriorDistProbs() As Double

        Public MinXAllowed As Double
        Public MaxXAllowed As Double

        ''' <summary>
        ''' Inserted into the messages from ReadParmValue and from the final range check in
        ''' ComputePriorProbabilities, and into the PriorType 0 text of BuildSymbolDisplay.
        ''' </summary>
        Public ParmSymbol As String
        ''' <summary>
        ''' The multi-column loaders set only the symbols for the columns they use. BuildParmDisplay
        ''' shows them, and BuildSymbolDisplay shows set 1 for PriorType 1.
        ''' </summary>
        Public ParmSymbol1 As String
        Public ParmSymbol2 As String
        Public ParmSymbol3 As String
        Public ParmSymbol4 As String
        Public ParmSymbol5 As String
        Public ParmSymbol6 As String

        ''' <summary>
        ''' Loads a PriorType 0 prior for one parameter. When reading the custom value fails,
        ''' nothing else runs and the arrays from any earlier run stay as they were.
        ''' </summary>
        Public Sub LoadSingleParm(ByVal symbol As String, ByVal valueAddress As Integer, ByVal firstAddress As Integer, ByVal secondAddress As Integer, ByVal boundType As Integer, ByRef panelObjects() As PassStructures.PanelObjType, ByRef panel As PASS_2025.PanelFrm)
            ' PriorType 0 makes BuildSymbolDisplay use the unnumbered custom flag, value, symbol
            ' and average.
            PriorType = 0
            ParmSymbol = symbol
            ParmBndType = boundType
            ' Bound type 0 matches no case in ReadParmValue, so the custom value is read here
            ' without a range check. boundType is applied later, through ParmBndType, to the
            ' computed points.
            ReadParmValue(valueAddress, 0, panelObjects, CustomPowerParmFlag, CustomPowerParmValue, ErrFlag, ErrMsg)
            If ErrFlag = 0 Then
                ' ComputePriorProbabilities reads PriorDistType, PriorParmsDbl and NumPoints. They
                ' must therefore hold this parameter's settings once ReadPriorParms has returned.
                ReadPriorParms(firstAddress, secondAddress, panelObjects)
                ' The final range check inside reads the ParmBndType field set at the top of this
                ' method, so the field must stay in step with boundType.
                ComputePriorProbabilities(panel, ParmBndType)
            End If
        End Sub

        ''' <summary>
        ''' Loads a discrete joint prior from data columns, one row per point. Column 0 holds the
        ''' weights, and columns 1 and 2 hold the two parameter values. The first failing step sets
        ''' ErrFlag and ErrMsg and returns, so no later step runs.
        ''' </summary>
        Public Sub LoadTwoParmPrior(ByVal probColumn As Integer, ByVal column1 As Integer, ByVal column2 As Integer, ByVal symbol1 As String, ByVal symbol2 As String, ByVal boundType1 As Integer, ByVal boundType2 As Integer, ByVal valueAddress1 As Integer, ByVal valueAddress2 As Integer, ByRef panelObjects() As PassStructures.PanelObjType, ByRef panel As PASS_2025.PanelFrm)
            ' Suffix 0 refers to the weight column and suffixes 1 and 2 to the value columns, the
            ' same numbering as the ColName slots.
            Dim count0, count1, count2 As Integer
            Dim values0(), values1(), values2() As Double
            Dim code0, code1, code2 As Integer
            Dim message0, message1, message2 As String
            Dim totalProb As Double
            Dim i As Integer

            ' PriorType 1 makes BuildSymbolDisplay use field set 1.
            PriorType = 1
            ' NPriorParms sizes ColName and PriorParmListofValues below. It also tells
            ' BuildPriorDistNameFull and WriteParmTable how many columns to walk.
            NPriorParms = 2
            ParmSymbol1 = symbol1
            ParmSymbol2 = symbol2
            ParmBndType1 = boundType1
            ParmBndType2 = boundType2
            ' The custom values are read before any column, so a failure here leaves the column
            ' fields untouched.
            ReadParmValue(valueAddress1, 0, panelObjects, CustomPowerParmFlag1, CustomPowerParmValue1, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress2, 0, panelObjects, CustomPowerParmFlag2, CustomPowerParmValue2, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub

            PriorDistName = StringTable.GetString(477822)
            ' ReDim without Preserve gives fresh arrays, so names and value lists from an earlier
            ' call are dropped.
            ReDim ColName(NPriorParms)
            ' The first entry of each column's panel object is taken as the text naming a
            ' spreadsheet variable. It is stored as entered, and ReadColumnValues trims and
            ' upper-cases only its own copy.
            ColName(0) = CStr(panelObjects(probColumn).ValueArray(0))
            ColName(1) = CStr(panelObjects(column1).ValueArray(0))
            ColName(2) = CStr(panelObjects(column2).ValueArray(0))
            ReDim PriorParmListofValues(NPriorParms)
            ' UsePoints 0 marks these points as read from data rather than spread over the
            ' NumPoints grid.
            UsePoints = 0

            ' The code is zeroed before each call because ReadColumnValues assigns it only on
            ' failure.
            code0 = 0
            message0 = ""
            ' The weight column is read first, and its row count becomes the reference that every
            ' value column must match.
            ReadColumnValues(ColName(0), count0, values0, PriorParmListofValues(0), code0, message0, panel)
            If code0 > 0 Then
                ErrFlag = code0
                ErrMsg = message0
                Exit Sub
            End If
            code1 = 0
            message1 = ""
            ReadColumnValues(ColName(1), count1, values1, PriorParmListofValues(1), code1, message1, panel)
            If code1 > 0 Then
                ErrFlag = code1
                ErrMsg = message1
                Exit Sub
            End If
            code2 = 0
            message2 = ""
            ReadColumnValues(ColName(2), count2, values2, PriorParmListofValues(2), code2, message2, panel)
            If code2 > 0 Then
                ErrFlag = code2
                ErrMsg = message2
                Exit Sub
            End If

            ' All columns must have the same number of rows, or the call fails with ErrFlag 3.
            If count1 = count0 And count2 = count0 Then
                ' Every array is sized to the shared row count, with slots 0 to NumPriorVals. Slot
                ' 0 stays zero because the loops start at 1.
                NumPriorVals = count0
                ReDim PriorDistVals1(NumPriorVals)
                ReDim PriorDistVals2(NumPriorVals)
                ReDim PriorDistProbs(NumPriorVals)
                totalProb = 0.0
                For i = 1 To NumPriorVals
                    PriorDistVals1(i) = values1(i)
                    PriorDistVals2(i) = values2(i)
                    ' Weights may be negative in the sheet. Their absolute values are normalized
                    ' to add to 1. Example: weights -1, 3 become 0.25, 0.75.
                    PriorDistProbs(i) = Math.Abs(values0(i))
                    totalProb += PriorDistProbs(i)
                Next
                ' When all weights are zero, totalProb is 0 and the division is skipped, so the
                ' weights stay zero instead of becoming NaN.
                If totalProb > 0.0 Then
                    For i = 1 To NumPriorVals
                        PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                    Next
                End If
                ' Cells are checked row by row in column order, so the first out-of-range cell
                ' decides ErrFlag and ErrMsg.
                For i = 1 To NumPriorVals
                    ' ErrFlag is cleared on every row because CheckParmBounds writes it only when
                    ' a check fails.
                    ErrFlag = 0
                    PriorDistVals1(i) = values1(i)
                    CheckParmBounds(PriorDistVals1(i), ParmBndType1, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals2(i) = values2(i)
                    CheckParmBounds(PriorDistVals2(i), ParmBndType2, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    ' Bound type 2 is applied to the normalized probabilities, so each must lie
                    ' strictly between 0 and 1. A zero weight is rejected. So is a column with a
                    ' single nonzero weight, because it normalizes to exactly 1. An all-zero
                    ' column skips normalization and fails on its first row.
                    CheckParmBounds(PriorDistProbs(i), 2, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    totalProb += PriorDistProbs(i)
                Next
            Else
                ' On a row mismatch the ReDims above have not run, so the value and probability
                ' arrays from an earlier call are still in place.
                ErrFlag = 3
                ErrMsg = StringTable.GetString(477825)
            End If
        End Sub

        ''' <summary>
        ''' Same steps as LoadTwoParmPrior, with a third value column and bound type.
        ''' </summary>
        Public Sub LoadThreeParmPrior(ByVal probColumn As Integer, ByVal column1 As Integer, ByVal column2 As Integer, ByVal column3 As Integer, ByVal symbol1 As String, ByVal symbol2 As String, ByVal symbol3 As String, ByVal boundType1 As Integer, ByVal boundType2 As Integer, ByVal boundType3 As Integer, ByVal valueAddress1 As Integer, ByVal valueAddress2 As Integer, ByVal valueAddress3 As Integer, ByRef panelObjects() As PassStructures.PanelObjType, ByRef panel As PASS_2025.PanelFrm)
            ' Same naming as LoadTwoParmPrior: suffix 0 is the weight column and 1 to 3 the value
            ' columns.
            Dim count0, count1, count2, count3 As Integer
            Dim values0(), values1(), values2(), values3() As Double
            Dim code0, code1, code2, code3 As Integer
            Dim message0, message1, message2, message3 As String
            Dim totalProb As Double
            Dim i As Integer

            ' NPriorParms is set before PriorType here, the reverse of LoadTwoParmPrior. Neither
            ' is read in between, so the order has no effect.
            NPriorParms = 3
            PriorType = 1
            ParmSymbol1 = symbol1
            ParmSymbol2 = symbol2
            ParmSymbol3 = symbol3
            ParmBndType1 = boundType1
            ParmBndType2 = boundType2
            ParmBndType3 = boundType3
            ' All three custom values are read before anything else, so the first failing one
            ' stops the call before any column name is stored.
            ReadParmValue(valueAddress1, 0, panelObjects, CustomPowerParmFlag1, CustomPowerParmValue1, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress2, 0, panelObjects, CustomPowerParmFlag2, CustomPowerParmValue2, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress3, 0, panelObjects, CustomPowerParmFlag3, CustomPowerParmValue3, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub

            PriorDistName = StringTable.GetString(476263)
            ' ColName and PriorParmListofValues get slots 0 to 3 and lose the entries from an
            ' earlier call.
            ReDim ColName(NPriorParms)
            ColName(0) = CStr(panelObjects(probColumn).ValueArray(0))
            ColName(1) = CStr(panelObjects(column1).ValueArray(0))
            ColName(2) = CStr(panelObjects(column2).ValueArray(0))
            ColName(3) = CStr(panelObjects(column3).ValueArray(0))
            ReDim PriorParmListofValues(NPriorParms)
            UsePoints = 0

            code0 = 0
            message0 = ""
            ' Each ReadColumnValues call rebuilds its own values array and value-list text. An
            ' earlier column that was read successfully keeps its list text even when a later
            ' column fails.
            ReadColumnValues(ColName(0), count0, values0, PriorParmListofValues(0), code0, message0, panel)
            If code0 > 0 Then
                ErrFlag = code0
                ErrMsg = message0
                Exit Sub
            End If
            code1 = 0
            message1 = ""
            ReadColumnValues(ColName(1), count1, values1, PriorParmListofValues(1), code1, message1, panel)
            If code1 > 0 Then
                ErrFlag = code1
                ErrMsg = message1
                Exit Sub
            End If
            code2 = 0
            message2 = ""
            ReadColumnValues(ColName(2), count2, values2, PriorParmListofValues(2), code2, message2, panel)
            If code2 > 0 Then
                ErrFlag = code2
                ErrMsg = message2
                Exit Sub
            End If
            code3 = 0
            message3 = ""
            ReadColumnValues(ColName(3), count3, values3, PriorParmListofValues(3), code3, message3, panel)
            If code3 > 0 Then
                ErrFlag = code3
                ErrMsg = message3
                Exit Sub
            End If

            ' The weight column and all three value columns must match in row count, or ErrFlag is
            ' 3.
            If count1 = count0 And count2 = count0 And count3 = count0 Then
                ' NumPriorVals is set only after the counts agree, so a mismatch leaves the
                ' earlier count in place.
                NumPriorVals = count0
                ReDim PriorDistVals1(NumPriorVals)
                ReDim PriorDistVals2(NumPriorVals)
                ReDim PriorDistVals3(NumPriorVals)
                ReDim PriorDistProbs(NumPriorVals)
                totalProb = 0.0
                For i = 1 To NumPriorVals
                    PriorDistVals1(i) = values1(i)
                    PriorDistVals2(i) = values2(i)
                    PriorDistVals3(i) = values3(i)
                    PriorDistProbs(i) = Math.Abs(values0(i))
                    totalProb += PriorDistProbs(i)
                Next
                ' The same guard as in LoadTwoParmPrior keeps an all-zero weight column from
                ' dividing by zero.
                If totalProb > 0.0 Then
                    For i = 1 To NumPriorVals
                        PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                    Next
                End If
                ' Rows are checked in order, and within a row the columns are checked in order
                ' with the weight last. The first failing cell stops the method.
                For i = 1 To NumPriorVals
                    ErrFlag = 0
                    PriorDistVals1(i) = values1(i)
                    CheckParmBounds(PriorDistVals1(i), ParmBndType1, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals2(i) = values2(i)
                    CheckParmBounds(PriorDistVals2(i), ParmBndType2, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals3(i) = values3(i)
                    CheckParmBounds(PriorDistVals3(i), ParmBndType3, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    ' The normalized weights must lie strictly between 0 and 1, with the same
                    ' consequences for zero or single nonzero weights as in LoadTwoParmPrior.
                    CheckParmBounds(PriorDistProbs(i), 2, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                Next
            Else
                ' As in LoadTwoParmPrior, a mismatch leaves the earlier arrays and NumPriorVals
                ' untouched.
                ErrFlag = 3
                ErrMsg = StringTable.GetString(476316)
            End If
        End Sub

        ''' <summary>
        ''' Same steps as LoadTwoParmPrior with four value columns. Column 0 still holds the
        ''' weights.
        ''' </summary>
        Public Sub LoadFourParmPrior(ByVal probColumn As Integer, ByVal column1 As Integer, ByVal column2 As Integer, ByVal column3 As Integer, ByVal column4 As Integer, ByVal symbol1 As String, ByVal symbol2 As String, ByVal symbol3 As String, ByVal symbol4 As String, ByVal boundType1 As Integer, ByVal boundType2 As Integer, ByVal boundType3 As Integer, ByVal boundType4 As Integer, ByVal valueAddress1 As Integer, ByVal valueAddress2 As Integer, ByVal valueAddress3 As Integer, ByVal valueAddress4 As Integer, ByRef panelObjects() As PassStructures.PanelObjType, ByRef panel As PASS_2025.PanelFrm)
            Dim count0, count1, count2, count3, count4 As Integer
            Dim values0(), values1(), values2(), values3(), values4() As Double
            Dim code0, code1, code2, code3, code4 As Integer
            Dim message0, message1, message2, message3, message4 As String
            Dim totalProb As Double
            ' lastIndex takes the same value as NumPriorVals and serves only as the first loop's
            ' end.
            Dim lastIndex As Integer
            Dim i As Integer

            NPriorParms = 4
            PriorType = 1
            ParmSymbol1 = symbol1
            ParmSymbol2 = symbol2
            ParmSymbol3 = symbol3
            ParmSymbol4 = symbol4
            ParmBndType1 = boundType1
            ParmBndType2 = boundType2
            ParmBndType3 = boundType3
            ParmBndType4 = boundType4
            ' Custom values for all four columns come first. Any failure stops the method before
            ' the column names are stored.
            ReadParmValue(valueAddress1, 0, panelObjects, CustomPowerParmFlag1, CustomPowerParmValue1, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress2, 0, panelObjects, CustomPowerParmFlag2, CustomPowerParmValue2, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress3, 0, panelObjects, CustomPowerParmFlag3, CustomPowerParmValue3, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress4, 0, panelObjects, CustomPowerParmFlag4, CustomPowerParmValue4, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub

            PriorDistName = StringTable.GetString(476559)
            ' Slots 0 to 4 are created fresh, and slot 0 names the weight column.
            ReDim ColName(NPriorParms)
            ColName(0) = CStr(panelObjects(probColumn).ValueArray(0))
            ColName(1) = CStr(panelObjects(column1).ValueArray(0))
            ColName(2) = CStr(panelObjects(column2).ValueArray(0))
            ColName(3) = CStr(panelObjects(column3).ValueArray(0))
            ColName(4) = CStr(panelObjects(column4).ValueArray(0))
            ReDim PriorParmListofValues(NPriorParms)
            UsePoints = 0

            code0 = 0
            message0 = ""
            ' Each column read clears its own code first, since ReadColumnValues only sets the
            ' code when a read fails.
            ReadColumnValues(ColName(0), count0, values0, PriorParmListofValues(0), code0, message0, panel)
            If code0 > 0 Then
                ErrFlag = code0
                ErrMsg = message0
                Exit Sub
            End If
            code1 = 0
            message1 = ""
            ReadColumnValues(ColName(1), count1, values1, PriorParmListofValues(1), code1, message1, panel)
            If code1 > 0 Then
                ErrFlag = code1
                ErrMsg = message1
                Exit Sub
            End If
            code2 = 0
            message2 = ""
            ReadColumnValues(ColName(2), count2, values2, PriorParmListofValues(2), code2, message2, panel)
            If code2 > 0 Then
                ErrFlag = code2
                ErrMsg = message2
                Exit Sub
            End If
            code3 = 0
            message3 = ""
            ReadColumnValues(ColName(3), count3, values3, PriorParmListofValues(3), code3, message3, panel)
            If code3 > 0 Then
                ErrFlag = code3
                ErrMsg = message3
                Exit Sub
            End If
            code4 = 0
            message4 = ""
            ReadColumnValues(ColName(4), count4, values4, PriorParmListofValues(4), code4, message4, panel)
            If code4 > 0 Then
                ErrFlag = code4
                ErrMsg = message4
                Exit Sub
            End If

            ' The weight column and all four value columns must match in row count, or ErrFlag is
            ' 3.
            If count1 = count0 And count2 = count0 And count3 = count0 And count4 = count0 Then
                ' The shared row count sizes the five arrays below.
                NumPriorVals = count0
                ReDim PriorDistVals1(NumPriorVals)
                ReDim PriorDistVals2(NumPriorVals)
                ReDim PriorDistVals3(NumPriorVals)
                ReDim PriorDistVals4(NumPriorVals)
                ReDim PriorDistProbs(NumPriorVals)
                totalProb = 0.0
                ' Example: three rows give lastIndex 3 and array slots 0 to 3, with slot 0 unused.
                lastIndex = NumPriorVals
                For i = 1 To lastIndex
                    PriorDistVals1(i) = values1(i)
                    PriorDistVals2(i) = values2(i)
                    PriorDistVals3(i) = values3(i)
                    PriorDistVals4(i) = values4(i)
                    PriorDistProbs(i) = Math.Abs(values0(i))
                    totalProb += PriorDistProbs(i)
                Next
                If totalProb > 0.0 Then
                    For i = 1 To NumPriorVals
                        PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                    Next
                End If
                ' ErrFlag is 0 when this loop starts, because every earlier step exits on a
                ' nonzero flag. CheckParmBounds writes only on failure, so the flag stays 0 until
                ' a cell fails.
                For i = 1 To NumPriorVals
                    PriorDistVals1(i) = values1(i)
                    CheckParmBounds(PriorDistVals1(i), ParmBndType1, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals2(i) = values2(i)
                    CheckParmBounds(PriorDistVals2(i), ParmBndType2, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals3(i) = values3(i)
                    CheckParmBounds(PriorDistVals3(i), ParmBndType3, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals4(i) = values4(i)
                    CheckParmBounds(PriorDistVals4(i), ParmBndType4, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    CheckParmBounds(PriorDistProbs(i), 2, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                Next
            Else
                ' A mismatch keeps the earlier arrays, as in the other loaders.
                ErrFlag = 3
                ErrMsg = StringTable.GetString(476754)
            End If
        End Sub

        ''' <summary>
        ''' Same steps as LoadTwoParmPrior with five value columns.
        ''' </summary>
        Public Sub LoadFiveParmPrior(ByVal probColumn As Integer, ByVal column1 As Integer, ByVal column2 As Integer, ByVal column3 As Integer, ByVal column4 As Integer, ByVal column5 As Integer, ByVal symbol1 As String, ByVal symbol2 As String, ByVal symbol3 As String, ByVal symbol4 As String, ByVal symbol5 As String, ByVal boundType1 As Integer, ByVal boundType2 As Integer, ByVal boundType3 As Integer, ByVal boundType4 As Integer, ByVal boundType5 As Integer, ByVal valueAddress1 As Integer, ByVal valueAddress2 As Integer, ByVal valueAddress3 As Integer, ByVal valueAddress4 As Integer, ByVal valueAddress5 As Integer, ByRef panelObjects() As PassStructures.PanelObjType, ByRef panel As PASS_2025.PanelFrm)
            Dim count0, count1, count2, count3, count4, count5 As Integer
            Dim values0(), values1(), values2(), values3(), values4(), values5() As Double
            Dim code0, code1, code2, code3, code4, code5 As Integer
            Dim message0, message1, message2, message3, message4, message5 As String
            Dim totalProb As Double
            Dim lastIndex As Integer
            Dim i As Integer

            ' Five value columns fill field sets 1 to 5, and set 6 is left as it was.
            NPriorParms = 5
            PriorType = 1
            ParmSymbol1 = symbol1
            ParmSymbol2 = symbol2
            ParmSymbol3 = symbol3
            ParmSymbol4 = symbol4
            ParmSymbol5 = symbol5
            ParmBndType1 = boundType1
            ParmBndType2 = boundType2
            ParmBndType3 = boundType3
            ParmBndType4 = boundType4
            ParmBndType5 = boundType5
            ' The custom values are read in column order, and the first one that fails ends the
            ' method.
            ReadParmValue(valueAddress1, 0, panelObjects, CustomPowerParmFlag1, CustomPowerParmValue1, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress2, 0, panelObjects, CustomPowerParmFlag2, CustomPowerParmValue2, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress3, 0, panelObjects, CustomPowerParmFlag3, CustomPowerParmValue3, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress4, 0, panelObjects, CustomPowerParmFlag4, CustomPowerParmValue4, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress5, 0, panelObjects, CustomPowerParmFlag5, CustomPowerParmValue5, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub

            PriorDistName = StringTable.GetString(476124)
            ' ColName gets slots 0 to 5, with the weight column in slot 0.
            ReDim ColName(NPriorParms)
            ColName(0) = CStr(panelObjects(probColumn).ValueArray(0))
            ColName(1) = CStr(panelObjects(column1).ValueArray(0))
            ColName(2) = CStr(panelObjects(column2).ValueArray(0))
            ColName(3) = CStr(panelObjects(column3).ValueArray(0))
            ColName(4) = CStr(panelObjects(column4).ValueArray(0))
            ColName(5) = CStr(panelObjects(column5).ValueArray(0))
            ReDim PriorParmListofValues(NPriorParms)
            UsePoints = 0

            code0 = 0
            message0 = ""
            ' Column 0, the weight column, is read first. Its row count is the one the others are
            ' compared with.
            ReadColumnValues(ColName(0), count0, values0, PriorParmListofValues(0), code0, message0, panel)
            If code0 > 0 Then
                ErrFlag = code0
                ErrMsg = message0
                Exit Sub
            End If
            code1 = 0
            message1 = ""
            ReadColumnValues(ColName(1), count1, values1, PriorParmListofValues(1), code1, message1, panel)
            If code1 > 0 Then
                ErrFlag = code1
                ErrMsg = message1
                Exit Sub
            End If
            code2 = 0
            message2 = ""
            ReadColumnValues(ColName(2), count2, values2, PriorParmListofValues(2), code2, message2, panel)
            If code2 > 0 Then
                ErrFlag = code2
                ErrMsg = message2
                Exit Sub
            End If
            code3 = 0
            message3 = ""
            ReadColumnValues(ColName(3), count3, values3, PriorParmListofValues(3), code3, message3, panel)
            If code3 > 0 Then
                ErrFlag = code3
                ErrMsg = message3
                Exit Sub
            End If
            code4 = 0
            message4 = ""
            ReadColumnValues(ColName(4), count4, values4, PriorParmListofValues(4), code4, message4, panel)
            If code4 > 0 Then
                ErrFlag = code4
                ErrMsg = message4
                Exit Sub
            End If
            code5 = 0
            message5 = ""
            ReadColumnValues(ColName(5), count5, values5, PriorParmListofValues(5), code5, message5, panel)
            If code5 > 0 Then
                ErrFlag = code5
                ErrMsg = message5
                Exit Sub
            End If

            ' The weight column and all five value columns must match in row count, or ErrFlag is
            ' 3.
            If count1 = count0 And count2 = count0 And count3 = count0 And count4 = count0 And count5 = count0 Then
                ' NumPriorVals changes only when all six row counts agree.
                NumPriorVals = count0
                ReDim PriorDistVals1(NumPriorVals)
                ReDim PriorDistVals2(NumPriorVals)
                ReDim PriorDistVals3(NumPriorVals)
                ReDim PriorDistVals4(NumPriorVals)
                ReDim PriorDistVals5(NumPriorVals)
                ReDim PriorDistProbs(NumPriorVals)
                totalProb = 0.0
                lastIndex = NumPriorVals
                For i = 1 To lastIndex
                    PriorDistVals1(i) = values1(i)
                    PriorDistVals2(i) = values2(i)
                    PriorDistVals3(i) = values3(i)
                    PriorDistVals4(i) = values4(i)
                    PriorDistVals5(i) = values5(i)
                    PriorDistProbs(i) = Math.Abs(values0(i))
                    totalProb += PriorDistProbs(i)
                Next
                ' With five value columns the weights are still normalized the same way. Example:
                ' weights 2, 2, 4 become 0.25, 0.25, 0.5.
                If totalProb > 0.0 Then
                    For i = 1 To NumPriorVals
                        PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                    Next
                End If
                ' Each row checks value columns 1 to 5 against their bound types and then the
                ' normalized weight against bound type 2.
                For i = 1 To NumPriorVals
                    ErrFlag = 0
                    PriorDistVals1(i) = values1(i)
                    CheckParmBounds(PriorDistVals1(i), ParmBndType1, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals2(i) = values2(i)
                    CheckParmBounds(PriorDistVals2(i), ParmBndType2, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals3(i) = values3(i)
                    CheckParmBounds(PriorDistVals3(i), ParmBndType3, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals4(i) = values4(i)
                    CheckParmBounds(PriorDistVals4(i), ParmBndType4, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals5(i) = values5(i)
                    CheckParmBounds(PriorDistVals5(i), ParmBndType5, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    CheckParmBounds(PriorDistProbs(i), 2, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                Next
            Else
                ' On a mismatch NumPriorVals and the value arrays from an earlier call are kept.
                ErrFlag = 3
                ErrMsg = StringTable.GetString(482742)
            End If
        End Sub

        ''' <summary>
        ''' Same steps as LoadTwoParmPrior with six value columns, the most any numbered field set
        ''' supports.
        ''' </summary>
        Public Sub LoadSixParmPrior(ByVal probColumn As Integer, ByVal column1 As Integer, ByVal column2 As Integer, ByVal column3 As Integer, ByVal column4 As Integer, ByVal column5 As Integer, ByVal column6 As Integer, ByVal symbol1 As String, ByVal symbol2 As String, ByVal symbol3 As String, ByVal symbol4 As String, ByVal symbol5 As String, ByVal symbol6 As String, ByVal boundType1 As Integer, ByVal boundType2 As Integer, ByVal boundType3 As Integer, ByVal boundType4 As Integer, ByVal boundType5 As Integer, ByVal boundType6 As Integer, ByVal valueAddress1 As Integer, ByVal valueAddress2 As Integer, ByVal valueAddress3 As Integer, ByVal valueAddress4 As Integer, ByVal valueAddress5 As Integer, ByVal valueAddress6 As Integer, ByRef panelObjects() As PassStructures.PanelObjType, ByRef panel As PASS_2025.PanelFrm)
            Dim count0, count1, count2, count3, count4, count5, count6 As Integer
            Dim values0(), values1(), values2(), values3(), values4(), values5(), values6() As Double
            Dim code0, code1, code2, code3, code4, code5, code6 As Integer
            Dim message0, message1, message2, message3, message4, message5, message6 As String
            Dim totalProb As Double
            Dim lastIndex As Integer
            Dim i As Integer

            ' Six value columns use every numbered field set, 1 to 6.
            NPriorParms = 6
            PriorType = 1
            ParmSymbol1 = symbol1
            ParmSymbol2 = symbol2
            ParmSymbol3 = symbol3
            ParmSymbol4 = symbol4
            ParmSymbol5 = symbol5
            ParmSymbol6 = symbol6
            ParmBndType1 = boundType1
            ParmBndType2 = boundType2
            ParmBndType3 = boundType3
            ParmBndType4 = boundType4
            ParmBndType5 = boundType5
            ParmBndType6 = boundType6
            ' Six custom values are read in order before any column. A failure leaves ColName and
            ' the value arrays from the earlier call.
            ReadParmValue(valueAddress1, 0, panelObjects, CustomPowerParmFlag1, CustomPowerParmValue1, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress2, 0, panelObjects, CustomPowerParmFlag2, CustomPowerParmValue2, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress3, 0, panelObjects, CustomPowerParmFlag3, CustomPowerParmValue3, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress4, 0, panelObjects, CustomPowerParmFlag4, CustomPowerParmValue4, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress5, 0, panelObjects, CustomPowerParmFlag5, CustomPowerParmValue5, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub
            ReadParmValue(valueAddress6, 0, panelObjects, CustomPowerParmFlag6, CustomPowerParmValue6, ErrFlag, ErrMsg)
            If ErrFlag <> 0 Then Exit Sub

            PriorDistName = StringTable.GetString(479305)
            ' Slots 0 to 6 are created, with the weight column in slot 0 and the six value columns
            ' after it.
            ReDim ColName(NPriorParms)
            ColName(0) = CStr(panelObjects(probColumn).ValueArray(0))
            ColName(1) = CStr(panelObjects(column1).ValueArray(0))
            ColName(2) = CStr(panelObjects(column2).ValueArray(0))
            ColName(3) = CStr(panelObjects(column3).ValueArray(0))
            ColName(4) = CStr(panelObjects(column4).ValueArray(0))
            ColName(5) = CStr(panelObjects(column5).ValueArray(0))
            ColName(6) = CStr(panelObjects(column6).ValueArray(0))
            ReDim PriorParmListofValues(NPriorParms)
            UsePoints = 0

            code0 = 0
            message0 = ""
            ' The weight column read comes first. The six value columns follow in order, each
            ' stopping the method on a nonzero code.
            ReadColumnValues(ColName(0), count0, values0, PriorParmListofValues(0), code0, message0, panel)
            If code0 > 0 Then
                ErrFlag = code0
                ErrMsg = message0
                Exit Sub
            End If
            code1 = 0
            message1 = ""
            ReadColumnValues(ColName(1), count1, values1, PriorParmListofValues(1), code1, message1, panel)
            If code1 > 0 Then
                ErrFlag = code1
                ErrMsg = message1
                Exit Sub
            End If
            code2 = 0
            message2 = ""
            ReadColumnValues(ColName(2), count2, values2, PriorParmListofValues(2), code2, message2, panel)
            If code2 > 0 Then
                ErrFlag = code2
                ErrMsg = message2
                Exit Sub
            End If
            code3 = 0
            message3 = ""
            ReadColumnValues(ColName(3), count3, values3, PriorParmListofValues(3), code3, message3, panel)
            If code3 > 0 Then
                ErrFlag = code3
                ErrMsg = message3
                Exit Sub
            End If
            code4 = 0
            message4 = ""
            ReadColumnValues(ColName(4), count4, values4, PriorParmListofValues(4), code4, message4, panel)
            If code4 > 0 Then
                ErrFlag = code4
                ErrMsg = message4
                Exit Sub
            End If
            code5 = 0
            message5 = ""
            ReadColumnValues(ColName(5), count5, values5, PriorParmListofValues(5), code5, message5, panel)
            If code5 > 0 Then
                ErrFlag = code5
                ErrMsg = message5
                Exit Sub
            End If
            code6 = 0
            message6 = ""
            ReadColumnValues(ColName(6), count6, values6, PriorParmListofValues(6), code6, message6, panel)
            If code6 > 0 Then
                ErrFlag = code6
                ErrMsg = message6
                Exit Sub
            End If

            ' The weight column and all six value columns must match in row count, or ErrFlag is
            ' 3.
            If count1 = count0 And count2 = count0 And count3 = count0 And count4 = count0 And count5 = count0 And count6 = count0 Then
                ' Seven arrays are resized to the shared row count: six value arrays and the
                ' probabilities.
                NumPriorVals = count0
                ReDim PriorDistVals1(NumPriorVals)
                ReDim PriorDistVals2(NumPriorVals)
                ReDim PriorDistVals3(NumPriorVals)
                ReDim PriorDistVals4(NumPriorVals)
                ReDim PriorDistVals5(NumPriorVals)
                ReDim PriorDistVals6(NumPriorVals)
                ReDim PriorDistProbs(NumPriorVals)
                totalProb = 0.0
                lastIndex = NumPriorVals
                For i = 1 To lastIndex
                    PriorDistVals1(i) = values1(i)
                    PriorDistVals2(i) = values2(i)
                    PriorDistVals3(i) = values3(i)
                    PriorDistVals4(i) = values4(i)
                    PriorDistVals5(i) = values5(i)
                    PriorDistVals6(i) = values6(i)
                    PriorDistProbs(i) = Math.Abs(values0(i))
                    totalProb += PriorDistProbs(i)
                Next
                ' The normalization is skipped when every weight is zero, and the per-row check
                ' then rejects the first row.
                If totalProb > 0.0 Then
                    For i = 1 To NumPriorVals
                        PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                    Next
                End If
                ' Rows and columns are checked in order with the weight checked last in each row.
                ' The first failure decides ErrFlag and ErrMsg.
                For i = 1 To NumPriorVals
                    ErrFlag = 0
                    PriorDistVals1(i) = values1(i)
                    CheckParmBounds(PriorDistVals1(i), ParmBndType1, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals2(i) = values2(i)
                    CheckParmBounds(PriorDistVals2(i), ParmBndType2, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals3(i) = values3(i)
                    CheckParmBounds(PriorDistVals3(i), ParmBndType3, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals4(i) = values4(i)
                    CheckParmBounds(PriorDistVals4(i), ParmBndType4, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals5(i) = values5(i)
                    CheckParmBounds(PriorDistVals5(i), ParmBndType5, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    PriorDistVals6(i) = values6(i)
                    CheckParmBounds(PriorDistVals6(i), ParmBndType6, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                    CheckParmBounds(PriorDistProbs(i), 2, ErrFlag, ErrMsg)
                    If ErrFlag <> 0 Then Exit Sub
                Next
            Else
                ' A mismatch leaves the earlier arrays in place.
                ErrFlag = 3
                ErrMsg = StringTable.GetString(479450)
            End If
        End Sub

        ''' <summary>
        ''' Bound type 1 requires a value above 0 and type 2 a value strictly between 0 and 1. Any
        ''' other type passes. errorFlag is written only on failure, so the caller must clear it
        ''' before each check.
        ''' </summary>
        Private Sub CheckParmBounds(ByRef parmValue As Double, ByRef boundType As Integer, ByRef errorFlag As Integer, ByRef errorMessage As String)
            ' parmValue and boundType are passed ByRef but only read. Only errorFlag and
            ' errorMessage are written.
            Select Case boundType
                Case 1
                    If parmValue <= 0.0 Then
                        errorFlag = 1
                        ' The message puts the failing value, in default ToString form, between
                        ' two table strings.
                        errorMessage = StringTable.GetString(503502) & parmValue.ToString() & StringTable.GetString(503643)
                    End If
                Case 2
                    ' The interval is open at both ends. Example: 0.5 passes, while 0 and 1 both
                    ' fail.
                    If parmValue <= 0.0 Or parmValue >= 1.0 Then
                        errorFlag = 2
                        errorMessage = StringTable.GetString(503502) & parmValue.ToString() & StringTable.GetString(503738)
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' Reads the flag at valueAddress. Only a flag of 1 makes it read a number, and that number
        ''' comes from the next panel object at valueAddress + 1. Error flag and message are cleared
        ''' first, so any earlier ErrFlag passed in is lost. It returns 11 when the text is not a
        ''' number, and 1 or 2 when the number breaks bound type 1 or 2.
        ''' </summary>
        Public Sub ReadParmValue(ByRef valueAddress As Integer, ByRef boundType As Integer, ByRef panelObjects() As PassStructures.PanelObjType, ByRef customFlag As Integer, ByRef customValue As Double, ByRef errorFlag As Integer, ByRef errorMessage As String)
            Dim failed As Integer

            ' The flag sits at valueAddress and the number's text at the next address. Both are
            ' taken from the first entry of their object's ValueArray.
            customFlag = CInt(panelObjects(valueAddress).ValueArray(0))
            ' The error outputs are cleared only after the flag has been read.
            errorFlag = 0
            errorMessage = ""
            ' Any flag other than 1 leaves customValue as it was and returns without an error.
            If customFlag <> 1 Then Exit Sub

            failed = 0
            ' TryGetNumber reports failure through failed rather than by raising an error, so the
            ' code checks failed next.
            NumericHelpers.TryGetNumber(panelObjects(valueAddress + 1).ValueArray(0), customValue, failed)
            If failed <> 0 Then
                errorFlag = 11
                errorMessage = StringTable.GetString(502239) & ParmSymbol & StringTable.GetString(502327)
                Exit Sub
            End If

            ' Every caller here passes 0, which matches neither case, so for them only the parse
            ' check applies.
            Select Case boundType
                Case 1
                    If customValue <= 0.0 Then
                        errorFlag = 1
                        errorMessage = StringTable.GetString(502239) & ParmSymbol & StringTable.GetString(502427)
                    End If
                Case 2
                    If customValue <= 0.0 Or customValue >= 1.0 Then
                        errorFlag = 2
                        errorMessage = StringTable.GetString(502239) & ParmSymbol & StringTable.GetString(502524)
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' A point mass (PriorDistType 0) returns the text unchanged. Any other prior places the
        ''' text between two fixed table strings.
        ''' </summary>
        Public Function WrapWithParmSymbol(ByVal text As String) As String
            Dim result As String = ""
            If PriorDistType = 0 Then
                result = text
            Else
                result = StringTable.GetString(501129) & text & StringTable.GetString(501236)
            End If
            Return result
        End Function

        ''' <summary>
        ''' Pairs with WrapWithParmSymbol: empty for a point mass, and one fixed table string for
        ''' every other prior.
        ''' </summary>
        Public Function GetParmSuffix() As String
            Dim result As String = ""
            If PriorDistType = 0 Then
                result = ""
            Else
                result = StringTable.GetString(495373)
            End If
            Return result
        End Function

        ''' <summary>
        ''' Starts from PriorDistName, so ComputePriorProbabilities must already have set the name.
        ''' Each numbered placeholder is replaced by the column name for data-column priors (12) and
        ''' by the parameter value otherwise. Type 0 ignores the name and uses a fixed text. The
        ''' result is also stored in PriorDistNameFull.
        ''' </summary>
        Public Function BuildPriorDistNameFull() As String
            Dim result As String = PriorDistName
            Dim distType As Integer = PriorDistType
            Dim placeholder As String
            Dim valueText As String
            Dim i As Integer

            If distType = 0 Then
                result = StringTable.GetString(495542)
            ElseIf distType = 12 Then
                For i = 1 To NPriorParms
                    ' A placeholder is a table prefix followed by its 1-based index. Example:
                    ' NPriorParms 2 with values 3 and 0.5 turns placeholder 1 into 3 and
                    ' placeholder 2 into 0.5.
                    placeholder = StringTable.GetString(495483) & i.ToString()
                    ' ColName(i) holds the column text as entered, without the trimming and
                    ' upper-casing that ReadColumnValues applies to its own copy.
                    result = TextFormatter.ReplaceAll(result, placeholder, ColName(i))
                Next
            Else
                For i = 1 To NPriorParms
                    placeholder = StringTable.GetString(495483) & i.ToString()
                    ' Each parameter appears in default Double.ToString form, for example 0.5 or
                    ' 3.
                    valueText = PriorParmsDbl(i).ToString()
                    result = TextFormatter.ReplaceAll(result, placeholder, valueText)
                Next
            End If
            PriorDistNameFull = result
            Return result
        End Function

        ''' <summary>
        ''' Reads PriorDistType, PriorParmsDbl, NumPoints and ParmBndType. It writes the name,
        ''' points, probabilities, NumPriorVals and UsePoints, and it sets ErrFlag and ErrMsg only
        ''' on failure, never clearing them.
        ''' </summary>
        Public Sub ComputePriorProbabilities(ByRef panel As PASS_2025.PanelFrm, ByVal boundType As Integer)
            Dim lowBound, highBound As Double
            Dim quantLow, quantHigh As Double
            Dim probArg As Double
            Dim boundsMode As Integer
            Dim stepSize, xValue, totalProb, density, z As Double
            Dim i As Integer

            ' Grid priors use NumPoints points and set UsePoints to 1. The point-mass case (0) and
            ' the data-column case (12) resize the arrays and set UsePoints to 0. ReDim gives
            ' zeroed arrays, so nothing from an earlier run carries over.
            NumPriorVals = NumPoints
            UsePoints = 1
            ReDim PriorDistVals(NumPriorVals)
            ReDim PriorDistProbs(NumPriorVals)

            ' Each case fills PriorDistVals and PriorDistProbs from 1 to NumPriorVals. The range
            ' check after the Select then runs on whatever the case produced.
            Select Case PriorDistType
                Case 0
                    ' This name is used in reports through PriorDistName. BuildPriorDistNameFull
                    ' replaces it with a fixed text for type 0.
                    PriorDistName = ParmSymbol & StringTable.GetString(493645)
                    ' Point mass: all probability sits on the single value PriorParmsDbl(1). The
                    ' bound check at the end still applies to it.
                    NumPriorVals = 1
                    UsePoints = 0
                    ReDim PriorDistVals(NumPriorVals)
                    ReDim PriorDistProbs(NumPriorVals)
                    PriorDistProbs(1) = 1.0
                    PriorDistVals(1) = PriorParmsDbl(1)

                Case 1
                    ' Beta
                    PriorDistName = StringTable.GetString(494463)
                    ' For the beta prior, slots 3 and 4 are the support ends rather than a bounds
                    ' mode, so no quantile limits are computed.
                    Dim alpha As Double = PriorParmsDbl(1)
                    Dim beta As Double = PriorParmsDbl(2)
                    Dim lower As Double = PriorParmsDbl(3)
                    Dim upper As Double = PriorParmsDbl(4)
                    ' The swap makes ends entered in either order give the same grid.
                    If upper < lower Then
                        NumericHelpers.SwapDoubleRefs(lower, upper)
                    End If
                    ' This builds NumPriorVals evenly spaced points from lower to upper inclusive,
                    ' so NumPoints must be at least 2. Example: lower 0, upper 1 and 5 points give
                    ' a step of 0.25 and points 0, 0.25, 0.5, 0.75, 1. Starting one step below
                    ' lower makes the first increment land exactly on lower.
                    stepSize = (upper - lower) / (NumPriorVals - 1)
                    xValue = lower - stepSize
                    totalProb = 0.0
                    For i = 1 To NumPriorVals
                        xValue += stepSize
                        PriorDistVals(i) = xValue
                        ' z maps the grid onto 0 to 1. Example: alpha 2, beta 2 and 5 points give
                        ' densities 0, 0.1875, 0.25, 0.1875, 0, which sum to 0.625 and become 0,
                        ' 0.3, 0.4, 0.3, 0.
                        z = (xValue - lower) / (upper - lower)
                        ' Only the shape of the beta density is needed. The beta-function constant
                        ' and the 1/(upper - lower) factor cancel when the values are divided by
                        ' their sum below.
                        density = z ^ (alpha - 1.0) * (1.0 - z) ^ (beta - 1.0)
                        PriorDistProbs(i) = density
                        totalProb += density
                    Next
                    ' Dividing by the sum turns the densities into point probabilities that add to
                    ' 1. Example: densities 1, 2, 1 give 0.25, 0.5, 0.25. When the sum is zero the
                    ' values are left as they are.
                    If totalProb > 0.0 Then
                        For i = 1 To NumPriorVals
                            PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                        Next
                    End If

                Case 2
                    ' Gamma
                    Dim shape As Double = PriorParmsDbl(1)
                    Dim scale As Double = PriorParmsDbl(2)
                    ' quantLow and quantHigh come from the same call with ConstantKeyValue(53) and
                    ' ConstantKeyValue(52). They cap the grid on both sides in every bounds mode.
                    probArg = ConstantTable2.ConstantKeyValue(53)
                    quantLow = CDbl(ApproximationMath.GammaQuantileWithMean(probArg, shape, scale))
                    probArg = ConstantTable2.ConstantKeyValue(52)
                    quantHigh = CDbl(ApproximationMath.GammaQuantileWithMean(probArg, shape, scale))
                    ' PriorParmsDbl(3) picks the range. Mode 0 uses both quantile values. Mode 1
                    ' takes a user lower end from PriorParmsDbl(4), mode 2 a user upper end from
                    ' PriorParmsDbl(5), and mode 3 both. A user end is never allowed past the
                    ' quantile value on its side. Any other mode leaves both bounds at zero, so
                    ' every grid point is zero.
                    boundsMode = CInt(PriorParmsDbl(3))
                    Select Case boundsMode
                        Case 0
                            PriorDistName = StringTable.GetString(494513)
                            ' Mode 0 spans exactly the two quantile values.
                            lowBound = quantLow
                            highBound = quantHigh
                        Case 1
                            PriorDistName = StringTable.GetString(492574)
                            ' Example: a user lower end of 0.5 with quantLow 1 is raised to 1. A
                            ' lower end of 2 is kept.
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = quantHigh
                        Case 2
                            PriorDistName = StringTable.GetString(492732)
                            lowBound = quantLow
                            ' The user upper end is lowered to quantHigh whenever it lies above
                            ' it.
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                        Case 3
                            PriorDistName = StringTable.GetString(492674)
                            ' The range checks run in this order, so a range wholly below quantLow
                            ' (7) or wholly above quantHigh (8) is reported before an inverted
                            ' range (9). Exiting leaves the freshly resized arrays at zero.
                            ' Example: with quantLow 1 and quantHigh 9, a user range of 0 to 5
                            ' passes and is clipped to 1 to 5. A user upper end of 0.5 fails with
                            ' 7.
                            If PriorParmsDbl(5) < quantLow Then
                                ErrFlag = 7
                                ErrMsg = StringTable.GetString(492849) & quantLow.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(492898)
                                ErrMsg &= StringTable.GetString(492945)
                                Exit Sub
                            End If
                            If PriorParmsDbl(4) > quantHigh Then
                                ErrFlag = 8
                                ErrMsg = StringTable.GetString(493276) & quantHigh.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(493313)
                                ErrMsg &= StringTable.GetString(493503)
                                Exit Sub
                            End If
                            If PriorParmsDbl(5) < PriorParmsDbl(4) Then
                                ErrFlag = 9
                                ErrMsg = StringTable.GetString(493465)
                                Exit Sub
                            End If
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                    End Select
                    ' Same grid as the beta case, now spanning lowBound to highBound. Example: 1
                    ' to 5 with 5 points gives 1, 2, 3, 4, 5.
                    stepSize = (highBound - lowBound) / (NumPriorVals - 1)
                    xValue = lowBound - stepSize
                    totalProb = 0.0
                    For i = 1 To NumPriorVals
                        xValue += stepSize
                        PriorDistVals(i) = xValue
                        ' Example: shape 2 and scale 1 at x = 1 give z 1 and density 1 times e^-1,
                        ' about 0.368.
                        z = xValue / scale
                        ' z^(shape-1)·e^(-z) is the gamma shape with z = x/scale. The 1/scale and
                        ' gamma-function factors are constant over the grid and drop out in the
                        ' normalization.
                        density = z ^ (shape - 1.0) * Math.Exp(-z)
                        PriorDistProbs(i) = density
                        totalProb += density
                    Next
                    If totalProb > 0.0 Then
                        For i = 1 To NumPriorVals
                            PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                        Next
                    End If

                Case 3
                    ' Inverse gamma
                    PriorDistName = StringTable.GetString(493523)
                    Dim shape As Double = PriorParmsDbl(1)
                    Dim scale As Double = PriorParmsDbl(2)
                    probArg = ConstantTable2.ConstantKeyValue(53)
                    ' The keys are assigned the other way round from the gamma case. The helper's
                    ' result divides scale, so a larger helper result gives a smaller x and the
                    ' key 53 result becomes the upper end.
                    quantHigh = scale / ApproximationMath.InverseRegularizedLowerGamma(probArg, shape)
                    probArg = ConstantTable2.ConstantKeyValue(52)
                    quantLow = scale / ApproximationMath.InverseRegularizedLowerGamma(probArg, shape)
                    ' Same bounds modes and error codes as the gamma case, using the quantile
                    ' values computed just above.
                    boundsMode = CInt(PriorParmsDbl(3))
                    ' The modes read slot 3, and the user ends read slots 4 and 5, as for gamma.
                    Select Case boundsMode
                        Case 0
                            PriorDistName = StringTable.GetString(491550)
                            lowBound = quantLow
                            highBound = quantHigh
                        Case 1
                            PriorDistName = StringTable.GetString(491628)
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = quantHigh
                        Case 2
                            PriorDistName = StringTable.GetString(491689)
                            lowBound = quantLow
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                        Case 3
                            PriorDistName = StringTable.GetString(491767)
                            If PriorParmsDbl(5) < quantLow Then
                                ErrFlag = 7
                                ErrMsg = StringTable.GetString(492849) & quantLow.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(492898)
                                ErrMsg &= StringTable.GetString(492945)
                                Exit Sub
                            End If
                            If PriorParmsDbl(4) > quantHigh Then
                                ErrFlag = 8
                                ErrMsg = StringTable.GetString(493276) & quantHigh.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(493313)
                                ErrMsg &= StringTable.GetString(493503)
                                Exit Sub
                            End If
                            If PriorParmsDbl(5) < PriorParmsDbl(4) Then
                                ErrFlag = 9
                                ErrMsg = StringTable.GetString(493465)
                                Exit Sub
                            End If
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                    End Select
                    stepSize = (highBound - lowBound) / (NumPriorVals - 1)
                    xValue = lowBound - stepSize
                    totalProb = 0.0
                    For i = 1 To NumPriorVals
                        xValue += stepSize
                        ' The grid value is stored even when it is at or below zero, and then only
                        ' its probability is zero.
                        PriorDistVals(i) = xValue
                        ' Points at or below zero get probability zero and add nothing to the sum.
                        ' The density formula below needs a positive x.
                        If xValue > 0.0 Then
                            ' x^(-shape-1)·e^(-scale/x) without its constant factor, which cancels
                            ' in the normalization.
                            density = xValue ^ (-shape - 1.0) * Math.Exp(-scale / xValue)
                            PriorDistProbs(i) = density
                            totalProb += density
                        Else
                            PriorDistProbs(i) = 0.0
                        End If
                    Next
                    If totalProb > 0.0 Then
                        For i = 1 To NumPriorVals
                            PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                        Next
                    End If

                Case 4
                    ' Logistic
                    PriorDistName = StringTable.GetString(491946)
                    ' Slot 1 is the location and slot 2 the scale, so the bounds mode again sits
                    ' in slot 3.
                    Dim location As Double = PriorParmsDbl(1)
                    Dim scale As Double = PriorParmsDbl(2)
                    Dim expTerm As Double
                    probArg = ConstantTable2.ConstantKeyValue(53)
                    ' The helper's result is scaled by scale and shifted by location to reach the
                    ' prior's own range.
                    quantLow = ApproximationMath.LogitTransform(probArg) * scale + location
                    probArg = ConstantTable2.ConstantKeyValue(52)
                    quantHigh = ApproximationMath.LogitTransform(probArg) * scale + location
                    ' Each bounds mode below replaces the name set above with its own.
                    boundsMode = CInt(PriorParmsDbl(3))
                    Select Case boundsMode
                        Case 0
                            PriorDistName = StringTable.GetString(492031)
                            lowBound = quantLow
                            highBound = quantHigh
                        Case 1
                            PriorDistName = StringTable.GetString(491989)
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = quantHigh
                        Case 2
                            PriorDistName = StringTable.GetString(499027)
                            lowBound = quantLow
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                        Case 3
                            PriorDistName = StringTable.GetString(499320)
                            If PriorParmsDbl(5) < quantLow Then
                                ErrFlag = 7
                                ErrMsg = StringTable.GetString(492849) & quantLow.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(492898)
                                ErrMsg &= StringTable.GetString(492945)
                                Exit Sub
                            End If
                            If PriorParmsDbl(4) > quantHigh Then
                                ErrFlag = 8
                                ErrMsg = StringTable.GetString(493276) & quantHigh.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(493313)
                                ErrMsg &= StringTable.GetString(493503)
                                Exit Sub
                            End If
                            If PriorParmsDbl(5) < PriorParmsDbl(4) Then
                                ErrFlag = 9
                                ErrMsg = StringTable.GetString(493465)
                                Exit Sub
                            End If
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                    End Select
                    stepSize = (highBound - lowBound) / (NumPriorVals - 1)
                    xValue = lowBound - stepSize
                    totalProb = 0.0
                    For i = 1 To NumPriorVals
                        xValue += stepSize
                        PriorDistVals(i) = xValue
                        ' z is the distance from location in units of scale, so -z grows as x
                        ' falls below location.
                        z = (xValue - location) / scale
                        ' Exponent arguments at or above ConstantKeyValue(101) are replaced by it.
                        ' Far below the location, every point therefore gets the same term instead
                        ' of an ever larger Exp result.
                        If -z < ConstantTable2.ConstantKeyValue(101) Then
                            expTerm = Math.Exp(-z)
                        Else
                            expTerm = Math.Exp(ConstantTable2.ConstantKeyValue(101))
                        End If
                        ' e^(-z)/(1+e^(-z))^2 is the logistic density shape. Dividing by scale is
                        ' constant over the grid and cancels in the normalization.
                        expTerm /= (1.0 + expTerm) * (1.0 + expTerm)
                        ' Example: at x = location, z is 0 and expTerm becomes 1/(2·2) = 0.25. The
                        ' density is 0.25/scale, the logistic peak.
                        density = expTerm / scale
                        PriorDistProbs(i) = density
                        totalProb += density
                    Next
                    If totalProb > 0.0 Then
                        For i = 1 To NumPriorVals
                            PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                        Next
                    End If

                Case 5
                    ' Log-normal
                    PriorDistName = StringTable.GetString(499657)
                    Dim mu As Double = PriorParmsDbl(1)
                    Dim sigma As Double = PriorParmsDbl(2)
                    Dim lower As Double = PriorParmsDbl(3)
                    Dim upper As Double = PriorParmsDbl(4)
                    Dim logValue As Double
                    If upper < lower Then
                        NumericHelpers.SwapDoubleRefs(lower, upper)
                    End If
                    probArg = ConstantTable2.ConstantKeyValue(53)
                    ' The two log-normal quantile values set the default range and cap the user
                    ' ends, as in the other bounded cases.
                    quantLow = ApproximationMath.LogNormalQuantile(probArg, mu, sigma)
                    probArg = ConstantTable2.ConstantKeyValue(52)
                    quantHigh = ApproximationMath.LogNormalQuantile(probArg, mu, sigma)
                    boundsMode = CInt(PriorParmsDbl(3))
                    Select Case boundsMode
                        Case 0
                            PriorDistName = StringTable.GetString(497681)
                            lowBound = quantLow
                            highBound = quantHigh
                        Case 1
                            PriorDistName = StringTable.GetString(497778)
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = quantHigh
                        Case 2
                            PriorDistName = StringTable.GetString(497735)
                            lowBound = quantLow
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                        Case 3
                            PriorDistName = StringTable.GetString(497899)
                            If PriorParmsDbl(5) < quantLow Then
                                ErrFlag = 7
                                ErrMsg = StringTable.GetString(492849) & quantLow.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(492898)
                                ErrMsg &= StringTable.GetString(492945)
                                Exit Sub
                            End If
                            If PriorParmsDbl(4) > quantHigh Then
                                ErrFlag = 8
                                ErrMsg = StringTable.GetString(493276) & quantHigh.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(493313)
                                ErrMsg &= StringTable.GetString(493503)
                                Exit Sub
                            End If
                            If PriorParmsDbl(5) < PriorParmsDbl(4) Then
                                ErrFlag = 9
                                ErrMsg = StringTable.GetString(493465)
                                Exit Sub
                            End If
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                    End Select
                    stepSize = (highBound - lowBound) / (NumPriorVals - 1)
                    xValue = lowBound - stepSize
                    totalProb = 0.0
                    For i = 1 To NumPriorVals
                        xValue += stepSize
                        PriorDistVals(i) = xValue
                        ' PriorDistVals(i) was stored above, so a point at or below zero keeps its
                        ' grid value in the output. Only the log and the division below use
                        ' ConstantKeyValue(53) in its place.
                        If xValue > 0.0 Then
                            logValue = Math.Log(xValue)
                        Else
                            xValue = ConstantTable2.ConstantKeyValue(53)
                            logValue = Math.Log(xValue)
                        End If
                        ' Example: mu 0 and sigma 1 at x = 1 give ln x 0, z 0 and density e^0/1 =
                        ' 1.
                        z = ((logValue - mu) / sigma) ^ 2.0 / 2.0
                        ' exp(-((ln x - mu)/sigma)^2/2)/x is the log-normal shape. The
                        ' 1/(sigma·sqrt(2π)) factor cancels in the normalization.
                        density = Math.Exp(-z) / xValue
                        PriorDistProbs(i) = density
                        totalProb += density
                    Next
                    If totalProb > 0.0 Then
                        For i = 1 To NumPriorVals
                            PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                        Next
                    End If

                Case 6
                    ' Log-t
                    PriorDistName = StringTable.GetString(497989)
                    Dim mu As Double = PriorParmsDbl(1)
                    Dim sigma As Double = PriorParmsDbl(2)
                    ' Slot 3 is the degrees of freedom, and the quantile helper needs it together
                    ' with mu and sigma.
                    Dim degFree As Double = PriorParmsDbl(3)
                    Dim kernel As Double
                    probArg = ConstantTable2.ConstantKeyValue(53)
                    quantLow = ApproximationMath.LogStudentTQuantile(probArg, mu, sigma, degFree)
                    probArg = ConstantTable2.ConstantKeyValue(52)
                    quantHigh = ApproximationMath.LogStudentTQuantile(probArg, mu, sigma, degFree)
                    ' For log-t, PriorParmsDbl(3) holds the degrees of freedom. The bounds mode
                    ' and the user range ends therefore sit one slot later than for the
                    ' two-parameter priors: mode in 4, lower end in 5, upper end in 6.
                    boundsMode = CInt(PriorParmsDbl(4))
                    Select Case boundsMode
                        Case 0
                            PriorDistName = StringTable.GetString(498061)
                            lowBound = quantLow
                            highBound = quantHigh
                        Case 1
                            PriorDistName = StringTable.GetString(498218)
                            lowBound = PriorParmsDbl(5)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = quantHigh
                        Case 2
                            PriorDistName = StringTable.GetString(498283)
                            lowBound = quantLow
                            highBound = PriorParmsDbl(6)
                            If highBound > quantHigh Then highBound = quantHigh
                        Case 3
                            PriorDistName = StringTable.GetString(498329)
                            If PriorParmsDbl(6) < quantLow Then
                                ErrFlag = 7
                                ErrMsg = StringTable.GetString(492849) & quantLow.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(492898)
                                ErrMsg &= StringTable.GetString(492945)
                                Exit Sub
                            End If
                            If PriorParmsDbl(5) > quantHigh Then
                                ErrFlag = 8
                                ErrMsg = StringTable.GetString(493276) & quantHigh.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(493313)
                                ErrMsg &= StringTable.GetString(493503)
                                Exit Sub
                            End If
                            If PriorParmsDbl(6) < PriorParmsDbl(5) Then
                                ErrFlag = 9
                                ErrMsg = StringTable.GetString(493465)
                                Exit Sub
                            End If
                            lowBound = PriorParmsDbl(5)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = PriorParmsDbl(6)
                            If highBound > quantHigh Then highBound = quantHigh
                    End Select
                    stepSize = (highBound - lowBound) / (NumPriorVals - 1)
                    xValue = lowBound - stepSize
                    totalProb = 0.0
                    For i = 1 To NumPriorVals
                        xValue += stepSize
                        PriorDistVals(i) = xValue
                        ' The t kernel (1 + z²/df)^(-(df+1)/2) is applied to ln x. The 1/x factor
                        ' below comes from the change of variable.
                        z = (Math.Log(xValue) - mu) / sigma
                        kernel = 1.0 + 1.0 / degFree * z * z
                        density = 1.0 / xValue * kernel ^ (-(degFree + 1.0) / 2.0)
                        PriorDistProbs(i) = density
                        totalProb += density
                    Next
                    If totalProb > 0.0 Then
                        For i = 1 To NumPriorVals
                            PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                        Next
                    End If

                Case 7
                    ' Normal
                    Dim mean As Double = PriorParmsDbl(1)
                    Dim sd As Double = PriorParmsDbl(2)
                    probArg = ConstantTable2.ConstantKeyValue(53)
                    ' The helper's result is scaled by sd and shifted by mean, as in the logistic
                    ' case.
                    quantLow = ApproximationMath.StandardNormalQuantile(probArg) * sd + mean
                    probArg = ConstantTable2.ConstantKeyValue(52)
                    quantHigh = ApproximationMath.StandardNormalQuantile(probArg) * sd + mean
                    boundsMode = CInt(PriorParmsDbl(3))
                    Select Case boundsMode
                        Case 0
                            PriorDistName = StringTable.GetString(498570)
                            lowBound = quantLow
                            highBound = quantHigh
                        Case 1
                            PriorDistName = StringTable.GetString(496643)
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = quantHigh
                        Case 2
                            PriorDistName = StringTable.GetString(496789)
                            lowBound = quantLow
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                        Case 3
                            PriorDistName = StringTable.GetString(496861)
                            If PriorParmsDbl(5) < quantLow Then
                                ErrFlag = 7
                                ErrMsg = StringTable.GetString(492849) & quantLow.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(492898)
                                ErrMsg &= StringTable.GetString(492945)
                                Exit Sub
                            End If
                            If PriorParmsDbl(4) > quantHigh Then
                                ErrFlag = 8
                                ErrMsg = StringTable.GetString(493276) & quantHigh.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(493313)
                                ErrMsg &= StringTable.GetString(493503)
                                Exit Sub
                            End If
                            If PriorParmsDbl(5) < PriorParmsDbl(4) Then
                                ErrFlag = 9
                                ErrMsg = StringTable.GetString(493465)
                                Exit Sub
                            End If
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                    End Select
                    stepSize = (highBound - lowBound) / (NumPriorVals - 1)
                    xValue = lowBound - stepSize
                    totalProb = 0.0
                    For i = 1 To NumPriorVals
                        xValue += stepSize
                        PriorDistVals(i) = xValue
                        ' Only exp(-z²/2) is kept, since the 1/(sd·sqrt(2π)) factor cancels in the
                        ' normalization.
                        z = ((xValue - mean) / sd) ^ 2.0 / 2.0
                        density = Math.Exp(-z)
                        PriorDistProbs(i) = density
                        totalProb += density
                    Next
                    If totalProb > 0.0 Then
                        For i = 1 To NumPriorVals
                            PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                        Next
                    End If

                Case 8
                    ' Student's t
                    PriorDistName = StringTable.GetString(496970)
                    Dim location As Double = PriorParmsDbl(1)
                    Dim scale As Double = PriorParmsDbl(2)
                    ' Slot 3 holds the degrees of freedom here, which pushes the mode and the user
                    ' ends one slot later.
                    Dim degFree As Double = PriorParmsDbl(3)
                    probArg = ConstantTable2.ConstantKeyValue(53)
                    quantLow = ApproximationMath.StudentTQuantile(probArg, degFree) * scale + location
                    probArg = ConstantTable2.ConstantKeyValue(52)
                    quantHigh = ApproximationMath.StudentTQuantile(probArg, degFree) * scale + location
                    ' As for log-t, slot 3 holds the degrees of freedom, so the mode is in 4 and
                    ' the user ends are in 5 and 6.
                    boundsMode = CInt(PriorParmsDbl(4))
                    Select Case boundsMode
                        Case 0
                            PriorDistName = StringTable.GetString(497031)
                            lowBound = quantLow
                            highBound = quantHigh
                        Case 1
                            PriorDistName = StringTable.GetString(497157)
                            lowBound = PriorParmsDbl(5)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = quantHigh
                        Case 2
                            PriorDistName = StringTable.GetString(497317)
                            lowBound = quantLow
                            highBound = PriorParmsDbl(6)
                            If highBound > quantHigh Then highBound = quantHigh
                        Case 3
                            PriorDistName = StringTable.GetString(497447)
                            If PriorParmsDbl(6) < quantLow Then
                                ErrFlag = 7
                                ErrMsg = StringTable.GetString(492849) & quantLow.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(492898)
                                ErrMsg &= StringTable.GetString(492945)
                                Exit Sub
                            End If
                            If PriorParmsDbl(5) > quantHigh Then
                                ErrFlag = 8
                                ErrMsg = StringTable.GetString(493276) & quantHigh.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(493313)
                                ErrMsg &= StringTable.GetString(493503)
                                Exit Sub
                            End If
                            If PriorParmsDbl(6) < PriorParmsDbl(5) Then
                                ErrFlag = 9
                                ErrMsg = StringTable.GetString(493465)
                                Exit Sub
                            End If
                            lowBound = PriorParmsDbl(5)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = PriorParmsDbl(6)
                            If highBound > quantHigh Then highBound = quantHigh
                    End Select
                    stepSize = (highBound - lowBound) / (NumPriorVals - 1)
                    xValue = lowBound - stepSize
                    totalProb = 0.0
                    For i = 1 To NumPriorVals
                        xValue += stepSize
                        PriorDistVals(i) = xValue
                        z = (xValue - location) / scale
                        ' Student's t shape without its constant factor, with z measured in units
                        ' of scale from location.
                        density = (1.0 + 1.0 / degFree * z * z) ^ (-(degFree + 1.0) / 2.0)
                        PriorDistProbs(i) = density
                        totalProb += density
                    Next
                    If totalProb > 0.0 Then
                        For i = 1 To NumPriorVals
                            PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                        Next
                    End If

                Case 9
                    ' Triangle
                    PriorDistName = StringTable.GetString(495952)
                    Dim triLow As Double = PriorParmsDbl(1)
                    Dim triMode As Double = PriorParmsDbl(2)
                    Dim triHigh As Double = PriorParmsDbl(3)
                    ' The three conditional swaps sort the values into triLow <= triMode <=
                    ' triHigh, whatever order they were entered in. Example: 5, 1, 3 becomes 1, 3,
                    ' 5 after the second and third swaps.
                    If triHigh < triMode Then
                        NumericHelpers.SwapDoubleRefs(triMode, triHigh)
                    End If
                    If triMode < triLow Then
                        NumericHelpers.SwapDoubleRefs(triLow, triMode)
                    End If
                    If triHigh < triMode Then
                        NumericHelpers.SwapDoubleRefs(triMode, triHigh)
                    End If
                    ' Grid from triLow to triHigh, so the two end points always get density zero.
                    stepSize = (triHigh - triLow) / (NumPriorVals - 1)
                    xValue = triLow - stepSize
                    totalProb = 0.0
                    For i = 1 To NumPriorVals
                        xValue += stepSize
                        PriorDistVals(i) = xValue
                        ' Rising edge from triLow to the mode. Its denominator is zero only when
                        ' triMode equals triLow, and then no point meets this condition.
                        If triLow <= xValue And xValue < triMode Then
                            ' Example: low 0, mode 2 and high 4 with 5 points give densities 0,
                            ' 0.25, 0.5, 0.25, 0. They already sum to 1, so the probabilities are
                            ' the same numbers.
                            density = 2.0 * (xValue - triLow) / ((triHigh - triLow) * (triMode - triLow))
                        ElseIf xValue = triMode Then
                            ' At the mode the density peaks at 2/(triHigh - triLow), the value
                            ' both edges approach. Example: low 0 and high 4 give 0.5.
                            density = 2.0 / (triHigh - triLow)
                        ElseIf triMode < xValue And xValue <= triHigh Then
                            ' Falling edge. When triMode equals triHigh its denominator is zero,
                            ' but then no point meets this condition.
                            density = 2.0 * (triHigh - xValue) / ((triHigh - triLow) * (triHigh - triMode))
                        Else
                            density = 0.0
                        End If
                        PriorDistProbs(i) = density
                        totalProb += density
                    Next
                    If totalProb > 0.0 Then
                        For i = 1 To NumPriorVals
                            PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                        Next
                    End If

                Case 10
                    ' Uniform
                    PriorDistName = StringTable.GetString(496005)
                    ' The uniform prior has no bounds mode. Slots 1 and 2 are the ends directly,
                    ' and the swap below lets them come in either order.
                    Dim lower As Double = PriorParmsDbl(1)
                    Dim upper As Double = PriorParmsDbl(2)
                    If upper < lower Then
                        NumericHelpers.SwapDoubleRefs(lower, upper)
                    End If
                    stepSize = (upper - lower) / (NumPriorVals - 1)
                    xValue = lower - stepSize
                    totalProb = 0.0
                    For i = 1 To NumPriorVals
                        xValue += stepSize
                        PriorDistVals(i) = xValue
                        ' Equal weights, so after normalization each point gets 1/NumPriorVals,
                        ' for example 0.2 with 5 points.
                        density = 1.0
                        PriorDistProbs(i) = density
                        totalProb += density
                    Next
                    If totalProb > 0.0 Then
                        For i = 1 To NumPriorVals
                            PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                        Next
                    End If

                Case 11
                    ' Weibull
                    PriorDistName = StringTable.GetString(496210)
                    Dim shape As Double = PriorParmsDbl(1)
                    Dim scale As Double = PriorParmsDbl(2)
                    probArg = ConstantTable2.ConstantKeyValue(53)
                    ' Weibull quantile values bound the default range and cap the user ends
                    ' through slots 3 to 5, as for gamma.
                    quantLow = ApproximationMath.WeibullQuantile(probArg, shape, scale)
                    probArg = ConstantTable2.ConstantKeyValue(52)
                    quantHigh = ApproximationMath.WeibullQuantile(probArg, shape, scale)
                    boundsMode = CInt(PriorParmsDbl(3))
                    Select Case boundsMode
                        Case 0
                            PriorDistName = StringTable.GetString(496272)
                            lowBound = quantLow
                            highBound = quantHigh
                        Case 1
                            PriorDistName = StringTable.GetString(496361)
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = quantHigh
                        Case 2
                            PriorDistName = StringTable.GetString(496432)
                            lowBound = quantLow
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                        Case 3
                            PriorDistName = StringTable.GetString(496510)
                            If PriorParmsDbl(5) < quantLow Then
                                ErrFlag = 7
                                ErrMsg = StringTable.GetString(492849) & quantLow.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(492898)
                                ErrMsg &= StringTable.GetString(492945)
                                Exit Sub
                            End If
                            If PriorParmsDbl(4) > quantHigh Then
                                ErrFlag = 8
                                ErrMsg = StringTable.GetString(493276) & quantHigh.ToString() & StringTable.GetString(492904)
                                ErrMsg &= StringTable.GetString(493313)
                                ErrMsg &= StringTable.GetString(493503)
                                Exit Sub
                            End If
                            If PriorParmsDbl(5) < PriorParmsDbl(4) Then
                                ErrFlag = 9
                                ErrMsg = StringTable.GetString(493465)
                                Exit Sub
                            End If
                            lowBound = PriorParmsDbl(4)
                            If lowBound < quantLow Then lowBound = quantLow
                            highBound = PriorParmsDbl(5)
                            If highBound > quantHigh Then highBound = quantHigh
                    End Select
                    stepSize = (highBound - lowBound) / (NumPriorVals - 1)
                    xValue = lowBound - stepSize
                    totalProb = 0.0
                    For i = 1 To NumPriorVals
                        xValue += stepSize
                        PriorDistVals(i) = xValue
                        ' Example: shape 1 and scale 1 at x = 1 give z 1 and density 1 times e^-1,
                        ' about 0.368.
                        z = xValue / scale
                        ' z^(shape-1)·e^(-z^shape) with z = x/scale. The shape/scale factor is
                        ' constant and cancels.
                        density = z ^ (shape - 1.0) * Math.Exp(-(z ^ shape))
                        PriorDistProbs(i) = density
                        totalProb += density
                    Next
                    If totalProb > 0.0 Then
                        For i = 1 To NumPriorVals
                            PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                        Next
                    End If

                Case 12
                    ' Values and probabilities from data columns
                    PriorDistName = StringTable.GetString(519433)
                    ' The points come from data, not the NumPoints grid. ColName(1) and ColName(2)
                    ' must be set before this runs, because they name the value and weight
                    ' columns.
                    UsePoints = 0
                    Dim valueCount, probCount As Integer
                    Dim columnValues(), columnProbs() As Double
                    Dim code1, code2 As Integer
                    Dim message1, message2 As String
                    code1 = 0
                    message1 = ""
                    ' This keeps only slots 1 and 2, so any longer list from an earlier call is
                    ' dropped.
                    ReDim PriorParmListofValues(2)
                    ' ColName(1) names the value column and ColName(2) the weight column, the
                    ' reverse of the loaders, where slot 0 holds the weights.
                    ReadColumnValues(ColName(1), valueCount, columnValues, PriorParmListofValues(1), code1, message1, panel)
                    ' A failed read exits with NumPriorVals still at NumPoints and the arrays
                    ' zeroed by the resize at the top.
                    If code1 > 0 Then
                        ErrFlag = code1
                        ErrMsg = message1
                        Exit Sub
                    End If
                    message2 = ""
                    code2 = 0
                    ReadColumnValues(ColName(2), probCount, columnProbs, PriorParmListofValues(2), code2, message2, panel)
                    If code2 > 0 Then
                        ErrFlag = code2
                        ErrMsg = message2
                        Exit Sub
                    End If
                    ' The value and weight columns must have the same row count, or ErrFlag is 3.
                    If valueCount = probCount Then
                        ' On success the row count replaces NumPoints as the number of points.
                        NumPriorVals = valueCount
                        ReDim PriorDistVals(NumPriorVals)
                        ReDim PriorDistProbs(NumPriorVals)
                        totalProb = 0.0
                        For i = 1 To NumPriorVals
                            PriorDistVals(i) = columnValues(i)
                            ' Weights may be entered with either sign, and their absolute values
                            ' are normalized.
                            PriorDistProbs(i) = Math.Abs(columnProbs(i))
                            totalProb += PriorDistProbs(i)
                        Next
                        If totalProb > 0.0 Then
                            For i = 1 To NumPriorVals
                                PriorDistProbs(i) = PriorDistProbs(i) / totalProb
                            Next
                        End If
                    Else
                        ' A mismatch also leaves NumPriorVals at NumPoints, with zeroed arrays and
                        ' UsePoints 0.
                        ErrFlag = 3
                        ErrMsg = StringTable.GetString(519572)
                        Exit Sub
                    End If
            End Select

            ' Every computed point is checked against the ParmBndType field, and the first point
            ' out of range stops with ErrFlag 6. Type 1 needs x > 0, and 2 needs 0 < x < 1. Type 3
            ' needs 0 <= x < 1, and 4 needs 0 < x < ConstantKeyValue(10). Type 5 needs x >= 0, and
            ' 6 needs ConstantKeyValue(102) <= x < 1. Any other type is not checked. A grid taken
            ' from quantile values can cross these limits even when the prior's own parameters are
            ' valid. One case is a normal prior centred near 0 for a type 1 parameter.
            Select Case ParmBndType
                Case 1
                    For i = 1 To NumPriorVals
                        ' The loop stops at the first failing point. Earlier points are never
                        ' reported, and the computed arrays stay filled.
                        If PriorDistVals(i) <= 0.0 Then
                            ErrFlag = 6
                            ErrMsg = StringTable.GetString(519807)
                            ' The message is several table strings with ParmSymbol inserted. Types
                            ' 1 and 5 share an opening string and types 2, 3, 4 and 6 share
                            ' another, while the text after the symbol differs by type.
                            ErrMsg &= StringTable.GetString(518233) & ParmSymbol & StringTable.GetString(518277)
                            ErrMsg &= StringTable.GetString(518176)
                            ErrMsg &= StringTable.GetString(519729)
                            ErrMsg &= StringTable.GetString(520102)
                            ErrMsg &= StringTable.GetString(519842)
                            ErrMsg &= StringTable.GetString(520071)
                            ErrMsg &= StringTable.GetString(519976)
                            Exit Sub
                        End If
                    Next
                Case 2
                    For i = 1 To NumPriorVals
                        If PriorDistVals(i) <= 0.0 Or PriorDistVals(i) >= 1.0 Then
                            ErrFlag = 6
                            ErrMsg = StringTable.GetString(518684)
                            ErrMsg &= StringTable.GetString(518233) & ParmSymbol & StringTable.GetString(517507)
                            ErrMsg &= StringTable.GetString(518176)
                            ErrMsg &= StringTable.GetString(518890)
                            ErrMsg &= StringTable.GetString(520102)
                            ErrMsg &= StringTable.GetString(517672)
                            ErrMsg &= StringTable.GetString(520071)
                            ErrMsg &= StringTable.GetString(517801)
                            Exit Sub
                        End If
                    Next
                Case 3
                    For i = 1 To NumPriorVals
                        ' Type 3 differs from type 2 only in accepting exactly 0.
                        If PriorDistVals(i) < 0.0 Or PriorDistVals(i) >= 1.0 Then
                            ErrFlag = 6
                            ErrMsg = StringTable.GetString(518684)
                            ErrMsg &= StringTable.GetString(518233) & ParmSymbol & StringTable.GetString(517912)
                            ErrMsg &= StringTable.GetString(518176)
                            ErrMsg &= StringTable.GetString(518890)
                            ErrMsg &= StringTable.GetString(520102)
                            ErrMsg &= StringTable.GetString(517672)
                            ErrMsg &= StringTable.GetString(520071)
                            ErrMsg &= StringTable.GetString(517801)
                            Exit Sub
                        End If
                    Next
                Case 4
                    For i = 1 To NumPriorVals
                        ' The upper limit ConstantKeyValue(10) is exclusive, so a point equal to
                        ' it fails.
                        If PriorDistVals(i) <= 0.0 Or PriorDistVals(i) >= ConstantTable2.ConstantKeyValue(10) Then
                            ErrFlag = 6
                            ErrMsg = StringTable.GetString(518684)
                            ErrMsg &= StringTable.GetString(518233) & ParmSymbol & StringTable.GetString(518734)
                            ErrMsg &= StringTable.GetString(518176)
                            ErrMsg &= StringTable.GetString(518890)
                            ErrMsg &= StringTable.GetString(520102)
                            ErrMsg &= StringTable.GetString(519017)
                            ErrMsg &= StringTable.GetString(519145)
                            ErrMsg &= StringTable.GetString(517240)
                            Exit Sub
                        End If
                    Next
                Case 5
                    For i = 1 To NumPriorVals
                        ' Type 5 accepts 0 and has no upper limit.
                        If PriorDistVals(i) < 0.0 Then
                            ErrFlag = 6
                            ErrMsg = StringTable.GetString(519807)
                            ErrMsg &= StringTable.GetString(518233) & ParmSymbol & StringTable.GetString(518452)
                            ErrMsg &= StringTable.GetString(518176)
                            ErrMsg &= StringTable.GetString(518554)
                            ErrMsg &= StringTable.GetString(520102)
                            ErrMsg &= StringTable.GetString(519842)
                            ErrMsg &= StringTable.GetString(520071)
                            ErrMsg &= StringTable.GetString(519976)
                            Exit Sub
                        End If
                    Next
                Case 6
                    For i = 1 To NumPriorVals
                        ' The lower limit ConstantKeyValue(102) is inclusive and the upper limit 1
                        ' exclusive.
                        If PriorDistVals(i) < ConstantTable2.ConstantKeyValue(102) Or PriorDistVals(i) >= 1.0 Then
                            ErrFlag = 6
                            ErrMsg = StringTable.GetString(518684)
                            ErrMsg &= StringTable.GetString(518233) & ParmSymbol & StringTable.GetString(516295)
                            ErrMsg &= StringTable.GetString(518176)
                            ErrMsg &= StringTable.GetString(518890)
                            ErrMsg &= StringTable.GetString(516460)
                            ErrMsg &= StringTable.GetString(516521)
                            Exit Sub
                        End If
                    Next
            End Select
        End Sub

        Public Sub WriteParmHeader(ByVal header As String, ByRef report As PassStructures.HeType)
            ' Every report line in this structure is written at level 3.
            ArgumentPacker.AddSubheading4Copy(header, report, 3)
        End Sub

        ''' <summary>
        ''' For data-column priors, a line for each column's value list follows the name line.
        ''' </summary>
        Public Sub WriteParmTable(ByRef report As PassStructures.HeType)
            ' The name line calls BuildPriorDistNameFull, which also refreshes PriorDistNameFull.
            ArgumentPacker.AddSubheading4Joined(ParmSymbol & StringTable.GetString(512614), BuildPriorDistNameFull(), report, 3)
            If PriorDistType = 12 Then
                ' Only data-column priors list column values. The loop needs ColName and
                ' PriorParmListofValues to have at least NPriorParms + 1 slots.
                For i As Integer = 1 To NPriorParms
                    ArgumentPacker.AddSubheading4Joined(StringTable.GetString(536377) & ColName(i) & StringTable.GetString(512614), PriorParmListofValues(i), report, 3)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Lists columns 1 and 2 first and the weight column 0 last. This matches the three columns
        ''' that LoadTwoParmPrior fills.
        ''' </summary>
        Public Sub WriteThreeParmErrors(ByVal symbol0 As String, ByVal symbol1 As String, ByVal symbol2 As String, ByRef report As PassStructures.HeType)
            ArgumentPacker.AddSubheading4Copy(StringTable.GetString(536362), report, 3)
            ' Each line joins the symbol and the column name, each followed by the same table
            ' string, with that column's value list.
            ArgumentPacker.AddSubheading4Wrapped(symbol1 & StringTable.GetString(536329), ColName(1) & StringTable.GetString(536329), PriorParmListofValues(1), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol2 & StringTable.GetString(536329), ColName(2) & StringTable.GetString(536329), PriorParmListofValues(2), report, 3)
            ' The weight column comes last even though its data sits in slot 0.
            ArgumentPacker.AddSubheading4Wrapped(symbol0 & StringTable.GetString(536329), ColName(0) & StringTable.GetString(536329), PriorParmListofValues(0), report, 3)
        End Sub

        ''' <summary>
        ''' Four columns, in the layout LoadThreeParmPrior fills, with the weight column 0 written
        ''' last.
        ''' </summary>
        Public Sub WriteFourParmErrors(ByVal symbol0 As String, ByVal symbol1 As String, ByVal symbol2 As String, ByVal symbol3 As String, ByRef report As PassStructures.HeType)
            ArgumentPacker.AddSubheading4Copy(StringTable.GetString(534573), report, 3)
            ' ColName and PriorParmListofValues must have slots 0 to 3, as LoadThreeParmPrior
            ' leaves them.
            ArgumentPacker.AddSubheading4Wrapped(symbol1 & StringTable.GetString(534553), ColName(1) & StringTable.GetString(534553), PriorParmListofValues(1), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol2 & StringTable.GetString(534553), ColName(2) & StringTable.GetString(534553), PriorParmListofValues(2), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol3 & StringTable.GetString(534553), ColName(3) & StringTable.GetString(534553), PriorParmListofValues(3), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol0 & StringTable.GetString(534553), ColName(0) & StringTable.GetString(534553), PriorParmListofValues(0), report, 3)
        End Sub

        ''' <summary>
        ''' Five columns, in the layout LoadFourParmPrior fills, with the weight column 0 written
        ''' last.
        ''' </summary>
        Public Sub WriteFiveParmErrors(ByVal symbol0 As String, ByVal symbol1 As String, ByVal symbol2 As String, ByVal symbol3 As String, ByVal symbol4 As String, ByRef report As PassStructures.HeType)
            ArgumentPacker.AddSubheading4Copy(StringTable.GetString(534543), report, 3)
            ' Slots 0 to 4 must exist, as LoadFourParmPrior leaves them.
            ArgumentPacker.AddSubheading4Wrapped(symbol1 & StringTable.GetString(534651), ColName(1) & StringTable.GetString(534651), PriorParmListofValues(1), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol2 & StringTable.GetString(534651), ColName(2) & StringTable.GetString(534651), PriorParmListofValues(2), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol3 & StringTable.GetString(534651), ColName(3) & StringTable.GetString(534651), PriorParmListofValues(3), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol4 & StringTable.GetString(534651), ColName(4) & StringTable.GetString(534651), PriorParmListofValues(4), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol0 & StringTable.GetString(534651), ColName(0) & StringTable.GetString(534651), PriorParmListofValues(0), report, 3)
        End Sub

        ''' <summary>
        ''' Six columns, in the layout LoadFiveParmPrior fills, with the weight column 0 written
        ''' last.
        ''' </summary>
        Public Sub WriteSixParmErrors(ByVal symbol0 As String, ByVal symbol1 As String, ByVal symbol2 As String, ByVal symbol3 As String, ByVal symbol4 As String, ByVal symbol5 As String, ByRef report As PassStructures.HeType)
            ArgumentPacker.AddSubheading4Copy(StringTable.GetString(534681), report, 3)
            ' Slots 0 to 5 must exist, as LoadFiveParmPrior leaves them.
            ArgumentPacker.AddSubheading4Wrapped(symbol1 & StringTable.GetString(534893), ColName(1) & StringTable.GetString(534893), PriorParmListofValues(1), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol2 & StringTable.GetString(534893), ColName(2) & StringTable.GetString(534893), PriorParmListofValues(2), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol3 & StringTable.GetString(534893), ColName(3) & StringTable.GetString(534893), PriorParmListofValues(3), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol4 & StringTable.GetString(534893), ColName(4) & StringTable.GetString(534893), PriorParmListofValues(4), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol5 & StringTable.GetString(534893), ColName(5) & StringTable.GetString(534893), PriorParmListofValues(5), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol0 & StringTable.GetString(534893), ColName(0) & StringTable.GetString(534893), PriorParmListofValues(0), report, 3)
        End Sub

        ''' <summary>
        ''' Seven columns, in the layout LoadSixParmPrior fills, with the weight column 0 written
        ''' last.
        ''' </summary>
        Public Sub WriteSevenParmErrors(ByVal symbol0 As String, ByVal symbol1 As String, ByVal symbol2 As String, ByVal symbol3 As String, ByVal symbol4 As String, ByVal symbol5 As String, ByVal symbol6 As String, ByRef report As PassStructures.HeType)
            ArgumentPacker.AddSubheading4Copy(StringTable.GetString(535150), report, 3)
            ' Slots 0 to 6 must exist, as LoadSixParmPrior leaves them.
            ArgumentPacker.AddSubheading4Wrapped(symbol1 & StringTable.GetString(535113), ColName(1) & StringTable.GetString(535113), PriorParmListofValues(1), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol2 & StringTable.GetString(535113), ColName(2) & StringTable.GetString(535113), PriorParmListofValues(2), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol3 & StringTable.GetString(535113), ColName(3) & StringTable.GetString(535113), PriorParmListofValues(3), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol4 & StringTable.GetString(535113), ColName(4) & StringTable.GetString(535113), PriorParmListofValues(4), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol5 & StringTable.GetString(535113), ColName(5) & StringTable.GetString(535113), PriorParmListofValues(5), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol6 & StringTable.GetString(535113), ColName(6) & StringTable.GetString(535113), PriorParmListofValues(6), report, 3)
            ArgumentPacker.AddSubheading4Wrapped(symbol0 & StringTable.GetString(535113), ColName(0) & StringTable.GetString(535113), PriorParmListofValues(0), report, 3)
        End Sub

        ''' <summary>
        ''' Reads the spreadsheet variable named by columnText into values(1 to valueCount) and
        ''' builds valueList. Error 1 means the text named no variable, and error 2 means the
        ''' variable has no rows.
        ''' </summary>
        Public Sub ReadColumnValues(ByRef columnText As String, ByRef valueCount As Integer, ByRef values() As Double, ByRef valueList As String, ByRef errorCode As Integer, ByRef errorMessage As String, ByRef panel As PASS_2025.PanelFrm)
            Dim varNumbers() As Integer
            Dim cell As SpreadFormats.ValueType
            Dim rowCount, lastRow, row As Integer
            Dim rangeText As String
            Dim cellValue As Double
            Dim rangeCount As Integer = 0

            errorMessage = ""
            ' lastRow starts at 1 when it is handed to ParseRanges and is reused afterwards as the
            ' loop's end.
            lastRow = 1
            ' Trimmed and upper-cased so that case and surrounding spaces in the entry make no
            ' difference.
            rangeText = UCase(Trim(columnText))
            ' ParseRanges reports how many variables the text names in rangeCount, with their
            ' numbers in varNumbers starting at index 1.
            PageRangeParser.ParseRanges(lastRow, rangeText, rangeCount, varNumbers, panel.ColumnDataSheet)
            If rangeCount < 1 Then
                errorCode = 1
                errorMessage = StringTable.GetString(535440)
                Exit Sub
            End If

            ' Only the first variable named is read, and any further ones are ignored.
            cell.VarNo = varNumbers(1)
            ' The row count of the variable on the column sheet decides valueCount and the size of
            ' values.
            rowCount = SpreadsheetNative.WorkspaceColumnLength(panel.ColumnDataSheet, cell.VarNo)
            If rowCount < 1 Then
                errorCode = 2
                errorMessage = StringTable.GetString(533628)
                Exit Sub
            End If

            valueCount = rowCount
            ' values is recreated with slots 0 to valueCount, replacing the caller's array, and
            ' slot 0 stays 0.
            ReDim values(valueCount)
            ' valueList is cleared only after both checks pass, so an early failure leaves the
            ' caller's previous text.
            valueList = ""
            lastRow = rowCount
            For row = 1 To lastRow
                cell.Row = row
                cellValue = CDbl(SpreadsheetNative.ReadWorkspaceCell(cell, panel.ColumnDataSheet))
                ' A cell equal to ConstantKeyValue(9) stops the read at that row with a message,
                ' and the rows after it stay zero. ConstantKeyValue(9) is the same value
                ' ReadBoundaries stores for an unused entry.
                If cellValue = ConstantTable2.ConstantKeyValue(9) Then
                    ' On code 4, valueCount already holds the full row count and values is filled
                    ' only up to the previous row.
                    errorCode = 4
                    errorMessage = StringTable.GetString(533674)
                    Exit Sub
                End If
                values(row) = cellValue
                If row < rowCount Then
                    ' The separator goes only between values, so n values give n - 1 separators.
                    valueList = valueList & cellValue.ToString() & StringTable.GetString(533745)
                Else
                    ' Example: cells 2 and 0.5 give "2", the separator, then "0.5".
                    valueList = valueList & cellValue.ToString()
                End If
            Next
        End Sub

        ''' <summary>
        ''' Boundary(1) takes the type from XBoundaries.PointIndexes(1). Type 0 reads nothing, 1
        ''' reads only the second entry, 2 only the third, and 3 both. An entry not read holds
        ''' ConstantKeyValue(9). ConfigureBoundariesDetail must have run first so the indexes are
        ''' set.
        ''' </summary>
        Public Sub ReadBoundaries(ByVal panelObjects() As PassStructures.PanelObjType)
            Dim boundaryType As Integer
            Dim failed As Integer

            NumBoundary = 3
            ' Boundary gets slots 0 to 3, replacing any earlier array, and slot 0 is unused.
            ReDim Boundary(NumBoundary)
            ' Slot 1 of XBoundaries.PointIndexes points at the panel object that holds the
            ' boundary type.
            boundaryType = CInt(panelObjects(XBoundaries.PointIndexes(1)).ValueArray(0))
            Boundary(1) = boundaryType
            failed = 0
            ' A type outside 0 to 3 matches no case, so slots 2 and 3 stay at zero from the ReDim.
            Select Case boundaryType
                Case 0
                    Boundary(2) = ConstantTable2.ConstantKeyValue(9)
                    Boundary(3) = ConstantTable2.ConstantKeyValue(9)
                Case 1
                    NumericHelpers.TryGetNumber(panelObjects(XBoundaries.PointIndexes(2)).ValueArray(0), Boundary(2), failed)
                    Boundary(3) = ConstantTable2.ConstantKeyValue(9)
                    If failed <> 0 Then
                        ' ErrFlag is set on a parse failure but never cleared here, so a flag from
                        ' an earlier step survives a successful read.
                        ErrFlag = 16
                        ErrMsg = StringTable.GetString(540041)
                    End If
                Case 2
                    NumericHelpers.TryGetNumber(panelObjects(XBoundaries.PointIndexes(3)).ValueArray(0), Boundary(3), failed)
                    Boundary(2) = ConstantTable2.ConstantKeyValue(9)
                    If failed <> 0 Then
                        ErrFlag = 16
                        ErrMsg = StringTable.GetString(540133)
                    End If
                ' A parse failure sets ErrFlag 16 but reading goes on. When both entries fail, the
                ' second message replaces the first.
                Case 3
                    NumericHelpers.TryGetNumber(panelObjects(XBoundaries.PointIndexes(2)).ValueArray(0), Boundary(2), failed)
                    If failed <> 0 Then
                        ErrFlag = 16
                        ErrMsg = StringTable.GetString(540041)
                    End If
                    NumericHelpers.TryGetNumber(panelObjects(XBoundaries.PointIndexes(3)).ValueArray(0), Boundary(3), failed)
                    If failed <> 0 Then
                        ErrFlag = 16
                        ErrMsg = StringTable.GetString(540133)
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' PriorType 0 uses the unnumbered fields and PriorType 1 the first numbered set. Any other
        ''' type gives an empty string. A custom value (flag 1) is shown in place of the prior's
        ''' average.
        ''' </summary>
        Public Function BuildSymbolDisplay() As String
            Dim display As String = ""
            Select Case PriorType
                Case 0
                    ' A custom value (flag 1) is shown as symbol, table string, value. A point
                    ' mass uses the same layout with the formatted average.
                    If CustomPowerParmFlag = 1 Then
                        display = ParmSymbol & StringTable.GetString(526976) & CustomPowerParmValue.ToString()
                    ElseIf PriorDistType = 0 Then
                        display = ParmSymbol & StringTable.GetString(526976) & AverageFormatted
                    Else
                        ' Any other prior gets the longer form, with the symbol twice around a
                        ' table string, then the formatted average.
                        display = ParmSymbol & StringTable.GetString(531985) & ParmSymbol & StringTable.GetString(532036) & AverageFormatted
                    End If
                Case 1
                    If CustomPowerParmFlag1 = 1 Then
                        display = ParmSymbol1 & StringTable.GetString(526976) & CustomPowerParmValue1.ToString()
                    ElseIf PriorDistType = 0 Then
                        display = ParmSymbol1 & StringTable.GetString(526976) & AverageFormatted1
                    Else
                        display = ParmSymbol1 & StringTable.GetString(531985) & ParmSymbol1 & StringTable.GetString(532036) & AverageFormatted1
                    End If
            End Select
            Return display
        End Function

        ''' <summary>
        ''' parmNumber selects field set 1 to 6, and other numbers give an empty string. A custom
        ''' value (flag 1) is shown in place of the average.
        ''' </summary>
        Public Function BuildParmDisplay(ByVal parmNumber As Integer) As String
            ' Unlike BuildSymbolDisplay, this does not check PriorDistType, so without a custom
            ' value every parameter gets the longer form.
            Dim display As String = ""
            Select Case parmNumber
                Case 1
                    If CustomPowerParmFlag1 = 1 Then
                        display = ParmSymbol1 & StringTable.GetString(532178) & CustomPowerParmValue1.ToString()
                    Else
                        display = ParmSymbol1 & StringTable.GetString(532269) & ParmSymbol1 & StringTable.GetString(529679) & AverageFormatted1
                    End If
                Case 2
                    If CustomPowerParmFlag2 = 1 Then
                        display = ParmSymbol2 & StringTable.GetString(532178) & CustomPowerParmValue2.ToString()
                    Else
                        display = ParmSymbol2 & StringTable.GetString(532269) & ParmSymbol2 & StringTable.GetString(529679) & AverageFormatted2
                    End If
                Case 3
                    If CustomPowerParmFlag3 = 1 Then
                        display = ParmSymbol3 & StringTable.GetString(532178) & CustomPowerParmValue3.ToString()
                    Else
                        display = ParmSymbol3 & StringTable.GetString(532269) & ParmSymbol3 & StringTable.GetString(529679) & AverageFormatted3
                    End If
                Case 4
                    If CustomPowerParmFlag4 = 1 Then
                        display = ParmSymbol4 & StringTable.GetString(532178) & CustomPowerParmValue4.ToString()
                    Else
                        display = ParmSymbol4 & StringTable.GetString(532269) & ParmSymbol4 & StringTable.GetString(529679) & AverageFormatted4
                    End If
                Case 5
                    If CustomPowerParmFlag5 = 1 Then
                        display = ParmSymbol5 & StringTable.GetString(532178) & CustomPowerParmValue5.ToString()
                    Else
                        display = ParmSymbol5 & StringTable.GetString(532269) & ParmSymbol5 & StringTable.GetString(529679) & AverageFormatted5
                    End If
                Case 6
                    If CustomPowerParmFlag6 = 1 Then
                        display = ParmSymbol6 & StringTable.GetString(532178) & CustomPowerParmValue6.ToString()
                    Else
                        display = ParmSymbol6 & StringTable.GetString(532269) & ParmSymbol6 & StringTable.GetString(529679) & AverageFormatted6
                    End If
            End Select
            Return display
        End Function

        ''' <summary>
        ''' With finish = 1 each group's Text is also built. Any other value only sets the point
        ''' indexes.
        ''' </summary>
        Public Sub ConfigureDetailType(ByVal finish As Integer)
            ' Every Configure method writes fixed offsets from Xstart, so the call order does not
            ' change the indexes, but Xstart must be set before this runs.
            ConfigureBoundariesDetail(finish)
            ConfigureMinMaxDetail(finish)
            ConfigureNoneDetail(finish)
            ConfigureBetaDetail(finish)
            ConfigureGammaDetail(finish)
            ConfigureInvGammaDetail(finish)
            ConfigureLogisticDetail(finish)
            ConfigureLogNormDetail(finish)
            ConfigureLogTDetail(finish)
            ConfigureNormalDetail(finish)
            ConfigureStudentTDetail(finish)
            ConfigureTriangleDetail(finish)
            ConfigureUniformDetail(finish)
            ConfigureWeibullDetail(finish)
            ConfigureCustom1Detail(finish)
        End Sub

        Public Sub InitializeDetailTexts()
            Dim separator As String

            ' The Text of every group must exist before the ColumnsText concatenations below read
            ' it.
            ConfigureDetailType(1)
            ' Each ColumnsText lists the point-index text of every group except its own. Beta,
            ' Triangle and Uniform also leave out XMinMax but keep XBoundaries. Gamma, InvGamma,
            ' LogNorm, LogT, Logistic, Normal, StudentT and Weibull leave out XBoundaries but keep
            ' XMinMax. None and Custom1 keep both. The Text fields are only filled when
            ' ConfigureDetailType runs with 1, which is why that call comes first.
            XNone.ColumnsText = XBoundaries.Text & XMinMax.Text & XBeta.Text & XGamma.Text & XInvGamma.Text & XLogNorm.Text & XLogT.Text & XNormal.Text & XStudentT.Text & XUniform.Text & XWeibull.Text & XTriangle.Text & XLogistic.Text & XCustom1.Text
            XBeta.ColumnsText = XBoundaries.Text & XNone.Text & XGamma.Text & XInvGamma.Text & XLogNorm.Text & XLogT.Text & XNormal.Text & XStudentT.Text & XUniform.Text & XWeibull.Text & XTriangle.Text & XLogistic.Text & XCustom1.Text
            XGamma.ColumnsText = XMinMax.Text & XNone.Text & XBeta.Text & XInvGamma.Text & XLogNorm.Text & XLogT.Text & XNormal.Text & XStudentT.Text & XUniform.Text & XWeibull.Text & XTriangle.Text & XLogistic.Text & XCustom1.Text
            XInvGamma.ColumnsText = XMinMax.Text & XNone.Text & XBeta.Text & XGamma.Text & XLogNorm.Text & XLogT.Text & XNormal.Text & XStudentT.Text & XUniform.Text & XWeibull.Text & XTriangle.Text & XLogistic.Text & XCustom1.Text
            XLogNorm.ColumnsText = XMinMax.Text & XNone.Text & XBeta.Text & XGamma.Text & XInvGamma.Text & XLogT.Text & XNormal.Text & XStudentT.Text & XUniform.Text & XWeibull.Text & XTriangle.Text & XLogistic.Text & XCustom1.Text
            XLogT.ColumnsText = XMinMax.Text & XNone.Text & XBeta.Text & XGamma.Text & XInvGamma.Text & XLogNorm.Text & XNormal.Text & XStudentT.Text & XUniform.Text & XWeibull.Text & XTriangle.Text & XLogistic.Text & XCustom1.Text
            XLogistic.ColumnsText = XMinMax.Text & XNone.Text & XBeta.Text & XGamma.Text & XInvGamma.Text & XLogNorm.Text & XLogT.Text & XNormal.Text & XStudentT.Text & XUniform.Text & XWeibull.Text & XTriangle.Text & XCustom1.Text
            XNormal.ColumnsText = XMinMax.Text & XNone.Text & XBeta.Text & XGamma.Text & XInvGamma.Text & XLogNorm.Text & XLogT.Text & XStudentT.Text & XUniform.Text & XWeibull.Text & XTriangle.Text & XLogistic.Text & XCustom1.Text
            XStudentT.ColumnsText = XMinMax.Text & XNone.Text & XBeta.Text & XGamma.Text & XInvGamma.Text & XLogNorm.Text & XLogT.Text & XNormal.Text & XUniform.Text & XWeibull.Text & XTriangle.Text & XLogistic.Text & XCustom1.Text
            XTriangle.ColumnsText = XBoundaries.Text & XNone.Text & XBeta.Text & XGamma.Text & XInvGamma.Text & XLogNorm.Text & XLogT.Text & XNormal.Text & XStudentT.Text & XUniform.Text & XWeibull.Text & XLogistic.Text & XCustom1.Text
            XUniform.ColumnsText = XBoundaries.Text & XNone.Text & XBeta.Text & XGamma.Text & XInvGamma.Text & XLogNorm.Text & XLogT.Text & XNormal.Text & XStudentT.Text & XWeibull.Text & XTriangle.Text & XLogistic.Text & XCustom1.Text
            XWeibull.ColumnsText = XMinMax.Text & XNone.Text & XBeta.Text & XGamma.Text & XInvGamma.Text & XLogNorm.Text & XLogT.Text & XNormal.Text & XStudentT.Text & XUniform.Text & XTriangle.Text & XLogistic.Text & XCustom1.Text
            XCustom1.ColumnsText = XBoundaries.Text & XMinMax.Text & XNone.Text & XBeta.Text & XGamma.Text & XInvGamma.Text & XLogNorm.Text & XLogT.Text & XNormal.Text & XStudentT.Text & XUniform.Text & XWeibull.Text & XTriangle.Text & XLogistic.Text
            ' One table string separates the thirteen segments, with none before the first or
            ' after the last.
            separator = StringTable.GetString(542978)
            ' The segments run None, Beta, Gamma, InvGamma, Logistic, LogNorm, LogT, Normal,
            ' StudentT, Triangle, Uniform, Weibull, Custom1. That is the same order as
            ' PriorDistType cases 0 to 12 in ComputePriorProbabilities. A distribution added there
            ' needs the same slot here, or segment k and case k no longer line up.
            DetailTextAll = XNone.ColumnsText & separator & XBeta.ColumnsText & separator & XGamma.ColumnsText & separator & XInvGamma.ColumnsText & separator & XLogistic.ColumnsText & separator & XLogNorm.ColumnsText & separator & XLogT.ColumnsText & separator
            DetailTextAll = DetailTextAll & XNormal.ColumnsText & separator & XStudentT.ColumnsText & separator & XTriangle.ColumnsText & separator & XUniform.ColumnsText & separator & XWeibull.ColumnsText & separator & XCustom1.ColumnsText
        End Sub

        ''' <summary>
        ''' Text gets every point index, each followed by GetString(543547). SecondaryText gets the last
        ''' two indexes only when there are at least three points. Example: indexes 11, 12, 13 put
        ''' 12 and 13 in the secondary text. With two points or fewer SecondaryText stays empty, and
        ''' with none (Uniform) Text is empty too.
        ''' </summary>
        Public Sub FinishDetailText(ByRef detail As BAPDetailType)
            Dim firstSecondary As Integer

            detail.Text = ""
            detail.SecondaryText = ""
            For i As Integer = 1 To detail.PointCount
                ' Each index is followed by the separator, including the last, so a non-empty Text
                ' ends with it.
                detail.Text &= detail.PointIndexes(i).ToString() & StringTable.GetString(543547)
            Next
            firstSecondary = detail.PointCount - 1
            If firstSecondary > 1 Then
                For i As Integer = firstSecondary To detail.PointCount
                    detail.SecondaryText &= detail.PointIndexes(i).ToString() & StringTable.GetString(543547)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Offsets 1 to 29 past Xstart are shared out among the groups without overlap. Boundaries
        ''' 1-3, MinMax 4-5, Beta 6-7, Gamma 8-9, InvGamma 10-11, Logistic 12-13. LogNorm 14-15,
        ''' LogT 16-18, Normal 19-20, StudentT 21-23, Triangle 24, Weibull 25-26, Custom1 27-28,
        ''' None 29. Uniform has none. A new offset must not collide with these. ReadBoundaries
        ''' reads these three indexes as the type followed by the second and third entries.
        ''' </summary>
        Public Sub ConfigureBoundariesDetail(ByVal finish As Integer)
            ' Example: Xstart 10 gives indexes 11, 12 and 13. ReadBoundaries reads 11 as the type
            ' and 12 and 13 as the two entries.
            XBoundaries.PointCount = 3
            ReDim XBoundaries.PointIndexes(XBoundaries.PointCount)
            XBoundaries.PointIndexes(1) = 1 + Xstart
            XBoundaries.PointIndexes(2) = 2 + Xstart
            XBoundaries.PointIndexes(3) = 3 + Xstart
            If finish = 1 Then FinishDetailText(XBoundaries)
        End Sub

        Public Sub ConfigureMinMaxDetail(ByVal finish As Integer)
            ' The MinMax group takes offsets 4 and 5, directly after the boundary group.
            XMinMax.PointCount = 2
            ReDim XMinMax.PointIndexes(XMinMax.PointCount)
            XMinMax.PointIndexes(1) = 4 + Xstart
            XMinMax.PointIndexes(2) = 5 + Xstart
            If finish = 1 Then FinishDetailText(XMinMax)
        End Sub

        Public Sub ConfigureBetaDetail(ByVal finish As Integer)
            ' The beta group takes offsets 6 and 7.
            XBeta.PointCount = 2
            ReDim XBeta.PointIndexes(XBeta.PointCount)
            XBeta.PointIndexes(1) = 6 + Xstart
            XBeta.PointIndexes(2) = 7 + Xstart
            If finish = 1 Then FinishDetailText(XBeta)
        End Sub

        Public Sub ConfigureGammaDetail(ByVal finish As Integer)
            ' The gamma group takes offsets 8 and 9, written as Xstart plus the offset, with the
            ' same result as the other order.
            XGamma.PointCount = 2
            ReDim XGamma.PointIndexes(XGamma.PointCount)
            XGamma.PointIndexes(1) = Xstart + 8
            XGamma.PointIndexes(2) = Xstart + 9
            If finish = 1 Then FinishDetailText(XGamma)
        End Sub

        Public Sub ConfigureInvGammaDetail(ByVal finish As Integer)
            ' The inverse gamma group takes offsets 10 and 11.
            XInvGamma.PointCount = 2
            ReDim XInvGamma.PointIndexes(XInvGamma.PointCount)
            XInvGamma.PointIndexes(1) = 10 + Xstart
            XInvGamma.PointIndexes(2) = 11 + Xstart
            If finish = 1 Then FinishDetailText(XInvGamma)
        End Sub

        Public Sub ConfigureLogisticDetail(ByVal finish As Integer)
            ' The logistic group takes offsets 12 and 13.
            XLogistic.PointCount = 2
            ReDim XLogistic.PointIndexes(XLogistic.PointCount)
            XLogistic.PointIndexes(1) = 12 + Xstart
            XLogistic.PointIndexes(2) = 13 + Xstart
            If finish = 1 Then FinishDetailText(XLogistic)
        End Sub

        Public Sub ConfigureLogNormDetail(ByVal finish As Integer)
            ' The log-normal group takes offsets 14 and 15.
            XLogNorm.PointCount = 2
            ReDim XLogNorm.PointIndexes(XLogNorm.PointCount)
            XLogNorm.PointIndexes(1) = 14 + Xstart
            XLogNorm.PointIndexes(2) = 15 + Xstart
            If finish = 1 Then FinishDetailText(XLogNorm)
        End Sub

        Public Sub ConfigureLogTDetail(ByVal finish As Integer)
            ' Log-t takes three offsets, 16 to 18, so FinishDetailText also fills its
            ' SecondaryText with 17 and 18 past Xstart.
            XLogT.PointCount = 3
            ReDim XLogT.PointIndexes(XLogT.PointCount)
            XLogT.PointIndexes(1) = 16 + Xstart
            XLogT.PointIndexes(2) = 17 + Xstart
            XLogT.PointIndexes(3) = 18 + Xstart
            If finish = 1 Then FinishDetailText(XLogT)
        End Sub

        Public Sub ConfigureNormalDetail(ByVal finish As Integer)
            ' The normal group takes offsets 19 and 20.
            XNormal.PointCount = 2
            ReDim XNormal.PointIndexes(XNormal.PointCount)
            XNormal.PointIndexes(1) = 19 + Xstart
            XNormal.PointIndexes(2) = 20 + Xstart
            If finish = 1 Then FinishDetailText(XNormal)
        End Sub

        Public Sub ConfigureStudentTDetail(ByVal finish As Integer)
            ' Student's t takes three offsets, 21 to 23, so its SecondaryText holds 22 and 23 past
            ' Xstart.
            XStudentT.PointCount = 3
            ReDim XStudentT.PointIndexes(XStudentT.PointCount)
            XStudentT.PointIndexes(1) = 21 + Xstart
            XStudentT.PointIndexes(2) = 22 + Xstart
            XStudentT.PointIndexes(3) = 23 + Xstart
            If finish = 1 Then FinishDetailText(XStudentT)
        End Sub

        Public Sub ConfigureUniformDetail(ByVal finish As Integer)
            ' Uniform has no point indexes, so only the unused slot 0 exists.
            XUniform.PointCount = 0
            ReDim XUniform.PointIndexes(XUniform.PointCount)
            If finish = 1 Then FinishDetailText(XUniform)
        End Sub

        Public Sub ConfigureTriangleDetail(ByVal finish As Integer)
            ' The triangle group has a single offset, 24, so its SecondaryText stays empty.
            XTriangle.PointCount = 1
            ReDim XTriangle.PointIndexes(XTriangle.PointCount)
            XTriangle.PointIndexes(1) = 24 + Xstart
            If finish = 1 Then FinishDetailText(XTriangle)
        End Sub

        Public Sub ConfigureWeibullDetail(ByVal finish As Integer)
            ' The Weibull group takes offsets 25 and 26.
            XWeibull.PointCount = 2
            ReDim XWeibull.PointIndexes(XWeibull.PointCount)
            XWeibull.PointIndexes(1) = 25 + Xstart
            XWeibull.PointIndexes(2) = 26 + Xstart
            If finish = 1 Then FinishDetailText(XWeibull)
        End Sub

        Public Sub ConfigureCustom1Detail(ByVal finish As Integer)
            ' The Custom1 group takes offsets 27 and 28.
            XCustom1.PointCount = 2
            ReDim XCustom1.PointIndexes(XCustom1.PointCount)
            XCustom1.PointIndexes(1) = 27 + Xstart
            XCustom1.PointIndexes(2) = 28 + Xstart
            If finish = 1 Then FinishDetailText(XCustom1)
        End Sub

        Public Sub ConfigureNoneDetail(ByVal finish As Integer)
            XNone.PointCount = 1
            ReDim XNone.PointIndexes(XNone.PointCount)
            ' None takes the last offset, 29, although ConfigureDetailType configures it third.
            XNone.PointIndexes(1) = 29 + Xstart
            If finish = 1 Then FinishDetailText(XNone)
        End Sub

    End Structure

    ''' <summary>
    ''' Report and chart settings. Its two methods add footers depending on ChartReadyFlag and
    ''' ChartEnabledFlag.
    ''' </summary>
    Public Structure PassSettings
        Public ReportId As Integer
        Public ReportStatus As Integer
        Public ReportTitle As String
        Public ReportVersion As Integer
        Public ReportHeader As String
        Public ReportFooter As String
        Public ReportNote As String
        Public ReportLabel As String
        Public ReportFormat As String
        Public ReportRowCount As Integer
        Public ReportColumnCount As Integer
        Public ReportPageCount As Integer
        Public ReportStartRow As Integer
        Public ReportEndRow As Integer
        Public ReportSortOrder As Integer
        Public ReportSourceName As String
        Public ReportSourcePath As String
        Public ReportOutputPath As String
        Public ReportCaption As String
        Public ReportComment As String
        Public ReportColumnIndexes() As Integer
        Public ReportIndexCount As Integer
        Public ResultValue1 As Double
        Public ResultValue2 As Double
        Public ResultValue3 As Double
        Public ResultValue4 As Double
        Public ResultValue5 As Double
        Public ResultValue6 As Double
        Public ResultValue7 As Double
        Public ResultValue8 As Double
        Public ResultValue9 As Double
        Public ResultValue10 As Double
        Public ResultValue11 As Double
        Public ResultValue12 As Double
        Public ResultValue13 As Double
        Public ResultValue14 As Double
        Public ResultValue15 As Double
        Public ResultValue16 As Double
        ''' <summary>
        ''' AppendSummaryReport writes this into the summary footer.
        ''' </summary>
        Public ResultScale As Double
        Public OptionSetting1 As Integer
        ''' <summary>
        ''' Only the value 1 makes AppendSummaryReport write its footer.
        ''' </summary>
        Public ChartEnabledFlag As Integer
        ''' <summary>
        ''' Any value other than 1 makes ReportInvalidState write its footer.
        ''' </summary>
        Public ChartReadyFlag As Integer
        Public OptionSetting2 As Integer
        Public OptionSetting3 As Integer
        Public LabelText1 As String
        Public LabelText2 As String
        Public LabelText3 As String
        Public LabelText4 As String
        Public LabelText5 As String
        Public LabelText6 As String
        Public LabelText7 As String
        Public DropoutKind As ArrayHelpers.DropoutType
        Public OptionSetting4 As Integer
        Public OptionSetting5 As Integer
        Public OptionSetting6 As Integer
        Public OptionSetting7 As Integer
        Public AltHypothesisKind As PASS_2025.Enums._AltHypo2
        Public AltHypothesisDirection As PASS_2025.Enums._AltHypoDirection2
        Public AltHypothesisSide As PASS_2025.Enums._AltHypoDirection3
        Public OptionSetting8 As Integer
        Public OptionSetting9 As Integer
        Public OptionSetting10 As Integer
        Public OptionSetting11 As Integer
        Public OptionSetting12 As Integer
        Public OptionSetting13 As Integer
        Public OptionSetting14 As Integer
        Public OptionSetting15 As Integer
        Public OptionSetting16 As Integer
        Public OptionSetting17 As Integer
        Public OptionSetting18 As Integer
        Public OptionSetting19 As Integer
        Public OptionSetting20 As Integer
        Public OptionSetting21 As Integer
        Public OptionSetting22 As Integer
        Public OptionSetting23 As Integer
        Public OptionSetting24 As Integer
        Public OptionSetting25 As Integer
        Public OptionSetting26 As Integer
        Public OptionSetting27 As Integer
        Public OptionSetting28 As Integer
        Public OptionSetting29 As Integer
        Public OptionSetting30 As Integer
        Public OptionSetting31 As Integer
        Public OptionSetting32 As Integer
        Public OptionSetting33 As Integer
        Public OptionSetting34 As Integer
        Public OptionSetting35 As Integer
        Public OptionSetting36 As Integer
        Public OptionSetting37 As Integer
        Public OptionSetting38 As Integer
        Public OptionSetting39 As Integer
        Public OptionSetting40 As Integer
        Public OptionSetting41 As Integer
        Public OptionSetting42 As Integer
        Public OptionSetting43 As Integer
        Public OptionSetting44 As Integer
        Public OptionSetting45 As Integer
        Public OptionSetting46 As Integer
        Public OptionSetting47 As Integer
        Public OptionSetting48 As Integer
        Public OptionSetting49 As Integer
        Public OptionSetting50 As Integer
        Public OptionSetting51 As Integer
        Public OptionSetting52 As Integer
        Public OptionSetting53 As Integer
        Public OptionSetting54 As Integer
        Public OptionSetting55 As Integer
        Public OptionSetting56 As Integer
        Public OptionSetting57 As Integer
        Public OptionSetting58 As Integer
        Public OptionSetting59 As Integer
        Public OptionSetting60 As Integer
        Public OptionSetting61 As Integer
        Public OptionSetting62 As Integer
        Public OptionSetting63 As Integer
        Public OptionSetting64 As Integer
        Public OptionSetting65 As Integer
        Public OptionSetting66 As Integer
        Public OptionSetting67 As Integer
        Public OptionSetting68 As Integer
        Public OptionSetting69 As Integer
        Public OptionSetting70 As Integer
        Public ChartType As PassStructures.PassChartType
        Public PlotType As PassStructures.PassPlotType
        Public ChartCells(,,,,) As SampleSizeCalc.IndexHolder
        Public ChartIndexes() As Integer
        Public ChartIndexCount As Integer

        ''' <summary>
        ''' Writes the footer only while ChartReadyFlag is not 1.
        ''' </summary>
        Public Sub ReportInvalidState(ByVal index As Integer, ByRef report As PassStructures.HeType)
            If ChartReadyFlag <> 1 Then
                ' The index goes in with default ToString formatting between two table strings,
                ' and both level arguments are 0.
                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(497118) & index.ToString() & StringTable.GetString(497342), 0, report, 0)
            End If
        End Sub

        ''' <summary>
        ''' Writes the summary footer only when ChartEnabledFlag is 1. ResultScale goes in with its
        ''' default ToString formatting.
        ''' </summary>
        Public Sub AppendSummaryReport(ByRef report As PassStructures.HeType)
            Dim part1, part2, part3, part4, part5, part6 As String
            If ChartEnabledFlag = 1 Then
                Dim intro As String = StringTable.GetString(497328)
                part1 = StringTable.GetString(496159) & ResultScale.ToString() & StringTable.GetString(496295)
                part2 = StringTable.GetString(518051)
                part3 = StringTable.GetString(496100)
                part4 = StringTable.GetString(497388)
                part5 = StringTable.GetString(517830)
                part6 = StringTable.GetString(518001)
                ' The intro and the six parts are joined in order into a single footer line.
                ArgumentPacker.AddFooter4Object(intro & part1 & part2 & part3 & part4 & part5 & part6, report, 0)
            End If
        End Sub
    End Structure

    ''' <summary>
    ''' One group of panel point indexes. PointIndexes is 1-based with PointCount entries.
    ''' FinishDetailText builds Text and SecondaryText, and InitializeDetailTexts builds
    ''' ColumnsText.
    ''' </summary>
    <Serializable()>
    Public Structure BAPDetailType
        ''' <summary>
        ''' Number of used entries in PointIndexes. It is 0 for Uniform and up to 3 for the other
        ''' groups.
        ''' </summary>
        Public PointCount As Integer
        ''' <summary>
        ''' Slots 1 to PointCount are filled, and slot 0 is never written.
        ''' </summary>
        Public PointIndexes() As Integer
        ''' <summary>
        ''' Ends with a separator after the last index, and is empty when PointCount is 0.
        ''' </summary>
        Public Text As String
        ''' <summary>
        ''' Holds the last two indexes only when PointCount is at least 3, and is empty otherwise.
        ''' </summary>
        Public SecondaryText As String
        ''' <summary>
        ''' Joins the Text of the other groups in a fixed order. The Configure methods never set it,
        ''' so it stays empty until InitializeDetailTexts runs.
        ''' </summary>
        Public ColumnsText As String
    End Structure

End Module
