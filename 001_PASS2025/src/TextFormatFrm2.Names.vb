''' <summary>The text format window's redraw, which its handlers call but no piece wrote.</summary>
Partial Public Class TextFormatFrm2

    ''' <summary>
    ''' Sends the edited text line to the window that opened the dialog (_selectionIndex names it),
    ''' as TextLayoutFrm2.ApplySettings does; before FormLoaded nothing is sent.
    ''' </summary>
    Private Sub GhostUpdate()
        PlotStyleSetters.ApplyTextLine(FormLoaded, _selectionIndex, TextLine)
    End Sub

End Class
