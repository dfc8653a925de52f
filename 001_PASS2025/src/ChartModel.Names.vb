Partial Module ChartModel

    ''' <summary>
    ''' Starting contents of the field arrays that the records' ParseFromString hand to
    ''' DelimitedTextParser.FindSubStrings, which replaces them with the fields of the text.
    ''' </summary>
    Friend PlotLines As String = ""
    Friend PlotDefault As String = ""

End Module
