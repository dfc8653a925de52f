''' <summary>
''' Turns the per-panel buffers in buffers and the column data in mainData, secondData, thirdData
''' and fourthData into report tables. FillRandomKeys expands one buffer item's column labels into
''' numbered key slots, each with a random value. BuildNotationKeys gives every member a unique
''' random code in buffers.Titles. WriteSummaryTables and WriteMemberTable read those slots, each
''' gated by its own show flag, and pass header, cell, alignment and note arrays to ArgumentPacker,
''' which adds them to report. Both writers use the panelIndex field as their loop counter, and
''' CountColumns sizes the member table from the same flags that WriteMemberTable tests.
''' </summary>
Friend NotInheritable Class ReportBuilder2

#Region "DECLARATION"
    Private mode As Integer
    Private titleText As String
    Private subtitleText As String
    Private firstOption As Integer
    Private secondOption As Integer
    Private thirdOption As Integer
    Private alpha As Double
    Private beta As Double
    Private power As Double
    Private effectSize As Double
    Private ratio As Double
    Private materialName As String
    Private materialLabel As String
    Private solveFor As Integer
    Private testType As Integer
    Private sides As Integer
    Private iterations As Integer
    Private columnWidth As Integer
    Private showDetailTable As Integer
    Private showPlot As Integer
    Private showSummaryTable As Integer
    Private showReferences As Integer
    Private lowerBound As Double
    Private upperBound As Double
    Private stepSize As Double
    Private tolerance As Double
    Private unitsLabel As String
    Private scaleFactor As Double
    Private notesText As String
    Private seed As Integer
    Private sampleCount As Integer
    Private useRandom As Boolean
    Private outputName As String
    ''' <summary>
    ''' Running count of key slots filled by FillRandomKeys; after the call it holds the total of
    ''' the item's Indices values.
    ''' </summary>
    Private K As Integer
    ''' <summary>
    ''' Report that every ArgumentPacker call in this class adds to; WriteSummaryTables also flushes
    ''' it through BoundaryCalculator between tables when there is more than one panel.
    ''' </summary>
    Private report As PassStructures.HeType
    Private sectionLists(1) As PassStructures.SectionListType
    ''' <summary>
    ''' One random value per key slot written by FillRandomKeys, at indexes 1 to K; index 0 is never
    ''' written.
    ''' </summary>
    Private randomValues() As Double
    Private memberCounts() As Integer
    Private memberNames() As String
    Private memberLabels() As String
    Private panelObjects() As PassStructures.PanelObjType
    Private panelForm As PASS_2025.PanelFrm
    Private sectionCount As Integer
    Private panelCount As Integer
    Private layoutName As String
    Private layoutNames() As String
    Private sectionIds() As Integer
    Private perimeterIds() As Integer
    Private groupSizes() As Integer
    Private groupCount As Integer
    Private groupStarts(0) As Integer
    Private groupEnds(0) As Integer
    Private headerText As String
    Private footerText As String
    Private weightValues() As Double
    Private totalWeight As Double
    Private precision As Integer
    Private geometryScale As Double
    Private metricUnits As Boolean
    Private rowIndex As Integer
    ''' <summary>
    ''' Index of the buffer item that FillRandomKeys works on. The writer methods use this same
    ''' field as their For counter, so after one of them runs it holds whatever value its last loop
    ''' left.
    ''' </summary>
    Private panelIndex As Integer = 0
    ''' <summary>
    ''' Main column data: its Labels, Names and Weights make the rows of the summary table, and its
    ''' Title heads the member key column.
    ''' </summary>
    Private mainData As SeriesScaling.ProblemData
    ''' <summary>
    ''' The second, third and fourth data sets each add a column to the tables only when their
    ''' ColumnCount is above 1.
    ''' </summary>
    Private secondData As SeriesScaling.ProblemData
    Private thirdData As SeriesScaling.ProblemData
    Private fourthData As SeriesScaling.ProblemData
    Private columnIndex As Integer
    ''' <summary>
    ''' Shared output buffers: flags such as Start, Slot, Phase, Cycle and Index choose table
    ''' columns, and Items holds one entry per panel, up to Capacity.
    ''' </summary>
    Private buffers As SeriesScaling.ReportBuffers
#End Region 'DECLARATION

    ''' <summary>
    ''' Fills consecutive key slots for the item at panelIndex by repeating each column
    ''' Indices(column) times. For example, Indices of 2 and 1 put column 1's label and name in
    ''' slots 1 and 2, and column 2's in slot 3.
    ''' </summary>
    Private Sub FillRandomKeys()
        With buffers.Items(panelIndex)
            ' randomValues is sized to the item's N, so the Indices values summed over all columns
            ' must not exceed N, or K runs past the array.
            ReDim randomValues(.N)
            K = 0
            For column As Integer = 1 To .ColumnCount
                ' Ranks is reset for each column here; WriteSummaryTables later sums Ranks for
                ' each column across all items.
                .Ranks(column) = 0
                For copy As Integer = 1 To .Indices(column)
                    K += 1
                    .Keys(K) = .Labels(column)
                    randomValues(K) = PseudoRandom.NextUnitValue()
                    .Aliases(K) = .Names(column)
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Gives each of the N members a code in buffers.Titles that no earlier member holds, made of
    ''' random letters followed by a random number; WriteMemberTable shows these codes when Cycle is
    ''' 1.
    ''' </summary>
    Private Sub BuildNotationKeys()
        With buffers
            ReDim .Titles(.N)
            Dim code As Integer
            Dim key As String
            ' length is raised before its first test, so codes have at least two letters. It keeps
            ' growing until ConstantKeyValue(222) to the power length exceeds five times N; for N
            ' = 10, it stops at the first length whose power passes 50.
            Dim length As Integer = 1
            Dim threshold As Double
            Do
                length += 1
                threshold = ConstantTable2.ConstantKeyValue(222) ^ length
            Loop Until threshold > .N * 5
            For index As Integer = 1 To .N
                ' Draws fresh codes until one is not already in Titles, so a repeated code is
                ' rejected. Because the key space is more than five times N, few retries are
                ' expected.
                Do
                    key = ""
                    For position As Integer = 1 To length
                        ' Fix truncates the scaled random value to a whole number, which is then
                        ' offset by ConstantHashValue(146) to pick the character.
                        code = CInt(Fix(PseudoRandom.NextUnitValue() * ConstantTable2.ConstantKeyValue(222)))
                        key &= Chr(code + ConstantTable2.ConstantHashValue(146))
                    Next
                    ' A random whole number is appended after the letters, so every code ends in
                    ' digits.
                    code = CInt(Fix(PseudoRandom.NextUnitValue() * ConstantTable2.ConstantKeyValue(20)))
                    key &= code
                Loop While .Titles.Contains(key)
                ' Slot 0 of Titles stays empty; members use indexes 1 to N.
                .Titles(index) = key
            Next
        End With
    End Sub

    ''' <summary>
    ''' Runs only when showSummaryTable is 1. It builds a list of note lines and a main table with
    ''' one row per main column. With more than one panel it adds a second table with one row per
    ''' panel.
    ''' </summary>
    Private Sub WriteSummaryTables()
        If showSummaryTable = 1 Then
            With buffers
                Dim headers(0, 0) As Object
                Dim cells(0, 0) As Object
                Dim alignments(0) As Integer
                Dim widths(0) As Integer
                ' notes is sized generously up front and trimmed after the last line. Index 0 is
                ' never used, and lineCount is always the last filled index.
                Dim notes(ConstantTable2.ConstantHashValue(41) - 1) As String
                Dim lineCount As Integer

                lineCount = 0
                lineCount += 1
                notes(lineCount) = StringTable.GetString(1139398) & materialName
                lineCount += 1
                notes(lineCount) = PseudoRandom.FormatUnits(geometryScale, metricUnits, StringTable.GetString(1139582))

                ' The section list, perimeter list and Limit line appear only when buffers.Index
                ' is 0.
                If .Index = 0 Then
                    Dim sectionText As String = ""
                    Dim perimeterText As String = ""
                    For n As Integer = 1 To sectionCount
                        ' Each id is followed by the separator string, including the last one.
                        sectionText &= CStr(sectionIds(n)) & StringTable.GetString(1139541)
                        perimeterText &= CStr(perimeterIds(n)) & StringTable.GetString(1139541)
                    Next
                    lineCount += 1
                    notes(lineCount) = StringTable.GetString(1145888) & perimeterText
                    lineCount += 1
                    notes(lineCount) = StringTable.GetString(1145866) & sectionText
                    For panelIndex = 1 To .Capacity
                    Next
                    lineCount += 1
                    notes(lineCount) = StringTable.GetString(1146080) & CStr(.Limit)
                End If

                lineCount += 1
                notes(lineCount) = ""

                lineCount += 1
                ' The member count is followed by mainData.Variance only when the two differ; for
                ' example, N = 48 against Variance = 50 shows both numbers.
                notes(lineCount) = StringTable.GetString(1146654) & CStr(.N) & If(.N <> mainData.Variance, StringTable.GetString(1131118) & CStr(mainData.Variance) & StringTable.GetString(1131178), "")

                lineCount += 1
                notes(lineCount) = StringTable.GetString(1158042) & CStr(mainData.ColumnCount)
                ' A column count line is added only for a data set with more than one column.
                If secondData.ColumnCount > 1 Then
                    lineCount += 1
                    notes(lineCount) = StringTable.GetString(1156884) & CStr(secondData.ColumnCount)
                End If
                If thirdData.ColumnCount > 1 Then
                    lineCount += 1
                    notes(lineCount) = StringTable.GetString(1156971) & CStr(thirdData.ColumnCount)
                End If
                If fourthData.ColumnCount > 1 Then
                    lineCount += 1
                    notes(lineCount) = StringTable.GetString(1157040) & CStr(fourthData.ColumnCount)
                End If
                If secondData.ColumnCount > 1 Or thirdData.ColumnCount > 1 Then
                    lineCount += 1
                    notes(lineCount) = ""
                End If

                ' Trims notes to the lines actually written, so the report gets no empty trailing
                ' entries.
                ReDim Preserve notes(lineCount)

                ReDim headers(2, ConstantTable2.ConstantHashValue(8) - 1)
                ReDim cells(mainData.ColumnCount, ConstantTable2.ConstantHashValue(8) - 1)
                ReDim widths(mainData.ColumnCount)
                ReDim alignments(ConstantTable2.ConstantHashValue(8) - 1)

                ' There are two header rows: row 1 carries the main title over both the label and
                ' name columns, and row 2 holds the sub-headings. Text columns use alignment 0 and
                ' number columns use 1.
                headers(1, 1) = mainData.Title
                alignments(1) = 0
                headers(1, 2) = mainData.Title
                headers(2, 2) = StringTable.GetString(1155940)
                alignments(2) = 0
                headers(1, 3) = StringTable.GetString(1148568)
                alignments(3) = 1
                headers(1, 4) = StringTable.GetString(1148662)
                headers(2, 4) = StringTable.GetString(1148626)
                alignments(4) = 1
                headers(1, 5) = ""
                headers(2, 5) = StringTable.GetString(1148671)
                alignments(5) = 1
                ' Each row holds label, name, total Ranks across all panel items, that total
                ' scaled by ConstantKeyValue(10) over N, and the column's Weight scaled the same
                ' way. For example, Ranks of 3 and 2 in two items with N = 20 give a total of 5.
                For row As Integer = 1 To mainData.ColumnCount
                    cells(row, 1) = mainData.Labels(row)
                    cells(row, 2) = mainData.Names(row)
                    For panelIndex = 1 To .Capacity
                        cells(row, 3) += .Items(panelIndex).Ranks(row)
                    Next
                    cells(row, 4) = ConstantTable2.ConstantKeyValue(10) * cells(row, 3) / .N & StringTable.GetString(1148610)
                    cells(row, 5) = CStr(ConstantTable2.ConstantKeyValue(10) * mainData.Weights(row)) & StringTable.GetString(1148610)
                Next

                ' With more than one panel, the notes, the main table and a per-panel table become
                ' separate reports, with a flush after the first two. With one panel, a single
                ' report carries the table and the notes together.
                If .Capacity > 1 Then

                    ArgumentPacker.InitializeReport(StringTable.GetString(1147121), Nothing, Nothing, Nothing, Nothing, notes, 0, Nothing, 0, report, 1, columnWidth, "", "", 0, PASS_2025.Enums._Precision.Normal, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), "")
                    ArgumentPacker.InitializeSimpleReport(StringTable.GetString(1147095), headers, cells, alignments, Nothing, report, 1, columnWidth, "", "", 5, PASS_2025.Enums._Precision.Normal, ConstantTable2.ConstantSingleValue(0))
                    BoundaryCalculator.FlushReport(report)

                    ' columnTotal equals the columns the loop below fills: N plus the two share
                    ' columns, plus one for each optional set or flag. The Capacity test is always
                    ' true inside this branch. With no options and Index not 0, the total is 3.
                    Dim columnTotal As Integer = 2
                    If secondData.ColumnCount > 1 Then columnTotal += 1
                    If thirdData.ColumnCount > 1 Then columnTotal += 1
                    If fourthData.ColumnCount > 1 Then columnTotal += 1
                    If .Start = 1 Then columnTotal += 1
                    If .Slot = 1 Then columnTotal += 1
                    If .Capacity > 1 Then columnTotal += 1
                    If .Index = 0 Then columnTotal += 1

                    ReDim headers(2, columnTotal)
                    ReDim cells(.Capacity, columnTotal)
                    ReDim alignments(columnTotal)
                    ReDim widths(columnTotal)

                    ' itemNumber tracks the first member row of each panel, so the Slot column
                    ' shows that member's comment. For example, items of 4 and 3 members read
                    ' Comments(1) and then Comments(5).
                    Dim itemNumber As Integer = 1
                    Dim column As Integer = 0
                    ' The headers are rewritten with the same text on every pass; only the cells
                    ' differ from panel to panel.
                    For panelIndex = 1 To .Capacity
                        column = 0
                        If secondData.ColumnCount > 1 Then
                            column += 1
                            headers(1, column) = secondData.Title
                            alignments(column) = 0
                            widths(column) = ConstantTable2.ConstantHashValue(629)
                            cells(panelIndex, column) = .Headers(panelIndex)
                        End If
                        If thirdData.ColumnCount > 1 Then
                            column += 1
                            headers(1, column) = thirdData.Title
                            alignments(column) = 0
                            widths(column) = ConstantTable2.ConstantHashValue(629)
                            cells(panelIndex, column) = .Footers(panelIndex)
                        End If
                        If fourthData.ColumnCount > 1 Then
                            column += 1
                            headers(1, column) = fourthData.Title
                            alignments(column) = 0
                            widths(column) = ConstantTable2.ConstantHashValue(629)
                            cells(panelIndex, column) = .Notes(panelIndex)
                        End If
                        If .Start = 1 Then
                            column += 1
                            headers(1, column) = StringTable.GetString(1147781)
                            headers(2, column) = StringTable.GetString(1155940)
                            alignments(column) = 0
                            widths(column) = ConstantTable2.ConstantHashValue(629)
                            ' When End is set, the panel's Remarks are shown instead of its
                            ' Details.
                            If .[End] = 1 Then
                                cells(panelIndex, column) = .Remarks(panelIndex)
                            Else
                                cells(panelIndex, column) = .Details(panelIndex)
                            End If
                        End If
                        If .Slot = 1 Then
                            column += 1
                            headers(1, column) = StringTable.GetString(1147864)
                            headers(2, column) = StringTable.GetString(1154486)
                            alignments(column) = 0
                            widths(column) = ConstantTable2.ConstantHashValue(629)
                            cells(panelIndex, column) = .Comments(itemNumber)
                            itemNumber = itemNumber + .Items(panelIndex).N
                        End If
                        If .Index = 0 Then
                            column += 1
                            headers(1, column) = StringTable.GetString(1154467)
                            widths(column) = 0
                            alignments(column) = 1
                            cells(panelIndex, column) = .Items(panelIndex).Code
                        End If
                        column += 1
                        headers(1, column) = StringTable.GetString(1148568)
                        alignments(column) = 1
                        widths(column) = 0
                        cells(panelIndex, column) = .Items(panelIndex).N
                        If .Capacity > 1 Then
                            column += 1
                            ' The heading embeds this column's own position and the next one's,
                            ' the pair that the share and weight values occupy.
                            headers(1, column) = StringTable.GetString(1154521) & column & StringTable.GetString(1154512) & (column + 1) & StringTable.GetString(1151314)
                            headers(2, column) = StringTable.GetString(1148626)
                            alignments(column) = 1
                            widths(column) = columnWidth
                            ' The share of all members held by this panel, scaled by
                            ' ConstantKeyValue(10); the next column scales the panel's Samples
                            ' value the same way.
                            cells(panelIndex, column) = CStr(ConstantTable2.ConstantKeyValue(10) * .Items(panelIndex).N / .N) & StringTable.GetString(1148610)
                            column += 1
                            headers(1, column) = ""
                            headers(2, column) = StringTable.GetString(1148671)
                            alignments(column) = 1
                            widths(column) = columnWidth
                            cells(panelIndex, column) = CStr(ConstantTable2.ConstantKeyValue(10) * .Samples(panelIndex)) & StringTable.GetString(1148610)
                        End If
                    Next

                    ArgumentPacker.InitializeReport(StringTable.GetString(1151300), headers, cells, alignments, widths, Nothing, 0, Nothing, 0, report, 1, -1, "", "", 5, PASS_2025.Enums._Precision.Normal, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), "")

                Else
                    ' Single-panel case: the main table and the notes go into one report, with no
                    ' flush here.
                    ArgumentPacker.InitializeReport(StringTable.GetString(1147121), headers, cells, alignments, Nothing, notes, 0, Nothing, 0, report, 1, columnWidth, "", "", 0, PASS_2025.Enums._Precision.Normal, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), "")
                End If

            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs only when showDetailTable is 1 and writes one row per member across all panels. Columns
    ''' come in this order: Ordinal, Slot, second, third and fourth sets, Start, Gap, main key,
    ''' Phase, Cycle. CountColumns(1) counts the same columns, so the two must change together.
    ''' </summary>
    Private Sub WriteMemberTable()
        If showDetailTable = 1 Then
            With buffers
                Dim colCount As Integer = 0
                Dim colTotal As Integer = CountColumns(1)
                Dim alignments(colTotal) As Integer
                Dim headers(0, 0) As Object
                ' A second header row is needed only when Start, Phase or Cycle is set, since only
                ' those columns have a sub-heading.
                If .Start = 1 Or .Phase = 1 Or .Cycle = 1 Then
                    ReDim headers(2, colTotal)
                Else
                    ReDim headers(1, colTotal)
                End If

                If .Ordinal = 1 Then
                    colCount += 1
                    headers(1, colCount) = StringTable.GetString(1175098)
                    alignments(colCount) = 0
                End If
                If .Slot = 1 Then
                    colCount += 1
                    headers(1, colCount) = StringTable.GetString(1175164)
                    alignments(colCount) = 0
                End If
                If secondData.ColumnCount > 1 Then
                    colCount += 1
                    headers(1, colCount) = secondData.Title
                    alignments(colCount) = 0
                End If
                If thirdData.ColumnCount > 1 Then
                    colCount += 1
                    headers(1, colCount) = thirdData.Title
                    alignments(colCount) = 0
                End If
                If fourthData.ColumnCount > 1 Then
                    colCount += 1
                    headers(1, colCount) = fourthData.Title
                    alignments(colCount) = 0
                End If
                If .Start = 1 Then
                    colCount += 1
                    headers(1, colCount) = StringTable.GetString(1175225)
                    headers(2, colCount) = StringTable.GetString(1175208)
                    alignments(colCount) = 0
                End If
                If .Gap = 1 Then
                    colCount += 1
                    headers(1, colCount) = StringTable.GetString(1173210)
                    alignments(colCount) = 1
                End If
                colCount += 1
                headers(1, colCount) = mainData.Title
                alignments(colCount) = 0
                If .Phase = 1 Then
                    colCount += 1
                    headers(1, colCount) = mainData.Title
                    headers(2, colCount) = StringTable.GetString(1175208)
                    alignments(colCount) = 0
                End If
                If .Cycle = 1 Then
                    colCount += 1
                    headers(1, colCount) = StringTable.GetString(1173323)
                    headers(2, colCount) = StringTable.GetString(1175208)
                    alignments(colCount) = 0
                End If

                ' cells has N rows and row keeps counting across panels, so the members of all
                ' items together must not exceed buffers.N.
                Dim cells(.N, colTotal) As Object
                Dim row As Integer = 0
                Dim noteCount As Integer = 0
                Dim footnotes(3) As String

                colCount = 0
                For panelIndex = 1 To .Capacity
                    For member As Integer = 1 To .Items(panelIndex).N
                        row += 1
                        colCount = 0
                        If .Ordinal = 1 Then
                            colCount += 1
                            ' Ordinal numbers run on across all panels rather than restarting for
                            ' each panel.
                            cells(row, colCount) = row
                        End If
                        If .Slot = 1 Then
                            colCount += 1
                            cells(row, colCount) = .Comments(row)
                        End If
                        If secondData.ColumnCount > 1 Then
                            colCount += 1
                            cells(row, colCount) = .Headers(panelIndex)
                        End If
                        If thirdData.ColumnCount > 1 Then
                            colCount += 1
                            cells(row, colCount) = .Footers(panelIndex)
                        End If
                        If fourthData.ColumnCount > 1 Then
                            colCount += 1
                            cells(row, colCount) = .Notes(panelIndex)
                        End If
                        If .Start = 1 Then
                            If .[End] = 1 Then
                                colCount += 1
                                cells(row, colCount) = .Remarks(panelIndex)
                            Else
                                colCount += 1
                                cells(row, colCount) = .Details(panelIndex)
                            End If
                        End If
                        If .Gap = 1 Then
                            colCount += 1
                            cells(row, colCount) = .Items(panelIndex).Orders(member)
                        End If
                        colCount += 1
                        ' The key is read through Counts(member), so the member shows the slot
                        ' that Counts points at, not slot number member itself. Aliases is looked
                        ' up the same way.
                        cells(row, colCount) = .Items(panelIndex).Keys(.Items(panelIndex).Counts(member))
                        If .Phase = 1 Then
                            colCount += 1
                            cells(row, colCount) = .Items(panelIndex).Aliases(.Items(panelIndex).Counts(member))
                        End If
                        If .Cycle = 1 Then
                            colCount += 1
                            ' Titles are filled by BuildNotationKeys, which must run before this
                            ' method when Cycle is 1.
                            cells(row, colCount) = .Titles(row)
                        End If
                    Next member
                Next

                ' At most one note is added here, for the first valid item, worded for either a
                ' single panel or several.
                If .Index = 0 Then
                    For panelIndex = 1 To .Capacity
                        If .Items(panelIndex).IsValid Then
                            If .Capacity = 1 Then
                                noteCount += 1
                                footnotes(noteCount) = StringTable.GetString(1171832)
                            Else
                                noteCount += 1
                                footnotes(noteCount) = StringTable.GetString(1171956)
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' At most one further note is added, for the first item whose Version exceeds 1,
                ' with a blank line first if a note already exists. The single-panel wording
                ' includes the version number. Both notes together fill footnotes 1 to 3, its full
                ' size.
                For panelIndex = 1 To .Capacity
                    If .Items(panelIndex).Version > 1 Then
                        If noteCount >= 1 Then
                            noteCount += 1
                            footnotes(noteCount) = ""
                        End If
                        If .Capacity = 1 Then
                            noteCount += 1
                            footnotes(noteCount) = StringTable.GetString(1172127) & CStr(.Items(panelIndex).Version) & StringTable.GetString(1172474)
                        Else
                            noteCount += 1
                            footnotes(noteCount) = StringTable.GetString(1172476)
                        End If
                        Exit For
                    End If
                Next

                ' Trims footnotes to the lines written; with no notes, only the unused slot 0
                ' remains.
                ReDim Preserve footnotes(noteCount)

                ' The two subtitle lines give materialLabel and the result of
                ' PseudoRandom.FormatUnits for geometryScale and metricUnits.
                ArgumentPacker.InitializeReport(StringTable.GetString(1177934), headers, cells, alignments, Nothing, New String() {StringTable.GetString(1178841) & materialLabel, PseudoRandom.FormatUnits(geometryScale, metricUnits, StringTable.GetString(1177951))}, 0, footnotes, 0, report, 1, ConstantTable2.ConstantHashValue(629), "", "", 0, PASS_2025.Enums._Precision.Normal, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), "")

            End With
        End If
    End Sub

    ''' <summary>
    ''' Counts member-table columns: 1 for the main key, plus Ordinal, Slot and Gap. A positive
    ''' includeOptional also adds each of the second, third and fourth sets with more than one
    ''' column, and the Start, Phase and Cycle flags. For example, Ordinal and Gap set,
    ''' includeOptional 1 and Phase set give 4.
    ''' </summary>
    Private Function CountColumns(includeOptional As Integer) As Integer
        With buffers
            Dim total As Integer = 1
            If .Ordinal = 1 Then total += 1
            If .Slot = 1 Then total += 1
            If .Gap = 1 Then total += 1
            If includeOptional > 0 Then
                If secondData.ColumnCount > 1 Then total += 1
                If thirdData.ColumnCount > 1 Then total += 1
                If fourthData.ColumnCount > 1 Then total += 1
                If .Start = 1 Then total += 1
                If .Phase = 1 Then total += 1
                If .Cycle = 1 Then total += 1
            End If
            Return total
        End With
    End Function

End Class
