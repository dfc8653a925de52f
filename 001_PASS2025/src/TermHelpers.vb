''' <summary>
''' Membership tests between model terms, degree-of-freedom columns and variable lists, used by
''' TermTestBuilder when it builds the hypothesis matrix of a term.
''' </summary>
Module TermHelpers

    ''' <summary>
    ''' Returns 1 when degree-of-freedom column column belongs to term termIndex of model, else 0.
    ''' The term's DfList(1..NumDF) is searched from position startPos + 1; on a match startPos is
    ''' left at the matching position, so a caller walking the columns in order can continue from it.
    ''' A column whose DfGroups entry names the term also counts.
    ''' </summary>
    Public Function ColumnInTerm(ByRef startPos As Integer, ByVal termIndex As Integer, ByVal column As Integer, ByRef model As LinearModelTypes.MdlModelType) As Integer
        Dim position As Integer
        With model.Terms(termIndex)
            If .DfList IsNot Nothing Then
                For position = startPos + 1 To Math.Min(.NumDF, .DfList.GetUpperBound(0))
                    If .DfList(position) = column Then
                        startPos = position
                        Return 1
                    End If
                Next position
            End If
        End With
        If model.DfGroups IsNot Nothing AndAlso column <= model.DfGroups.GetUpperBound(0) Then
            If model.DfGroups(column).Term = termIndex Then Return 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Number of the variable ids in first (entries 1 on, zero ids ignored) that also appear in
    ''' second. matchPos receives the position in first of the last match (0 when none).
    ''' </summary>
    Public Function CountMatchingVars(ByRef matchPos As Integer, ByRef first() As Integer, ByRef second() As Integer) As Integer
        Dim count As Integer = 0
        Dim i As Integer, j As Integer
        matchPos = 0
        If first Is Nothing OrElse second Is Nothing Then Return 0
        For i = 1 To first.GetUpperBound(0)
            If first(i) <> 0 Then
                For j = 1 To second.GetUpperBound(0)
                    If second(j) = first(i) Then
                        count += 1
                        matchPos = i
                        Exit For
                    End If
                Next j
            End If
        Next i
        Return count
    End Function

End Module
