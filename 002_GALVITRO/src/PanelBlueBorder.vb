''' <summary>
''' Panel that draws a one-pixel blue border around its client area.
''' </summary>
Public Class PanelBlueBorder
    Inherits PanelNC

    Private Shared ReadOnly BorderColor As Color = Color.FromArgb(127, 157, 185)

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using p As New Pen(BorderColor)
            e.Graphics.DrawRectangle(p, 0, 0, Me.ClientSize.Width - 1, Me.ClientSize.Height - 1)
        End Using
    End Sub

End Class

''' <summary>
''' Title-bar panel in light blue with a blue line along its bottom edge.
''' </summary>
Public Class PanelBlueTop
    Inherits PanelNC

    Public Sub New()
        MyBase.New()
        MyBase.BackColor = Color.FromArgb(233, 239, 252)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using p As New Pen(DefaultProperties.mySeparatorLineColor)
            e.Graphics.DrawLine(p, 0, Me.ClientSize.Height - 1, Me.ClientSize.Width, Me.ClientSize.Height - 1)
        End Using
    End Sub

End Class
