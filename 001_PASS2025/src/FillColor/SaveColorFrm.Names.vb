Namespace Global.FillColor
Partial Class SaveColorFrm

    ''' <summary>
    ''' Load resets the selection to index 1, then calls InitSwatches.
    ''' </summary>
    Private Sub SaveColorFrm_Load(sender As Object, e As EventArgs)
        _selectedIndex = 1
        InitSwatches()
    End Sub

End Class
End Namespace
