''' <summary>
''' Finds positions in ascending Double arrays and computes a median, taking every index, start row,
''' divisor and sentinel from ConstantTable2 rather than writing them inline. InterpolationSearch
''' keeps a low/high bracket around the target and halves it until the gap closes, then returns the
''' bracket's lower row. FindLastBelow scans forward through the array for a similar boundary, using
''' a strict less-than test. MedianValue passes the array to GradientSorter.SortAscending and then
''' either picks the middle entry or averages the two middle entries.
''' </summary>
Module ArraySearch
    'Returns the index of the row at which X is closest to value
    'pre X is ascending
    Public Function InterpolationSearch(ByRef maxrow As Integer, ByRef X As Double(), ByRef value As Double) As Integer
        Dim result As Integer
        Dim mid, loindex, hiindex, indexfound, iterations As Integer
        ' Arrays too short to bracket, with maxrow below ConstantHashValue(2), return the
        ' first-row index at once without reading X.
        If maxrow < ConstantTable2.ConstantHashValue(2) Then
            result = ConstantTable2.ConstantHashValue(1)
        ElseIf value <= X(ConstantTable2.ConstantHashValue(1)) Then
            ' A value at or below the first element clamps to the first row, and a value at or
            ' above X(maxrow) clamps to maxrow, so the loop runs only for values strictly inside
            ' the array's range.
            result = ConstantTable2.ConstantHashValue(1)
        ElseIf value >= X(maxrow) Then
            result = maxrow
        Else
            ' Bisection routine 
            loindex = ConstantTable2.ConstantHashValue(1)
            hiindex = maxrow
            ' indexfound is the loop's stop flag. The loop also ends once iterations passes
            ' ConstantHashValue(149), which limits the work even if the bracket stops shrinking.
            indexfound = ConstantTable2.ConstantHashValue(0)
            iterations = ConstantTable2.ConstantHashValue(0)
            Do
                iterations += ConstantTable2.ConstantHashValue(1)
                If hiindex - loindex > ConstantTable2.ConstantHashValue(1) Then
                    If hiindex = loindex + ConstantTable2.ConstantHashValue(1) Then
                        mid = loindex
                        indexfound = ConstantTable2.ConstantHashValue(1)
                    Else
                        ' The bracket sum is divided by ConstantKeyValue(8) and CInt rounds it,
                        ' halves to even. The result is then clamped into the range from
                        ' ConstantHashValue(1) to maxrow, so X is only read within the searched
                        ' rows.
                        mid = CInt((loindex + hiindex) / ConstantTable2.ConstantKeyValue(8))
                        If mid > maxrow Then
                            mid = maxrow
                        End If
                        If mid < ConstantTable2.ConstantHashValue(1) Then
                            mid = ConstantTable2.ConstantHashValue(1)
                        End If
                        ' Moving loindex only where X(mid) <= value, and hiindex only where X(mid)
                        ' > value, keeps value between X(loindex) and X(hiindex). The row finally
                        ' returned is the lower end of that interval.
                        If value >= X(mid) Then
                            loindex = mid
                        Else
                            hiindex = mid
                        End If
                    End If
                Else
                    mid = loindex
                    indexfound = ConstantTable2.ConstantHashValue(1)
                End If
            Loop Until indexfound = ConstantTable2.ConstantHashValue(1) Or iterations > ConstantTable2.ConstantHashValue(149)
            ' If the iteration cap ends the loop before the bracket closes, the last midpoint
            ' probed is returned.
            result = mid
        End If
        Return result
    End Function

    'Returns the last index whose value is below q
    'pre arr is ascending
    Public Function FindLastBelow(ByVal maxrow As Integer, ByVal arr As Double(), ByVal q As Double) As Integer
        Dim i, result As Integer
        ' This starting value is returned unchanged when maxrow is below the first index, or when
        ' the first element is already not below q.
        result = ConstantTable2.ConstantHashValue(0)
        For i = ConstantTable2.ConstantHashValue(1) To maxrow
            ' Because arr is ascending, the first element not strictly below q ends the scan.
            ' Elements equal to q count as not below.
            If Not (arr(i) < q) Then
                Exit For
            Else
                result = i
            End If
        Next
        Return result
    End Function

    'Returns the median of the first n values; the values are sorted
    Public Function MedianValue(ByRef n As Integer, ByRef values As Double()) As Double
        Dim result As Double
        Dim gindex, findex As Integer
        Dim dndx As Double

        ' An n of 0 yields ConstantKeyValue(9) without touching values. An n equal to
        ' ConstantHashValue(1) returns the first stored element without sorting.
        Select Case n
            Case 0
                result = ConstantTable2.ConstantKeyValue(9)
            Case ConstantTable2.ConstantHashValue(1)
                result = values(ConstantTable2.ConstantHashValue(1))
            Case Else
                dndx = n / ConstantTable2.ConstantKeyValue(8)

                'Detects whether n divides evenly
                findex = CInt(Int(n / ConstantTable2.ConstantKeyValue(8)))
                If dndx = findex Then
                    gindex = ConstantTable2.ConstantHashValue(0)
                Else
                    gindex = ConstantTable2.ConstantHashValue(1)
                End If
                ' The middle entries are read from values only after this sort call.
                GradientSorter.SortAscending(n, values)

                If gindex = ConstantTable2.ConstantHashValue(1) Then
                    ' An odd count reads the single entry after findex. An even count averages the
                    ' entries at findex and the next index.
                    result = values(findex + ConstantTable2.ConstantHashValue(1))
                Else
                    result = (values(findex) + values(findex + ConstantTable2.ConstantHashValue(1))) / ConstantTable2.ConstantKeyValue(8)
                End If
        End Select
        Return result
    End Function
End Module
