''' <summary>
''' The multi-value text of the parameter pop-up, which its list, range and button handlers
''' rebuild, and its take-over on OK; no piece wrote them. The text is the checked list entries
''' followed by the values from the range boxes (from, to, step), separated by blanks.
''' </summary>
Partial Public Class ParameterEntryPopupFrm

    Private Sub Update_Multivalue_ControlText()
        Dim parts As New List(Of String)
        For Each item As Object In OptionList.CheckedItems
            parts.Add(CStr(item))
        Next
        Dim first, last, stepSize As Double
        If Double.TryParse(MinValueBox.Text, first) AndAlso Double.TryParse(MaxValueBox.Text, last) Then
            If Not Double.TryParse(StepBox.Text, stepSize) OrElse stepSize <= 0 Then stepSize = Math.Max(last - first, 1)
            ' The values are counted rather than summed, so rounding cannot add or drop the last one.
            For k As Integer = 0 To CInt(Math.Floor((last - first) / stepSize + 0.000000001))
                parts.Add(CStr(first + k * stepSize))
            Next
        End If
        _ControlText = String.Join(" ", parts)
        ValueBox.Text = _ControlText
    End Sub

    ''' <summary>The value box (the multi-value text, perhaps edited by hand) becomes the text the control gets.</summary>
    Private Sub ApplyEntryAndClose()
        _ControlText = ValueBox.Text
    End Sub

End Class
