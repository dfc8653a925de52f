Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' Helpers of the scatter plot and histogram windows (ChartModel types): the axis transforms, the
''' text placement, the symbol previews, the plot pipeline (RunPlotWorker, BuildPlotData, RenderPlot)
''' and the setters that hand a settings dialog's edits back to the plot window that opened it.
''' The GS plot window has the same setters for the ChartRenderer types in PlotStyleSetters.
''' </summary>
Module PlotDrawingHelpers

#Region "Plot data shared with the worker"

    ''' <summary>
    ''' The points of the plot being drawn, from index 1 (slot 0 unused). ScatterPlotInType carries
    ''' only the input parameters, so RunPlotWorker and BuildPlotData keep the points here and
    ''' RenderPlot takes a copy of them under the lock before it draws.
    ''' </summary>
    Private _plotPoints() As ChartModel.PlotArrayType
    Private ReadOnly _plotLock As New Object

    ''' <summary>The input parameters the last displayed plot used (see ApplyInParams).</summary>
    Friend LastInParams As ChartModel.SpInParmsType

    ''' <summary>
    ''' The regression-estimation choices of LineEstimationFrm as ApplyScatterPlotRange last
    ''' received them.
    ''' </summary>
    Friend Structure LineEstimationSettings
        Public Method As Integer
        Public Secondary As Integer
        Public Input As Integer
        Public DataIndex As Integer
        Public Rate As Double
    End Structure
    Friend LineEstimation As LineEstimationSettings

    Private Sub StorePlotPoints(ByVal points() As ChartModel.PlotArrayType)
        SyncLock _plotLock
            _plotPoints = points
        End SyncLock
    End Sub

    Friend Function CopyPlotPoints() As ChartModel.PlotArrayType()
        SyncLock _plotLock
            If _plotPoints Is Nothing Then
                Dim empty(0) As ChartModel.PlotArrayType
                Return empty
            End If
            Return CType(_plotPoints.Clone(), ChartModel.PlotArrayType())
        End SyncLock
    End Function

#End Region

#Region "Axis transforms"

    ''' <summary>
    ''' A data value in axis units: on a log axis (Scale 2 or more) its logarithm in base
    ''' logBaseId + 2, the same base ComputeTickBounds and BoundaryCalculator use; on a linear axis
    ''' the value itself. A non-positive value on a log axis gives ConstantKeyValue(9), the value
    ''' the drawing code skips.
    ''' </summary>
    Public Function ProcVarStandardX(ByVal value As Double, ByVal scale As Integer, ByVal logBaseId As Integer) As Double
        If scale <= ConstantTable2.ConstantHashValue(1) Then Return value
        Return NumericHelpers.LogBaseSafe(value, CDbl(logBaseId + ConstantTable2.ConstantHashValue(2)))
    End Function

    ''' <summary>Same transform as ProcVarStandardX; the scatter drawing code calls it by this name.</summary>
    Public Function TransformAxisValue(ByVal value As Double, ByVal scale As Integer, ByVal logBaseId As Integer) As Double
        Return ProcVarStandardX(value, scale, logBaseId)
    End Function

    ''' <summary>
    ''' Transforms one coordinate of a 3D point. ok is False for a missing value, for a value
    ''' outside a limit the user set (MinPlot, MaxPlot; ChartRenderer.NullValue means unset) and
    ''' for a non-positive value on a log axis; result then holds the last transformed value.
    ''' The 3D axes carry no log base here, so a log axis uses base 10.
    ''' </summary>
    Public Sub TransformValue(ByVal value As Object, ByVal scale As Integer, ByVal minPlot As Double, ByVal maxPlot As Double, ByRef result As Double, ByRef ok As Boolean)
        ok = False
        If value Is Nothing OrElse IsDBNull(value) OrElse Not IsNumeric(value) Then Exit Sub
        Dim v As Double = CDbl(value)
        If minPlot <> ChartRenderer.NullValue AndAlso v < minPlot Then Exit Sub
        If maxPlot <> ChartRenderer.NullValue AndAlso v > maxPlot Then Exit Sub
        If scale > ConstantTable2.ConstantHashValue(1) Then
            If v <= 0 Then Exit Sub
            result = Math.Log10(v)
        Else
            result = v
        End If
        ok = True
    End Sub

    ''' <summary>
    ''' Each axis of a pair records the other's scale and log base (the ChartModel counterpart of
    ''' BoundaryCalculator.SwapOppositeAxisScale). Neither axis's own Scale or LogBaseId changes.
    ''' </summary>
    Public Sub CopyOppositeAxis(ByRef axis As ChartModel.AxisParmsType, ByRef oppositeAxis As ChartModel.AxisParmsType)
        axis.ScaleOpposite = oppositeAxis.Scale
        oppositeAxis.ScaleOpposite = axis.Scale
        axis.LogBaseIdOpposite = oppositeAxis.LogBaseId
        oppositeAxis.LogBaseIdOpposite = axis.LogBaseId
    End Sub

    ''' <summary>
    ''' Sets the rounded data range of an axis pair from the transformed data range. A linear axis
    ''' gets ComputeNiceRange's bounds; on a log axis the values are already logarithms, so the
    ''' range is widened to whole powers. Both axes of the pair get the same range.
    ''' </summary>
    Public Sub ScaleAxisPair(ByRef axis As ChartModel.AxisParmsType, ByRef oppositeAxis As ChartModel.AxisParmsType, ByVal dataMin As Double, ByVal dataMax As Double)
        Dim lower As Double
        Dim upper As Double
        If axis.Scale <= ConstantTable2.ConstantHashValue(1) Then
            MathHelpers.ComputeNiceRange(dataMin, dataMax, lower, upper)
        Else
            lower = Math.Floor(dataMin)
            upper = Math.Ceiling(dataMax)
            If upper <= lower Then upper = lower + 1
        End If
        axis.Ref.DataMinNice = lower
        axis.Ref.DataMaxNice = upper
        oppositeAxis.Ref.DataMinNice = lower
        oppositeAxis.Ref.DataMaxNice = upper
    End Sub

    ''' <summary>True when value lies between the two bounds, ends included, in either order.</summary>
    Public Function IsBetween(ByVal value As Double, ByVal bound1 As Double, ByVal bound2 As Double) As Boolean
        If bound1 <= bound2 Then Return value >= bound1 AndAlso value <= bound2
        Return value >= bound2 AndAlso value <= bound1
    End Function

#End Region

#Region "Colours, text and symbols"

    ''' <summary>
    ''' The alpha of a colour from a transparency percentage: 0 is opaque (255), 100 invisible (0).
    ''' Values outside 0 to 100 are clamped.
    ''' </summary>
    Public Function TransparencyToAlpha(ByVal transparency As Integer) As Integer
        If transparency < 0 Then transparency = 0
        If transparency > 100 Then transparency = 100
        Return CInt(Math.Round(255 * (100 - transparency) / 100.0R))
    End Function

    ''' <summary>
    ''' Rotates what is drawn next on g by angle degrees (clockwise, as GDI+ counts; callers pass
    ''' the negated text angle) about the anchor point (x, y). The rotation is appended, so an
    ''' offset the caller added before stays in the text's own coordinates. The anchor is left as
    ''' it was, so the caller draws at (x, y). Callers reset the transform after drawing.
    ''' </summary>
    Public Sub ApplyTextRotation(ByRef g As Graphics, ByVal x As Single, ByVal y As Single, ByVal angle As Single)
        If angle = 0 Then Exit Sub
        Using m As Matrix = g.Transform
            m.RotateAt(angle, New PointF(x, y), MatrixOrder.Append)
            g.Transform = m
        End Using
    End Sub

    ''' <summary>
    ''' Reserves room for one title or label on an edge of the plot. An active line with text moves
    ''' position by its margin above, records the line's place in itemPosition, and moves position
    ''' past the text height and the margin below. An inactive or empty line takes no room and its
    ''' place is the running position.
    ''' </summary>
    Public Sub AdjustTextOffset(ByRef position As Integer, ByRef itemPosition As Integer, ByRef canvas As Graphics, ByRef textLine As ChartModel.TextLineStructure)
        If textLine.Active = 0 OrElse String.IsNullOrEmpty(textLine.Text) Then
            itemPosition = position
            Exit Sub
        End If
        Dim lay As Integer = textLine.LayType
        position += MarginAt(textLine.MarginAbove, lay)
        itemPosition = position
        Dim width As Integer
        Dim height As Integer
        PlotLayoutMath.MeasureTextExtent(textLine, width, height, canvas)
        position += height + MarginAt(textLine.MarginBelow, lay)
    End Sub

    Private Function MarginAt(ByVal margins() As Integer, ByVal index As Integer) As Integer
        If margins Is Nothing OrElse index < 0 OrElse index > margins.GetUpperBound(0) Then Return 0
        Return margins(index)
    End Function

    ''' <summary>
    ''' Draws a prepared text line (placeholders already replaced) into the box a, b, c, d: left,
    ''' top, right and bottom. Alignment, colour and transparency come from the line.
    ''' </summary>
    Public Sub DrawTextBlock(ByRef line As ChartModel.TextLineStructure, ByVal a As Integer, ByVal b As Integer, ByVal c As Integer, ByVal d As Integer, ByRef g As Graphics)
        If String.IsNullOrEmpty(line.Text) Then Exit Sub
        Dim lay As Integer = line.LayType
        Using textFont As Font = LineFont(line), brush As New SolidBrush(Color.FromArgb(TransparencyToAlpha(line.Transparency), Color.FromArgb(line.Color))), format As New StringFormat()
            format.Alignment = ToAlignment(ValueAt(line.HortAlign, lay))
            format.LineAlignment = ToAlignment(ValueAt(line.VertAlign, lay))
            Dim x As Single = a + ValueAt(line.ShiftH, lay)
            Dim y As Single = b - ValueAt(line.ShiftV, lay)
            Dim box As New RectangleF(x, y, Math.Max(c - a, 1), Math.Max(d - b, 1))
            Dim angle As Integer = ValueAt(line.Rotation, lay)
            ApplyTextRotation(g, box.X + box.Width / 2, box.Y + box.Height / 2, -angle)
            g.DrawString(line.Text, textFont, brush, box, format)
            g.ResetTransform()
        End Using
    End Sub

    ''' <summary>
    ''' Draws a prepared text line as one line whose baseline box starts at y0 inside the box a, b,
    ''' c, d, turned by Sa degrees (counter-clockwise as the user sees it) about its anchor.
    ''' </summary>
    Public Sub DrawTextLine(ByRef line As ChartModel.TextLineStructure, ByVal a As Integer, ByVal b As Integer, ByVal c As Integer, ByVal d As Integer, ByVal y0 As Integer, ByVal sa As Integer, ByRef g As Graphics)
        If String.IsNullOrEmpty(line.Text) Then Exit Sub
        Dim lay As Integer = line.LayType
        Using textFont As Font = LineFont(line), brush As New SolidBrush(Color.FromArgb(TransparencyToAlpha(line.Transparency), Color.FromArgb(line.Color))), format As New StringFormat(StringFormatFlags.NoWrap)
            format.Alignment = ToAlignment(ValueAt(line.HortAlign, lay))
            format.LineAlignment = StringAlignment.Near
            Dim x As Single = a + ValueAt(line.ShiftH, lay)
            Dim y As Single = y0 - ValueAt(line.ShiftV, lay)
            Dim box As New RectangleF(x, y, Math.Max(c - a, 1), Math.Max(d - b, 1))
            ApplyTextRotation(g, x, y, -sa)
            g.DrawString(line.Text, textFont, brush, box, format)
            g.ResetTransform()
        End Using
    End Sub

    Private Function LineFont(ByRef line As ChartModel.TextLineStructure) As Font
        Dim style As FontStyle = FontStyle.Regular
        If line.Font.Bold <> 0 Then style = style Or FontStyle.Bold
        If line.Font.Italics <> 0 Then style = style Or FontStyle.Italic
        If line.Font.Underline <> 0 Then style = style Or FontStyle.Underline
        Dim size As Single = CSng(line.Font.Size)
        If size <= 0 Then size = 8
        Return New Font(line.Font.FontName, size, style)
    End Function

    Private Function ValueAt(ByVal values() As Integer, ByVal index As Integer) As Integer
        If values Is Nothing OrElse index < 0 OrElse index > values.GetUpperBound(0) Then Return 0
        Return values(index)
    End Function

    Private Function ToAlignment(ByVal code As Integer) As StringAlignment
        Select Case code
            Case 1 : Return StringAlignment.Center
            Case 2 : Return StringAlignment.Far
            Case Else : Return StringAlignment.Near
        End Select
    End Function

    ''' <summary>
    ''' Draws a symbol preview into image for one of the button kinds, the ChartModel counterpart of
    ''' ChartRenderer.RenderSymbolByKind with the same positions and sizes. Kinds outside 0 to 3
    ''' leave image as it was. The renderer's symbols (GlobalState's split symbol tables) are the same
    ''' record since the join, so they come here too.
    ''' </summary>
    Public Sub DrawSymbolByIndex(ByVal kind As Integer, ByRef symbol As ChartModel.SymbolStructure, ByRef image As Image)
        Select Case kind
            Case 0
                ButtonImages.RenderSymbolImage(symbol, ConstantTable2.ConstantFloatValue(75), ConstantTable2.ConstantFloatValue(75), ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(20), image)
            Case 1
                ButtonImages.RenderSymbolImage(symbol, ConstantTable2.ConstantFloatValue(21), ConstantTable2.ConstantFloatValue(7), ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(26), image)
            Case 2
                ButtonImages.RenderSymbolImage(symbol, ConstantTable2.ConstantFloatValue(75), ConstantTable2.ConstantFloatValue(7), ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(20), image)
            Case 3
                ButtonImages.RenderSymbolImage(symbol, ConstantTable2.ConstantFloatValue(26), ConstantTable2.ConstantFloatValue(32), ConstantTable2.ConstantHashValue(30), ConstantTable2.ConstantHashValue(107), image)
        End Select
    End Sub

    ''' <summary>
    ''' A file name in the program's temporary folder, built the way
    ''' FileAndDialogHelper.GenerateUniqueFileName builds its names.
    ''' </summary>
    Public Function BuildResourcePath(ByVal name As String) As String
        Return SYSDIR_TEMP & "\" & name
    End Function

#End Region

#Region "Plot pipeline"

    ''' <summary>
    ''' Draws one scatter plot of a procedure's report without a window: the plot settings are read
    ''' from InString (ChartSerializer.ParseScatterPlot), the points are stored for RenderPlot, and
    ''' RenderPlot runs on this thread with a worker that is never started, the way
    ''' BoundaryCalculator.PrepareGraphSettings runs a GS plot. The picture goes to
    ''' SPIN.MetaFileName.
    ''' </summary>
    Public Sub RunPlotWorker(ByRef SPIN As ChartModel.SpInParmsType, ByRef PlotData() As ChartModel.PlotArrayType, ByRef InString As String)
        Dim plotIn As ChartModel.ScatterPlotInType
        Dim plot As ChartModel.ScatterPlotType
        plotIn.SPL = SPIN
        ChartSerializer.ParseScatterPlot(InString, plot)
        plot.PD.N = SPIN.NumRows
        plot.PD.NumGroups = SPIN.NumGroups
        StorePlotPoints(PlotData)
        Using worker As New BackgroundWorker
            worker.WorkerSupportsCancellation = True
            RenderPlot(plotIn, plot, worker)
        End Using
    End Sub

    ''' <summary>
    ''' Fills example plot data from the data limits for a plot window that has no data of its own
    ''' (GraphicsInitType 1): NumGroups groups of NumPointsPerGroup points, X evenly spaced from XMin
    ''' to XMax and each group lifted by an equal share of the Y range. SPT.SPL gets the row and
    ''' group counts and the group names; the points are kept for RenderPlot.
    ''' </summary>
    Public Sub BuildPlotData(ByRef Ex As ChartModel.DataLimitsType, ByRef SPT As ChartModel.ScatterPlotInType)
        Dim groups As Integer = Math.Max(Ex.NumGroups, 1)
        Dim perGroup As Integer = Math.Max(Ex.NumPointsPerGroup, 1)
        Dim rows As Integer = groups * perGroup
        Dim points(rows) As ChartModel.PlotArrayType
        SPT.SPL.NumGroups = groups
        SPT.SPL.NumRows = rows
        ReDim SPT.SPL.GroupName(groups)
        Dim xSpan As Double = Ex.XMax - Ex.XMin
        Dim ySpan As Double = Ex.YMax - Ex.YMin
        Dim row As Integer = 0
        For g As Integer = 1 To groups
            SPT.SPL.GroupName(g) = StringTable.GetText(2018706) + g.ToString
            For p As Integer = 1 To perGroup
                row += 1
                Dim share As Double = If(perGroup = 1, 0.5R, (p - 1) / CDbl(perGroup - 1))
                Dim x As Double = Ex.XMin + share * xSpan
                Dim y As Double = Ex.YMin + ySpan * ((g - 1) + share) / groups
                If Ex.XIntsOnly <> 0 Then x = Math.Round(x)
                If Ex.YIntsOnly <> 0 Then y = Math.Round(y)
                With points(row)
                    .Row = row
                    .Group = g
                    .XValue = x
                    .YValue = y
                    .Weight = 1
                End With
            Next p
        Next g
        StorePlotPoints(points)
    End Sub

    ''' <summary>
    ''' Draws the scatter plot into plotIn.SPL.MetaFileName. Runs on the plot window's worker
    ''' thread, so it reads only its arguments and its own copy of the stored points. The page
    ''' is laid out (LayoutPlotAxes), the points, lines and bars drawn (DrawScatterPlot), then the
    ''' border plots (RenderScatterPlot). A cancelled worker stops before the file is written.
    ''' </summary>
    Public Sub RenderPlot(ByRef plotIn As ChartModel.ScatterPlotInType, ByRef plot As ChartModel.ScatterPlotType, ByRef worker As BackgroundWorker)
        Dim fileName As String = plotIn.SPL.MetaFileName
        If String.IsNullOrEmpty(fileName) Then Exit Sub
        Dim points() As ChartModel.PlotArrayType = CopyPlotPoints()
        If plot.PD.N <= 0 Then plot.PD.N = points.GetUpperBound(0)
        If plot.PD.NumGroups <= 0 Then plot.PD.NumGroups = plotIn.SPL.NumGroups
        Dim width As Integer = Math.Max(plot.PD.GraphSizeWidth, 1)
        Dim height As Integer = Math.Max(plot.PD.GraphSizeHeight, 1)
        Using picture As New Bitmap(width, height)
            Using g As Graphics = Graphics.FromImage(picture)
                g.Clear(Color.White)
                g.SmoothingMode = SmoothingMode.AntiAlias
                PlotLayoutMath.LayoutPlotAxes(plot, g)
                If IsCancelled(worker) Then Exit Sub
                ButtonImages.DrawScatterPlot(plot.PD.PlotType, points, plot, g, worker)
                If IsCancelled(worker) Then Exit Sub
                PlotDrawing.RenderScatterPlot(plot, points, g)
            End Using
            If IsCancelled(worker) Then Exit Sub
            FileAndDialogHelper.DeleteFileIfExists(fileName)
            picture.Save(fileName, Imaging.ImageFormat.Png)
        End Using
    End Sub

    Private Function IsCancelled(ByVal worker As BackgroundWorker) As Boolean
        Return worker IsNot Nothing AndAlso worker.CancellationPending
    End Function

    ''' <summary>
    ''' Records the input parameters of the plot just displayed; they are what the window shows
    ''' while it stays open (display modes other than 0).
    ''' </summary>
    Public Sub ApplyInParams(ByRef spl As ChartModel.SpInParmsType)
        LastInParams = spl
    End Sub

    ''' <summary>
    ''' The names of the entries of the scatter plot's data list, indexed by entry (0 to the last
    ''' entry GetGroupOrder reports). The program's texts stay hidden: each entry gets the chart
    ''' reference text of its index (ChartRenderer.ChartRefrences).
    ''' </summary>
    Public Sub FillGroupLabels(ByRef labels() As String)
        Dim last As Integer = GroupEntryCount - 1
        ReDim labels(last)
        For i As Integer = 0 To last
            labels(i) = ChartRenderer.ChartRefrences(i)
        Next
    End Sub

    ''' <summary>
    ''' The data-list entries in their default order: lastIndex is the last position (inclusive)
    ''' and order(i) = i.
    ''' </summary>
    Public Sub GetGroupOrder(ByRef lastIndex As Integer, ByRef order() As Integer)
        lastIndex = GroupEntryCount - 1
        ReDim order(lastIndex)
        For i As Integer = 0 To lastIndex
            order(i) = i
        Next
    End Sub

    ''' <summary>The number of entries of the data list (the histogram window's list has 19).</summary>
    Private ReadOnly Property GroupEntryCount As Integer
        Get
            Return 19
        End Get
    End Property

#End Region

#Region "Settings handed back to the plot window"

    ' The settings dialogs call these with their "ready" flag, the id of the window that opened
    ' them and the edited settings. Nothing happens while the flag is False or for an id that
    ' matches no window. The scatter plot window's id is its FormType, ConstantHashValue(18)
    ' (ChartStyler sets SPIN.FormType to it before opening the window); the border dialogs use
    ' the ids of PlotStyleSetters, ConstantHashValue(1636) + 0 to 3. The window stores a copy and
    ' redraws its picture.

    Private ReadOnly Property ScatterPlotFormId As Integer
        Get
            Return ConstantTable2.ConstantHashValue(18)
        End Get
    End Property

    ''' <summary>
    ''' The step each Apply*Settings below shares: while apply is set and formId is the scatter
    ''' plot window's, store writes the copy into that window, which then redraws its picture.
    ''' </summary>
    Private Sub ApplyToScatterPlot(ByVal apply As Boolean, ByVal formId As Integer, ByVal store As Action(Of ScatterPlotFrm1))
        If apply AndAlso formId = ScatterPlotFormId Then
            Dim form As ScatterPlotFrm1 = FormRegistry.AppState.ScatterPlotForm
            store(form)
            form.PicBox_Display()
        End If
    End Sub

    Public Sub ApplyBorderBoxPlotSettings(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.BorderBoxPlotType)
        ApplyToScatterPlot(apply, formId, Sub(form) form.BoxPlotBorder = WindowHelpers.DeepCopy(settings))
    End Sub

    Public Sub ApplyBorderDotPlotSettings(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.BorderDotPlotType)
        ApplyToScatterPlot(apply, formId, Sub(form) form.DotPlotBorder = WindowHelpers.DeepCopy(settings))
    End Sub

    Public Sub ApplyBorderDTraceSettings(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.BorderDTraceType)
        ApplyToScatterPlot(apply, formId, Sub(form) form.DTraceBorder = WindowHelpers.DeepCopy(settings))
    End Sub

    Public Sub ApplyBorderHistoSettings(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.BorderHistoType)
        ApplyToScatterPlot(apply, formId, Sub(form) form.HistogramBorder = WindowHelpers.DeepCopy(settings))
    End Sub

    Public Sub ApplyBarSettings(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.BarType)
        ApplyToScatterPlot(apply, formId, Sub(form) form.BarType = WindowHelpers.DeepCopy(settings))
    End Sub

    Public Sub ApplyMetaSettings(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.MetaType)
        ApplyToScatterPlot(apply, formId, Sub(form) form.Meta = WindowHelpers.DeepCopy(settings))
    End Sub

    Public Sub ApplyTickmarkSettings(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.TickmarkStructure)
        ApplyToScatterPlot(apply, formId, Sub(form) form.TickmarkSettings = WindowHelpers.DeepCopy(settings))
    End Sub

    Public Sub ApplyTextLineSettings(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.TextLineStructure)
        ApplyToScatterPlot(apply, formId, Sub(form) form.TextLineSettings = WindowHelpers.DeepCopy(settings))
    End Sub

    ''' <summary>The shape of the scatter window's current symbol.</summary>
    Public Sub ApplyShapeSettings(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartRenderer.ShapeStructure2)
        ApplyToScatterPlot(apply, formId, Sub(form) form.SymbolSettings.Shape = WindowHelpers.DeepCopy(settings))
    End Sub

    ''' <summary>
    ''' Line groups go to the scatter window or, from a line dialog opened by a border dialog, to
    ''' that dialog's _lineGroups (ids as in PlotStyleSetters.ApplyLineGroups). The border dialogs
    ''' have no public redraw (their GhostReset is on the *Frm2 classes), so they show the new
    ''' lines the next time they refresh.
    ''' </summary>
    Public Sub ApplyLineGroupSettings(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.LineGroupsStructure)
        If Not apply Then Exit Sub
        Select Case formId
            Case ScatterPlotFormId
                With FormRegistry.AppState.ScatterPlotForm
                    .LineGroupSettings = settings.Clone
                    .PicBox_Display()
                End With
            Case ConstantTable2.ConstantHashValue(1636)
                With FormRegistry.AppState.BorderBoxForm
                    ._lineGroups = settings.Clone
                End With
            Case ConstantTable2.ConstantHashValue(1636) + 1
                With FormRegistry.AppState.BorderDotForm
                    ._lineGroups = settings.Clone
                End With
            Case ConstantTable2.ConstantHashValue(1636) + 2
                With FormRegistry.AppState.BorderDTraceForm
                    ._lineGroups = settings.Clone
                End With
            Case ConstantTable2.ConstantHashValue(1636) + 3
                With FormRegistry.AppState.BorderHistoForm
                    ._lineGroups = settings.Clone
                End With
        End Select
    End Sub

    Public Sub ApplyLineAddEndsSettings(ByVal apply As Boolean, ByVal formId As Integer, ByVal settings As ChartModel.LineAddEndsType)
        ApplyToScatterPlot(apply, formId, Sub(form) form.LineAddEndsType = WindowHelpers.DeepCopy(settings))
    End Sub

    ''' <summary>
    ''' A colour (ARGB) chosen in the colour chooser becomes the solid colour of the fill of the
    ''' window that opened it.
    ''' </summary>
    Public Sub ApplyFormatValue(ByVal apply As Boolean, ByVal formId As Integer, ByVal argb As Integer)
        ApplyToScatterPlot(apply, formId, Sub(form) form.FillSettings.SolidColor = Color.FromArgb(argb))
    End Sub

    ''' <summary>The regression-estimation choices of LineEstimationFrm for the scatter window.</summary>
    Public Sub ApplyScatterPlotRange(ByVal apply As Boolean, ByVal formId As Integer, ByVal method As Integer, ByVal secondary As Integer, ByVal input As Integer, ByVal dataIndex As Integer, ByVal rate As Double)
        If apply AndAlso formId = ScatterPlotFormId Then
            LineEstimation.Method = method
            LineEstimation.Secondary = secondary
            LineEstimation.Input = input
            LineEstimation.DataIndex = dataIndex
            LineEstimation.Rate = rate
            FormRegistry.AppState.ScatterPlotForm.PicBox_Display()
        End If
    End Sub

#End Region

End Module
