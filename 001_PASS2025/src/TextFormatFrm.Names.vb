''' <summary>The text format window's redraw, which its handlers call but no piece wrote.</summary>
Partial Public Class TextFormatFrm

    ''' <summary>
    ''' Sends the edited text line to the window that opened the dialog (_lastIndex names it), as
    ''' TextLayoutFrm.UpdateLine does; before FormLoaded nothing is sent.
    ''' </summary>
    Private Sub UpdatePreview()
        PlotDrawingHelpers.ApplyTextLineSettings(FormLoaded, _lastIndex, _textLine)
    End Sub

End Class
