''' <summary>
''' The main window's ribbon (GlobalState.MainRibbon); its tabs are selected by index.
''' </summary>
Friend Class RibbonHost
    Public TabStrip As TabControl
End Class
