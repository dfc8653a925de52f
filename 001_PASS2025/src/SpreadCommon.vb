' Holds statistical helpers for a paired-sensitivity power calculation, general FarPoint Spread
' grid utilities, and three keyboard actions that extend a selection to the next data boundary.
' PowerCalculations2 loads one column of a parameter table into a Sens2CType record and derives
' the paired cell probabilities from the two sensitivities and their discordance. It then passes
' those probabilities to McNemarTestPower and writes footer notes into a HeType report.
' ComputeTrialPower reads P10 and P01, which are the values ComputeCellProbabilities sets. Each
' MyExtendSelection action takes the last selection or the active cell and asks
' SheetBoundaryFinder for a boundary along one axis. It then extends the selection to that
' boundary and scrolls when the new edge is outside the visible viewport.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Friend Module PowerCalculations2

    ''' <summary>
    ''' Chooses the multiplier applied to the table's total count: the prevalence itself for one
    ''' method, or ConstantKeyValue(0) minus it for the other. If the method matches neither case,
    ''' the function returns 0, the Double default, so the derived N becomes 0.
    ''' </summary>
    Private Function PrevalenceFactor(ByVal prevalence As Double, ByVal method As PASS_2025.Enums.EstimateMethod) As Double
        Select Case method
            Case ConstantTable2.ConstantHashValue(678)
                PrevalenceFactor = prevalence
            Case ConstantTable2.ConstantHashValue(3851)
                PrevalenceFactor = ConstantTable2.ConstantKeyValue(0) - prevalence
        End Select
    End Function

    ''' <summary>
    ''' Stores the McNemar power in PowerTrial, using ApproxN, N, the two discordant cells P10 and
    ''' P01, Alpha and AltHypo, plus the panel for any output.
    ''' </summary>
    Private Sub ComputeTrialPower(ByRef sens As PowerTypes.Sens2CType, ByRef panel As PASS_2025.PanelFrm)
        sens.PowerTrial = ProbabilityFunctions.McNemarTestPower(sens.ApproxN, sens.N, sens.P10, sens.P01, sens.Alpha, sens.AltHypo, panel)
    End Sub

    ''' <summary>
    ''' Fills the 2x2 table of joint outcomes. ConstantKeyValue(9) serves as an unset marker: Diff
    ''' is given it when either sensitivity fails the ConstantKeyValue(5) threshold, and it is
    ''' tested for below.
    ''' </summary>
    Private Sub ComputeCellProbabilities(ByRef sens As PowerTypes.Sens2CType)
        If sens.Se1 > ConstantTable2.ConstantKeyValue(5) And sens.Se2 > ConstantTable2.ConstantKeyValue(5) Then
            sens.Diff = sens.Se1 - sens.Se2
        Else
            sens.Diff = ConstantTable2.ConstantKeyValue(9)
        End If
        ' Cells are derived only when both Diff and Dis are set. Otherwise P10, P01 and OddsRatio
        ' all get the marker, and P11 and P00 keep whatever they held before.
        If sens.Diff <> ConstantTable2.ConstantKeyValue(9) And sens.Dis <> ConstantTable2.ConstantKeyValue(9) Then
            ' The concordant cell comes from Se1 + Se2 - Dis scaled by ConstantKeyValue(8). Each
            ' discordant cell is its sensitivity minus P11, and P00 is what remains of
            ' ConstantKeyValue(0) after the other three cells.
            sens.P11 = (sens.Se1 + sens.Se2 - sens.Dis) / ConstantTable2.ConstantKeyValue(8)
            sens.P10 = sens.Se1 - sens.P11
            sens.P01 = sens.Se2 - sens.P11
            sens.P00 = ConstantTable2.ConstantKeyValue(0) - sens.P11 - sens.P01 - sens.P10
            ' The odds ratio divides by P01, so it is computed only when P01 exceeds the
            ' threshold. Otherwise the marker replaces P10 and P01 as well, and McNemarTestPower
            ' then receives marker values for both cells.
            If sens.P01 > ConstantTable2.ConstantKeyValue(5) Then
                sens.OddsRatio = sens.P10 / sens.P01
            Else
                sens.OddsRatio = ConstantTable2.ConstantKeyValue(9)
                sens.P10 = ConstantTable2.ConstantKeyValue(9)
                sens.P01 = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            sens.P10 = ConstantTable2.ConstantKeyValue(9)
            sens.P01 = ConstantTable2.ConstantKeyValue(9)
            sens.OddsRatio = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' Reads column a.j of table b into the record: rows 1, 2, 3, 5 and 4 hold Se1, Se2, Dis, Alpha
    ''' and NN, and two further rows are found through ConstantHashValue. Parameters d is not read.
    ''' </summary>
    Private Sub LoadSens2Column(ByRef a As PowerTypes.Sens2CType, ByRef b As Double(,), ByRef d As PowerTypes.PassProp1Type, ByVal e As PASS_2025.Enums.EstimateMethod)

        ' Resets the iteration counters so each column starts a fresh search.
        a.Finish = 0
        ' all vars need to come from table since the table algorithm keeps as false interim values in
        ' sens2 record
        a.Iter = 0
        a.Se1 = b(1, a.j)
        a.Se2 = b(2, a.j)
        a.Dis = b(3, a.j)
        a.Alpha = b(5, a.j)
        a.Beta = b(ConstantTable2.ConstantHashValue(8), a.j)
        ' Power is derived as the complement of Beta rather than read from the table.
        a.Power = ConstantTable2.ConstantKeyValue(0) - a.Beta
        a.Prevalence = b(ConstantTable2.ConstantHashValue(6), a.j)
        a.NN = b(4, a.j)

        ' action 8, N
        a.N = Fix(a.NN * PrevalenceFactor(a.Prevalence, e))
        If a.NN < ConstantTable2.ConstantKeyValue(0) Then
            a.NN = ConstantTable2.ConstantKeyValue(0)
        End If

        ' Old1 and Old2 start at the unset marker for the new column.
        a.Old1 = ConstantTable2.ConstantKeyValue(9)
        a.Old2 = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Writes report footers into d at index 0. When CalcApproxPower is 1, only a single note is
    ''' added and the method exits. Otherwise one of two notes is added, the second naming a and
    ''' ApproxN, followed by a blank footer and a closing line that includes a.
    ''' </summary>
    Private Sub WriteApproximationNote(ByVal a As String, ByRef b As PowerTypes.Sens2CType, ByRef d As PassStructures.HeType)
        If b.CalcApproxPower = 1 Then
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(2824903), 0, d, 0)
            Exit Sub
        ElseIf b.ApproxUsedForExact = 1 Then
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(2825050) & a & StringTable.GetText(2825212) & b.ApproxN & StringTable.GetText(2836664), 0, d, 0)
        Else
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(2836941), 0, d, 0)
        End If
        ArgumentPacker.AddFooter1Indexed("", 0, d, 0)
        ArgumentPacker.AddFooter1Indexed(StringTable.GetText(2842480) + a + StringTable.GetText(2840884), 0, d, 0)

    End Sub
End Module

Friend Module SpreadSheetHelpers

    ''' <summary>
    ''' Returns the pixel width needed to show the row count as text, e.g. RowCount 250 measures
    ''' "250". The result is rounded by CInt and includes ToPixels(4, 0) of padding.
    ''' </summary>
    Friend Function MeasureRowCountWidth(ByRef sheet As SheetView, ByRef spread As FpSpread) As Single
        Dim width As Single
        Dim text As String = CStr(sheet.RowCount)
        Try
            ' A temporary Label provides a Graphics for measuring; both are disposed by Using.
            Using measureLabel As New Label, g As Graphics = measureLabel.CreateGraphics()
                width = CInt(g.MeasureString(text, spread.Font).Width + MeasureHelper.ToPixels(4, 0))
            End Using
        Catch ex As Exception
            ' If measuring throws, the width is estimated from the text length: a fixed base plus
            ' a per-character amount, both from ConstantHashValue, converted by ToPixels.
            width = MeasureHelper.ToPixels(ConstantTable2.ConstantHashValue(88) + ConstantTable2.ConstantHashValue(6) * Len(text), 0)
        End Try
        Return width
    End Function

    ''' <summary>
    ''' Rewrites range in place into concrete indices. Nothing becomes the active cell. Column -1
    ''' becomes all columns of the given rows, and Row -1 becomes all rows of the given columns.
    ''' When both are -1, both steps apply and the range covers the whole sheet.
    ''' </summary>
    Public Sub NormalizeCellRange(ByRef sheet As SheetView, ByRef range As CellRange)
        If range Is Nothing Then
            range = New CellRange(sheet.ActiveRowIndex, sheet.ActiveColumnIndex, 1, 1)
        End If
        If range.Column = -1 Then
            range = New CellRange(range.Row, 0, range.RowCount, sheet.ColumnCount)
        End If
        If range.Row = -1 Then
            range = New CellRange(0, range.Column, sheet.RowCount, range.ColumnCount)
        End If
    End Sub

    ''' <summary>
    ''' Returns the selection at index, or a 1x1 range at the active cell when the sheet has none
    ''' there.
    ''' </summary>
    Public Function GetSelectionOrActiveCell(ByVal sheet As SheetView, ByVal index As Integer) As CellRange
        Dim range As CellRange = sheet.GetSelection(index)
        If range Is Nothing Then
            range = New CellRange(sheet.ActiveRowIndex, sheet.ActiveColumnIndex, 1, 1)
        End If
        Return range
    End Function

    ''' <summary>
    ''' Scans every rule entry, from index 1 to EntryCount, so the last matching entry decides the
    ''' color and name. colorName starts as a default text and keeps it when nothing matches.
    ''' </summary>
    Public Sub FindNamedColor(ByVal value As Object, ByRef foundColor As Color, ByRef colorName As String, ByVal style As SpreadFormats.RuleStyle)
        Dim savedColor As Color
        Dim i As Integer
        colorName = StringTable.GetText(2859215)
        savedColor = foundColor
        For i = 1 To style.EntryCount
            If MatchesEntry(value, style.Entries(i)) Then
                foundColor = style.Entries(i).EntryColor
                colorName = style.Entries(i).EntryName
            End If
        Next
        ' An Empty result restores the caller's original color. If the winning entry's color was
        ' Empty, its name still stays in colorName.
        If foundColor = Color.Empty Then
            foundColor = savedColor
        End If
    End Sub

    Public Function ParseColor(ByVal text As String, ByVal defaultColor As Color) As Color
        Dim result As Color
        Dim green As Integer, blue As Integer
        Try
            result = defaultColor
            ' Text containing the separator is split, and fields 1 to 3 are read as red, green and
            ' blue. Any other text is treated as a color name.
            If InStr(text, StringTable.GetText(2859359), CompareMethod.Binary) > 0 Then
                Dim parts(0) As String
                DelimitedTextParser.SplitFields(text, StringTable.GetText(2859359), parts)
                Dim red As Integer = CInt(parts(1))
                green = CInt(parts(2))
                blue = CInt(parts(3))
                result = Color.FromArgb(red, green, blue)
            Else
                result = Color.FromName(text)
                ' FromName does not fail on unknown names, so IsKnownColor decides whether to fall
                ' back to the default.
                If Not result.IsKnownColor Then
                    result = defaultColor
                End If
            End If
            Return result
        Catch ex As Exception
            Return defaultColor
        End Try
    End Function

    ''' <summary>
    ''' Fills value with repeated copies of text, so the repetitions span about width, scaled by
    ''' ConstantKeyValue(341). The count is rounded by CInt, and a count below 1 gives an empty
    ''' string. The cell is centered in both cases.
    ''' </summary>
    Public Sub AlignTextToWidth(ByVal text As String, ByVal width As Double, ByRef value As Object, ByVal g As Graphics, ByRef cellStyle As FarPoint.Win.Spread.Appearance)
        Dim textWidth As Double
        Dim repeatCount As Integer
        Dim size As SizeF = g.MeasureString(text, cellStyle.Font)
        textWidth = size.Width
        repeatCount = CInt(width / textWidth * ConstantTable2.ConstantKeyValue(341))
        If repeatCount < 1 Then
            value = ""
        Else
            value = StrDup(repeatCount, text)
        End If
        cellStyle.HorizontalAlignment = CellHorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Classifies only the first character of text via Asc, returning 1 or 0. Codes outside the
    ''' first range are matched against several fixed codes and ranges. Codes inside it give 1 only
    ''' when mode is 0.
    ''' </summary>
    Public Function IsTextCharacter(ByRef text As String, ByRef mode As Integer) As Integer
        Dim result As Integer
        Dim code As Integer = Asc(text)
        If code < ConstantTable2.ConstantHashValue(114) OrElse code > ConstantTable2.ConstantHashValue(170) Then
            If code >= ConstantTable2.ConstantHashValue(146) AndAlso code <= ConstantTable2.ConstantHashValue(98) Then
                result = 1
            ElseIf code = ConstantTable2.ConstantHashValue(212) OrElse code >= ConstantTable2.ConstantHashValue(524) AndAlso code <= ConstantTable2.ConstantHashValue(328) Then
                result = 1
            ElseIf code = ConstantTable2.ConstantHashValue(62) OrElse code = ConstantTable2.ConstantHashValue(208) OrElse code = ConstantTable2.ConstantHashValue(678) OrElse (code >= ConstantTable2.ConstantHashValue(730) AndAlso code <= ConstantTable2.ConstantHashValue(503) OrElse code >= ConstantTable2.ConstantHashValue(3247) AndAlso code <= ConstantTable2.ConstantHashValue(953)) Then
                result = 1
            Else
                result = 0
            End If
        ElseIf mode <> 0 Then
            result = 0
        Else
            result = 1
        End If
        Return result
    End Function

    ''' <summary>
    ''' Empties both the undo and the redo lists when they exist, so earlier edits can no longer be
    ''' undone or redone.
    ''' </summary>
    Friend Sub ClearUndoHistory(ByRef spread As FpSpread)
        If spread.UndoManager.UndoList IsNot Nothing Then
            spread.UndoManager.UndoList.Clear()
        End If
        If spread.UndoManager.RedoList IsNot Nothing Then
            spread.UndoManager.RedoList.Clear()
        End If
    End Sub
End Module

''' <summary>
''' Extends the last selection downward to the next row boundary in the active column.
''' </summary>
Public Class MyExtendSelectionDown
    Inherits FarPoint.Win.Spread.Action
    Public Overrides Sub PerformAction(ByVal sender As Object)

        Dim i As Integer, j As Integer, k As Integer, range As CellRange
        Dim newRow As Integer, view As SheetView, spr As SpreadView = Nothing
        If TypeOf sender Is SpreadView Then
            spr = CType(sender, SpreadView)
        End If
        Dim sheet As SheetView = spr.GetSheetView
        view = sheet
        Dim Item As Integer
        Item = view.SelectionCount - 1
        range = SpreadSheetHelpers.GetSelectionOrActiveCell(sheet, Item)
        ' Picks the edge of the selection that moves. If the selection starts above the active
        ' row, the top edge moves; otherwise the bottom edge moves. Row and column are passed
        ' 1-based to FindNextRowBoundary and the result is turned back to 0-based. For example,
        ' Row 3 and RowCount 4 give a bottom edge of 6, which is passed as 7.
        If range.Row < view.ActiveRowIndex Then
            k = view.ActiveColumnIndex + 1
            newRow = SheetBoundaryFinder.FindNextRowBoundary(sheet, k, range.Row + 1, view.NonEmptyRowCount) - 1
        Else
            k = view.ActiveColumnIndex + 1
            newRow = SheetBoundaryFinder.FindNextRowBoundary(sheet, k, range.Row + range.RowCount, view.NonEmptyRowCount) - 1
        End If
        If range.Column < view.ActiveColumnIndex Then
            ' constant column when we came from the left
            view.Models.Selection.ExtendSelection(newRow, range.Column)
        Else
            ' constant column when we came from the right
            view.Models.Selection.ExtendSelection(newRow, range.Column + range.ColumnCount - 1)
        End If
        i = spr.GetViewportBottomRow(spr.GetActiveRowViewportIndex)
        j = spr.GetViewportTopRow(spr.GetActiveRowViewportIndex)
        ' Scrolls only when the new row is outside the visible rows, bringing it in at the bottom.
        ' It is skipped when the active row is 0 and the new row is the sheet's last row.
        If newRow < j Or newRow > i Then
            If view.ActiveRowIndex <> 0 Then
                spr.ShowRow(spr.GetActiveRowViewportIndex, newRow, VerticalPosition.Bottom)
            Else
                If newRow <> view.RowCount - 1 Then
                    spr.ShowRow(spr.GetActiveRowViewportIndex, newRow, VerticalPosition.Bottom)
                End If
            End If
        End If
        view = Nothing
    End Sub
End Class

''' <summary>
''' Mirrors the downward action, using FindPrevRowBoundary and no row-count limit.
''' </summary>
Public Class MyExtendSelectionUp
    Inherits FarPoint.Win.Spread.Action
    Public Overrides Sub PerformAction(ByVal sender As Object)

        Dim i As Integer, j As Integer, k As Integer, range As CellRange
        Dim newRow As Integer, view As SheetView, spr As SpreadView = Nothing
        If TypeOf sender Is SpreadView Then
            spr = CType(sender, SpreadView)
        End If
        Dim sheet As SheetView = spr.GetSheetView
        view = sheet
        Dim Item As Integer
        Item = view.SelectionCount - 1
        range = SpreadSheetHelpers.GetSelectionOrActiveCell(sheet, Item)
        ' The moving edge is the top row when the selection starts above the active row, and the
        ' bottom row otherwise. It is passed 1-based and converted back with the -1.
        If range.Row < view.ActiveRowIndex Then
            k = view.ActiveColumnIndex + 1
            newRow = SheetBoundaryFinder.FindPrevRowBoundary(sheet, k, range.Row + 1) - 1
        Else
            k = view.ActiveColumnIndex + 1
            newRow = SheetBoundaryFinder.FindPrevRowBoundary(sheet, k, range.Row + range.RowCount) - 1
        End If
        If range.Column < view.ActiveColumnIndex Then
            ' constant column when we came from the left
            view.Models.Selection.ExtendSelection(newRow, range.Column)
        Else
            ' constant column when we came from the right
            view.Models.Selection.ExtendSelection(newRow, range.Column + range.ColumnCount - 1)
        End If
        i = spr.GetViewportBottomRow(spr.GetActiveRowViewportIndex)
        j = spr.GetViewportTopRow(spr.GetActiveRowViewportIndex)
        ' An off-screen new row is shown at the top of the viewport. It is skipped when the active
        ' row is the last row and the new row is 0.
        If newRow < j Or newRow > i Then
            If view.ActiveRowIndex <> view.RowCount - 1 Then
                spr.ShowRow(spr.GetActiveRowViewportIndex, newRow, VerticalPosition.Top)
            Else
                If newRow <> 0 Then
                    spr.ShowRow(spr.GetActiveRowViewportIndex, newRow, VerticalPosition.Top)
                End If
            End If
        End If
        view = Nothing
    End Sub
End Class

''' <summary>
''' Extends the last selection left to the previous column boundary in the active row, keeping the
''' row edge fixed.
''' </summary>
Public Class MyExtendSelectionLeft
    Inherits FarPoint.Win.Spread.Action
    Public Overrides Sub PerformAction(ByVal sender As Object)

        Dim i As Integer, j As Integer, k As Integer, range As CellRange
        Dim newCol As Integer, view As SheetView, spr As SpreadView = Nothing
        If TypeOf sender Is SpreadView Then
            spr = CType(sender, SpreadView)
        End If
        Dim sheet As SheetView = spr.GetSheetView
        view = sheet
        Dim Item As Integer
        Item = view.SelectionCount - 1
        range = SpreadSheetHelpers.GetSelectionOrActiveCell(sheet, Item)
        ' The moving edge is the left column when the selection starts left of the active column,
        ' and the right column otherwise. It is passed 1-based together with the active row.
        If range.Column < view.ActiveColumnIndex Then
            k = view.ActiveRowIndex + 1
            newCol = SheetBoundaryFinder.FindPrevColumnBoundary(sheet, k, range.Column + 1) - 1
        Else
            k = view.ActiveRowIndex + 1
            newCol = SheetBoundaryFinder.FindPrevColumnBoundary(sheet, k, range.Column + range.ColumnCount) - 1
        End If
        If range.Row < view.ActiveRowIndex Then
            ' constant row when we came from above
            view.Models.Selection.ExtendSelection(range.Row, newCol)
        Else
            ' constant row when we came from below
            view.Models.Selection.ExtendSelection(range.Row + range.RowCount - 1, newCol)
        End If
        i = spr.GetViewportLeftColumn(spr.GetActiveColumnViewportIndex)
        j = spr.GetViewportRightColumn(spr.GetActiveColumnViewportIndex)
        ' An off-screen new column is shown at the left. It is skipped when the active column is
        ' the last column and the new column is 0.
        If newCol < i Or newCol > j Then
            If view.ActiveColumnIndex <> view.ColumnCount - 1 Then
                spr.ShowColumn(spr.GetActiveColumnViewportIndex, newCol, HorizontalPosition.Left)
            Else
                If newCol <> 0 Then
                    spr.ShowColumn(spr.GetActiveColumnViewportIndex, newCol, HorizontalPosition.Left)
                End If
            End If
        End If
        view = Nothing
    End Sub
End Class
