Public Class ToolTipNC
    Inherits ToolTip

    'nothing here for now

End Class

''' <summary>
''' Split container with flicker-free painting.
''' </summary>
Public Class SplitContainerNC
    Inherits SplitContainer

    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

End Class
