' Collects the text and layout settings of an automatic report kept in
' HeaderEnvironment.AutoReport: footer lines in three separate lists, definition lines, table
' rows, column spacings and the initial report setup. Each footer and definition list is 1-based.
' Its count field is raised first, and the new count is both the capacity passed to
' EnsureObjectArrayCapacity and the slot the item is stored in. The Pair, Triple, Quad and Indexed
' variants only build one string, padding pieces with PadStringAtColumn where asked, and then call
' AddFooter1, AddFooter2 or AddFooter4, so in this module those three are the only places footer
' counters change. InitializeReport builds a new AutoReportType and hands it to SetAutoReport,
' while the title helpers split a leading parenthesised token off a title and test it
' case-insensitively against string-table keywords.
Partial Friend Module ArgumentPacker
    ''' <summary>
    ''' Appends to the first footer list. NumFooters1 is raised before the store, so starting from
    ''' zero the first footer lands at index 1 and index 0 is never written. Footer1WrapIndent is
    ''' one value for the whole list, so the last call's WrapIndent replaces any earlier one.
    ''' </summary>
    Public Sub AddFooter1(ByVal Footer As Object,
                          ByRef HeaderEnvironment As PassStructures.HeType,
                          Optional ByVal WrapIndent As Integer = 0)
        With HeaderEnvironment.AutoReport
            .NumFooters1 += 1
            ArrayHelpers.EnsureObjectArrayCapacity(.NumFooters1, .Footers1, ConstantTable2.ConstantHashValue(15))
            .Footers1(.NumFooters1) = Footer
            .Footer1WrapIndent = WrapIndent
        End With
    End Sub

    ''' <summary>
    ''' Same steps as AddFooter1, but on the second list, whose counter and wrap indent are
    ''' independent of list 1.
    ''' </summary>
    Public Sub AddFooter2(ByVal Footer As Object,
                          ByRef HeaderEnvironment As PassStructures.HeType,
                          Optional ByVal WrapIndent As Integer = 0)
        With HeaderEnvironment.AutoReport
            .NumFooters2 += 1
            ArrayHelpers.EnsureObjectArrayCapacity(.NumFooters2, .Footers2, ConstantTable2.ConstantHashValue(15))
            .Footers2(.NumFooters2) = Footer
            .Footer2WrapIndent = WrapIndent
        End With
    End Sub

    ''' <summary>
    ''' Same steps again for the fourth list, with its own counter and indent.
    ''' </summary>
    Public Sub AddFooter4(ByVal Footer As Object,
                          ByRef HeaderEnvironment As PassStructures.HeType,
                          Optional ByVal WrapIndent As Integer = 0)
        With HeaderEnvironment.AutoReport
            .NumFooters4 += 1
            ArrayHelpers.EnsureObjectArrayCapacity(.NumFooters4, .Footers4, ConstantTable2.ConstantHashValue(15))
            .Footers4(.NumFooters4) = Footer
            .Footer4WrapIndent = WrapIndent
        End With
    End Sub

    ''' <summary>
    ''' Passes the footer straight to AddFooter1, so the same counter, index and indent rules apply.
    ''' </summary>
    Public Sub AddFooter1Object(ByVal Footer As Object,
                                ByRef HeaderEnvironment As PassStructures.HeType,
                                Optional ByVal WrapIndent As Integer = 0)
        AddFooter1(Footer, HeaderEnvironment, WrapIndent)
    End Sub

    ''' <summary>
    ''' The &amp; operator turns each Object into text, with Nothing becoming an empty string, and
    ''' the two pieces form one line joined by two spaces: "Total" and 12 give "Total  12".
    ''' </summary>
    Public Sub AddFooter1Pair(ByVal Footer As Object,
                              ByVal Argument2 As Object,
                              ByRef HeaderEnvironment As PassStructures.HeType,
                              Optional ByVal WrapIndent As Integer = 0)
        AddFooter1(Footer & "  " & Argument2, HeaderEnvironment, WrapIndent)
    End Sub

    ''' <summary>
    ''' Separates the three values with string-table entry 3069157, not the literal two spaces used
    ''' by the Pair and Quad forms.
    ''' </summary>
    Public Sub AddFooter1Triple(ByVal Footer As Object,
                                ByVal Argument2 As Object,
                                ByVal Argument3 As Object,
                                ByRef HeaderEnvironment As PassStructures.HeType,
                                Optional ByVal WrapIndent As Integer = 0)
        AddFooter1(Footer & StringTable.GetString(3069157) & Argument2 & StringTable.GetString(3069157) & Argument3, HeaderEnvironment, WrapIndent)
    End Sub

    ''' <summary>
    ''' Joins Footer and the four further arguments, five values in all, with two spaces between
    ''' each, and stores the result as one line in list 1.
    ''' </summary>
    Public Sub AddFooter1Quad(ByVal Footer As Object,
                              ByVal Argument2 As Object,
                              ByVal Argument3 As Object,
                              ByVal Argument4 As Object,
                              ByVal Argument5 As Object,
                              ByRef HeaderEnvironment As PassStructures.HeType,
                              Optional ByVal WrapIndent As Integer = 0)
        AddFooter1(Footer & "  " & Argument2 & "  " & Argument3 & "  " & Argument4 & "  " & Argument5, HeaderEnvironment, WrapIndent)
    End Sub

    Public Sub AddFooter2Object(ByVal Footer As Object,
                                ByRef HeaderEnvironment As PassStructures.HeType,
                                Optional ByVal WrapIndent As Integer = 0)
        AddFooter2(Footer, HeaderEnvironment, WrapIndent)
    End Sub

    ''' <summary>
    ''' Uses string-table entry 3069145 as its separator, not the literal two spaces of
    ''' AddFooter1Pair.
    ''' </summary>
    Public Sub AddFooter2Pair(ByVal Footer As Object,
                              ByVal Argument2 As Object,
                              ByRef HeaderEnvironment As PassStructures.HeType,
                              Optional ByVal WrapIndent As Integer = 0)
        AddFooter2(Footer & StringTable.GetString(3069145) & Argument2, HeaderEnvironment, WrapIndent)
    End Sub

    Public Sub AddFooter4Object(ByVal Footer As Object,
                                ByRef HeaderEnvironment As PassStructures.HeType,
                                Optional ByVal WrapIndent As Integer = 0)
        AddFooter4(Footer, HeaderEnvironment, WrapIndent)
    End Sub

    ''' <summary>
    ''' Each Indexed variant pads every value to its own column with PadStringAtColumn, then calls
    ''' the matching unpadded method. Any separator is therefore inserted between pieces that are
    ''' already padded.
    ''' </summary>
    Public Sub AddFooter1Indexed(ByVal Footer As Object,
                                 ByVal Column As Integer,
                                 ByRef HeaderEnvironment As PassStructures.HeType,
                                 Optional ByVal WrapIndent As Integer = 0)
        AddFooter1Object(PadStringAtColumn(Footer, Column), HeaderEnvironment, WrapIndent)
    End Sub

    Public Sub AddFooter1IndexedPair(ByVal Footer As Object,
                                     ByVal Column As Integer,
                                     ByVal Argument2 As Object,
                                     ByVal Column2 As Integer,
                                     ByRef HeaderEnvironment As PassStructures.HeType,
                                     Optional ByVal WrapIndent As Integer = 0)
        AddFooter1Pair(PadStringAtColumn(Footer, Column), PadStringAtColumn(Argument2, Column2), HeaderEnvironment, WrapIndent)
    End Sub

    Public Sub AddFooter1IndexedTriple(ByVal Footer As Object,
                                       ByVal Column As Integer,
                                       ByVal Argument2 As Object,
                                       ByVal Column2 As Integer,
                                       ByVal Argument3 As Object,
                                       ByVal Column3 As Integer,
                                       ByRef HeaderEnvironment As PassStructures.HeType,
                                       Optional ByVal WrapIndent As Integer = 0)
        AddFooter1Triple(PadStringAtColumn(Footer, Column), PadStringAtColumn(Argument2, Column2), PadStringAtColumn(Argument3, Column3), HeaderEnvironment, WrapIndent)
    End Sub

    Public Sub AddFooter1IndexedQuad(ByVal Footer As Object,
                                     ByVal Column As Integer,
                                     ByVal Argument2 As Object,
                                     ByVal Column2 As Integer,
                                     ByVal Argument3 As Object,
                                     ByVal Column3 As Integer,
                                     ByVal Argument4 As Object,
                                     ByVal Column4 As Integer,
                                     ByVal Argument5 As Object,
                                     ByVal Column5 As Integer,
                                     ByRef HeaderEnvironment As PassStructures.HeType,
                                     Optional ByVal WrapIndent As Integer = 0)
        ' Column pads Footer, Column2 pads Argument2, and so on, each pair on its own. The five
        ' results then go through AddFooter1Quad.
        AddFooter1Quad(PadStringAtColumn(Footer, Column), PadStringAtColumn(Argument2, Column2), PadStringAtColumn(Argument3, Column3), PadStringAtColumn(Argument4, Column4), PadStringAtColumn(Argument5, Column5), HeaderEnvironment, WrapIndent)
    End Sub

    Public Sub AddFooter2Indexed(ByVal Footer As Object,
                                 ByVal Column As Integer,
                                 ByRef HeaderEnvironment As PassStructures.HeType,
                                 Optional ByVal WrapIndent As Integer = 0)
        AddFooter2Object(PadStringAtColumn(Footer, Column), HeaderEnvironment, WrapIndent)
    End Sub

    Public Sub AddFooter2IndexedPair(ByVal Footer As Object,
                                     ByVal Column As Integer,
                                     ByVal Argument2 As Object,
                                     ByVal Column2 As Integer,
                                     ByRef HeaderEnvironment As PassStructures.HeType,
                                     Optional ByVal WrapIndent As Integer = 0)
        ' Pads both values, then AddFooter2Pair puts its string-table separator between them.
        AddFooter2Pair(PadStringAtColumn(Footer, Column), PadStringAtColumn(Argument2, Column2), HeaderEnvironment, WrapIndent)
    End Sub

    ''' <summary>
    ''' Same pattern as the footer lists. NumDefinitions is raised first, so the first definition
    ''' sits at index 1, and the last call's WrapIndent becomes the indent for every definition.
    ''' </summary>
    Public Sub AddDefinition(ByVal Definitions As Object,
                             ByRef HeaderEnvironment As PassStructures.HeType,
                             Optional ByVal WrapIndent As Integer = 0)
        With HeaderEnvironment.AutoReport
            .NumDefinitions += 1
            ArrayHelpers.EnsureObjectArrayCapacity(.NumDefinitions, .Definitions, ConstantTable2.ConstantHashValue(15))
            .Definitions(.NumDefinitions) = Definitions
            .DefinitionWrapIndent = WrapIndent
        End With
    End Sub

    ''' <summary>
    ''' The default WrapIndent here is 3, not 0 as in AddDefinition. Callers that omit it,
    ''' AddDefinitions included, therefore set DefinitionWrapIndent to 3.
    ''' </summary>
    Public Sub AddDefinitionObject(ByVal Definitions As Object,
                                   ByRef HeaderEnvironment As PassStructures.HeType,
                                   Optional ByVal WrapIndent As Integer = 3)
        AddDefinition(Definitions, HeaderEnvironment, WrapIndent)
    End Sub

    Public Sub AddDefinitions(ByVal DefinitionCount As Integer,
                              ByRef Definitions() As String,
                              ByRef HeaderEnvironment As PassStructures.HeType)

        Dim Definition As Integer
        ' DefinitionCount only decides whether the loop runs. It is then replaced by the array's
        ' upper bound, so every entry from index 1 up is considered whatever count was passed.
        ' Definitions must not be Nothing when the count is positive, or GetUpperBound fails.
        If DefinitionCount > 0 Then
            DefinitionCount = Definitions.GetUpperBound(0)
            For Definition = 1 To DefinitionCount
                ' Index 0 is skipped, and so is any entry that is empty or only spaces after Trim.
                ' For {"x", "A", "  ", "B"} only "A" and "B" are added, and NumDefinitions rises
                ' by 2.
                If Len(Trim(Definitions(Definition))) > 0 Then
                    AddDefinitionObject(Definitions(Definition), HeaderEnvironment)
                End If
            Next Definition
        End If
    End Sub

    ''' <summary>
    ''' Only raises NumRows and passes the new row count to EnsureObjectGridCapacity. No cell is
    ''' written here, so callers fill row NumRows afterwards.
    ''' </summary>
    Public Sub AddRow(ByRef HeaderEnvironment As PassStructures.HeType)
        Dim TableCols As Integer
        With HeaderEnvironment.AutoReport
            .NumRows += 1
            ' With no table yet the column count falls back to 1. Otherwise it is the upper bound
            ' of the second dimension, for example 4 for a grid declared (10, 4), so the current
            ' width is passed on unchanged.
            If .TableData Is Nothing Then
                TableCols = 1
            Else
                TableCols = .TableData.GetUpperBound(1)
            End If
            ArrayHelpers.EnsureObjectGridCapacity(.NumRows, TableCols, .TableData, ConstantTable2.ConstantHashValue(149), TableCols)
        End With
    End Sub

    ''' <summary>
    ''' Forwards to AddRow with no added steps.
    ''' </summary>
    Public Sub AddRowDirect(ByRef HeaderEnvironment As PassStructures.HeType)
        AddRow(HeaderEnvironment)
    End Sub

    Public Sub InitializeReport(ByVal ReportTitle As String,
              ByVal ColumnTitles(,) As Object,
              ByVal TableData(,) As Object,
              ByVal ColumnJustification() As Integer,
              ByVal AutoDecimalFormat() As Integer,
              ByVal Subheadings1() As String,
              ByVal Subheading1WrapIndent As Integer,
              ByVal Footers1() As String,
              ByVal Footer1WrapIndent As Integer,
              ByRef HeaderEnvironment As PassStructures.HeType,
              Optional ByVal DefaultColumnJustification As Integer = 1,
              Optional ByVal DefaultAutoDecimalFormat As Integer = -1,
              Optional ByVal TreeReportTitle As String = "",
              Optional ByVal TreeReportTitleAddText As String = "",
              Optional ByVal ReportTitleType As Integer = 0,
              Optional ByVal Precision As PASS_2025.Enums._Precision = PASS_2025.Enums._Precision.[Double],
              Optional ByVal TableColumnSpacingMultFactor As Single = 1,
              Optional ByVal Subheading1ColumnSpacingMultFactor As Single = 0.25,
              Optional ByVal Footer1ColumnSpacingMultFactor As Single = 0.5,
              Optional ByVal TableSubTitle As String = "")
        ' Counters such as NumFooters1, NumDefinitions and NumRows are not assigned here, even
        ' though Footers1 and TableData may already hold items. Arrays are reference types, so the
        ' report shares the caller's arrays rather than holding copies.
        Dim AutoReport As AutoReportType
        With AutoReport
            .ReportTitle = ReportTitle
            .ColumnTitles = ColumnTitles
            .TableData = TableData
            .ColumnJustification = ColumnJustification
            .AutoDecimalFormat = AutoDecimalFormat
            .Subheadings1 = Subheadings1
            .Subheading1WrapIndent = Subheading1WrapIndent
            .Footers1 = Footers1
            .Footer1WrapIndent = Footer1WrapIndent
            .DefaultColumnJustification = DefaultColumnJustification
            .DefaultAutoDecimalFormat = DefaultAutoDecimalFormat
            .TreeReportTitle = TreeReportTitle
            .TreeReportTitleAddText = TreeReportTitleAddText
            .ReportTitleType = ReportTitleType
            .Precision = Precision
            .TableColumnSpacingMultFactor = TableColumnSpacingMultFactor
            .Subheading1ColumnSpacingMultFactor = Subheading1ColumnSpacingMultFactor
            .Footer1ColumnSpacingMultFactor = Footer1ColumnSpacingMultFactor
            .TableSubTitle = TableSubTitle
        End With
        SetAutoReport(AutoReport, HeaderEnvironment)

    End Sub

    Public Sub InitializeSimpleReport(ByVal ReportTitle As String,
              ByVal ColumnTitles(,) As Object,
              ByVal TableData(,) As Object,
              ByVal ColumnJustification() As Integer,
              ByVal AutoDecimalFormat() As Integer,
              ByRef HeaderEnvironment As PassStructures.HeType,
              Optional ByVal DefaultColumnJustification As Integer = 1,
              Optional ByVal DefaultAutoDecimalFormat As Integer = -1,
              Optional ByVal TreeReportTitle As String = "",
              Optional ByVal TreeReportTitleAddText As String = "",
              Optional ByVal ReportTitleType As Integer = 0,
              Optional ByVal Precision As PASS_2025.Enums._Precision = PASS_2025.Enums._Precision.[Double],
              Optional ByVal TableColumnSpacingMultFactor As Single = 1)
        ' Passes Nothing for subheadings and footers, with zero indents. It keeps 0.25 as the
        ' subheading spacing factor but uses 1 for the footer factor, where InitializeReport
        ' defaults to 0.5, and passes an empty table subtitle.
        InitializeReport(ReportTitle, ColumnTitles, TableData, ColumnJustification, AutoDecimalFormat,
              Nothing, 0, Nothing, 0,
              HeaderEnvironment,
              DefaultColumnJustification, DefaultAutoDecimalFormat, TreeReportTitle, TreeReportTitleAddText, ReportTitleType,
              Precision, TableColumnSpacingMultFactor, 0.25, 1, "")
    End Sub

    Public Sub SetFixedColumnSpacings(ColumnAfterSpace() As Integer,
                                      Spacing() As Single,
                                      ByRef HeaderEnvironment As PassStructures.HeType)
        Dim NumColumnsAddingSpaceFor As Integer
        Dim DatumNum As Integer
        With HeaderEnvironment.AutoReport
            ' The target upper bound starts at NumColumns and is raised to the largest listed
            ' column, so every index written below exists. NumColumns 4 with columns {2, 6} gives
            ' bound 6.
            NumColumnsAddingSpaceFor = .NumColumns

            For DatumNum = 0 To ColumnAfterSpace.GetUpperBound(0)
                NumColumnsAddingSpaceFor = NumericHelpers.MaxInt(ColumnAfterSpace(DatumNum), NumColumnsAddingSpaceFor)
            Next
            ' ReDim Preserve keeps existing spacings up to the new bound. An array already longer
            ' than that bound is cut back to it.
            ReDim Preserve .FixedColumnSpacings(NumColumnsAddingSpaceFor)
            For DatumNum = 0 To ColumnAfterSpace.GetUpperBound(0)
                ' Spacing is read in step with ColumnAfterSpace, so it needs at least as many
                ' entries. In the example above, slots 2 and 6 are set and the other slots keep
                ' their values.
                .FixedColumnSpacings(ColumnAfterSpace(DatumNum)) = Spacing(DatumNum)
            Next
        End With
    End Sub

    Public Sub SetColumnSpacings(ColumnAfterSpace() As Integer,
                                 Spacing() As Single,
                                 ByRef HeaderEnvironment As PassStructures.HeType)

        ' Spacings arrive as multiples of the scaled font size and are converted before storage:
        ' 1.5 with a scaled size of 12 becomes 18. SpacingPixels is sized to match
        ' ColumnAfterSpace, so Spacing must have at least that many entries.
        Dim SpacingPixels(ColumnAfterSpace.GetUpperBound(0)) As Single
        Dim DatumNum As Integer

        For DatumNum = 0 To ColumnAfterSpace.GetUpperBound(0)
            SpacingPixels(DatumNum) = Spacing(DatumNum) * GetScaledFontSize()
        Next
        SetFixedColumnSpacings(ColumnAfterSpace, SpacingPixels, HeaderEnvironment)
    End Sub

    Public Sub SetColumnSpacing(ColumnAfterSpace As Integer,
                                Spacing As Single,
                                ByRef HeaderEnvironment As PassStructures.HeType)
        ' Wraps the single column and spacing in one-element arrays so that they also get the
        ' font-size scaling in SetColumnSpacings.
        Dim AfterSpaceColumns(0) As Integer
        AfterSpaceColumns(0) = ColumnAfterSpace
        Dim SpacingAmounts(0) As Single
        SpacingAmounts(0) = Spacing
        SetColumnSpacings(AfterSpaceColumns, SpacingAmounts, HeaderEnvironment)
    End Sub

    Public Sub ExtractTitleText(ByRef StringToSearch As Object,
                                ByRef FirstVariable As String,
                                Optional ByVal ClearStringOnMatch As Boolean = True,
                                Optional ByVal CheckTitleKeywords As Boolean = True)
        Dim BracketPosition As Integer
        Dim FirstSpacePosition As Integer
        ' Cleared first, so FirstVariable stays empty unless the text starts with "(" followed by
        ' at least one character and then a space.
        FirstVariable = ""

        If InStr(CStr(StringToSearch), "(") > 0 Then
            BracketPosition = InStr(CStr(StringToSearch), "(")
            ' Only a bracket in the first position counts. A "(" later in the text leaves
            ' StringToSearch unchanged.
            If BracketPosition = 1 Then
                FirstSpacePosition = InStr(CStr(StringToSearch), " ")
                ' If the first space is at position 2 or earlier, or there is none (InStr gives
                ' 0), nothing is extracted.
                If FirstSpacePosition > 2 Then
                    ' Because BracketPosition is 1, this takes the first FirstSpacePosition
                    ' characters, space included. Replace removes every occurrence of that prefix,
                    ' not just the leading one, and Mid drops the first and last characters. So
                    ' "(Abc) rest" gives prefix "(Abc) ", remaining text "rest" and FirstVariable
                    ' "Abc)".
                    FirstVariable = Left(CStr(StringToSearch), FirstSpacePosition - BracketPosition + 1)
                    StringToSearch = Replace(CStr(StringToSearch), FirstVariable, "")
                    FirstVariable = Mid(FirstVariable, 2, FirstVariable.Length - 2)
                    ' The keyword tests use ContainsText, so case is ignored. Or evaluates all
                    ' three tests even when the first one already matches.
                    If CheckTitleKeywords Then
                        If ContainsText(FirstVariable, StringTable.GetString(3162789)) Or
                           ContainsText(FirstVariable, StringTable.GetString(3162783)) Or
                           ContainsText(FirstVariable, StringTable.GetString(3162760)) Then
                            ' On a match, the remaining text is appended to the token after the
                            ' character from constant-table entry 107. The source is then emptied
                            ' unless ClearStringOnMatch is False, so the whole title ends up in
                            ' FirstVariable.
                            FirstVariable = CStr(FirstVariable & (ChrW(ConstantTable2.ConstantHashValue(107)) & StringToSearch))
                            If ClearStringOnMatch Then
                                StringToSearch = ""
                            End If
                        ElseIf ContainsText(FirstVariable, StringTable.GetString(3162765)) Then
                            ' For this fourth keyword the token is still removed from the text,
                            ' but the remaining text is kept and gets a leading tab.
                            StringToSearch = ControlChars.Tab & StringToSearch
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Public Function ParseHeaderText(ByVal StringToSearch As String) As String
        Dim Fields(0) As String
        ParseHeaderText = ""
        ' Fields is declared with one slot at index 0, yet index 1 is read once SplitFields
        ' reports at least one field. The result therefore depends on SplitFields filling from
        ' index 1, and with zero fields it stays empty.
        If DelimitedTextParser.SplitFields(StringToSearch, StringTable.GetString(3162917), Fields) >= 1 Then
            ParseHeaderText = Fields(1)
        End If
    End Function

    Public Function ContainsText(ByVal StringToSearch As String,
                                 ByVal StringToSearchFor As String) As Boolean
        Dim TextToSearch As String = ""
        ' When the text contains string-table entry 3163005, only the part returned by
        ' ParseHeaderText is searched, so words outside that part cannot match.
        If InStr(StringToSearch, StringTable.GetString(3163005)) > 0 Then
            TextToSearch = ParseHeaderText(StringToSearch)
        Else
            TextToSearch = StringToSearch
        End If

        ' Both sides are upper-cased before InStr, which makes the test case-insensitive: "Mean"
        ' matches "MEAN DIFFERENCE".
        Return InStr(UCase(TextToSearch), UCase(StringToSearchFor)) > 0
    End Function
End Module
