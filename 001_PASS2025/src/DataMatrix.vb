''' <summary>
''' Numeric data of the spreadsheet (GlobalState.Data_Matrix), X(row, column).
''' </summary>
Friend Structure DataMatrix
    Public Row_Count As Integer
    Public Column_Count As Integer
    Public X(,) As Double
End Structure
