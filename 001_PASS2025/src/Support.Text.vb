''' <summary>
''' The text of a plot settings file (the spline plot's .sps file, a histogram's and a scatter
''' plot's settings file) as the settings parsers read it.
''' </summary>
Partial Module Support

    ''' <summary>
    ''' A settings file holds one settings record, the text the plot's Serialize wrote, ended by a
    ''' line break. The parsers split the record on its own delimiter characters, so the line break
    ''' at the end (and any after it) is taken off; the record itself is returned as it is.
    ''' </summary>
    Friend Function ConvertFileText(ByVal fileText As String) As String
        If fileText Is Nothing Then Return ""
        Return fileText.TrimEnd(ControlChars.Cr, ControlChars.Lf)
    End Function

End Module
