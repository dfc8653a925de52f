' Plain stand-in for the Nevron Chart renderer (chart part): the panel model (NPanel, NContentPanel,
' NDockPanel, NChart, NLegend, NLabel), the point series, walls and scale styles that the program
' uses, with a simple docking layout and GDI+ drawing: a projected axes box with its walls, the
' points of the point series, the legend entries and the label texts. Written from the callers'
' usage only (ChartStyler, SurfacePlot3DFrm, MetaDisplay3DFrm, ScatterPlot3DConverterMr).
'
' Enum numbering follows what the program's own constants pass (see the notes on each enum); any
' other number is accepted and drawn as the default.

Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D
Imports Nevron.GraphicsCore

Namespace Nevron.Chart

    ''' <summary>
    ''' How a panel is placed in its parent. The numbers are those the program's constants give:
    ''' legend positions 0-2 use 5 (top), 3-5 use 0 (bottom), 6-8 use 2 (left), 9-11 use 4 (right),
    ''' the chart's dock panel uses 1 (fill) and a legend placed at a location uses 3 (none).
    ''' </summary>
    Public Enum PanelDockMode
        Bottom = 0
        Fill = 1
        Left = 2
        None = 3
        Right = 4
        Top = 5
    End Enum

    ''' <summary>
    ''' The six walls of the 3-D chart box. The numbering follows the program's grid settings
    ''' (x grid on walls 0, 1, 2, 3; depth grid on 1, 3, 4, 5; y grid on 0, 2, 4, 5).
    ''' </summary>
    Public Enum ChartWallType
        Back = 0
        Floor = 1
        Front = 2
        Top = 3
        Left = 4
        Right = 5
    End Enum

    ''' <summary>Wall visibility: 1 is the program's "inactive wall" value.</summary>
    Public Enum WallVisibilityMode
        Auto = 0
        Hidden = 1
        Visible = 2
    End Enum

    ''' <summary>
    ''' How legend entries fill the grid: 3 keeps ColCount columns (the program's top/bottom
    ''' legends), 2 keeps RowCount rows (left/right legends).
    ''' </summary>
    Public Enum LegendExpandMode
        ColsOnly = 0
        RowsOnly = 1
        RowsFixed = 2
        ColsFixed = 3
    End Enum

    ''' <summary>Shape of an axis ruler.</summary>
    Public Enum ScaleLevelShape
        Line = 0
        Bar = 1
    End Enum

    ''' <summary>How scale label angles are measured.</summary>
    Public Enum ScaleLabelAngleMode
        View = 0
        Scale = 1
    End Enum

    ''' <summary>Marker shapes of a point series (the program uses 0, 4, 5 and 6).</summary>
    Public Enum PointShape
        Square = 0
        Circle = 1
        Triangle = 2
        InvertedTriangle = 3
        Diamond = 4
        Cross = 5
        Sphere = 6
        Star = 7
        Bar = 8
    End Enum

    ''' <summary>
    ''' What lies under a point of the control, as HitTest reports it. The program compares the
    ''' value with 0 to 22 and treats 2, 9, 11, 12 and 16 as clickable.
    ''' </summary>
    Public Enum ChartElement
        None = 0
        ControlBackground = 1
        DataPoint = 2
        Axis = 3
        Wall = 4
        Chart = 5
        Panel = 6
        Legend = 7
        LegendDataItem = 9
        Label = 11
    End Enum

    ' ------------------------------------------------------------------------------------------
    ' Styles of scales, walls and series
    ' ------------------------------------------------------------------------------------------

    ''' <summary>Angle of scale labels.</summary>
    <Serializable>
    Public Class NScaleLabelAngle
        Public Sub New()
        End Sub

        Public Sub New(mode As ScaleLabelAngleMode, customAngle As Single, allowTextFlip As Boolean)
            Me.Mode = mode
            Me.CustomAngle = customAngle
            Me.AllowTextFlip = allowTextFlip
        End Sub

        Public Property Mode As ScaleLabelAngleMode
        Public Property CustomAngle As Single
        Public Property AllowTextFlip As Boolean
    End Class

    ''' <summary>Ticks of a scale.</summary>
    <Serializable>
    Public Class NScaleTickStyle
        Public Property Visible As Boolean = True
        Public Property Length As NLength = New NLength(5.0F, NGraphicsUnit.Pixel)
        Public Property LineStyle As NStrokeStyle = New NStrokeStyle()
    End Class

    ''' <summary>Labels of a scale.</summary>
    <Serializable>
    Public Class NScaleLabelStyle
        Public Property TextStyle As NTextStyle = New NTextStyle()
        Public Property Angle As NScaleLabelAngle = New NScaleLabelAngle()
        Public Property ContentAlignment As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property Offset As NLength = New NLength(3.0F, NGraphicsUnit.Pixel)
    End Class

    ''' <summary>Grid lines of a scale and the walls that show them.</summary>
    <Serializable>
    Public Class NScaleGridStyle
        Private ReadOnly _walls As New Dictionary(Of ChartWallType, Boolean)

        Public Property LineStyle As NStrokeStyle = New NStrokeStyle(New NLength(1.0F, NGraphicsUnit.Pixel), Color.LightGray, LinePattern.Solid, 1, 1)

        Public Sub SetShowAtWall(wall As ChartWallType, show As Boolean)
            _walls(wall) = show
        End Sub

        Public Function GetShowAtWall(wall As ChartWallType) As Boolean
            Dim show As Boolean
            Return _walls.TryGetValue(wall, show) AndAlso show
        End Function
    End Class

    ''' <summary>The ruler (axis line or bar) of a scale.</summary>
    <Serializable>
    Public Class NRulerStyle
        Public Sub New()
        End Sub

        Public Sub New(shape As ScaleLevelShape, fillStyle As NColorFillStyle, borderStyle As NStrokeStyle, width As NLength)
            Me.Shape = shape
            Me.FillStyle = fillStyle
            Me.BorderStyle = borderStyle
            Me.Width = width
        End Sub

        Public Property Shape As ScaleLevelShape
        Public Property FillStyle As NColorFillStyle = New NColorFillStyle(Color.Black)
        Public Property BorderStyle As NStrokeStyle = New NStrokeStyle()
        Public Property Width As NLength = New NLength(1.0F, NGraphicsUnit.Pixel)
    End Class

    ''' <summary>One wall of the chart box.</summary>
    <Serializable>
    Public Class NChartWall
        Public Property VisibilityMode As WallVisibilityMode = WallVisibilityMode.Auto
        Public Property BorderStyle As NStrokeStyle = New NStrokeStyle(New NLength(1.0F, NGraphicsUnit.Pixel), Color.DimGray, LinePattern.Solid, 1, 1)
        Public Property FillStyle As NColorFillStyle = New NColorFillStyle(Color.FromArgb(236, 236, 236))
        ''' <summary>Thickness of the wall; kept, drawn as a flat plane.</summary>
        Public Property Width As Single = 1.0F
    End Class

    ''' <summary>A point series: Y values with optional X and depth (Z) values, drawn as markers.</summary>
    <Serializable>
    Public Class NPointSeries
        Public Property Name As String = String.Empty
        Public Property Values As New List(Of Double)
        Public Property XValues As New List(Of Double)
        Public Property ZValues As New List(Of Double)
        Public Property PointShape As PointShape = PointShape.Square
        ''' <summary>Marker size; a percentage refers to the smaller side of the plot.</summary>
        Public Property Size As NLength = New NLength(2.5F, NRelativeUnit.ParentPercentage)
        Public Property BorderStyle As NStrokeStyle = New NStrokeStyle()
        Public Property FillStyle As NColorFillStyle = New NColorFillStyle(Color.SteelBlue)
        Public Property Visible As Boolean = True
    End Class

    ''' <summary>The series of a chart.</summary>
    Public Class NSeriesCollection
        Inherits Collection(Of NPointSeries)
    End Class

    ''' <summary>The settings of a legend's entry grid.</summary>
    <Serializable>
    Public Class NLegendData
        Public Property ExpandMode As LegendExpandMode = LegendExpandMode.RowsOnly
        Public Property ColCount As Integer
        Public Property RowCount As Integer
        Public Property CellMargins As NMarginsL = New NMarginsL(New NLength(2.0F, NGraphicsUnit.Pixel), New NLength(2.0F, NGraphicsUnit.Pixel), New NLength(2.0F, NGraphicsUnit.Pixel), New NLength(2.0F, NGraphicsUnit.Pixel))
        Public Property MarkSize As NSizeL = New NSizeL(New NLength(10.0F, NGraphicsUnit.Pixel), New NLength(10.0F, NGraphicsUnit.Pixel))
        Public Property MarkYOffset As NLength = New NLength(0.0F, NGraphicsUnit.Pixel)
        Public Property TextOffset As NLength = New NLength(4.0F, NGraphicsUnit.Pixel)
    End Class

    ' ------------------------------------------------------------------------------------------
    ' Panels
    ' ------------------------------------------------------------------------------------------

    ''' <summary>Everything a layout or paint pass needs.</summary>
    Friend NotInheritable Class NRenderContext
        Public Graphics As Graphics
        Public Dpi As Single = 96.0F
        Public Series As New List(Of NPointSeries)
        Public Hits As New List(Of NHitRegion)
        Public DefaultFont As Font
    End Class

    ''' <summary>A region drawn for one element, in paint order.</summary>
    Friend NotInheritable Class NHitRegion
        Public Path As GraphicsPath
        Public Element As ChartElement
        Public Target As Object
    End Class

    ''' <summary>Base of all panels of the control.</summary>
    <Serializable>
    Public Class NPanel
        Private _bounds As RectangleF

        Public Property Visible As Boolean = True

        ''' <summary>The panel that holds this one, or Nothing at the top level.</summary>
        Public Property ParentPanel As NPanel

        ''' <summary>Position used when the panel is not docked (percentages refer to the parent).</summary>
        Public Property Location As NPointL

        ''' <summary>The panel's box after the last layout, in control pixels.</summary>
        Public ReadOnly Property Bounds As RectangleF
            Get
                Return _bounds
            End Get
        End Property

        Friend Overridable Sub Arrange(bounds As RectangleF, ctx As NRenderContext)
            _bounds = bounds
        End Sub

        ''' <summary>Preferred size of the panel within an available area.</summary>
        Friend Overridable Function Measure(available As SizeF, ctx As NRenderContext) As SizeF
            Return SizeF.Empty
        End Function

        Friend Overridable Sub Paint(ctx As NRenderContext)
        End Sub

        Friend Shared Sub AddHit(ctx As NRenderContext, area As RectangleF, element As ChartElement, target As Object)
            If area.Width <= 0 OrElse area.Height <= 0 Then Return
            Dim p As New GraphicsPath()
            p.AddRectangle(area)
            ctx.Hits.Add(New NHitRegion With {.Path = p, .Element = element, .Target = target})
        End Sub
    End Class

    ''' <summary>A panel with padding around a content area.</summary>
    <Serializable>
    Public Class NContentPanel
        Inherits NPanel

        Private _content As RectangleF

        Public Property Padding As NMarginsL

        ''' <summary>The content box after the last layout, in control pixels.</summary>
        Public ReadOnly Property ContentArea As RectangleF
            Get
                Return _content
            End Get
        End Property

        Friend Overrides Sub Arrange(bounds As RectangleF, ctx As NRenderContext)
            MyBase.Arrange(bounds, ctx)
            Dim l = Padding.Left.ToPixels(bounds.Width, ctx.Dpi)
            Dim t = Padding.Top.ToPixels(bounds.Height, ctx.Dpi)
            Dim r = Padding.Right.ToPixels(bounds.Width, ctx.Dpi)
            Dim b = Padding.Bottom.ToPixels(bounds.Height, ctx.Dpi)
            _content = New RectangleF(bounds.X + l, bounds.Y + t, Math.Max(0, bounds.Width - l - r), Math.Max(0, bounds.Height - t - b))
        End Sub

        ''' <summary>Size of the content plus the padding.</summary>
        Friend Function AddPadding(content As SizeF, ctx As NRenderContext) As SizeF
            Return New SizeF(content.Width + Padding.Left.ToPixels(0, ctx.Dpi) + Padding.Right.ToPixels(0, ctx.Dpi),
                             content.Height + Padding.Top.ToPixels(0, ctx.Dpi) + Padding.Bottom.ToPixels(0, ctx.Dpi))
        End Function
    End Class

    ''' <summary>A panel that docks in its parent and lays out child panels.</summary>
    <Serializable>
    Public Class NDockPanel
        Inherits NContentPanel

        Private ReadOnly _children As NPanelCollection

        Public Sub New()
            _children = New NPanelCollection(Me)
        End Sub

        Public Property DockMode As PanelDockMode = PanelDockMode.Fill

        ''' <summary>Where the content sits inside its own box.</summary>
        Public Property ContentAlignment As ContentAlignment = ContentAlignment.MiddleCenter

        ''' <summary>Where a docked panel smaller than its strip sits inside the strip.</summary>
        Public Property FitAlignment As ContentAlignment = ContentAlignment.MiddleCenter

        Public ReadOnly Property ChildPanels As NPanelCollection
            Get
                Return _children
            End Get
        End Property

        Friend Overrides Function Measure(available As SizeF, ctx As NRenderContext) As SizeF
            ' A plain dock panel wants the space its docked children need.
            Dim w As Single = 0, h As Single = 0
            For Each child In _children
                If child Is Nothing OrElse Not child.Visible Then Continue For
                Dim s = child.Measure(available, ctx)
                w = Math.Max(w, s.Width)
                h += s.Height
            Next
            Return AddPadding(New SizeF(w, h), ctx)
        End Function

        Friend Overrides Sub Arrange(bounds As RectangleF, ctx As NRenderContext)
            MyBase.Arrange(bounds, ctx)
            LayoutChildren(_children, ContentArea, ctx)
        End Sub

        Friend Overrides Sub Paint(ctx As NRenderContext)
            For Each child In _children
                If child IsNot Nothing AndAlso child.Visible Then child.Paint(ctx)
            Next
        End Sub

        ''' <summary>
        ''' Docks the panels inside an area in their order: top, bottom, left and right panels take
        ''' strips of their preferred size, then fill panels share what is left (one after the other
        ''' in the same box), and undocked panels sit at their Location (or the top-right corner).
        ''' </summary>
        Friend Shared Sub LayoutChildren(panels As IEnumerable(Of NPanel), area As RectangleF, ctx As NRenderContext)
            Dim remaining = area
            Dim fills As New List(Of NPanel)
            Dim floats As New List(Of NPanel)
            For Each p In panels
                If p Is Nothing OrElse Not p.Visible Then Continue For
                Dim mode = If(TypeOf p Is NDockPanel, DirectCast(p, NDockPanel).DockMode, PanelDockMode.Fill)
                Dim fit = If(TypeOf p Is NDockPanel, DirectCast(p, NDockPanel).FitAlignment, ContentAlignment.MiddleCenter)
                Select Case mode
                    Case PanelDockMode.Top, PanelDockMode.Bottom
                        Dim s = p.Measure(remaining.Size, ctx)
                        Dim h = Math.Min(s.Height, remaining.Height)
                        Dim w = Math.Min(If(s.Width > 0, s.Width, remaining.Width), remaining.Width)
                        Dim x = AlignHorizontally(remaining, w, fit)
                        If mode = PanelDockMode.Top Then
                            p.Arrange(New RectangleF(x, remaining.Y, w, h), ctx)
                            remaining = New RectangleF(remaining.X, remaining.Y + h, remaining.Width, remaining.Height - h)
                        Else
                            p.Arrange(New RectangleF(x, remaining.Bottom - h, w, h), ctx)
                            remaining = New RectangleF(remaining.X, remaining.Y, remaining.Width, remaining.Height - h)
                        End If
                    Case PanelDockMode.Left, PanelDockMode.Right
                        Dim s = p.Measure(remaining.Size, ctx)
                        Dim w = Math.Min(s.Width, remaining.Width)
                        Dim h = Math.Min(If(s.Height > 0, s.Height, remaining.Height), remaining.Height)
                        Dim y = AlignVertically(remaining, h, fit)
                        If mode = PanelDockMode.Left Then
                            p.Arrange(New RectangleF(remaining.X, y, w, h), ctx)
                            remaining = New RectangleF(remaining.X + w, remaining.Y, remaining.Width - w, remaining.Height)
                        Else
                            p.Arrange(New RectangleF(remaining.Right - w, y, w, h), ctx)
                            remaining = New RectangleF(remaining.X, remaining.Y, remaining.Width - w, remaining.Height)
                        End If
                    Case PanelDockMode.None
                        floats.Add(p)
                    Case Else
                        fills.Add(p)
                End Select
            Next
            For Each p In fills
                p.Arrange(remaining, ctx)
            Next
            For Each p In floats
                Dim s = p.Measure(area.Size, ctx)
                Dim x, y As Single
                If p.Location.X.Value <> 0 OrElse p.Location.Y.Value <> 0 Then
                    x = area.X + p.Location.X.ToPixels(area.Width, ctx.Dpi)
                    y = area.Y + p.Location.Y.ToPixels(area.Height, ctx.Dpi)
                Else
                    x = area.Right - s.Width - 4
                    y = area.Y + 4
                End If
                p.Arrange(New RectangleF(x, y, s.Width, s.Height), ctx)
            Next
        End Sub

        Private Shared Function AlignHorizontally(strip As RectangleF, width As Single, alignment As ContentAlignment) As Single
            Select Case alignment
                Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                    Return strip.X
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                    Return strip.Right - width
                Case Else
                    Return strip.X + (strip.Width - width) / 2
            End Select
        End Function

        Private Shared Function AlignVertically(strip As RectangleF, height As Single, alignment As ContentAlignment) As Single
            Select Case alignment
                Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                    Return strip.Y
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                    Return strip.Bottom - height
                Case Else
                    Return strip.Y + (strip.Height - height) / 2
            End Select
        End Function
    End Class

    ''' <summary>An ordered list of panels that knows the panel holding it.</summary>
    Public Class NPanelCollection
        Inherits Collection(Of NPanel)

        Private ReadOnly _owner As NPanel

        Friend Sub New(owner As NPanel)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As NPanel)
            MyBase.InsertItem(index, item)
            If item IsNot Nothing Then item.ParentPanel = _owner
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As NPanel)
            MyBase.SetItem(index, item)
            If item IsNot Nothing Then item.ParentPanel = _owner
        End Sub
    End Class

    ''' <summary>A text panel (titles and other labels).</summary>
    <Serializable>
    Public Class NLabel
        Inherits NDockPanel

        Public Sub New()
            DockMode = PanelDockMode.Top
            Padding = New NMarginsL(New NLength(2.0F, NGraphicsUnit.Pixel), New NLength(2.0F, NGraphicsUnit.Pixel), New NLength(2.0F, NGraphicsUnit.Pixel), New NLength(2.0F, NGraphicsUnit.Pixel))
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        Public Property Text As String = String.Empty
        Public Property TextStyle As NTextStyle = New NTextStyle()

        Friend Overrides Function Measure(available As SizeF, ctx As NRenderContext) As SizeF
            If String.IsNullOrEmpty(Text) Then Return AddPadding(SizeF.Empty, ctx)
            Using f = TextStyle.FontStyle.CreateFont()
                Dim s = ctx.Graphics.MeasureString(Text, f)
                If Math.Abs(TextStyle.Orientation Mod 180) = 90 Then s = New SizeF(s.Height, s.Width)
                Return AddPadding(s, ctx)
            End Using
        End Function

        Friend Overrides Sub Paint(ctx As NRenderContext)
            AddHit(ctx, Bounds, ChartElement.Label, Me)
            If String.IsNullOrEmpty(Text) Then Return
            Dim g = ctx.Graphics
            Using f = TextStyle.FontStyle.CreateFont(), b As New SolidBrush(TextStyle.FillStyle.GetEffectiveColor()),
                  sf As New StringFormat()
                Select Case TextStyle.StringFormatStyle.HorzAlign
                    Case HorzAlign.Left : sf.Alignment = StringAlignment.Near
                    Case HorzAlign.Right : sf.Alignment = StringAlignment.Far
                    Case Else : sf.Alignment = StringAlignment.Center
                End Select
                sf.LineAlignment = StringAlignment.Center
                Dim area = ContentArea
                Dim state = g.Save()
                g.TranslateTransform(area.X + area.Width / 2, area.Y + area.Height / 2)
                g.RotateTransform(-TextStyle.Orientation)
                Dim box = New RectangleF(-area.Width / 2, -area.Height / 2, area.Width, area.Height)
                If Math.Abs(TextStyle.Orientation Mod 180) = 90 Then box = New RectangleF(-area.Height / 2, -area.Width / 2, area.Height, area.Width)
                g.DrawString(Text, f, b, box, sf)
                g.Restore(state)
            End Using
        End Sub
    End Class

    ''' <summary>The legend: one entry (marker and name) per visible series of the control's charts.</summary>
    <Serializable>
    Public Class NLegend
        Inherits NDockPanel

        Private ReadOnly _data As New NLegendData()

        Public Sub New()
            DockMode = PanelDockMode.Right
            FitAlignment = ContentAlignment.TopCenter
        End Sub

        Public ReadOnly Property Data As NLegendData
            Get
                Return _data
            End Get
        End Property

        Public Property TextStyle As NTextStyle = New NTextStyle()

        Private Function Entries(ctx As NRenderContext) As List(Of NPointSeries)
            Return ctx.Series.Where(Function(s) s IsNot Nothing AndAlso s.Visible AndAlso Not String.IsNullOrEmpty(s.Name)).ToList()
        End Function

        Private Sub GridShape(count As Integer, ByRef cols As Integer, ByRef rows As Integer)
            Select Case _data.ExpandMode
                Case LegendExpandMode.ColsFixed
                    cols = Math.Max(1, Math.Min(_data.ColCount, count))
                    rows = CInt(Math.Ceiling(count / cols))
                Case LegendExpandMode.RowsFixed
                    rows = Math.Max(1, Math.Min(_data.RowCount, count))
                    cols = CInt(Math.Ceiling(count / rows))
                Case LegendExpandMode.ColsOnly
                    rows = 1 : cols = count
                Case Else
                    cols = 1 : rows = count
            End Select
            cols = Math.Max(1, cols) : rows = Math.Max(1, rows)
        End Sub

        ' Legend marks are drawn at least 6 pixels wide so that they stay recognisable.
        Private Function MarkWidth(ctx As NRenderContext) As Single
            Return Math.Max(6.0F, _data.MarkSize.Width.ToPixels(0, ctx.Dpi))
        End Function

        Private Function MarkHeight(ctx As NRenderContext) As Single
            Return Math.Max(6.0F, _data.MarkSize.Height.ToPixels(0, ctx.Dpi))
        End Function

        Private Function CellSize(entries As List(Of NPointSeries), f As Font, ctx As NRenderContext) As SizeF
            Dim textW As Single = 0, textH As Single = 0
            For Each s In entries
                Dim m = ctx.Graphics.MeasureString(s.Name, f)
                textW = Math.Max(textW, m.Width) : textH = Math.Max(textH, m.Height)
            Next
            Dim markW = MarkWidth(ctx), markH = MarkHeight(ctx)
            Dim cm = _data.CellMargins
            Return New SizeF(cm.Left.ToPixels(0, ctx.Dpi) + markW + _data.TextOffset.ToPixels(0, ctx.Dpi) + textW + cm.Right.ToPixels(0, ctx.Dpi),
                             cm.Top.ToPixels(0, ctx.Dpi) + Math.Max(markH, textH) + cm.Bottom.ToPixels(0, ctx.Dpi))
        End Function

        Friend Overrides Function Measure(available As SizeF, ctx As NRenderContext) As SizeF
            Dim e = Entries(ctx)
            If e.Count = 0 Then Return SizeF.Empty
            Dim cols, rows As Integer
            GridShape(e.Count, cols, rows)
            Using f = TextStyle.FontStyle.CreateFont()
                Dim c = CellSize(e, f, ctx)
                Return AddPadding(New SizeF(c.Width * cols + 2, c.Height * rows + 2), ctx)
            End Using
        End Function

        Friend Overrides Sub Arrange(bounds As RectangleF, ctx As NRenderContext)
            ' A legend keeps its own measured size inside a larger box (a fill or a location).
            Dim want = Measure(bounds.Size, ctx)
            If want.Width > 0 AndAlso want.Width < bounds.Width Then bounds.Width = want.Width
            If want.Height > 0 AndAlso want.Height < bounds.Height Then bounds.Height = want.Height
            MyBase.Arrange(bounds, ctx)
        End Sub

        Friend Overrides Sub Paint(ctx As NRenderContext)
            Dim e = Entries(ctx)
            If e.Count = 0 Then Return
            Dim g = ctx.Graphics
            Dim area = ContentArea
            AddHit(ctx, Bounds, ChartElement.Legend, Me)
            Using border As New Pen(Color.Gray)
                g.DrawRectangle(border, area.X, area.Y, Math.Max(0, area.Width - 1), Math.Max(0, area.Height - 1))
            End Using
            Dim cols, rows As Integer
            GridShape(e.Count, cols, rows)
            Using f = TextStyle.FontStyle.CreateFont(), tb As New SolidBrush(TextStyle.FillStyle.GetEffectiveColor())
                Dim c = CellSize(e, f, ctx)
                Dim cm = _data.CellMargins
                Dim markW = MarkWidth(ctx), markH = MarkHeight(ctx)
                For i = 0 To e.Count - 1
                    ' Entries go along the fixed dimension first.
                    Dim col, row As Integer
                    If _data.ExpandMode = LegendExpandMode.RowsFixed OrElse _data.ExpandMode = LegendExpandMode.RowsOnly Then
                        row = i Mod rows : col = i \ rows
                    Else
                        col = i Mod cols : row = i \ cols
                    End If
                    Dim cell As New RectangleF(area.X + 1 + col * c.Width, area.Y + 1 + row * c.Height, c.Width, c.Height)
                    If cell.Bottom > area.Bottom + 1 OrElse cell.Right > area.Right + 1 Then Continue For
                    Dim markBox As New RectangleF(cell.X + cm.Left.ToPixels(0, ctx.Dpi),
                                                  cell.Y + (c.Height - markH) / 2 + _data.MarkYOffset.ToPixels(0, ctx.Dpi), markW, markH)
                    NChart.DrawMarker(g, e(i), markBox, ctx.Dpi)
                    Dim textX = markBox.Right + _data.TextOffset.ToPixels(0, ctx.Dpi)
                    Dim sf As New StringFormat() With {.LineAlignment = StringAlignment.Center}
                    g.DrawString(e(i).Name, f, tb, New RectangleF(textX, cell.Y, cell.Right - textX, cell.Height), sf)
                    sf.Dispose()
                    AddHit(ctx, cell, ChartElement.LegendDataItem, e(i))
                Next
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' A 3-D chart: its walls, light model and point series, drawn as an orthographic view of a
    ''' unit box turned by Rotation and Elevation (degrees).
    ''' </summary>
    <Serializable>
    Public Class NChart
        Inherits NDockPanel

        Private ReadOnly _walls As New Dictionary(Of ChartWallType, NChartWall)
        Private ReadOnly _series As New NSeriesCollection()

        Public Sub New()
            DockMode = PanelDockMode.Fill
        End Sub

        ''' <summary>The wall of the given type (created on first use; any number is accepted).</summary>
        Public Function Wall(wallType As ChartWallType) As NChartWall
            Dim w As NChartWall = Nothing
            If Not _walls.TryGetValue(wallType, w) Then
                w = New NChartWall()
                _walls(wallType) = w
            End If
            Return w
        End Function

        Public ReadOnly Property Series As NSeriesCollection
            Get
                Return _series
            End Get
        End Property

        Public Property LightModel As NLightModel = New NLightModel()
        Public Property Rotation As Single = -30.0F
        Public Property Elevation As Single = 20.0F
        ''' <summary>Depth of the box relative to its width.</summary>
        Public Property DepthPercent As Single = 60.0F
        ''' <summary>Height of the box relative to its width.</summary>
        Public Property HeightPercent As Single = 70.0F

        Friend Overrides Function Measure(available As SizeF, ctx As NRenderContext) As SizeF
            Return available
        End Function

        ' Box corners in model units: x in [-1, 1], y in [-h, h], z in [-d, d] (z grows away from the viewer).
        Private Function Project(x As Double, y As Double, z As Double, ByRef depth As Double) As PointF
            Dim r = Rotation * Math.PI / 180.0, e = Elevation * Math.PI / 180.0
            Dim x1 = x * Math.Cos(r) - z * Math.Sin(r)
            Dim z1 = x * Math.Sin(r) + z * Math.Cos(r)
            ' The viewer looks down at the box from Elevation degrees above: far points sit higher.
            Dim y1 = y * Math.Cos(e) + z1 * Math.Sin(e)
            depth = -y * Math.Sin(e) + z1 * Math.Cos(e)
            Return New PointF(CSng(x1), CSng(-y1))
        End Function

        Friend Overrides Sub Paint(ctx As NRenderContext)
            Dim g = ctx.Graphics
            Dim area = ContentArea
            If area.Width < 4 OrElse area.Height < 4 Then Return
            AddHit(ctx, area, ChartElement.Chart, Me)

            Dim hx As Double = 1.0, hy As Double = HeightPercent / 100.0, hz As Double = DepthPercent / 100.0
            ' Fit the projected box into the area.
            Dim corners As New List(Of PointF)
            Dim dummy As Double
            For Each cx In {-hx, hx}
                For Each cy In {-hy, hy}
                    For Each cz In {-hz, hz}
                        corners.Add(Project(cx, cy, cz, dummy))
                    Next
                Next
            Next
            Dim minX = corners.Min(Function(p) p.X), maxX = corners.Max(Function(p) p.X)
            Dim minY = corners.Min(Function(p) p.Y), maxY = corners.Max(Function(p) p.Y)
            Dim margin = Math.Min(area.Width, area.Height) * 0.08F
            Dim scale = Math.Min((area.Width - 2 * margin) / (maxX - minX), (area.Height - 2 * margin) / (maxY - minY))
            If scale <= 0 Then Return
            Dim ox = area.X + area.Width / 2 - (minX + maxX) / 2 * scale
            Dim oy = area.Y + area.Height / 2 - (minY + maxY) / 2 * scale
            Dim toScreen = Function(x As Double, y As Double, z As Double) As PointF
                               Dim d As Double
                               Dim p = Project(x, y, z, d)
                               Return New PointF(ox + p.X * scale, oy + p.Y * scale)
                           End Function

            ' Walls: Auto shows back, floor and left; Visible shows any; Hidden none.
            Dim faces As New List(Of Tuple(Of ChartWallType, PointF()))
            faces.Add(Tuple.Create(ChartWallType.Back, {toScreen(-hx, -hy, hz), toScreen(hx, -hy, hz), toScreen(hx, hy, hz), toScreen(-hx, hy, hz)}))
            faces.Add(Tuple.Create(ChartWallType.Floor, {toScreen(-hx, -hy, -hz), toScreen(hx, -hy, -hz), toScreen(hx, -hy, hz), toScreen(-hx, -hy, hz)}))
            faces.Add(Tuple.Create(ChartWallType.Left, {toScreen(-hx, -hy, -hz), toScreen(-hx, -hy, hz), toScreen(-hx, hy, hz), toScreen(-hx, hy, -hz)}))
            faces.Add(Tuple.Create(ChartWallType.Right, {toScreen(hx, -hy, -hz), toScreen(hx, -hy, hz), toScreen(hx, hy, hz), toScreen(hx, hy, -hz)}))
            faces.Add(Tuple.Create(ChartWallType.Top, {toScreen(-hx, hy, -hz), toScreen(hx, hy, -hz), toScreen(hx, hy, hz), toScreen(-hx, hy, hz)}))
            faces.Add(Tuple.Create(ChartWallType.Front, {toScreen(-hx, -hy, -hz), toScreen(hx, -hy, -hz), toScreen(hx, hy, -hz), toScreen(-hx, hy, -hz)}))
            Dim oldMode = g.SmoothingMode
            g.SmoothingMode = SmoothingMode.AntiAlias
            For Each f In faces
                Dim w = Wall(f.Item1)
                Dim show As Boolean
                Select Case w.VisibilityMode
                    Case WallVisibilityMode.Hidden : show = False
                    Case WallVisibilityMode.Visible : show = True
                    Case Else : show = f.Item1 = ChartWallType.Back OrElse f.Item1 = ChartWallType.Floor OrElse f.Item1 = ChartWallType.Left
                End Select
                If Not show Then Continue For
                Dim fillColor = If(w.FillStyle, New NColorFillStyle(Color.White)).GetEffectiveColor()
                If f.Item1 = ChartWallType.Front OrElse f.Item1 = ChartWallType.Top OrElse f.Item1 = ChartWallType.Right Then
                    fillColor = Color.FromArgb(fillColor.A \ 4, fillColor)   ' near walls stay see-through
                End If
                Using b As New SolidBrush(fillColor)
                    g.FillPolygon(b, f.Item2)
                End Using
                Dim pen = If(w.BorderStyle, New NStrokeStyle()).CreatePen(ctx.Dpi)
                If pen IsNot Nothing Then
                    g.DrawPolygon(pen, f.Item2)
                    pen.Dispose()
                End If
                Dim path As New GraphicsPath()
                path.AddPolygon(f.Item2)
                ctx.Hits.Add(New NHitRegion With {.Path = path, .Element = ChartElement.Wall, .Target = w})
            Next

            ' Axes along the three near-bottom-left edges.
            Using axisPen As New Pen(Color.Black, 1.5F)
                Dim origin = toScreen(-hx, -hy, -hz)
                For Each tip In {toScreen(hx, -hy, -hz), toScreen(-hx, hy, -hz), toScreen(-hx, -hy, hz)}
                    g.DrawLine(axisPen, origin, tip)
                    ' A 6-pixel band around the axis line (GraphicsPath.Widen is missing on Mono).
                    Dim len = CSng(Math.Sqrt((tip.X - origin.X) ^ 2 + (tip.Y - origin.Y) ^ 2))
                    If len < 1 Then Continue For
                    Dim nx = -(tip.Y - origin.Y) / len * 3, ny = (tip.X - origin.X) / len * 3
                    Dim path As New GraphicsPath()
                    path.AddPolygon({New PointF(origin.X + nx, origin.Y + ny), New PointF(tip.X + nx, tip.Y + ny),
                                     New PointF(tip.X - nx, tip.Y - ny), New PointF(origin.X - nx, origin.Y - ny)})
                    ctx.Hits.Add(New NHitRegion With {.Path = path, .Element = ChartElement.Axis, .Target = Me})
                Next
            End Using

            ' Points, scaled to the data range and drawn far to near.
            Dim all = _series.Where(Function(s) s IsNot Nothing AndAlso s.Visible AndAlso s.Values.Count > 0).ToList()
            If all.Count > 0 Then
                Dim xr = Range(all, Function(s, i) If(i < s.XValues.Count, s.XValues(i), CDbl(i)))
                Dim yr = Range(all, Function(s, i) s.Values(i))
                Dim zr = Range(all, Function(s, i) If(i < s.ZValues.Count, s.ZValues(i), 0.0))
                Dim pts As New List(Of Tuple(Of Double, PointF, NPointSeries))
                For Each s In all
                    For i = 0 To s.Values.Count - 1
                        Dim x = Normalize(If(i < s.XValues.Count, s.XValues(i), CDbl(i)), xr) * hx
                        Dim y = Normalize(s.Values(i), yr) * hy
                        Dim z = Normalize(If(i < s.ZValues.Count, s.ZValues(i), 0.0), zr) * hz
                        If Double.IsNaN(x) OrElse Double.IsNaN(y) OrElse Double.IsNaN(z) Then Continue For
                        Dim d As Double
                        Dim p = Project(x, y, z, d)
                        pts.Add(Tuple.Create(d, New PointF(ox + p.X * scale, oy + p.Y * scale), s))
                    Next
                Next
                Dim plotSide = Math.Min(area.Width, area.Height)
                For Each t In pts.OrderByDescending(Function(q) q.Item1)
                    Dim size = t.Item3.Size.ToPixels(plotSide, ctx.Dpi)
                    size = Math.Max(3.0F, Math.Min(size, plotSide / 4))
                    Dim box As New RectangleF(t.Item2.X - size / 2, t.Item2.Y - size / 2, size, size)
                    DrawMarker(g, t.Item3, box, ctx.Dpi)
                    Dim path As New GraphicsPath()
                    path.AddEllipse(box)
                    ctx.Hits.Add(New NHitRegion With {.Path = path, .Element = ChartElement.DataPoint, .Target = t.Item3})
                Next
            End If
            g.SmoothingMode = oldMode
        End Sub

        Private Shared Function Range(series As List(Of NPointSeries), value As Func(Of NPointSeries, Integer, Double)) As Tuple(Of Double, Double)
            Dim lo = Double.PositiveInfinity, hi = Double.NegativeInfinity
            For Each s In series
                For i = 0 To s.Values.Count - 1
                    Dim v = value(s, i)
                    If Double.IsNaN(v) OrElse Double.IsInfinity(v) Then Continue For
                    lo = Math.Min(lo, v) : hi = Math.Max(hi, v)
                Next
            Next
            Return Tuple.Create(lo, hi)
        End Function

        ' Maps a value into [-1, 1]; a flat range maps to 0.
        Private Shared Function Normalize(v As Double, r As Tuple(Of Double, Double)) As Double
            If Double.IsNaN(v) OrElse Double.IsInfinity(v) Then Return Double.NaN
            If Not (r.Item2 > r.Item1) Then Return 0.0
            Return 2.0 * (v - r.Item1) / (r.Item2 - r.Item1) - 1.0
        End Function

        ''' <summary>Draws a series' marker in a box (also used by the legend).</summary>
        Friend Shared Sub DrawMarker(g As Graphics, s As NPointSeries, box As RectangleF, dpi As Single)
            Dim path As New GraphicsPath()
            Dim cx = box.X + box.Width / 2, cy = box.Y + box.Height / 2
            Select Case s.PointShape
                Case PointShape.Circle, PointShape.Sphere
                    path.AddEllipse(box)
                Case PointShape.Triangle
                    path.AddPolygon({New PointF(cx, box.Y), New PointF(box.Right, box.Bottom), New PointF(box.X, box.Bottom)})
                Case PointShape.InvertedTriangle
                    path.AddPolygon({New PointF(box.X, box.Y), New PointF(box.Right, box.Y), New PointF(cx, box.Bottom)})
                Case PointShape.Diamond
                    path.AddPolygon({New PointF(cx, box.Y), New PointF(box.Right, cy), New PointF(cx, box.Bottom), New PointF(box.X, cy)})
                Case PointShape.Cross
                    Dim t = box.Width / 3
                    path.AddRectangle(New RectangleF(box.X, cy - t / 2, box.Width, t))
                    path.AddRectangle(New RectangleF(cx - t / 2, box.Y, t, box.Height))
                    path.FillMode = FillMode.Winding
                Case PointShape.Star
                    Dim p(9) As PointF
                    For k = 0 To 9
                        Dim a = -Math.PI / 2 + k * Math.PI / 5
                        Dim rr = If(k Mod 2 = 0, box.Width / 2, box.Width / 5)
                        p(k) = New PointF(CSng(cx + rr * Math.Cos(a)), CSng(cy + rr * Math.Sin(a)))
                    Next
                    path.AddPolygon(p)
                Case PointShape.Bar
                    path.AddRectangle(New RectangleF(cx - box.Width / 4, box.Y, box.Width / 2, box.Height))
                Case Else
                    path.AddRectangle(box)
            End Select
            Using b As New SolidBrush(If(s.FillStyle, New NColorFillStyle(Color.SteelBlue)).GetEffectiveColor())
                g.FillPath(b, path)
            End Using
            If s.PointShape = PointShape.Sphere AndAlso box.Width >= 6 Then
                Using hl As New SolidBrush(Color.FromArgb(110, Color.White))
                    g.FillEllipse(hl, box.X + box.Width * 0.2F, box.Y + box.Height * 0.15F, box.Width * 0.35F, box.Height * 0.3F)
                End Using
            End If
            Dim pen = If(s.BorderStyle, New NStrokeStyle()).CreatePen(dpi)
            If pen IsNot Nothing Then
                g.DrawPath(pen, path)
                pen.Dispose()
            End If
            path.Dispose()
        End Sub
    End Class

End Namespace
