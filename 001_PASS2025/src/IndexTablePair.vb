''' <summary>
''' Two index lists read from the settings (GlobalState.ShapeIndexTables), each with its count.
''' </summary>
Friend Structure IndexTablePair
    Public PrimaryCount As Integer
    Public SecondaryCount As Integer
    Public PrimaryIndexes() As Integer
    Public SecondaryIndexes() As Integer
End Structure
