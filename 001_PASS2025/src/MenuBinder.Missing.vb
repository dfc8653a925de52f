Partial Module MenuBinder

    ''' <summary>
    ''' Readies an item of the open-windows menu before its Click handler is attached:
    ''' ActivateCurrentMenuItem converts the Tag to a panel id, so an item without a numeric Tag
    ''' gets 0 (the main window).
    ''' </summary>
    Public Sub PrepareMenuItem(ByRef item As ToolStripItem)
        If item.Tag Is Nothing OrElse Not IsNumeric(item.Tag) Then item.Tag = 0
    End Sub

End Module
