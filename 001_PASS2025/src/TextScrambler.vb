''' <summary>
''' Declares only plain data: a column record and a labeled entry with text and code arrays, both
''' nested as arrays inside a larger state record that also holds a symbol array, a two-dimensional
''' grid and many integer and double scalars; no methods here read or write them.
''' </summary>
Module TextScrambler
    Public Structure ColumnInfo
        Public Name As String
        Public Length As Integer
        Public Offset As Integer
        ''' <summary>
        ''' Array fields start as Nothing, and because these are structures, assigning one to
        ''' another copies the array reference, so both copies share the same elements.
        ''' </summary>
        Public Weights() As Double
    End Structure

    Public Structure TableEntry
        Public Label As String
        Public Count As Integer
        Public Texts() As String
        Public Codes() As Integer
    End Structure

    Public Structure DecoderState
        Public Symbols() As Integer
        ''' <summary>
        ''' The two-dimensional array has no bounds and stays Nothing until it is allocated with
        ''' ReDim or New.
        ''' </summary>
        Public Grid(,) As Integer
        Public Width As Integer
        Public Scores() As Double
        Public Records() As ColumnInfo
        Public Caption As String
        Public First As Integer
        Public Last As Integer
        Public Size As Integer
        Public Rows As Integer
        Public Columns As Integer
        Public Levels As Integer
        Public Threshold As Double
        Public Lower As Integer
        Public Upper As Integer
        ''' <summary>
        ''' The brackets are required because Step is a Visual Basic keyword.
        ''' </summary>
        Public [Step] As Integer
        Public Limit As Integer
        Public Base As Integer
        Public Index As Integer
        Public Gap As Integer
        Public Pivot As Integer
        Public Span As Integer
        Public Anchor As Integer
        Public Bound As Integer
        Public Marker As Integer
        Public Flag As Integer
        Public Entries() As TableEntry
        Public Total As Integer
        ''' <summary>
        ''' Number of groups the candidate points are dealt into (1 = no grouping): a point's group
        ''' is its position after Gap taken modulo Period, with 0 standing for Period.
        ''' </summary>
        Public Period As Integer
    End Structure
End Module
