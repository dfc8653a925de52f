Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.UndoRedo

Public Class MyExtendSelectionRight
    Inherits FarPoint.Win.Spread.Action
    'Extend the selection to the right
    Public Overrides Sub PerformAction(ByVal sender As Object)
        Dim spread As SpreadView = Nothing
        If TypeOf sender Is SpreadView Then
            spread = DirectCast(sender, SpreadView)
        End If
        Dim sheet As SheetView = spread.GetSheetView()
        'Get currently selected cell range

        Dim sel As CellRange = SpreadSheetHelpers.GetSelectionOrActiveCell(sheet, sheet.SelectionCount - 1)
        'Get the ending column of the current selection

        Dim endingcol As Integer = sel.Column + sel.ColumnCount
        'Get the column limit of the data

        Dim ViewportRightcolumn As Integer = sheet.NonEmptyColumnCount
        'Search to the right from the ending column till it finds
        '  the boundary of the data
        Dim newEndingCol As Integer = SheetBoundaryFinder.FindNextColumnBoundary(sheet, sheet.ActiveRowIndex + 1, endingcol, ViewportRightcolumn) - 1
        'Adjust selection

        'if anchor cell is not when slection made

        If sel.Column < sheet.ActiveColumnIndex Then

            ' The active cell lies right of the selection's left edge, so the selection grew
            ' leftward. The scan restarts just right of that left edge, so the far end moves from
            ' there rather than from the right edge.
            newEndingCol = SheetBoundaryFinder.FindNextColumnBoundary(sheet, sheet.ActiveRowIndex + 1, sel.Column + 1, sheet.NonEmptyColumnCount) - 1

        End If

        ' Keep the row at the end away from the active row, so the vertical extent of the
        ' selection stays the same.
        If (sel.Row < sheet.ActiveRowIndex) Then

            sheet.Models.Selection.ExtendSelection(sel.Row, newEndingCol)

        Else

            sheet.Models.Selection.ExtendSelection(sel.Row + sel.RowCount - 1, newEndingCol)

        End If

        'Adjust the viewport as required
        Dim leftcol As Integer = spread.GetViewportLeftColumn(spread.GetActiveColumnViewportIndex())
        Dim rightcol As Integer = spread.GetViewportRightColumn(spread.GetActiveColumnViewportIndex())
        ' Scroll only when the new far column lies outside the active column viewport.
        If newEndingCol < leftcol Or newEndingCol > rightcol Then
            ' The only case that skips the scroll is an active column of 0 with the sheet's last
            ' column as the target.
            If sheet.ActiveColumnIndex <> 0 Then
                spread.ShowColumn(spread.GetActiveColumnViewportIndex(), newEndingCol, HorizontalPosition.Right)
            ElseIf newEndingCol <> sheet.ColumnCount - 1 Then
                'special case for row header
                spread.ShowColumn(spread.GetActiveColumnViewportIndex(), newEndingCol, HorizontalPosition.Right)
            End If
        End If
        sheet = Nothing
    End Sub
End Class

Friend NotInheritable Class ClipboardUndoAction
    Inherits UndoAction

    Private _sheet As SheetView
    Private _range As CellRange
    Private _rows As RowClipInfoRange
    Private _columns As ColumnClipInfoRange
    Private _cells As CellInfoRange

End Class

''' <summary>
''' All four functions only read their ByRef parameters, so callers may pass expressions such as
''' ActiveRowIndex + 1.
''' </summary>
Friend Module SheetBoundaryFinder
    'Scans down from the given row in the given column to find the
    '  boundary of the data. The scan stops when it reaches the row limit.
    '  It returns the row number when found.
    Public Function FindNextRowBoundary(ByVal sheet As SheetView, ByRef column As Integer, ByVal row As Integer, ByRef RowLimit As Integer) As Integer
        Dim r As Integer
        ' RowCount is returned when a gap scan reaches RowLimit without finding a filled cell.
        Dim endRow As Integer = sheet.RowCount

        If Not SpreadSheetHelpers.IsCellEmpty(sheet, row, column) Then
            If Not SpreadSheetHelpers.IsCellEmpty(sheet, row + 1, column) Then
                'Inside a block of data: go to its last non-empty cell
                endRow = row + 1
                ' Example: with rows 3 to 7 filled, row 3 and RowLimit 20 give 7. A run that
                ' reaches RowLimit returns RowLimit.
                For r = row + 1 To RowLimit - 1
                    If SpreadSheetHelpers.IsCellEmpty(sheet, r + 1, column) Then
                        endRow = r
                        Exit For
                    End If
                    endRow = r + 1
                Next r
            Else
                ' The start cell is filled and the next one is empty, so jump to the first filled
                ' row after the gap.
                For r = row + 1 To RowLimit - 1
                    If Not SpreadSheetHelpers.IsCellEmpty(sheet, r + 1, column) Then
                        endRow = r + 1
                        Exit For
                    End If
                Next r
            End If
        Else
            ' The start cell is empty, so return the first filled row from row + 1 on.
            For r = row To RowLimit - 1
                If Not SpreadSheetHelpers.IsCellEmpty(sheet, r + 1, column) Then
                    endRow = r + 1
                    Exit For
                End If
            Next r
        End If

        Return endRow
    End Function

    'Scans from the given row up to find the boundary of the data
    '  in the given column.
    '  It returns the row number when found.
    Public Function FindPrevRowBoundary(ByVal sheet As SheetView, ByRef column As Integer, ByVal row As Integer) As Integer
        Dim r As Integer
        ' 0, the top of the sheet, is returned when no cell matches.
        Dim startrow As Integer = 0

        If Not SpreadSheetHelpers.IsCellEmpty(sheet, row, column) Then
            If Not SpreadSheetHelpers.IsCellEmpty(sheet, row - 1, column) Then
                For r = row - 2 To 0 Step -1
                    If SpreadSheetHelpers.IsCellEmpty(sheet, r + 1, column) Then
                        startrow = r + 2
                        Exit For
                    End If
                Next r
            Else
                For r = row - 2 To 0 Step -1
                    If Not SpreadSheetHelpers.IsCellEmpty(sheet, r + 1, column) Then
                        startrow = r + 1
                        Exit For
                    End If
                Next r
            End If
        Else
            ' Example: with row 10 empty, rows 7 to 9 empty and row 6 filled, the result is 6.
            For r = row - 2 To 0 Step -1
                If Not SpreadSheetHelpers.IsCellEmpty(sheet, r + 1, column) Then
                    startrow = r + 1
                    Exit For
                End If
            Next r
        End If

        Return startrow
    End Function

    'Scans from the given column to the left to find the boundary
    '  of the data in the given row.
    '  It returns the column number when found.
    Public Function FindPrevColumnBoundary(ByVal sheet As SheetView, ByRef row As Integer, ByVal column As Integer) As Integer
        Dim c As Integer
        ' 0, the first column, is returned when no cell matches.
        Dim startColumn As Integer = 0

        If Not SpreadSheetHelpers.IsCellEmpty(sheet, row, column) Then
            If Not SpreadSheetHelpers.IsCellEmpty(sheet, row, column - 1) Then
                For c = column - 2 To 0 Step -1
                    If SpreadSheetHelpers.IsCellEmpty(sheet, row, c + 1) Then
                        startColumn = c + 2
                        Exit For
                    End If
                Next c
            Else
                For c = column - 2 To 0 Step -1
                    If Not SpreadSheetHelpers.IsCellEmpty(sheet, row, c + 1) Then
                        startColumn = c + 1
                        Exit For
                    End If
                Next c
            End If
        Else
            For c = column - 2 To 0 Step -1
                If Not SpreadSheetHelpers.IsCellEmpty(sheet, row, c + 1) Then
                    startColumn = c + 1
                    Exit For
                End If
            Next c
        End If

        Return startColumn
    End Function

    'Scans from the given column to the right to find the boundary
    '  of the data in the given row. The scan stops when it reaches
    '  the column limit.
    '  It returns the column number when found.
    Public Function FindNextColumnBoundary(ByVal sheet As SheetView, ByRef row As Integer, ByVal column As Integer, ByRef ColumnLimit As Integer) As Integer
        Dim c As Integer
        ' ColumnCount is returned when a gap scan finds no filled cell before ColumnLimit. The
        ' caller then subtracts one, which lands on the last column.
        Dim endColumn As Integer = sheet.ColumnCount

        If Not SpreadSheetHelpers.IsCellEmpty(sheet, row, column) Then
            If Not SpreadSheetHelpers.IsCellEmpty(sheet, row, column + 1) Then
                'Inside a block of data: go to its last non-empty cell
                endColumn = column + 1
                ' Example: with columns 2 to 5 filled, column 2 and ColumnLimit 10 give 5. A run
                ' that reaches ColumnLimit returns ColumnLimit.
                For c = column + 1 To ColumnLimit - 1
                    If SpreadSheetHelpers.IsCellEmpty(sheet, row, c + 1) Then
                        endColumn = c
                        Exit For
                    End If
                    endColumn = c + 1
                Next c
            Else
                For c = column + 1 To ColumnLimit - 1
                    If Not SpreadSheetHelpers.IsCellEmpty(sheet, row, c + 1) Then
                        endColumn = c + 1
                        Exit For
                    End If
                Next c
            End If
        Else
            For c = column To ColumnLimit - 1
                If Not SpreadSheetHelpers.IsCellEmpty(sheet, row, c + 1) Then
                    endColumn = c + 1
                    Exit For
                End If
            Next c
        End If

        Return endColumn
    End Function
End Module
