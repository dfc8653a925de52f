''' <summary>
''' Getting-started window, shown through its default instance after the main window when the
''' program runs in launch mode 1 (PASSFrm.RunStartupSequence).
''' </summary>
Public Class GettingStartedFrm
    Inherits System.Windows.Forms.Form

End Class
