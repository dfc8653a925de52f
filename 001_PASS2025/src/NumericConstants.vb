''' <summary>
''' A second set of spellings for the tables in ConstantTable2; the same index gives the same value.
''' This is a class with Shared members, not a Module: many files call these names unqualified and
''' must reach ConstantTable2, and a second Module with the same names would make those calls
''' ambiguous. ScaleValue sets heights (Integer); ConstantScaleValue(9) turns a scale into percent
''' (Single, as ConstantSingleValue(9)).
''' </summary>
Friend NotInheritable Class NumericConstants

    Friend Shared Function ConstantHashValue(ByVal index As Integer) As Integer
        Return ConstantTable2.IntegerEntry("NumericConstants.ConstantHashValue", index)
    End Function
    Friend Shared Function GetValue(ByVal index As Integer) As Integer
        Return ConstantTable2.IntegerEntry("NumericConstants.GetValue", index)
    End Function
    Friend Shared Function IntValue(ByVal index As Integer) As Integer
        Return ConstantTable2.IntegerEntry("NumericConstants.IntValue", index)
    End Function
    Friend Shared Function ScaleValue(ByVal index As Integer) As Integer
        Return ConstantTable2.IntegerEntry("NumericConstants.ScaleValue", index)
    End Function
    Friend Shared Function ConstantKeyValue(ByVal index As Integer) As Double
        Return ConstantTable2.DoubleEntry("NumericConstants.ConstantKeyValue", index)
    End Function
    Friend Shared Function ConstantSingleValue(ByVal index As Integer) As Single
        Return ConstantTable2.SingleEntry("NumericConstants.ConstantSingleValue", index)
    End Function
    Friend Shared Function ConstantFloatValue(ByVal index As Integer) As Single
        Return ConstantTable2.SingleEntry("NumericConstants.ConstantFloatValue", index)
    End Function
    Friend Shared Function FloatValue(ByVal index As Integer) As Single
        Return ConstantTable2.SingleEntry("NumericConstants.FloatValue", index)
    End Function
    Friend Shared Function SingleValue(ByVal index As Integer) As Single
        Return ConstantTable2.SingleEntry("NumericConstants.SingleValue", index)
    End Function
    Friend Shared Function ConstantScaleValue(ByVal index As Integer) As Single
        Return ConstantTable2.SingleEntry("NumericConstants.ConstantScaleValue", index)
    End Function

End Class
