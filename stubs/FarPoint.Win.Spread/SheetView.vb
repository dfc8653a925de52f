' Small working replacement of the FarPoint Spread grid library for this project, written from the
' program's usage. This file holds the sheet: SheetView keeps the cell values, the row and column
' counts, column settings (width, label, cell type, editor), header and style settings, the active
' cell and the selection. It tells the FpSpread showing it about every change.

Imports System.ComponentModel
Imports System.Globalization
Imports System.Text
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread

    ''' <summary>What changed in a sheet, so the control knows what to bring up to date.</summary>
    Friend Enum SheetChange
        Layout
        Column
        Headers
        Styles
        Cell
        Selection
        ActiveCell
    End Enum

    ''' <summary>One sheet of cells.</summary>
    <DesignerCategory("Code")>
    Public Class SheetView
        Inherits Component
        Implements ISupportInitialize

        Friend Const DefaultRowCount As Integer = 500
        Friend Const DefaultColumnCount As Integer = 26

        ' One array per row (Nothing while the row holds no value), each ColumnCount long.
        Private _data As List(Of Object())
        Private _rowCount As Integer
        Private _columnCount As Integer
        Private _rowLabels As Dictionary(Of Integer, String)
        Private _activeRow As Integer
        Private _activeColumn As Integer
        Private _operationMode As OperationMode
        Private _grayAreaBackColor As Color
        Private _initDepth As Integer
        Private _generalType As CellType.GeneralCellType

        ''' <summary>The control that shows this sheet (set by FpSpread.Sheets).</summary>
        Friend Owner As FpSpread

        ''' <summary>A cell got a new value, from code or from the user.</summary>
        Public Event CellChanged As SheetViewEventHandler

        Public Sub New()
            Reset()
        End Sub

        ''' <summary>Back to an empty sheet with default settings.</summary>
        Public Sub Reset()
            _initDepth += 1
            Try
                _data = New List(Of Object())
                _rowCount = 0
                _columnCount = 0
                _rowLabels = New Dictionary(Of Integer, String)
                _activeRow = 0
                _activeColumn = 0
                _operationMode = OperationMode.Normal
                _grayAreaBackColor = SystemColors.AppWorkspace
                _generalType = New CellType.GeneralCellType()
                SheetName = "Sheet1"
                ReferenceStyle = ReferenceStyle.A1
                Columns = New ColumnCollection(Me, False, 60.0F)
                DefaultStyle = New StyleInfo(Me)
                ColumnFooterSheetCornerStyle = New StyleInfo(Me)
                FilterBarHeaderStyle = New StyleInfo(Me)
                SheetCornerStyle = New StyleInfo(Me)
                ColumnHeader = New SheetHeader(Me, SheetHeader.HeaderKind.ColumnHeader, HeaderAutoText.Letters)
                RowHeader = New SheetHeader(Me, SheetHeader.HeaderKind.RowHeader, HeaderAutoText.Numbers)
                ColumnFooter = New SheetHeader(Me, SheetHeader.HeaderKind.Other, HeaderAutoText.Blank)
                FilterBar = New SheetHeader(Me, SheetHeader.HeaderKind.Other, HeaderAutoText.Blank)
                Models = New SheetModels(New SheetSelectionModel(Me))
                RowCount = DefaultRowCount
                ColumnCount = DefaultColumnCount
            Finally
                _initDepth -= 1
            End Try
            Changed(SheetChange.Layout)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initDepth += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initDepth > 0 Then _initDepth -= 1
            Changed(SheetChange.Layout)
        End Sub

        ''' <summary>Passes a change to the control showing the sheet.</summary>
        Friend Sub Changed(what As SheetChange, Optional row As Integer = -1, Optional column As Integer = -1)
            If _initDepth = 0 AndAlso Owner IsNot Nothing Then Owner.OnSheetChanged(Me, what, row, column)
        End Sub

        ' ------------------------------------------------------------------------ settings

        Public Property SheetName As String
        ''' <summary>
        ''' In this stub ReferenceStyle is only a stored setting, and nothing in this file reads it.
        ''' In Spread it sets how formulas name cells, as A1 or R1C1, and no formula is evaluated
        ''' here.
        ''' </summary>
        Public Property ReferenceStyle As ReferenceStyle

        ''' <summary>Colour of the area beyond the last row and column.</summary>
        Public Property GrayAreaBackColor As Color
            Get
                Return _grayAreaBackColor
            End Get
            Set(value As Color)
                _grayAreaBackColor = value
                Changed(SheetChange.Styles)
            End Set
        End Property

        Public Property OperationMode As OperationMode
            Get
                Return _operationMode
            End Get
            Set(value As OperationMode)
                _operationMode = value
                Changed(SheetChange.Styles)
            End Set
        End Property

        ''' <summary>Colours, alignment and lock state of the cells.</summary>
        Public Property DefaultStyle As StyleInfo
            Get
                Return _defaultStyle
            End Get
            Private Set(value As StyleInfo)
                _defaultStyle = value
            End Set
        End Property
        Private _defaultStyle As StyleInfo

        Public Property ColumnFooterSheetCornerStyle As StyleInfo
        Public Property FilterBarHeaderStyle As StyleInfo
        Public Property SheetCornerStyle As StyleInfo
        Public Property ColumnHeader As SheetHeader
        Public Property RowHeader As SheetHeader
        Public Property ColumnFooter As SheetHeader
        Public Property FilterBar As SheetHeader
        Public Property Columns As ColumnCollection
        Public Property Models As SheetModels

        Public Property ColumnHeaderAutoText As HeaderAutoText
            Get
                Return ColumnHeader.AutoText
            End Get
            Set(value As HeaderAutoText)
                ColumnHeader.AutoText = value
            End Set
        End Property

        Public Property RowHeaderAutoText As HeaderAutoText
            Get
                Return RowHeader.AutoText
            End Get
            Set(value As HeaderAutoText)
                RowHeader.AutoText = value
            End Set
        End Property

        ' ------------------------------------------------------------------------ size

        Public Property RowCount As Integer
            Get
                Return _rowCount
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException(NameOf(value))
                If value < _data.Count Then
                    _data.RemoveRange(value, _data.Count - value)
                Else
                    While _data.Count < value
                        _data.Add(Nothing)
                    End While
                End If
                _rowCount = value
                For Each key In New List(Of Integer)(_rowLabels.Keys)
                    If key >= value Then _rowLabels.Remove(key)
                Next
                ClampActiveCell()
                Changed(SheetChange.Layout)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return _columnCount
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException(NameOf(value))
                If value < _columnCount Then
                    For i = 0 To _data.Count - 1
                        Dim cells = _data(i)
                        If cells IsNot Nothing AndAlso cells.Length > value Then
                            ReDim Preserve cells(value - 1)
                            _data(i) = cells
                        End If
                    Next
                    Columns.RemoveFrom(value)
                End If
                _columnCount = value
                ClampActiveCell()
                Changed(SheetChange.Layout)
            End Set
        End Property

        ''' <summary>Inserts empty rows before row index.</summary>
        Public Sub AddRows(index As Integer, count As Integer)
            If index < 0 OrElse index > _rowCount Then Throw New ArgumentOutOfRangeException(NameOf(index))
            If count <= 0 Then Return
            _data.InsertRange(index, New Object(count - 1)() {})
            _rowCount += count
            Dim moved As New Dictionary(Of Integer, String)
            For Each pair In _rowLabels
                moved(If(pair.Key >= index, pair.Key + count, pair.Key)) = pair.Value
            Next
            _rowLabels = moved
            Changed(SheetChange.Layout)
        End Sub

        ''' <summary>Inserts empty columns before column index.</summary>
        Public Sub AddColumns(index As Integer, count As Integer)
            If index < 0 OrElse index > _columnCount Then Throw New ArgumentOutOfRangeException(NameOf(index))
            If count <= 0 Then Return
            For i = 0 To _data.Count - 1
                Dim cells = _data(i)
                If cells Is Nothing OrElse index >= cells.Length Then Continue For
                Dim wider(Math.Max(cells.Length, index) + count - 1) As Object
                Array.Copy(cells, 0, wider, 0, index)
                Array.Copy(cells, index, wider, index + count, cells.Length - index)
                _data(i) = wider
            Next
            Columns.ShiftFrom(index, count)
            _columnCount += count
            Changed(SheetChange.Layout)
        End Sub

        ' ------------------------------------------------------------------------ values

        ''' <summary>The value of a cell; Nothing for an empty cell or one outside the sheet.</summary>
        Public Function GetValue(row As Integer, column As Integer) As Object
            If row < 0 OrElse column < 0 OrElse row >= _rowCount OrElse column >= _columnCount Then Return Nothing
            Dim cells = _data(row)
            If cells Is Nothing OrElse column >= cells.Length Then Return Nothing
            Return cells(column)
        End Function

        ''' <summary>Stores a value; raises CellChanged when the value differs from the old one.</summary>
        Public Sub SetValue(row As Integer, column As Integer, value As Object)
            If row < 0 OrElse row >= _rowCount Then Throw New ArgumentOutOfRangeException(NameOf(row))
            If column < 0 OrElse column >= _columnCount Then Throw New ArgumentOutOfRangeException(NameOf(column))
            If Object.Equals(GetValue(row, column), value) Then Return
            Dim cells = _data(row)
            If cells Is Nothing Then
                If value Is Nothing Then Return
                ReDim cells(_columnCount - 1)
                _data(row) = cells
            ElseIf cells.Length < _columnCount Then
                ReDim Preserve cells(_columnCount - 1)
                _data(row) = cells
            End If
            cells(column) = value
            Changed(SheetChange.Cell, row, column)
            RaiseEvent CellChanged(Me, New SheetViewEventArgs(If(Owner Is Nothing, Nothing, Owner.View), row, column))
        End Sub

        ''' <summary>A value typed by the user: stored, and recorded on the control's undo list.</summary>
        Friend Sub SetValueByUser(row As Integer, column As Integer, value As Object)
            Dim old = GetValue(row, column)
            If Object.Equals(old, value) Then Return
            SetValue(row, column, value)
            If Owner IsNot Nothing Then Owner.UndoManager.Record(New UndoRedo.CellEditUndoAction(Me, row, column, old, value))
        End Sub

        Friend Shared Function IsEmptyValue(value As Object) As Boolean
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return True
            Dim text = TryCast(value, String)
            Return text IsNot Nothing AndAlso text.Length = 0
        End Function

        ''' <summary>One more than the last row holding a value (0 for an empty sheet).</summary>
        Public ReadOnly Property NonEmptyRowCount As Integer
            Get
                For r = _rowCount - 1 To 0 Step -1
                    Dim cells = _data(r)
                    If cells Is Nothing Then Continue For
                    For c = 0 To Math.Min(cells.Length, _columnCount) - 1
                        If Not IsEmptyValue(cells(c)) Then Return r + 1
                    Next
                Next
                Return 0
            End Get
        End Property

        ''' <summary>One more than the last column holding a value (0 for an empty sheet).</summary>
        Public ReadOnly Property NonEmptyColumnCount As Integer
            Get
                Dim result = 0
                For r = 0 To _rowCount - 1
                    Dim cells = _data(r)
                    If cells Is Nothing Then Continue For
                    For c = Math.Min(cells.Length, _columnCount) - 1 To result Step -1
                        If Not IsEmptyValue(cells(c)) Then
                            result = c + 1
                            Exit For
                        End If
                    Next
                Next
                Return result
            End Get
        End Property

        ' ------------------------------------------------------------------------ columns and labels

        ''' <summary>Sets the text of a column header cell (headerRow 0 is the column's label).</summary>
        Public Sub SetColumnLabel(headerRow As Integer, column As Integer, label As String)
            ColumnHeader.Cells.Get(headerRow, column).Value = label
        End Sub

        Public Sub SetColumnWidth(column As Integer, width As Single)
            Columns(column).Width = width
        End Sub

        Friend Function GetColumnHeaderText(column As Integer) As String
            Dim col = Columns.TryGet(column)
            If col IsNot Nothing AndAlso col.Label IsNot Nothing Then Return col.Label
            Return AutoText(ColumnHeader.AutoText, column)
        End Function

        Friend Function GetRowHeaderText(row As Integer) As String
            Dim label As String = Nothing
            If _rowLabels.TryGetValue(row, label) Then Return label
            Return AutoText(RowHeader.AutoText, row)
        End Function

        Friend Function GetRowLabel(row As Integer) As String
            Dim label As String = Nothing
            _rowLabels.TryGetValue(row, label)
            Return label
        End Function

        Friend Sub SetRowLabel(row As Integer, label As String)
            If label Is Nothing Then _rowLabels.Remove(row) Else _rowLabels(row) = label
            Changed(SheetChange.Headers)
        End Sub

        Private Shared Function AutoText(kind As HeaderAutoText, index As Integer) As String
            Select Case kind
                Case HeaderAutoText.Numbers
                    Return (index + 1).ToString(CultureInfo.InvariantCulture)
                Case HeaderAutoText.Letters
                    Dim n = index + 1
                    Dim text = ""
                    While n > 0
                        n -= 1
                        text = ChrW(AscW("A"c) + n Mod 26) & text
                        n \= 26
                    End While
                    Return text
                Case Else
                    Return ""
            End Select
        End Function

        ''' <summary>The cell type that shows a column's values.</summary>
        Friend Function CellTypeFor(column As Integer) As CellType.BaseCellType
            ' This stub looks for a cell type only on the column, then on Columns.Default, then
            ' falls back to the shared general type. Spread can also set a cell type on a single
            ' cell or on a whole row, and those settings are not kept here.
            Dim col = Columns.TryGet(column)
            If col IsNot Nothing AndAlso col.CellType IsNot Nothing Then Return col.CellType
            If Columns.Default.CellType IsNot Nothing Then Return Columns.Default.CellType
            Return _generalType
        End Function

        ''' <summary>The cell type that edits a column's values: its editor, else its cell type.</summary>
        Friend Function EditorFor(column As Integer) As CellType.BaseCellType
            Dim col = Columns.TryGet(column)
            If col IsNot Nothing AndAlso col.Editor IsNot Nothing Then Return col.Editor
            If col IsNot Nothing AndAlso col.CellType IsNot Nothing Then Return col.CellType
            If Columns.Default.Editor IsNot Nothing Then Return Columns.Default.Editor
            Return CellTypeFor(column)
        End Function

        Friend Function GetDisplayText(row As Integer, column As Integer) As String
            Return CellTypeFor(column).GetDisplayText(GetValue(row, column))
        End Function

        ' ------------------------------------------------------------------------ active cell, selection

        ''' <summary>Takes over the active cell and selection the user set in the control.</summary>
        Friend Sub PullFromControl()
            If Owner IsNot Nothing AndAlso _initDepth = 0 Then Owner.PullFromGrid(Me)
        End Sub

        Public Property ActiveRowIndex As Integer
            Get
                PullFromControl()
                Return _activeRow
            End Get
            Set(value As Integer)
                PullFromControl()
                _activeRow = value
                ClampActiveCell()
                Changed(SheetChange.ActiveCell)
            End Set
        End Property

        Public Property ActiveColumnIndex As Integer
            Get
                PullFromControl()
                Return _activeColumn
            End Get
            Set(value As Integer)
                PullFromControl()
                _activeColumn = value
                ClampActiveCell()
                Changed(SheetChange.ActiveCell)
            End Set
        End Property

        ''' <summary>The active cell as the sheet holds it (for the control).</summary>
        Friend ReadOnly Property StoredActiveRow As Integer
            Get
                Return _activeRow
            End Get
        End Property

        Friend ReadOnly Property StoredActiveColumn As Integer
            Get
                Return _activeColumn
            End Get
        End Property

        Private Sub ClampActiveCell()
            _activeRow = Math.Max(0, Math.Min(_activeRow, _rowCount - 1))
            _activeColumn = Math.Max(0, Math.Min(_activeColumn, _columnCount - 1))
        End Sub

        ''' <summary>The active cell as the user moved it (no message back to the control).</summary>
        Friend Sub SetActiveQuietly(row As Integer, column As Integer)
            _activeRow = row
            _activeColumn = column
            ClampActiveCell()
        End Sub

        ''' <summary>Moves the active cell and makes range the only selection.</summary>
        Friend Sub SetActiveAndSelection(row As Integer, column As Integer, range As CellRange)
            SetActiveQuietly(row, column)
            Models.Selection.SetQuietly(range)
            Changed(SheetChange.ActiveCell)
        End Sub

        Public ReadOnly Property SelectionCount As Integer
            Get
                Return Models.Selection.Count
            End Get
        End Property

        ''' <summary>The selection at index, or Nothing when there is none.</summary>
        Public Function GetSelection(index As Integer) As CellRange
            Return Models.Selection.GetRange(index)
        End Function

        ''' <summary>
        ''' Copies the last selected block (or the active cell) to the clipboard as text: cells
        ''' separated by tabs, rows by line breaks.
        ''' </summary>
        Public Sub ClipboardCopy()
            Dim range = GetSelection(SelectionCount - 1)
            If range Is Nothing Then range = New CellRange(_activeRow, _activeColumn, 1, 1)
            If _rowCount = 0 OrElse _columnCount = 0 Then Return
            Dim text As New StringBuilder
            Dim lastRow = Math.Min(range.Row + range.RowCount, _rowCount) - 1
            Dim lastColumn = Math.Min(range.Column + range.ColumnCount, _columnCount) - 1
            For r = Math.Max(0, range.Row) To lastRow
                If r > Math.Max(0, range.Row) Then text.Append(vbCrLf)
                For c = Math.Max(0, range.Column) To lastColumn
                    If c > Math.Max(0, range.Column) Then text.Append(vbTab)
                    text.Append(GetDisplayText(r, c))
                Next
            Next
            If text.Length = 0 Then
                Clipboard.Clear()
            Else
                Clipboard.SetText(text.ToString())
            End If
        End Sub

        ''' <summary>Widest display text of a column (header included), in pixels of font.</summary>
        Friend Function MeasureColumn(column As Integer, font As Font) As Single
            Dim widest = TextRenderer.MeasureText(GetColumnHeaderText(column), font).Width
            For r = 0 To _rowCount - 1
                Dim cells = _data(r)
                If cells Is Nothing OrElse column >= cells.Length OrElse IsEmptyValue(cells(column)) Then Continue For
                widest = Math.Max(widest, TextRenderer.MeasureText(GetDisplayText(r, column), font).Width)
            Next
            Return widest
        End Function

        Friend ReadOnly Property DisplayFont As Font
            Get
                If Owner IsNot Nothing Then Return Owner.Font
                Return Control.DefaultFont
            End Get
        End Property
    End Class

    ''' <summary>Colours, alignment and lock state shared by a group of cells.</summary>
    Public Class StyleInfo
        ''' <summary>
        ''' This stub's StyleInfo keeps only two colours, Locked and the two alignments. Spread's
        ''' StyleInfo also carries other settings such as Font, and they are not available here.
        ''' </summary>
        Private ReadOnly _sheet As SheetView
        Private _backColor As Color
        Private _foreColor As Color
        Private _locked As Boolean
        Private _horizontal As CellHorizontalAlignment
        Private _vertical As CellVerticalAlignment

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub

        ''' <summary>Color.Empty means the default colour.</summary>
        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                _sheet.Changed(SheetChange.Styles)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                _sheet.Changed(SheetChange.Styles)
            End Set
        End Property

        ''' <summary>Locked cells cannot be edited.</summary>
        Public Property Locked As Boolean
            Get
                Return _locked
            End Get
            Set(value As Boolean)
                _locked = value
                _sheet.Changed(SheetChange.Styles)
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return _horizontal
            End Get
            Set(value As CellHorizontalAlignment)
                _horizontal = value
                _sheet.Changed(SheetChange.Styles)
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return _vertical
            End Get
            Set(value As CellVerticalAlignment)
                _vertical = value
                _sheet.Changed(SheetChange.Styles)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A header area of a sheet: the column header (its row 0 shows the column labels), the row
    ''' header (its column 0 shows the row labels), or the column footer and filter bar, which
    ''' keep their settings but are not shown.
    ''' </summary>
    Public Class SheetHeader
        Friend Enum HeaderKind
            ColumnHeader
            RowHeader
            Other
        End Enum

        Private ReadOnly _sheet As SheetView
        Private ReadOnly _kind As HeaderKind
        Private _autoText As HeaderAutoText
        Private ReadOnly _otherCells As New Dictionary(Of Long, Object)

        Friend Sub New(sheet As SheetView, kind As HeaderKind, autoText As HeaderAutoText)
            _sheet = sheet
            _kind = kind
            _autoText = autoText
            DefaultStyle = New StyleInfo(sheet)
            Rows = New RowCollection(sheet, 20.0F)
            Columns = If(kind = HeaderKind.RowHeader, New ColumnCollection(sheet, True, 40.0F), sheet.Columns)
            Cells = New CellCollection(Me)
        End Sub

        Public Property AutoText As HeaderAutoText
            Get
                Return _autoText
            End Get
            Set(value As HeaderAutoText)
                _autoText = value
                _sheet.Changed(SheetChange.Headers)
            End Set
        End Property

        Public ReadOnly Property DefaultStyle As StyleInfo
        ''' <summary>The header rows; the column header's row 0 height is the header height.</summary>
        Public ReadOnly Property Rows As RowCollection
        ''' <summary>The row header's columns (column 0 width is the header width), else the sheet's.</summary>
        Public ReadOnly Property Columns As ColumnCollection
        Public ReadOnly Property Cells As CellCollection

        Friend Function GetCellValue(row As Integer, column As Integer) As Object
            If _kind = HeaderKind.ColumnHeader AndAlso row = 0 Then
                Dim col = _sheet.Columns.TryGet(column)
                Return If(col Is Nothing, Nothing, col.Label)
            End If
            If _kind = HeaderKind.RowHeader AndAlso column = 0 Then Return _sheet.GetRowLabel(row)
            Dim value As Object = Nothing
            _otherCells.TryGetValue(CellKey(row, column), value)
            Return value
        End Function

        Friend Sub SetCellValue(row As Integer, column As Integer, value As Object)
            If _kind = HeaderKind.ColumnHeader AndAlso row = 0 Then
                _sheet.Columns(column).Label = If(value Is Nothing, Nothing, Convert.ToString(value, CultureInfo.CurrentCulture))
            ElseIf _kind = HeaderKind.RowHeader AndAlso column = 0 Then
                _sheet.SetRowLabel(row, If(value Is Nothing, Nothing, Convert.ToString(value, CultureInfo.CurrentCulture)))
            Else
                _otherCells(CellKey(row, column)) = value
            End If
        End Sub

        Private Shared Function CellKey(row As Integer, column As Integer) As Long
            Return (CLng(row) << 32) Or (CLng(column) And &HFFFFFFFFL)
        End Function
    End Class

    ''' <summary>A column of the sheet or of the row header. Unset settings follow Columns.Default.</summary>
    Public Class Column
        ''' <summary>
        ''' A stub column keeps only width, resizability, label, cell type and editor. Spread's
        ''' Column also has settings such as Visible and its own colours, which cannot be set here.
        ''' </summary>
        Private ReadOnly _owner As ColumnCollection
        Private _width As Single = -1
        Private _resizable As Boolean?
        Private _label As String
        Private _cellType As CellType.BaseCellType
        Private _editor As CellType.BaseCellType

        Friend Sub New(owner As ColumnCollection, index As Integer)
            _owner = owner
            Me.Index = index
        End Sub

        ''' <summary>Column number; -1 for the Default column.</summary>
        Friend ReadOnly Property Index As Integer

        Public Property Width As Single
            Get
                If _width >= 0 OrElse Index < 0 Then Return Math.Max(0, _width)
                Return _owner.Default.Width
            End Get
            Set(value As Single)
                _width = Math.Max(-1, value)
                _owner.OnColumnChanged(Me)
            End Set
        End Property

        Public Property Resizable As Boolean
            Get
                If _resizable.HasValue Then Return _resizable.Value
                If Index < 0 Then Return True
                Return _owner.Default.Resizable
            End Get
            Set(value As Boolean)
                _resizable = value
                _owner.OnColumnChanged(Me)
            End Set
        End Property

        ''' <summary>The header text of the column; Nothing shows the header's automatic text.</summary>
        Public Property Label As String
            Get
                Return _label
            End Get
            Set(value As String)
                _label = value
                _owner.OnColumnChanged(Me)
            End Set
        End Property

        ''' <summary>Shows (and, without an Editor, edits) the column's values.</summary>
        Public Property CellType As CellType.BaseCellType
            Get
                Return _cellType
            End Get
            Set(value As CellType.BaseCellType)
                _cellType = value
                _owner.OnColumnChanged(Me)
            End Set
        End Property

        ''' <summary>Edits the column's values.</summary>
        Public Property Editor As CellType.BaseCellType
            Get
                Return _editor
            End Get
            Set(value As CellType.BaseCellType)
                _editor = value
            End Set
        End Property

        Friend Sub CopyFrom(source As Column)
            _width = source._width
            _resizable = source._resizable
            _label = source._label
            _cellType = source._cellType
            _editor = source._editor
        End Sub

        ''' <summary>Width that shows the header and every value of the column in full.</summary>
        Public Function GetPreferredWidth() As Single
            Return _owner.PreferredWidth(Me)
        End Function
    End Class

    ''' <summary>The columns of a sheet or of its row header, made when first asked for.</summary>
    Public Class ColumnCollection
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _isRowHeader As Boolean
        Private _items As New Dictionary(Of Integer, Column)

        Friend Sub New(sheet As SheetView, isRowHeader As Boolean, defaultWidth As Single)
            _sheet = sheet
            _isRowHeader = isRowHeader
            Me.Default = New Column(Me, -1)
            Me.Default.Width = defaultWidth
        End Sub

        ''' <summary>Settings of every column that has no setting of its own.</summary>
        Public ReadOnly Property [Default] As Column

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return [Get](index)
            End Get
        End Property

        Public Function [Get](index As Integer) As Column
            If index < 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
            Dim col As Column = Nothing
            If Not _items.TryGetValue(index, col) Then
                col = New Column(Me, index)
                _items(index) = col
            End If
            Return col
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return If(_isRowHeader, 1, _sheet.ColumnCount)
            End Get
        End Property

        Friend Function TryGet(index As Integer) As Column
            Dim col As Column = Nothing
            _items.TryGetValue(index, col)
            Return col
        End Function

        Friend Sub RemoveFrom(index As Integer)
            For Each key In New List(Of Integer)(_items.Keys)
                If key >= index Then _items.Remove(key)
            Next
        End Sub

        Friend Sub ShiftFrom(index As Integer, count As Integer)
            Dim moved As New Dictionary(Of Integer, Column)
            For Each pair In _items
                If pair.Key < index Then
                    moved(pair.Key) = pair.Value
                Else
                    Dim col As New Column(Me, pair.Key + count)
                    col.CopyFrom(pair.Value)
                    moved(pair.Key + count) = col
                End If
            Next
            _items = moved
        End Sub

        Friend Sub OnColumnChanged(col As Column)
            If _isRowHeader Then
                _sheet.Changed(SheetChange.Headers)
            ElseIf col.Index < 0 Then
                _sheet.Changed(SheetChange.Layout)
            Else
                _sheet.Changed(SheetChange.Column, -1, col.Index)
            End If
        End Sub

        Friend Function PreferredWidth(col As Column) As Single
            If _isRowHeader OrElse col.Index < 0 Then Return col.Width
            Return _sheet.MeasureColumn(col.Index, _sheet.DisplayFont)
        End Function
    End Class

    ''' <summary>A header row.</summary>
    Public Class Row
        ''' <summary>
        ''' A stub header row holds only its height. Spread's Row also carries settings such as
        ''' Visible and Label.
        ''' </summary>
        Private ReadOnly _sheet As SheetView
        Private _height As Single

        Friend Sub New(sheet As SheetView, height As Single)
            _sheet = sheet
            _height = height
        End Sub

        Public Property Height As Single
            Get
                Return _height
            End Get
            Set(value As Single)
                _height = Math.Max(0, value)
                _sheet.Changed(SheetChange.Headers)
            End Set
        End Property
    End Class

    ''' <summary>The rows of a header, made when first asked for.</summary>
    Public Class RowCollection
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _defaultHeight As Single
        Private ReadOnly _items As New Dictionary(Of Integer, Row)

        Friend Sub New(sheet As SheetView, defaultHeight As Single)
            _sheet = sheet
            _defaultHeight = defaultHeight
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return [Get](index)
            End Get
        End Property

        Public Function [Get](index As Integer) As Row
            If index < 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
            Dim row As Row = Nothing
            If Not _items.TryGetValue(index, row) Then
                row = New Row(_sheet, _defaultHeight)
                _items(index) = row
            End If
            Return row
        End Function
    End Class

    ''' <summary>A header cell.</summary>
    Public Class Cell
        Private ReadOnly _header As SheetHeader
        Friend Sub New(header As SheetHeader, row As Integer, column As Integer)
            _header = header
            Me.Row = row
            Me.Column = column
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        ''' <summary>
        ''' A stub header cell exposes only Value, passed straight to the header that made it.
        ''' Spread's Cell also has Text, CellType and style properties. Each Get here makes a new
        ''' Cell object, so two calls for the same position give different objects that share one
        ''' value.
        ''' </summary>
        Public Property Value As Object
            Get
                Return _header.GetCellValue(Row, Column)
            End Get
            Set(value As Object)
                _header.SetCellValue(Row, Column, value)
            End Set
        End Property
    End Class

    ''' <summary>The cells of a header.</summary>
    Public Class CellCollection
        Private ReadOnly _header As SheetHeader
        Friend Sub New(header As SheetHeader)
            _header = header
        End Sub
        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return [Get](row, column)
            End Get
        End Property
        Public Function [Get](row As Integer, column As Integer) As Cell
            If row < 0 Then Throw New ArgumentOutOfRangeException(NameOf(row))
            If column < 0 Then Throw New ArgumentOutOfRangeException(NameOf(column))
            Return New Cell(_header, row, column)
        End Function
    End Class

End Namespace
