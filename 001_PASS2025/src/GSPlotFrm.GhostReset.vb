' Resets one chart element's style back to a template. GhostReset reads the element code in
' SelectedElement, finds the PlotSettings slot that code names, and assigns it a clone of the
' matching form-level template, such as NumberFormat, TextLineStyle, FillStyle, SymbolStyle,
' LineGroups, LineEndStyle, TickmarkStyle, AxisParams or MetaStyle. Each group of elements has its
' own base value; the code subtracts that base and matches the offset. A Do loop driven by the
' state and dispatch variables chooses which group is tried, and in most groups a miss recomputes
' state and goes round again. When a group handles the code, the loop ends and
' StartBackgroundUpdate runs.
Option Strict Off
Option Explicit On

Partial Public Class GSPlotFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. All input comes from form state: SelectedElement,
    ''' LineMode, SymbolGroupIndex, several CheckedList selections and the template fields. The
    ''' visible effect is the replaced PlotSettings member plus the StartBackgroundUpdate call after
    ''' the loop.
    ''' </summary>
    Public Sub GhostReset()
        ' The element code is read once into a local, so every group in the loop tests the same
        ' value even if SelectedElement changes during the call.
        Dim selection As Integer = SelectedElement
        ' state picks which element group the -183 dispatch case tests (183, 184, 185, 186 or
        ' 187); the miss paths and the -181 case rewrite it.
        Dim state As Integer
        ' dispatch is XORed at the top of each pass, and the result picks one of the cases -183,
        ' -182, -181 or the reload branch.
        Dim dispatch As Integer
        ' legendGroup, band, titleGroup and titleBand hold slot indices mapped through GroupOrder
        ' or BndOrder from a list selection, rather than the raw list position.
        Dim legendGroup As Integer
        Dim band As Integer
        Dim titleGroup As Integer
        Dim titleBand As Integer
        ' The starting state and the dispatch value on the next line are the same pair that the
        ' -182 case restores, so that case sends the loop back to its initial position.
        state = ConstantTable2.ConstantHashValue(41)
        dispatch = -32
        ' The loop has no condition. It ends only through the Exit Do after the state Select, so
        ' every path must eventually reach the -183 case with a state whose branch does not
        ' Continue Do.
        Do
            ' Every value given to dispatch, including the initial -32 and the values from
            ' SelectConstant(71), goes through this XOR before the Select below sees it.
            dispatch = dispatch Xor ConstantTable2.ConstantHashValue(49)
            Select Case dispatch
                Case -183
                    ' Each state value tests one element group. 183 covers number formats; 184
                    ' covers titles, labels, fills, symbol groups and the first effect line; 185
                    ' covers tickmarks, whole axis entries and Meta; 186 covers lines, borders,
                    ' comments, special text and symbols by range; 187 changes nothing.
                    Select Case state
                        Case 183
                            ' The offset is the element code minus table entry 265. For example, a
                            ' selection equal to that entry plus 3 resets the Ref.Format of the
                            ' axis at table index 12.
                            Select Case selection - ConstantTable2.ConstantHashValue(265)
                                Case 0
                                    ' CType converts the Clone result to the slot's structure
                                    ' type. If the clone's run-time type did not match, this would
                                    ' fail at run time.
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).Ref.Format = CType(NumberFormat.Clone(), ChartRenderer.NumberFormatStructure)
                                Case 1
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).Ref.Format = CType(NumberFormat.Clone(), ChartRenderer.NumberFormatStructure)
                                Case 2
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).Ref.Format = CType(NumberFormat.Clone(), ChartRenderer.NumberFormatStructure)
                                Case 3
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Format = CType(NumberFormat.Clone(), ChartRenderer.NumberFormatStructure)
                                Case Else
                                    ' When no offset in this group matches, state is rebuilt from
                                    ' 20 XOR table entry 271 and dispatch is reloaded. Continue Do
                                    ' then skips the Exit Do, so the loop runs again instead of
                                    ' ending.
                                    state = 20
                                    state = state Xor ConstantTable2.ConstantHashValue(271)
                                    dispatch = SampleSizeCalculator2.SelectConstant(71)
                                    Continue Do
                            End Select
                        Case 184
                            ' The base here is table entry 1, and the offsets run from 0 to 117
                            ' with gaps. Offsets 57 to 99 match an empty case. They still count as
                            ' handled, so the loop exits without changing anything.
                            Select Case selection - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    ' Offsets 0 to 7 alternate between Title1 (even) and Title2
                                    ' (odd) across the indices from table entries 2, 12, 0 and 1.
                                    ' For example, offset 5 resets Title2 at the index from entry
                                    ' 0. Offsets 100 to 107 repeat the same eight assignments.
                                    PlotSettings.Labs.Title1(ConstantTable2.ConstantHashValue(2)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 1
                                    PlotSettings.Labs.Title2(ConstantTable2.ConstantHashValue(2)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 2
                                    PlotSettings.Labs.Title1(ConstantTable2.ConstantHashValue(12)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 3
                                    PlotSettings.Labs.Title2(ConstantTable2.ConstantHashValue(12)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 4
                                    PlotSettings.Labs.Title1(ConstantTable2.ConstantHashValue(0)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 5
                                    PlotSettings.Labs.Title2(ConstantTable2.ConstantHashValue(0)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 6
                                    PlotSettings.Labs.Title1(ConstantTable2.ConstantHashValue(1)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 7
                                    PlotSettings.Labs.Title2(ConstantTable2.ConstantHashValue(1)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 8
                                    ' Offset 116 resets the same Legend.Label, so two codes lead
                                    ' to this assignment.
                                    PlotSettings.Legend.Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 9
                                    ' Offsets 9 to 12 reset each axis's Ref.Label, and 13 to 16
                                    ' reset the axis Label itself. Offsets 108 to 111 and 112 to
                                    ' 115 reach the same slots with the two blocks swapped.
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).Ref.Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 10
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).Ref.Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 11
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).Ref.Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 12
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 13
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 14
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 15
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 16
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 17, 18
                                    ' Offsets 17 and 18 both reset the group label entry at table
                                    ' index 0, while 19 and 20 reset the entry chosen in
                                    ' CheckedList43.
                                    PlotSettings.Legend.GroupLabels(ConstantTable2.ConstantHashValue(0)).TxT = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 19, 20
                                    ' The list position plus table entry 1 is looked up in
                                    ' GroupOrder, and the result indexes GroupLabels. A ListBox
                                    ' reports SelectedIndex as -1 when nothing is selected, so the
                                    ' lookup position is then one below that table value.
                                    legendGroup = PlotSettings.Legend.GroupOrder(CheckedList43.SelectedIndex + ConstantTable2.ConstantHashValue(1))
                                    PlotSettings.Legend.GroupLabels(legendGroup).TxT = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 21, 23
                                    ' Offsets 21 and 23 reset the title label entry at table index
                                    ' 0. Offsets 22 and 24 reset the entry chosen in
                                    ' CheckedList40.
                                    PlotSettings.Legend.TitleLabels(ConstantTable2.ConstantHashValue(0)).TxT = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 22, 24
                                    ' BndOrder maps the CheckedList40 position, offset by table
                                    ' entry 1, to the TitleLabels index. This uses the same
                                    ' mapping as offsets 36 and 37 further down.
                                    band = PlotSettings.BndOrder(CheckedList40.SelectedIndex + ConstantTable2.ConstantHashValue(1))
                                    PlotSettings.Legend.TitleLabels(band).TxT = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 25, 27
                                    PlotSettings.Legend.ValueLabels2(ConstantTable2.ConstantHashValue(0)).TxT = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 26, 28
                                    ' The CheckedList42 position, offset by table entry 1, is
                                    ' looked up in _rowHeights, and the value found there is used
                                    ' as the ValueLabels2 index.
                                    PlotSettings.Legend.ValueLabels2(_rowHeights(CheckedList42.SelectedIndex + ConstantTable2.ConstantHashValue(1))).TxT = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 29, 31
                                    ' Offsets 29 and 31 reset the series label entry at table
                                    ' index 0, and 30 and 32 reset the entry chosen in
                                    ' CheckedList41.
                                    PlotSettings.Legend.SeriesLabels(ConstantTable2.ConstantHashValue(0)).TxT = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 30, 32
                                    ' Series labels are mapped through _columnWidths in the same
                                    ' way, as the Title reset for offsets 40 and 41 does.
                                    PlotSettings.Legend.SeriesLabels(_columnWidths(CheckedList41.SelectedIndex + ConstantTable2.ConstantHashValue(1))).TxT = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 33
                                    ' Offset 117 reaches this same Legend.Label2 assignment.
                                    PlotSettings.Legend.Label2 = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 34, 35
                                    ' Offsets 34 and 35 reset the Title of the selected legend
                                    ' group, while 19 and 20 reset the TxT of the same mapped
                                    ' entry. The two parts are reset by separate codes.
                                    titleGroup = PlotSettings.Legend.GroupOrder(CheckedList43.SelectedIndex + ConstantTable2.ConstantHashValue(1))
                                    PlotSettings.Legend.GroupLabels(titleGroup).Title = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 36, 37
                                    ' Offsets 36 and 37 reset the Title of the band entry that 22
                                    ' and 24 reset the text of, using the same BndOrder mapping.
                                    titleBand = PlotSettings.BndOrder(CheckedList40.SelectedIndex + ConstantTable2.ConstantHashValue(1))
                                    PlotSettings.Legend.TitleLabels(titleBand).Title = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 38, 39
                                    ' Offsets 38 and 39 reset the Title of the ValueLabels2 entry
                                    ' that 26 and 28 reset the TxT of, using the same _rowHeights
                                    ' lookup.
                                    PlotSettings.Legend.ValueLabels2(_rowHeights(CheckedList42.SelectedIndex + ConstantTable2.ConstantHashValue(1))).Title = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 40, 41
                                    PlotSettings.Legend.SeriesLabels(_columnWidths(CheckedList41.SelectedIndex + ConstantTable2.ConstantHashValue(1))).Title = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 42
                                    ' Offsets 42 to 44 all take FillStyle: the legend fill, then
                                    ' the background and interior fills of PD.
                                    PlotSettings.Legend.Fill = CType(FillStyle.Clone(), ChartModel.FillStructure)
                                Case 43
                                    PlotSettings.PD.BackgroundFill = CType(FillStyle.Clone(), ChartModel.FillStructure)
                                Case 44
                                    PlotSettings.PD.InteriorFill = CType(FillStyle.Clone(), ChartModel.FillStructure)
                                Case 45
                                    ' Offset 45 targets ExtraSymbols. Offsets 46 and 47 both
                                    ' replace the same Symbols group, chosen by SymbolGroupIndex
                                    ' and not by the element code.
                                    PlotSettings.ExtraSymbols.Group(SymbolGroupIndex) = CType(SymbolStyle.Clone(), ChartModel.SymbolStructure)
                                Case 46
                                    PlotSettings.Symbols.Group(SymbolGroupIndex) = CType(SymbolStyle.Clone(), ChartModel.SymbolStructure)
                                Case 47
                                    PlotSettings.Symbols.Group(SymbolGroupIndex) = CType(SymbolStyle.Clone(), ChartModel.SymbolStructure)
                                Case 48
                                    ' LineMode chooses which part is reset. 0 copies LineGroups
                                    ' into Line, and the value of table entry 1 copies
                                    ' LineEndStyle into LineAddEnds. Any other LineMode assigns
                                    ' nothing, yet the code still counts as handled and the loop
                                    ' exits.
                                    Select Case LineMode
                                        Case 0
                                            PlotSettings.LineEff1.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                        Case ConstantTable2.ConstantHashValue(1)
                                            PlotSettings.LineEff1.LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                    End Select
                                Case 49
                                    ' Offsets 49 to 56 each reset one FillFmt entry from
                                    ' FillStyle. The index comes from a table entry, not from the
                                    ' offset.
                                    PlotSettings.FillFmt(ConstantTable2.ConstantHashValue(2)) = CType(FillStyle.Clone(), ChartModel.FillStructure)
                                Case 50
                                    PlotSettings.FillFmt(ConstantTable2.ConstantHashValue(7)) = CType(FillStyle.Clone(), ChartModel.FillStructure)
                                Case 51
                                    PlotSettings.FillFmt(ConstantTable2.ConstantHashValue(8)) = CType(FillStyle.Clone(), ChartModel.FillStructure)
                                Case 52
                                    PlotSettings.FillFmt(ConstantTable2.ConstantHashValue(12)) = CType(FillStyle.Clone(), ChartModel.FillStructure)
                                Case 53
                                    PlotSettings.FillFmt(ConstantTable2.ConstantHashValue(15)) = CType(FillStyle.Clone(), ChartModel.FillStructure)
                                Case 54
                                    PlotSettings.FillFmt(ConstantTable2.ConstantHashValue(6)) = CType(FillStyle.Clone(), ChartModel.FillStructure)
                                Case 55
                                    PlotSettings.FillFmt(ConstantTable2.ConstantHashValue(24)) = CType(FillStyle.Clone(), ChartModel.FillStructure)
                                Case 56
                                    PlotSettings.FillFmt(ConstantTable2.ConstantHashValue(25)) = CType(FillStyle.Clone(), ChartModel.FillStructure)
                                ' This range matches but does nothing, so these codes end the loop
                                ' with no change, unlike unmatched codes, which go to Case Else.
                                Case 57 To 99
                                Case 100
                                    PlotSettings.Labs.Title1(ConstantTable2.ConstantHashValue(2)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 101
                                    PlotSettings.Labs.Title2(ConstantTable2.ConstantHashValue(2)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 102
                                    PlotSettings.Labs.Title1(ConstantTable2.ConstantHashValue(12)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 103
                                    PlotSettings.Labs.Title2(ConstantTable2.ConstantHashValue(12)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 104
                                    PlotSettings.Labs.Title1(ConstantTable2.ConstantHashValue(0)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 105
                                    PlotSettings.Labs.Title2(ConstantTable2.ConstantHashValue(0)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 106
                                    PlotSettings.Labs.Title1(ConstantTable2.ConstantHashValue(1)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 107
                                    PlotSettings.Labs.Title2(ConstantTable2.ConstantHashValue(1)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 108
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 109
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 110
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 111
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 112
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).Ref.Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 113
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).Ref.Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 114
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).Ref.Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 115
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 116
                                    PlotSettings.Legend.Label = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case 117
                                    PlotSettings.Legend.Label2 = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                Case Else
                                    ' A miss in this group rebuilds state from 22 XOR table entry
                                    ' 271 and reloads dispatch before looping again.
                                    state = 22
                                    state = state Xor ConstantTable2.ConstantHashValue(271)
                                    dispatch = SampleSizeCalculator2.SelectConstant(71)
                                    Continue Do
                            End Select
                        Case 185
                            ' The base here is table entry 84. Offsets 0 to 7 are tickmarks, 8 to
                            ' 15 match and do nothing, 16 and 17 replace axis pairs, and 18 and 19
                            ' reset Meta.
                            Select Case selection - ConstantTable2.ConstantHashValue(84)
                                Case 0
                                    ' Even offsets reset TickMajor and odd offsets reset
                                    ' TickMinor. Each pair belongs to one axis index, taken in
                                    ' order from table entries 0, 1, 2 and 12. For example, offset
                                    ' 5 resets TickMinor at index 2.
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).TickMajor = CType(TickmarkStyle.Clone(), ChartModel.TickmarkStructure)
                                Case 1
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).TickMinor = CType(TickmarkStyle.Clone(), ChartModel.TickmarkStructure)
                                Case 2
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).TickMajor = CType(TickmarkStyle.Clone(), ChartModel.TickmarkStructure)
                                Case 3
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).TickMinor = CType(TickmarkStyle.Clone(), ChartModel.TickmarkStructure)
                                Case 4
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).TickMajor = CType(TickmarkStyle.Clone(), ChartModel.TickmarkStructure)
                                Case 5
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).TickMinor = CType(TickmarkStyle.Clone(), ChartModel.TickmarkStructure)
                                Case 6
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).TickMajor = CType(TickmarkStyle.Clone(), ChartModel.TickmarkStructure)
                                Case 7
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).TickMinor = CType(TickmarkStyle.Clone(), ChartModel.TickmarkStructure)
                                Case 16
                                    ' Whole Axis entries are replaced here, so their Ref, Label,
                                    ' tick and grid members all come from the two templates. The
                                    ' first axis of the pair gets AxisParams and the second gets
                                    ' AxisParamsSecondary.
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)) = CType(AxisParams.Clone(), ChartModel.AxisParmsType)
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)) = CType(AxisParamsSecondary.Clone(), ChartModel.AxisParmsType)
                                Case 17
                                    ' Offset 17 does the same for the other pair: the axis at
                                    ' table index 0 gets AxisParams and the one at index 1 gets
                                    ' AxisParamsSecondary.
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)) = CType(AxisParams.Clone(), ChartModel.AxisParmsType)
                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)) = CType(AxisParamsSecondary.Clone(), ChartModel.AxisParmsType)
                                Case 18, 19
                                    PlotSettings.Meta = CType(MetaStyle.Clone(), ChartModel.MetaType)
                                Case 8 To 15
                                Case Else
                                    ' A miss in this group rebuilds state from 24 XOR table entry
                                    ' 271 and reloads dispatch.
                                    state = 24
                                    state = state Xor ConstantTable2.ConstantHashValue(271)
                                    dispatch = SampleSizeCalculator2.SelectConstant(71)
                                    Continue Do
                            End Select
                        Case 186
                            ' This group splits the code into three ranges. At or below table
                            ' entry 1184 is a miss that loops again. Up to and including entry
                            ' 1544 covers lines, borders and special text. Above that covers
                            ' symbols and series lines.
                            If selection > ConstantTable2.ConstantHashValue(1184) Then
                                If selection <= ConstantTable2.ConstantHashValue(1544) Then
                                    ' The base here is table entry 307, with offsets 0 to 28. Any
                                    ' other code falls to a second base in Case Else below.
                                    Select Case selection - ConstantTable2.ConstantHashValue(307)
                                        Case 0
                                            ' Offsets 0 to 3 reset the axis line itself, one axis
                                            ' each, in the index order 0, 1, 2, 12. LineMode again
                                            ' picks Line or LineAddEnds.
                                            Select Case LineMode
                                                Case 0
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 1
                                            Select Case LineMode
                                                Case 0
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 2
                                            Select Case LineMode
                                                Case 0
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 3
                                            Select Case LineMode
                                                Case 0
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 4
                                            Select Case LineMode
                                                Case 0
                                                    ' The grid cases reset two axes at once. Offsets 4
                                                    ' and 5 reset the major and minor grids of the axes
                                                    ' at indices 0 and 1, and offsets 6 and 7 reset
                                                    ' those of the axes at indices 12 and 2.
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).GridMajor.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).GridMajor.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).GridMajor.LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).GridMajor.LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 5
                                            Select Case LineMode
                                                Case 0
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).GridMinor.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).GridMinor.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(0)).GridMinor.LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(1)).GridMinor.LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 6
                                            Select Case LineMode
                                                Case 0
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).GridMajor.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).GridMajor.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).GridMajor.LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).GridMajor.LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 7
                                            Select Case LineMode
                                                Case 0
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).GridMinor.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).GridMinor.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(12)).GridMinor.LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                                    PlotSettings.Axis(ConstantTable2.ConstantHashValue(2)).GridMinor.LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 8
                                            Select Case LineMode
                                                Case 0
                                                    ' Offsets 8 and 9 reset GridLine1 and GridLine2 at
                                                    ' table index 1. Offsets 10 and 11 reset them at
                                                    ' index 0.
                                                    PlotSettings.GridLine1(ConstantTable2.ConstantHashValue(1)).Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.GridLine1(ConstantTable2.ConstantHashValue(1)).LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 9
                                            Select Case LineMode
                                                Case 0
                                                    PlotSettings.GridLine2(ConstantTable2.ConstantHashValue(1)).Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.GridLine2(ConstantTable2.ConstantHashValue(1)).LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 10
                                            Select Case LineMode
                                                Case 0
                                                    PlotSettings.GridLine1(ConstantTable2.ConstantHashValue(0)).Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.GridLine1(ConstantTable2.ConstantHashValue(0)).LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 11
                                            Select Case LineMode
                                                Case 0
                                                    PlotSettings.GridLine2(ConstantTable2.ConstantHashValue(0)).Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case ConstantTable2.ConstantHashValue(1)
                                                    PlotSettings.GridLine2(ConstantTable2.ConstantHashValue(0)).LineAddEnds = CType(LineEndStyle.Clone(), ChartModel.LineAddEndsType)
                                            End Select
                                        Case 12
                                            ' The vertical and horizontal box-plot borders, like
                                            ' the dot-plot pair below, are each reset from the
                                            ' same template.
                                            PlotSettings.BorderBoxVert = CType(BoxPlotBorder.Clone(), ChartModel.BorderBoxPlotType)
                                        Case 13
                                            PlotSettings.BorderBoxHort = CType(BoxPlotBorder.Clone(), ChartModel.BorderBoxPlotType)
                                        Case 14
                                            PlotSettings.BorderDotVert = CType(DotPlotBorder.Clone(), ChartModel.BorderDotPlotType)
                                        Case 15
                                            PlotSettings.BorderDotHort = CType(DotPlotBorder.Clone(), ChartModel.BorderDotPlotType)
                                        ' Offsets 16, 17, 21, 22 and 27 match empty cases, so
                                        ' those codes end the loop with no change.
                                        Case 16, 17
                                        Case 18
                                            PlotSettings.Legend.Frame = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                        Case 19
                                            ' The entry in PlotSettings.Line is chosen by the
                                            ' CheckedList46 position plus table entry 1. With no
                                            ' selection the position is -1.
                                            PlotSettings.Line(CheckedList46.SelectedIndex + ConstantTable2.ConstantHashValue(1)).Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                        Case 20
                                            ' The comment line is chosen by the CheckedListBox34
                                            ' position plus table entry 1, and it takes the shared
                                            ' TextLineStyle template.
                                            PlotSettings.Labs.Comments(CheckedListBox34.SelectedIndex + ConstantTable2.ConstantHashValue(1)) = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                        Case 21, 22
                                        Case 23
                                            ' Offsets 23 to 26 reset the vertical and horizontal
                                            ' histogram and DTrace borders, each pair from its own
                                            ' template.
                                            PlotSettings.BorderHistoVert = CType(HistogramBorder.Clone(), ChartModel.BorderHistoType)
                                        Case 24
                                            PlotSettings.BorderHistoHort = CType(HistogramBorder.Clone(), ChartModel.BorderHistoType)
                                        Case 25
                                            PlotSettings.BorderDTraceVert = CType(DTraceBorder.Clone(), ChartModel.BorderDTraceType)
                                        Case 26
                                            PlotSettings.BorderDTraceHort = CType(DTraceBorder.Clone(), ChartModel.BorderDTraceType)
                                        Case 27
                                        Case 28
                                            PlotSettings.PD.BackgroundFrame = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                        Case Else
                                            ' A second base, table entry 2902, handles the special
                                            ' text items in pairs: 0 and 1 reset NLabel, 2 and 3
                                            ' reset TextZ, and so on up to 10 and 11 for TextFut2.
                                            ' This Select has no Case Else, so an unmatched code
                                            ' exits the loop with nothing changed.
                                            Select Case selection - ConstantTable2.ConstantHashValue(2902)
                                                Case 0
                                                    PlotSettings.NLabel = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                                Case 1
                                                    PlotSettings.NLabel = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                                Case 2
                                                    PlotSettings.TextZ = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                                Case 3
                                                    PlotSettings.TextZ = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                                Case 4
                                                    PlotSettings.TextEff1 = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                                Case 5
                                                    PlotSettings.TextEff1 = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                                Case 6
                                                    PlotSettings.TextEff2 = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                                Case 7
                                                    PlotSettings.TextEff2 = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                                Case 8
                                                    PlotSettings.TextFut1 = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                                Case 9
                                                    PlotSettings.TextFut1 = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                                Case 10
                                                    PlotSettings.TextFut2 = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                                Case 11
                                                    PlotSettings.TextFut2 = CType(TextLineStyle.Clone(), ChartModel.TextLineStructure)
                                            End Select
                                    End Select
                                Else
                                    ' Above entry 1544 the base is table entry 3301. Offsets 0 to
                                    ' 6 reset single symbol members, 7 does nothing, and 8
                                    ' replaces the whole Symbols object.
                                    Select Case selection - ConstantTable2.ConstantHashValue(3301)
                                        Case 0
                                            PlotSettings.SymZeff = CType(SymbolStyle.Clone(), ChartModel.SymbolStructure)
                                        Case 1
                                            PlotSettings.SymZfut = CType(SymbolStyle.Clone(), ChartModel.SymbolStructure)
                                        Case 2
                                            PlotSettings.SymZ = CType(SymbolStyle.Clone(), ChartModel.SymbolStructure)
                                        Case 3
                                            PlotSettings.SymEff1 = CType(SymbolStyle.Clone(), ChartModel.SymbolStructure)
                                        Case 4
                                            PlotSettings.SymEff2 = CType(SymbolStyle.Clone(), ChartModel.SymbolStructure)
                                        Case 5
                                            PlotSettings.SymFut1 = CType(SymbolStyle.Clone(), ChartModel.SymbolStructure)
                                        Case 6
                                            PlotSettings.SymFut2 = CType(SymbolStyle.Clone(), ChartModel.SymbolStructure)
                                        Case 8
                                            ' This replaces the entire Symbols object from
                                            ' SymbolGroups, whereas offsets 46 and 47 in the 184
                                            ' group replace only the group at SymbolGroupIndex.
                                            PlotSettings.Symbols = CType(SymbolGroups.Clone(), ChartModel.SymbolGroupsStructure)
                                        Case 7
                                        Case Else
                                            ' The last fallback uses base table entry 1234.
                                            ' Offsets 0 to 4 reset the Line of LineZ through
                                            ' LineFut2, and 5 to 9 reset the matching VLine
                                            ' members. With no Case Else, an unmatched code still
                                            ' ends the loop.
                                            Select Case selection - ConstantTable2.ConstantHashValue(1234)
                                                Case 0
                                                    PlotSettings.LineZ.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case 1
                                                    PlotSettings.LineEff1.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case 2
                                                    PlotSettings.LineEff2.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case 3
                                                    PlotSettings.LineFut1.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case 4
                                                    PlotSettings.LineFut2.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case 5
                                                    PlotSettings.VLineZ.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case 6
                                                    PlotSettings.VLineEff1.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case 7
                                                    PlotSettings.VLineEff2.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case 8
                                                    PlotSettings.VLineFut1.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                                Case 9
                                                    PlotSettings.VLineFut2.Line = CType(LineGroups.Clone(), ChartModel.LineGroupsStructure)
                                            End Select
                                    End Select
                                End If
                            Else
                                ' Codes at or below table entry 1184 are a miss for this group.
                                ' State is rebuilt from 23 XOR table entry 271 before the loop
                                ' goes round again.
                                state = 23
                                state = state Xor ConstantTable2.ConstantHashValue(271)
                                dispatch = SampleSizeCalculator2.SelectConstant(71)
                                Continue Do
                            End If
                        ' State 187 matches but does nothing, so the loop ends through the Exit Do
                        ' below without touching PlotSettings.
                        Case 187
                        Case Else
                            ' An unrecognised state sets dispatch to -31. That value is XORed at
                            ' the top of the next pass, and the loop continues without exiting.
                            dispatch = -31
                            Continue Do
                    End Select
                    ' This is reached after any state case that did not Continue Do, including the
                    ' empty matches. It is the loop's only exit.
                    Exit Do
                Case -182
                    ' This restores the same starting state and dispatch as the method's first
                    ' lines, so the next pass behaves like the first one.
                    state = ConstantTable2.ConstantHashValue(41)
                    dispatch = -32
                Case -181
                    ' The XOR with entry 271 undoes the same XOR applied on the miss paths. For
                    ' example, if a miss set state to 20 XOR that entry, this case turns it back
                    ' into 20.
                    state = state Xor ConstantTable2.ConstantHashValue(271)
                    dispatch = SampleSizeCalculator2.SelectConstant(71)
                Case Else
                    ' Any other dispatch value simply reloads dispatch from SelectConstant(71) and
                    ' leaves state unchanged for the next pass.
                    dispatch = SampleSizeCalculator2.SelectConstant(71)
            End Select
        Loop
        ' Runs once per call after the loop exits, whether or not a slot was actually replaced.
        ' The reset therefore always finishes by starting the background update.
        StartBackgroundUpdate()
    End Sub
End Class
