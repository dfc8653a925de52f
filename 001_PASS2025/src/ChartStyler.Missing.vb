Option Strict Off
Option Explicit On
Imports Nevron.Chart

''' <summary>
''' Members of ChartStyler that its own code calls but no piece holds.
''' </summary>
Partial Module ChartStyler

    ''' <summary>
    ''' The chart's counterpart of AddLegendToDock: the chart becomes a child panel of the dock
    ''' panel CP.
    ''' </summary>
    Public Sub AddChartToPanel(ByRef Chart As NChart, ByRef CP As NDockPanel)
        CP.ChildPanels.Add(Chart)
    End Sub

    ''' <summary>
    ''' One step of the combination counter of BuildPlotData: parameter Lx moves to its next value
    ''' index. Returns True when N(Lx) is still within XY(Lx) (no carry, the scan stops); at the end
    ''' of its range N(Lx) starts again at 1 and False lets the scan carry on to parameter Lx - 1.
    ''' </summary>
    Public Function ByzeroinValidData(ByVal Lx As Integer, ByVal NumParameters As Integer, ByRef N() As Integer, ByRef XY() As Integer) As Boolean
        N(Lx) = N(Lx) + ConstantTable2.ConstantHashValue(1)
        If N(Lx) <= XY(Lx) Then Return True
        N(Lx) = ConstantTable2.ConstantHashValue(1)
        Return False
    End Function

    ''' <summary>
    ''' Puts a 3D layout on a chart (the 3-D settings window's preview and the scatter window's chart):
    ''' the rotation and elevation of the view, and, when the box is not fitted to the viewer
    ''' (Autofit No), its height and depth relative to its width. chartIndex names the chart in its
    ''' window; the layout is applied the same way to each.
    ''' </summary>
    Public Sub ApplyLayout3D(ByVal chartIndex As Integer, ByVal Layout As Layout3DStructure, ByVal Chart As NChart)
        If Chart Is Nothing Then Exit Sub
        Chart.Rotation = CSng(Layout.Rotation)
        Chart.Elevation = CSng(Layout.Elevation)
        If Layout.Autofit = PASS_2025.Enums._YesNo.No AndAlso Layout.Width > 0 Then
            Chart.HeightPercent = CSng(100 * Layout.Height / Layout.Width)
            Chart.DepthPercent = CSng(100 * Layout.Depth / Layout.Width)
        End If
    End Sub

    ''' <summary>
    ''' The gradient counterpart of ButtonImages.SetFillButton: shows gradient on the split button's face, framed
    ''' like StyleApplier.SetButtonColor (mode -1 fills the whole face, any other mode leaves a
    ''' one-pixel frame). kind is passed on as the brush extent.
    ''' </summary>
    Public Sub wza(ByVal mode As Integer, ByVal kind As Integer, ByRef button As GALVITRO2.SplitButton, ByRef gradient As ChartModel.GradientStructure)
        If button Is Nothing Then Exit Sub
        Dim w As Integer = Math.Max(button.Width - 8, 4)
        Dim h As Integer = Math.Max(button.Height - 8, 4)
        Dim fill As New ChartModel.FillStructure
        fill.BrushType = 2
        fill.Gradient = gradient
        Dim inset As Integer = If(mode = -1, 0, 1)
        fill.Bounds = New RectangleF(inset, inset, w - 2 * inset, h - 2 * inset)
        Dim swatch As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(swatch)
            g.Clear(Color.White)
            Dim brush As Brush = Nothing
            ButtonImages.CreateFillBrush(255, kind, fill, brush)
            If brush IsNot Nothing Then
                g.FillRectangle(brush, fill.Bounds)
                brush.Dispose()
            End If
            g.DrawRectangle(Pens.Gray, 0, 0, w - 1, h - 1)
        End Using
        button.Image = swatch
    End Sub

End Module
