Public Enum SpreadsheetDataType
    ''' <summary>
    ''' Output is zero, so an unset field of this type reads as Output.
    ''' </summary>
    Output = 0
    Input = 1
    ''' <summary>The spreadsheet of variables (the shared CurrentSheet that procedures read).</summary>
    Variables = 2
End Enum
