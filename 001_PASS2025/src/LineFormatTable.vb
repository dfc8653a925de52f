''' <summary>
''' Two line-format lists read from the settings (GlobalState.LineStyles), each with its count.
''' </summary>
Friend Structure LineFormatTable
    Public PrimaryCount As Integer
    Public SecondaryCount As Integer
    Public PrimaryLines() As ChartModel.LineFormatStructure
    Public SecondaryLines() As ChartModel.LineFormatStructure
End Structure
