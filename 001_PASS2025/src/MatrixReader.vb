''' <summary>
''' Four loaders copy one column of the two-dimensional Values array into scalar ByRef outputs.
''' Three read four, five or six rows as they stand; LoadMatrixPair stores ConstantKeyValue(0) minus
''' its first row. Every loader resets Status and ErrCode to ConstantHashValue(0), raises Value3 to
''' at least ConstantKeyValue(0), and sets Lower and Upper to ConstantKeyValue(9). Row ids follow
''' the order 1, 2, 12, 7, 15, 8, matching the parms slot order in the limit calculator's first
''' search, so Values needs rows up to the largest id a loader reads.
''' </summary>
Module MatrixReader

    Public Sub LoadMatrixValues(ByRef Status As Integer, ByRef ErrCode As Integer, ByRef Col As Integer, ByRef Lower As Double, ByRef Upper As Double, ByRef Value1 As Double, ByRef Value2 As Double, ByRef Value3 As Double, ByRef Value4 As Double, ByRef Values As Double(,))

        Status = ConstantTable2.ConstantHashValue(0)
        ErrCode = ConstantTable2.ConstantHashValue(0)
        ' Col is only read, and it must be a valid column of Values.
        Value1 = Values(ConstantTable2.ConstantHashValue(1), Col)
        Value2 = Values(ConstantTable2.ConstantHashValue(2), Col)
        Value3 = Values(ConstantTable2.ConstantHashValue(12), Col)
        Value4 = Values(ConstantTable2.ConstantHashValue(7), Col)
        ' Only values below ConstantKeyValue(0) are raised; larger values pass unchanged.
        If Value3 < ConstantTable2.ConstantKeyValue(0) Then
            Value3 = ConstantTable2.ConstantKeyValue(0)
        End If
        Lower = ConstantTable2.ConstantKeyValue(9)
        Upper = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Public Sub LoadMatrixColumn(ByRef Status As Integer, ByRef ErrCode As Integer, ByRef Col As Integer, ByRef Lower As Double, ByRef Upper As Double, ByRef Value1 As Double, ByRef Value2 As Double, ByRef Value3 As Double, ByRef Value4 As Double, ByRef Value5 As Double, ByRef Values As Double(,))

        Status = ConstantTable2.ConstantHashValue(0)
        ErrCode = ConstantTable2.ConstantHashValue(0)
        Value1 = Values(ConstantTable2.ConstantHashValue(1), Col)
        Value2 = Values(ConstantTable2.ConstantHashValue(2), Col)
        Value3 = Values(ConstantTable2.ConstantHashValue(12), Col)
        Value4 = Values(ConstantTable2.ConstantHashValue(7), Col)
        ' The fifth output comes from row ConstantHashValue(15), the only row this loader adds to
        ' the four-row version.
        Value5 = Values(ConstantTable2.ConstantHashValue(15), Col)
        If Value3 < ConstantTable2.ConstantKeyValue(0) Then
            Value3 = ConstantTable2.ConstantKeyValue(0)
        End If
        Lower = ConstantTable2.ConstantKeyValue(9)
        Upper = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Public Sub LoadMatrixSlice(ByRef Status As Integer, ByRef ErrCode As Integer, ByRef Col As Integer, ByRef Lower As Double, ByRef Upper As Double, ByRef Value1 As Double, ByRef Value2 As Double, ByRef Value3 As Double, ByRef Value4 As Double, ByRef Value5 As Double, ByRef Value6 As Double, ByRef Values As Double(,))

        Status = ConstantTable2.ConstantHashValue(0)
        ErrCode = ConstantTable2.ConstantHashValue(0)
        Value1 = Values(ConstantTable2.ConstantHashValue(1), Col)
        Value2 = Values(ConstantTable2.ConstantHashValue(2), Col)
        Value3 = Values(ConstantTable2.ConstantHashValue(12), Col)
        Value4 = Values(ConstantTable2.ConstantHashValue(7), Col)
        Value5 = Values(ConstantTable2.ConstantHashValue(15), Col)
        ' The sixth output comes from row ConstantHashValue(8).
        Value6 = Values(ConstantTable2.ConstantHashValue(8), Col)
        If Value3 < ConstantTable2.ConstantKeyValue(0) Then
            Value3 = ConstantTable2.ConstantKeyValue(0)
        End If
        Lower = ConstantTable2.ConstantKeyValue(9)
        Upper = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Public Sub LoadMatrixPair(ByRef Status As Integer, ByRef ErrCode As Integer, ByRef Col As Integer, ByRef Lower As Double, ByRef Upper As Double, ByRef Value1 As Double, ByRef Value2 As Double, ByRef Value3 As Double, ByRef Value4 As Double, ByRef Values As Double(,))

        Status = ConstantTable2.ConstantHashValue(0)
        ErrCode = ConstantTable2.ConstantHashValue(0)
        ' Unlike the other loaders, this one stores the complement of the first row against
        ' ConstantKeyValue(0) rather than the row itself.
        Value1 = ConstantTable2.ConstantKeyValue(0) - Values(ConstantTable2.ConstantHashValue(1), Col)
        Value2 = Values(ConstantTable2.ConstantHashValue(2), Col)
        Value3 = Values(ConstantTable2.ConstantHashValue(12), Col)
        Value4 = Values(ConstantTable2.ConstantHashValue(7), Col)
        If Value3 < ConstantTable2.ConstantKeyValue(0) Then
            Value3 = ConstantTable2.ConstantKeyValue(0)
        End If
        Lower = ConstantTable2.ConstantKeyValue(9)
        Upper = ConstantTable2.ConstantKeyValue(9)

    End Sub

End Module
