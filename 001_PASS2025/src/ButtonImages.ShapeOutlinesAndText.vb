' Builds drawing geometry and prepares label text for chart buttons, writing results into
' caller-supplied structures and paths. Angles in the polygon builders are measured in tenths of a
' degree: a full turn is 3600 units, and PI / 1800 converts them to radians. Both polygon builders
' fill one extra trailing slot that repeats the first vertex. The label helpers swap placeholder
' tokens for label values before text is drawn. ApplyLabelReplacements stores the unreplaced text
' in TextHold, and RestoreOriginalText copies it back, so the two are meant to be called as a pair
' around drawing.
Imports System.Drawing.Drawing2D
Imports System.Math

Partial Module ButtonImages
	''' <summary>
	''' Packs up to eight X/Y pairs into Series.Samples in X1, Y1, X2, Y2 order and sets N to twice
	''' the pair count. Pairs of 0 leaves a single zero slot. A Pairs value outside 0 to 8 sets N
	''' but leaves Samples as it was.
	''' </summary>
	Public Sub FillCoordinateBuffer(ByRef Series As ArrayHelpers.SeriesPoint, Pairs As Integer, X1 As Single, Y1 As Single, X2 As Single, Y2 As Single, X3 As Single, Y3 As Single, X4 As Single, Y4 As Single, X5 As Single, Y5 As Single, _
		X6 As Single, Y6 As Single, X7 As Single, Y7 As Single, X8 As Single, Y8 As Single)

		Series.N = Pairs + Pairs

		Select Case Pairs
			Case 0
				ReDim Series.Samples(Series.N)
			Case 1
				Series.Samples = New Single() {X1, Y1}
			Case 2
				Series.Samples = New Single() {X1, Y1, X2, Y2}
			Case 3
				Series.Samples = New Single() {X1, Y1, X2, Y2, X3, Y3}
			Case 4
				Series.Samples = New Single() {X1, Y1, X2, Y2, X3, Y3, X4, Y4}
			Case 5
				Series.Samples = New Single() {X1, Y1, X2, Y2, X3, Y3, X4, Y4, X5, Y5}
			Case 6
				Series.Samples = New Single() {X1, Y1, X2, Y2, X3, Y3, X4, Y4, X5, Y5, X6, Y6}
			Case 7
				Series.Samples = New Single() {X1, Y1, X2, Y2, X3, Y3, X4, Y4, X5, Y5, X6, Y6, X7, Y7}
			Case 8
				Series.Samples = New Single() {X1, Y1, X2, Y2, X3, Y3, X4, Y4, X5, Y5, X6, Y6, X7, Y7, X8, Y8}
		End Select

	End Sub

	''' <summary>
	''' Fills Points with N vertices spaced evenly on a circle of radius r centred at (xc, yc), plus
	''' a closing copy of vertex 0 in Points(N). With N = 4 and StartAngle = 450 the step is 900, so
	''' the vertices sit at 45, 135, 225 and 315 degrees. Each X works out to xc + r·cos, and each Y
	''' to yc − r·sin + YOffset. Y is subtracted because screen Y grows downward.
	''' </summary>
	Public Sub ComputeRotatedPoints(ByVal N As Integer, ByVal StartAngle As Integer, ByVal r As Single, ByVal xc As Single, ByVal yc As Single, ByRef Points() As System.Drawing.PointF)
		Dim w As Single
		Dim h As Single
		Dim RY As Single
		Dim xstep As Single
		Dim DrawAngle As Single
		Dim YOffset As Single

		w = xc - r
		h = yc - r

		xstep = 3600 / N

		' Starts one step early, because the loop adds xstep before the first point is placed.
		RY = StartAngle - xstep

		ReDim Points(N)

		' Default vertical shift. Triangles and pentagons at two particular starting angles
		' replace it with a shift proportional to r.
		YOffset = ConstantTable2.ConstantFloatValue(15)

		Select Case N
			Case 3
				Select Case RY
					Case ConstantTable2.ConstantFloatValue(115)
						YOffset = ConstantTable2.ConstantKeyValue(95) * r
					Case ConstantTable2.ConstantFloatValue(116)
						YOffset = ConstantTable2.ConstantKeyValue(414) * r
				End Select
			Case 5
				Select Case RY
					Case ConstantTable2.ConstantFloatValue(117)
						YOffset = ConstantTable2.ConstantKeyValue(47) * r
					Case ConstantTable2.ConstantFloatValue(118)
						YOffset = ConstantTable2.ConstantKeyValue(411) * r
				End Select
		End Select

		For I As Integer = 0 To N - 1

			RY = RY + xstep

			DrawAngle = RY * (PI / 1800)

			Points(I) = New PointF(r * (1 + Cos(DrawAngle)) + w, r * (1 - Sin(DrawAngle)) + h + YOffset)

		Next

		Points(N) = New System.Drawing.PointF(Points(0).X, Points(0).Y)

	End Sub

	''' <summary>
	''' Builds a regular Fill.Nodes-gon that is centred on Fill.Bounds and scaled by aa, and adds it
	''' to p as one closed figure. It also leaves the vertex coordinates in Fill.X and Fill.Y and
	''' the gradient centre in Fill.AbsCenter.
	''' </summary>
	Public Sub BuildShapeOutline(ByRef Fill As ChartModel.FillStructure, aa As Single, ByRef p As GraphicsPath)
		Dim k As Integer
		Dim km As Integer
		Dim dAngle As Single
		Dim sAngle As Single
		Dim sAngleY As Single
		Dim rx As Single
		Dim ry As Single
		Dim xmin, xmax, ymin, ymax As Single
		Dim w As Single
		Dim Offset As Single

		Offset = ConstantTable2.ConstantFloatValue(15)
		dAngle = 3600 / Fill.Nodes
		w = Fill.Angle - dAngle
		' These offsets cancel the (aa − 1) growth, so the shape stays centred on the bounds. With
		' X = 10, Width = 100 and aa = 1.2: rx = 60 and sAngle = 0, so X = 60 + 60·cos, centred at
		' 60. With aa = 1: rx = 50 and sAngle = −10, which gives 60 + 50·cos, the same centre.
		sAngle = (aa - 1) * Fill.Bounds.Width / 2 - Fill.Bounds.X
		sAngleY = (aa - 1) * Fill.Bounds.Height / 2 - Fill.Bounds.Y
		rx = aa * Fill.Bounds.Width / 2
		ry = aa * Fill.Bounds.Height / 2
		ReDim Fill.X(Fill.Nodes)
		ReDim Fill.Y(Fill.Nodes)

		' Brush type 2 turns the start angle by a fixed amount that depends on the node count.
		' Other counts keep the default start.
		If Fill.BrushType = 2 Then
			Select Case Fill.Nodes
				Case 3
					w += ConstantTable2.ConstantFloatValue(27)
				Case 4
					w += ConstantTable2.ConstantFloatValue(28)
				Case 5
					w += ConstantTable2.ConstantFloatValue(7)
				Case 7
					w += ConstantTable2.ConstantFloatValue(65)
			End Select
		End If

		For k = 0 To Fill.Nodes - 1

			w = w + dAngle

			Dim r2 As Single

			r2 = w * (PI / 1800)

			Fill.X(k) = rx * (1 + Cos(r2)) - sAngle
			Fill.Y(k) = ry * (1 - Sin(r2)) - sAngleY

			' The first vertex seeds the bounding extents, and later vertices widen them.
			If k = 0 Then
				xmax = Fill.X(k)
				xmin = Fill.X(k)
				ymax = Fill.Y(k)
				ymin = Fill.Y(k)
			Else
				If xmax < Fill.X(k) Then xmax = Fill.X(k)
				If xmin > Fill.X(k) Then xmin = Fill.X(k)
				If ymax < Fill.Y(k) Then ymax = Fill.Y(k)
				If ymin > Fill.Y(k) Then ymin = Fill.Y(k)
			End If
		Next

		Fill.X(Fill.Nodes) = Fill.X(0)
		Fill.Y(Fill.Nodes) = Fill.Y(0)

		' With CenterFlag 1, the extents come from the scaled bounds box instead of the actual
		' vertices. AbsCenter then refers to the whole box.
		If Fill.CenterFlag = 1 Then
			xmin = Fill.Bounds.X - Fill.Bounds.Width * (aa - 1) / 2
			ymin = Fill.Bounds.Y - Fill.Bounds.Height * (aa - 1) / 2
			xmax = xmin + Fill.Bounds.Width * aa
			ymax = ymin + Fill.Bounds.Height * aa

		End If

		' Center is a percentage of the extents. For example, xmin 10, xmax 110 and Center.X 50
		' give 60. AbsCenter is computed before Offset is added below, so it does not include that
		' shift.
		Fill.AbsCenter.X = xmin + (xmax - xmin) * Fill.Center.X / 100
		Fill.AbsCenter.Y = ymin + (ymax - ymin) * Fill.Center.Y / 100

		p.StartFigure()

		' Shifts every slot, including the closing duplicate, so Fill.X and Fill.Y stay consistent
		' with each other.
		For k = 0 To Fill.Nodes
			Fill.X(k) += Offset
			Fill.Y(k) += Offset
		Next

		' Draws edges from vertex 0 through vertex Nodes − 1. CloseFigure then adds the final edge
		' back to vertex 0.
		For k = 1 To Fill.Nodes - 1
			km = k - 1
			p.AddLine(Fill.X(km), Fill.Y(km), Fill.X(k), Fill.Y(k))
		Next

		p.CloseFigure()
	End Sub

	''' <summary>
	''' Puts InMin and InMax in ascending order and widens an empty range before generating tick
	''' numbers. For example, 5 and 3 are swapped to 3 and 5. An equal pair becomes a span of
	''' exactly 1 that ends at InMin plus a table constant.
	''' </summary>
	Public Sub NormalizeAxisRange(ByRef c As ChartModel.MetaRefNumbersType)
		If c.InMin > c.InMax Then NumericHelpers.SwapDoubleRefs(c.InMin, c.InMax)
		If c.InMin = c.InMax Then
			c.InMax = c.InMin + ConstantTable2.ConstantKeyValue(11)
			c.InMin = c.InMax - 1
		End If
		BuildRefNumbers(c.InMin, c.InMax, c.NumTicks, c.X)
	End Sub

	''' <summary>
	''' Undoes ApplyLabelReplacements. An empty TextHold leaves Text untouched.
	''' </summary>
	Public Sub RestoreOriginalText(ByRef Line As ChartModel.TextLineStructure)

		If Line.TextHold.Length > 0 Then Line.Text = Line.TextHold

	End Sub

	Public Sub ApplyLabelReplacements(ByRef Line As ChartModel.TextLineStructure, ByRef SpIn As ChartModel.SpInParmsType)

		' Saved before any substitution, so RestoreOriginalText can return the template. This is
		' saved even for init types that skip the replacements.
		Line.TextHold = Line.Text

		' Only init types 0 and 2 substitute labels. The first group of checks rewrites each of
		' eleven tokens into a second token. The second group then replaces those second tokens
		' with the matching SpIn.Labels field. The first group must run first, or its output
		' tokens would stay in the text.
		Select Case SpIn.GraphicsInitType
			Case 0, 2

				If InStr(Line.Text, StringTable.GetString(3147046)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3147046), StringTable.GetString(3147087))
				End If

				If InStr(Line.Text, StringTable.GetString(3150186)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3150186), StringTable.GetString(3150160))
				End If

				If InStr(Line.Text, StringTable.GetString(3150164)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3150164), StringTable.GetString(3150147))
				End If

				If InStr(Line.Text, StringTable.GetString(3150689)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3150689), StringTable.GetString(3150660))
				End If

				If InStr(Line.Text, StringTable.GetString(3162544)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162544), StringTable.GetString(3162528))
				End If

				If InStr(Line.Text, StringTable.GetString(3162532)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162532), StringTable.GetString(3162526))
				End If

				If InStr(Line.Text, StringTable.GetString(3162609)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162609), StringTable.GetString(3162614))
				End If

				If InStr(Line.Text, StringTable.GetString(3162603)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162603), StringTable.GetString(3162595))
				End If

				If InStr(Line.Text, StringTable.GetString(3162584)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162584), StringTable.GetString(3162577))
				End If

				If InStr(Line.Text, StringTable.GetString(3162667)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162667), StringTable.GetString(3162671))
				End If

				If InStr(Line.Text, StringTable.GetString(3162779)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162779), StringTable.GetString(3191469))
				End If

				' From here on, each canonical token becomes the corresponding label value.
				If InStr(Line.Text, StringTable.GetString(3147087)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3147087), SpIn.Labels.HeaderText)
				End If

				If InStr(Line.Text, StringTable.GetString(3150160)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3150160), SpIn.Labels.FooterText)
				End If

				If InStr(Line.Text, StringTable.GetString(3150147)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3150147), SpIn.Labels.GroupValue)
				End If

				If InStr(Line.Text, StringTable.GetString(3150660)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3150660), SpIn.Labels.MarkerText)
				End If

				If InStr(Line.Text, StringTable.GetString(3162528)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162528), SpIn.Labels.RangeText)
				End If

				If InStr(Line.Text, StringTable.GetString(3162526)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162526), SpIn.Labels.TitleText)
				End If

				If InStr(Line.Text, StringTable.GetString(3162614)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162614), SpIn.Labels.TitleLineOne)
				End If

				If InStr(Line.Text, StringTable.GetString(3162595)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162595), SpIn.Labels.TitleLineTwo)
				End If

				If InStr(Line.Text, StringTable.GetString(3162577)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162577), SpIn.Labels.XText)
				End If

				If InStr(Line.Text, StringTable.GetString(3162671)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3162671), SpIn.Labels.YText)
				End If

				If InStr(Line.Text, StringTable.GetString(3191469)) > 0 Then
					Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3191469), SpIn.Labels.ZText)
				End If

		End Select

	End Sub

	''' <summary>
	''' Replaces six tokens with the three global meta labels, two tokens per label, and draws the
	''' line as a text block inside a, b, c and d. Inactive lines and empty text are skipped without
	''' drawing.
	''' </summary>
	Public Sub PrepareAndDrawText(a As Integer, b As Integer, c As Integer, d As Integer, Line As ChartModel.TextLineStructure, ByRef g1 As System.Drawing.Graphics)

		' The length test and Active are combined with VB's And, and the result is compared with
		' zero.
		If (Len(Line.Text) > 0 And Line.Active) = 0 Then GoTo Bye

		If InStr(Line.Text, StringTable.GetString(3181855)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3181855), GlobalState.MetaLabel1)
		End If

		If InStr(Line.Text, StringTable.GetString(3182041)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3182041), GlobalState.MetaLabel1)
		End If

		If InStr(Line.Text, StringTable.GetString(3182045)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3182045), GlobalState.MetaLabel2)
		End If

		If InStr(Line.Text, StringTable.GetString(3182033)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3182033), GlobalState.MetaLabel2)
		End If

		If InStr(Line.Text, StringTable.GetString(3182037)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3182037), GlobalState.MetaLabel3)
		End If

		If InStr(Line.Text, StringTable.GetString(3182025)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3182025), GlobalState.MetaLabel3)
		End If

		Call PlotDrawingHelpers.DrawTextBlock(Line, a, b, c, d, g1)

Bye:
	End Sub

	''' <summary>
	''' Works the same way as PrepareAndDrawText but with a different set of six tokens, and draws
	''' through DrawTextLine with the extra y0 and Sa arguments. Because Line is ByRef, the
	''' substituted text stays in the caller's variable.
	''' </summary>
	Public Sub PrepareAndDrawTextAlt(a As Integer, b As Integer, c As Integer, d As Integer, y0 As Integer, Sa As Integer, ByRef Line As ChartModel.TextLineStructure, ByRef g1 As System.Drawing.Graphics)

		If (Len(Line.Text) > 0 And Line.Active) = 0 Then GoTo Bye

		If InStr(Line.Text, StringTable.GetString(3182084)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3182084), GlobalState.MetaLabel1)
		End If

		If InStr(Line.Text, StringTable.GetString(3182200)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3182200), GlobalState.MetaLabel1)
		End If

		If InStr(Line.Text, StringTable.GetString(3182204)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3182204), GlobalState.MetaLabel2)
		End If

		If InStr(Line.Text, StringTable.GetString(3182242)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3182242), GlobalState.MetaLabel2)
		End If

		If InStr(Line.Text, StringTable.GetString(3182246)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3182246), GlobalState.MetaLabel3)
		End If

		If InStr(Line.Text, StringTable.GetString(3182234)) > 0 Then
			Line.Text = TextFormatter.ReplaceAll(Line.Text, StringTable.GetString(3182234), GlobalState.MetaLabel3)
		End If

		Call PlotDrawingHelpers.DrawTextLine(Line, a, b, c, d, y0, Sa, g1)

Bye:
	End Sub

End Module
