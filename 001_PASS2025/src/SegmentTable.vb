''' <summary>
''' Drop-down entries drawn as segment images (GlobalState.SegmentLayout, ArrowLayout): all
''' entries, and the upper and lower groups, each with its count.
''' </summary>
Friend Structure SegmentTable
    Public AllCount As Integer
    Public UpperCount As Integer
    Public LowerCount As Integer
    Public AllItems() As LineStructure
    Public UpperItems() As LineStructure
    Public LowerItems() As LineStructure
End Structure
