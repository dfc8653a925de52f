''' <summary>
''' Joins an integer array into one delimited string, sets ShapeType on entries of
''' GlobalState.gb_indexes, and runs a fixed chain of text substitutions. Bounds, steps, separators
''' and replacement texts all come from ConstantTable2.ConstantHashValue and StringTable.GetString.
''' </summary>
Module TextHelpers

    Public Function BuildArrayString(ByVal values() As Integer) As String

        Dim upperIndex, index As Integer
        BuildArrayString = ""
        ' The loop below is inclusive, so the last index visited is Length minus
        ' ConstantHashValue(1).
        upperIndex = values.Length - ConstantTable2.ConstantHashValue(1)
        index = ConstantTable2.ConstantHashValue(0)
        While index <= upperIndex
            ' Only the element at index 0 is written without a leading separator; every other
            ' visited element is appended after the StringTable.GetString(3021721) separator.
            If index = 0 Then
                BuildArrayString = values(index).ToString()
            Else
                BuildArrayString = BuildArrayString & StringTable.GetString(3021721) & values(index).ToString()
            End If
            index = index + ConstantTable2.ConstantHashValue(1)
        End While
        Return BuildArrayString
    End Function

    Public Sub ResetItemFlags()
        Dim i As Integer
        Dim uly As Integer
        uly = GlobalState.ls_items
        i = ConstantTable2.ConstantHashValue(1)
        ' The bound is inclusive, so gb_indexes needs an entry at index ls_items.
        While i <= uly
            GlobalState.gb_indexes(i).ShapeType = ConstantTable2.ConstantHashValue(1)
            i = i + ConstantTable2.ConstantHashValue(1)
        End While
    End Sub

    Friend Function ApplyReplacements(ByVal source As String) As String
        Dim startPos As Integer = ConstantTable2.ConstantHashValue(1)
        Dim compare As CompareMethod = CType(ConstantTable2.ConstantHashValue(0), CompareMethod)
        ' The innermost Replace runs first, so each later pass also matches text produced by
        ' earlier passes. A count of -1 replaces every occurrence, and two passes delete their
        ' matches.
        ApplyReplacements = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(source,
            StringTable.GetString(3721076), StringTable.GetString(3721064), startPos, -1, compare),
            StringTable.GetString(3721066), StringTable.GetString(3721064), startPos, -1, compare),
            StringTable.GetString(3721069), StringTable.GetString(3721064), startPos, -1, compare),
            StringTable.GetString(3721056), "", startPos, -1, compare),
            StringTable.GetString(3721058), StringTable.GetString(3721064), startPos, -1, compare),
            StringTable.GetString(3721060), "", startPos, -1, compare),
            StringTable.GetString(3721062), StringTable.GetString(3721048), startPos, -1, compare),
            StringTable.GetString(3721050), StringTable.GetString(3721052), startPos, -1, compare)

    End Function

End Module
