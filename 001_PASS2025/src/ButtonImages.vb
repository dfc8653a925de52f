' Builds small GDI+ images and brushes for chart-formatting controls: line and label previews,
' drop-down and split-button glyphs, and a three-line axis preview. It also provides a segment
' intersection test and helpers for fill and line formats. Each drawing routine creates a Pen and
' a Bitmap, draws lines on the bitmap through a Graphics, gives the bitmap to the caller or a
' control, and then disposes the pen and graphics. Pen appearance comes from ApplyLinePenStyle,
' ApplyPenStyle or ChartRenderer.BuildArrowLinePen. Pixel offsets pass through
' MeasureHelper.ScaleX/ScaleY, and most sizes and offsets are read from ConstantTable2, so
' changing a table entry moves every routine that reads it.
Option Strict Off
Option Explicit On

Partial Module ButtonImages
    ''' <summary>
    ''' Tests whether segment (x1,y1)-(x2,y2) meets segment (x3,y3)-(x4,y4). It returns a flag in
    ''' intersects and the crossing point of the two infinite lines in crossX/crossY. The point is
    ''' filled in even when the flag ends up cleared, so callers must check intersects before using
    ''' it.
    ''' </summary>
    Public Sub ClipSegmentBounds(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer,
     ByVal x3 As Integer, ByVal y3 As Integer, ByVal x4 As Integer, ByVal y4 As Integer,
     ByRef intersects As Integer, ByRef crossX As Double, ByRef crossY As Double)
        'Determine if lines/segments intersect
        Dim a1 As Double
        Dim b1 As Double
        Dim c1 As Double
        Dim a2 As Double
        Dim b2 As Double
        Dim c2 As Double
        Dim det As Double
        ' Each line is written as a*x + b*y = c. The a, b and c terms are computed in Double, so
        ' the products below do not overflow Integer.
        a1 = y2 - y1
        b1 = x1 - x2
        c1 = a1 * x1 + b1 * y1
        a2 = y4 - y3
        b2 = x3 - x4
        c2 = a2 * x3 + b2 * y3
        ' When det equals ConstantKeyValue(5), the lines are treated as parallel or coincident,
        ' and the Else branch runs instead of dividing by det.
        det = a1 * b2 - a2 * b1
        If det <> ConstantTable2.ConstantKeyValue(5) Then
            intersects = ConstantTable2.ConstantHashValue(1)
            ' Cramer's rule example for (0,0)-(4,4) and (0,4)-(4,0): a1=4, b1=-4, c1=0, a2=-4,
            ' b2=-4, c2=-16 and det=-32, so crossX=(0-64)/-32=2 and crossY=(-64-0)/-32=2.
            crossX = (b2 * c1 - b1 * c2) / det
            crossY = (a1 * c2 - a2 * c1) / det
            ' The eight checks compare the crossing against MinOfTwoInts and MaxIntValue of each
            ' endpoint pair on both segments. Any single failure overwrites the flag with
            ' ConstantHashValue(0), and later checks can never set it back.
            If NumericHelpers.MinOfTwoInts(x1, x2) > crossX Then intersects = ConstantTable2.ConstantHashValue(0)
            If crossX > NumericHelpers.MaxIntValue(x1, x2) Then intersects = ConstantTable2.ConstantHashValue(0)
            If NumericHelpers.MinOfTwoInts(y1, y2) > crossY Then intersects = ConstantTable2.ConstantHashValue(0)
            If crossY > NumericHelpers.MaxIntValue(y1, y2) Then intersects = ConstantTable2.ConstantHashValue(0)
            If NumericHelpers.MinOfTwoInts(x3, x4) > crossX Then intersects = ConstantTable2.ConstantHashValue(0)
            If crossX > NumericHelpers.MaxIntValue(x3, x4) Then intersects = ConstantTable2.ConstantHashValue(0)
            If NumericHelpers.MinOfTwoInts(y3, y4) > crossY Then intersects = ConstantTable2.ConstantHashValue(0)
            If crossY > NumericHelpers.MaxIntValue(y3, y4) Then intersects = ConstantTable2.ConstantHashValue(0)
        Else
            intersects = ConstantTable2.ConstantHashValue(0)
            crossX = ConstantTable2.ConstantKeyValue(5)
            crossY = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub

    ''' <summary>
    ''' Builds the brush for a fill. Color-bar fills ignore alpha and extent and accept only brush
    ''' types 1 and 2; any other type leaves brush as the caller passed it. Other fills apply alpha
    ''' to solid colours, choose a gradient routine by GradientType, and fall back to a solid Blue
    ''' brush with alpha ConstantHashValue(0).
    ''' </summary>
    Public Sub CreateFillBrush(ByVal alpha As Integer, ByVal extent As Integer, ByRef fill As ChartModel.FillStructure, ByRef brush As Brush)
        Dim savedAngle As Single
        If fill.IsColorBar Then
            Select Case fill.BrushType
                Case 1
                    brush = New SolidBrush(fill.SolidColor)
                Case 2
                    ' fill is ByRef, so the caller's Angle really changes for the duration of
                    ' CreateGradientBrush. Restoring it afterwards keeps the caller's structure as
                    ' it was.
                    savedAngle = fill.Angle
                    fill.Angle = ConstantTable2.ConstantSingleValue(15)
                    CreateGradientBrush(fill, brush)
                    fill.Angle = savedAngle
            End Select
        Else
            Select Case fill.BrushType
                Case ConstantTable2.ConstantHashValue(1)
                    brush = New SolidBrush(Color.FromArgb(alpha, fill.SolidColor))
                Case ConstantTable2.ConstantHashValue(2)
                    If fill.GradientType = 0 Then
                        DrawGradientBrush(alpha, fill, brush)
                    Else
                        CreateGradientFillBrush(alpha, extent, fill, brush)
                    End If
                Case Else
                    brush = New SolidBrush(Color.FromArgb(ConstantTable2.ConstantHashValue(0), Color.Blue))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as CreateFillBrush, except that alpha is derived from transparency and the
    ''' fallback colour is Green.
    ''' </summary>
    Public Sub CreateFillBrushWithAlpha(ByVal extent As Integer, ByRef fill As ChartModel.FillStructure, ByVal transparency As Integer, ByRef brush As Brush)
        Dim savedAngle As Single
        Dim alpha As Integer

        ' Alpha falls linearly as transparency rises and is rounded by CInt. Color.FromArgb
        ' rejects values outside 0 to 255, so transparency must map into that range.
        alpha = CInt(ConstantTable2.ConstantKeyValue(270) - transparency * ConstantTable2.ConstantKeyValue(271))

        If fill.IsColorBar Then
            Select Case fill.BrushType
                Case 1
                    brush = New SolidBrush(fill.SolidColor)
                Case 2
                    savedAngle = fill.Angle
                    fill.Angle = ConstantTable2.ConstantSingleValue(15)
                    CreateGradientBrush(fill, brush)
                    fill.Angle = savedAngle
            End Select
        Else
            Select Case fill.BrushType
                Case ConstantTable2.ConstantHashValue(1)
                    brush = New SolidBrush(Color.FromArgb(alpha, fill.SolidColor))
                Case ConstantTable2.ConstantHashValue(2)
                    If fill.GradientType = 0 Then
                        DrawGradientBrush(alpha, fill, brush)
                    Else
                        CreateGradientFillBrush(alpha, extent, fill, brush)
                    End If
                Case Else
                    brush = New SolidBrush(Color.FromArgb(ConstantTable2.ConstantHashValue(0), Color.Green))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Converts the checkbox state into ConstantHashValue(1) when checked and ConstantHashValue(0)
    ''' otherwise.
    ''' </summary>
    Public Sub ReadCheckState(ByRef check As CheckBox, ByRef value As Integer)
        If check.Checked Then
            value = ConstantTable2.ConstantHashValue(1)
        Else
            value = ConstantTable2.ConstantHashValue(0)
        End If
    End Sub

    Public Sub ApplyLineFormat(ByRef lineFormat As ChartModel.LineFormatStructure, ByRef fill As ChartModel.FillStructure, ByRef lineStyle As ChartModel.LineStyleStructure, ByVal transparency As Integer)
        'Updates LineFormatStructure
        lineFormat.Fill = WindowHelpers.DeepCopy(fill)
        lineFormat.Style = WindowHelpers.DeepCopy(lineStyle)
        lineFormat.Transparency = transparency
        lineFormat.FillType = ConstantTable2.ConstantHashValue(0)
        lineFormat.WidthType = ConstantTable2.ConstantHashValue(0)
        lineFormat.StyleType = ConstantTable2.ConstantHashValue(0)
        lineFormat.TransparencyType = ConstantTable2.ConstantHashValue(0)
    End Sub

    ''' <summary>
    ''' Draws a one-line preview of lineType into a new bitmap, which is returned through image. The
    ''' caller owns the bitmap, while the pen and graphics are disposed here.
    ''' </summary>
    Public Sub RenderLinePreview(ByVal lineType As Integer, ByVal compact As Boolean, ByVal width As Integer, ByVal height As Integer, ByRef image As Image)
        Dim pen As Pen
        Dim bmp As Bitmap
        Dim g As Graphics
        Dim startX As Integer
        Dim endX As Integer
        Dim lineY As Integer
        Dim inset As Integer

        pen = New Pen(Color.Black)
        ' The bitmap is ConstantHashValue(2) smaller than width and height in each direction, so
        ' both sizes must exceed that amount or the Bitmap constructor throws.
        bmp = New Bitmap(width - ConstantTable2.ConstantHashValue(2), height - ConstantTable2.ConstantHashValue(2))
        g = Graphics.FromImage(bmp)
        pen.Width = ConstantTable2.ConstantSingleValue(0)
        ApplyLinePenStyle(ConstantTable2.ConstantHashValue(1), lineType, pen)
        g.SmoothingMode = CType(ConstantTable2.ConstantHashValue(7), Drawing2D.SmoothingMode)

        If Not compact Then
            ' Compact and full layouts differ only in the vertical offset of the line and its
            ' start and end x positions.
            lineY = CInt(height / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(51))
            startX = ConstantTable2.ConstantHashValue(15)
            ' endX is already scaled here. startX is scaled later, inside the DrawLine call.
            endX = width - MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0))
        Else
            lineY = CInt(height / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(0))
            startX = ConstantTable2.ConstantHashValue(3)
            endX = width - MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0))
        End If

        ' Line types are rebased by ConstantHashValue(26), and rebased values five apart share a
        ' case (17/22, 18/23, 19/24, 4/9, and so on). That gives paired types the same right-hand
        ' inset.
        Select Case lineType - ConstantTable2.ConstantHashValue(26)
            Case 17, 22
                inset = ConstantTable2.ConstantHashValue(8)
            Case 18, 23
                inset = ConstantTable2.ConstantHashValue(6)
            Case 19, 24
                inset = ConstantTable2.ConstantHashValue(24)
            Case 4, 9
                inset = ConstantTable2.ConstantHashValue(1)
            Case 2, 3, 7, 8
                inset = ConstantTable2.ConstantHashValue(0)
            Case 0, 1, 5, 6
                inset = ConstantTable2.ConstantHashValue(0)
            Case Else
                inset = ConstantTable2.ConstantHashValue(7)
        End Select

        ' The inset is scaled to screen units before it is subtracted from the already-scaled
        ' endX, so both ends of the subtraction are in the same units.
        inset = MeasureHelper.ScaleX(inset, ConstantTable2.ConstantHashValue(0))

        g.DrawLine(pen, MeasureHelper.ScaleX(startX, ConstantTable2.ConstantHashValue(0)), lineY, endX - inset, lineY)
        image = bmp
        g.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the image slots of a split button's drop-down list. Mode 0 also styles the button,
    ''' configures its window and draws the first item group. Other modes only scale the cell size.
    ''' The second and third groups are drawn when HasLayoutOption allows them.
    ''' </summary>
    Public Sub PaintSplitButton(ByVal mode As Integer, ByRef button As GALVITRO2.SplitButton)
        Dim cellHeight As Integer
        Dim cellWidth As Integer
        Dim lastIndex As Integer
        Dim index As Integer
        Dim secondIndex As Integer
        Dim thirdIndex As Integer

        cellHeight = ConstantTable2.ConstantHashValue(20)
        ' Cells start square. ScaleY and ScaleX are applied separately below, so after scaling the
        ' width and height can differ.
        cellWidth = cellHeight

        If mode = 0 Then
            ApplySplitButtonStyle(button)
            ' ConfigureWindow receives the unscaled cell size plus ConstantHashValue(1), because
            ' scaling happens only after this call. Moving the scaling earlier would change what
            ' the window receives.
            ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(4),
                StringTable.GetString(3127439), StringTable.GetString(3127548), StringTable.GetString(3127928),
                cellHeight + ConstantTable2.ConstantHashValue(1), cellWidth + ConstantTable2.ConstantHashValue(1),
                ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6),
                CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), ConstantTable2.ConstantHashValue(0),
                CType(ConstantTable2.ConstantHashValue(1), FontStyle), CType(ConstantTable2.ConstantHashValue(1), FontStyle))
            cellHeight = MeasureHelper.ScaleY(cellHeight, ConstantTable2.ConstantHashValue(0))
            cellWidth = MeasureHelper.ScaleX(cellWidth, ConstantTable2.ConstantHashValue(0))
            lastIndex = GlobalState.ButtonLayout.FirstGroupCount
            ' Image slots are laid out one group after another: first group at 1..FirstGroupCount,
            ' second after that, and third after both. If the lower bound exceeds a count, that
            ' loop simply does not run.
            For index = ConstantTable2.ConstantHashValue(1) To lastIndex
                DrawStateImage(ConstantTable2.ConstantHashValue(1), cellWidth, cellHeight, Color.LightGray, GlobalState.ButtonLayout.FirstGroupItems(index), button.DDWT.B(index).Image)
            Next index
        Else
            cellHeight = MeasureHelper.ScaleY(cellHeight, ConstantTable2.ConstantHashValue(0))
            cellWidth = MeasureHelper.ScaleX(cellWidth, ConstantTable2.ConstantHashValue(0))
        End If

        If HasLayoutOption(mode, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2)) Then
            For secondIndex = ConstantTable2.ConstantHashValue(1) To GlobalState.ButtonLayout.SecondGroupCount
                ' The second group's slots are offset by FirstGroupCount even in modes that skip
                ' drawing the first group, so those slots keep whatever image they already had.
                DrawStateImage(ConstantTable2.ConstantHashValue(1), cellWidth, cellHeight, Color.LightGray, GlobalState.ButtonLayout.SecondGroupItems(secondIndex),
                    button.DDWT.B(GlobalState.ButtonLayout.FirstGroupCount + secondIndex).Image)
            Next secondIndex
        End If

        If HasLayoutOption(mode, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1)) Then
            For thirdIndex = ConstantTable2.ConstantHashValue(1) To GlobalState.ButtonLayout.ThirdGroupCount
                DrawStateImage(ConstantTable2.ConstantHashValue(1), cellWidth, cellHeight, Color.LightGray, GlobalState.ButtonLayout.ThirdGroupItems(thirdIndex),
                    button.DDWT.B(GlobalState.ButtonLayout.FirstGroupCount + GlobalState.ButtonLayout.SecondGroupCount + thirdIndex).Image)
            Next thirdIndex
        End If
    End Sub

    ''' <summary>
    ''' Draws a horizontal line styled by ApplyPenStyle across a bitmap the size of the button and
    ''' makes that bitmap the button's Image.
    ''' </summary>
    Public Sub PaintDropDownButton(ByVal style As Integer, ByRef button As GALVITRO2.DropDownButton)
        Dim pen As Pen
        Dim bmp As Bitmap
        Dim lineY As Single

        ' The line's vertical position is the button height divided by ConstantKeyValue(8),
        ' computed once and used for both ends so the line stays level.
        lineY = CSng(CType(button, Control).Height / ConstantTable2.ConstantKeyValue(8))

        pen = New Pen(Color.Black)
        pen.Width = ConstantTable2.ConstantSingleValue(3)
        ApplyPenStyle(style, pen)
        bmp = New Bitmap(CType(button, Control).Width, CType(button, Control).Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.SmoothingMode = CType(ConstantTable2.ConstantHashValue(7), Drawing2D.SmoothingMode)
        ' The line runs from a scaled left inset to the button width minus a scaled right inset. A
        ' button narrower than both insets together draws the line backwards.
        g.DrawLine(pen, CSng(MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(67), ConstantTable2.ConstantHashValue(0))), lineY,
            CSng(CType(button, Control).Width - MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(0))), lineY)
        button.Image = bmp
        ' The pen and graphics are released once drawing is done; the bitmap stays with the button.
        g.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Draws a single horizontal styled line on a fixed-size bitmap whose dimensions are scaled
    ''' constants, and returns it through image.
    ''' </summary>
    Public Sub CreateArrowImage(ByVal style As Integer, ByRef image As Image)
        Dim pen As Pen
        pen = New Pen(Color.Black)

        Dim bmp As Bitmap

        pen.Width = ConstantTable2.ConstantSingleValue(3)
        ApplyPenStyle(style, pen)
        bmp = New Bitmap(MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(0)), MeasureHelper.ScaleY(ConstantTable2.ConstantHashValue(120), ConstantTable2.ConstantHashValue(0)))
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.SmoothingMode = CType(ConstantTable2.ConstantHashValue(7), Drawing2D.SmoothingMode)
        g.DrawLine(pen, MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(0)), MeasureHelper.ScaleY(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(0)),
            MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(0)), MeasureHelper.ScaleY(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(0)))
        image = bmp
        g.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Works like RenderLinePreview, but its pen setup passes ConstantHashValue(0) to
    ''' ApplyLinePenStyle. It also shifts the start of the line instead of the end.
    ''' </summary>
    Public Sub RenderLabelPreview(ByVal lineType As Integer, ByVal compact As Boolean, ByVal width As Integer, ByVal height As Integer, ByRef image As Image)
        Dim pen As Pen
        pen = New Pen(Color.Black)
        Dim bmp As Bitmap
        Dim g As Graphics
        Dim endX As Integer
        Dim startX As Integer
        Dim lineY As Integer
        Dim offset As Integer

        bmp = New Bitmap(width - ConstantTable2.ConstantHashValue(2), height - ConstantTable2.ConstantHashValue(2))
        g = Graphics.FromImage(bmp)

        If Not compact Then
            endX = width - MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(0))
            startX = ConstantTable2.ConstantHashValue(12)
            lineY = CInt(height / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(51))
        Else
            endX = width - MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(0))
            startX = ConstantTable2.ConstantHashValue(4)
            lineY = CInt(height / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(0))
        End If

        pen.Width = ConstantTable2.ConstantSingleValue(0)
        ApplyLinePenStyle(ConstantTable2.ConstantHashValue(0), lineType, pen)
        g.SmoothingMode = CType(ConstantTable2.ConstantHashValue(7), Drawing2D.SmoothingMode)

        ' Uses the same rebased line-type pairs as RenderLinePreview, with a different value
        ' table. Here the chosen offset moves the left end of the line.
        Select Case lineType - ConstantTable2.ConstantHashValue(26)
            Case 0, 1, 5, 6
                offset = ConstantTable2.ConstantHashValue(1)
            Case 2, 3, 7, 8
                offset = ConstantTable2.ConstantHashValue(1)
            Case 4, 9
                offset = ConstantTable2.ConstantHashValue(1)
            Case 17, 22
                offset = ConstantTable2.ConstantHashValue(7)
            Case 18, 23
                offset = ConstantTable2.ConstantHashValue(15)
            Case 19, 24
                offset = ConstantTable2.ConstantHashValue(8)
            Case Else
                offset = ConstantTable2.ConstantHashValue(2)
        End Select

        ' offset and startX are added before scaling, so they are scaled together. For example, a
        ' start of 4 plus an offset of 7 is scaled as 11.
        g.DrawLine(pen, MeasureHelper.ScaleX(offset + startX, ConstantTable2.ConstantHashValue(0)), lineY, endX, lineY)
        image = bmp
        g.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Draws a left axis, a bottom axis and an inset diagonal into a bitmap and sets it as
    ''' box.Image. Each line takes its pen styling from its own line group through
    ''' BuildArrowLinePen.
    ''' </summary>
    Public Sub RenderLineChart(ByRef box As PictureBox, ByVal lineGroups As ChartModel.LineGroupsStructure,
           ByRef symbolGroups As ChartModel.SymbolGroupsStructure)
        Dim plotWidth As Single
        Dim plotHeight As Single
        Dim margin As Single
        Dim points As ChartModel.LinePointsStructure
        Dim pen As Pen
        Dim bmp As Bitmap
        Dim leftX As Single
        Dim rightX As Single
        Dim topY As Single
        Dim bottomY As Single
        Dim offset As Integer

        plotWidth = box.Width - MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(0))
        plotHeight = box.Height - MeasureHelper.ScaleY(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(0))
        ' One margin, derived from the width alone, is used on all four sides. A tall, narrow box
        ' therefore gets the same vertical margin as its horizontal one.
        margin = plotWidth / ConstantTable2.ConstantSingleValue(42)
        ' The starting pen width is group 0's style width, raised by MaxIntValue to at least
        ' ConstantHashValue(1). BuildArrowLinePen may change it for each line.
        pen = New Pen(Color.Black, CSng(NumericHelpers.MaxIntValue(lineGroups.Group(ConstantTable2.ConstantHashValue(0)).Style.Width, ConstantTable2.ConstantHashValue(1))))
        ' CInt rounds the plot size. The box must be larger than the scaled border, otherwise the
        ' Bitmap constructor throws for a non-positive size.
        bmp = New Bitmap(CInt(plotWidth), CInt(plotHeight))

        Using g As Graphics = Graphics.FromImage(bmp)
            g.SmoothingMode = CType(ConstantTable2.ConstantHashValue(7), Drawing2D.SmoothingMode)

            leftX = margin
            rightX = plotWidth - margin
            topY = margin
            bottomY = plotHeight - margin
            ' The B* bounds describe the whole plot area and are set once. The X/Y fields are
            ' rewritten before each line, because BuildArrowLinePen reads them for that line.
            points.BX1 = ConstantTable2.ConstantSingleValue(15)
            points.BY1 = ConstantTable2.ConstantSingleValue(15)
            points.BX2 = plotWidth
            points.BY2 = plotHeight

            points.X1 = leftX
            points.X2 = leftX
            points.Y1 = bottomY
            points.Y2 = topY
            ' One pen is reused for all three lines. Each BuildArrowLinePen call must set the pen for
            ' its group before the following DrawLine.
            ChartRenderer.BuildArrowLinePen(ConstantTable2.ConstantHashValue(1), lineGroups, points, pen, symbolGroups)
            ' The vertical axis uses line group ConstantHashValue(1), and the horizontal axis
            ' below uses group ConstantHashValue(0).
            g.DrawLine(pen, leftX, bottomY, leftX, topY)

            points.X1 = leftX
            points.X2 = rightX
            points.Y1 = bottomY
            points.Y2 = bottomY
            ChartRenderer.BuildArrowLinePen(ConstantTable2.ConstantHashValue(0), lineGroups, points, pen, symbolGroups)
            g.DrawLine(pen, leftX, bottomY, rightX, bottomY)

            ' Pulls the diagonal inward from the axes on every side. For example, with leftX 10,
            ' rightX 90 and an offset of 5, it runs from x 15 to x 85.
            offset = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(67), ConstantTable2.ConstantHashValue(0))
            leftX += offset
            rightX -= offset
            bottomY -= offset
            topY += offset
            points.X1 = leftX
            points.X2 = rightX
            points.Y1 = bottomY
            points.Y2 = topY
            ChartRenderer.BuildArrowLinePen(ConstantTable2.ConstantHashValue(2), lineGroups, points, pen, symbolGroups)
            ' The diagonal runs from bottom-left to top-right using line group
            ' ConstantHashValue(2).
            g.DrawLine(pen, leftX, bottomY, rightX, topY)
        End Using

        box.Image = bmp

        ' The Using block has already disposed the graphics, but the pen was created outside it
        ' and is released here. The bitmap stays with the PictureBox.
        pen.Dispose()
    End Sub
End Module
