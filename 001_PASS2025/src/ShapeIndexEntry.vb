''' <summary>
''' Shape kind of one entry of GlobalState.gb_indexes.
''' </summary>
Friend Structure ShapeIndexEntry
    Public ShapeType As Integer
End Structure
