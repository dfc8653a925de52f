''' <summary>
''' Reallocates the caller's Ss to ConstantHashValue(6) elements and fills selected slots from
''' StringTable according to nn, leaving Ss unchanged for codes it does not list. Three cases fill
''' slots ConstantHashValue(1), (7) and (8), and each of them puts the same two strings into slots
''' (7) and (8). The ConstantHashValue(845) case uses different strings and fills two extra slots.
''' </summary>
Friend Module HeaderTexts
    Public Sub FillHeaderTexts(ByRef nn As Integer, ByRef Ss() As String)
        Select Case nn
            Case ConstantTable2.ConstantHashValue(147)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3030023)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3030124)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3025161)
                Exit Sub
            Case ConstantTable2.ConstantHashValue(845)
                ' Five slots are written into an array of ConstantHashValue(6) elements, so
                ' ConstantHashValue(12) and ConstantHashValue(2) must also be below that count to
                ' avoid IndexOutOfRangeException.
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3033756)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3030270)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3016782)
                Ss(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3033731)
                Ss(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(3029300)
                Exit Sub
            Case ConstantTable2.ConstantHashValue(110)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3030114)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3030124)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3030023)
                Exit Sub
            Case ConstantTable2.ConstantHashValue(3172)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3030182)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3030124)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3030023)
                Exit Sub
        End Select
    End Sub
End Module
