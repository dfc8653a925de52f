' Moves chart style data between stored settings and the global style catalogs. The Parse helpers
' read one setting by section and key, pass its text to ChartSerializer, and retry with a built-in
' fallback text if the read or the parse throws. The Write*Styles routines and
' FillShapeIndexTables walk the primary and secondary list of each catalog, build a key from a
' prefix plus the element number, and load each element in turn. The Export*Table routines go the
' other way and pass one chosen list to the Save helpers. Only FillShapeIndexTables resizes its
' arrays; every other loop indexes catalog arrays up to their counts, so those arrays must already
' be that large.
Partial Module ShapeDataIo
    ''' <summary>
    ''' Non-numeric text, including an empty string, returns a fixed table value instead of reaching
    ''' Val, which would give 0. Text that passes IsNumeric is converted by Val.
    ''' </summary>
    Function ParseNumericOrDefault(ByRef text As String) As Double
        If Not IsNumeric(text) Then
            Return ConstantTable2.ConstantKeyValue(5)
        End If
        Return Val(text)
    End Function
    Function LookupRoundedIndex(ByRef text As String) As Integer
        ' The text is normalized through NumericHelpers, then CInt rounds half to even, so 2.5
        ' becomes 2 and 3.5 becomes 4.
        Dim index As Integer = CInt(NumericHelpers.ParseAndNormalize(text))
        ' Values above the threshold are returned unchanged. Any value at or below it is remapped
        ' through RoundedIndexMap, so it must be a valid index into that array.
        If index > ConstantTable2.ConstantHashValue(67) Then
            Return index
        End If
        Return GlobalState.RoundedIndexMap(index)
    End Function
    Sub FillShapeIndexTables()

        ' A missing setting defaults to the decimal text of an RGB value with three equal
        ' components. Trim removes the leading space that Str puts before non-negative numbers.
        Dim defaultValue As String = Trim(Str(RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953))))
        Dim key As String
        Dim index As Integer
        ' ReDim without Preserve discards the previous contents, so every element is reloaded from
        ' settings below.
        ReDim GlobalState.ShapeIndexTables.PrimaryIndexes(GlobalState.ShapeIndexTables.PrimaryCount + ConstantTable2.ConstantHashValue(1) - 1)
        For index = ConstantTable2.ConstantHashValue(1) To GlobalState.ShapeIndexTables.PrimaryCount Step ConstantTable2.ConstantHashValue(1)
            ' The key is the prefix followed directly by the element number, with no space,
            ' because Str's leading space was trimmed. Element 3 gives the prefix plus "3".
            key = StringTable.GetString(2399997) & Trim(Str(index))
            ' Val reads the leading numeric part of the stored text and gives 0 if there is none.
            ' CInt then rounds the result and throws OverflowException if it lies outside Integer
            ' range.
            GlobalState.ShapeIndexTables.PrimaryIndexes(index) = CInt(Val(MeasureHelper.ReadSetting(ConstantTable2.ConstantHashValue(0), StringTable.GetString(2399974), key, defaultValue, ConstantTable2.ConstantHashValue(451))))
        Next
        ' The secondary table is rebuilt the same way, with the same default value and section and
        ' a different key prefix.
        ReDim GlobalState.ShapeIndexTables.SecondaryIndexes(GlobalState.ShapeIndexTables.SecondaryCount + ConstantTable2.ConstantHashValue(1) - 1)
        For index = ConstantTable2.ConstantHashValue(1) To GlobalState.ShapeIndexTables.SecondaryCount Step ConstantTable2.ConstantHashValue(1)
            key = StringTable.GetString(2397169) & Trim(Str(index))
            GlobalState.ShapeIndexTables.SecondaryIndexes(index) = CInt(Val(MeasureHelper.ReadSetting(ConstantTable2.ConstantHashValue(0), StringTable.GetString(2399974), key, defaultValue, ConstantTable2.ConstantHashValue(451))))
        Next
    End Sub
    ''' <summary>
    ''' Loads every primary and secondary fill from settings through ParseFill. Each array element
    ''' is passed ByRef, so changes that ParseFill makes to its value argument land in the catalog
    ''' itself. Both lists share one section and differ only in key prefix.
    ''' </summary>
    Sub WriteFillStyles()
        Dim key As String
        Dim section As String
        For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.ButtonLayout.PrimaryCount Step ConstantTable2.ConstantHashValue(1)
            key = StringTable.GetString(2419714) & Trim(Str(index))
            section = StringTable.GetString(2419830)
            ParseFill(section, key, GlobalState.ButtonLayout.PrimaryFills(index))
        Next
        For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.ButtonLayout.SecondaryCount Step ConstantTable2.ConstantHashValue(1)
            key = StringTable.GetString(2419888) & Trim(Str(index))
            section = StringTable.GetString(2419830)
            ParseFill(section, key, GlobalState.ButtonLayout.SecondaryFills(index))
        Next
    End Sub
    ''' <summary>
    ''' Loads gradient catalog entries through ParseGradient, following the same pattern as
    ''' WriteFillStyles: one shared section, a separate key prefix for each list, and ByRef array
    ''' elements.
    ''' </summary>
    Sub WriteGradientStyles()
        Dim key As String
        Dim section As String
        For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.GradientCatalog.PrimaryCount Step ConstantTable2.ConstantHashValue(1)
            key = StringTable.GetString(2419851) & Trim(Str(index))
            section = StringTable.GetString(2420029)
            ParseGradient(section, key, GlobalState.GradientCatalog.PrimaryGradients(index))
        Next
        For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.GradientCatalog.SecondaryCount Step ConstantTable2.ConstantHashValue(1)
            key = StringTable.GetString(2420009) & Trim(Str(index))
            section = StringTable.GetString(2420029)
            ParseGradient(section, key, GlobalState.GradientCatalog.SecondaryGradients(index))
        Next
    End Sub
    ''' <summary>
    ''' Loads line styles through ParseLineFormat, following the same pattern, with primary and
    ''' secondary keys kept in one section.
    ''' </summary>
    Sub WriteLineStyles()
        Dim key As String
        Dim section As String
        For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.LineStyles.PrimaryCount Step ConstantTable2.ConstantHashValue(1)
            key = StringTable.GetString(2419985) & Trim(Str(index))
            section = StringTable.GetString(2419983)
            ParseLineFormat(section, key, GlobalState.LineStyles.PrimaryLines(index))
        Next
        For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.LineStyles.SecondaryCount Step ConstantTable2.ConstantHashValue(1)
            key = StringTable.GetString(2420082) & Trim(Str(index))
            section = StringTable.GetString(2419983)
            ParseLineFormat(section, key, GlobalState.LineStyles.SecondaryLines(index))
        Next
    End Sub

    ''' <summary>
    ''' Reads the setting, using a default text when the key is missing, and parses it into value.
    ''' If either the read or the parse throws, the fallback text is parsed instead. An exception
    ''' from that second parse is not caught and reaches the caller.
    ''' </summary>
    Sub ParseGradient(ByRef section As String, ByRef key As String, ByRef value As ChartModel.GradientStructure)
        Dim text As String = Nothing
        Try
            text = MeasureHelper.ReadSetting(ConstantTable2.ConstantHashValue(0), section, key, StringTable.GetString(2420057), ConstantTable2.ConstantHashValue(451))
            ChartSerializer.LoadGradient(text, value)
        Catch ex As Exception
            text = StringTable.GetString(2420063)
            ChartSerializer.LoadGradient(text, value)
        End Try
    End Sub
    Sub ParseLineFormat(ByRef section As String, ByRef key As String, ByRef value As ChartModel.LineFormatStructure)
        Dim text As String = Nothing
        Try
            ' Reads through ReadSettingText, which takes one argument fewer than the ReadSetting
            ' calls in the other Parse helpers.
            text = MeasureHelper.ReadSettingText(ConstantTable2.ConstantHashValue(0), section, key, StringTable.GetString(2420220))
            ChartSerializer.ParseLineFormat(text, value)
        Catch ex As Exception
            ' The fallback text replaces whatever was read, so a malformed stored value is not
            ' parsed a second time.
            text = StringTable.GetString(2420199)
            ChartSerializer.ParseLineFormat(text, value)
        End Try
    End Sub
    ''' <summary>
    ''' Symbols use the same read-then-fallback pattern. Value is ByRef, so the caller's structure
    ''' receives any change made here.
    ''' </summary>
    Sub ParseSymbol(ByRef section As String, ByRef key As String, ByRef value As ChartModel.SymbolStructure)
        Dim text As String = Nothing
        Try
            text = MeasureHelper.ReadSetting(ConstantTable2.ConstantHashValue(0), section, key, StringTable.GetString(2420232), ConstantTable2.ConstantHashValue(451))
            ChartSerializer.ParseSymbol(text, value)
        Catch ex As Exception
            text = StringTable.GetString(2417168)
            ChartSerializer.ParseSymbol(text, value)
        End Try
    End Sub
    ''' <summary>
    ''' Fills use the same read-then-fallback pattern. A failure while reading and a failure while
    ''' parsing both fall through to the fallback text.
    ''' </summary>
    Sub ParseFill(ByRef section As String, ByRef key As String, ByRef value As ChartModel.FillStructure)
        Dim text As String = Nothing
        Try
            text = MeasureHelper.ReadSetting(ConstantTable2.ConstantHashValue(0), section, key, StringTable.GetString(2417367), ConstantTable2.ConstantHashValue(451))
            ChartSerializer.LoadFill(text, value)
        Catch ex As Exception
            text = StringTable.GetString(2417474)
            ChartSerializer.LoadFill(text, value)
        End Try
    End Sub
    Sub ApplyPanelObject(ByRef index As Integer, ByRef panelObject As PassStructures.PanelObjType, ByRef panel As PASS_2025.PanelFrm)

    End Sub

    ''' <summary>
    ''' Saves one list of gradients. ConstantHashValue(1) selects the primary list and
    ''' ConstantHashValue(2) the secondary list. Any other table value matches no Case, and nothing
    ''' is saved. Both lists go to one section and are told apart by key prefix.
    ''' </summary>
    Sub ExportPanelTable(ByVal table As Integer)
        Dim section As String
        Dim key As String
        Select Case table
            Case ConstantTable2.ConstantHashValue(1)
                ' Keys are built as prefix plus trimmed element number, the same scheme the
                ' loaders use, but the section and prefixes here come from different table
                ' strings.
                For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.GradientCatalog.PrimaryCount Step ConstantTable2.ConstantHashValue(1)
                    section = StringTable.GetString(2417623)
                    key = StringTable.GetString(2422958) & Trim(Str(index))
                    SaveGradient(section, key, GlobalState.GradientCatalog.PrimaryGradients(index))
                Next
            Case ConstantTable2.ConstantHashValue(2)
                For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.GradientCatalog.SecondaryCount Step ConstantTable2.ConstantHashValue(1)
                    section = StringTable.GetString(2417623)
                    key = StringTable.GetString(2423398) & Trim(Str(index))
                    SaveGradient(section, key, GlobalState.GradientCatalog.SecondaryGradients(index))
                Next
        End Select
    End Sub
    ''' <summary>
    ''' Saves primary or secondary symbols through SaveSymbol, using the same table selection rule.
    ''' An unmatched value saves nothing.
    ''' </summary>
    Sub ExportSymbolTable(ByVal table As Integer)
        Dim section As String = Nothing
        Dim key As String
        Select Case table
            Case ConstantTable2.ConstantHashValue(1)
                For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.SymbolCatalog.PrimaryCount Step ConstantTable2.ConstantHashValue(1)
                    key = StringTable.GetString(2422007) & Trim(Str(index))
                    section = StringTable.GetString(2421998)
                    SaveSymbol(section, key, GlobalState.SymbolCatalog.PrimarySymbols(index))
                Next
            Case ConstantTable2.ConstantHashValue(2)
                For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.SymbolCatalog.SecondaryCount Step ConstantTable2.ConstantHashValue(1)
                    key = StringTable.GetString(2421955) & Trim(Str(index))
                    section = StringTable.GetString(2421998)
                    SaveSymbol(section, key, GlobalState.SymbolCatalog.SecondarySymbols(index))
                Next
        End Select
    End Sub
    ''' <summary>
    ''' Uses the same selection rule, but walks LineStyles and saves each entry through
    ''' SaveLineFormat.
    ''' </summary>
    Sub ExportGradientTable(ByVal table As Integer)
        Dim section As String = Nothing
        Dim key As String
        Select Case table
            Case ConstantTable2.ConstantHashValue(1)
                For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.LineStyles.PrimaryCount Step ConstantTable2.ConstantHashValue(1)
                    key = StringTable.GetString(2422098) & Trim(Str(index))
                    section = StringTable.GetString(2422082)
                    SaveLineFormat(section, key, GlobalState.LineStyles.PrimaryLines(index))
                Next
            Case ConstantTable2.ConstantHashValue(2)
                For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.LineStyles.SecondaryCount Step ConstantTable2.ConstantHashValue(1)
                    key = StringTable.GetString(2422225) & Trim(Str(index))
                    section = StringTable.GetString(2422082)
                    SaveLineFormat(section, key, GlobalState.LineStyles.SecondaryLines(index))
                Next
        End Select
    End Sub
    ''' <summary>
    ''' Saves ButtonLayout fills through SaveFill. Table value ConstantHashValue(1) picks the
    ''' primary fills and ConstantHashValue(2) the secondary ones. Both lists share one section, and
    ''' any other value does nothing.
    ''' </summary>
    Sub ExportFillTable(ByVal table As Integer)
        Dim section As String = Nothing
        Dim key As String
        Select Case table
            Case ConstantTable2.ConstantHashValue(1)
                For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.ButtonLayout.PrimaryCount Step ConstantTable2.ConstantHashValue(1)
                    key = StringTable.GetString(2422231) & Trim(Str(index))
                    section = StringTable.GetString(2422335)
                    SaveFill(section, key, GlobalState.ButtonLayout.PrimaryFills(index))
                Next
            Case ConstantTable2.ConstantHashValue(2)
                For index As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.ButtonLayout.SecondaryCount Step ConstantTable2.ConstantHashValue(1)
                    key = StringTable.GetString(2422284) & Trim(Str(index))
                    section = StringTable.GetString(2422335)
                    SaveFill(section, key, GlobalState.ButtonLayout.SecondaryFills(index))
                Next
        End Select
    End Sub
End Module
