Public Module GlobalsValues

    ' Set these to what the panels were designed in 
    Const ProgrammedDPIx As Single = 120.0F            ' The x-DPI (90, 96, 120 or 144) that Panels were designed with
    Const ProgrammedDPIy As Single = 120.0F            ' The y-DPI (90, 96, 120 or 144) that Panels were designed with

    ' ******** End of User Changes ***********

    ' get the dpi from a created label
    Dim Lab As Label = New Label
    ''' <summary>
    ''' DPI is read once, when the module is first used, from a throwaway label; later display
    ''' setting changes are not picked up.
    ''' </summary>
    Dim CurrentDPIx As Single = ReadDpi(True)
    Dim CurrentDPIy As Single = ReadDpi(False)

    Private Function ReadDpi(IsX As Boolean) As Single
        Dim Dpi As Single
        Using G As Graphics = Lab.CreateGraphics
            Dpi = If(IsX, G.DpiX, G.DpiY)
        End Using
        If Not IsX Then Lab.Dispose()
        Return Dpi
    End Function

    ' Scaling: calculate the scale factor to use.
    Const AdjustWidth As Double = 1.03
    Const AdjustHeight As Double = 1.03

    ''' <summary>
    ''' Example: a 144 DPI screen with 120 designed gives a ratio of 1.2, so ScaleFactorX = 1.03 *
    ''' 1.2 = 1.236.
    ''' </summary>
    Dim DPIxRatio As Single = CurrentDPIx / ProgrammedDPIx
    Dim DPIyRatio As Single = CurrentDPIy / ProgrammedDPIy
    ' Scaling for total width of controls
    Dim ScaleFactorX As Double = AdjustWidth * DPIxRatio
    Dim ScaleFactorY As Double = AdjustHeight * DPIyRatio

    ' We want to set the zoom only once after the form loads, so these are separate from ScaleFactorX 
    Dim ScaleFactorXZoom As Double = ScaleFactorX
    Dim ScaleFactorYZoom As Double = ScaleFactorY

    ''' <summary>
    ''' When both DPIs equal the designed values, scaling is skipped and the 1.03 adjustment is not
    ''' applied, unless a zoom is set.
    ''' </summary>
    Dim NeedsDPIScaling As Boolean = (Not (CurrentDPIx = ProgrammedDPIx) _
                                      Or (Not (CurrentDPIy = ProgrammedDPIy)))
    Friend GloZoom As Single = 1.0

    ''' <summary>
    ''' A zoom of 1.0 changes nothing. At ratio 1 the zoom replaces the factor and drops the 1.03;
    ''' otherwise it multiplies, e.g. 1.236 * 1.5 = 1.854. Each call multiplies again, so call it
    ''' once.
    ''' </summary>
    Sub SetZoom(Zoom As Single)
        If (Zoom <> 1.0) Then
            NeedsDPIScaling = True
            If (DPIxRatio <> 1.0) Then
                ScaleFactorXZoom *= Zoom
            Else
                ScaleFactorXZoom = Zoom
            End If
            If (DPIyRatio <> 1.0) Then
                ScaleFactorYZoom *= Zoom
            Else
                ScaleFactorYZoom = Zoom
            End If
            GloZoom = Zoom
        End If
    End Sub

    'scale values for the control locations and clientsize.width and height.
    'scale values for the toolbar height.
    Function ScaleValueX(Val As Double) As Double
        If NeedsDPIScaling Then
            Return Val * ScaleFactorXZoom
        Else
            Return Val
        End If
    End Function
    Function ScaleValueX(Val As Integer) As Integer
        If NeedsDPIScaling Then
            ' CInt rounds to the nearest integer, with halves going to the even number.
            Return CInt(Val * ScaleFactorXZoom)
        Else
            Return Val
        End If
    End Function
    Function ScaleValueY(Val As Double) As Double
        If NeedsDPIScaling Then
            Return Val * ScaleFactorYZoom
        Else
            Return Val
        End If
    End Function
    Function ScaleValueY(Val As Integer) As Integer
        If NeedsDPIScaling Then
            Return CInt(Val * ScaleFactorYZoom)
        Else
            Return Val
        End If
    End Function
    Function ScaleFontByZoom(InFont As Font) As Font
        ' Update the control fonts for the Zoom level, and the new size. 
        ' This is the only place in this file where the DIP scaling is changing the font sizes. 
        If GloZoom = 1.0 Then
            Return InFont
        Else
            ' A new Font is created on every call while zoomed.
            Return New Font(InFont.FontFamily, InFont.Size * GloZoom, InFont.Style)
        End If
    End Function
End Module
