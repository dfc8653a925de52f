''' <summary>
''' Passes a file name, or text built from a procedure entry, to another program through its window.
''' SendText looks for a window by one caption. If it finds one, it sends the text to the first
''' child of a window found by a second caption and brings the first window forward; otherwise it
''' starts a program from the program folder with the text as its argument. SendCellText builds that
''' text, and FocusTargetWindow sends a fixed string only when its window exists.
''' </summary>
Module WindowMessenger
    Public Sub SendText(ByRef fileName As String, Optional mode As Integer = 0)
        Dim windowHandle As Integer
        Dim className As String
        Dim caption As String
        Dim command As String = GlobalState.ProgramFolderWithSeparator & StringTable.GetString(2417401)
        className = Nothing
        caption = StringTable.GetString(2423871)
        windowHandle = WindowNative.FindWindow(className, caption)
        If windowHandle <> ConstantTable2.ConstantHashValue(0) Then
            caption = StringTable.GetString(2423818)
            Call WindowNative.ActivateWindow(caption, fileName)
            Call WindowNative.SetForegroundWindow(windowHandle)
        Else
            Call WindowNative.StartProcess(command, fileName)
        End If
        GlobalState.ajvz.stq.stj(fileName)
    End Sub
    Public Sub SendCellText(index As Integer, kind As Integer)
        Dim text As String
        ' kind 0 appends a fixed suffix. Kinds 1 and 2 append a separator and then atbt or atbu,
        ' formatted with the same pattern string.
        Select Case kind
            Case 0
                text = GlobalState.Procedures(index).atbs & StringTable.GetString(2423883)
            Case 1
                text = GlobalState.Procedures(index).atbs & StringTable.GetString(2423991) & Format(GlobalState.Procedures(index).atbt, StringTable.GetString(2423977))
            Case 2
                text = GlobalState.Procedures(index).atbs & StringTable.GetString(2423991) & Format(GlobalState.Procedures(index).atbu, StringTable.GetString(2423977))
        End Select
        Call SendText(text, ConstantTable2.ConstantHashValue(0))
    End Sub
    Public Sub FocusTargetWindow()
        Dim className As String
        Dim caption As String
        Dim found As Integer

        className = Nothing
        caption = StringTable.GetString(2423953)
        If (WindowNative.FindWindow(className, caption) <> ConstantTable2.ConstantHashValue(0)) Then
            found = 0
        Else
            found = 1
        End If
        If (found = 0) Then
            caption = StringTable.GetString(2424253)
            className = StringTable.GetString(2424327)
            Call WindowNative.ActivateWindow(caption, className)
        End If
    End Sub
End Module
