Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D
Imports GALVITRO

''' <summary>
''' Members of ButtonImages that its callers reach but that no other piece of the module holds:
''' the fill and line setters, the pen cap and dash helpers, the drop-down window set-up and the
''' small painters behind the colour, fill, line and arrow buttons. Where another piece already
''' does the job, the member here only hands on to it.
''' </summary>
Partial Module ButtonImages

#Region "Fill setters"

    ''' <summary>A fill that paints nothing: a solid brush of a fully transparent white.</summary>
    Public Sub SetNoFill(ByRef fill As ChartModel.FillStructure)
        fill.Version = 0
        fill.BrushType = 1
        fill.GradientType = 0
        fill.SolidColor = Color.FromArgb(0, Color.White)
        SetOneColorGradient(fill.Gradient, Color.White)
    End Sub

    ''' <summary>A solid fill (BrushType 1) of the packed colour argb; the gradient keeps one stop of it.</summary>
    Public Sub SetSolidFill(ByRef fill As ChartModel.FillStructure, ByVal argb As Integer)
        fill.Version = 0
        fill.BrushType = 1
        fill.GradientType = 0
        fill.SolidColor = Color.FromArgb(argb)
        SetOneColorGradient(fill.Gradient, Color.FromArgb(argb))
    End Sub

    ''' <summary>The solid-colour setter the plot defaults use; same as SetSolidFill.</summary>
    Public Sub SetFillColor(ByRef fill As ChartModel.FillStructure, ByVal color As Color)
        SetSolidFill(fill, color.ToArgb)
    End Sub

    Public Sub SetFillColor(ByRef fill As ChartModel.FillStructure, ByVal argb As Integer)
        SetSolidFill(fill, argb)
    End Sub

    ''' <summary>Default fill of a symbol, line or tick: the solid colour given.</summary>
    Public Sub FillFillDefaults(ByRef fill As ChartModel.FillStructure, ByVal color As Color)
        SetSolidFill(fill, color.ToArgb)
    End Sub

    ''' <summary>
    ''' A linear gradient (BrushType 2, GradientType 0) from argb1 to argb2 at the default angle;
    ''' the stops come from SetTwoColorGradientArgb.
    ''' </summary>
    Public Sub SetTwoColorFill(ByRef fill As ChartModel.FillStructure, ByVal argb1 As Integer, ByVal argb2 As Integer)
        fill.Version = 0
        fill.BrushType = 2
        fill.GradientType = 0
        fill.Angle = 0
        fill.SolidColor = Color.FromArgb(argb1)
        SetTwoColorGradientArgb(fill.Gradient, argb1, argb2)
    End Sub

    ''' <summary>A linear three-stop gradient at angle; the stops come from SetThreeColorGradientArgb.</summary>
    Public Sub SetGradientFill(ByRef fill As ChartModel.FillStructure, ByVal angle As Single, ByVal argb1 As Integer, ByVal argb2 As Integer, ByVal argb3 As Integer)
        fill.Version = 0
        fill.BrushType = 2
        fill.GradientType = 0
        fill.Angle = angle
        fill.SolidColor = Color.FromArgb(argb1)
        SetThreeColorGradientArgb(fill.Gradient, argb1, argb2, argb3)
    End Sub

    ''' <summary>A linear six-stop gradient at angle; the stops come from SetSixColorGradientArgb.</summary>
    Public Sub SetMultiColorGradientFill(ByRef fill As ChartModel.FillStructure, ByVal angle As Single, ByVal argb1 As Integer, ByVal argb2 As Integer, ByVal argb3 As Integer, ByVal argb4 As Integer, ByVal argb5 As Integer, ByVal argb6 As Integer)
        fill.Version = 0
        fill.BrushType = 2
        fill.GradientType = 0
        fill.Angle = angle
        fill.SolidColor = Color.FromArgb(argb1)
        SetSixColorGradientArgb(fill.Gradient, argb1, argb2, argb3, argb4, argb5, argb6)
    End Sub

    ''' <summary>
    ''' A path gradient: gradientType other than 0 makes CreateFillBrush use
    ''' CreateGradientFillBrush; centre (centerX, centerY) in percent of the bounds; two stops.
    ''' </summary>
    Public Sub SetPathGradientFill(ByRef fill As ChartModel.FillStructure, ByVal gradientType As Integer, ByVal angle As Single, ByVal centerX As Single, ByVal centerY As Single, ByVal argb1 As Integer, ByVal argb2 As Integer)
        fill.Version = 0
        fill.BrushType = 2
        fill.GradientType = gradientType
        fill.Angle = angle
        fill.Center = New PointF(centerX, centerY)
        fill.SolidColor = Color.FromArgb(argb1)
        SetTwoColorGradientArgb(fill.Gradient, argb1, argb2)
    End Sub

    ''' <summary>
    ''' The brush for a fill whose GradientType is not 0: a path gradient over the fill's bounds
    ''' (an ellipse for GradientType 1, the rectangle otherwise, grown by extent), centred at
    ''' Center given in percent of the bounds, with the fill's stops at alpha.
    ''' </summary>
    Public Sub CreateGradientFillBrush(ByVal alpha As Integer, ByVal extent As Integer, ByRef fill As ChartModel.FillStructure, ByRef brush As Brush)
        Dim re As RectangleF = fill.Bounds
        re.Inflate(extent, extent)
        re.Width = Math.Max(Math.Abs(re.Width), 1)
        re.Height = Math.Max(Math.Abs(re.Height), 1)
        Using path As New GraphicsPath
            If fill.GradientType = 1 Then
                path.AddEllipse(re)
            Else
                path.AddRectangle(re)
            End If
            Dim pgb As New PathGradientBrush(path)
            pgb.CenterPoint = New PointF(re.X + re.Width * fill.Center.X / 100.0F, re.Y + re.Height * fill.Center.Y / 100.0F)
            Dim n As Integer = GradientCount(fill.Gradient)
            If n >= 2 Then
                Dim cb As New ColorBlend(n + 2)
                FillColorBlend(alpha, cb, fill)
                pgb.InterpolationColors = cb
            Else
                pgb.CenterColor = Color.FromArgb(alpha, fill.SolidColor)
                pgb.SurroundColors = New Color() {Color.FromArgb(alpha, Color.White)}
            End If
            brush = pgb
        End Using
    End Sub

    Private Function GradientCount(ByRef gradient As ChartModel.GradientStructure) As Integer
        If gradient.Color Is Nothing Then Return 0
        Return gradient.Color.GetUpperBound(0)
    End Function

#End Region

#Region "Line setters"

    ''' <summary>
    ''' One line format: arrows, pattern, width and colour through ChartStyler.ApplyLineFormat,
    ''' with the version given.
    ''' </summary>
    Public Sub SetLineFormat(ByVal version As Integer, ByVal beginArrow As Integer, ByVal endArrow As Integer, ByVal pattern As Integer, ByVal width As Integer, ByVal color As Color, ByRef lineFormat As ChartModel.LineFormatStructure)
        ChartStyler.ApplyLineFormat(beginArrow, endArrow, pattern, width, color, lineFormat)
        lineFormat.Version = version
    End Sub

    ''' <summary>
    ''' A line-groups record with one active group: the version, the display orientation (the
    ''' plot dimension the line follows), then the arrows, pattern, width and colour of group 0.
    ''' </summary>
    Public Sub SetLineGroups(ByVal version As Integer, ByVal orientation As Integer, ByVal beginArrow As Integer, ByVal endArrow As Integer, ByVal pattern As Integer, ByVal width As Integer, ByVal color As Color, ByRef lineGroups As ChartModel.LineGroupsStructure)
        lineGroups.Version = version
        lineGroups.Active = 1
        lineGroups.NumGroups = 0
        lineGroups.Grp = 0
        lineGroups.DisplayOrientation = orientation
        ReDim lineGroups.Group(0)
        SetLineFormat(0, beginArrow, endArrow, pattern, width, color, lineGroups.Group(0))
    End Sub

    ''' <summary>Same as SetLineGroups; the plot defaults call it by these names.</summary>
    Public Sub SetLineStyle(ByVal version As Integer, ByVal orientation As Integer, ByVal beginArrow As Integer, ByVal endArrow As Integer, ByVal pattern As Integer, ByVal width As Integer, ByVal color As Color, ByRef lineGroups As ChartModel.LineGroupsStructure)
        SetLineGroups(version, orientation, beginArrow, endArrow, pattern, width, color, lineGroups)
    End Sub

    Public Sub SetLineDefaults(ByVal version As Integer, ByVal orientation As Integer, ByVal beginArrow As Integer, ByVal endArrow As Integer, ByVal pattern As Integer, ByVal width As Integer, ByVal color As Color, ByRef lineGroups As ChartModel.LineGroupsStructure)
        SetLineGroups(version, orientation, beginArrow, endArrow, pattern, width, color, lineGroups)
    End Sub

    Public Sub FillLineGroupDefault(ByVal version As Integer, ByVal orientation As Integer, ByVal beginArrow As Integer, ByVal endArrow As Integer, ByVal pattern As Integer, ByVal width As Integer, ByVal color As Color, ByRef lineGroups As ChartModel.LineGroupsStructure)
        SetLineGroups(version, orientation, beginArrow, endArrow, pattern, width, color, lineGroups)
    End Sub

#End Region

#Region "Pens"

    ''' <summary>
    ''' Puts the arrow of style arrowStyle on the start (which = 0) or the end (any other value)
    ''' of pen. Styles 0 and 1 are a plain end; higher styles give a filled arrow that grows with
    ''' the style.
    ''' </summary>
    Public Sub SetPenCap(ByVal which As Integer, ByVal arrowStyle As Integer, ByRef pen As Pen)
        If pen Is Nothing Then Exit Sub
        If arrowStyle <= 1 Then
            If which = 0 Then pen.StartCap = LineCap.Flat Else pen.EndCap = LineCap.Flat
            Exit Sub
        End If
        Dim size As Single = CSng(1 + (arrowStyle - 1))
        Dim cap As New AdjustableArrowCap(size, size, True)
        If which = 0 Then
            pen.CustomStartCap = cap
        Else
            pen.CustomEndCap = cap
        End If
    End Sub

    ''' <summary>The same arrow caps as SetPenCap.</summary>
    Public Sub AdjustPenArrowSize(ByVal which As Integer, ByVal arrowStyle As Integer, ByRef pen As Pen)
        SetPenCap(which, arrowStyle, pen)
    End Sub

    Public Sub ArrowType(ByVal which As Integer, ByVal arrowStyle As Integer, ByRef pen As Pen)
        SetPenCap(which, arrowStyle, pen)
    End Sub

    ''' <summary>The dash pattern of line type lineType (ChartRenderer.SetDashPattern).</summary>
    Public Sub SetDashPattern(ByVal lineType As Integer, ByRef pen As Pen)
        ChartRenderer.SetDashPattern(lineType, pen)
    End Sub

    Public Sub AdjustPenPattern(ByVal lineType As Integer, ByRef pen As Pen)
        ChartRenderer.SetDashPattern(lineType, pen)
    End Sub

    Public Sub ApplyPenStyle(ByVal lineType As Integer, ByRef pen As Pen)
        ChartRenderer.SetDashPattern(lineType, pen)
    End Sub

    ''' <summary>The preview pen: mode is unused beyond the dash pattern of lineType.</summary>
    Public Sub ApplyLinePenStyle(ByVal mode As Integer, ByVal lineType As Integer, ByRef pen As Pen)
        ChartRenderer.SetDashPattern(lineType, pen)
    End Sub

#End Region

#Region "Drop-down windows"

    ''' <summary>
    ''' Lays out a drop-down window: buttonCount buttons in columnCount columns, the label texts
    ''' (labelText1..3, joined with ";" and placed above rows 1, 2, 3 when not empty), the button
    ''' and label sizes, the label padding, the button image alignment, the custom-button switch
    ''' and the styles of the button and label fonts. B gets one slot per button from index 1.
    ''' </summary>
    Public Sub ConfigureWindow(ByRef window As DDWindowType, ByVal buttonCount As Integer, ByVal columnCount As Integer,
                               ByVal labelText1 As String, ByVal labelText2 As String, ByVal labelText3 As String,
                               ByVal buttonWidth As Integer, ByVal buttonHeight As Integer, ByVal labelHeight As Integer, ByVal customHeight As Integer,
                               ByVal labelPaddingLeft As Integer, ByVal labelPaddingRight As Integer, ByVal imageAlign As ContentAlignment,
                               ByVal customButton As Integer, ByVal buttonFontStyle As FontStyle, ByVal labelFontStyle As FontStyle)
        With window
            If .B Is Nothing OrElse .B.GetUpperBound(0) < buttonCount + 1 Then ReDim Preserve .B(Math.Max(buttonCount + 1, 1))
            .ButtonCount = buttonCount
            .ColumnCount = Math.Max(columnCount, 1)
            .ButtonWidth = buttonWidth
            .ButtonHeight = buttonHeight
            .ButtonImageAlign = imageAlign
            .ButtonTextString = ""
            .ButtonLayoutString = ""
            .CustomButtonShow = (customButton <> 0)
            .CustomButtonHeight = customHeight
            .LabelHeight = labelHeight
            .LabelPadding = New Padding(labelPaddingLeft, 0, labelPaddingRight, 0)
            Dim texts As New List(Of String), rows As New List(Of String)
            Dim labels() As String = {labelText1, labelText2, labelText3}
            For k As Integer = 0 To labels.Length - 1
                If Not String.IsNullOrEmpty(labels(k)) Then
                    texts.Add(labels(k))
                    rows.Add(CStr(k + 1))
                End If
            Next
            .LabelTextString = String.Join(";", texts.ToArray)
            .LabelLayoutString = String.Join(";", rows.ToArray)
            Dim baseFont As Font = If(.ButtonTextFont, SystemFonts.DefaultFont)
            .ButtonTextFont = New Font(baseFont, buttonFontStyle)
            Dim labelFont As Font = If(.LabelFont, SystemFonts.DefaultFont)
            .LabelFont = New Font(labelFont, labelFontStyle)
        End With
    End Sub

    ''' <summary>The same window layout as ConfigureWindow; the option dialogs call it by these names.</summary>
    Public Sub SetupDropDownWindow(ByRef window As DDWindowType, ByVal buttonCount As Integer, ByVal columnCount As Integer,
                                   ByVal labelText1 As String, ByVal labelText2 As String, ByVal labelText3 As String,
                                   ByVal buttonWidth As Integer, ByVal buttonHeight As Integer, ByVal labelHeight As Integer, ByVal customHeight As Integer,
                                   ByVal labelPaddingLeft As Integer, ByVal labelPaddingRight As Integer, ByVal imageAlign As ContentAlignment,
                                   ByVal customButton As Integer, ByVal buttonFontStyle As FontStyle, ByVal labelFontStyle As FontStyle)
        ConfigureWindow(window, buttonCount, columnCount, labelText1, labelText2, labelText3, buttonWidth, buttonHeight, labelHeight, customHeight, labelPaddingLeft, labelPaddingRight, imageAlign, customButton, buttonFontStyle, labelFontStyle)
    End Sub

    Public Sub FormatDropDown(ByRef window As DDWindowType, ByVal buttonCount As Integer, ByVal columnCount As Integer,
                              ByVal labelText1 As String, ByVal labelText2 As String, ByVal labelText3 As String,
                              ByVal buttonWidth As Integer, ByVal buttonHeight As Integer, ByVal labelHeight As Integer, ByVal customHeight As Integer,
                              ByVal labelPaddingLeft As Integer, ByVal labelPaddingRight As Integer, ByVal imageAlign As ContentAlignment,
                              ByVal customButton As Integer, ByVal buttonFontStyle As FontStyle, ByVal labelFontStyle As FontStyle)
        ConfigureWindow(window, buttonCount, columnCount, labelText1, labelText2, labelText3, buttonWidth, buttonHeight, labelHeight, customHeight, labelPaddingLeft, labelPaddingRight, imageAlign, customButton, buttonFontStyle, labelFontStyle)
    End Sub

    ''' <summary>True when mode is one of the listed modes.</summary>
    Public Function ModeIncludes(ByVal mode As Integer, ByVal mode1 As Integer, ByVal mode2 As Integer, ByVal mode3 As Integer) As Boolean
        Return mode = mode1 OrElse mode = mode2 OrElse mode = mode3
    End Function

    Public Function HasLayoutOption(ByVal mode As Integer, ByVal mode1 As Integer, ByVal mode2 As Integer) As Boolean
        Return mode = mode1 OrElse mode = mode2
    End Function

    ''' <summary>
    ''' The look shared by the chart option split buttons before their window is laid out: a
    ''' white window with a thin blue-grey border and no text on the buttons.
    ''' </summary>
    Public Sub ApplySplitButtonStyle(ByRef button As SplitButton)
        If button Is Nothing Then Exit Sub
        Dim window As DDWindowType = button.DDWT
        StyleWindow(window)
        button.DDWT = window
    End Sub

    Public Sub ApplyDropDownButtonStyle(ByRef button As DropDownButton)
        If button Is Nothing Then Exit Sub
        Dim window As DDWindowType = button.DDWT
        StyleWindow(window)
        button.DDWT = window
    End Sub

    Private Sub StyleWindow(ByRef window As DDWindowType)
        With window
            If .B Is Nothing Then ReDim .B(100)
            .BackColor = Color.White
            .BorderColor = Color.FromArgb(127, 157, 185)
            .BorderWidth = 1
            .ButtonTextString = ""
            .ButtonTextImageRelation = TextImageRelation.Overlay
            .ButtonBackgroundImageLayout = ImageLayout.None
            .LayoutOrientation = ButtonLayoutOrientation.Horizontal
        End With
    End Sub

    ''' <summary>The option dialogs' names for ApplySplitButtonStyle / ApplyDropDownButtonStyle.</summary>
    Public Sub ConfigureSplitButton(ByRef button As SplitButton)
        ApplySplitButtonStyle(button)
    End Sub

    Public Sub ConfigureDropDownButton(ByRef button As DropDownButton)
        ApplyDropDownButtonStyle(button)
    End Sub

    ''' <summary>Lays out a colour/fill split button's window with the fill swatches (SetupSplitButtonLayout).</summary>
    Public Sub SetupSplitWindow(ByRef button As SplitButton)
        SetupSplitButtonLayout(button)
    End Sub

    Public Sub SetupColorSplitButtonLayout(ByRef button As SplitButton)
        SetupSplitButtonLayout(button)
    End Sub

    Public Sub RefreshColorMenu(ByRef button As SplitButton)
        SetupSplitButtonLayout(button)
    End Sub

    Public Sub ShowColorMenu(ByRef button As SplitButton)
        SetupSplitButtonLayout(button)
    End Sub

    ''' <summary>Sets a drop-down button to the width of its window's buttons and columns.</summary>
    Public Sub Width_DropDown(ByRef button As DropDownButton)
        If button Is Nothing Then Exit Sub
        Dim window As DDWindowType = button.DDWT
        If window.ButtonWidth > 0 AndAlso window.ColumnCount > 0 Then
            CType(button, Control).Width = Math.Max(CType(button, Control).Width, MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(0)))
        End If
    End Sub

#End Region

#Region "Button images"

    ''' <summary>
    ''' Draws a fill swatch of width x height into image: the fill over the whole picture with a
    ''' frame of frameColor. mode 1 leaves a one-pixel white margin inside the frame.
    ''' </summary>
    Public Sub DrawStateImage(ByVal mode As Integer, ByVal width As Integer, ByVal height As Integer, ByVal frameColor As Color, ByVal fill As ChartModel.FillStructure, ByRef image As Image)
        width = Math.Max(width, 2) : height = Math.Max(height, 2)
        Dim bmp As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            Dim inset As Integer = If(mode = 1, 2, 0)
            fill.Bounds = New RectangleF(inset, inset, width - 2 * inset, height - 2 * inset)
            Dim brush As Brush = Nothing
            CreateFillBrush(255, 0, fill, brush)
            If brush IsNot Nothing Then
                g.FillRectangle(brush, fill.Bounds)
                brush.Dispose()
            End If
            Using p As New Pen(frameColor)
                g.DrawRectangle(p, 0, 0, width - 1, height - 1)
            End Using
        End Using
        image = bmp
    End Sub


    ''' <summary>
    ''' Draws a line sample of width x height into image: the line across the middle in its
    ''' colour, width and dash pattern, inside a frame of frameColor, border pixels from the edge.
    ''' </summary>
    Public Sub DrawSegmentImage(ByVal width As Integer, ByVal height As Integer, ByVal border As Integer, ByVal frameColor As Color, ByVal mode As Integer, ByVal line As Object, ByRef image As Image)
        width = Math.Max(width, 2) : height = Math.Max(height, 2)
        Dim bmp As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim lineColor As Color = Color.Black
            Dim lineWidth As Single = 1
            Dim pattern As Integer = 0
            Try
                lineColor = line.Fill.SolidColor
                lineWidth = CSng(Math.Max(1, CInt(line.Style.Width)))
                pattern = CInt(line.Style.Pattern.PatternChoice)
            Catch ex As Exception
            End Try
            Using p As New Pen(lineColor, lineWidth)
                If pattern > 1 Then ChartRenderer.SetDashPattern(pattern, p)
                g.DrawLine(p, border, height \ 2, width - border, height \ 2)
            End Using
            Using p As New Pen(frameColor)
                g.DrawRectangle(p, 0, 0, width - 1, height - 1)
            End Using
        End Using
        image = bmp
    End Sub

    ''' <summary>Draws a frame of color, frameWidth pixels wide, around an empty white picture of the box's size.</summary>
    Public Sub DrawBorderedSquareImage(ByVal color As Color, ByVal frameWidth As Integer, ByRef box As PictureBox)
        If box Is Nothing OrElse box.Width < 1 OrElse box.Height < 1 Then Exit Sub
        Dim bmp As New Bitmap(box.Width, box.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            Using p As New Pen(color, frameWidth)
                p.Alignment = PenAlignment.Inset
                g.DrawRectangle(p, 0, 0, box.Width - 1, box.Height - 1)
            End Using
        End Using
        box.Image = bmp
    End Sub

    ''' <summary>Draws gradient as a left-to-right blend into box, framed like DrawBorderedSquareImage.</summary>
    Public Sub ApplyFill(ByVal color As Color, ByVal frameWidth As Integer, ByRef box As PictureBox, ByVal gradient As ChartModel.GradientStructure)
        If box Is Nothing OrElse box.Width < 1 OrElse box.Height < 1 Then Exit Sub
        Dim fill As New ChartModel.FillStructure
        fill.BrushType = 2
        fill.Gradient = gradient
        fill.Bounds = New RectangleF(0, 0, box.Width, box.Height)
        Dim bmp As New Bitmap(box.Width, box.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            Dim brush As Brush = Nothing
            Try
                CreateFillBrush(255, 0, fill, brush)
                g.FillRectangle(brush, 0, 0, box.Width, box.Height)
            Catch ex As Exception
            End Try
            If brush IsNot Nothing Then brush.Dispose()
            Using p As New Pen(color, frameWidth)
                p.Alignment = PenAlignment.Inset
                g.DrawRectangle(p, 0, 0, box.Width - 1, box.Height - 1)
            End Using
        End Using
        box.Image = bmp
    End Sub

    ''' <summary>Shows co as a swatch on a plain button face.</summary>
    Public Sub ShowColorButton(ByVal mode As Integer, ByRef button As Button, ByVal co As Color)
        If button Is Nothing Then Exit Sub
        Dim w As Integer = Math.Max(button.Width - 8, 4), h As Integer = Math.Max(button.Height - 8, 4)
        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            Using b As New SolidBrush(co)
                If mode = -1 Then g.FillRectangle(b, 0, 0, w, h) Else g.FillRectangle(b, 1, 1, w - 2, h - 2)
            End Using
            g.DrawRectangle(Pens.Gray, 0, 0, w - 1, h - 1)
        End Using
        button.Image = bmp
    End Sub

#End Region

#Region "Colour, fill and arrow buttons"

    ''' <summary>Shows color on a split button (StyleApplier.SetButtonColor).</summary>
    Public Sub SetColorButton(ByVal mode As Integer, ByRef button As SplitButton, ByVal color As Color)
        StyleApplier.SetButtonColor(mode, button, color)
    End Sub

    Public Sub SelectColorFromList(ByVal mode As Integer, ByRef button As SplitButton, ByVal color As Color)
        StyleApplier.SetButtonColor(mode, button, color)
    End Sub

    ''' <summary>
    ''' Shows a colour on a split button. value is a Color or a palette index (an Integer, the
    ''' index into GlobalState.ChartColors.Values3).
    ''' </summary>
    Public Sub SelChangeSplit(ByVal mode As Integer, ByRef button As SplitButton, ByVal value As Object)
        StyleApplier.SetButtonColor(mode, button, ColorOf(value))
    End Sub

    Public Sub PopulateColors(ByVal mode As Integer, ByRef button As SplitButton, ByVal value As Object)
        StyleApplier.SetButtonColor(mode, button, ColorOf(value))
    End Sub

    Private Function ColorOf(ByVal value As Object) As Color
        If TypeOf value Is Color Then Return CType(value, Color)
        Dim index As Integer = CInt(value)
        Dim palette() As Integer = GlobalState.ChartColors.Values3
        If palette IsNot Nothing AndAlso index >= 0 AndAlso index <= palette.GetUpperBound(0) Then Return Color.FromArgb(palette(index))
        Return Color.FromArgb(index)
    End Function

    ''' <summary>
    ''' Takes colour index (1-based, from the palette GlobalState.ChartColors.Values3) into color
    ''' and shows it on button. An index outside the palette leaves color as it was.
    ''' </summary>
    Public Sub SelectColor(ByVal index As Integer, ByRef button As SplitButton, ByRef color As Color)
        Dim palette() As Integer = GlobalState.ChartColors.Values3
        If palette IsNot Nothing AndAlso index >= 1 AndAlso index <= palette.GetUpperBound(0) Then color = Color.FromArgb(palette(index))
        StyleApplier.SetButtonColor(0, button, color)
    End Sub

    ''' <summary>Shows a fill on its split button (StyleApplier.InitiateFills).</summary>
    Public Sub SetFillButton(ByVal mode As Integer, ByVal kind As Integer, ByRef button As SplitButton, ByRef fill As ChartModel.FillStructure)
        StyleApplier.InitiateFills(mode, kind, button, fill)
    End Sub

    Public Sub SelectFillFromList(ByVal mode As Integer, ByVal kind As Integer, ByRef button As SplitButton, ByRef fill As ChartModel.FillStructure)
        StyleApplier.InitiateFills(mode, kind, button, fill)
    End Sub

    Public Sub SetSplitButtonImages(ByVal mode As Integer, ByVal kind As Integer, ByRef button As SplitButton, ByRef fill As ChartModel.FillStructure)
        StyleApplier.InitiateFills(mode, kind, button, fill)
    End Sub

    Public Sub SetupFillSplitButton(ByVal mode As Integer, ByVal kind As Integer, ByRef button As SplitButton, ByRef fill As ChartModel.FillStructure)
        StyleApplier.InitiateFills(mode, kind, button, fill)
    End Sub

    Public Sub PopulateFonts(ByVal mode As Integer, ByVal kind As Integer, ByRef button As SplitButton, ByRef fill As ChartModel.FillStructure)
        StyleApplier.InitiateFills(mode, kind, button, fill)
    End Sub

    Public Sub DefChangeSplit(ByVal mode As Integer, ByVal kind As Integer, ByRef button As SplitButton, ByRef fill As ChartModel.FillStructure)
        StyleApplier.InitiateFills(mode, kind, button, fill)
    End Sub

    Public Sub ApplyFillImage(ByVal mode As Integer, ByVal kind As Integer, ByRef button As SplitButton, ByRef fill As ChartModel.FillStructure)
        StyleApplier.InitiateFills(mode, kind, button, fill)
    End Sub

    ''' <summary>
    ''' After a pick in a fill button's window: the fill of the chosen slot (ButtonLayout's
    ''' primary, then secondary, then tertiary fills, numbered from 1 like the window's B slots)
    ''' goes into fill, its slot number into index, and the button shows it. No pick leaves both.
    ''' </summary>
    Public Sub PickFill(ByRef button As SplitButton, ByRef fill As ChartModel.FillStructure, ByRef index As Integer)
        If button Is Nothing Then Exit Sub
        Dim slot As Integer = button.SelectedIndex + 1
        If slot >= 1 Then
            Dim picked As ChartModel.FillStructure
            If LayoutFill(slot, picked) Then
                fill = picked.Clone
                index = slot
            End If
        End If
        StyleApplier.InitiateFills(0, 0, button, fill)
    End Sub

    Public Sub GetFillProperty(ByRef button As SplitButton, ByRef fill As ChartModel.FillStructure, ByRef index As Integer)
        PickFill(button, fill, index)
    End Sub

    ''' <summary>The custom button of a fill window: the custom colour as a solid fill.</summary>
    Public Sub CustBClickDone(ByRef button As SplitButton, ByRef fill As ChartModel.FillStructure, ByVal customColor As Integer)
        SetSolidFill(fill, customColor)
        StyleApplier.InitiateFills(0, 0, button, fill)
    End Sub

    Private Function LayoutFill(ByVal slot As Integer, ByRef fill As ChartModel.FillStructure) As Boolean
        Dim layout As Object = GlobalState.ButtonLayout
        Dim groups() As Object = {layout.PrimaryItems, layout.SecondaryItems, layout.TertiaryItems}
        Dim counts() As Integer = {CInt(layout.PrimaryCount), CInt(layout.SecondaryCount), CInt(layout.TertiaryCount)}
        For k As Integer = 0 To 2
            If slot <= counts(k) Then
                If groups(k) Is Nothing Then Return False
                fill = CType(groups(k)(slot), ChartModel.FillStructure)
                Return True
            End If
            slot -= counts(k)
        Next
        Return False
    End Function

    ''' <summary>Shows arrow style arrowStyle on a drop-down button (CreateArrowImage).</summary>
    Public Sub SetBeginArrow(ByVal arrowStyle As Integer, ByRef button As DropDownButton)
        If button Is Nothing Then Exit Sub
        Dim img As Image = Nothing
        CreateArrowImage(arrowStyle, img)
        button.Image = img
    End Sub

    Public Sub SetEndArrow(ByVal arrowStyle As Integer, ByRef button As DropDownButton)
        SetBeginArrow(arrowStyle, button)
    End Sub

    Public Sub SetBeginArrowButton(ByVal arrowStyle As Integer, ByRef button As DropDownButton)
        SetBeginArrow(arrowStyle, button)
    End Sub

    Public Sub SetEndArrowButton(ByVal arrowStyle As Integer, ByRef button As DropDownButton)
        SetBeginArrow(arrowStyle, button)
    End Sub

#End Region

#Region "Other dialogs and plot routines"

    ''' <summary>Shows the fill of layout slot index on button (nothing when the slot is empty).</summary>
    Public Sub ApplyImage(ByVal mode As Integer, ByRef button As SplitButton, ByVal index As Integer)
        Dim fill As ChartModel.FillStructure
        If LayoutFill(index, fill) Then StyleApplier.InitiateFills(mode, 0, button, fill)
    End Sub

    ''' <summary>Gives symbol the shape chosen in the symbol window (1-based).</summary>
    Public Sub SetSymbolStyle(ByVal shapeValue As Integer, ByRef symbol As ChartModel.SymbolStructure)
        symbol.Shape.Value = shapeValue
    End Sub

    ''' <summary>Puts the axis label's text back from its held copy (RestoreOriginalText).</summary>
    Public Sub RestoreAxisText(ByRef axis As ChartModel.AxisParmsType)
        RestoreOriginalText(axis.Label)
    End Sub

    ''' <summary>
    ''' Resets a scatter plot to an empty one: every field back to its initial value. The dialogs
    ''' and the drawing code then fill the parts they use from their own defaults.
    ''' </summary>
    Public Sub ResetScatterPlotDefaults(ByRef plot As ChartModel.ScatterPlotType)
        plot = New ChartModel.ScatterPlotType
    End Sub

    Public Sub ResetScatterPlot(ByRef plot As ChartModel.ScatterPlotType)
        ResetScatterPlotDefaults(plot)
    End Sub

    ''' <summary>
    ''' The tick mark preview: a horizontal (axis 0 or 2) or vertical axis line across the middle
    ''' of a width x height picture and five tick marks of the tick's length, width and fill
    ''' colour. Position 0 puts them outside, 1 inside, any other value across the line.
    ''' </summary>
    Public Sub DrawTickmarks(ByVal axisNumber As Integer, ByVal width As Integer, ByVal height As Integer, ByVal lineGroups As ChartModel.LineGroupsStructure, ByVal tick As ChartModel.TickmarkStructure, ByRef image As Bitmap)
        If image Is Nothing Then image = New Bitmap(Math.Max(width, 1), Math.Max(height, 1))
        Using g As Graphics = Graphics.FromImage(image)
            g.Clear(Color.White)
            Dim horizontal As Boolean = (axisNumber = 0 OrElse axisNumber = 2)
            Dim mid As Integer = If(horizontal, height \ 2, width \ 2)
            Using axisPen As New Pen(Color.Black, 1)
                If horizontal Then g.DrawLine(axisPen, 4, mid, width - 4, mid) Else g.DrawLine(axisPen, mid, 4, mid, height - 4)
            End Using
            If tick.Active = 0 Then Exit Sub
            Dim len As Integer = tick.Length
            Dim a As Integer, b As Integer
            Select Case tick.Position
                Case 0 : a = 0 : b = len
                Case 1 : a = -len : b = 0
                Case Else : a = -len \ 2 : b = len - len \ 2
            End Select
            Using tickPen As New Pen(tick.TickFill.SolidColor, Math.Max(1, tick.Width))
                For k As Integer = 1 To 5
                    If horizontal Then
                        Dim x As Integer = k * width \ 6
                        g.DrawLine(tickPen, x, mid + a, x, mid + b)
                    Else
                        Dim y As Integer = k * height \ 6
                        g.DrawLine(tickPen, mid - a, y, mid - b, y)
                    End If
                Next
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Clips the segment (x1,y1)-(x2,y2) to the box left..right x top..bottom (Cohen-Sutherland).
    ''' status 0: wholly inside, unchanged; 1: the start was moved; 2: the end (or both ends) was
    ''' moved; 3: the segment misses the box and nothing is to be drawn.
    ''' </summary>
    Public Sub ClipLineToBox(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer,
                             ByVal left As Integer, ByVal top As Integer, ByVal right As Integer, ByVal bottom As Integer,
                             ByRef status As Integer, ByRef clipX1 As Integer, ByRef clipY1 As Integer, ByRef clipX2 As Integer, ByRef clipY2 As Integer)
        Dim xa As Double = x1, ya As Double = y1, xb As Double = x2, yb As Double = y2
        Dim xl As Double = Math.Min(left, right), xr As Double = Math.Max(left, right)
        Dim yt As Double = Math.Min(top, bottom), ybot As Double = Math.Max(top, bottom)
        Dim movedA As Boolean = False, movedB As Boolean = False
        Dim ca As Integer = OutCode(xa, ya, xl, xr, yt, ybot), cb As Integer = OutCode(xb, yb, xl, xr, yt, ybot)
        Do
            If (ca Or cb) = 0 Then Exit Do
            If (ca And cb) <> 0 Then
                status = 3
                clipX1 = x1 : clipY1 = y1 : clipX2 = x2 : clipY2 = y2
                Exit Sub
            End If
            Dim c As Integer = If(ca <> 0, ca, cb)
            Dim x As Double, y As Double
            If (c And 8) <> 0 Then
                x = xa + (xb - xa) * (ybot - ya) / (yb - ya) : y = ybot
            ElseIf (c And 4) <> 0 Then
                x = xa + (xb - xa) * (yt - ya) / (yb - ya) : y = yt
            ElseIf (c And 2) <> 0 Then
                y = ya + (yb - ya) * (xr - xa) / (xb - xa) : x = xr
            Else
                y = ya + (yb - ya) * (xl - xa) / (xb - xa) : x = xl
            End If
            If c = ca Then
                xa = x : ya = y : ca = OutCode(xa, ya, xl, xr, yt, ybot) : movedA = True
            Else
                xb = x : yb = y : cb = OutCode(xb, yb, xl, xr, yt, ybot) : movedB = True
            End If
        Loop
        clipX1 = CInt(xa) : clipY1 = CInt(ya) : clipX2 = CInt(xb) : clipY2 = CInt(yb)
        status = If(movedB, 2, If(movedA, 1, 0))
    End Sub

    Private Function OutCode(ByVal x As Double, ByVal y As Double, ByVal xl As Double, ByVal xr As Double, ByVal yt As Double, ByVal yb As Double) As Integer
        Dim code As Integer = 0
        If x < xl Then
            code = code Or 1
        ElseIf x > xr Then
            code = code Or 2
        End If
        If y < yt Then
            code = code Or 4
        ElseIf y > yb Then
            code = code Or 8
        End If
        Return code
    End Function

    ''' <summary>
    ''' Draws symbol centred at (x, y): the shape of Shape.Value (2 square, 3 triangle, 4 diamond,
    ''' others a circle; the text shape draws Shape.Text), GetSymbolSize across, filled with the
    ''' symbol's fill at its transparency and framed in its border colour and width.
    ''' </summary>
    Public Sub DrawSymbol(ByVal symbol As ChartModel.SymbolStructure, ByVal x As Single, ByVal y As Single, ByRef g As Graphics)
        Dim size As Single = Math.Max(GetSymbolSize(symbol, g), 1.0F)
        Dim r As Single = size / 2.0F
        Dim box As New RectangleF(x - r, y - r, size, size)
        If symbol.Shape.Value = ConstantTable2.ConstantHashValue(3444) AndAlso Not String.IsNullOrEmpty(symbol.Shape.Text) Then
            Using f As New Font(If(String.IsNullOrEmpty(symbol.Shape.FontName), "Arial", symbol.Shape.FontName), Math.Max(1.0F, CSng(symbol.FontSize)))
                Dim sf As New StringFormat
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
                Using b As New SolidBrush(symbol.BorderColor)
                    g.DrawString(symbol.Shape.Text, f, b, x, y, sf)
                End Using
            End Using
            Exit Sub
        End If
        Using path As New GraphicsPath
            Select Case symbol.Shape.Value
                Case 2
                    path.AddRectangle(box)
                Case 3
                    path.AddPolygon(New PointF() {New PointF(x, y - r), New PointF(x + r, y + r), New PointF(x - r, y + r)})
                Case 4
                    path.AddPolygon(New PointF() {New PointF(x, y - r), New PointF(x + r, y), New PointF(x, y + r), New PointF(x - r, y)})
                Case Else
                    path.AddEllipse(box)
            End Select
            Dim fill As ChartModel.FillStructure = symbol.Fill
            fill.Bounds = box
            Dim brush As Brush = Nothing
            Try
                CreateFillBrushWithAlpha(0, fill, symbol.FillTransparency, brush)
                If brush IsNot Nothing Then g.FillPath(brush, path)
            Catch ex As Exception
            End Try
            If brush IsNot Nothing Then brush.Dispose()
            If symbol.BorderWidth > 0 Then
                Using p As New Pen(symbol.BorderColor, symbol.BorderWidth)
                    g.DrawPath(p, path)
                End Using
            End If
        End Using
    End Sub

    ''' <summary>The scatter plot's name for DrawSymbol.</summary>
    Public Sub PrintSymbols(ByVal symbol As ChartModel.SymbolStructure, ByVal x As Single, ByVal y As Single, ByRef g As Graphics)
        DrawSymbol(symbol, x, y, g)
    End Sub

    ''' <summary>
    ''' Least-squares line of one group from its sums: Slope = (n SumXY - SumX SumY) /
    ''' (n SumX2 - SumX^2), Intercept = (SumY - Slope SumX) / n. Fewer than two points or no spread
    ''' in X leave a flat line through the mean.
    ''' </summary>
    Public Sub ComputeLineFit(ByRef stats As ChartModel.GroupAccumulator, ByRef points As ChartModel.PlotPointSet)
        Dim n As Double = stats.Count
        If n <= 0 Then
            stats.Slope = 0 : stats.Intercept = 0
            Exit Sub
        End If
        Dim d As Double = n * stats.SumX2 - stats.SumX * stats.SumX
        If n < 2 OrElse d = 0 Then
            stats.Slope = 0
            stats.Intercept = stats.SumY / n
        Else
            stats.Slope = (n * stats.SumXY - stats.SumX * stats.SumY) / d
            stats.Intercept = (stats.SumY - stats.Slope * stats.SumX) / n
        End If
    End Sub

    ''' <summary>
    ''' The 95% confidence band of a group's regression line across the X axis range: kind 1 for
    ''' individual values (s * sqrt(1 + 1/n + (x - xbar)^2 / Sxx)), any other kind for the mean
    ''' (without the 1), drawn with the plot's CLInd or CLMean line in the group's position.
    ''' </summary>
    Public Sub DrawConfidenceBands(ByVal kind As Integer, ByVal group As Integer, ByVal stats As ChartModel.GroupAccumulator, ByRef g As Graphics, ByRef plot As ChartModel.ScatterPlotType)
        Dim n As Double = stats.Count
        If n < 3 Then Exit Sub
        Dim xbar As Double = stats.SumX / n
        Dim sxx As Double = stats.SumX2 - n * xbar * xbar
        If sxx <= 0 Then Exit Sub
        Dim sse As Double = stats.SumY2 - stats.Intercept * stats.SumY - stats.Slope * stats.SumXY
        If sse < 0 Then sse = 0
        Dim s As Double = Math.Sqrt(sse / (n - 2))
        Dim t As Double = StudentT975(CInt(n - 2))
        Dim lineSpec As ChartModel.LineType = If(kind = 1, plot.CLInd, plot.CLMean)
        Dim xMin As Double = plot.AxisTop.Ref.Minimum, xMax As Double = plot.AxisTop.Ref.Maximum
        Const steps As Integer = 40
        For side As Integer = -1 To 1 Step 2
            Dim prevX As Integer, prevY As Integer
            For k As Integer = 0 To steps
                Dim x As Double = xMin + (xMax - xMin) * k / steps
                Dim se As Double = s * Math.Sqrt(If(kind = 1, 1.0, 0.0) + 1 / n + (x - xbar) ^ 2 / sxx)
                Dim y As Double = stats.Intercept + stats.Slope * x + side * t * se
                Dim px As Integer = CInt(x * plot.Meta.SlopeX + plot.Meta.InterceptX)
                Dim py As Integer = CInt(y * plot.Meta.SlopeY + plot.Meta.InterceptY)
                If k > 0 Then
                    lineSpec.Line.Grp = group
                    ChartHelpers.DrawSymbolLine(ConstantTable2.ConstantHashValue(2), prevX, prevY, px, py, lineSpec.Line, plot.Symbols, g)
                End If
                prevX = px : prevY = py
            Next
        Next
    End Sub

    ''' <summary>Two-sided 95% t quantile for df degrees of freedom (Cornish-Fisher expansion about 1.96).</summary>
    Private Function StudentT975(ByVal df As Integer) As Double
        If df < 1 Then Return 12.706
        Dim z As Double = 1.959964
        Dim v As Double = df
        Return z + (z ^ 3 + z) / (4 * v) + (5 * z ^ 5 + 16 * z ^ 3 + 3 * z) / (96 * v ^ 2) + (3 * z ^ 7 + 19 * z ^ 5 + 17 * z ^ 3 - 15 * z) / (384 * v ^ 3)
    End Function

    ''' <summary>
    ''' The reference numbers of an axis range (NormalizeAxisRange): numTicks values evenly spaced
    ''' from minValue to maxValue, both ends included, in values(1) to values(numTicks). Slot 0 is
    ''' unused, as everywhere MetaRefNumbersType.X is read.
    ''' </summary>
    Public Sub BuildRefNumbers(ByVal minValue As Double, ByVal maxValue As Double, ByVal numTicks As Integer, ByRef values() As Double)
        ReDim values(Math.Max(numTicks, 0))
        For i As Integer = 1 To numTicks
            values(i) = minValue + (i - 1) * (maxValue - minValue) / Math.Max(numTicks - 1, 1)
        Next
    End Sub

#End Region

End Module
