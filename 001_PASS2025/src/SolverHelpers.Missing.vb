Partial Friend Module SolverHelpers

    ''' <summary>
    ''' Last step of every allocation: a group left with less than one unit gets one (or its whole
    ''' size, when the group holds less than one), and the total slot of result becomes the total
    ''' of the groups, which the callers read back as the allocated size.
    ''' </summary>
    Private Sub StoreAllocation(ByRef count As Integer, ByRef result() As Double, ByRef sizes() As Double)
        result(ConstantTable2.ConstantHashValue(0)) = 0.0
        For index As Integer = ConstantTable2.ConstantHashValue(1) To count
            If result(index) < 1.0 Then
                result(index) = Math.Min(1.0, sizes(index))
            End If
            result(ConstantTable2.ConstantHashValue(0)) += result(index)
        Next index
    End Sub

End Module
