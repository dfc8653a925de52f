' Builds GDI+ color blends and brush outlines for gradient fills, turns configured line-group text
' into a flat list of extra lines, draws extra plot symbols that land inside the axis box, and
' forwards page events to help topics. BuildColorBlend and SortGradientBlend both reorder the
' gradient stops through GradientSorter.SortIndex and then add an extra stop at each end.
' DrawGradientEllipse and BuildRadialPath write Fill.X, Fill.Y and Fill.AbsCenter and append a
' figure to the caller's GraphicsPath, so Fill is both input and output for them.
' FillGradientRectangle sets Fill.Bounds from two corners before CreateBrush is called, and it
' disposes the brush afterwards.
Imports System.Drawing.Drawing2D

Partial Friend Module ChartRenderer

    ''' <summary>
    ''' Writes into a ColorBlend whose Colors and Positions arrays the caller has already sized;
    ''' every color gets Alpha as its alpha, whatever the stop's own alpha was. The highest slot
    ''' written is PointCount + ConstantHashValue(1), so smaller arrays throw on assignment.
    ''' </summary>
    Public Sub BuildColorBlend(ByVal Alpha As Integer, ByRef Blend As ColorBlend, ByRef Fill As FillStructure)
        Dim Order() As Integer = Nothing
        Dim I As Integer
        Dim SortKeys() As Single

        With Fill.Gradient
            ' A PointCount of zero gives a two-slot white blend, so a gradient with no stops still
            ' paints. The case equal to ConstantHashValue(1) repeats that single stop's color in
            ' three slots, which gives a flat fill.
            Select Case .PointCount
                Case 0
                    Blend.Colors(ConstantTable2.ConstantHashValue(0)) = Color.FromArgb(Alpha, Color.White)
                    Blend.Positions(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantSingleValue(15)
                    Blend.Positions(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantSingleValue(0)
                    Blend.Colors(ConstantTable2.ConstantHashValue(1)) = Color.FromArgb(Alpha, Color.White)

                Case ConstantTable2.ConstantHashValue(1)
                    Blend.Colors(ConstantTable2.ConstantHashValue(0)) = Color.FromArgb(Alpha, .Color(ConstantTable2.ConstantHashValue(1)))
                    Blend.Positions(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantSingleValue(0)
                    Blend.Colors(ConstantTable2.ConstantHashValue(2)) = Color.FromArgb(Alpha, .Color(ConstantTable2.ConstantHashValue(1)))
                    Blend.Positions(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantSingleValue(2)
                    Blend.Positions(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantSingleValue(15)
                    Blend.Colors(ConstantTable2.ConstantHashValue(1)) = Color.FromArgb(Alpha, .Color(ConstantTable2.ConstantHashValue(1)))

                Case Else
                    ' The upper bound matches the loop below, so SortKeys holds one key per stop
                    ' at indices ConstantHashValue(1) through PointCount.
                    ReDim SortKeys(.PointCount + ConstantTable2.ConstantHashValue(1) - 1)
                    For I = ConstantTable2.ConstantHashValue(1) To .PointCount Step ConstantTable2.ConstantHashValue(1)
                        SortKeys(I) = .Position(I)
                    Next I
                    ' SortIndex takes the count and keys and fills Order with stop indices in its
                    ' sorted order. Colors and positions are then both read through Order(I), so
                    ' each blend slot keeps a stop's color paired with that stop's own position.
                    GradientSorter.SortIndex(.PointCount, SortKeys, Order)
                    For I = ConstantTable2.ConstantHashValue(1) To .PointCount Step ConstantTable2.ConstantHashValue(1)
                        Blend.Colors(I) = Color.FromArgb(Alpha, .Color(Order(I)))
                        Blend.Positions(I) = .Position(Order(I))
                    Next I
                    ' The end slots are padding. Slot ConstantHashValue(0) repeats the first
                    ' sorted color at position ConstantSingleValue(15), and slot PointCount +
                    ' ConstantHashValue(1) repeats the last sorted color at
                    ' ConstantSingleValue(0). The edges of the fill therefore take the colors of
                    ' the outermost stops.
                    Blend.Colors(ConstantTable2.ConstantHashValue(0)) = Color.FromArgb(Alpha, .Color(Order(ConstantTable2.ConstantHashValue(1))))
                    Blend.Positions(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantSingleValue(15)
                    Blend.Positions(.PointCount + ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantSingleValue(0)
                    Blend.Colors(.PointCount + ConstantTable2.ConstantHashValue(1)) = Color.FromArgb(Alpha, .Color(Order(.PointCount)))
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Does the same sort-and-pad as the Case Else branch of BuildColorBlend, but copies the stop
    ''' colors with their own alpha. It has no special case for zero or one stop, so it fills only
    ''' as many slots as PointCount and Order provide.
    ''' </summary>
    Public Sub SortGradientBlend(ByRef Blend As ColorBlend, ByRef Fill As FillStructure)
        Dim I As Integer
        Dim Order() As Integer = Nothing
        Dim SortKeys() As Single = Nothing

        With Fill.Gradient
            ReDim SortKeys(.PointCount + ConstantTable2.ConstantHashValue(1) - 1)
            For I = ConstantTable2.ConstantHashValue(1) To .PointCount Step ConstantTable2.ConstantHashValue(1)
                SortKeys(I) = .Position(I)
            Next I
            GradientSorter.SortIndex(.PointCount, SortKeys, Order)
            For I = ConstantTable2.ConstantHashValue(1) To .PointCount Step ConstantTable2.ConstantHashValue(1)
                Blend.Colors(I) = .Color(Order(I))
                Blend.Positions(I) = .Position(Order(I))
            Next I
            ' Padding slots are set after the loop in the same way as in BuildColorBlend, so the
            ' outermost colors are repeated at ConstantSingleValue(15) and ConstantSingleValue(0).
            Blend.Colors(ConstantTable2.ConstantHashValue(0)) = .Color(Order(ConstantTable2.ConstantHashValue(1)))
            Blend.Positions(.PointCount + ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantSingleValue(0)
            Blend.Positions(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantSingleValue(15)
            Blend.Colors(.PointCount + ConstantTable2.ConstantHashValue(1)) = .Color(Order(.PointCount))
        End With

    End Sub

    ''' <summary>
    ''' Stores the scaled box as two corner nodes in Fill.X and Fill.Y and adds a circle to Path
    ''' that covers the whole box. Any earlier contents of Fill.X and Fill.Y are replaced.
    ''' </summary>
    Public Sub DrawGradientEllipse(ByRef Fill As FillStructure, ByRef Scale As Single, ByRef Path As GraphicsPath)
        Dim W As Single
        Dim H As Single
        Dim X1 As Single
        Dim Y1 As Single
        Dim X2 As Single
        Dim Y2 As Single
        Dim MaxSize As Single
        Dim MinSize As Single
        Dim Offset As Single

        With Fill
            .Nodes = ConstantTable2.ConstantHashValue(1)
            .X = New Single(ConstantTable2.ConstantHashValue(2) - 1) {}
            .Y = New Single(ConstantTable2.ConstantHashValue(2) - 1) {}

            W = .Bounds.Width * Scale
            H = .Bounds.Height * Scale
            ' The box is enlarged by Scale about a point set by ConstantSingleValue(0) and
            ' ConstantSingleValue(3). The left edge moves back by Width*(Scale -
            ' ConstantSingleValue(0))/ConstantSingleValue(3), and X2 is always that edge plus the
            ' full scaled width. The same formula appears in BuildRadialPath when CenterFlag is
            ' set.
            X1 = .Bounds.X - .Bounds.Width * (Scale - ConstantTable2.ConstantSingleValue(0)) / ConstantTable2.ConstantSingleValue(3)
            Y1 = .Bounds.Y - .Bounds.Height * (Scale - ConstantTable2.ConstantSingleValue(0)) / ConstantTable2.ConstantSingleValue(3)
            X2 = X1 + .Bounds.Width * Scale
            Y2 = Y1 + .Bounds.Height * Scale
            ' Center is a fraction of the box, measured in units of ConstantSingleValue(9), and AbsCenter turns
            ' it into a drawing coordinate.
            .AbsCenter.X = X1 + (X2 - X1) * .Center.X / ConstantTable2.ConstantSingleValue(9)
            .AbsCenter.Y = Y1 + (Y2 - Y1) * .Center.Y / ConstantTable2.ConstantSingleValue(9)
            .X(ConstantTable2.ConstantHashValue(0)) = X1
            .Y(ConstantTable2.ConstantHashValue(0)) = Y1
            .X(ConstantTable2.ConstantHashValue(1)) = X2
            .Y(ConstantTable2.ConstantHashValue(1)) = Y2
            MaxSize = NumericHelpers.MaxFloat(W, H)
            MinSize = NumericHelpers.MinFloat(W, H)
            ' Offset is the longer side minus the shorter side, divided by ConstantSingleValue(3).
            ' It slides the square that bounds the circle along the shorter side so the circle
            ' sits over the box.
            Offset = (MaxSize - MinSize) / ConstantTable2.ConstantSingleValue(3)

            ' For example, with W 200 and H 100, MaxSize is 200 and the circle is 200 across at
            ' X1. It is moved up by 100/ConstantSingleValue(3). When W and H are equal, Offset is
            ' zero, and the Else branch places the circle exactly on the box.
            If W > H Then
                Path.AddEllipse(X1, Y1 - Offset, MaxSize, MaxSize)
            Else
                Path.AddEllipse(X1 - Offset, Y1, MaxSize, MaxSize)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Places Fill.Nodes points evenly on an ellipse inside the scaled box, starting at Fill.Angle.
    ''' It records their bounding box to place AbsCenter, then adds the points to Path as one closed
    ''' figure. Nodes must be positive for any point to be placed, and X and Y are reallocated with
    ''' one extra slot for the closing copy.
    ''' </summary>
    Public Sub BuildRadialPath(ByRef Fill As FillStructure, ByVal Scale As Single, ByRef Path As GraphicsPath)
        Dim AngleStep As Single
        Dim CurrentAngle As Single
        Dim ShiftX As Single
        Dim ShiftY As Single
        Dim RadiusX As Single
        Dim RadiusY As Single
        Dim MaxX, MinX, MaxY, MinY As Single
        Dim Radians As Single
        Dim Node As Integer
        Dim Prev As Integer
        Dim Offset As Single = ConstantTable2.ConstantSingleValue(15)

        With Fill
            RadiusX = Scale * .Bounds.Width / ConstantTable2.ConstantSingleValue(3)
            RadiusY = Scale * .Bounds.Height / ConstantTable2.ConstantSingleValue(3)
            ShiftX = (Scale - ConstantTable2.ConstantSingleValue(0)) * .Bounds.Width / ConstantTable2.ConstantSingleValue(3) - .Bounds.X
            ShiftY = (Scale - ConstantTable2.ConstantSingleValue(0)) * .Bounds.Height / ConstantTable2.ConstantSingleValue(3) - .Bounds.Y
            AngleStep = CSng(ConstantTable2.ConstantKeyValue(231) / .Nodes)
            ' Starts one step early because the loop adds AngleStep before it computes each node.
            ' Node zero therefore lands exactly on .Angle, plus any rotation added for BrushType.
            CurrentAngle = .Angle - AngleStep
            .X = New Single(.Nodes + ConstantTable2.ConstantHashValue(1) - 1) {}
            .Y = New Single(.Nodes + ConstantTable2.ConstantHashValue(1) - 1) {}

            ' Only when BrushType equals ConstantHashValue(2), and only when Nodes minus
            ' ConstantHashValue(12) is 0, 1, 2 or 4, is the start angle given an extra fixed
            ' rotation. All other node counts start at .Angle.
            If .BrushType = ConstantTable2.ConstantHashValue(2) Then
                Select Case .Nodes - ConstantTable2.ConstantHashValue(12)
                    Case 0
                        CurrentAngle += ConstantTable2.ConstantSingleValue(27)
                    Case 1
                        CurrentAngle += ConstantTable2.ConstantSingleValue(28)
                    Case 2
                        CurrentAngle += ConstantTable2.ConstantSingleValue(7)
                    Case 4
                        CurrentAngle += ConstantTable2.ConstantSingleValue(65)
                End Select
            End If

            For Node = ConstantTable2.ConstantHashValue(0) To .Nodes - ConstantTable2.ConstantHashValue(1) Step ConstantTable2.ConstantHashValue(1)
                CurrentAngle += AngleStep
                ' ConstantKeyValue(272) converts the angle into the radians that Math.Cos and
                ' Math.Sin expect. Y subtracts the sine, so on a screen whose y grows downward, a
                ' rising angle moves the point up.
                Radians = CSng(CurrentAngle * ConstantTable2.ConstantKeyValue(272))
                .X(Node) = CSng(RadiusX * (ConstantTable2.ConstantKeyValue(0) + Math.Cos(Radians)) - ShiftX)
                .Y(Node) = CSng(RadiusY * (ConstantTable2.ConstantKeyValue(0) - Math.Sin(Radians)) - ShiftY)
                ' Node zero seeds all four extremes, so the running bounding box starts from a
                ' real point and not from zero.
                If Node = 0 Then
                    MaxX = .X(Node)
                    MinX = .X(Node)
                    MaxY = .Y(Node)
                    MinY = .Y(Node)
                Else
                    If MaxX < .X(Node) Then
                        MaxX = .X(Node)
                    End If
                    If MinX > .X(Node) Then
                        MinX = .X(Node)
                    End If
                    If MaxY < .Y(Node) Then
                        MaxY = .Y(Node)
                    End If
                    If MinY > .Y(Node) Then
                        MinY = .Y(Node)
                    End If
                End If
            Next Node
            ' The extra slot at index Nodes repeats node zero. The arrays then describe a closed
            ' ring, and the offset loop below shifts this copy too.
            .X(.Nodes) = .X(ConstantTable2.ConstantHashValue(0))
            .Y(.Nodes) = .Y(ConstantTable2.ConstantHashValue(0))

            ' When CenterFlag equals ConstantHashValue(1), AbsCenter is measured within the whole
            ' scaled box, not within the points' bounding box. For a polygon whose points don't
            ' reach the box edges, this gives a different center.
            If .CenterFlag = ConstantTable2.ConstantHashValue(1) Then
                MinX = .Bounds.X - .Bounds.Width * (Scale - ConstantTable2.ConstantSingleValue(0)) / ConstantTable2.ConstantSingleValue(3)
                MinY = .Bounds.Y - .Bounds.Height * (Scale - ConstantTable2.ConstantSingleValue(0)) / ConstantTable2.ConstantSingleValue(3)
                MaxX = MinX + .Bounds.Width * Scale
                MaxY = MinY + .Bounds.Height * Scale
            End If
            .AbsCenter.X = MinX + (MaxX - MinX) * .Center.X / ConstantTable2.ConstantSingleValue(9)
            .AbsCenter.Y = MinY + (MaxY - MinY) * .Center.Y / ConstantTable2.ConstantSingleValue(9)

            Path.StartFigure()
            ' Offset is added after AbsCenter has been computed. The stored points move by
            ' ConstantSingleValue(15), but AbsCenter does not.
            For Node = ConstantTable2.ConstantHashValue(0) To .Nodes Step ConstantTable2.ConstantHashValue(1)
                .X(Node) = .X(Node) + Offset
                .Y(Node) = .Y(Node) + Offset
            Next Node
            ' Each segment joins a node to the one before it. CloseFigure then joins the last
            ' point added back to the figure's start, which completes the outline.
            For Node = ConstantTable2.ConstantHashValue(1) To .Nodes - ConstantTable2.ConstantHashValue(1) Step ConstantTable2.ConstantHashValue(1)
                Prev = Node - ConstantTable2.ConstantHashValue(1)
                Path.AddLine(.X(Prev), .Y(Prev), .X(Node), .Y(Node))
            Next Node
            Path.CloseFigure()
        End With

    End Sub

    ''' <summary>
    ''' Each of these handlers only forwards its own fixed code (a help topic number) to MenuActions.OpenTopic.
    ''' </summary>
    Private Sub OnPageLoaded(ByVal sender As Object, ByVal e As EventArgs)
        MenuActions.OpenTopic(ConstantTable2.ConstantHashValue(32))
    End Sub

    Private Sub OnPageUnloaded(ByVal sender As Object, ByVal e As EventArgs)
        MenuActions.OpenTopic(ConstantTable2.ConstantHashValue(33))
    End Sub

    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        MenuActions.OpenTopic(ConstantTable2.ConstantHashValue(94))
    End Sub

    Private Sub OnZoomChanged(ByVal sender As Object, ByVal e As EventArgs)
        MenuActions.OpenTopic(ConstantTable2.ConstantHashValue(5))
    End Sub

    Private Sub OnScrollChanged(ByVal sender As Object, ByVal e As EventArgs)
        MenuActions.OpenTopic(ConstantTable2.ConstantHashValue(97))
    End Sub

    Private Sub OnResized(ByVal sender As Object, ByVal e As EventArgs)
        MenuActions.OpenTopic(ConstantTable2.ConstantHashValue(95))
    End Sub

    Private Sub OnRefreshRequested(ByVal sender As Object, ByVal e As EventArgs)
        MenuActions.OpenTopic(ConstantTable2.ConstantHashValue(4))
    End Sub

    ''' <summary>
    ''' Chooses which panel stays fixed when the splitter is resized. It compares Panel1's current
    ''' height with GlobalState.ajtn, and the two FixedPanel values are cast from
    ''' ConstantHashValue(0) and ConstantHashValue(2).
    ''' </summary>
    Friend Sub SetSplitterFixedPanel(ByRef Splitter As SplitContainer)
        If Splitter.Panel1.Height = GlobalState.ajtn Then
            Splitter.FixedPanel = CType(ConstantTable2.ConstantHashValue(0), FixedPanel)
        Else
            Splitter.FixedPanel = CType(ConstantTable2.ConstantHashValue(2), FixedPanel)
        End If
    End Sub

    ''' <summary>
    ''' Axes must have slots ConstantHashValue(0), (1), (2) and (12). The first two take the Y data
    ''' type and the other two take the X data type. This matches DrawExtraSymbols, which reads the
    ''' Y position from Axis(ConstantHashValue(0)) and the X position from
    ''' Axis(ConstantHashValue(2)).
    ''' </summary>
    Friend Sub ApplyLabelSubstitutes(ByRef Axes() As AxisParmsType, ByVal Labels As LabelSubstitutesType2)
        Axes(ConstantTable2.ConstantHashValue(0)).Ref.Format.VarDataType = Labels.YVarDataType
        Axes(ConstantTable2.ConstantHashValue(1)).Ref.Format.VarDataType = Labels.YVarDataType
        Axes(ConstantTable2.ConstantHashValue(12)).Ref.Format.VarDataType = Labels.XVarDataType
        Axes(ConstantTable2.ConstantHashValue(2)).Ref.Format.VarDataType = Labels.XVarDataType
    End Sub

    ''' <summary>
    ''' Draws each active, valid extra symbol at its data location, but only if its pixel position
    ''' falls inside the rectangle spanned by the axis locations. Symbols outside that rectangle are
    ''' skipped silently.
    ''' </summary>
    Public Sub DrawExtraSymbols(ByRef Plot As BoundaryCalculator.GSPlotType, ByRef g As Graphics)
        Dim I As Integer

        For I = ConstantTable2.ConstantHashValue(1) To Plot.ExtraSymbols.NumRefs Step ConstantTable2.ConstantHashValue(1)
            With Plot.ExtraSymbols.Ref(I)
                ' The product is non-zero only when both Active and Valid are non-zero, so a
                ' symbol with either flag cleared is skipped.
                If .Active * .Valid <> 0 Then
                    ' Min and max are taken because the two axis locations of a pair can come in
                    ' either order. The same bounds serve every symbol but are recomputed on each
                    ' pass.
                    Dim XMin As Single = NumericHelpers.MinOfTwoInts(Plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(0)), Plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(1)))
                    Dim XMax As Single = NumericHelpers.MaxIntValue(Plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(0)), Plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(1)))
                    Dim YMin As Single = NumericHelpers.MinOfTwoInts(Plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(12)), Plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(2)))
                    Dim YMax As Single = NumericHelpers.MaxIntValue(Plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(12)), Plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(2)))
                    ' The data value first goes through the axis transform with that axis's scale
                    ' and log base. LinearValue then maps it to pixels with the axis intercept and
                    ' slope, and CInt rounds the result to the nearest integer, with halves going
                    ' to the even neighbor.
                    Dim LocX As Double = TransformAxisValue(CDbl(.LocationX), Plot.Axis(ConstantTable2.ConstantHashValue(2)).Scale, Plot.Axis(ConstantTable2.ConstantHashValue(2)).LogBaseId)
                    Dim LocY As Double = TransformAxisValue(CDbl(.LocationY), Plot.Axis(ConstantTable2.ConstantHashValue(0)).Scale, Plot.Axis(ConstantTable2.ConstantHashValue(0)).LogBaseId)
                    Dim PixX As Integer = CInt(PlotLayoutMath.LinearValue(LocX, LocX, Plot.Axis(ConstantTable2.ConstantHashValue(2)).Intercept, Plot.Axis(ConstantTable2.ConstantHashValue(2)).Slope))
                    Dim PixY As Integer = CInt(PlotLayoutMath.LinearValue(LocY, LocY, Plot.Axis(ConstantTable2.ConstantHashValue(0)).Intercept, Plot.Axis(ConstantTable2.ConstantHashValue(0)).Slope))

                    ' Each If(..., 1, 0) turns one bound check into a number that is compared with
                    ' ConstantHashValue(0). And evaluates both sides, and the Y pair is tested
                    ' only after the X pair passes.
                    If If(XMin > PixX, 1, 0) = ConstantTable2.ConstantHashValue(0) And If(PixX > XMax, 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                        If If(YMin > PixY, 1, 0) = ConstantTable2.ConstantHashValue(0) And If(PixY > YMax, 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                            ButtonImages.DrawSymbol(Plot.ExtraSymbols.Group(I), PixX, PixY, g)
                        End If
                    End If
                End If
            End With
        Next I

    End Sub

    ''' <summary>
    ''' Turns four line-group definitions, two horizontal and two vertical, into one flat list. Each
    ''' number parsed from a group's Txt becomes one Line entry and one matching AddEnds entry. A is
    ''' a running slot counter shared by all four loops, so entries follow in the order
    ''' A-horizontal, B-horizontal, A-vertical, B-vertical. Index returns the last slot used.
    ''' </summary>
    Public Sub BuildLineGroups(ByRef Index As Integer, _
    ByRef Line() As ExtraLineStructure2, _
    ByRef AddEnds() As LineAddEndsType, _
    ByRef ALine1H As Line1Type, _
    ByRef BLine1H As Line1Type, _
    ByRef ALine1V As Line1Type, _
    ByRef BLine1V As Line1Type)

        Dim N0 As Integer = ConstantTable2.ConstantHashValue(541)
        Dim V() As Double = Nothing
        Dim Num As Integer
        Dim Txt As String = Nothing
        Dim DV() As Double = Nothing
        Dim A As Integer
        Dim Q As Integer

        Dim XA() As Double = Nothing
        Dim XB() As Double = Nothing
        Dim I As Integer
        Dim J As Integer
        Dim X As Integer

        ' The same separator string and ConstantKeyValue(9) and (207) arguments are used for all
        ' four groups. Num and the values array are overwritten by each call, so each loop reads
        ' only its own group's numbers.
        DelimitedTextParser.ParseNumbersInRange(ALine1H.Txt, StringTable.GetString(1343670), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(207), Num, V, Txt)
        A = ConstantTable2.ConstantHashValue(0)
        ' Both arrays start with room for N0 = ConstantHashValue(541) slots and are always resized
        ' together, so Line(A) and AddEnds(A) describe the same line.
        ReDim Line(N0 + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim AddEnds(N0 + ConstantTable2.ConstantHashValue(1) - 1)

        For Q = ConstantTable2.ConstantHashValue(1) To Num Step ConstantTable2.ConstantHashValue(1)
            A = A + ConstantTable2.ConstantHashValue(1)
            ' When the counter passes the current capacity, both arrays grow by
            ' ConstantHashValue(149) slots. ReDim Preserve keeps the entries already written, so a
            ' long list costs a few reallocations, not one per number.
            If A > N0 Then
                N0 = N0 + ConstantTable2.ConstantHashValue(149)
                ReDim Preserve Line(N0 + ConstantTable2.ConstantHashValue(1) - 1)
                ReDim Preserve AddEnds(N0 + ConstantTable2.ConstantHashValue(1) - 1)
            End If

            With Line(A)
                .Active = ALine1H.Active
                ' Horizontal entries use direction ConstantHashValue(12) and vertical ones use
                ' ConstantHashValue(15). Each label is a fixed prefix string followed by the
                ' value, formatted by ToString with the current culture.
                .LineDirection = ConstantTable2.ConstantHashValue(12)
                .Line = CType(ALine1H.Line.Clone(), LineGroupsStructure)
                .Value = V(Q)
                .Label = StringTable.GetString(1344067) + V(Q).ToString
            End With

            With AddEnds(A)
                .AddToStart = ALine1H.LineAddEnds.AddToStart
                .AddToEnd = ALine1H.LineAddEnds.AddToEnd
            End With
        Next Q

        DelimitedTextParser.ParseNumbersInRange(BLine1H.Txt, StringTable.GetString(1343670), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(207), Num, DV, Txt)
        For I = ConstantTable2.ConstantHashValue(1) To Num Step ConstantTable2.ConstantHashValue(1)
            A = A + ConstantTable2.ConstantHashValue(1)
            If A > N0 Then
                N0 = N0 + ConstantTable2.ConstantHashValue(149)
                ReDim Preserve Line(N0 + ConstantTable2.ConstantHashValue(1) - 1)
                ReDim Preserve AddEnds(N0 + ConstantTable2.ConstantHashValue(1) - 1)
            End If

            With Line(A)
                .Active = BLine1H.Active
                .LineDirection = ConstantTable2.ConstantHashValue(12)
                .Line = CType(BLine1H.Line.Clone(), LineGroupsStructure)
                .Value = DV(I)
                .Label = StringTable.GetString(1344067) + DV(I).ToString
            End With

            With AddEnds(A)
                .AddToStart = BLine1H.LineAddEnds.AddToStart
                .AddToEnd = BLine1H.LineAddEnds.AddToEnd
            End With
        Next I

        DelimitedTextParser.ParseNumbersInRange(ALine1V.Txt, StringTable.GetString(1343670), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(207), Num, XA, Txt)
        For J = ConstantTable2.ConstantHashValue(1) To Num Step ConstantTable2.ConstantHashValue(1)
            A = A + ConstantTable2.ConstantHashValue(1)
            If A > N0 Then
                N0 = N0 + ConstantTable2.ConstantHashValue(149)
                ReDim Preserve Line(N0 + ConstantTable2.ConstantHashValue(1) - 1)
                ReDim Preserve AddEnds(N0 + ConstantTable2.ConstantHashValue(1) - 1)
            End If

            With Line(A)
                .Active = ALine1V.Active
                ' The vertical groups use their own label prefix string, so X and Y lines can be
                ' told apart in their labels.
                .LineDirection = ConstantTable2.ConstantHashValue(15)
                .Line = CType(ALine1V.Line.Clone(), LineGroupsStructure)
                .Value = XA(J)
                .Label = StringTable.GetString(1344169) + XA(J).ToString
            End With

            With AddEnds(A)
                .AddToStart = ALine1V.LineAddEnds.AddToStart
                .AddToEnd = ALine1V.LineAddEnds.AddToEnd
            End With
        Next J

        DelimitedTextParser.ParseNumbersInRange(BLine1V.Txt, StringTable.GetString(1343670), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(207), Num, XB, Txt)
        For X = ConstantTable2.ConstantHashValue(1) To Num Step ConstantTable2.ConstantHashValue(1)
            A = A + ConstantTable2.ConstantHashValue(1)
            If A > N0 Then
                N0 = N0 + ConstantTable2.ConstantHashValue(149)
                ReDim Preserve Line(N0 + ConstantTable2.ConstantHashValue(1) - 1)
                ReDim Preserve AddEnds(N0 + ConstantTable2.ConstantHashValue(1) - 1)
            End If

            With Line(A)
                .Active = BLine1V.Active
                .LineDirection = ConstantTable2.ConstantHashValue(15)
                .Line = CType(BLine1V.Line.Clone(), LineGroupsStructure)
                .Value = XB(X)
                .Label = StringTable.GetString(1344169) + XB(X).ToString
            End With

            With AddEnds(A)
                .AddToStart = BLine1V.LineAddEnds.AddToStart
                .AddToEnd = BLine1V.LineAddEnds.AddToEnd
            End With
        Next X
        ' A now holds the last slot written. If all four texts parse to nothing, it keeps its
        ' starting value and the trim below shrinks the arrays to match.
        Index = A

        ' The trim drops the unused growth slots, so each array's upper bound ends up as Index +
        ' ConstantHashValue(1) - 1.
        ReDim Preserve AddEnds(Index + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim Preserve Line(Index + ConstantTable2.ConstantHashValue(1) - 1)

    End Sub

    Friend Sub DrawLineGroups(ByVal Group As LineGroupsStructure, ByVal Coord1 As Integer, ByVal Coord2 As Integer, ByVal Coord3 As Integer, ByVal Coord4 As Integer, ByRef g As Graphics)
        ' Resolves the group through GetDefaultLineGroup first, then passes that result and the
        ' four coordinates unchanged to qsr.
        qsr(GetDefaultLineGroup(Group), Coord1, Coord2, Coord3, Coord4, g)
    End Sub

    ''' <summary>
    ''' Fills the rectangle spanned by two corners given in either order. Fill.Bounds is set from
    ''' the normalized rectangle before CreateBrush receives Fill, so the brush is built for this
    ''' area.
    ''' </summary>
    Friend Sub FillGradientRectangle(ByVal Transparency As Integer, ByVal Fill As FillStructure, ByVal X1 As Integer, ByVal X2 As Integer, ByVal Y1 As Integer, ByVal Y2 As Integer, ByRef g As Graphics)
        Dim FillBrush As Brush = Nothing
        Dim RectWidth As Integer
        Dim RectLeft As Integer
        Dim RectTop As Integer
        Dim RectHeight As Integer = Math.Abs(Y2 - Y1)

        RectWidth = Math.Abs(X2 - X1)
        RectLeft = NumericHelpers.MinOfTwoInts(X1, X2)
        RectTop = NumericHelpers.MinOfTwoInts(Y1, Y2)
        Fill.Bounds = New RectangleF(RectLeft, RectTop, RectWidth, RectHeight)

        ' A zero width or height skips both brush creation and drawing. For example, X1 = X2 = 40
        ' draws nothing.
        If RectHeight > ConstantTable2.ConstantHashValue(0) And RectWidth > ConstantTable2.ConstantHashValue(0) Then
            ' TransparencyToAlpha turns the transparency setting into the alpha passed to
            ' CreateBrush. The brush is created here and disposed in the Finally block, so it is
            ' released even when FillRectangle throws.
            CreateBrush(PlotDrawingHelpers.TransparencyToAlpha(Transparency), ConstantTable2.ConstantHashValue(1), Fill, FillBrush)
            Try
                Dim Rect As New Rectangle(RectLeft, RectTop, RectWidth, RectHeight)
                g.FillRectangle(FillBrush, Rect)
            Finally
                If FillBrush IsNot Nothing Then
                    FillBrush.Dispose()
                End If
            End Try
        End If

    End Sub

End Module
