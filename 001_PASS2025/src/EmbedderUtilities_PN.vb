Option Strict Off
Option Explicit On

''' <summary>
''' Helper the output window keeps for embedding its document in another program. The window
''' only declares the field (OutputFrm._embedderUtilities); nothing in the program creates one or
''' calls into it, so the class has no members yet.
''' </summary>
Friend Class EmbedderUtilities_PN
End Class
