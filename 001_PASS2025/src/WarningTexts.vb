''' <summary>
''' Fills the caller's Ss with three StringTable strings for three adjacent codes starting at
''' ConstantHashValue(272), first reallocating it to ConstantHashValue(6) elements. Other codes
''' leave Ss untouched.
''' </summary>
Friend Module WarningTexts
    Public Sub FillWarningTexts(ByRef nn As Integer, ByRef Ss() As String)
        Select Case nn
            ' The base code and base plus 2 share one text set. Base plus 1, handled next, differs
            ' only in slot ConstantHashValue(1).
            Case ConstantTable2.ConstantHashValue(272), ConstantTable2.ConstantHashValue(272) + 2
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3024954)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3026918)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3024905)
                Exit Sub
            Case ConstantTable2.ConstantHashValue(272) + 1
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3024954)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3026918)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3024994)
                Exit Sub
        End Select
    End Sub
End Module
