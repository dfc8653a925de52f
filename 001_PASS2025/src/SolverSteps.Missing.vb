Partial Friend Module SolverSteps

  ''' <summary>
  ''' Last step of every allocation: a group left with less than one unit gets one (or its whole
  ''' size, when the group holds less than one), and slot 0 of allocation becomes the total of the
  ''' groups 1 to count, which the callers read back as the allocated size.
  ''' </summary>
  Private Sub ResetMinimum(ByRef count As Integer, ByRef allocation() As Double, ByRef weights() As Double)
    allocation(0) = 0
    For index As Integer = 1 To count
      If allocation(index) < 1 Then
        allocation(index) = Math.Min(1.0, weights(index))
      End If
      allocation(0) = allocation(0) + allocation(index)
    Next index
  End Sub

End Module
