''' <summary>
''' Maps a code nn to a set of strings by reallocating the caller's Ss and filling chosen slots from
''' StringTable. Cases are tested top to bottom and the first match wins, so if two case values ever
''' evaluate equal, only the earlier one runs. Most cases size Ss to ConstantHashValue(6) and differ
''' only in slot ConstantHashValue(1), with the same strings in slots ConstantHashValue(7) and
''' ConstantHashValue(8). The ConstantHashValue(292) case instead sizes Ss by ConstantHashValue(41)
''' and fills twelve slots. When nn matches nothing, Ss keeps whatever the caller passed in, and nn
''' itself is only read.
''' </summary>
Friend Module FooterTexts
    Public Sub FillFooterTexts(ByRef nn As Integer, ByRef Ss() As String)
        Select Case nn
            Case ConstantTable2.ConstantHashValue(526)
                ' ReDim without Preserve discards whatever array the caller held. The upper bound
                ' is one less than ConstantHashValue(6), so the array has exactly
                ' ConstantHashValue(6) elements, and slots not assigned below stay Nothing.
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3057676)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3059595)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3059668)
                Exit Sub
            Case ConstantTable2.ConstantHashValue(292)
                ' This is the only case sized by ConstantHashValue(41). Every index assigned below
                ' must be less than that count, or the assignment throws IndexOutOfRangeException.
                ReDim Ss(ConstantTable2.ConstantHashValue(41) - 1)
                Ss(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(3032415)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3032490)
                Ss(ConstantTable2.ConstantHashValue(31)) = StringTable.GetString(3032561)
                Ss(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3032528)
                Ss(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(3032512)
                Ss(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3032610)
                Ss(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(3032674)
                Ss(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3032649)
                Ss(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(3032737)
                Ss(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(3032705)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3032789)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3032895)
                Exit Sub
            Case ConstantTable2.ConstantHashValue(293)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3059650)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3059595)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3059668)
                Exit Sub
            ' The range is inclusive: nn matches from ConstantHashValue(507) through that value
            ' plus ConstantHashValue(1), so one branch serves every code in that span.
            Case ConstantTable2.ConstantHashValue(507) To ConstantTable2.ConstantHashValue(507) + ConstantTable2.ConstantHashValue(1)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3060523)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3059595)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3059668)
                Exit Sub
            Case ConstantTable2.ConstantHashValue(527)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3060129)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3059595)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3059668)
                Exit Sub
            ' Same inclusive-range form as the ConstantHashValue(507) case, anchored at
            ' ConstantHashValue(2773).
            Case ConstantTable2.ConstantHashValue(2773) To ConstantTable2.ConstantHashValue(2773) + ConstantTable2.ConstantHashValue(1)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3060657)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3059595)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3059668)
                Exit Sub
            Case ConstantTable2.ConstantHashValue(294)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3060211)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3059595)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3059668)
                Exit Sub
        End Select
    End Sub
End Module
