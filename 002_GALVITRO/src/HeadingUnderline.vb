''' <summary>
''' Caption with a separator line under it, as HeadingUnderlineAlternate paints it.
''' </summary>
Public Class HeadingUnderline
    Inherits HeadingUnderlineAlternate
End Class
