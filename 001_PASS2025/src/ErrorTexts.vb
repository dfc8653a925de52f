''' <summary>
''' Replaces the caller's Ss with a new ConstantHashValue(6)-element array holding three StringTable
''' strings when nn equals ConstantHashValue(304); any other nn leaves Ss untouched.
''' </summary>
Friend Module ErrorTexts
    Public Sub FillErrorTexts(ByRef nn As Integer, ByRef Ss() As String)
        Select Case nn
            Case ConstantTable2.ConstantHashValue(304)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3025139)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3025034)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3024964)
                Exit Sub
        End Select
    End Sub
End Module
