''' <summary>
''' Screen scaling of sizes, positions and images, done as the control library (GlobalsValues) and
''' the help viewer (Subs) do it: the windows were laid out at 120 DPI; on another DPI every value
''' is multiplied by 1.03 times the DPI ratio, and a user zoom multiplies again. With 120 DPI and
''' zoom 1 values pass through unchanged. The second argument of the value functions is added
''' after scaling, unscaled; every caller passes 0.
''' This module must not read GlobalState: GlobalState's own initialisers call ScaleX.
''' </summary>
Module MeasureHelper

    Private Const ProgrammedDPI As Single = 120.0F
    Private _ready As Boolean
    Private _libraryZoomSet As Boolean
    Friend NeedsDPIScaling As Boolean
    Friend ScaleFactorX As Double = 1
    Friend ScaleFactorY As Double = 1
    Friend ScaleFactorXZoom As Double = 1
    Friend ScaleFactorYZoom As Double = 1
    Friend Zoom As Single = 1

    Private Sub EnsureFactors()
        If _ready Then Return
        _ready = True
        Dim dpiX As Single = ProgrammedDPI
        Dim dpiY As Single = ProgrammedDPI
        Try
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                dpiX = g.DpiX
                dpiY = g.DpiY
            End Using
        Catch
        End Try
        If dpiX <> ProgrammedDPI Then ScaleFactorX = 1.03 * dpiX / ProgrammedDPI
        If dpiY <> ProgrammedDPI Then ScaleFactorY = 1.03 * dpiY / ProgrammedDPI
        NeedsDPIScaling = (dpiX <> ProgrammedDPI) Or (dpiY <> ProgrammedDPI)
        ScaleFactorXZoom = ScaleFactorX * Zoom
        ScaleFactorYZoom = ScaleFactorY * Zoom
    End Sub

    ''' <summary>
    ''' Sets the user zoom (1 = none). The factors are recomputed from the DPI factors, so calling
    ''' it again replaces the earlier zoom instead of multiplying it.
    ''' </summary>
    Friend Sub SetZoom(ByVal newZoom As Single)
        EnsureFactors()
        If newZoom <= 0 Then newZoom = 1
        Zoom = newZoom
        ScaleFactorXZoom = ScaleFactorX * Zoom
        ScaleFactorYZoom = ScaleFactorY * Zoom
        NeedsDPIScaling = (ScaleFactorXZoom <> 1) Or (ScaleFactorYZoom <> 1)
        ' The control library multiplies its zoom on every call, so it is told only once.
        If Not _libraryZoomSet AndAlso newZoom <> 1 Then
            GALVITRO2.GlobalsValues.SetZoom(newZoom)
            _libraryZoomSet = True
        End If
    End Sub

    Private Function OnX(ByVal value As Double) As Double
        EnsureFactors()
        If NeedsDPIScaling Then Return value * ScaleFactorXZoom
        Return value
    End Function

    Private Function OnY(ByVal value As Double) As Double
        EnsureFactors()
        If NeedsDPIScaling Then Return value * ScaleFactorYZoom
        Return value
    End Function

    ' Horizontal values: positions, widths and list item widths.
    Public Function ScaleX(ByVal value As Double, ByVal extra As Integer) As Integer
        Return CInt(OnX(value)) + extra
    End Function
    Public Function ScaleValue(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleX(value, extra)
    End Function
    Public Function ScaledValue(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleX(value, extra)
    End Function
    Public Function ScaleWidth(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleX(value, extra)
    End Function
    Public Function ScaleLength(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleX(value, extra)
    End Function
    Public Function AdjustWidth(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleX(value, extra)
    End Function
    Public Function AdjustX(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleX(value, extra)
    End Function
    Public Function WidthFix(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleX(value, extra)
    End Function
    Public Function XFix(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleX(value, extra)
    End Function
    Public Function XOfRulerPos(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleX(value, extra)
    End Function
    Public Function Measure(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleX(value, extra)
    End Function
    Public Function ToPixels(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleX(value, extra)
    End Function

    ' Vertical values: heights and vertical positions.
    Public Function ScaleY(ByVal value As Double, ByVal extra As Integer) As Integer
        Return CInt(OnY(value)) + extra
    End Function
    Public Function ScaleHeight(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleY(value, extra)
    End Function
    Public Function AdjustHeight(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleY(value, extra)
    End Function
    Public Function AdjustY(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleY(value, extra)
    End Function
    Public Function HeightFix(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleY(value, extra)
    End Function
    Public Function YFix(ByVal value As Double, ByVal extra As Integer) As Integer
        Return ScaleY(value, extra)
    End Function

    ''' <summary>
    ''' Font size for the user zoom.
    ''' </summary>
    Public Function ScaleFontSize(ByVal size As Single) As Single
        If Zoom <> 1 Then Return size * Zoom
        Return size
    End Function

    ''' <summary>
    ''' A new image enlarged by the scale factors times percentScale; with no scaling and
    ''' percentScale 1 the image itself is returned. scaleWidth and scaleHeight (1 = yes) choose
    ''' which side is scaled.
    ''' </summary>
    Public Function ScaleImage(ByVal image As Image, ByVal percentScale As Double, ByVal scaleWidth As Integer, ByVal scaleHeight As Integer) As Image
        EnsureFactors()
        If image Is Nothing OrElse (Not NeedsDPIScaling And percentScale = 1) Then Return image
        Dim fx As Double = If(scaleWidth <> 0, ScaleFactorXZoom, 1) * percentScale
        Dim fy As Double = If(scaleHeight <> 0, ScaleFactorYZoom, 1) * percentScale
        Dim w As Integer = Math.Max(1, CInt(image.Width * fx))
        Dim h As Integer = Math.Max(1, CInt(image.Height * fy))
        Dim newBitmap As New Bitmap(w, h)
        newBitmap.SetResolution(image.HorizontalResolution, image.VerticalResolution)
        Using g As Graphics = Graphics.FromImage(newBitmap)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(image, New Rectangle(0, 0, w, h), 0, 0, image.Width, image.Height, GraphicsUnit.Pixel)
        End Using
        Return newBitmap
    End Function

    ''' <summary>
    ''' Settings-file reads (file kind, section, key, default[, buffer size]). The settings files
    ''' are named by the program's string table; while no settings file is known every read
    ''' returns the default.
    ''' </summary>
    Public Function ReadSetting(ByVal fileKind As Integer, ByVal section As String, ByVal key As String, ByVal [default] As String, Optional ByVal size As Integer = 0) As String
        Return [default]
    End Function
    Public Function ReadSettingValue(ByVal fileKind As Integer, ByVal section As String, ByVal key As String, ByVal [default] As String, Optional ByVal size As Integer = 0) As String
        Return ReadSetting(fileKind, section, key, [default], size)
    End Function
    Public Function ReadSettingText(ByVal fileKind As Integer, ByVal section As String, ByVal key As String, ByVal [default] As String, Optional ByVal size As Integer = 0) As String
        Return ReadSetting(fileKind, section, key, [default], size)
    End Function
    Public Function GetTextList(ByVal fileKind As Integer, ByVal section As String, ByVal key As String, ByVal [default] As String, Optional ByVal size As Integer = 0) As String
        Return ReadSetting(fileKind, section, key, [default], size)
    End Function

    ''' <summary>
    ''' Places the window on the rectangle (X1, Y1)-(X2, Y2). section names the settings entry
    ''' of the list.
    ''' </summary>
    Public Sub ListButtonPosition(ByVal window As Form, ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer, ByVal section As String)
        window.SetBounds(X1, Y1, Math.Max(0, X2 - X1), Math.Max(0, Y2 - Y1))
    End Sub

    Public Sub SetCaption(ByVal window As Form, ByVal caption As String)
        window.Text = caption
    End Sub

    ''' <summary>
    ''' Ends the program: closes all windows and leaves the message loop.
    ''' </summary>
    Public Sub Shutdown()
        Application.Exit()
    End Sub

End Module
