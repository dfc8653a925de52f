Partial Module ChartRenderer
    ''' <summary>
    ''' Legend entry visual dimension's structure
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Structure LegendEntryStructure2
        Implements ICloneable
        ''' <summary>
        ''' Dim in a Structure declares Public fields, so callers can read and set each one
        ''' directly. Every field is Single except VerticalSpace, which is Integer.
        ''' </summary>
        Dim Height As Single
        Dim TitleHeight As Single
        Dim TitleWidth As Single
        Dim MaxHeight As Single
        Dim MaxTitleHeight As Single
        Dim WidthText As Single
        Dim WidthSymbol As Single
        Dim WidthEntry As Single
        Dim Vert As Single
        Dim Hort As Single
        Dim HortText As Single
        Dim HortSymbol As Single
        Dim SymbolSpace As Single
        Dim VerticalSpace As Integer
        ''' <summary>
        ''' Every member is a value type, so copying them field by field produces an independent
        ''' copy.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            ' New LegendEntryStructure2 starts with every field at zero, so a field added to the
            ' structure but left out of the copy list below would come back as 0 rather than its
            ' original value.
            Dim Entry As New LegendEntryStructure2
            Entry.Height = Me.Height
            Entry.TitleHeight = Me.TitleHeight
            Entry.TitleWidth = Me.TitleWidth
            Entry.MaxHeight = Me.MaxHeight
            Entry.MaxTitleHeight = Me.MaxTitleHeight
            Entry.WidthText = Me.WidthText
            Entry.WidthSymbol = Me.WidthSymbol
            Entry.WidthEntry = Me.WidthEntry
            Entry.Vert = Me.Vert
            Entry.Hort = Me.Hort
            Entry.HortText = Me.HortText
            Entry.HortSymbol = Me.HortSymbol
            Entry.SymbolSpace = Me.SymbolSpace
            Entry.VerticalSpace = Me.VerticalSpace
            ' Returning through Object boxes the copy, so callers must cast it back with CType or
            ' DirectCast before reading its fields.
            Return Entry
        End Function
    End Structure
    '
End Module
