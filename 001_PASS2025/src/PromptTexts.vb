''' <summary>
''' Replaces the caller's Ss with a new ConstantHashValue(6)-element array holding three StringTable
''' strings only when nn equals ConstantHashValue(395); otherwise Ss is left untouched.
''' </summary>
Friend Module PromptTexts
    Public Sub FillPromptTexts(ByRef nn As Integer, ByRef Ss() As String)
        Select Case nn
            Case ConstantTable2.ConstantHashValue(395)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3026879)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3026391)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3026326)
                Exit Sub
        End Select
    End Sub
End Module
