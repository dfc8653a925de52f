Public Enum SpreadsheetDataType
    ''' <summary>
    ''' Output is zero, so an unset field of this type reads as Output.
    ''' </summary>
    Output = 0
    Input = 1
End Enum
