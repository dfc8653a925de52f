' Plain stand-in for the Nevron Chart renderer (Windows Forms part): NChartControl, the control the
' program's 3-D chart windows show (SurfacePlot3DFrm, MetaDisplay3DFrm, ScatterPlot3DConverter).
' It holds the panels it is given (charts, legends, labels, dock panels), lays them out, draws them
' with GDI+ (see Chart.vb), answers HitTest from what it drew, sets its cursor through the mouse
' service and can give back a bitmap of itself. Written from the callers' usage only.

Imports System.Drawing.Drawing2D
Imports Nevron.Chart
Imports Nevron.GraphicsCore

Namespace Nevron.Chart.WinForm

    ''' <summary>Saved control state (the designer loads one from resources); kept, not interpreted.</summary>
    <Serializable>
    Public Class NState
    End Class

    ''' <summary>The mouse service: the cursor shown over the control.</summary>
    Public Interface INMouseService
        Property DefaultCursor As Cursor
    End Interface

    ''' <summary>Result of NChartControl.HitTest.</summary>
    Public Class NHitTestResult
        Friend Sub New(element As ChartElement, obj As Object)
            ChartElement = element
            [Object] = obj
        End Sub

        ''' <summary>The kind of element under the point.</summary>
        Public ReadOnly Property ChartElement As ChartElement

        ''' <summary>The panel, wall or series under the point, or Nothing.</summary>
        Public ReadOnly Property [Object] As Object
    End Class

    ''' <summary>Measuring context of a view (handed to NDocument.RecalcLayout).</summary>
    Public Class NViewContext
        Friend Sub New(owner As NChartControl)
            Me.Owner = owner
        End Sub

        Friend ReadOnly Property Owner As NChartControl
    End Class

    ''' <summary>The control's view: its context and its services.</summary>
    Public Class NChartView
        Private ReadOnly _owner As NChartControl
        Private ReadOnly _context As NViewContext
        Private ReadOnly _mouse As MouseService

        Friend Sub New(owner As NChartControl)
            _owner = owner
            _context = New NViewContext(owner)
            _mouse = New MouseService(owner)
        End Sub

        Public ReadOnly Property Context As NViewContext
            Get
                Return _context
            End Get
        End Property

        ''' <summary>The service of the given type (INMouseService), or Nothing.</summary>
        Public Function GetServiceOfType(serviceType As Type) As Object
            If serviceType IsNot Nothing AndAlso serviceType.IsAssignableFrom(GetType(MouseService)) Then Return _mouse
            Return Nothing
        End Function

        Private NotInheritable Class MouseService
            Implements INMouseService

            Private ReadOnly _owner As NChartControl

            Public Sub New(owner As NChartControl)
                _owner = owner
            End Sub

            Public Property DefaultCursor As Cursor Implements INMouseService.DefaultCursor
                Get
                    Return _owner.Cursor
                End Get
                Set(value As Cursor)
                    If value IsNot Nothing AndAlso _owner.Cursor IsNot value Then _owner.Cursor = value
                End Set
            End Property
        End Class
    End Class

    ''' <summary>The control's document: lays the panels out.</summary>
    Public Class NDocument
        Private ReadOnly _owner As NChartControl

        Friend Sub New(owner As NChartControl)
            _owner = owner
        End Sub

        ''' <summary>Brings the document up to date (layout happens in RecalcLayout and when painting).</summary>
        Public Sub Calculate()
        End Sub

        ''' <summary>Lays the panels out at the control's current size, so ContentArea values are current.</summary>
        Public Sub RecalcLayout(context As NViewContext)
            Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                _owner.LayoutPanels(g)
            End Using
        End Sub
    End Class

    ''' <summary>A read-only view of the panels of one type, found anywhere in the panel tree.</summary>
    Public Class NPanelView(Of T As NPanel)
        Implements IEnumerable(Of T)

        Private ReadOnly _owner As NChartControl

        Friend Sub New(owner As NChartControl)
            _owner = owner
        End Sub

        Private Function Items() As List(Of T)
            Dim result As New List(Of T)
            Collect(_owner.Panels, result)
            Return result
        End Function

        Private Shared Sub Collect(panels As IEnumerable(Of NPanel), result As List(Of T))
            For Each p In panels
                If p Is Nothing Then Continue For
                If TypeOf p Is T Then result.Add(DirectCast(p, T))
                If TypeOf p Is NDockPanel Then Collect(DirectCast(p, NDockPanel).ChildPanels, result)
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items().Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return Items()(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return Items().GetEnumerator()
        End Function

        Private Function GetEnumeratorUntyped() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' The chart control. A new control holds one legend (docked right) and one chart (filling the
    ''' rest); Panels can be cleared and refilled. Charts and Legends list the NChart and NLegend
    ''' panels found anywhere in Panels.
    ''' </summary>
    Public Class NChartControl
        Inherits Control

        Private ReadOnly _panels As New NPanelCollection(Nothing)
        Private ReadOnly _charts As NPanelView(Of NChart)
        Private ReadOnly _legends As NPanelView(Of NLegend)
        Private ReadOnly _view As NChartView
        Private ReadOnly _document As NDocument
        Private _hits As New List(Of NHitRegion)

        Public Sub New()
            _charts = New NPanelView(Of NChart)(Me)
            _legends = New NPanelView(Of NLegend)(Me)
            _view = New NChartView(Me)
            _document = New NDocument(Me)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            _panels.Add(New NLegend())
            _panels.Add(New NChart())
        End Sub

        Public ReadOnly Property Panels As NPanelCollection
            Get
                Return _panels
            End Get
        End Property

        Public ReadOnly Property Charts As NPanelView(Of NChart)
            Get
                Return _charts
            End Get
        End Property

        Public ReadOnly Property Legends As NPanelView(Of NLegend)
            Get
                Return _legends
            End Get
        End Property

        Public ReadOnly Property View As NChartView
            Get
                Return _view
            End Get
        End Property

        Public ReadOnly Property Document As NDocument
            Get
                Return _document
            End Get
        End Property

        ''' <summary>Kept for the designer; the control repaints when Refresh is called or it is shown.</summary>
        Public Property AutoRefresh As Boolean

        ''' <summary>Keys the control handles itself; kept for the designer.</summary>
        Public Property InputKeys As Keys() = New Keys() {}

        ''' <summary>Saved state from the designer's resources; kept, not interpreted.</summary>
        Public Property State As NState

        ''' <summary>What was drawn at (x, y) on the last paint (the topmost element).</summary>
        Public Function HitTest(x As Integer, y As Integer) As NHitTestResult
            If _hits.Count = 0 AndAlso Width > 0 AndAlso Height > 0 Then
                Using bmp = ToBitmap()
                End Using
            End If
            For i = _hits.Count - 1 To 0 Step -1
                If _hits(i).Path.IsVisible(x, y) Then Return New NHitTestResult(_hits(i).Element, _hits(i).Target)
            Next
            If x >= 0 AndAlso y >= 0 AndAlso x < Width AndAlso y < Height Then Return New NHitTestResult(ChartElement.ControlBackground, Me)
            Return New NHitTestResult(ChartElement.None, Nothing)
        End Function

        Public Function HitTest(p As Point) As NHitTestResult
            Return HitTest(p.X, p.Y)
        End Function

        ''' <summary>A picture of the control at its current size.</summary>
        Public Function ToBitmap() As Bitmap
            Dim bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
            Using g = Graphics.FromImage(bmp)
                Render(g)
            End Using
            Return bmp
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Render(e.Graphics)
            MyBase.OnPaint(e)
        End Sub

        Private Function NewContext(g As Graphics) As NRenderContext
            Dim ctx As New NRenderContext With {.Graphics = g, .Dpi = If(g.DpiX > 0, g.DpiX, 96.0F), .DefaultFont = Font}
            For Each c In _charts
                ctx.Series.AddRange(c.Series)
            Next
            Return ctx
        End Function

        ''' <summary>Lays the panels out in the client area.</summary>
        Friend Function LayoutPanels(g As Graphics) As NRenderContext
            Dim ctx = NewContext(g)
            NDockPanel.LayoutChildren(_panels, New RectangleF(0, 0, Width, Height), ctx)
            Return ctx
        End Function

        Private Sub Render(g As Graphics)
            Using b As New SolidBrush(BackColor)
                g.FillRectangle(b, 0, 0, Width, Height)
            End Using
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Dim ctx = LayoutPanels(g)
            For Each p In _panels
                If p IsNot Nothing AndAlso p.Visible Then p.Paint(ctx)
            Next
            Dim old = _hits
            _hits = ctx.Hits
            For Each h In old
                h.Path.Dispose()
            Next
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each h In _hits
                    h.Path.Dispose()
                Next
                _hits.Clear()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace Nevron.Chart.WinForm.Controls
    ' The program imports this namespace without using anything from it; the marker makes the
    ' namespace exist in the assembly so the Imports resolves.
    Friend Module NamespaceMarker
    End Module
End Namespace
