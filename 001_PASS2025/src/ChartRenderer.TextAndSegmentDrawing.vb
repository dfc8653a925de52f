' Draws chart line segments and text labels onto a GDI+ Graphics and builds the brushes used to
' fill ticks. The line routines all end in DrawLineSegment: the group and ends variants first turn
' a LineGroupsStructure into a LineStructure with GetDefaultLineGroup, and DrawLineSegment orders
' the endpoints, lets LayoutLineWithCaps set up the pen, and draws with antialiasing.
' DrawTextLine, DrawRotatedText and DrawTextLayout each build their own Font, alpha-blended
' SolidBrush and StringFormat from a TextLineStructure, read per-layout values indexed by LayType,
' and dispose those objects before returning. DrawTextLine and DrawTextLayout change the Graphics
' transform and end with ResetTransform, so any transform the caller had set on gObj is cleared
' too. The remaining helpers flip a 0/1 flag, replace text after a case-insensitive check, and
' forward to DrawMetaSeriesRange.
Partial Friend Module ChartRenderer

    Public Sub CreateFillBrush(ByVal TicPos As Integer, ByRef FillParam As FillStructure, ByVal TransparencyValue As Integer, ByRef TickBrush As Brush)
        Dim TransparencyModified As Integer
        Dim Angle As Single

        ' Maps a 0–100 transparency percentage onto an alpha value, with 255 meaning opaque. For
        ' example, 40 gives CInt(255 - 102) = 153, 0 gives 255 and 100 gives 0. Only the
        ' non-color-bar branch uses it.
        TransparencyModified = CInt(255 - (TransparencyValue * 2.55))

        ' Color-bar fills ignore transparency entirely. This branch has no Case Else, so for any
        ' other BrushType TickBrush keeps whatever the caller passed in.
        If FillParam.IsColorBar Then
            Select Case FillParam.BrushType   ' 1 = Solid, 2 = Gradient
                Case 1
                    TickBrush = New SolidBrush(FillParam.SolidColor)
                Case 2
                    ' FillParam is ByRef, so its angle is saved, forced to 0 for the gradient
                    ' build, then restored. The caller's structure therefore comes back unchanged.
                    Angle = FillParam.Angle
                    FillParam.Angle = 0
                    CreateLinearGradientBrush(FillParam, TickBrush)
                    FillParam.Angle = Angle
            End Select
        Else
            Select Case FillParam.BrushType   ' 1 = Solid, 2 = Gradient
                Case 1
                    TickBrush = New SolidBrush(Color.FromArgb(TransparencyModified, FillParam.SolidColor))
                Case 2
                    ' GradientType 0 selects the fitted linear gradient. Any other value builds a
                    ' path gradient, which is the only path that uses TicPos.
                    If FillParam.GradientType = 0 Then
                        FitLinearGradientBrush(TransparencyModified, FillParam, TickBrush)
                    Else
                        CreatePathGradientBrush(TransparencyModified, TicPos, FillParam, TickBrush)
                    End If
                Case Else
                    ' An unknown BrushType yields a brush with alpha 0, so a fill with it leaves
                    ' nothing visible but still gives the caller a non-null brush.
                    TickBrush = New SolidBrush(Color.FromArgb(0, Color.Green))
            End Select
        End If
    End Sub

    Friend Sub DrawLineSegment(ByVal LineMode As Integer, ByVal LNSEDrawLine_X1 As Integer, ByVal LNSEDrawLine_Y1 As Integer, ByVal LNSEDrawLine_X2 As Integer, ByVal LNSEDrawLine_Y2 As Integer _
                     , ByRef LineParamsIN As LineStructure, ByRef gObj As Graphics)

        ' This is a placeholder pen that is never drawn with. It only exists so the variable holds
        ' a disposable object if the draw branch is skipped.
        Dim LinePen As Pen = New Pen(Color.Black, 0)
        Dim LinePoints As LinePointsStructure
        Dim XDistance As Single, YDistance As Single
        Dim LX1 As Single, LY1 As Single
        Dim LX2 As Single, LY2 As Single
        Dim EndsMode As Integer

        XDistance = Math.Abs(LNSEDrawLine_X1 - LNSEDrawLine_X2)
        YDistance = Math.Abs(LNSEDrawLine_Y1 - LNSEDrawLine_Y2)
        LX1 = LNSEDrawLine_X1
        LX2 = LNSEDrawLine_X2
        LY1 = LNSEDrawLine_Y1
        LY2 = LNSEDrawLine_Y2
        EndsMode = LineMode

        ' Mode 3 is drawn with the ends of mode 2 and skips the endpoint reordering below, so its
        ' points keep the caller's order.
        If EndsMode = 3 Then
            EndsMode = 2
        ElseIf LNSEDrawLine_X1 = LNSEDrawLine_X2 Then
            If LNSEDrawLine_Y1 > LNSEDrawLine_Y2 Then
                LY1 = LNSEDrawLine_Y1
                LY2 = LNSEDrawLine_Y2
            Else
                LY1 = LNSEDrawLine_Y2
                LY2 = LNSEDrawLine_Y1
            End If
        ElseIf LNSEDrawLine_Y1 = LNSEDrawLine_Y2 Then
            If LNSEDrawLine_X1 < LNSEDrawLine_X2 Then
                LX1 = LNSEDrawLine_X1
                LX2 = LNSEDrawLine_X2
            Else
                LX1 = LNSEDrawLine_X2
                LX2 = LNSEDrawLine_X1
            End If
        End If

        ' A segment with any negative coordinate is silently skipped. Nothing is drawn for it.
        If LX1 >= 0 And LX2 >= 0 And LY1 >= 0 And LY2 >= 0 Then
            ' The same ordered endpoints fill both the B* and plain coordinate pairs handed to
            ' LayoutLineWithCaps.
            LinePoints.BX1 = LX1
            LinePoints.BY1 = LY1
            LinePoints.BX2 = LX2
            LinePoints.BY2 = LY2
            LinePoints.X1 = LX1
            LinePoints.X2 = LX2
            LinePoints.Y1 = LY1
            LinePoints.Y2 = LY2
            ' The placeholder pen is released before LayoutLineWithCaps receives the LinePen
            ' variable to configure for the chosen ends mode.
            LinePen.Dispose()
            LayoutLineWithCaps(EndsMode, LineParamsIN, LinePoints, LinePen)
            ' Antialiasing is set on the caller's Graphics and stays in effect after this method
            ' returns.
            gObj.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias
            gObj.DrawLine(LinePen, LX1, LY1, LX2, LY2)
        End If
        ' Runs on both branches, so the pen is released whether or not the segment was drawn.
        LinePen.Dispose()

    End Sub

    Friend Sub DrawLineGroup(ByVal LineMode As Integer, ByVal LNSEDrawLine_X1 As Integer, ByVal LNSEDrawLine_Y1 As Integer, ByVal LNSEDrawLine_X2 As Integer, ByVal LNSEDrawLine_Y2 As Integer _
                         , ByRef LineParamsIN As LineGroupsStructure, ByRef gObj As Graphics)

        Dim VBukMode As Integer
        Dim VBukLeft As Integer
        Dim VBukTop As Integer
        Dim VBukRight As Integer
        Dim VBukBottom As Integer

        ' The group's coordinates and mode pass through unchanged. Only the line parameters are
        ' converted.
        VBukMode = LineMode
        VBukLeft = LNSEDrawLine_X1
        VBukTop = LNSEDrawLine_Y1
        VBukRight = LNSEDrawLine_X2
        VBukBottom = LNSEDrawLine_Y2

        Dim LineParams As LineStructure

        ' Reduces the group settings to the single LineStructure that DrawLineSegment consumes.
        LineParams = GetDefaultLineGroup(LineParamsIN)
        DrawLineSegment(VBukMode, VBukLeft, VBukTop, VBukRight, VBukBottom _
                         , LineParams, gObj)
    End Sub

    ''' <summary>
    ''' Swaps 0 and 1. Any other value, such as 5 or -1, is left as it is.
    ''' </summary>
    Public Sub ToggleFlag(ByRef InVal As Integer)
        If InVal = 0 Then
            InVal = 1
        ElseIf InVal = 1 Then
            InVal = 0
        End If

    End Sub

    Friend Sub DrawLineWithEnds(ByVal LineMode As Integer, ByVal LNSEDrawLine_X1 As Integer, ByVal LNSEDrawLine_Y1 As Integer, ByVal LNSEDrawLine_X2 As Integer, ByVal LNSEDrawLine_Y2 As Integer _
                         , ByVal LineParamsIN As LineGroupsStructure, ByVal AddEndsType As LineAddEndsType, ByRef gObj As Graphics)

        ' GetDefaultLineGroup yields a LineStructure, so this call binds to the DrawLineWithEnds
        ' form that takes that structure and the ends type, not to this group form.
        DrawLineWithEnds(LineMode, LNSEDrawLine_X1, LNSEDrawLine_Y1, LNSEDrawLine_X2, LNSEDrawLine_Y2 _
                         , GetDefaultLineGroup(LineParamsIN), AddEndsType, gObj)

    End Sub

    Public Sub ReplaceIgnoreCase(ByRef TextValue As String, ByVal TextStr As String _
                                           , ByVal ReplaceStr As String)
        Dim CaseSubText As String

        ' The presence test is case-insensitive because both strings are upper-cased before InStr,
        ' which returns 0 when there is no match. The replacement itself is done by
        ' ReplaceSubstring with TextStr in its given case, and TextValue is untouched when the
        ' test fails.
        CaseSubText = UCase(TextStr)
        If InStr(UCase(TextValue), CaseSubText) > 0 Then TextValue = ReplaceSubstring(TextValue, TextStr, ReplaceStr)

    End Sub

    Public Sub DrawTextLine(ByVal TextLineParams As TextLineStructure _
                                 , ByVal VBukLeft As Single, ByVal VBukRight As Single _
                                 , ByVal BuffHBX As Integer, ByVal BuffHBY As Integer _
                                 , ByVal TextMode2 As Integer, ByRef gObj As Graphics)

        Dim Font_Style As FontStyle
        Dim nFont As Font
        Dim nBrush As Brush
        Dim nStringFormat As StringFormat
        Dim ShiftHorizontal As Integer
        Dim ShiftVertical As Integer
        Dim RotationAngle As Integer
        Dim NegativeRotationAngle As Single
        Dim NewTic1 As Integer
        Dim NewTic2 As Integer
        Dim FontX As Integer
        Dim FontY As Integer

        ' Shift, rotation and alignment are per-layout arrays, and LayType picks the entry used
        ' for this draw.
        ShiftHorizontal = TextLineParams.ShiftH(TextLineParams.LayType)
        ShiftVertical = TextLineParams.ShiftV(TextLineParams.LayType)
        RotationAngle = TextLineParams.Rotation(TextLineParams.LayType)
        ' The rotation helper receives the complement of the stored angle, for example 90 becomes
        ' 270.
        NegativeRotationAngle = 360 - RotationAngle

        nStringFormat = New StringFormat
        nStringFormat.Alignment = TextLineParams.HortAlign(TextLineParams.LayType)
        nStringFormat.LineAlignment = TextLineParams.VertAlign(TextLineParams.LayType)

        Font_Style = FontStyle.Regular
        If TextLineParams.Font.Bold <> 0 Then Font_Style = Font_Style Or FontStyle.Bold
        If TextLineParams.Font.Italics <> 0 Then Font_Style = Font_Style Or FontStyle.Italic
        If TextLineParams.Font.Underline <> 0 Then Font_Style = Font_Style Or FontStyle.Underline
        ' Create font and brush.
        nFont = New Font(TextLineParams.Font.FontName, TextLineParams.Font.Size, Font_Style)
        ' Text colour is an integer ARGB value whose alpha is replaced by the one derived from the
        ' transparency setting.
        nBrush = New SolidBrush(Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(TextLineParams.Transparency), Color.FromArgb(TextLineParams.Color)))
        ' The shared rendering hint is applied to gObj and is not restored afterwards.
        gObj.TextRenderingHint = GlobalState.TextRenderingMode
        FontX = BuffHBX
        FontY = BuffHBY
        ' TextMode2 selects how VBukLeft and VBukRight, which are also the layout box's width and
        ' height, shift the anchor. A mode outside 0–3 applies no shift at all, not even ShiftH or
        ' ShiftV.
        Select Case TextMode2
            Case 1
                ' Only exactly 90 and 270 get special offsets here. Every other angle, including 0
                ' and 180, takes Case Else.
                Select Case RotationAngle
                    Case 270
                        FontX = FontX + (ShiftHorizontal + VBukRight)
                        ' FontY is an Integer, so the Single result is rounded. For example,
                        ' BuffHBY 50, ShiftV 4 and VBukLeft 20 give 50 - (4 + 6.667) = 39.333,
                        ' stored as 39.
                        FontY = FontY - (ShiftVertical + VBukLeft / 3)
                    Case 90
                        FontX = FontX + ShiftHorizontal
                        FontY = FontY - (ShiftVertical - VBukLeft / 3)
                    Case Else
                        FontX = FontX + ShiftHorizontal
                        FontY = FontY - ShiftVertical
                        ' This translation is appended to gObj before ApplyTextRotation runs. It
                        ' lasts until the ResetTransform after drawing.
                        gObj.TranslateTransform(0, -VBukRight / 3, Drawing.Drawing2D.MatrixOrder.Append)
                End Select
            Case 0
                Select Case RotationAngle
                    Case 270
                        FontX = FontX + ShiftHorizontal
                        FontY = FontY - (ShiftVertical + VBukLeft / 3)
                    Case 90
                        FontX = FontX + (ShiftHorizontal - VBukRight)
                        FontY = FontY - (ShiftVertical - VBukLeft / 3)
                    Case Else
                        FontX = FontX + ShiftHorizontal
                        FontY = FontY - ShiftVertical
                        ' Unlike mode 1, this fallback also pulls the text left by the full box
                        ' width.
                        gObj.TranslateTransform(-VBukLeft, -VBukRight / 3, Drawing.Drawing2D.MatrixOrder.Append)
                End Select
            Case 2
                ' At angle 0 the text moves left by a third of the width and up by the full
                ' height.
                If RotationAngle = 0 Then
                    FontX = FontX + (ShiftHorizontal - VBukLeft / 3)
                    FontY = FontY - (ShiftVertical + VBukRight)
                Else
                    If RotationAngle > 0 Then
                        ' For positive angles the offset is a vector of length VBukRight/3 steered
                        ' by 90 minus the angle. The Single products are rounded into the Integer
                        ' offsets.
                        NewTic1 = -VBukRight / 3 * PenGeometry.CosineDegrees(90 - RotationAngle)
                        NewTic2 = VBukRight / 3 * PenGeometry.SineDegrees(90 - RotationAngle)
                    Else
                        ' For negative angles RotatePoint produces the offsets instead, starting
                        ' from (VBukRight/3, VBukLeft) at 90 plus the angle.
                        ChartHelpers.RotatePoint(VBukRight / 3, VBukLeft, 90 + RotationAngle, NewTic1, NewTic2)
                    End If
                    FontX = FontX + (ShiftHorizontal + NewTic1)
                    FontY = FontY - (ShiftVertical + NewTic2)
                End If
            Case 3
                If RotationAngle = 0 Then
                    FontX = FontX + (ShiftHorizontal - VBukLeft / 3)
                    FontY = FontY - ShiftVertical
                Else
                    If RotationAngle < 0 Then
                        ' Negative angles rotate a purely vertical offset. Positive angles also
                        ' carry a horizontal component of half the height minus the width.
                        ChartHelpers.RotatePoint(0, VBukRight / 3, RotationAngle, NewTic1, NewTic2)
                    Else
                        ChartHelpers.RotatePoint(-VBukLeft + VBukRight / 2, VBukRight / 3, RotationAngle, NewTic1, NewTic2)
                    End If
                    FontX = FontX + (ShiftHorizontal + NewTic1)
                    FontY = FontY - (ShiftVertical + NewTic2)
                End If
        End Select

        PlotDrawingHelpers.ApplyTextRotation(gObj, FontX, FontY, NegativeRotationAngle)
        ' The layout box uses VBukLeft as its width and VBukRight as its height.
        Dim NewRect As New RectangleF(FontX, FontY, VBukLeft, VBukRight)
        gObj.DrawString(TextLineParams.Text, nFont, nBrush, NewRect, nStringFormat)

        ' Clears both the appended translation and the rotation, along with any transform gObj
        ' carried before this call.
        gObj.ResetTransform()

        nBrush.Dispose()
        nFont.Dispose()
        nStringFormat.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the text centred both horizontally and vertically on the given point. The caller owns
    ''' the brush and font, so only the format object is disposed here.
    ''' </summary>
    Public Sub DrawAlignedString(ByRef Brush As Brush, ByRef nFont As Font, ByRef PrintText As String _
                             , ByRef PositionX1 As Single, ByRef PositionY1 As Single _
                             , ByRef gObj As Graphics)

        Dim nStringFormat As StringFormat

        nStringFormat = New StringFormat
        nStringFormat.LineAlignment = StringAlignment.Center
        nStringFormat.Alignment = StringAlignment.Center
        gObj.DrawString(PrintText, nFont, Brush, PositionX1, PositionY1, nStringFormat)
        nStringFormat.Dispose()

    End Sub

    ''' <summary>
    ''' Despite the name, the point is the left edge of the text horizontally. It is centred only
    ''' vertically.
    ''' </summary>
    Public Sub DrawCenteredString(ByRef Brush As Brush, ByRef nFont As Font, ByRef PrintText As String _
                             , ByRef PositionX1 As Single, ByRef PositionY1 As Single _
                             , ByRef gObj As Graphics)

        Dim nStringFormat As StringFormat

        nStringFormat = New StringFormat
        nStringFormat.LineAlignment = StringAlignment.Center
        nStringFormat.Alignment = StringAlignment.Near
        gObj.DrawString(PrintText, nFont, Brush, PositionX1, PositionY1, nStringFormat)
        nStringFormat.Dispose()

    End Sub

    Friend Sub DrawMetaSeries(ByVal SeriesIndex As Integer, ByVal XData As Double(), ByVal YData As Double() _
                             , ByVal MetaParams As MetaType, ByRef Items As ItemSet)
        ' Forwards with 0 for all four values between the data arrays and MetaParams.
        DrawMetaSeriesRange(SeriesIndex, XData, YData, 0, 0, 0, 0, MetaParams, Items)
    End Sub

    Public Sub DrawRotatedText(ByVal TextLineParams As TextLineStructure, _
                                 ByVal LTaX As Integer, ByVal LTaRight As Integer, _
                                 ByVal BuffHBX As Integer, ByVal BuffHBRight As Integer, _
                                 ByVal LTaY As Integer, ByVal LineHeight As Integer, ByRef gObj As Graphics)
        Dim Font_Style As FontStyle
        Dim LabelPosX As Integer
        Dim LabelPosY As Integer
        Dim NewTextWidth As Single
        Dim AltTextWidth As Single
        Dim TextPosX As Single
        Dim TextWidth As Single
        Dim TextHeight As Single
        Dim nFont As Font
        Dim nStringFormat As StringFormat
        Dim nBrush As Brush

        ' No rotation is applied here. Only horizontal alignment comes from the layout arrays, so
        ' the vertical alignment keeps the StringFormat default.
        nStringFormat = New StringFormat
        nStringFormat.Alignment = TextLineParams.HortAlign(TextLineParams.LayType)
        Font_Style = FontStyle.Regular
        If TextLineParams.Font.Bold <> 0 Then Font_Style = Font_Style Or FontStyle.Bold
        If TextLineParams.Font.Italics <> 0 Then Font_Style = Font_Style Or FontStyle.Italic
        If TextLineParams.Font.Underline <> 0 Then Font_Style = Font_Style Or FontStyle.Underline
        nFont = New Font(TextLineParams.Font.FontName, TextLineParams.Font.Size, Font_Style)

        nBrush = New SolidBrush(Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(TextLineParams.Transparency), Color.FromArgb(TextLineParams.Color)))
        gObj.TextRenderingHint = GlobalState.TextRenderingMode
        LabelPosX = LTaX
        LabelPosY = LTaY
        LabelPosX = LabelPosX + TextLineParams.ShiftH(TextLineParams.LayType)
        LabelPosY = LabelPosY - TextLineParams.ShiftV(TextLineParams.LayType)
        ' MeasureTextLine supplies the text width and height. The height becomes the box height.
        MeasureTextLine(TextLineParams, TextWidth, TextHeight, gObj)
        NewTextWidth = System.Math.Abs(LTaX - LTaRight)
        AltTextWidth = System.Math.Abs(BuffHBX - BuffHBRight)
        ' When the label span is no wider than the measured text, drawing falls back to the
        ' buffer's x and width. For example, LTaX 10, LTaRight 60 and text width 70 give a span of
        ' 50, so the box starts at BuffHBX with width |BuffHBX - BuffHBRight|, and ShiftH is not
        ' applied in that case.
        If NewTextWidth <= TextWidth Then
            TextPosX = BuffHBX
            NewTextWidth = AltTextWidth
        Else
            TextPosX = LabelPosX
        End If

        Dim NewRectTemp2 As New RectangleF(TextPosX, LabelPosY, NewTextWidth, TextHeight)
        gObj.DrawString(TextLineParams.Text, nFont, nBrush, NewRectTemp2, nStringFormat)

        nBrush.Dispose()
        nFont.Dispose()
        nStringFormat.Dispose()
    End Sub

    Public Sub DrawTextLayout(ByVal TextLineParams As TextLineStructure, _
                                 ByVal BuffHBX As Integer, ByVal BuffHBY As Integer, _
                                 ByVal LineBottom As Integer, _
                                 ByVal RotationNormalDirFlag As Integer, ByRef gObj As Graphics)
        Dim Font_Style As FontStyle
        Dim nFont As Font
        Dim nBrush As Brush
        Dim nStringFormat As StringFormat
        Dim RotationAngle As Integer
        Dim NegativeRotationAngle As Integer
        Dim Temp1 As Single
        Dim Temp2 As Single
        Dim Temp3 As Integer
        Dim Temp4 As Integer
        Dim NewRect As Drawing.RectangleF
        Dim PrintText As String
        Dim CounterVar1 As Integer
        Dim CounterVar2 As Integer
        Dim Measurement As SizeF
        Dim NewSizeF As RectangleF

        nStringFormat = New StringFormat

        Font_Style = FontStyle.Regular
        If TextLineParams.Font.Bold <> 0 Then Font_Style = Font_Style Or FontStyle.Bold
        If TextLineParams.Font.Italics <> 0 Then Font_Style = Font_Style Or FontStyle.Italic
        If TextLineParams.Font.Underline <> 0 Then Font_Style = Font_Style Or FontStyle.Underline

        nFont = New Font(TextLineParams.Font.FontName, TextLineParams.Font.Size, Font_Style)
        nBrush = New SolidBrush(Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(TextLineParams.Transparency), Color.FromArgb(TextLineParams.Color)))
        gObj.TextRenderingHint = GlobalState.TextRenderingMode

        Temp3 = BuffHBX
        Temp4 = BuffHBY
        ' The box width is the measured line height and its height is the vertical span from
        ' BuffHBY to LineBottom, since this routine lays text out vertically.
        Temp1 = MeasureTextLineHeight(0, TextLineParams, gObj)
        Temp2 = System.Math.Abs(BuffHBY - LineBottom)
        Temp3 = Temp3 + TextLineParams.ShiftH(TextLineParams.LayType)
        Temp4 = Temp4 - TextLineParams.ShiftV(TextLineParams.LayType)
        NewSizeF = New RectangleF(Temp3, Temp4, Temp1, Temp2)

        ' Flag 0 and flag 1 share the layout codes but differ in which edge the text hugs. Any
        ' other flag draws nothing, though the objects are still disposed.
        If RotationNormalDirFlag = 0 Then

            RotationAngle = TextLineParams.Rotation(TextLineParams.LayType)
            ' Code 4 is drawn as layout 0 under flag 0. Codes outside 0–4 draw nothing.
            If RotationAngle = 4 Then
                NegativeRotationAngle = 0
            Else
                NegativeRotationAngle = TextLineParams.Rotation(TextLineParams.LayType)
            End If

            Select Case NegativeRotationAngle
                Case 0
                    nStringFormat.FormatFlags = StringFormatFlags.DirectionVertical
                    ' Maps the stored alignment with Near and Far swapped (0 to Far, 2 to Near),
                    ' so the alignment still reads as expected in vertical direction.
                    Select Case TextLineParams.HortAlign(TextLineParams.LayType)
                        Case 2
                            nStringFormat.Alignment = StringAlignment.Near
                        Case 0
                            nStringFormat.Alignment = StringAlignment.Far
                        Case 1
                            nStringFormat.Alignment = StringAlignment.Center
                    End Select
                    nStringFormat.LineAlignment = StringAlignment.Far

                    ' After this rotation call with angle 0, the translation below is appended by
                    ' the box's own width and height.
                    PlotDrawingHelpers.ApplyTextRotation(gObj, Temp3, Temp4, 0)

                    gObj.TranslateTransform(Temp1, Temp2, Drawing.Drawing2D.MatrixOrder.Append)

                    gObj.DrawString(TextLineParams.Text, nFont, nBrush, NewSizeF, nStringFormat)

                Case 1

                    PrintText = ""

                    CounterVar1 = TextLineParams.Text.Length - 1
                    For CounterVar2 = 0 To CounterVar1
                        PrintText = PrintText & TextLineParams.Text.Substring(CounterVar2, 1)
                        If CounterVar2 < CounterVar1 Then PrintText = PrintText & vbCrLf
                    Next

                    ' Here the stored horizontal alignment drives the line alignment, because the
                    ' stacked text runs down the box.
                    nStringFormat.LineAlignment = TextLineParams.HortAlign(TextLineParams.LayType)
                    nStringFormat.Alignment = StringAlignment.Center
                    gObj.DrawString(PrintText, nFont, nBrush, NewSizeF, nStringFormat)
                    PrintText = ""

                Case 2
                    ' Vertical direction passes the stored alignment through unswapped. It hugs
                    ' the near edge under flag 0 and the far edge under flag 1, the opposite of
                    ' layout 0.
                    nStringFormat.FormatFlags = StringFormatFlags.DirectionVertical
                    nStringFormat.Alignment = TextLineParams.HortAlign(TextLineParams.LayType)
                    nStringFormat.LineAlignment = StringAlignment.Near

                    gObj.DrawString(TextLineParams.Text, nFont, nBrush, NewSizeF, nStringFormat)
                Case 3
                    nStringFormat.LineAlignment = StringAlignment.Far
                    ' Layout 3 draws horizontally in a box sized to the measured string. Its y
                    ' comes from VertPosition minus ShiftV instead of BuffHBY.
                    Measurement = gObj.MeasureString(TextLineParams.Text, nFont)
                    Temp4 = TextLineParams.VertPosition(TextLineParams.LayType) - TextLineParams.ShiftV(TextLineParams.LayType)
                    NewRect = New RectangleF(Temp3, Temp4, Measurement.Width, Measurement.Height)
                    gObj.DrawString(TextLineParams.Text, nFont, nBrush, NewRect, nStringFormat)

            End Select
        ElseIf RotationNormalDirFlag = 1 Then

            RotationAngle = TextLineParams.Rotation(TextLineParams.LayType)
            If RotationAngle = 4 Then
                ' Under flag 1, code 4 is drawn as layout 2 instead of layout 0.
                NegativeRotationAngle = 2
            Else
                NegativeRotationAngle = TextLineParams.Rotation(TextLineParams.LayType)
            End If

            Select Case NegativeRotationAngle
                Case 0
                    nStringFormat.FormatFlags = StringFormatFlags.DirectionVertical
                    Select Case TextLineParams.HortAlign(TextLineParams.LayType)
                        Case 2
                            nStringFormat.Alignment = StringAlignment.Near
                        Case 0
                            nStringFormat.Alignment = StringAlignment.Far
                        Case 1
                            nStringFormat.Alignment = StringAlignment.Center
                    End Select
                    nStringFormat.LineAlignment = StringAlignment.Near

                    PlotDrawingHelpers.ApplyTextRotation(gObj, Temp3, Temp4, 0)

                    gObj.TranslateTransform(Temp1, Temp2, Drawing.Drawing2D.MatrixOrder.Append)

                    gObj.DrawString(TextLineParams.Text, nFont, nBrush, NewSizeF, nStringFormat)
                Case 1
                    nStringFormat.LineAlignment = TextLineParams.HortAlign(TextLineParams.LayType)
                    nStringFormat.Alignment = StringAlignment.Center
                    PrintText = ""
                    CounterVar1 = TextLineParams.Text.Length - 1
                    For CounterVar2 = 0 To CounterVar1
                        PrintText = PrintText & TextLineParams.Text.Substring(CounterVar2, 1)
                        If CounterVar2 < CounterVar1 Then PrintText = PrintText & vbCrLf
                    Next
                    gObj.DrawString(PrintText, nFont, nBrush, NewSizeF, nStringFormat)
                    PrintText = ""
                Case 2
                    nStringFormat.FormatFlags = StringFormatFlags.DirectionVertical
                    nStringFormat.Alignment = TextLineParams.HortAlign(TextLineParams.LayType)
                    nStringFormat.LineAlignment = StringAlignment.Far

                    gObj.DrawString(TextLineParams.Text, nFont, nBrush, NewSizeF, nStringFormat)
                Case 3
                    ' Unlike flag 0, this branch leaves LineAlignment at the StringFormat default.
                    Measurement = gObj.MeasureString(TextLineParams.Text, nFont)
                    Temp4 = TextLineParams.VertPosition(TextLineParams.LayType) - TextLineParams.ShiftV(TextLineParams.LayType)
                    NewRect = New RectangleF(Temp3, Temp4, Measurement.Width, Measurement.Height)
                    gObj.DrawString(TextLineParams.Text, nFont, nBrush, NewRect, nStringFormat)
            End Select
        End If
        ' Clears the transform from layout 0 and any transform the caller had, then releases the
        ' objects created above.
        gObj.ResetTransform()
        nBrush.Dispose()
        nFont.Dispose()
        nStringFormat.Dispose()

    End Sub

    Public Sub ApplyFontType(ByRef FontParams As FontType, ByRef FontIndex As Integer)
    End Sub
End Module
