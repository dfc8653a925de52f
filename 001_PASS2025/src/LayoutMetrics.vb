''' <summary>
''' Window scaling and zoom for the forms. Values go through MeasureHelper's factors (designed at
''' 120 DPI, times the user zoom); the second argument of the value functions is added unscaled.
''' </summary>
Module LayoutMetrics

    Private _scaledForm As Form

    Public Function ScaleValue(ByVal value As Double, ByVal extra As Integer) As Integer
        Return MeasureHelper.ScaleX(value, extra)
    End Function
    Public Function ScaleX(ByVal value As Double, ByVal extra As Integer) As Integer
        Return MeasureHelper.ScaleX(value, extra)
    End Function
    Public Function ScaleWidth(ByVal value As Double, ByVal extra As Integer) As Integer
        Return MeasureHelper.ScaleX(value, extra)
    End Function
    Public Function Scale_Width(ByVal value As Double, ByVal extra As Integer) As Integer
        Return MeasureHelper.ScaleX(value, extra)
    End Function
    Public Function ScaleSize(ByVal value As Double, ByVal extra As Integer) As Integer
        Return MeasureHelper.ScaleX(value, extra)
    End Function
    Public Function ScaleLength(ByVal value As Double, ByVal extra As Integer) As Integer
        Return MeasureHelper.ScaleX(value, extra)
    End Function
    Public Function ScaleDimension(ByVal value As Double, ByVal extra As Integer) As Integer
        Return MeasureHelper.ScaleX(value, extra)
    End Function
    Public Function ScaleY(ByVal value As Double, ByVal extra As Integer) As Integer
        Return MeasureHelper.ScaleY(value, extra)
    End Function
    Public Function ScaleHeight(ByVal value As Double, ByVal extra As Integer) As Integer
        Return MeasureHelper.ScaleY(value, extra)
    End Function
    Public Function Scale_Height(ByVal value As Double, ByVal extra As Integer) As Integer
        Return MeasureHelper.ScaleY(value, extra)
    End Function

    ''' <summary>
    ''' Zoom factor of a zoom-list entry: 0 → 1, 1 → 1.25, 2 → 1.5, 3 → 1.75, 4 → 2; any other
    ''' entry → 1.
    ''' </summary>
    Public Function GetScale(ByVal zoomListValue As Integer) As Single
        Select Case zoomListValue
            Case 1
                Return 1.25F
            Case 2
                Return 1.49999F
            Case 3
                Return 1.75F
            Case 4
                Return 2.0F
            Case Else
                Return 1.0F
        End Select
    End Function

    ''' <summary>
    ''' The font enlarged by zoom; at zoom 1 the font itself.
    ''' </summary>
    Public Function ScaleFont(ByVal font As Font, ByVal zoom As Single) As Font
        If zoom = 1 OrElse font Is Nothing Then Return font
        Return New Font(font.FontFamily, font.Size * zoom, font.Style)
    End Function

    ''' <summary>
    ''' Gives a menu list and each of its items the font.
    ''' </summary>
    Public Sub ApplyMenuFont(ByVal menuList As ToolStrip, ByVal menuFont As Font)
        If menuList Is Nothing OrElse menuFont Is Nothing Then Return
        menuList.Font = menuFont
        For Each item As ToolStripItem In menuList.Items
            item.Font = menuFont
        Next
    End Sub
    Public Sub SetContextMenuFont(ByVal menuList As ToolStrip, ByVal menuFont As Font)
        ApplyMenuFont(menuList, menuFont)
    End Sub

    ''' <summary>
    ''' Scales the button images and, for a zoom other than 1, the fonts of the controls in the
    ''' container, as the help viewer does after a window is scaled.
    ''' </summary>
    Public Sub ApplyPanelStyle(ByVal container As Control)
        If container Is Nothing OrElse Not MeasureHelper.NeedsDPIScaling Then Return
        For Each c As Control In container.Controls
            If TypeOf c Is ButtonBase AndAlso CType(c, ButtonBase).Image IsNot Nothing Then
                CType(c, ButtonBase).Image = MeasureHelper.ScaleImage(CType(c, ButtonBase).Image, 1, 1, 1)
            End If
            If MeasureHelper.Zoom <> 1 AndAlso Not TypeOf c Is Panel Then c.Font = ScaleFont(c.Font, MeasureHelper.Zoom)
            If c.HasChildren AndAlso Not TypeOf c Is NumericUpDown Then ApplyPanelStyle(c)
        Next
    End Sub

    ''' <summary>
    ''' Scales the main window once by the current factors (size, then images and fonts).
    ''' </summary>
    Public Sub UpdateLayout()
        Dim main As Form = FormRegistry.AppState.MainForm
        If main Is Nothing OrElse main Is _scaledForm Then Return
        _scaledForm = main
        If MeasureHelper.NeedsDPIScaling Then
            main.Scale(New SizeF(CSng(MeasureHelper.ScaleFactorXZoom), CSng(MeasureHelper.ScaleFactorYZoom)))
            ApplyPanelStyle(main)
        End If
    End Sub

    ''' <summary>
    ''' Applies the zoom chosen in the options (GlobalState.ZoomIndex, a zoom-list entry). Windows
    ''' opened afterwards use it.
    ''' </summary>
    Public Sub ApplyWindowSettings()
        MeasureHelper.SetZoom(GetScale(GlobalState.ZoomIndex))
    End Sub

    ''' <summary>A zoom-list entry chosen from a View > Zoom item becomes the program zoom.</summary>
    Public Sub ApplyZoomEntry(ByVal zoomListValue As Integer)
        GlobalState.ZoomIndex = zoomListValue
        ApplyWindowSettings()
    End Sub

End Module
