''' <summary>
''' Twips per screen pixel (GlobalState.ScreenSettings), read from the screen's DPI when created:
''' 1440 twips per inch, so 15 at 96 DPI.
''' </summary>
Friend Class ScreenMetrics
    Public TwipsPerPixelX As Single = 15.0F
    Public TwipsPerPixelY As Single = 15.0F

    Public Sub New()
        Try
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                If g.DpiX > 0 Then TwipsPerPixelX = 1440.0F / g.DpiX
                If g.DpiY > 0 Then TwipsPerPixelY = 1440.0F / g.DpiY
            End Using
        Catch
        End Try
    End Sub
End Class
