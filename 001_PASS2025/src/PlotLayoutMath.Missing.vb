Partial Module PlotLayoutMath

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.GetBar(), Sub GetBar()
   ' INPUT:       barKind, numGroups, bar, symbols
   ' OUTPUT:      bars, lineGroups
   ' PURPOSE:     Per-group bar styles
   ' DESCRIPTION: Each group gets a copy of the plot's data bar. FillType and BorderType 0 keep
   '              the bar's own fill and border colour; any other value takes them from the
   '              group's symbol, so the bars match the symbols. lineGroups(g) is the border line
   '              of group g in the bar's orientation (barKind) and BorderWidth. Index 0 is unused.
   '-------------------------------------------------------------------------------
   Sub GetBar(ByVal barKind As Integer, ByVal numGroups As Integer, ByVal bar As ChartModel.BarType, _
         ByRef bars() As ChartModel.BarType, ByRef lineGroups() As ChartModel.LineGroupsStructure, _
         ByVal symbols As ChartModel.SymbolGroupsStructure)
      ReDim bars(numGroups)
      ReDim lineGroups(numGroups)
      For g As Integer = 1 To numGroups
         bars(g) = bar
         bars(g).Grp = g
         Dim borderColor As Color = Color.FromArgb(bar.BorderColor)
         Dim hasSymbol As Boolean = symbols.Group IsNot Nothing AndAlso g <= symbols.Group.GetUpperBound(0)
         If hasSymbol Then
            If bar.FillType <> 0 Then
               bars(g).Fill = CType(symbols.Group(g).Fill.Clone, ChartModel.FillStructure)
               bars(g).FillTransparency = symbols.Group(g).FillTransparency
            End If
            If bar.BorderType <> 0 Then borderColor = symbols.Group(g).BorderColor
         End If
         ButtonImages.SetLineGroups(1, barKind, 0, 0, 1, bar.BorderWidth, borderColor, lineGroups(g))
         lineGroups(g).Group(0).Transparency = bar.BorderColorTransparency
      Next g
   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.DisplayDataTick(), Sub DisplayDataTick()
   ' INPUT:       group, tick, axisLine, symbol, kind
   ' OUTPUT:      tickLines
   ' PURPOSE:     Per-group data tick style
   ' DESCRIPTION: Makes tickLines.Group(group) the line the data ticks of that group are drawn
   '              with: the tick's width, and, as in ChartRenderer.DrawTickmarks, the fill and
   '              transparency of the axis line when FillSource is the default, the tick's own
   '              fill otherwise. tickLines.Group(0) (set by SetLineGroups) is the template.
   '-------------------------------------------------------------------------------
   Sub DisplayDataTick(ByVal group As Integer, ByVal tick As ChartModel.TickmarkStructure, _
         ByRef tickLines As ChartModel.LineGroupsStructure, ByVal axisLine As ChartRenderer.LineStructure, _
         ByVal symbol As ChartModel.SymbolStructure, ByVal kind As Integer)
      If tickLines.Group Is Nothing Then ReDim tickLines.Group(0)
      If tickLines.Group.GetUpperBound(0) < group Then ReDim Preserve tickLines.Group(group)
      If tickLines.NumGroups < group Then tickLines.NumGroups = group
      Dim line As ChartRenderer.LineStructure = CType(tickLines.Group(0).Clone, ChartRenderer.LineStructure)
      line.Style.Width = tick.Width
      If tick.FillSource <> FillSourceEnum.Def Then
         line.Fill = CType(tick.TickFill.Clone, ChartModel.FillStructure)
         line.Transparency = tick.Transparency
      Else
         line.Fill = CType(axisLine.Fill.Clone, ChartModel.FillStructure)
         line.Transparency = axisLine.Transparency
      End If
      tickLines.Group(group) = line
   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.DrawRectangleFrame(), Sub DrawRectangleFrame()
   ' INPUT:       transparency, lineGroups, left, right, top, bottom
   ' OUTPUT:      canvas
   ' PURPOSE:     Draw a frame
   ' DESCRIPTION: Draws the rectangle between the two x and the two y edges (either order) with
   '              the width and solid colour of the line group in use (lineGroups.Grp, else 0).
   '-------------------------------------------------------------------------------
   Sub DrawRectangleFrame(ByVal transparency As Integer, ByVal lineGroups As ChartModel.LineGroupsStructure, _
         ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer, _
         ByRef canvas As Graphics)
      If lineGroups.Group Is Nothing Then Exit Sub
      Dim index As Integer = lineGroups.Grp
      If index < 0 OrElse index > lineGroups.Group.GetUpperBound(0) Then index = 0
      Dim line As ChartRenderer.LineStructure = lineGroups.Group(index)
      Dim alpha As Integer = CInt(255 * (100 - Math.Max(0, Math.Min(100, transparency))) / 100)
      Using framePen As New Pen(Color.FromArgb(alpha, line.Fill.SolidColor), Math.Max(1, line.Style.Width))
         canvas.DrawRectangle(framePen, Math.Min(left, right), Math.Min(top, bottom), Math.Abs(right - left), Math.Abs(bottom - top))
      End Using
   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.ComputeAxisCrossing(), Function ComputeAxisCrossing()
   ' INPUT:       crossesAxis, scale, logBaseId (of the opposite axis), ownLine, oppositeLine,
   '              intercept, slope (of the opposite axis' direction)
   ' OUTPUT:      the exact position of the axis line
   ' PURPOSE:     Where an axis meets the other axis
   ' DESCRIPTION: A numeric CrossesAxis is a value on the opposite axis' scale: it is transformed
   '              like the data (ProcVarStandardX) and placed by intercept and slope, kept between
   '              the two edge lines. Anything else (blank, or a value the scale cannot show)
   '              leaves the axis on its own edge line.
   '-------------------------------------------------------------------------------
   Function ComputeAxisCrossing(ByVal crossesAxis As String, ByVal scale As Integer, ByVal logBaseId As Integer, _
         ByVal ownLine As Integer, ByVal oppositeLine As Integer, ByVal intercept As Double, ByVal slope As Double) As Integer
      If Not IsNumeric(crossesAxis) Then Return ownLine
      Dim value As Double = PlotDrawingHelpers.ProcVarStandardX(CDbl(crossesAxis), scale, logBaseId)
      If value = ConstantTable2.ConstantKeyValue(9) Then Return ownLine
      Dim position As Double = value * slope + intercept
      position = Math.Max(Math.Min(ownLine, oppositeLine), Math.Min(Math.Max(ownLine, oppositeLine), position))
      Return CInt(position)
   End Function

End Module
