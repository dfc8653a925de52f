''' <summary>
''' Holds one spreadsheet's dimensions, column labels, cell values and column id/width pairs as
''' plain fields that other code fills and reads. The constructor records the row and column counts,
''' sizes both label arrays from the column count, and seeds each label from a fixed prefix plus its
''' column number. It also stores an upper-cased copy in UpperLabels, which has to stay in step with
''' ColumnLabels.
''' </summary>
Friend NotInheritable Class SheetData
    Friend RowCount As Integer
    Friend ValueRowCount As Integer
    Friend ColumnCount As Integer
    Friend ValueColumnCount As Integer
    Friend WidthCount As Integer
    Friend ColumnIds() As Integer
    Friend ColumnWidths() As Single
    Friend ColumnLabels() As String
    Friend UpperLabels() As String
    Friend CellValues(,) As Object
    Friend DataType As PASS_2025.SpreadsheetDataType
    Friend ExportWithLabels As Boolean

    Public Sub New(ByVal rows As Integer, ByVal columns As Integer)
        RowCount = rows
        ColumnCount = columns
        ReDim ColumnLabels(columns + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim UpperLabels(columns + ConstantTable2.ConstantHashValue(1) - 1)
        For i As Integer = ConstantTable2.ConstantHashValue(1) To columns Step ConstantTable2.ConstantHashValue(1)
            ColumnLabels(i) = StringTable.GetString(2620886) & CStr(i)
            UpperLabels(i) = UCase(ColumnLabels(i))
        Next
    End Sub
End Class
