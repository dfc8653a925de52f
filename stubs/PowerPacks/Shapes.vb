' Small working replacement for the Visual Basic Power Packs shapes, written from the program's
' usage (AxisExtendFrm/AxisExtendFrm2 diagrams, FillColorFrm/FillColorFrm2/GradientFrm slider
' tracks, RectangleShape fields of the plot forms): a ShapeContainer control that paints the
' LineShape, OvalShape and RectangleShape objects it holds. Shapes are plain components; any change
' to a property that affects their look repaints the container. No shape events are provided.

Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>How the inside of an oval or rectangle is painted.</summary>
    Public Enum FillStyle
        ''' <summary>
        ''' The Power Packs FillStyle enum also offers hatch and percent patterns; this stub has
        ''' only Transparent and Solid.
        ''' </summary>
        Transparent = 0
        Solid = 1
    End Enum

    ''' <summary>Base of every shape: name, state, border and the container it sits in.</summary>
    Public MustInherit Class Shape
        Inherits Component

        Private _parent As ShapeContainer
        Private _name As String = String.Empty
        Private _enabled As Boolean = True
        Private _visible As Boolean = True
        Private _borderColor As Color = SystemColors.WindowText
        Private _borderStyle As DashStyle = DashStyle.Solid
        Private _borderWidth As Integer = 1

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, String.Empty)
            End Set
        End Property

        Public Property AccessibleDescription As String
        Public Property AccessibleName As String
        Public Property Tag As Object

        ''' <summary>The shape's container; set when the shape is added to ShapeContainer.Shapes.</summary>
        Public Property Parent As ShapeContainer
            Get
                Return _parent
            End Get
            Set(value As ShapeContainer)
                If value Is _parent Then Return
                If _parent IsNot Nothing Then _parent.Shapes.Remove(Me)
                If value IsNot Nothing Then value.Shapes.Add(Me) Else _parent = Nothing
            End Set
        End Property

        Friend Sub SetParent(container As ShapeContainer)
            _parent = container
        End Sub

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If _visible = value Then Return
                _visible = value
                Invalidate()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                If _borderColor = value Then Return
                _borderColor = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Dash style of the border. Values outside the drawable styles draw solid.</summary>
        Public Property BorderStyle As DashStyle
            Get
                Return _borderStyle
            End Get
            Set(value As DashStyle)
                If _borderStyle = value Then Return
                _borderStyle = value
                Invalidate()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return _borderWidth
            End Get
            Set(value As Integer)
                If _borderWidth = value Then Return
                _borderWidth = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Paints this shape above the other shapes of its container.</summary>
        Public Sub BringToFront()
            If _parent IsNot Nothing Then _parent.Shapes.MoveToEnd(Me)
        End Sub

        ''' <summary>Paints this shape below the other shapes of its container.</summary>
        Public Sub SendToBack()
            If _parent IsNot Nothing Then _parent.Shapes.MoveToStart(Me)
        End Sub

        ''' <summary>Asks the container to repaint.</summary>
        Public Sub Invalidate()
            If _parent IsNot Nothing AndAlso Not _parent.IsDisposed AndAlso Not _parent.Disposing Then _parent.Invalidate()
        End Sub

        Public Sub Refresh()
            If _parent IsNot Nothing Then _parent.Refresh()
        End Sub

        ''' <summary>Draws the shape in container coordinates.</summary>
        Friend MustOverride Sub Draw(g As Graphics)

        ''' <summary>A pen for the border, or Nothing when no border is drawn.</summary>
        Friend Function CreateBorderPen() As Pen
            If _borderWidth <= 0 OrElse _borderColor.A = 0 Then Return Nothing
            Dim pen As New Pen(_borderColor, _borderWidth)
            Select Case _borderStyle
                Case DashStyle.Solid, DashStyle.Dash, DashStyle.Dot, DashStyle.DashDot, DashStyle.DashDotDot
                    pen.DashStyle = _borderStyle
                Case Else
                    pen.DashStyle = DashStyle.Solid
            End Select
            Return pen
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _parent IsNot Nothing Then _parent.Shapes.Remove(Me)
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A straight line from (X1, Y1) to (X2, Y2), in container coordinates.</summary>
    Public Class LineShape
        Inherits Shape

        Private _x1, _y1, _x2, _y2 As Integer

        Public Sub New()
        End Sub

        Public Sub New(x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
            _x1 = x1 : _y1 = y1 : _x2 = x2 : _y2 = y2
        End Sub

        Public Property X1 As Integer
            Get
                Return _x1
            End Get
            Set(value As Integer)
                If _x1 = value Then Return
                _x1 = value
                Invalidate()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _y1
            End Get
            Set(value As Integer)
                If _y1 = value Then Return
                _y1 = value
                Invalidate()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _x2
            End Get
            Set(value As Integer)
                If _x2 = value Then Return
                _x2 = value
                Invalidate()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _y2
            End Get
            Set(value As Integer)
                If _y2 = value Then Return
                _y2 = value
                Invalidate()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics)
            Using pen = CreateBorderPen()
                If pen IsNot Nothing Then
                    ' Straight lines are drawn without smoothing so that 1-pixel lines stay crisp.
                    Dim old = g.SmoothingMode
                    g.SmoothingMode = If(_x1 = _x2 OrElse _y1 = _y2, SmoothingMode.None, SmoothingMode.AntiAlias)
                    g.DrawLine(pen, _x1, _y1, _x2, _y2)
                    g.SmoothingMode = old
                End If
            End Using
        End Sub
    End Class

    ''' <summary>A shape with a bounding box and a fill (oval or rectangle).</summary>
    Public MustInherit Class SimpleShape
        Inherits Shape

        Private _bounds As New Rectangle(0, 0, 75, 23)
        Private _fillColor As Color = Color.Black
        Private _fillGradientColor As Color = Color.Black
        ''' <summary>
        ''' Unlike the Power Packs SimpleShape, this stub has no BackColor or BackStyle, so the
        ''' inside is painted only when FillStyle is Solid, and then with FillColor.
        ''' </summary>
        Private _fillStyle As FillStyle = FillStyle.Transparent

        Public Property Location As Point
            Get
                Return _bounds.Location
            End Get
            Set(value As Point)
                SetBounds(New Rectangle(value, _bounds.Size))
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _bounds.Size
            End Get
            Set(value As Size)
                SetBounds(New Rectangle(_bounds.Location, value))
            End Set
        End Property

        Public Property Left As Integer
            Get
                Return _bounds.X
            End Get
            Set(value As Integer)
                SetBounds(New Rectangle(value, _bounds.Y, _bounds.Width, _bounds.Height))
            End Set
        End Property

        Public Property Top As Integer
            Get
                Return _bounds.Y
            End Get
            Set(value As Integer)
                SetBounds(New Rectangle(_bounds.X, value, _bounds.Width, _bounds.Height))
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _bounds.Width
            End Get
            Set(value As Integer)
                SetBounds(New Rectangle(_bounds.X, _bounds.Y, value, _bounds.Height))
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return _bounds.Height
            End Get
            Set(value As Integer)
                SetBounds(New Rectangle(_bounds.X, _bounds.Y, _bounds.Width, value))
            End Set
        End Property

        Public ReadOnly Property Bounds As Rectangle
            Get
                Return _bounds
            End Get
        End Property

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                If _fillColor = value Then Return
                _fillColor = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Kept for the designer; only solid and transparent fills are drawn.</summary>
        Public Property FillGradientColor As Color
            Get
                Return _fillGradientColor
            End Get
            Set(value As Color)
                _fillGradientColor = value
            End Set
        End Property

        ''' <summary>Solid fills with FillColor; any other value leaves the inside unpainted.</summary>
        Public Property FillStyle As FillStyle
            Get
                Return _fillStyle
            End Get
            Set(value As FillStyle)
                If _fillStyle = value Then Return
                _fillStyle = value
                Invalidate()
            End Set
        End Property

        Private Sub SetBounds(value As Rectangle)
            If value = _bounds Then Return
            _bounds = value
            Invalidate()
        End Sub

        Friend Overrides Sub Draw(g As Graphics)
            ' The border is drawn on the bounding box's last pixel row and column, as a control's
            ' border would be.
            Dim box As New Rectangle(_bounds.X, _bounds.Y, Math.Max(0, _bounds.Width - 1), Math.Max(0, _bounds.Height - 1))
            If _fillStyle = FillStyle.Solid AndAlso _fillColor.A <> 0 Then
                Using brush As New SolidBrush(_fillColor)
                    FillOutline(g, brush, box)
                End Using
            End If
            Using pen = CreateBorderPen()
                If pen IsNot Nothing Then DrawOutline(g, pen, box)
            End Using
        End Sub

        Friend MustOverride Sub FillOutline(g As Graphics, brush As Brush, box As Rectangle)
        Friend MustOverride Sub DrawOutline(g As Graphics, pen As Pen, box As Rectangle)
    End Class

    ''' <summary>An ellipse inside its bounding box.</summary>
    Public Class OvalShape
        Inherits SimpleShape

        Public Sub New()
        End Sub

        Friend Overrides Sub FillOutline(g As Graphics, brush As Brush, box As Rectangle)
            g.FillEllipse(brush, box)
        End Sub

        Friend Overrides Sub DrawOutline(g As Graphics, pen As Pen, box As Rectangle)
            g.DrawEllipse(pen, box)
        End Sub
    End Class

    ''' <summary>A rectangle given by its bounding box.</summary>
    Public Class RectangleShape
        Inherits SimpleShape

        Public Sub New()
        End Sub

        Friend Overrides Sub FillOutline(g As Graphics, brush As Brush, box As Rectangle)
            g.FillRectangle(brush, box)
        End Sub

        Friend Overrides Sub DrawOutline(g As Graphics, pen As Pen, box As Rectangle)
            g.DrawRectangle(pen, box)
        End Sub
    End Class

    ''' <summary>The shapes of one container, in painting order (last is on top).</summary>
    Public Class ShapeCollection
        Implements IEnumerable(Of Shape)

        Private ReadOnly _owner As ShapeContainer
        Private ReadOnly _items As New List(Of Shape)

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Shape
            Get
                Return _items(index)
            End Get
        End Property

        Public Sub Add(value As Shape)
            If value Is Nothing OrElse _items.Contains(value) Then Return
            If value.Parent IsNot Nothing Then value.Parent.Shapes.Remove(value)
            _items.Add(value)
            value.SetParent(_owner)
            InvalidateOwner()
        End Sub

        Public Sub AddRange(shapes As Shape())
            If shapes Is Nothing Then Return
            For Each s In shapes
                Add(s)
            Next
        End Sub

        Public Sub Remove(value As Shape)
            If value Is Nothing OrElse Not _items.Remove(value) Then Return
            value.SetParent(Nothing)
            InvalidateOwner()
        End Sub

        Public Sub Clear()
            For Each s In _items
                s.SetParent(Nothing)
            Next
            _items.Clear()
            InvalidateOwner()
        End Sub

        Public Function Contains(value As Shape) As Boolean
            Return _items.Contains(value)
        End Function

        Public Function IndexOf(value As Shape) As Integer
            Return _items.IndexOf(value)
        End Function

        Private Sub InvalidateOwner()
            If Not _owner.IsDisposed AndAlso Not _owner.Disposing Then _owner.Invalidate()
        End Sub

        Friend Sub MoveToEnd(value As Shape)
            If _items.Remove(value) Then _items.Add(value) : InvalidateOwner()
        End Sub

        Friend Sub MoveToStart(value As Shape)
            If _items.Remove(value) Then _items.Insert(0, value) : InvalidateOwner()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of Shape) Implements IEnumerable(Of Shape).GetEnumerator
            Return _items.GetEnumerator()
        End Function

        Private Function GetEnumeratorUntyped() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' A control with a transparent background that paints its shapes. It is placed on a panel
    ''' or form (Controls.Add) and the shapes are given in its own coordinates.
    ''' </summary>
    Public Class ShapeContainer
        Inherits UserControl

        Private ReadOnly _shapes As ShapeCollection

        Public Sub New()
            _shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Transparent
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return _shapes
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            For Each s In _shapes.ToArray()
                If s.Visible Then s.Draw(g)
            Next
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each s In _shapes.ToArray()
                    s.Dispose()
                Next
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
