''' <summary>
''' Copies the entries of one matrix column into separate ByRef outputs and resets counter and
''' offset. It raises item6, item24 and item8 to fixed floors and sets negatedItem15 from item15. It
''' also sets lowerBound and upperBound to the same shared constant. The caller chooses the column;
''' reserved1 to reserved3 are never touched.
''' </summary>
Module MatrixValueExtractor

    Public Sub ExtractMatrixValues(ByRef counter As Integer, ByRef offset As Integer, ByRef column As Integer, ByRef lowerBound As Double, ByRef upperBound As Double, ByRef item1 As Double, ByRef item2 As Double, ByRef item12 As Double, ByRef item7 As Double, ByRef item15 As Double, ByRef item8 As Double, ByRef item6 As Double, ByRef item24 As Double, _
ByRef matrix(,) As Double, ByRef negatedItem15 As Double, ByRef reserved1 As Integer, ByRef reserved2 As Integer, ByRef reserved3 As Integer)

        counter = ConstantTable2.ConstantHashValue(0)
        offset = ConstantTable2.ConstantHashValue(0)
        item1 = matrix(ConstantTable2.ConstantHashValue(1), column)
        item2 = matrix(ConstantTable2.ConstantHashValue(2), column)
        item12 = matrix(ConstantTable2.ConstantHashValue(12), column)
        item7 = matrix(ConstantTable2.ConstantHashValue(7), column)
        item15 = matrix(ConstantTable2.ConstantHashValue(15), column)
        item6 = matrix(ConstantTable2.ConstantHashValue(6), column)
        ' item6 and item24 share the floor ConstantKeyValue(5), while item8 uses
        ' ConstantKeyValue(0); a value read below its floor is replaced by the floor.
        If item6 < ConstantTable2.ConstantKeyValue(5) Then item6 = ConstantTable2.ConstantKeyValue(5)

        item24 = matrix(ConstantTable2.ConstantHashValue(24), column)
        If item24 < ConstantTable2.ConstantKeyValue(5) Then item24 = ConstantTable2.ConstantKeyValue(5)
        item8 = matrix(ConstantTable2.ConstantHashValue(8), column)
        If item8 < ConstantTable2.ConstantKeyValue(0) Then item8 = ConstantTable2.ConstantKeyValue(0)

        ' Uses item15 exactly as read from the matrix, because item15 has no floor applied.
        negatedItem15 = ConstantTable2.ConstantKeyValue(0) - item15
        lowerBound = ConstantTable2.ConstantKeyValue(9)
        upperBound = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
