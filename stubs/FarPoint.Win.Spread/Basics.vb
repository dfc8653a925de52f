' Small working replacement of the FarPoint Spread grid library for this project, written from the
' program's usage. This file holds the small pieces: enums, event arguments, key bindings
' (Keystroke, InputMap, ActionMap, Action), focus renderers, the paint appearance, the cell range
' and selection model, and the undo lists.

Imports System.ComponentModel

Namespace FarPoint.Win.Spread

    ''' <summary>When a scroll bar is shown. Always and AsNeeded both show it when needed.</summary>
    Public Enum ScrollBarPolicy
        AsNeeded = 0
        Always = 1
        Never = 2
    End Enum

    ''' <summary>Split boxes are not offered by this grid; the value is kept only.</summary>
    Public Enum SplitBoxPolicy
        AsNeeded = 0
        Always = 1
        Never = 2
    End Enum

    ''' <summary>What a header shows where no label is set.</summary>
    Public Enum HeaderAutoText
        Blank = 0
        Numbers = 1
        Letters = 2
    End Enum

    ''' <summary>General puts numbers to the right and text to the left.</summary>
    Public Enum CellHorizontalAlignment
        General = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum CellVerticalAlignment
        General = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum

    ''' <summary>ReadOnly keeps every cell from being edited; the other modes allow editing.</summary>
    Public Enum OperationMode
        Normal = 0
        [ReadOnly] = 1
        RowMode = 2
        SingleSelect = 3
        MultiSelect = 4
        ExtendedSelect = 5
    End Enum

    ''' <summary>Where ShowColumn puts the column in the view.</summary>
    Public Enum HorizontalPosition
        Left = 0
        Center = 1
        Right = 2
        Nearest = 3
    End Enum

    ''' <summary>Where ShowRow puts the row in the view.</summary>
    Public Enum VerticalPosition
        Top = 0
        Center = 1
        Bottom = 2
        Nearest = 3
    End Enum

    ''' <summary>
    ''' WhenFocused bindings apply while no cell is being edited; WhenAncestorOfFocused bindings
    ''' apply also while a cell editor has the focus.
    ''' </summary>
    Public Enum InputMapMode
        WhenFocused = 0
        WhenAncestorOfFocused = 1
    End Enum

    Public Enum ComparisonOperator
        EqualTo = 0
        NotEqualTo = 1
        GreaterThan = 2
        GreaterThanOrEqualTo = 3
        LessThan = 4
        LessThanOrEqualTo = 5
        Between = 6
        NotBetween = 7
    End Enum

    ' ---------------------------------------------------------------------------- event arguments

    Public Delegate Sub SheetViewEventHandler(sender As Object, e As SheetViewEventArgs)

    ''' <summary>A cell of a sheet changed its value.</summary>
    Public Class SheetViewEventArgs
        Inherits EventArgs
        Public Sub New(view As SpreadView, row As Integer, column As Integer)
            Me.View = view
            Me.Row = row
            Me.Column = column
        End Sub
        ''' <summary>The view showing the sheet, or Nothing when the sheet is in no control.</summary>
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
    End Class

    Public Delegate Sub EditorNotifyEventHandler(sender As Object, e As EditorNotifyEventArgs)

    ''' <summary>The text in the cell editor changed.</summary>
    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public Sub New(view As SpreadView, editingControl As Control, row As Integer, column As Integer)
            Me.View = view
            Me.EditingControl = editingControl
            Me.Row = row
            Me.Column = column
        End Sub
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property EditingControl As Control
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
    End Class

    Public Delegate Sub CellClickEventHandler(sender As Object, e As CellClickEventArgs)

    ''' <summary>A cell or header was (double-)clicked. Row or Column is -1 on a header.</summary>
    Public Class CellClickEventArgs
        Inherits EventArgs
        Public Sub New(view As SpreadView, row As Integer, column As Integer, x As Integer, y As Integer,
                       button As MouseButtons, columnHeader As Boolean, rowHeader As Boolean)
            Me.View = view
            Me.Row = row
            Me.Column = column
            Me.X = x
            Me.Y = y
            Me.Button = button
            Me.ColumnHeader = columnHeader
            Me.RowHeader = rowHeader
        End Sub
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        ''' <summary>Set to True to keep a double click from starting the cell editor.</summary>
        Public Property Cancel As Boolean
    End Class

    Public Delegate Sub DragDropBlockEventHandler(sender As Object, e As DragDropBlockEventArgs)

    ''' <summary>
    ''' A block of cells dragged to a new place. This grid offers no block drag and drop, so the
    ''' event that carries these arguments is never raised.
    ''' </summary>
    Public Class DragDropBlockEventArgs
        Inherits EventArgs
        Public Sub New(view As SpreadView, row As Integer, column As Integer, rowCount As Integer,
                       columnCount As Integer, toRow As Integer, toColumn As Integer, copy As Boolean)
            Me.View = view
            Me.Row = row
            Me.Column = column
            Me.RowCount = rowCount
            Me.ColumnCount = columnCount
            Me.ToRow = toRow
            Me.ToColumn = toColumn
            Me.Copy = copy
        End Sub
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer
        Public ReadOnly Property ToRow As Integer
        Public ReadOnly Property ToColumn As Integer
        Public ReadOnly Property Copy As Boolean
        Public Property Cancel As Boolean
    End Class

    ' ------------------------------------------------------------------------------- key bindings

    ''' <summary>
    ''' Something a key can run. PerformAction gets the SpreadView of the control as sender.
    ''' </summary>
    Public MustInherit Class Action
        Public MustOverride Sub PerformAction(sender As Object)
    End Class

    ''' <summary>The grid's own bindings (copy, undo, redo).</summary>
    Friend NotInheritable Class DelegateAction
        Inherits Action
        Private ReadOnly _run As Global.System.Action(Of SpreadView)
        Friend Sub New(run As Global.System.Action(Of SpreadView))
            _run = run
        End Sub
        Public Overrides Sub PerformAction(sender As Object)
            Dim view = TryCast(sender, SpreadView)
            If view IsNot Nothing Then _run(view)
        End Sub
    End Class

    ''' <summary>A key with its modifier keys (Shift, Control, Alt).</summary>
    Public NotInheritable Class Keystroke
        Public Sub New(keyCode As Keys, modifiers As Keys)
            Me.KeyCode = keyCode And Keys.KeyCode
            Me.Modifiers = modifiers And Keys.Modifiers
        End Sub
        Public ReadOnly Property KeyCode As Keys
        Public ReadOnly Property Modifiers As Keys
        Public Overrides Function Equals(obj As Object) As Boolean
            Dim other = TryCast(obj, Keystroke)
            Return other IsNot Nothing AndAlso other.KeyCode = KeyCode AndAlso other.Modifiers = Modifiers
        End Function
        Public Overrides Function GetHashCode() As Integer
            Return CInt(KeyCode) Xor (CInt(Modifiers) >> 8)
        End Function
    End Class

    ''' <summary>Maps keystrokes to action names (keys of an ActionMap).</summary>
    Public Class InputMap
        Private ReadOnly _map As New Dictionary(Of Keystroke, Object)
        ''' <summary>Binds the keystroke to the action name; Nothing removes the binding.</summary>
        Public Sub Put(keystroke As Keystroke, actionMapKey As Object)
            If keystroke Is Nothing Then Throw New ArgumentNullException(NameOf(keystroke))
            If actionMapKey Is Nothing Then
                _map.Remove(keystroke)
            Else
                _map(keystroke) = actionMapKey
            End If
        End Sub
        Public Function [Get](keystroke As Keystroke) As Object
            Dim name As Object = Nothing
            If keystroke IsNot Nothing Then _map.TryGetValue(keystroke, name)
            Return name
        End Function
    End Class

    ''' <summary>Maps action names to actions.</summary>
    Public Class ActionMap
        Private ReadOnly _map As New Dictionary(Of Object, Action)
        ''' <summary>Binds the name to the action; Nothing removes the binding.</summary>
        Public Sub Put(actionMapKey As Object, action As Action)
            If actionMapKey Is Nothing Then Throw New ArgumentNullException(NameOf(actionMapKey))
            If action Is Nothing Then
                _map.Remove(actionMapKey)
            Else
                _map(actionMapKey) = action
            End If
        End Sub
        Public Function [Get](actionMapKey As Object) As Action
            Dim action As Action = Nothing
            If actionMapKey IsNot Nothing Then _map.TryGetValue(actionMapKey, action)
            Return action
        End Function
    End Class

    ' ----------------------------------------------------------------------------- focus renderers

    ''' <summary>Draws the mark around the active cell.</summary>
    Public Interface IFocusIndicatorRenderer
        Sub Paint(g As Graphics, bounds As Rectangle)
    End Interface

    ''' <summary>A solid frame of one colour and thickness.</summary>
    Public Class SolidFocusIndicatorRenderer
        Implements IFocusIndicatorRenderer
        Public Sub New(color As Color, thickness As Integer)
            LineColor = color
            Me.Thickness = Math.Max(1, thickness)
        End Sub
        Public ReadOnly Property LineColor As Color
        Public ReadOnly Property Thickness As Integer
        Public Sub Paint(g As Graphics, bounds As Rectangle) Implements IFocusIndicatorRenderer.Paint
            FocusFrame.Draw(g, bounds, LineColor, Thickness)
        End Sub
    End Class

    ''' <summary>A thick dark frame, easy to see on a white sheet.</summary>
    Public Class EnhancedFocusIndicatorRenderer
        Implements IFocusIndicatorRenderer
        Public Sub New()
            Me.New(2)
        End Sub
        Public Sub New(thickness As Integer)
            Me.Thickness = Math.Max(1, thickness)
        End Sub
        Public ReadOnly Property Thickness As Integer
        Public Sub Paint(g As Graphics, bounds As Rectangle) Implements IFocusIndicatorRenderer.Paint
            FocusFrame.Draw(g, bounds, SystemColors.ControlText, Thickness)
        End Sub
    End Class

    Friend Module FocusFrame
        Friend Sub Draw(g As Graphics, bounds As Rectangle, color As Color, thickness As Integer)
            If bounds.Width <= 0 OrElse bounds.Height <= 0 Then Return
            Using b As New SolidBrush(color)
                Dim t = Math.Min(thickness, Math.Min(bounds.Width, bounds.Height))
                g.FillRectangle(b, bounds.X, bounds.Y, bounds.Width, t)
                g.FillRectangle(b, bounds.X, bounds.Bottom - t, bounds.Width, t)
                g.FillRectangle(b, bounds.X, bounds.Y, t, bounds.Height)
                g.FillRectangle(b, bounds.Right - t, bounds.Y, t, bounds.Height)
            End Using
        End Sub
    End Module

    ''' <summary>How a cell is to be painted: handed to CellType.PaintCell.</summary>
    Public Class Appearance
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
    End Class

    ' -------------------------------------------------------------- clipboard undo placeholders

    ''' <summary>Held by the program's clipboard undo action as a field type only.</summary>
    Public NotInheritable Class CellInfoRange
    End Class

    ''' <summary>Held by the program's clipboard undo action as a field type only.</summary>
    Public NotInheritable Class RowClipInfoRange
    End Class

    ''' <summary>Held by the program's clipboard undo action as a field type only.</summary>
    Public NotInheritable Class ColumnClipInfoRange
    End Class

End Namespace

Namespace FarPoint.Win.Spread.Model

    Public Enum ReferenceStyle
        A1 = 0
        R1C1 = 1
    End Enum

    ''' <summary>A block of cells: first row and column, and the number of rows and columns.</summary>
    Public Class CellRange
        Public Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Me.Row = row
            Me.Column = column
            Me.RowCount = rowCount
            Me.ColumnCount = columnCount
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer
        Public Overrides Function ToString() As String
            Return String.Format("({0},{1}) {2}x{3}", Row, Column, RowCount, ColumnCount)
        End Function
    End Class

    ''' <summary>The models of a sheet that the program reaches through SheetView.Models.</summary>
    Public Class SheetModels
        Friend Sub New(selection As SheetSelectionModel)
            Me.Selection = selection
        End Sub
        Public ReadOnly Property Selection As SheetSelectionModel
    End Class

    ''' <summary>
    ''' The selected blocks of a sheet. The anchor of an extended selection is the active cell.
    ''' </summary>
    Public Class SheetSelectionModel
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _ranges As New List(Of CellRange)

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub

        Friend ReadOnly Property Count As Integer
            Get
                _sheet.PullFromControl()
                Return _ranges.Count
            End Get
        End Property

        Friend Function GetRange(index As Integer) As CellRange
            _sheet.PullFromControl()
            If index < 0 OrElse index >= _ranges.Count Then Return Nothing
            Return _ranges(index)
        End Function

        Friend ReadOnly Property Ranges As IList(Of CellRange)
            Get
                Return _ranges.AsReadOnly()
            End Get
        End Property

        ''' <summary>
        ''' Makes the last selection the block between the active cell and the given cell (or
        ''' starts one there if nothing is selected).
        ''' </summary>
        Public Sub ExtendSelection(row As Integer, column As Integer)
            If _sheet.RowCount = 0 OrElse _sheet.ColumnCount = 0 Then Return
            row = Math.Max(0, Math.Min(row, _sheet.RowCount - 1))
            column = Math.Max(0, Math.Min(column, _sheet.ColumnCount - 1))
            Dim ar = _sheet.ActiveRowIndex, ac = _sheet.ActiveColumnIndex
            Dim range As New CellRange(Math.Min(ar, row), Math.Min(ac, column),
                                       Math.Abs(ar - row) + 1, Math.Abs(ac - column) + 1)
            _sheet.PullFromControl()
            If _ranges.Count = 0 Then
                _ranges.Add(range)
            Else
                _ranges(_ranges.Count - 1) = range
            End If
            _sheet.Changed(SheetChange.Selection)
        End Sub

        Public Sub ClearSelection()
            _ranges.Clear()
            _sheet.Changed(SheetChange.Selection)
        End Sub

        ''' <summary>Replaces the selection without telling the control (used by the control).</summary>
        Friend Sub SetQuietly(range As CellRange)
            _ranges.Clear()
            If range IsNot Nothing Then _ranges.Add(range)
        End Sub
    End Class

End Namespace

Namespace FarPoint.Win.Spread.UndoRedo

    ''' <summary>
    ''' An action that can be undone. PerformAction runs PerformUndoAction and, when that reports
    ''' a change, puts the action on the control's undo list. The base class changes nothing.
    ''' </summary>
    Public MustInherit Class UndoAction
        Inherits Global.FarPoint.Win.Spread.Action

        Public Overrides Sub PerformAction(sender As Object)
            If PerformUndoAction(sender) Then
                Dim view = TryCast(sender, SpreadView)
                If view IsNot Nothing Then view.Owner.UndoManager.Record(Me)
            End If
        End Sub

        ''' <summary>Does the work; True when something changed.</summary>
        Protected Overridable Function PerformUndoAction(sender As Object) As Boolean
            Return False
        End Function

        ''' <summary>Takes the work back; True when something changed.</summary>
        Public Overridable Function Undo(sender As Object) As Boolean
            Return False
        End Function

        Friend Function Redo(sender As Object) As Boolean
            Return PerformUndoAction(sender)
        End Function
    End Class

    ''' <summary>The undo and redo lists of a control. Cell edits by the user are recorded.</summary>
    Public Class UndoManager
        Public ReadOnly Property UndoList As New List(Of UndoAction)
        Public ReadOnly Property RedoList As New List(Of UndoAction)

        Friend Sub Record(action As UndoAction)
            UndoList.Add(action)
            RedoList.Clear()
        End Sub

        Friend Function Undo(view As SpreadView) As Boolean
            If UndoList.Count = 0 Then Return False
            Dim action = UndoList(UndoList.Count - 1)
            UndoList.RemoveAt(UndoList.Count - 1)
            If action.Undo(view) Then RedoList.Add(action)
            Return True
        End Function

        Friend Function Redo(view As SpreadView) As Boolean
            If RedoList.Count = 0 Then Return False
            Dim action = RedoList(RedoList.Count - 1)
            RedoList.RemoveAt(RedoList.Count - 1)
            If action.Redo(view) Then UndoList.Add(action)
            Return True
        End Function
    End Class

    ''' <summary>One cell edited by the user: old and new value.</summary>
    Friend NotInheritable Class CellEditUndoAction
        Inherits UndoAction
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _row, _column As Integer
        Private ReadOnly _oldValue, _newValue As Object

        Friend Sub New(sheet As SheetView, row As Integer, column As Integer, oldValue As Object, newValue As Object)
            _sheet = sheet
            _row = row
            _column = column
            _oldValue = oldValue
            _newValue = newValue
        End Sub

        Protected Overrides Function PerformUndoAction(sender As Object) As Boolean
            If _row >= _sheet.RowCount OrElse _column >= _sheet.ColumnCount Then Return False
            _sheet.SetValue(_row, _column, _newValue)
            Return True
        End Function

        Public Overrides Function Undo(sender As Object) As Boolean
            If _row >= _sheet.RowCount OrElse _column >= _sheet.ColumnCount Then Return False
            _sheet.SetValue(_row, _column, _oldValue)
            Return True
        End Function
    End Class

End Namespace
