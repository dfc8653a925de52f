''' <summary>
''' Services of the running program (GlobalState.Services). BackgroundTasks is started by
''' PASSFrm once the main window is shown.
''' </summary>
Friend Class AppServices
    Public ReadOnly BackgroundTasks As New System.Windows.Forms.Timer
End Class
