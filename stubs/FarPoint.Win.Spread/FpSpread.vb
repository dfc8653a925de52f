' Small working replacement of the FarPoint Spread grid library for this project, written from the
' program's usage. This file holds the control: FpSpread hosts a virtual-mode DataGridView that
' shows the active SheetView. Values are read from and written to the sheet; cells are painted by
' the column's cell type, edited through its editor (SetEditorValue/GetEditorValue) and marked by
' the focus renderer. Keys run the actions bound in the input and action maps. SpreadView is the
' view handed to those actions.

Imports System.ComponentModel
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread

    ''' <summary>The grid control.</summary>
    <DesignerCategory("Code")>
    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _grid As SpreadGrid
        Private _activeSheet As SheetView
        Private _initializing As Boolean
        Private _syncing As Boolean
        Private _focusRenderer As IFocusIndicatorRenderer
        Private ReadOnly _inputMaps As New Dictionary(Of InputMapMode, InputMap)
        Private _actionMap As New ActionMap
        Private _borderStyle As BorderStyle = BorderStyle.Fixed3D
        Private _hPolicy As ScrollBarPolicy
        Private _vPolicy As ScrollBarPolicy
        Private _hasFocusState As Boolean

        ' The edit in progress.
        Private _editing As Boolean
        Private _editorType As CellType.BaseCellType
        Private _editorStartText As String
        Private _editRow, _editColumn As Integer
        Private _settingEditor As Boolean
        Private _hookedEditor As CellType.GeneralEditor

        ''' <summary>The text in the cell editor changed.</summary>
        Public Event EditChange As EditorNotifyEventHandler
        ''' <summary>A cell editor opened.</summary>
        Public Event EditModeOn As EventHandler
        ''' <summary>The cell editor closed.</summary>
        Public Event EditModeOff As EventHandler
        ''' <summary>A cell or header was double-clicked.</summary>
        Public Event CellDoubleClick As CellClickEventHandler
        ''' <summary>Never raised: this grid offers no block drag and drop.</summary>
        Public Event DragDropBlock As DragDropBlockEventHandler

        Public Sub New()
            View = New SpreadView(Me)
            Sheets = New SheetViewCollection(Me)
            UndoManager = New UndoRedo.UndoManager()
            _grid = New SpreadGrid(Me) With {.Dock = DockStyle.Fill}
            Controls.Add(_grid)
            AddHandler _grid.CellValueNeeded, AddressOf Grid_CellValueNeeded
            AddHandler _grid.CellValuePushed, AddressOf Grid_CellValuePushed
            AddHandler _grid.CellBeginEdit, AddressOf Grid_CellBeginEdit
            AddHandler _grid.CellEndEdit, AddressOf Grid_CellEndEdit
            AddHandler _grid.CellMouseDoubleClick, AddressOf Grid_CellMouseDoubleClick
            AddHandler _grid.ColumnHeaderMouseClick, AddressOf Grid_ColumnHeaderMouseClick
            AddHandler _grid.RowHeaderMouseClick, AddressOf Grid_RowHeaderMouseClick
            AddHandler _grid.ColumnWidthChanged, AddressOf Grid_ColumnWidthChanged
            AddHandler _grid.RowPostPaint, AddressOf Grid_RowPostPaint
            AddHandler _grid.DataError, AddressOf Grid_DataError
            AddHandler _grid.MouseEnter, AddressOf Grid_MouseEnter
            AddHandler _grid.GotFocus, AddressOf Inner_GotFocus
            AddHandler _grid.LostFocus, AddressOf Inner_LostFocus

            ' Only Ctrl+C, Ctrl+Insert, Ctrl+Z and Ctrl+Y are bound here, and the ancestor map
            ' starts empty. Spread's default maps bind many more keys, such as cell movement and
            ' clipboard paste and cut. Here any unbound key makes HandleKey return False, so it
            ' goes to the DataGridView's own key handling.
            Dim focused As New InputMap
            focused.Put(New Keystroke(Keys.C, Keys.Control), "ClipboardCopy")
            focused.Put(New Keystroke(Keys.Insert, Keys.Control), "ClipboardCopy")
            focused.Put(New Keystroke(Keys.Z, Keys.Control), "Undo")
            focused.Put(New Keystroke(Keys.Y, Keys.Control), "Redo")
            _inputMaps(InputMapMode.WhenFocused) = focused
            _inputMaps(InputMapMode.WhenAncestorOfFocused) = New InputMap
            _actionMap.Put("ClipboardCopy", New DelegateAction(Sub(v) If v.GetSheetView() IsNot Nothing Then v.GetSheetView().ClipboardCopy()))
            _actionMap.Put("Undo", New DelegateAction(Sub(v) UndoManager.Undo(v)))
            _actionMap.Put("Redo", New DelegateAction(Sub(v) UndoManager.Redo(v)))
        End Sub

        ''' <summary>The view handed to actions and events.</summary>
        Friend ReadOnly Property View As SpreadView

        Friend ReadOnly Property Grid As DataGridView
            Get
                Return _grid
            End Get
        End Property

        ' -------------------------------------------------------------------- settings

        Public ReadOnly Property Sheets As SheetViewCollection

        ''' <summary>The sheet shown; the first sheet added unless set otherwise.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ActiveSheet As SheetView
            Get
                Return _activeSheet
            End Get
            Set(value As SheetView)
                If value Is _activeSheet Then Return
                If _grid.IsCurrentCellInEditMode Then _grid.CancelEdit()
                _activeSheet = value
                SyncAll()
            End Set
        End Property

        Public Property BorderStyle As BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                _grid.BorderStyle = value
            End Set
        End Property

        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _hPolicy
            End Get
            Set(value As ScrollBarPolicy)
                _hPolicy = value
                ApplyScrollBars()
            End Set
        End Property

        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _vPolicy
            End Get
            Set(value As ScrollBarPolicy)
                _vPolicy = value
                ApplyScrollBars()
            End Set
        End Property

        Private Sub ApplyScrollBars()
            ' Always and AsNeeded both turn on the scroll bars, and a DataGridView shows them only
            ' when the content overflows. So Always acts like AsNeeded in this stub, unlike
            ' Spread, where Always keeps the bar shown.
            Dim h = _hPolicy <> ScrollBarPolicy.Never, v = _vPolicy <> ScrollBarPolicy.Never
            _grid.ScrollBars = If(h AndAlso v, ScrollBars.Both, If(h, ScrollBars.Horizontal, If(v, ScrollBars.Vertical, ScrollBars.None)))
        End Sub

        ''' <summary>Kept only: split boxes are not offered.</summary>
        Public Property ColumnSplitBoxPolicy As SplitBoxPolicy
        ''' <summary>Kept only: split boxes are not offered.</summary>
        Public Property RowSplitBoxPolicy As SplitBoxPolicy
        ''' <summary>Kept only: the scroll range always ends at the last row and column.</summary>
        Public Property ScrollBarShowMax As Boolean = True
        ''' <summary>Kept only: the grid does not zoom.</summary>
        Public Property AllowUserZoom As Boolean = True
        ''' <summary>Caption for the grid's messages (it shows none).</summary>
        Public Property MessageBoxCaption As String = ""

        ''' <summary>Draws the mark around the active cell; Nothing draws a dotted frame while focused.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property FocusRenderer As IFocusIndicatorRenderer
            Get
                Return _focusRenderer
            End Get
            Set(value As IFocusIndicatorRenderer)
                _focusRenderer = value
                _grid.Invalidate()
            End Set
        End Property

        <Browsable(False)>
        Public ReadOnly Property UndoManager As UndoRedo.UndoManager

        ''' <summary>True while a cell editor is open.</summary>
        <Browsable(False)>
        Public ReadOnly Property EditMode As Boolean
            Get
                ' This property is read-only in this stub. In Spread, EditMode can also be set to
                ' open or close the active cell's editor.
                Return _editing
            End Get
        End Property

        ''' <summary>The open cell editor (a GeneralEditor), or Nothing.</summary>
        <Browsable(False)>
        Public ReadOnly Property EditingControl As Control
            Get
                Return If(_editing, _grid.EditingControl, Nothing)
            End Get
        End Property

        Public Function GetInputMap(mode As InputMapMode) As InputMap
            Dim map As InputMap = Nothing
            If Not _inputMaps.TryGetValue(mode, map) Then
                map = New InputMap
                _inputMaps(mode) = map
            End If
            Return map
        End Function

        Public Sub SetInputMap(mode As InputMapMode, value As InputMap)
            _inputMaps(mode) = If(value, New InputMap)
        End Sub

        Public Function GetActionMap() As ActionMap
            Return _actionMap
        End Function

        Public Sub SetActionMap(value As ActionMap)
            _actionMap = If(value, New ActionMap)
        End Sub

        ''' <summary>Runs the action bound to a key; True when one ran.</summary>
        Friend Function HandleKey(keyData As Keys) As Boolean
            Dim stroke As New Keystroke(keyData And Keys.KeyCode, keyData And Keys.Modifiers)
            Dim name As Object = Nothing
            If Not _editing Then name = GetInputMap(InputMapMode.WhenFocused).Get(stroke)
            If name Is Nothing Then name = GetInputMap(InputMapMode.WhenAncestorOfFocused).Get(stroke)
            If name Is Nothing Then Return False
            Dim action = _actionMap.Get(name)
            If action Is Nothing Then Return False
            action.PerformAction(View)
            Return True
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            SyncAll()
        End Sub

        ' -------------------------------------------------------------------- focus and mouse

        ' GotFocus and LostFocus tell whether the focus is anywhere in the control (the grid or
        ' its cell editor), so opening an editor does not count as losing the focus.

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            If Not _grid.Focused Then _grid.Focus()
            NoteFocusGained()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            CheckFocusLater()
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            MyBase.OnEnter(e)
            NoteFocusGained()
            CheckFocusLater()
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            CheckFocusLater()
        End Sub

        Private Sub Inner_GotFocus(sender As Object, e As EventArgs)
            NoteFocusGained()
        End Sub

        Private Sub Inner_LostFocus(sender As Object, e As EventArgs)
            CheckFocusLater()
        End Sub

        ''' <summary>Raises GotFocus as soon as the focus is inside.</summary>
        Private Sub NoteFocusGained()
            If ContainsFocus Then UpdateFocusState()
        End Sub

        ' A loss is only decided once the focus has settled: when the grid closes its editor the
        ' focus passes through other controls on its way back to the grid.
        Private Sub CheckFocusLater()
            If IsHandleCreated AndAlso Not IsDisposed Then
                BeginInvoke(New MethodInvoker(AddressOf UpdateFocusState))
            Else
                UpdateFocusState()
            End If
        End Sub

        Private Sub UpdateFocusState()
            If IsDisposed Then Return
            Dim now = ContainsFocus
            If now = _hasFocusState Then Return
            _hasFocusState = now
            If now Then MyBase.OnGotFocus(EventArgs.Empty) Else MyBase.OnLostFocus(EventArgs.Empty)
            _grid.Invalidate()
        End Sub

        Private Sub Grid_MouseEnter(sender As Object, e As EventArgs)
            OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnContextMenuStripChanged(e As EventArgs)
            MyBase.OnContextMenuStripChanged(e)
            _grid.ContextMenuStrip = ContextMenuStrip
        End Sub

        ' -------------------------------------------------------------------- sheet -> grid

        Friend Sub OnSheetChanged(sheet As SheetView, what As SheetChange, row As Integer, column As Integer)
            If sheet IsNot _activeSheet OrElse _initializing Then Return
            Select Case what
                Case SheetChange.Layout
                    SyncAll()
                Case SheetChange.Column
                    If column < _grid.Columns.Count Then SyncColumn(column)
                Case SheetChange.Headers
                    SyncHeaders()
                Case SheetChange.Styles
                    SyncStyles()
                Case SheetChange.Cell
                    If row < _grid.RowCount AndAlso column < _grid.Columns.Count Then _grid.InvalidateCell(column, row)
                Case SheetChange.Selection
                    SyncSelection()
                Case SheetChange.ActiveCell
                    SyncActiveCell()
            End Select
        End Sub

        ''' <summary>Makes the grid match the sheet: columns, rows, headers, styles, active cell.</summary>
        Private Sub SyncAll()
            If _initializing Then Return
            Dim sheet = _activeSheet
            Dim wasSyncing = _syncing
            _syncing = True
            Try
                Dim columnCount = If(sheet Is Nothing, 0, sheet.ColumnCount)
                If columnCount = 0 Then _grid.RowCount = 0
                While _grid.Columns.Count > columnCount
                    _grid.Columns.RemoveAt(_grid.Columns.Count - 1)
                End While
                If _grid.Columns.Count < columnCount Then
                    Dim added(columnCount - _grid.Columns.Count - 1) As DataGridViewColumn
                    For i = 0 To added.Length - 1
                        added(i) = New DataGridViewColumn(New SpreadCell()) With {
                            .SortMode = DataGridViewColumnSortMode.NotSortable, .FillWeight = 1, .MinimumWidth = 2}
                    Next
                    _grid.Columns.AddRange(added)
                End If
                If sheet Is Nothing Then Return
                If columnCount > 0 Then _grid.RowCount = sheet.RowCount
                For i = 0 To columnCount - 1
                    SyncColumn(i)
                Next
                SyncHeaders()
                SyncStyles()
                SyncActiveCell()
            Finally
                _syncing = wasSyncing
            End Try
            _grid.Invalidate()
        End Sub

        Private Sub SyncColumn(index As Integer)
            Dim sheet = _activeSheet
            Dim target = _grid.Columns(index)
            Dim col = sheet.Columns.TryGet(index)
            Dim width = If(col Is Nothing, sheet.Columns.Default.Width, col.Width)
            Dim resizable = If(col Is Nothing, sheet.Columns.Default.Resizable, col.Resizable)
            Dim wasSyncing = _syncing
            _syncing = True
            Try
                ' The width is clamped to 2–65535 pixels, so a sheet width of 0 still leaves a
                ' 2-pixel column, while Spread hides a column whose width is 0.
                target.Width = Math.Max(2, Math.Min(65535, CInt(Math.Round(width))))
                target.Resizable = If(resizable, DataGridViewTriState.True, DataGridViewTriState.False)
                target.HeaderText = sheet.GetColumnHeaderText(index)
            Finally
                _syncing = wasSyncing
            End Try
        End Sub

        Private Sub SyncHeaders()
            Dim sheet = _activeSheet
            If sheet Is Nothing Then Return
            ' Only the first column-header row and the first row-header column are read. A sheet
            ' with several header rows or header columns shows just one of each here, unlike
            ' Spread.
            Dim height = sheet.ColumnHeader.Rows(0).Height
            _grid.ColumnHeadersHeight = Math.Max(4, Math.Min(32768, CInt(Math.Round(height))))
            Dim headerColumn = sheet.RowHeader.Columns(0)
            _grid.RowHeadersWidth = Math.Max(4, Math.Min(32768, CInt(Math.Round(headerColumn.Width))))
            _grid.RowHeadersWidthSizeMode = If(headerColumn.Resizable, DataGridViewRowHeadersWidthSizeMode.EnableResizing,
                                               DataGridViewRowHeadersWidthSizeMode.DisableResizing)
            For i = 0 To _grid.Columns.Count - 1
                _grid.Columns(i).HeaderText = sheet.GetColumnHeaderText(i)
            Next
            _grid.Invalidate()
        End Sub

        Private Sub SyncStyles()
            Dim sheet = _activeSheet
            If sheet Is Nothing Then Return
            _grid.ReadOnly = sheet.OperationMode = OperationMode.ReadOnly
            _grid.BackgroundColor = Solid(sheet.GrayAreaBackColor, SystemColors.AppWorkspace)
            With _grid.ColumnHeadersDefaultCellStyle
                .BackColor = Solid(sheet.ColumnHeader.DefaultStyle.BackColor, SystemColors.Control)
                .ForeColor = Solid(sheet.ColumnHeader.DefaultStyle.ForeColor, SystemColors.ControlText)
                .Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            With _grid.RowHeadersDefaultCellStyle
                .BackColor = Solid(sheet.RowHeader.DefaultStyle.BackColor, SystemColors.Control)
                .ForeColor = Solid(sheet.RowHeader.DefaultStyle.ForeColor, SystemColors.ControlText)
                .Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            _grid.TopLeftHeaderCell.Style.BackColor = Solid(sheet.SheetCornerStyle.BackColor, SystemColors.Control)
            _grid.Invalidate()
        End Sub

        Private Shared Function Solid(color As Color, fallback As Color) As Color
            Return If(color.IsEmpty OrElse color.A < 255, fallback, color)
        End Function

        Private Sub SyncActiveCell()
            Dim sheet = _activeSheet
            If sheet Is Nothing Then Return
            Dim r = sheet.StoredActiveRow, c = sheet.StoredActiveColumn
            Dim wasSyncing = _syncing
            _syncing = True
            Try
                If r < _grid.RowCount AndAlso c < _grid.Columns.Count AndAlso
                   (_grid.CurrentCellAddress.X <> c OrElse _grid.CurrentCellAddress.Y <> r) Then
                    Try
                        _grid.CurrentCell = _grid(c, r)
                    Catch ex As InvalidOperationException
                        ' The grid refuses while an edit cannot end; the sheet keeps its own value.
                    End Try
                End If
            Finally
                _syncing = wasSyncing
            End Try
            SyncSelection()
        End Sub

        ''' <summary>Shows the sheet's selection in the grid.</summary>
        Private Sub SyncSelection()
            Dim sheet = _activeSheet
            If sheet Is Nothing Then Return
            Dim wasSyncing = _syncing
            _syncing = True
            Try
                _grid.ClearSelection()
                For Each range In sheet.Models.Selection.Ranges
                    ' A range that uses -1 for its row and row count, as Spread does for a whole
                    ' column, gives Math.Min(-1 + -1, RowCount) - 1 = -3 here, so no cell is
                    ' marked. Only ranges with explicit counts appear in the grid.
                    Dim lastRow = Math.Min(range.Row + range.RowCount, _grid.RowCount) - 1
                    Dim lastColumn = Math.Min(range.Column + range.ColumnCount, _grid.Columns.Count) - 1
                    For r = Math.Max(0, range.Row) To lastRow
                        For c = Math.Max(0, range.Column) To lastColumn
                            _grid(c, r).Selected = True
                        Next
                    Next
                Next
            Finally
                _syncing = wasSyncing
            End Try
            _grid.Invalidate()
        End Sub

        ' -------------------------------------------------------------------- grid -> sheet

        Private Sub Grid_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs)
            If _activeSheet IsNot Nothing Then e.Value = _activeSheet.GetValue(e.RowIndex, e.ColumnIndex)
        End Sub

        Private Sub Grid_CellValuePushed(sender As Object, e As DataGridViewCellValueEventArgs)
            Dim sheet = _activeSheet
            If sheet Is Nothing Then Return
            Dim value = e.Value
            If _editorType IsNot Nothing AndAlso e.RowIndex = _editRow AndAlso e.ColumnIndex = _editColumn Then
                ' The editor's text unchanged means the user changed nothing.
                If String.Equals(_editorType.EditorText, _editorStartText) Then Return
                value = _editorType.GetEditorValue()
            End If
            sheet.SetValueByUser(e.RowIndex, e.ColumnIndex, value)
        End Sub

        Private Sub Grid_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)
            Dim sheet = _activeSheet
            ' Only the sheet's default style lock is checked, and whether the sheet is protected
            ' is ignored. Spread blocks editing for a Locked cell, row or column only while the
            ' sheet is protected, and that lock can be set on each one separately.
            If sheet Is Nothing OrElse sheet.OperationMode = OperationMode.ReadOnly OrElse sheet.DefaultStyle.Locked Then e.Cancel = True
        End Sub

        ''' <summary>Called by the cell when the grid opens its editor.</summary>
        Friend Sub BeginEditorSession(row As Integer, column As Integer, editor As CellType.GeneralEditor)
            Dim sheet = _activeSheet
            If sheet Is Nothing Then Return
            _editorType = sheet.EditorFor(column)
            _editRow = row
            _editColumn = column
            _settingEditor = True
            Try
                _editorType.AttachEditor(editor)
                _editorType.SetEditorValue(sheet.GetValue(row, column))
                _editorStartText = _editorType.EditorText
            Finally
                _settingEditor = False
            End Try
            If editor IsNot _hookedEditor Then
                If _hookedEditor IsNot Nothing Then
                    RemoveHandler _hookedEditor.TextChanged, AddressOf Editor_TextChanged
                    RemoveHandler _hookedEditor.GotFocus, AddressOf Inner_GotFocus
                    RemoveHandler _hookedEditor.LostFocus, AddressOf Inner_LostFocus
                End If
                _hookedEditor = editor
                AddHandler editor.TextChanged, AddressOf Editor_TextChanged
                AddHandler editor.GotFocus, AddressOf Inner_GotFocus
                AddHandler editor.LostFocus, AddressOf Inner_LostFocus
            End If
            _editing = True
            RaiseEvent EditModeOn(Me, EventArgs.Empty)
        End Sub

        Private Sub Editor_TextChanged(sender As Object, e As EventArgs)
            If _editing AndAlso Not _settingEditor Then
                RaiseEvent EditChange(Me, New EditorNotifyEventArgs(View, _hookedEditor, _editRow, _editColumn))
            End If
        End Sub

        Private Sub Grid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
            If Not _editing Then Return
            _editing = False
            If _editorType IsNot Nothing Then _editorType.DetachEditor()
            _editorType = Nothing
            RaiseEvent EditModeOff(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Brings the sheet's active cell and selection up to what the user did in the grid: the
        ''' current cell, and one block around the selected cells. The sheet asks before it answers.
        ''' </summary>
        Friend Sub PullFromGrid(sheet As SheetView)
            If sheet IsNot _activeSheet OrElse _initializing OrElse _syncing Then Return
            Dim address = _grid.CurrentCellAddress
            If address.X >= 0 AndAlso address.Y >= 0 Then sheet.SetActiveQuietly(address.Y, address.X)
            Dim cells = _grid.SelectedCells
            If cells.Count = 0 Then
                sheet.Models.Selection.SetQuietly(Nothing)
                Return
            End If
            ' Separate selections made in the grid collapse into one bounding block, while Spread
            ' keeps each range. For example, cells (0,0) and (2,3) give top 0, left 0, bottom 2
            ' and right 3, which is a block of 3 rows by 4 columns.
            Dim top = Integer.MaxValue, left = Integer.MaxValue, bottom = -1, right = -1
            For Each cell As DataGridViewCell In cells
                top = Math.Min(top, cell.RowIndex)
                bottom = Math.Max(bottom, cell.RowIndex)
                left = Math.Min(left, cell.ColumnIndex)
                right = Math.Max(right, cell.ColumnIndex)
            Next
            sheet.Models.Selection.SetQuietly(New CellRange(top, left, bottom - top + 1, right - left + 1))
        End Sub

        Private Sub Grid_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim args As New CellClickEventArgs(View, e.RowIndex, e.ColumnIndex, e.X, e.Y, e.Button, e.RowIndex < 0, e.ColumnIndex < 0)
            RaiseEvent CellDoubleClick(Me, args)
            If args.Cancel OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse _grid.IsCurrentCellInEditMode Then Return
            If _grid.CurrentCellAddress.X = e.ColumnIndex AndAlso _grid.CurrentCellAddress.Y = e.RowIndex Then _grid.BeginEdit(False)
        End Sub

        ''' <summary>A click on a column header selects the column.</summary>
        Private Sub Grid_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim sheet = _activeSheet
            If sheet Is Nothing OrElse e.Button <> MouseButtons.Left OrElse e.ColumnIndex < 0 OrElse sheet.RowCount = 0 Then Return
            sheet.SetActiveAndSelection(0, e.ColumnIndex, New CellRange(0, e.ColumnIndex, sheet.RowCount, 1))
        End Sub

        ''' <summary>A click on a row header selects the row.</summary>
        Private Sub Grid_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim sheet = _activeSheet
            If sheet Is Nothing OrElse e.Button <> MouseButtons.Left OrElse e.RowIndex < 0 OrElse sheet.ColumnCount = 0 Then Return
            sheet.SetActiveAndSelection(e.RowIndex, 0, New CellRange(e.RowIndex, 0, 1, sheet.ColumnCount))
        End Sub

        ''' <summary>A column the user widens keeps its new width in the sheet.</summary>
        Private Sub Grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
            If _syncing OrElse _activeSheet Is Nothing Then Return
            _syncing = True
            Try
                _activeSheet.Columns(e.Column.Index).Width = e.Column.Width
            Finally
                _syncing = False
            End Try
        End Sub

        ''' <summary>Row header text (the grid's own row headers stay empty in virtual mode).</summary>
        Private Sub Grid_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
            Dim sheet = _activeSheet
            If sheet Is Nothing OrElse Not _grid.RowHeadersVisible Then Return
            Dim bounds As New Rectangle(e.RowBounds.Left + 1, e.RowBounds.Top + 1, _grid.RowHeadersWidth - 2, e.RowBounds.Height - 2)
            If bounds.Width <= 0 OrElse bounds.Height <= 0 Then Return
            Dim style = _grid.RowHeadersDefaultCellStyle
            Using b As New SolidBrush(style.BackColor)
                e.Graphics.FillRectangle(b, bounds)
            End Using
            TextRenderer.DrawText(e.Graphics, sheet.GetRowHeaderText(e.RowIndex), If(style.Font, _grid.Font), bounds, style.ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix)
        End Sub

        Private Sub Grid_DataError(sender As Object, e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub

        ''' <summary>Paints a cell through its cell type, then the focus mark on the active cell.</summary>
        Friend Sub PaintCellContent(g As Graphics, bounds As Rectangle, row As Integer, column As Integer, value As Object,
                                    state As DataGridViewElementStates, cellStyle As DataGridViewCellStyle)
            Dim sheet = _activeSheet
            Dim isCurrent = _grid.CurrentCellAddress.X = column AndAlso _grid.CurrentCellAddress.Y = row
            Dim isSelected = (state And DataGridViewElementStates.Selected) <> 0 AndAlso Not isCurrent
            ' Colours and alignment come only from the sheet's default style, and the cell type
            ' comes from the column alone. So appearance set on a single cell, row or column, and
            ' a cell type set on a single cell, are not drawn, unlike Spread.
            Dim look As New Appearance With {
                .Font = If(cellStyle.Font, Font),
                .BackColor = If(isSelected, SystemColors.Highlight, Solid(sheet.DefaultStyle.BackColor, SystemColors.Window)),
                .ForeColor = If(isSelected, SystemColors.HighlightText, Solid(sheet.DefaultStyle.ForeColor, SystemColors.WindowText)),
                .HorizontalAlignment = sheet.DefaultStyle.HorizontalAlignment,
                .VerticalAlignment = sheet.DefaultStyle.VerticalAlignment}
            sheet.CellTypeFor(column).PaintCell(g, bounds, look, value, isSelected, sheet.DefaultStyle.Locked, 1.0F)
            If isCurrent Then
                If _focusRenderer IsNot Nothing Then
                    _focusRenderer.Paint(g, bounds)
                ElseIf ContainsFocus Then
                    ControlPaint.DrawFocusRectangle(g, bounds)
                End If
            End If
        End Sub
    End Class

    ''' <summary>The sheets of a control.</summary>
    Public Class SheetViewCollection
        Implements IEnumerable(Of SheetView)

        Private ReadOnly _owner As FpSpread
        Private ReadOnly _items As New List(Of SheetView)

        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub

        Public Sub Add(sheet As SheetView)
            If sheet Is Nothing Then Throw New ArgumentNullException(NameOf(sheet))
            sheet.Owner = _owner
            _items.Add(sheet)
            If _owner.ActiveSheet Is Nothing Then _owner.ActiveSheet = sheet
        End Sub

        Public Sub AddRange(sheets As SheetView())
            For Each sheet In sheets
                Add(sheet)
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return _items(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of SheetView) Implements IEnumerable(Of SheetView).GetEnumerator
            Return _items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' The view of a control's active sheet, handed to actions as sender. There is one viewport
    ''' (index 0); the viewport index arguments are accepted and not used.
    ''' </summary>
    Public Class SpreadView
        Friend ReadOnly Owner As FpSpread

        Friend Sub New(owner As FpSpread)
            Me.Owner = owner
        End Sub

        Public Function GetSheetView() As SheetView
            Return Owner.ActiveSheet
        End Function

        Public Function GetActiveRowViewportIndex() As Integer
            Return 0
        End Function

        Public Function GetActiveColumnViewportIndex() As Integer
            Return 0
        End Function

        Public Function GetViewportTopRow(viewportIndex As Integer) As Integer
            Return Math.Max(0, Owner.Grid.FirstDisplayedScrollingRowIndex)
        End Function

        Public Function GetViewportBottomRow(viewportIndex As Integer) As Integer
            Dim grid = Owner.Grid
            Dim top = GetViewportTopRow(viewportIndex)
            Return Math.Max(top, Math.Min(grid.RowCount - 1, top + Math.Max(1, grid.DisplayedRowCount(False)) - 1))
        End Function

        Public Function GetViewportLeftColumn(viewportIndex As Integer) As Integer
            Return Math.Max(0, Owner.Grid.FirstDisplayedScrollingColumnIndex)
        End Function

        Public Function GetViewportRightColumn(viewportIndex As Integer) As Integer
            Dim grid = Owner.Grid
            Dim left = GetViewportLeftColumn(viewportIndex)
            Return Math.Max(left, Math.Min(grid.Columns.Count - 1, left + Math.Max(1, grid.DisplayedColumnCount(False)) - 1))
        End Function

        ''' <summary>Scrolls so that row stands at the given place of the view.</summary>
        Public Sub ShowRow(rowViewportIndex As Integer, row As Integer, position As VerticalPosition)
            Dim grid = Owner.Grid
            If grid.RowCount = 0 OrElse grid.Columns.Count = 0 Then Return
            row = Math.Max(0, Math.Min(row, grid.RowCount - 1))
            Dim shown = Math.Max(1, grid.DisplayedRowCount(False))
            Dim top = GetViewportTopRow(rowViewportIndex)
            Dim first As Integer
            Select Case position
                Case VerticalPosition.Top : first = row
                Case VerticalPosition.Bottom : first = row - shown + 1
                Case VerticalPosition.Center : first = row - shown \ 2
                Case Else
                    If row < top Then
                        first = row
                    ElseIf row >= top + shown Then
                        first = row - shown + 1
                    Else
                        Return
                    End If
            End Select
            Try
                grid.FirstDisplayedScrollingRowIndex = Math.Max(0, first)
            Catch ex As InvalidOperationException
            End Try
        End Sub

        ''' <summary>Scrolls so that column stands at the given place of the view.</summary>
        Public Sub ShowColumn(columnViewportIndex As Integer, column As Integer, position As HorizontalPosition)
            Dim grid = Owner.Grid
            If grid.RowCount = 0 OrElse grid.Columns.Count = 0 Then Return
            column = Math.Max(0, Math.Min(column, grid.Columns.Count - 1))
            Dim shown = Math.Max(1, grid.DisplayedColumnCount(False))
            Dim left = GetViewportLeftColumn(columnViewportIndex)
            Dim first As Integer
            Select Case position
                Case HorizontalPosition.Left : first = column
                Case HorizontalPosition.Right : first = column - shown + 1
                Case HorizontalPosition.Center : first = column - shown \ 2
                Case Else
                    If column < left Then
                        first = column
                    ElseIf column >= left + shown Then
                        first = column - shown + 1
                    Else
                        Return
                    End If
            End Select
            Try
                grid.FirstDisplayedScrollingColumnIndex = Math.Max(0, first)
            Catch ex As InvalidOperationException
            End Try
        End Sub
    End Class

    ''' <summary>The DataGridView inside FpSpread: virtual mode, keys through the control's maps.</summary>
    Friend NotInheritable Class SpreadGrid
        Inherits DataGridView

        Friend ReadOnly Owner As FpSpread

        Friend Sub New(owner As FpSpread)
            Me.Owner = owner
            DoubleBuffered = True
            VirtualMode = True
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToOrderColumns = False
            SelectionMode = DataGridViewSelectionMode.CellSelect
            MultiSelect = True
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            EnableHeadersVisualStyles = False
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.EnableResizing
            BorderStyle = BorderStyle.Fixed3D
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If Owner.HandleKey(keyData) Then Return True
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    ''' <summary>A grid cell: edited with a GeneralEditor, painted by the column's cell type.</summary>
    Friend Class SpreadCell
        Inherits DataGridViewTextBoxCell

        Private ReadOnly Property Spread As FpSpread
            Get
                Dim grid = TryCast(DataGridView, SpreadGrid)
                If grid Is Nothing OrElse grid.Owner.ActiveSheet Is Nothing Then Return Nothing
                Return grid.Owner
            End Get
        End Property

        Public Overrides ReadOnly Property EditType As Type
            Get
                Return GetType(CellType.GeneralEditor)
            End Get
        End Property

        ' Mono's text box cell keeps its own editor in a private field and puts that in place of
        ' the one the grid made from EditType; handing it ours keeps the GeneralEditor in use.
        ' The .NET Framework cell has no such field and uses the grid's editor as it is.
        Private Shared ReadOnly MonoEditorField As Reflection.FieldInfo =
            GetType(DataGridViewTextBoxCell).GetField("editingControl", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

        Public Overrides Sub InitializeEditingControl(rowIndex As Integer, initialFormattedValue As Object, dataGridViewCellStyle As DataGridViewCellStyle)
            Dim editor = TryCast(DataGridView.EditingControl, CellType.GeneralEditor)
            If editor IsNot Nothing AndAlso MonoEditorField IsNot Nothing AndAlso MonoEditorField.FieldType.IsInstanceOfType(editor) Then
                MonoEditorField.SetValue(Me, editor)
            End If
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
            Dim owner = Spread
            editor = TryCast(DataGridView.EditingControl, CellType.GeneralEditor)
            If owner IsNot Nothing AndAlso editor IsNot Nothing Then owner.BeginEditorSession(rowIndex, ColumnIndex, editor)
        End Sub

        Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle,
                                                       valueTypeConverter As TypeConverter, formattedValueTypeConverter As TypeConverter,
                                                       context As DataGridViewDataErrorContexts) As Object
            Dim owner = Spread
            If owner Is Nothing OrElse ColumnIndex < 0 Then Return If(value Is Nothing, "", value.ToString())
            Return owner.ActiveSheet.CellTypeFor(ColumnIndex).GetDisplayText(value)
        End Function

        Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As DataGridViewCellStyle,
                                                      formattedValueTypeConverter As TypeConverter, valueTypeConverter As TypeConverter) As Object
            Return formattedValue
        End Function

        Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, cellBounds As Rectangle, rowIndex As Integer,
                                      cellState As DataGridViewElementStates, value As Object, formattedValue As Object,
                                      errorText As String, cellStyle As DataGridViewCellStyle,
                                      advancedBorderStyle As DataGridViewAdvancedBorderStyle, paintParts As DataGridViewPaintParts)
            Dim owner = Spread
            If owner Is Nothing Then
                MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
                Return
            End If
            ' Grid lines from the grid; background, text and focus mark from the cell type.
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle,
                         advancedBorderStyle, paintParts And DataGridViewPaintParts.Border)
            Dim inner As New Rectangle(cellBounds.X, cellBounds.Y, cellBounds.Width - 1, cellBounds.Height - 1)
            owner.PaintCellContent(graphics, inner, rowIndex, ColumnIndex, value, cellState, cellStyle)
        End Sub
    End Class

End Namespace
