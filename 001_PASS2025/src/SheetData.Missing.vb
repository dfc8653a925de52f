''' <summary>
''' The names the workspace readers and SpreadsheetFrm give SheetData's fields.
''' </summary>
Partial Friend NotInheritable Class SheetData

    ''' <summary>The column that a page-range entry without a column name falls back on.</summary>
    Friend DefaultColumn As Integer

    ''' <summary>The column labels (1-based, like ColumnLabels).</summary>
    Friend ReadOnly Property ColumnNames As String()
        Get
            Return ColumnLabels
        End Get
    End Property

    ''' <summary>
    ''' The upper-case column labels as a 0-based list, so the position DelimitedTextParser.ResolveColumn
    ''' finds for a name is its column number minus one.
    ''' </summary>
    Friend ReadOnly Property ColumnLetters As String()
        Get
            Dim n As Integer = If(UpperLabels Is Nothing, 0, Math.Min(ColumnCount, UBound(UpperLabels)))
            Dim letters(Math.Max(n - 1, 0)) As String
            For i As Integer = 1 To n
                letters(i - 1) = UpperLabels(i)
            Next
            Return letters
        End Get
    End Property

    ''' <summary>The upper-case labels and their count, which the rename dialog checks a new name against.</summary>
    Friend ReadOnly Property Sheet1Ppf As String()
        Get
            Return UpperLabels
        End Get
    End Property

    Friend ReadOnly Property ReleasePPFDia As Integer
        Get
            Return ColumnCount
        End Get
    End Property

    ''' <summary>The stored block of cell values (CellValues' extent).</summary>
    Friend Property ValueColumns As Integer
        Get
            Return ValueColumnCount
        End Get
        Set(value As Integer)
            ValueColumnCount = value
        End Set
    End Property

    Friend Property ValueRows As Integer
        Get
            Return ValueRowCount
        End Get
        Set(value As Integer)
            ValueRowCount = value
        End Set
    End Property

    ''' <summary>The number of stored column widths (ColumnIds and ColumnWidths).</summary>
    Friend Property MaxCols As Integer
        Get
            Return WidthCount
        End Get
        Set(value As Integer)
            WidthCount = value
        End Set
    End Property

    ''' <summary>
    ''' The number of stored labels: LoadSheetContents writes ColumnLabels(1 .. MaxRows) into the
    ''' grid's column headers, so this is the column count.
    ''' </summary>
    Friend Property MaxRows As Integer
        Get
            Return ColumnCount
        End Get
        Set(value As Integer)
            ColumnCount = value
        End Set
    End Property

End Class
