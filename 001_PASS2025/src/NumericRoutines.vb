' Numeric kernels for picking a subset of candidate points, the columns of data, with a large
' determinant. DecomposeLu inverts a flattened square matrix in place and returns its determinant.
' MultiplyMatrixVector turns that inverse into one quadratic form per point, and
' SolveUpperTriangular adds a point by rank-one updates of inverse, determinant and forms.
' SearchBestCandidate exchanges points while the determinant grows, and RunSearchIterations builds
' a starting selection under optional per-group quotas. BuildRecursiveTable enumerates counter
' combinations, and ComposeLabel joins names for interactions up to a capped order.
Partial Module NumericRoutines

    ''' <summary>
    ''' With level 0 this fills table so that table(c, row) is counter c of the row-th combination,
    ''' with the last counter fastest. Any other level only advances counters one step, carrying
    ''' into earlier positions like an odometer. Example: limits (2, 3), position 2 and counters(2)
    ''' entering as 0 give total 6 and rows (1,1), (1,2), (1,3), (2,1), (2,2), (2,3).
    ''' </summary>
    Public Sub BuildRecursiveTable(ByRef level As Integer, ByRef position As Integer, ByRef counters As Integer(), ByRef limits As Integer(), ByRef table As Integer(,), ByRef total As Integer)

        Dim row, pos, col As Integer

        If level = 0 Then
            ' total is the product of all limits, the number of rows; counters(position) is not
            ' reset, so the first row is one step past its entry value.
            total = limits(position)
            For col = 1 To position - 1
                total = total * limits(col)
                counters(col) = 1
            Next col
            ReDim table(0 To position, 0 To total)
            pos = position
            For row = 1 To total
                BuildRecursiveTable(1, pos, counters, limits, table, total)
                For col = 1 To position
                    table(col, row) = counters(col)
                Next col
            Next row
            Exit Sub
        End If

        counters(position) = counters(position) + 1
        ' Position 1 has nothing to carry into, so it is never wrapped.
        If position < 2 Then Exit Sub
        If counters(position) <= limits(position) Then Exit Sub
        ' An overflowing counter restarts at 1 and the carry recurses into the previous position.
        counters(position) = 1
        BuildRecursiveTable(1, position - 1, counters, limits, table, total)

    End Sub

    ''' <summary>
    ''' Scales PseudoRandom.NextFloat by limit, adds ConstantTable2.ConstantBaseValue(0), rounds
    ''' with CInt and redraws until the result is at most limit.
    ''' </summary>
    Public Function ComputeStepCount(ByRef limit As Integer) As Integer
        Dim candidate As Integer

        Do
            candidate = CInt(ConstantTable2.ConstantBaseValue(0) + limit * PseudoRandom.NextFloat())
        Loop While candidate > limit
        Return candidate
    End Function

    ''' <summary>
    ''' For each of the count columns x of matrix, result(col) is the quadratic form x' W x, with W
    ''' the size-by-size matrix flattened in weights at inner + (row - 1) * size.
    ''' </summary>
    Public Sub MultiplyMatrixVector(ByRef size As Integer, ByRef result() As Double, ByRef matrix(,) As Double, ByRef weights() As Double, ByRef count As Integer)
        Dim index, row, offset, col, inner As Integer
        Dim [partial], total As Double

        For col = 1 To count
            total = 0
            For row = 1 To size
                [partial] = 0
                offset = (row - 1) * size
                For inner = 1 To size
                    index = inner + offset
                    [partial] = [partial] + weights(index) * matrix(inner, col)
                Next inner
                total = total + matrix(row, col) * [partial]
            Next row
            result(col) = total
        Next col

    End Sub

    ''' <summary>
    ''' order holds the selected point indices and pool the candidates, both from offset + 1; the
    ''' scoring treats work as the flattened inverse for the selection and values as each point's
    ''' quadratic form under it. Each round finds the same-group swap with the largest predicted
    ''' determinant ratio, applies it, rebuilds and inverts work, and keeps it only if the real
    ''' determinant beats best.
    ''' </summary>
    Public Sub SearchBestCandidate(ByRef values() As Double, ByRef work() As Double, ByRef data(,) As Double, ByRef total As Integer, ByRef size As Integer, ByRef stride As Integer, ByRef best As Double, ByRef orderLast As Integer, ByRef order() As Integer, ByRef pool() As Integer, ByRef offset As Integer, ByRef orderCount As Integer, ByRef poolCount As Integer, ByRef groupSize As Integer, ByRef colIndex() As Integer, ByRef rowIndex() As Integer)

        Dim determinant As Double
        Dim bestCandidate, bestPosition, index As Integer
        Dim currentValue As Double
        Dim group, saved As Integer
        Dim score, product As Double
        Dim candidateGroup, candidate, element, inner As Integer
        Dim sum As Double
        Dim current, position As Integer
        Dim bestScore As Double
        Dim iteration, start As Integer
        Dim projections(size) As Object

        start = offset + 1
        iteration = 0
        Do
            ' The ascending partial sort moves the orderCount smallest values to the front, so
            ' those points are the ones considered for removal; with every point considered no
            ' sort is needed.
            If orderCount <> orderLast Then SortIndicesByValue(values, order, start, orderLast, orderCount, 2)
            ' The descending partial sort moves the poolCount largest candidate values to the
            ' front.
            If poolCount <> total Then SortIndicesByValue(values, pool, start, total - offset, poolCount, 1)

            bestScore = 1
            For position = start To offset + orderCount
                current = order(position)
                currentValue = values(current)
                ' Exchanges happen only between points with the same remainder modulo groupSize.
                group = current \ groupSize
                group = current - group * groupSize

                ' projections becomes the work matrix times the current point's column, so product
                ' below is the cross form between the two points.
                For index = 1 To size
                    sum = 0
                    For inner = 1 To size
                        element = (inner - 1) * size + index
                        sum = sum + data(inner, current) * work(element)
                    Next inner
                    projections(index) = sum
                Next index

                ' The new upper bound is offset + poolCount + 451, so one ReDim always suffices.
                Do While offset + poolCount > UBound(pool)
                    ReDim Preserve pool(0 To (offset + poolCount + 451))
                Loop

                For index = start To offset + poolCount
                    candidate = pool(index)
                    candidateGroup = candidate \ groupSize
                    candidateGroup = candidate - candidateGroup * groupSize
                    If group = candidateGroup Then
                        product = 0
                        For inner = 1 To size
                            product = product + projections(inner) * data(inner, candidate)
                        Next inner
                        ' When values and work match the selection, this is the factor by which
                        ' the determinant changes if current is replaced by candidate: 1 + d(c) -
                        ' d(i) - d(i)d(c) + p squared.
                        score = ((1 + values(candidate)) * (1 - currentValue)) + (product * product)
                        ' The rescaling keeps 1 fixed: with size 4 a raw 1.3 becomes (1.3 + 3) / 4
                        ' = 1.075. Because bestScore starts at 1, only swaps predicted to raise
                        ' the determinant are recorded.
                        score = (score + size - 1) / size
                        If score > bestScore Then
                            bestScore = score
                            bestPosition = position
                            bestCandidate = candidate
                        End If
                    End If
                Next index
            Next position

            If bestScore < ConstantTable2.ConstantKeyValue(680) Then Exit Do

            ' The swap is tentative; if the recomputed determinant is not larger than best, the
            ' old point goes back and the search ends.
            saved = order(bestPosition)
            order(bestPosition) = bestCandidate
            BuildSubsetMatrix(orderLast, size, stride, data, work, order)
            DecomposeLu(work, size, stride, determinant, rowIndex, colIndex)
            If determinant <= best Then
                order(bestPosition) = saved
                Exit Sub
            End If

            best = determinant
            ' Every point's value is refreshed from the new inverse before the next round.
            MultiplyMatrixVector(size, values, data, work, total)
            iteration = iteration + 1
        Loop
    End Sub

    ''' <summary>
    ''' Adds point candidate by a rank-one update: with residuals(j) the form x_j' inverse x_j,
    ''' adding x = data column candidate multiplies the determinant by pivot = 1 + that form.
    ''' Inverse becomes inverse - p p' / pivot with p = inverse x. Example: residual 0.5 and
    ''' determinant 2 give pivot 1.5 and determinant 3. selected needs room for count + 1.
    ''' </summary>
    Public Sub SolveUpperTriangular(ByRef residuals() As Double, ByRef inverse() As Double, ByRef data(,) As Double, ByRef total As Integer,
            ByRef size As Integer, ByRef determinant As Double, ByRef count As Integer, ByRef selected() As Integer,
            ByRef candidate As Integer)

        Dim factor As Double
        Dim inner As Integer
        Dim sum As Double
        Dim outer As Integer
        Dim pivot As Double
        Dim element, offset As Integer
        Dim projections(size) As Object

        pivot = 1 + residuals(candidate)
        determinant = determinant * pivot

        For outer = 1 To size
            offset = (outer - 1) * size
            sum = 0
            For inner = 1 To size
                sum = sum + (inverse(inner + offset) * data(inner, candidate))
            Next inner
            projections(outer) = sum
        Next outer

        ' All projections are taken from the old inverse before it changes; merging this loop with
        ' the one above would mix old and new entries.
        For outer = 1 To size
            offset = (outer - 1) * size
            factor = projections(outer) / pivot
            For inner = 1 To size
                element = inner + offset
                inverse(element) = inverse(element) - (projections(inner) * factor)
            Next inner
        Next outer

        ' Each residual drops by its squared cross form over pivot, so residuals stay matched to
        ' the new inverse without recomputing them.
        For outer = 1 To total
            sum = 0
            For inner = 1 To size
                sum = sum + (projections(inner) * data(inner, outer))
            Next inner
            residuals(outer) = residuals(outer) - ((sum * sum) / pivot)
        Next outer
        count = count + 1
        selected(count) = candidate
    End Sub

    ''' <summary>
    ''' Inverts the matrix in place by Gauss-Jordan elimination with full pivoting, element (row,
    ''' col) at row + (col - 1) * size, and returns the determinant as the product of pivots.
    ''' Example: a 1-by-1 matrix holding 4 gives determinant 4 and matrix(1) = 0.25.
    ''' </summary>
    Public Sub DecomposeLu(ByRef matrix() As Double, ByRef size As Integer, ByRef columns As Integer, ByRef determinant As Double,
            ByRef rowIndex() As Integer, ByRef colIndex() As Integer)

        Dim swapIndex As Integer
        Dim hold As Double
        Dim baseA, baseB, target, elem, ki, ij, row, colBase, col, diag, pivot, pivotBase As Integer
        Dim biggest As Double
        Dim flag, flag2 As Integer

        determinant = 1

        pivotBase = 0 - size

        For pivot = 1 To size
            pivotBase = pivotBase + size
            rowIndex(pivot) = pivot
            colIndex(pivot) = pivot
            diag = pivotBase + pivot
            biggest = matrix(diag)

            ' This finds the element of largest magnitude among the rows and columns not yet
            ' pivoted; ties keep the earlier one because the test is strict.
            For col = pivot To size
                colBase = size * (col - 1)
                For row = pivot To size
                    ij = colBase + row
                    If Math.Abs(biggest) - Math.Abs(matrix(ij)) < 0 Then
                        biggest = matrix(ij)
                        rowIndex(pivot) = row
                        colIndex(pivot) = col
                    End If
                Next row
            Next col

            col = rowIndex(pivot)
            ' Swapping rows flips the determinant's sign, so one swapped row is negated to keep
            ' the product of pivots correct; the column swap below does the same.
            If (col - pivot) > 0 Then
                ki = pivot - size
                For row = 1 To size
                    ki = ki + size
                    swapIndex = ki - pivot + col
                    hold = -matrix(ki)
                    matrix(ki) = matrix(swapIndex)
                    matrix(swapIndex) = hold
                Next row
            End If

            row = colIndex(pivot)
            If (row - pivot) > 0 Then
                baseA = size * (row - 1)
                For col = 1 To size
                    elem = pivotBase + col
                    swapIndex = baseA + col
                    hold = -matrix(elem)
                    matrix(elem) = matrix(swapIndex)
                    matrix(swapIndex) = hold
                Next col
            End If

            ' An exact zero pivot sets the determinant to 0 and leaves the matrix part-way
            ' transformed.
            If biggest = 0 Then
                determinant = 0
                Exit Sub
            End If

            ' flag is 1 only on the pivot row or column, which these loops skip. The pivot column
            ' is divided by -biggest, every other element gains hold times its pivot-row entry,
            ' the pivot row is divided by biggest, and the pivot becomes its reciprocal.
            For row = 1 To size
                If (row - pivot) <> 0 Then
                    flag = 0
                Else
                    flag = 1
                End If
                If flag = 0 Then
                    elem = pivotBase + row
                    matrix(elem) = matrix(elem) / -biggest
                End If
            Next row

            For row = 1 To size
                elem = pivotBase + row
                hold = matrix(elem)
                ij = row - size
                For col = 1 To size
                    ij = ij + size
                    If (row - pivot) <> 0 Then
                        flag = 0
                    Else
                        flag = 1
                    End If
                    If flag = 0 Then
                        If (col - pivot) <> 0 Then
                            flag2 = 0
                        Else
                            flag2 = 1
                        End If
                        If flag2 = 0 Then
                            target = ij - row + pivot
                            matrix(ij) = (hold * matrix(target)) + matrix(ij)
                        End If
                    End If
                Next col
            Next row

            target = pivot - size
            For col = 1 To size
                target = target + size
                If (col - pivot) <> 0 Then
                    flag = 0
                Else
                    flag = 1
                End If
                If flag = 0 Then matrix(target) = matrix(target) / biggest
            Next col

            determinant = determinant * biggest
            matrix(diag) = 1 / biggest
        Next pivot

        ' The interchanges are undone from the second-to-last pivot back; the last pivot never
        ' moves. A recorded row swap is undone as a column swap and a column swap as a row swap,
        ' as the inverse of a permuted matrix requires.
        pivot = size
        Do
            pivot = pivot - 1
            If pivot <= 0 Then Exit Do

            row = rowIndex(pivot)
            If (row - pivot) > 0 Then
                baseB = size * (pivot - 1)
                baseA = size * (row - 1)
                For col = 1 To size
                    elem = baseB + col
                    hold = matrix(elem)
                    swapIndex = baseA + col
                    matrix(elem) = -matrix(swapIndex)
                    matrix(swapIndex) = hold
                Next col
            End If

            col = colIndex(pivot)
            If (col - pivot) > 0 Then
                ki = pivot - size
                For row = 1 To size
                    ki = ki + size
                    swapIndex = ki - pivot + col
                    hold = matrix(ki)
                    matrix(ki) = -matrix(swapIndex)
                    matrix(swapIndex) = hold
                Next row
            End If
        Loop
    End Sub

    ''' <summary>
    ''' This is a partial bubble sort of indices(start..last) by their values. After p passes the
    ''' first p slots hold the largest (direction 1) or smallest (other directions) values in order.
    ''' Example: values 3, 1, 4, 2 under indices a, b, c, d, one pass, direction 1, give c, a, b, d.
    ''' </summary>
    Public Sub SortIndicesByValue(ByRef values() As Double, ByRef indices() As Integer, ByRef start As Integer, ByRef last As Integer, ByRef passes As Integer, ByRef direction As Integer)

        Dim temp, j, k, pass As Integer

        For pass = 1 To passes
            For k = 1 To last - pass - start + 1
                j = last - k + 1
                If direction = 1 Then
                    If values(indices(j)) > values(indices(j - 1)) Then
                        temp = indices(j - 1)
                        indices(j - 1) = indices(j)
                        indices(j) = temp
                    End If
                Else
                    If values(indices(j)) < values(indices(j - 1)) Then
                        temp = indices(j - 1)
                        indices(j - 1) = indices(j)
                        indices(j) = temp
                    End If
                End If
            Next k
        Next pass

    End Sub

    ''' <summary>
    ''' This grows selected from state.Gap entries to limit entries: a random number of random
    ''' points first, then the rest greedily by largest residual. Example: Gap 2, limit 10 and 3
    ''' random steps give 5 greedy additions, so count ends at 10. With state.Period above 1, a
    ''' point's group is (candidate - Gap) mod Period, 0 counting as Period, and a granted pick
    ''' spends one quota.
    ''' </summary>
    Public Sub RunSearchIterations(ByRef state As TextScrambler.DecoderState, ByRef inverse() As Double, ByRef data(,) As Double, ByRef total As Integer, ByRef determinant As Double, ByRef residuals() As Double,
            ByRef selected() As Integer, ByRef ranking() As Integer, ByRef limit As Integer, ByRef quota() As Integer)

        Dim position, candidate, attempt, group, iteration, span, count, steps As Integer
        Dim stepCount As Integer = CInt(state.Marker / ConstantTable2.ConstantKeyValue(8))

        steps = ComputeStepCount(stepCount)
        span = total - state.Gap
        count = state.Gap

        For iteration = 1 To steps
            attempt = 0
            Do
                ' After 149 draws that all hit empty quotas, the last draw is added anyway without
                ' charging quota.
                candidate = ComputeStepCount(span) + state.Gap
                If state.Period = 1 Then GoTo AddFirst
                group = (candidate - state.Gap) Mod state.Period
                If group <= 0 Then group = state.Period
                If quota(group) <> 0 Then Exit Do
                attempt = attempt + 1
            Loop While attempt < 149
            If quota(group) <> 0 Then quota(group) = quota(group) - 1

AddFirst:
            SolveUpperTriangular(residuals, inverse, data, total, state.Marker, determinant, count, selected, candidate)
        Next iteration

        For iteration = 1 To limit - state.Gap - steps
            position = state.Gap + 1
            attempt = 0
            Do
                ' One descending pass brings the largest residual to position; residuals change
                ' after each addition, so ranking is redone every time.
                SortIndicesByValue(residuals, ranking, position, span, 1, 1)

                If position > UBound(ranking) Then
                    ReDim Preserve ranking(0 To (position + 451))
                End If

                candidate = ranking(position)
                If state.Period = 1 Then GoTo AddSecond
                group = (candidate - state.Gap) Mod state.Period
                If group <= 0 Then group = state.Period
                If quota(group) <> 0 Then Exit Do

                ' If the top point's group has no quota, the next-ranked one is tried; after 150
                ' tries the last one examined is taken without charging quota.
                position = position + 1
                If attempt >= 149 Then GoTo AddSecond
                attempt = attempt + 1
            Loop

            quota(group) = quota(group) - 1

AddSecond:
            SolveUpperTriangular(residuals, inverse, data, total, state.Marker, determinant, count, selected, candidate)
        Next iteration

    End Sub

    ''' <summary>
    ''' Joins with " * " every factor name, then every interaction of 2 up to order factors. order
    ''' starts at maxOrder and drops until the sum of C(factorCount, i) for i up to order is at most
    ''' 1514, or order is 1. Example: 20 factors and maxOrder 4 give 20 + 190 + 1140 + 4845 = 6195
    ''' terms, so order drops to 3 with 1350.
    ''' </summary>
    Public Function ComposeLabel(ByRef factorCount As Integer, ByRef maxOrder As Integer,
        ByRef names() As String) As String

        Dim termCount As Integer
        Dim expanded() As String
        Dim term, label As String
        Dim count, factor, top, order, limit As Integer
        Dim letter, index, inner, pos As Integer
        Dim combos, total As Double
        Dim terms() As String

        order = maxOrder

        limit = 1514
        Do
            total = 0
            For index = 1 To order
                combos = 1
                For inner = 1 To index
                    combos = combos * (factorCount - inner + 1) / inner
                Next inner
                total = total + combos
            Next index

            If total > limit Then
                order = order - 1
            End If

        Loop While total > limit And order > 1

        ReDim terms(0 To factorCount)

        label = ""
        For index = 1 To factorCount
            ' Each factor index is encoded as one character whose code is the index plus 92, so a
            ' term is a string of ascending codes.
            If order > 1 Then terms(index) = Chr(index + 92)

            If index = 1 Then
                label = names(index)
            Else
                label = label & " * " & names(index)
            End If
        Next index

        count = factorCount
        If order > factorCount Then top = factorCount Else top = order

        For index = 2 To top

            combos = 1
            For inner = 1 To index
                combos = combos * (factorCount - inner + 1) / inner
            Next inner
            ' combos is C(factorCount, index), used to size expanded;
            ' ConstantTable2.ConstantKeyValue(20) is added before truncating.
            combos = Int(combos + ConstantTable2.ConstantKeyValue(20))

            ReDim expanded(CInt(combos))
            termCount = 0

            ' Each previous term is extended only by factors above its last one, so every
            ' combination appears once. Example: 3 factors give {1,2}, {1,3}, {2,3}, exactly C(3,
            ' 2) = 3.
            For inner = 1 To count
                For letter = Asc(Right(terms(inner), 1)) - 92 + 1 To factorCount
                    termCount = termCount + 1
                    expanded(termCount) = terms(inner) & Chr(letter + 92)
                Next letter
            Next inner

            count = termCount
            ReDim terms(count)

            For inner = 1 To count
                terms(inner) = expanded(inner)
                For pos = 1 To Len(expanded(inner))

                    ' Subtracting 92 decodes each character back to its index into names.
                    factor = Asc(Mid(expanded(inner), pos, 1)) - 92

                    If pos = 1 Then
                        term = names(factor)
                    Else
                        term = term & " * " & names(factor)
                    End If

                Next pos

                label = label & " * " & term
            Next inner

        Next index

        Erase terms, expanded

        ComposeLabel = label
        label = ""

    End Function

End Module
