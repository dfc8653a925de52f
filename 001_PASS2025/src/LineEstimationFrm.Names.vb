Partial Class LineEstimationFrm

    ''' <summary>The action button sends the current choices to the scatter window.</summary>
    Private Sub ActionButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        UpdateSG()
    End Sub

    ''' <summary>A spin box changed: the current choices go to the scatter window, as for the combos.</summary>
    Private Sub SpinBoxNumber_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        UpdateSG()
    End Sub

End Class
