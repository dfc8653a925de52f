' Draws a density trace panel, which is a set of smoothed density curves laid along one edge of a
' plot, vertically or horizontally. DrawTracePlot passes the raw data and group labels to
' ComputeDensityTrace. It then maps the returned coordinate pairs into pixel polygons, one per
' group or one combined. Each polygon is filled and outlined inside a temporary clip rectangle,
' and then the panel frame is drawn. The edge offsets E, F, cx1 and cx2 set in the orientation
' branch are reused for both the background fill and the final frame, so those two always line up.
#Region "Imports"

Imports System.Math

#End Region

Partial Module ChartRenderer

#Region "Subprograms"
    ''' <summary>
    ''' Renders the trace described by p into gr using the values in Data, grouped by Group and
    ''' GroupNum. Sym supplies per-group fills when the colour source settings ask for them. It also
    ''' writes the computed LeftEdge, RightEdge, TopEdge and BottomEdge into p. The later clip box
    ''' and frame drawing read those edges back.
    ''' </summary>
    Public Sub DrawTracePlot(ByVal p As BorderDTraceType, ByVal g As MetaType, ByVal Data() As Double, ByVal Group() As Integer, ByVal GroupNum() As Integer, ByVal Sym As SymbolGroupsStructure, ByRef gr As Graphics)
        Dim D As DensityTraceType
        Dim QRange As ChartModel.XYMinMaxType

        ' With fewer than 15 observations nothing at all is drawn, not even the background or
        ' frame.
        If p.N >= 15 Then
            D.DensityPercent = p.PcntData
            D.NumDensities = p.NumCalcs
            D.XMax = p.XMax
            D.XMin = p.XMin
            ' The bandwidth is a twentieth of the data range, e.g. XMin 0 and XMax 10 give Wide
            ' 0.5.
            D.Wide = (p.XMax - p.XMin) / 20
            Dim Array(0, 0) As LinearModelTypes.CoordinatePair
            Dim NumGroups As Integer = p.NumGroups
            Dim G1 As Integer = 1
            ' Trace type 1 collapses all groups into a single trace stored at group index 0.
            ' Otherwise groups 1 to NumGroups are drawn and index 0 is skipped.
            If p.DTraceType = 1 Then NumGroups = 0 : G1 = 0
            ' Array comes back indexed as (group, point). Points 1 to NumCalcs are used below,
            ' with X as the data value and Y as the density.
            ComputeDensityTrace(p.N, NumGroups, Data, Group, GroupNum, Array, D)

            Dim XRange As Double = Abs(p.XMax - p.XMin)
            ' Floors the data range so a constant or near-constant data set cannot divide by zero
            ' in the scale factors.
            If XRange <= 0.05 Then XRange = 0.05
            ' Each polygon has InPoints + 1 vertices, indices 0 to InPoints. Index 0 and index
            ' InPoints sit on the baseline, and indices 1 to NumCalcs follow the curve. The shape
            ' therefore closes back to its base.
            Dim InPoints As Integer = p.NumCalcs + 1
            ' Sized to NumGroups + 1 so that both the combined case (index 0) and the grouped case
            ' (1 to NumGroups) fit.
            Dim PointVector(NumGroups) As ChartModel.PointVectorType
            Dim XScale As Double
            Dim YScale As Double
            Dim E As Integer
            Dim F As Integer
            Dim cx1 As Integer
            Dim cx2 As Integer

            Dim PictureWide As Integer
            Dim PictureHigh As Integer

            Dim myBox As New RectangleF

            Dim MaxX As Integer
            Dim TheX As Integer
            Dim TheY As Integer

            Dim BottomY As Integer
            Dim Here As Integer

            Select Case p.VertHort

                Case 0

                    E = 0
                    F = 0
                    ' In the vertical layout the background and frame are stretched only at the
                    ' top and bottom, by amounts taken from g. E and F stay 0.
                    cx1 = -g.iExtend(ConstantTable2.ConstantHashValue(12))
                    cx2 = g.iExtend(2)

                    p.LeftEdge = p.LeftOrTop
                    ' MaxIntValue keeps the panel at least one pixel thick even when Width is zero
                    ' or negative.
                    p.RightEdge = p.LeftOrTop + NumericHelpers.MaxIntValue(p.Width, 1)
                    p.TopEdge = p.Bound1
                    p.BottomEdge = p.Bound2
                    If p.ShowPlotFill <> 0 Then FillGradientRectangle(p.PlotFillTransparency, p.PlotFill, p.LeftEdge + E, p.RightEdge + F, p.TopEdge + cx1, p.BottomEdge + cx2, gr)

                    PictureHigh = Abs(p.TopEdge - p.BottomEdge)
                    PictureWide = Abs(p.RightEdge - p.LeftEdge)

                    ' The data axis runs vertically here, so data units map onto the panel height.
                    ' For example, a height of 200 px over a range of 10 gives 20 px per unit.
                    XScale = PictureHigh / XRange
                    ' A density equal to MaxDensity reaches PictureWide / 37 pixels from the
                    ' baseline. When MaxDensity is 0.05 or less, a fixed small scale is used
                    ' instead of dividing by it.
                    If D.MaxDensity > 0.05 Then YScale = PictureWide / (D.MaxDensity * 37.0) Else YScale = 0.05

                    For X = G1 To NumGroups
                        PointVector(X).PT = New Point(InPoints) {}

                        ' Data values are measured upward from the bottom edge, so larger values
                        ' appear higher on screen.
                        BottomY = p.BottomEdge
                        ' MaxX is the baseline column. Faces and Position pick either the left or
                        ' the right edge, inset by one eighth of the trace line width. For
                        ' example, with Faces 0 and Position 0 the baseline is the left edge and
                        ' the curve grows rightward.
                        Select Case p.Faces
                            Case 0
                                Select Case p.Position
                                    Case 0
                                        MaxX = CInt(p.LeftEdge + p.DTFrame.Group(0).Style.Width / 8)
                                    Case 1
                                        MaxX = CInt(p.RightEdge - p.DTFrame.Group(0).Style.Width / 8)
                                End Select
                            Case 1
                                Select Case p.Position
                                    Case 0
                                        MaxX = CInt(p.RightEdge - p.DTFrame.Group(0).Style.Width / 8)
                                    Case 1
                                        MaxX = CInt(p.LeftEdge + p.DTFrame.Group(0).Style.Width / 8)
                                End Select
                        End Select

                        ' The first and last vertices use the data values of curve points 1 and
                        ' NumCalcs but sit on the baseline. This makes the filled area a closed
                        ' shape.
                        For I = 0 To InPoints

                            Select Case I
                                Case 0
                                    TheX = MaxX
                                    TheY = CInt(BottomY - (Array(X, 1).X - p.XMin) * XScale)
                                Case InPoints
                                    TheX = MaxX
                                    TheY = CInt(BottomY - (Array(X, p.NumCalcs).X - p.XMin) * XScale)
                                ' The sign of the density offset matches the side chosen for MaxX,
                                ' so the curve always grows away from its baseline edge and into
                                ' the panel.
                                Case Else
                                    Select Case p.Faces
                                        Case 0
                                            Select Case p.Position
                                                Case 0
                                                    TheX = CInt(MaxX + (Array(X, I).Y) * YScale)
                                                Case 1
                                                    TheX = CInt(MaxX - (Array(X, I).Y) * YScale)
                                            End Select
                                        Case 1
                                            Select Case p.Position
                                                Case 0
                                                    TheX = CInt(MaxX - (Array(X, I).Y) * YScale)
                                                Case 1
                                                    TheX = CInt(MaxX + (Array(X, I).Y) * YScale)
                                            End Select
                                    End Select

                                    TheY = CInt(BottomY - (Array(X, I).X - p.XMin) * XScale)

                            End Select

                            ' QRange gathers the bounding box of every vertex of every group. The
                            ' fill and outline routines below receive it.
                            PlotDrawing.UpdateMinMaxBounds(TheX, TheY, QRange)
                            PointVector(X).PT(I) = New Point(TheX, TheY)
                        Next

                    Next

                Case 1

                    ' In the horizontal layout the stretch moves to the left and right sides
                    ' instead, and cx1 and cx2 stay 0.
                    E = -g.iExtend(0)
                    F = g.iExtend(1)
                    cx1 = 0
                    cx2 = 0
                    p.TopEdge = p.LeftOrTop
                    ' Here LeftOrTop and Width describe the vertical extent, while Bound1 and
                    ' Bound2 give the horizontal span.
                    p.BottomEdge = p.LeftOrTop + NumericHelpers.MaxIntValue(p.Width, 1)
                    p.LeftEdge = p.Bound1
                    p.RightEdge = p.Bound2
                    If p.ShowPlotFill <> 0 Then FillGradientRectangle(p.PlotFillTransparency, p.PlotFill, p.LeftEdge + E, p.RightEdge + F, p.TopEdge + cx1, p.BottomEdge + cx2, gr)

                    PictureHigh = Abs(p.TopEdge - p.BottomEdge)
                    PictureWide = Abs(p.RightEdge - p.LeftEdge)

                    ' The roles swap: density now spans the panel height, and the data range spans
                    ' its width.
                    If D.MaxDensity > 0.05 Then YScale = PictureHigh / (D.MaxDensity * 37.0) Else YScale = 0.05
                    XScale = PictureWide / XRange

                    For X = G1 To NumGroups
                        PointVector(X).PT = New Point(InPoints) {}

                        ' Despite its name, BottomY holds the left edge here, because data values
                        ' run rightward from it.
                        BottomY = p.LeftEdge
                        ' MaxX now holds a baseline row, either the top or the bottom edge inset
                        ' by one eighth of the line width.
                        Select Case p.Faces
                            Case 0
                                Select Case p.Position
                                    Case 0
                                        MaxX = CInt(p.TopEdge + p.DTFrame.Group(0).Style.Width / 8)
                                    Case 1
                                        MaxX = CInt(p.BottomEdge - p.DTFrame.Group(0).Style.Width / 8)
                                End Select
                            Case 1
                                Select Case p.Position
                                    Case 0
                                        MaxX = CInt(p.BottomEdge - p.DTFrame.Group(0).Style.Width / 8)
                                    Case 1
                                        MaxX = CInt(p.TopEdge + p.DTFrame.Group(0).Style.Width / 8)
                                End Select
                        End Select


                        For I = 0 To InPoints

                            Select Case I
                                Case 0
                                    ' The closing vertices again sit on the baseline row, at the
                                    ' first and last curve data values.
                                    TheX = CInt((Array(X, 1).X - p.XMin) * XScale + BottomY)
                                    TheY = MaxX
                                Case InPoints
                                    TheX = CInt((Array(X, p.NumCalcs).X - p.XMin) * XScale + BottomY)
                                    TheY = MaxX
                                Case Else

                                    TheX = CInt((Array(X, I).X - p.XMin) * XScale + BottomY)

                                    Select Case p.Faces
                                        Case 0
                                            Select Case p.Position
                                                Case 0
                                                    TheY = CInt(MaxX + (Array(X, I).Y) * YScale)
                                                Case 1
                                                    TheY = CInt(MaxX - (Array(X, I).Y) * YScale)
                                            End Select
                                        Case 1
                                            Select Case p.Position
                                                Case 0
                                                    TheY = CInt(MaxX - (Array(X, I).Y) * YScale)
                                                Case 1
                                                    TheY = CInt(MaxX + (Array(X, I).Y) * YScale)
                                            End Select
                                    End Select

                            End Select

                            PlotDrawing.UpdateMinMaxBounds(TheX, TheY, QRange)
                            PointVector(X).PT(I) = New Point(TheX, TheY)
                        Next

                    Next

            End Select

            ' The current clip is saved so it can be restored once the curves are drawn. This
            ' limits the clip box to the trace drawing only.
            Dim StoreWindow As RectangleF = gr.ClipBounds

            ' Min and max are taken because the edges may be reversed. This keeps the clip
            ' rectangle's width and height non-negative.
            Dim BoxLeft As Single = NumericHelpers.MinOfTwoInts(p.LeftEdge, p.RightEdge)
            Dim BoxRight As Single = NumericHelpers.MaxIntValue(p.LeftEdge, p.RightEdge)
            Dim BoxTop As Single = NumericHelpers.MinOfTwoInts(p.BottomEdge, p.TopEdge)
            Dim BoxHigh As Single = NumericHelpers.MaxFloat(NumericHelpers.MaxIntValue(p.BottomEdge, p.TopEdge) - BoxTop, 0)
            Dim BoxWide As Single = NumericHelpers.MaxFloat(BoxRight - BoxLeft, 0)
            myBox = New RectangleF(BoxLeft, BoxTop, BoxWide, BoxHigh)
            gr.SetClip(myBox)

            For Z = G1 To NumGroups

                Dim SymbolIndex As Integer = Z
                ' The combined trace takes its styling from symbol group 1, since its own index is
                ' 0.
                If p.DTraceType = 1 Then SymbolIndex = 1

                If p.ShowDTFill <> 0 Then
                    ' Colour source 0 fills with the panel's own trace fill. Colour source 1 fills
                    ' with a clone of the group's symbol fill, so the shared symbol settings are
                    ' not changed by the fill call.
                    Select Case p.FillColorSource
                        Case 0
                            FillSymbolArea(p.PolygonFillType, p.DTFillTransparency, p.DTFill, InPoints, PointVector(Z).PT, QRange, gr)
                        Case 1
                            Dim Fl As New FillStructure
                            Fl = CType(SelectSymbol(SymbolIndex, Sym).Fill.Clone, FillStructure)
                            FillSymbolArea(p.PolygonFillType, p.DTFillTransparency, Fl, InPoints, PointVector(Z).PT, QRange, gr)
                    End Select
                End If
                If p.ShowDTFrame <> 0 Then
                    ' The outline takes only curve vertices 1 to NumCalcs and leaves out the two
                    ' baseline vertices, so no line is drawn along the base. For example, with
                    ' NumCalcs 50, FP(0 to 49) comes from PT(1 to 50).
                    Dim NP As Integer = p.NumCalcs - 1
                    Dim FP(NP) As Point
                    Dim J As Integer
                    For J = 0 To NP Step 1
                        FP(J) = PointVector(Z).PT(J + 1)
                    Next
                    Select Case p.LineColorSource
                        Case 0
                            DrawLinePolygon(p.PolygonFillType, p.DTFrame.Group(0).Transparency, p.DTFrame, p.NumCalcs, FP, QRange, gr)
                        Case 1
                            Dim lineData As New LineGroupsStructure
                            ' The frame settings are cloned before group 0's fill is swapped for
                            ' the symbol's fill, so p.DTFrame keeps its own colour. Transparency
                            ' still comes from p.DTFrame.
                            lineData = CType(p.DTFrame.Clone, LineGroupsStructure)
                            With lineData.Group(0)
                                .Fill = CType(SelectSymbol(SymbolIndex, Sym).Fill.Clone, FillStructure)
                            End With
                            DrawLinePolygon(p.PolygonFillType, p.DTFrame.Group(0).Transparency, lineData, p.NumCalcs, FP, QRange, gr)
                    End Select

                End If
            Next

            ' The clip is restored before the panel frame is drawn, so the frame can extend past
            ' the panel box through the E, F, cx1 and cx2 offsets.
            gr.SetClip(StoreWindow)

            If p.ShowPlotFrame <> 0 Then
                ' Setting 1 draws a single line along the baseline side only. Setting 0 draws the
                ' full frame around the stretched panel rectangle.
                Select Case p.ShowFrameBaseOnly
                    Case 1
                        Dim j As Integer = CInt(p.DTFrame.Group(0).Style.Width / 8)

                        Select Case p.VertHort
                            Case 0

                                ' The same Faces and Position table used for MaxX chooses the
                                ' edge. This places the base line on the side the curves grow
                                ' from, without the width inset.
                                Select Case p.Position
                                    Case 0
                                        Select Case p.Faces
                                            Case 0
                                                Here = p.LeftEdge
                                            Case 1
                                                Here = p.RightEdge
                                        End Select
                                    Case 1
                                        Select Case p.Faces
                                            Case 0
                                                Here = p.RightEdge
                                            Case 1
                                                Here = p.LeftEdge
                                        End Select
                                End Select
                                DrawLineSeries(1, Here + E, p.TopEdge + cx1, Here + F, p.BottomEdge + cx2, p.PlotFrame, Sym, gr)

                            Case 1
                                ' In the horizontal layout the base line is drawn across the top
                                ' or bottom edge, and the left and right ends are stretched by E
                                ' and F.
                                Select Case p.Position
                                    Case 0
                                        Select Case p.Faces
                                            Case 0
                                                Here = p.TopEdge
                                            Case 1
                                                Here = p.BottomEdge
                                        End Select

                                    Case 1
                                        Select Case p.Faces
                                            Case 0
                                                Here = p.BottomEdge
                                            Case 1
                                                Here = p.TopEdge
                                        End Select
                                End Select
                                DrawLineSeries(1, p.LeftEdge + E, Here + cx1, p.RightEdge + F, Here + cx2, p.PlotFrame, Sym, gr)
                        End Select

                    Case 0
                        ' The full frame uses the same offset rectangle as the background fill, so
                        ' the two coincide.
                        DrawLineGroups(p.PlotFrame, p.LeftEdge + E, p.RightEdge + F, p.TopEdge + cx1, p.BottomEdge + cx2, gr)
                End Select
            End If

        End If

    End Sub
#End Region

End Module
