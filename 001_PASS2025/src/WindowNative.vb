Module WindowNative

    ' Sends a message with a string parameter to the given window.
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As String) As Integer

    ' This function is used to find the window passed to it.  The return
    ' value can be used in all subsequent calls to identify the window.
    ' lpclassname is the window class name and lpCaption is the text that
    ' appears in the header of the window being searched for.
    Private Declare Function FindWindowA Lib "user32" (ByRef lpClassName As String, ByRef lpCaption As String) As Integer

    ' Without user32 (Mono outside Windows) no window can be found: callers take their "not found" branch.
    Public Function FindWindow(ByRef lpClassName As String, ByRef lpCaption As String) As Integer
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return 0
        Return FindWindowA(lpClassName, lpCaption)
    End Function


    ' This function can be used to find a child object using a class name
    ' or the caption of the object you need to find.
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, ByRef lpsz1 As String, ByRef lpsz2 As String) As Integer

    ' This function brings the given window to the foreground.
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As Integer) As Integer


    ' This function starts a given file with the given arguments.

    Public Function StartProcess(ByRef fileName As String, ByRef arguments As String) As Integer
        ' A failed start is shown in a message box and not rethrown. No return value is assigned,
        ' so callers always get the Integer default.
        Try
            System.Diagnostics.Process.Start(fileName, arguments)
        Catch e As Exception
            MessageBoxHelper.ShowMessageWithIcon(StringTable.GetString(2424637) & fileName & StringTable.GetString(2424613), StringTable.GetString(2424588), CType(ConstantTable2.ConstantHashValue(0), MessageBoxButtons), CType(ConstantTable2.ConstantHashValue(26), MessageBoxIcon))
        End Try
    End Function


    ''' <summary>
    ''' Sends text to the first child of the window with this caption. Nothing is sent when no child
    ''' handle is found.
    ''' </summary>
    Public Sub ActivateWindow(ByRef caption As String, ByRef text As String)

        Dim handle As Integer

        handle = FindWindowHandle(caption)
        If (handle <> ConstantTable2.ConstantHashValue(0)) Then
            SendWindowMessage(handle, ConstantTable2.ConstantHashValue(31), ConstantTable2.ConstantHashValue(0), text)
        End If
    End Sub

    Public Function SendWindowMessage(ByVal handle As Integer, ByVal message As Integer, ByVal wParam As Integer, ByRef text As String) As Integer
        SendWindowMessage = SendMessage(handle, message, wParam, text)
    End Function
    ''' <summary>
    ''' Returns the first child of the top-level window with the given caption. It returns the
    ''' Integer default when the top-level window is not found, because childHandle is then never
    ''' assigned.
    ''' </summary>
    Public Function FindWindowHandle(ByRef caption As String) As Integer
        Dim childHandle, windowHandle As Integer
        Dim className As String

        className = Nothing
        windowHandle = FindWindow(className, caption)
        If (windowHandle <> ConstantTable2.ConstantHashValue(0)) Then
            ' Passing Nothing for both names matches any child window.
            childHandle = FindWindowEx(windowHandle, ConstantTable2.ConstantHashValue(0), Nothing, Nothing)
        End If
        FindWindowHandle = childHandle
    End Function
End Module
