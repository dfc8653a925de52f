Option Strict Off
Option Explicit On

''' <summary>
''' Spreadsheet cell addressing used by the range parser of EquivalencePowerCalculator.
''' </summary>
Friend Module SpreadsheetFormats

    ''' <summary>
    ''' The address of one worksheet value: the column (VarNo), the row and the internal type
    ''' (0 = the value as entered). It converts to the full SpreadFormats.ValueType the worksheet
    ''' readers take, with every other field at its default.
    ''' </summary>
    Public Structure ValueType
        Public InternalType As Integer
        Public VarNo As Integer
        Public Row As Integer

        Public Shared Widening Operator CType(ByVal value As ValueType) As SpreadFormats.ValueType
            Dim result As New SpreadFormats.ValueType
            result.InternalType = value.InternalType
            result.VarNo = value.VarNo
            result.Row = value.Row
            Return result
        End Operator
    End Structure

End Module
