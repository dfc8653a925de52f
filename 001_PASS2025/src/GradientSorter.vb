''' <summary>
''' Ascending sorts on 1-based arrays (slot 0 unused unless a range starts at 0). Two kinds:
''' value sorts rearrange the array itself; index sorts leave the keys alone and write
''' order(k) = the position of the k-th smallest key. Equal keys keep their original order, so
''' ties stay adjacent and in input order. An order array that is Nothing or too short is
''' (re)allocated. The many names are the callers' own; each is one of the shapes below.
''' </summary>
Module GradientSorter

    ' ---- value sorts: (n, values) sorts values(1..n) in place ----

    Public Sub DblSort(Of T)(ByVal n As Integer, ByVal values As T())
        SortRange(1, n, values)
    End Sub

    Public Sub SortValues(Of T)(ByVal n As Integer, ByVal values As T())
        SortRange(1, n, values)
    End Sub

    Public Sub SortAscending(Of T)(ByVal n As Integer, ByVal values As T())
        SortRange(1, n, values)
    End Sub

    ' ---- index sorts: (n, keys, order) fills order(1..n) ----

    Public Sub SortIndex(Of T)(ByVal n As Integer, ByVal keys As T(), ByRef order As Integer())
        IndexRange(1, n, keys, order)
    End Sub

    Public Sub SortIndexes(Of T)(ByVal n As Integer, ByVal keys As T(), ByRef order As Integer())
        IndexRange(1, n, keys, order)
    End Sub

    Public Sub SortIndices(Of T)(ByVal n As Integer, ByVal keys As T(), ByRef order As Integer())
        IndexRange(1, n, keys, order)
    End Sub

    ''' <summary>
    ''' Four-argument form: sorts keys(1..n) into order(1..n) and returns the number of entries
    ''' ordered in count.
    ''' </summary>
    Public Sub SortIndices(Of T)(ByRef count As Integer, ByVal n As Integer, ByVal keys As T(), ByRef order As Integer())
        IndexRange(1, n, keys, order)
        count = Math.Max(n, 0)
    End Sub

    Public Sub SortedIndex(Of T)(ByVal n As Integer, ByVal keys As T(), ByRef order As Integer())
        IndexRange(1, n, keys, order)
    End Sub

    Public Sub SortRealData(Of T)(ByVal n As Integer, ByVal keys As T(), ByRef order As Integer())
        IndexRange(1, n, keys, order)
    End Sub

    Public Sub SortByPosition(Of T)(ByVal n As Integer, ByVal keys As T(), ByRef order As Integer())
        IndexRange(1, n, keys, order)
    End Sub

    Public Sub QuickSort(Of T)(ByVal n As Integer, ByVal keys As T(), ByRef order As Integer())
        IndexRange(1, n, keys, order)
    End Sub

    Public Sub MySort(Of T)(ByVal n As Integer, ByVal keys As T(), ByRef order As Integer())
        IndexRange(1, n, keys, order)
    End Sub

    ''' <summary>
    ''' Reorders the index list the caller already holds in order(1..n) so that keys(order(k))
    ''' ascends. Started from the identity it gives the same result as SortIndex.
    ''' </summary>
    Public Sub SortByIndex(Of T)(ByVal n As Integer, ByVal keys As T(), ByRef order As Integer())
        Dim i As Integer
        If n < 1 Then Exit Sub
        If order Is Nothing OrElse order.Length <= n Then
            ReDim Preserve order(n)
            ' Entries the caller did not supply start as the identity.
            For i = 1 To n
                If order(i) = 0 Then order(i) = i
            Next i
        End If
        Dim items(n - 1) As Integer
        Array.Copy(order, 1, items, 0, n)
        StableSortIndices(items, keys)
        Array.Copy(items, 0, order, 1, n)
    End Sub

    ' ---- range index sorts: (first, last, keys, order) fills order(first..last) ----

    ''' <summary>
    ''' order(first..last) lists the positions first..last in ascending key order. Applied to a
    ''' sort index (a permutation) it returns its inverse, i.e. the ranks.
    ''' </summary>
    Public Sub SortIndexRange(Of T)(ByVal first As Integer, ByVal last As Integer, ByVal keys As T(), ByRef order As Integer())
        IndexRange(first, last, keys, order)
    End Sub

    Public Sub SortIntegers(Of T)(ByVal first As Integer, ByVal last As Integer, ByVal keys As T(), ByRef order As Integer())
        IndexRange(first, last, keys, order)
    End Sub

    ' ---- shared work ----

    Private Sub SortRange(Of T)(ByVal first As Integer, ByVal last As Integer, ByVal values As T())
        If values Is Nothing OrElse last <= first Then Exit Sub
        If last > values.Length - 1 Then last = values.Length - 1
        Dim count As Integer = last - first + 1
        If count < 2 Then Exit Sub
        Dim items(count - 1) As Integer
        Dim copy(count - 1) As T
        Dim i As Integer
        For i = 0 To count - 1
            items(i) = first + i
            copy(i) = values(first + i)
        Next i
        StableSortIndices(items, values)
        For i = 0 To count - 1
            values(first + i) = copy(items(i) - first)
        Next i
    End Sub

    Private Sub IndexRange(Of T)(ByVal first As Integer, ByVal last As Integer, ByVal keys As T(), ByRef order As Integer())
        Dim i As Integer
        If last < first Then Exit Sub
        If order Is Nothing Then
            ReDim order(last)
        ElseIf order.Length <= last Then
            ReDim Preserve order(last)
        End If
        Dim count As Integer = last - first + 1
        Dim items(count - 1) As Integer
        For i = 0 To count - 1
            items(i) = first + i
        Next i
        If keys IsNot Nothing Then StableSortIndices(items, keys)
        For i = 0 To count - 1
            order(first + i) = items(i)
        Next i
    End Sub

    ''' <summary>
    ''' Sorts the positions in items by keys(position), ascending; equal keys by position, which
    ''' makes the result the same as a stable sort.
    ''' </summary>
    Private Sub StableSortIndices(Of T)(ByVal items As Integer(), ByVal keys As T())
        Dim comparer As Collections.Generic.Comparer(Of T) = Collections.Generic.Comparer(Of T).Default
        Array.Sort(items, Function(a As Integer, b As Integer)
                              Dim c As Integer = comparer.Compare(keys(a), keys(b))
                              If c <> 0 Then Return c
                              Return a.CompareTo(b)
                          End Function)
    End Sub

End Module
