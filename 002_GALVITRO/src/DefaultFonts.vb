''' <summary>
''' Shared Tahoma fonts that the panel classes use as their defaults. Each is paired with a constant
''' string naming the same family, size and style, in the text form that font DefaultValue
''' attributes take.
''' </summary>
Public Class DefaultFonts

  Public Shared mySeparatorLabelFont As New Font("Tahoma", 7.6F)
  Public Shared myBigLabelFont As New Font("Tahoma", 12.0F)
  Public Shared mySmallLabelFont As New Font("Tahoma", 7.6F, FontStyle.Bold)
  Public Shared myFont As New Font("Tahoma", 7.6F)
  Public Shared myBoxFont As New Font("Tahoma", 8.0F)

  Public Const mySeparatorLabelFontString As String = "Tahoma, 7.6pt"
  Public Const myBigLabelFontString As String = "Tahoma, 12pt"
  Public Const mySmallLabelFontString As String = "Tahoma, 7.6pt, style=Bold"
  Public Const myFontString As String = "Tahoma, 7.6pt"
  Public Const myBoxFontString As String = "Tahoma, 8pt"

End Class
