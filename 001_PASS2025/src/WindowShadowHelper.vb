''' <summary>
''' Adjusts a window's CreateParams before the window is created: it adds a drop-shadow class style
''' depending on the OS version, or the topmost extended style.
''' </summary>
Friend Module WindowShadowHelper

    Private Const CS_DROPSHADOW As Integer = &H20000
    Private Const WS_EX_TOPMOST As Integer = &H8

    Public Sub GetAllWindowsCreateParams(ByRef param As CreateParams)
        ' Shadow effect
        Dim _version As Version = Environment.OSVersion.Version
        Dim major As Integer = _version.Major
        ' The shadow style is added only for OS version 5.1 or later. Versions 4.x and 5.0 get
        ' none, while 5.1 and 6.0 get CS_DROPSHADOW.
        If major > 4 Then
            If major = 5 Then
                If _version.Minor > 0 Then
                    param.ClassStyle = param.ClassStyle Or CS_DROPSHADOW
                End If
            ElseIf major > 5 Then
                param.ClassStyle = param.ClassStyle Or CS_DROPSHADOW
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changes the caller's CreateParams in place so the window is created topmost.
    ''' </summary>
    Public Sub sTopWS_EX_TopMost(ByRef param As CreateParams)
        param.ExStyle = param.ExStyle Or WS_EX_TOPMOST
    End Sub

End Module
