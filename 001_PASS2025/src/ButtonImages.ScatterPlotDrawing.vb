' Draws one layer of a grouped scatter plot onto a Graphics surface, with PlotType compared
' against ConstantTable2 values to pick the layer: sunflower bins, regression or residual lines,
' connecting lines, mean lines, confidence bands, smoothed curves, data bars, edge lines, ticks or
' symbols. A first pass over PlotArray converts each point through the axis scale settings, skips
' points carrying the missing-value constant, and builds per-group sums plus, when needed,
' coordinate lists for sorting. Later stages reuse those sums and sorted indices, so the
' accumulation pass must run before any fitting or connecting. The BackgroundWorker is polled
' periodically so a cancelled render stops partway, and some per-group line styles are written
' back into the ByRef ScatterType.
Partial Module ButtonImages

	''' <summary>
	''' PlotArray is read from index 1 through ScatterType.PD.N. Group numbers are taken as absolute
	''' values with 0 folded into group 1, so each point's group is expected to lie in 1 to
	''' NumGroups, the range every per-group array here is sized for.
	''' </summary>
	Public Sub DrawScatterPlot(ByVal PlotType As Integer, ByVal PlotArray() As ChartModel.PlotArrayType, ByRef ScatterType As ChartModel.ScatterPlotType, ByRef oGrDevGr As System.Drawing.Graphics, ByRef backgroundWorker1 As System.ComponentModel.BackgroundWorker)

		Dim IMJ(), SortX() As Integer
		Dim YHAT() As Double
		Dim JMG(), SortY() As Integer
		Dim resid() As Double
		Dim SumsStruct As ChartModel.PlotPointSet
		Dim XRG(,) As Integer
		Dim YBinSze, XBinSze As Double
		Dim BarMinMaxPnt, NegForTitle As Double
		Dim BottomBackWidth, TopBackWidth, LeftBackWidth, RightBackWidth As Integer
		Dim Bar1(), Bar2(), Bar3(), Bar4() As ChartModel.BarType
		Dim BarLineGroups1(), BarLineGroups2(), BarLineGroups3(), BarLineGroups4() As ChartModel.LineGroupsStructure
		Dim TickTmp, TickLeftLgth As Integer
		Dim MinFrqZ As Double
		Dim PntIdx, X5, X4, Y5, Y4 As Integer
		Dim J5(), J2() As Double
		Dim LowessParms As ArrayHelpers.TestParameters
		Dim X1, Y1 As Double
		Dim G, Grp As Integer

		Dim NumGroups As Integer = ScatterType.PD.NumGroups
		Dim N As Integer = ScatterType.PD.N
		' NumGroups is raised to at least 1 so ungrouped data still has group 1 to accumulate
		' into; GrpSums spans 0 to NumGroups, and slot 0 is initialized but never accumulated
		' because group 0 is folded into 1.
		If NumGroups < 1 Then NumGroups = 1
		Dim GrpSums(NumGroups) As ChartModel.GroupAccumulator
		Dim MaxFrqX As Integer = 0

		' Variables to determine max min and numbers of points over ranges
		Dim XMax As Double = ScatterType.AxisBottom.Ref.Maximum
		Dim XMin As Double = ScatterType.AxisBottom.Ref.Minimum
		Dim YMax As Double = ScatterType.AxisLeft.Ref.Maximum
		Dim YMin As Double = ScatterType.AxisLeft.Ref.Minimum

		Dim XA As Double
		Dim IJK, B As Integer
		Dim CalLines, ConnLine, DoSmoothing As Boolean
		Dim PosForTitle As Double
		Dim TickLeftBaseSt, TickLeftBase, TickLeftBaseEnd, BarChartTickBottom As ChartModel.LineGroupsStructure
		Dim TickActive, AxisOffset, StLeft, EndLeft, StBottom, EndBottom As Integer

		' Initializing the sums for each group
		For G = 0 To NumGroups
			' Every accumulator starts from the same table value, so a group with no points keeps
			' it; Count starts at 0 and is what the mean-line stage tests to skip empty groups.
			With GrpSums(G)
				.Count = 0
				.SumX = ConstantTable2.ConstantKeyValue(5) '(sum x)
				.SumY = ConstantTable2.ConstantKeyValue(5) '(sum y)
				.SumXY = ConstantTable2.ConstantKeyValue(5) '(sum xy)
				.SumX2 = ConstantTable2.ConstantKeyValue(5) '(sum x2)
				.SumY2 = ConstantTable2.ConstantKeyValue(5) '(sum y2)
				.Intercept = ConstantTable2.ConstantKeyValue(5) 'Intercept for least squares line
				.Slope = ConstantTable2.ConstantKeyValue(5) 'Slope
			End With
		Next G

		If ScatterType.Sun.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(4) Then
			' The sunflower grid is indexed 1 to NumXBins by 1 to NumYBins in use. XBinSze is
			' derived from the Y range and YBinSze from the X range, and the binning below divides
			' X by YBinSze and Y by XBinSze, so each width is applied to the range it came from.
			ReDim XRG(ScatterType.Sun.NumXBins, ScatterType.Sun.NumYBins)
			XBinSze = (YMax - YMin) / ScatterType.Sun.NumYBins
			YBinSze = (XMax - XMin) / ScatterType.Sun.NumXBins
		End If

		'check to see if regression line and/or residual are to be plotted
		CalLines = False
		ConnLine = False
		If ScatterType.RegLine.Option1 > 0 Then
			If ScatterType.RegLine.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(26) Then CalLines = True
			If ScatterType.ResidLine.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(67) Then CalLines = True
		End If

		'check if connecting line
		If ScatterType.ConnLine.Option1 = 1 And ScatterType.ConnLine.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(3) Then
			CalLines = True
		End If
		' ConnLine means converted Y values and indices are kept, which supply both the input
		' order and the sort by Y for the connecting line.
		If (ScatterType.ConnLine.Option1 = ConstantTable2.ConstantHashValue(2) Or ScatterType.ConnLine.Option1 = 0) And ScatterType.ConnLine.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(3) Then
			ConnLine = True
		End If

		SumsStruct.NumObservs = 0
		If CalLines Then
			' YHAT receives converted X values and IMJ the matching PlotArray positions, compacted
			' past skipped points, so both are filled only up to NumObservs.
			ReDim YHAT(N)
			ReDim IMJ(N)
		End If

		If ConnLine Then
			ReDim resid(N)
			ReDim JMG(N)
		End If

		If Not backgroundWorker1.CancellationPending Then

			' Start looping through PlotArray array and calculating needed frequencies
			For G = 1 To N
				' Cancellation is polled only every ConstantHashValue(541)-th point to keep the
				' check cheap; a pending cancel here leaves the routine before anything is drawn.
				If (G Mod ConstantTable2.ConstantHashValue(541)) = 0 Then
					If backgroundWorker1.CancellationPending Then
						Exit Sub
					End If
				End If

				With PlotArray(G)

					' X is converted with the top axis scale settings and Y with the left axis;
					' the same pairing is repeated everywhere a point is converted, so changing
					' one axis choice means changing all of them.
					X1 = PlotDrawingHelpers.ProcVarStandardX(.X, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId)
					Y1 = PlotDrawingHelpers.ProcVarStandardX(.Y, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId)

					Grp = System.Math.Abs(.Group)
					If Grp = 0 Then Grp = 1

					' NumObservs counts only points whose converted X and Y both differ from the
					' missing-value constant; it becomes the length of every compacted and sorted
					' list below.
					If X1 <> ConstantTable2.ConstantKeyValue(9) And Y1 <> ConstantTable2.ConstantKeyValue(9) Then

						SumsStruct.NumObservs = SumsStruct.NumObservs + 1

						If CalLines Then
							YHAT(SumsStruct.NumObservs) = X1
							IMJ(SumsStruct.NumObservs) = G
						End If
						If ConnLine Then
							resid(SumsStruct.NumObservs) = Y1
							JMG(SumsStruct.NumObservs) = G
						End If

						' Accumulating sums by subgroups
						With GrpSums(Grp)
							.Count = .Count + 1
							.SumX = .SumX + X1
							.SumY = .SumY + Y1
							.SumXY = .SumXY + (X1 * Y1)
							.SumX2 = .SumX2 + (X1 * X1)
							.SumY2 = .SumY2 + (Y1 * Y1)
						End With

						' ..if Sunflower X-Y Plot..bin points
						If ScatterType.Sun.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(4) Then
							' The bin index is the position measured in bin widths, moved up by
							' one when it has a fractional part that differs from the table
							' constant.
							XA = (X1 - XMin) / YBinSze
							Dim D1 As Double = (Y1 - YMin) / XBinSze
							IJK = CInt(Int(XA))
							B = CInt(Int(D1))
							If XA - IJK <> ConstantTable2.ConstantKeyValue(5) Then IJK = IJK + 1
							If D1 - B <> ConstantTable2.ConstantKeyValue(5) Then B = B + 1

							' A position exactly at the minimum lands in bin 1, matching the
							' drawing loop, which visits bins from 1.
							If IJK = 0 Then IJK = 1
							If B = 0 Then B = 1

							XRG(IJK, B) = XRG(IJK, B) + 1
							' Save Maximum count for an X-Y cell
							If XRG(IJK, B) > MaxFrqX Then MaxFrqX = XRG(IJK, B)

						End If 'Closes IF Sun
					End If 'Closes If X1 = missvalue or Y1 = missvalue
				End With 'Closes With PlotArray(G)

			Next G

			If ScatterType.Sun.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(4) Then

				' MinFrqZ is how many points each petal stands for: the smallest G whose product
				' with MaxPetals exceeds the fullest cell. With MaxFrqX 25 and MaxPetals 8 the
				' products are 8, 16, 24, then 32, so MinFrqZ is 4. CLng keeps the product from
				' overflowing Integer.
				If MaxFrqX > ScatterType.Sun.MaxPetals Then
					For G = 1 To MaxFrqX
						If CLng(G) * ScatterType.Sun.MaxPetals > MaxFrqX Then
							MinFrqZ = G
							Exit For
						End If
					Next G
				Else
					' When no cell exceeds MaxPetals, each petal stands for a table value instead
					' of a searched count.
					MinFrqZ = ConstantTable2.ConstantKeyValue(0)
				End If

				Dim xtst, xstick, y, xtint, ytint As Double
				Dim Stxx1l, Stxx2l, EndX, EndY, Petals, y_slope As Integer
				Dim xstdrng, ystdrng, sunflumax As Integer
				Dim XBins, Bns, Petal As Integer
				xstick = ConstantTable2.ConstantKeyValue(269)
				y = ConstantTable2.ConstantKeyValue(652)

				' Petal length starts from the smaller of the X and Y bin sizes in screen units,
				' each integer-divided by a table constant, and is then scaled by NumZBins over
				' another table constant.
				xstdrng = CInt(CLng((XMax - XMin) * ScatterType.Meta.SlopeX / ScatterType.Sun.NumXBins) \ ConstantTable2.ConstantHashValue(2))
				ystdrng = CInt(System.Math.Abs(CLng((YMax - YMin) * ScatterType.Meta.SlopeY / ScatterType.Sun.NumYBins) \ ConstantTable2.ConstantHashValue(2)))
				If xstdrng < ystdrng Then
					sunflumax = xstdrng
				Else
					sunflumax = ystdrng
				End If
				'       Calculate max plot length along 2 axes
				sunflumax = CInt(sunflumax * (ScatterType.Sun.NumZBins / ConstantTable2.ConstantKeyValue(10)))
				y_slope = CInt(sunflumax / ConstantTable2.ConstantKeyValue(8))

				' Every grid cell is visited, including empty ones, which yield zero petals and
				' draw nothing.
				For XBins = 1 To ScatterType.Sun.NumXBins
					' Calculate pts mid point in screen coords
					Stxx1l = CInt((XMin + (XBins - ConstantTable2.ConstantKeyValue(11)) * YBinSze) * ScatterType.Meta.SlopeX + ScatterType.Meta.InterceptX)
					For Bns = 1 To ScatterType.Sun.NumYBins
						Stxx2l = CInt((YMin + (Bns - ConstantTable2.ConstantKeyValue(11)) * XBinSze) * ScatterType.Meta.SlopeY + ScatterType.Meta.InterceptY)
						' The petal count is the cell count divided by MinFrqZ, rounded up, so any
						' occupied cell shows at least one petal; with MinFrqZ 4 a cell of 10
						' gives 2.5, Int 2, then 3 petals.
						xtst = XRG(XBins, Bns) / MinFrqZ
						Petals = CInt(Int(xtst))
						If Petals <> xtst Then Petals = Petals + 1
						If Petals > 0 Then
							' Angle step per petal
							xtint = xstick / Petals
							ytint = y
							For Petal = 1 To Petals
								EndX = CInt(Stxx1l + System.Math.Cos(ytint) * sunflumax)
								EndY = CInt(Stxx2l - System.Math.Sin(ytint) * sunflumax)
								ChartHelpers.DrawSymbolLine(ConstantTable2.ConstantHashValue(26), Stxx1l, Stxx2l, EndX, EndY, ScatterType.Sun.Line, ScatterType.Symbols, oGrDevGr)
								ytint = ytint + xtint
							Next Petal
						End If
					Next Bns
				Next XBins
			Else 'if NO sunflowers

				If CalLines Then
					' The sorts cover only the NumObservs compacted entries, and SortX and SortY
					' are later read directly as PlotArray indices to visit points in ascending X
					' or Y order.
					ReDim SortX(SumsStruct.NumObservs)
					GradientSorter.QuickSort(SumsStruct.NumObservs, YHAT, SortX)
				End If
				If ConnLine Then
					ReDim SortY(SumsStruct.NumObservs)
					GradientSorter.QuickSort(SumsStruct.NumObservs, resid, SortY)
				End If

				' Regression and residual layers share this fit; the residual sticks drawn in the
				' per-point loop further down read the per-group Intercept and Slope that
				' ComputeLineFit is given here.
				If (ScatterType.RegLine.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(26)) Or (ScatterType.ResidLine.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(67)) Then

					'    Get least squares regression for line plot for multigroups
					If ScatterType.RegLine.Option1 <> 0 And SumsStruct.NumObservs > 0 Then

						' Sort data for least squares regression line
						ReDim SumsStruct.S(NumGroups)

						For Grp = 1 To NumGroups
							With SumsStruct.S(Grp)
								' ComputeRoundedBounds turns a table fraction and the group's
								' point count into two rank positions, stored as the X and Y parts
								' of Min, MinX and Max; these six ranks pick which sorted points
								' are captured next.
								MathHelpers.ComputeRoundedBounds(ConstantTable2.ConstantKeyValue(267), GrpSums(Grp).Count, .Min.X, .Min.Y)
								MathHelpers.ComputeRoundedBounds(ConstantTable2.ConstantKeyValue(11), GrpSums(Grp).Count, .MinX.X, .MinX.Y)
								MathHelpers.ComputeRoundedBounds(ConstantTable2.ConstantKeyValue(142), GrpSums(Grp).Count, .Max.X, .Max.Y)
							End With
						Next Grp

						Dim RegIdx As Integer
						' Points are walked in ascending X order and numbered within their own
						' group; when a group's running number reaches one of its six target
						' ranks, that point's converted coordinates are copied into the matching
						' field ending in 2, which ComputeLineFit then receives along with the
						' sums.
						For B = 1 To SumsStruct.NumObservs
							RegIdx = SortX(B)
							Grp = System.Math.Abs(PlotArray(RegIdx).Group)
							If Grp = 0 Then Grp = 1
							With SumsStruct.S(Grp)
								.Counter = .Counter + 1
								If .Counter = .Min.X Then
									.Min2.Y = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).Y, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId)
									.Min2.X = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).X, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId)
								End If
								If .Counter = .Min.Y Then
									.MinX2.Y = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).Y, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId)
									.MinX2.X = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).X, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId)
								End If
								If .Counter = .MinX.X Then
									.Max2.Y = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).Y, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId)
									.Max2.X = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).X, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId)
								End If
								If .Counter = .MinX.Y Then
									.MinY2.Y = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).Y, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId)
									.MinY2.X = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).X, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId)
								End If
								If .Counter = .Max.X Then
									.MaxX2.Y = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).Y, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId)
									.MaxX2.X = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).X, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId)
								End If
								If .Counter = .Max.Y Then
									.MaxY2.Y = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).Y, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId)
									.MaxY2.X = PlotDrawingHelpers.ProcVarStandardX(PlotArray(RegIdx).X, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId)
								End If
							End With
						Next B
					End If  'ScatterType.RegLine.Option1

					' Each group is fitted, even an empty one, using the regression Option1 as the
					' fit choice, and CurrentGroup tells ComputeLineFit which S entry belongs to
					' it. The line is drawn only when the regression layer is active, so a
					' residual-only layer computes the fit without drawing it.
					For Grp = 1 To NumGroups
						GrpSums(Grp).FitOption = ScatterType.RegLine.Option1
						SumsStruct.CurrentGroup = Grp
						ComputeLineFit(GrpSums(Grp), SumsStruct)
						If ScatterType.RegLine.Active <> 0 Then
							DrawRegressionLine(Grp, oGrDevGr, GrpSums(Grp), ScatterType)
						End If
					Next Grp
				End If

				' From here one if/else chain keyed on PlotType runs, so a call draws only one of
				' the connecting, mean, confidence, smoothing or per-point branches.
				If Not backgroundWorker1.CancellationPending Then

					' Connecting lines join each point to the previous point of the same group in
					' the chosen order, so groups form separate polylines; ConnPrev holds the last
					' PlotArray index per group, and ConnCount skips drawing for a group's first
					' point.
					If ScatterType.ConnLine.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(3) And SumsStruct.NumObservs > 0 Then
						Dim ConnCount(), ConnPrev() As Integer
						Dim ConnPnt As Integer
						ReDim ConnCount(NumGroups)
						ReDim ConnPrev(NumGroups)
						For Grp = 1 To NumGroups
							ConnCount(Grp) = 0
						Next Grp

						For ConnPnt = 1 To SumsStruct.NumObservs
							' Option 0 follows input order through JMG, 1 ascending X through
							' SortX, and 2 ascending Y through SortY; SortX exists here only
							' because Option1 of 1 set CalLines, and SortY only because the
							' ConnLine flag was set.
							Select Case ScatterType.ConnLine.Option1
								Case 0
									PntIdx = JMG(ConnPnt)
								Case 1
									PntIdx = SortX(ConnPnt)
								Case 2
									PntIdx = SortY(ConnPnt)
							End Select

							Grp = System.Math.Abs(PlotArray(PntIdx).Group)

							If Grp = 0 Then
								Grp = 1
							End If
							ConnCount(Grp) = ConnCount(Grp) + 1

							If ConnCount(Grp) > 1 Then
								' Setting Line.Grp before drawing lets DrawSymbolLine pick the
								' group's style; the value stays in the caller's ScatterType after
								' return.
								ScatterType.ConnLine.Line.Grp = Grp
								' Both endpoints go through the axis scale conversion and then
								' Meta's linear slope and intercept to become screen pixels.
								X5 = CInt(PlotDrawingHelpers.ProcVarStandardX(PlotArray(PntIdx).X, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId) * ScatterType.Meta.SlopeX + ScatterType.Meta.InterceptX)
								X4 = CInt(PlotDrawingHelpers.ProcVarStandardX(PlotArray(ConnPrev(Grp)).X, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId) * ScatterType.Meta.SlopeX + ScatterType.Meta.InterceptX)
								Y5 = CInt(PlotDrawingHelpers.ProcVarStandardX(PlotArray(PntIdx).Y, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId) * ScatterType.Meta.SlopeY + ScatterType.Meta.InterceptY)
								Y4 = CInt(PlotDrawingHelpers.ProcVarStandardX(PlotArray(ConnPrev(Grp)).Y, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId) * ScatterType.Meta.SlopeY + ScatterType.Meta.InterceptY)
								ChartHelpers.DrawSymbolLine(ConstantTable2.ConstantHashValue(2), X5, Y5, X4, Y4, ScatterType.ConnLine.Line, ScatterType.Symbols, oGrDevGr)
							End If
							ConnPrev(Grp) = PntIdx
						Next ConnPnt
					Else

						' Mean lines are drawn only for groups with at least one counted point;
						' horizontal ones use the left axis with orientation 1, vertical ones the
						' top axis with orientation 0.
						If ScatterType.MeanLineHort.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(41) Then
							For G = 1 To NumGroups
								If GrpSums(G).Count > 0 Then
									DrawAxisLine(1, G, GrpSums(G), ScatterType.MeanLineHort, ScatterType.Meta, ScatterType.AxisLeft, ScatterType.Symbols, oGrDevGr)
								End If
							Next G
						Else

							If ScatterType.MeanLineVert.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(65) Then
								For G = 1 To NumGroups
									If GrpSums(G).Count > 0 Then
										DrawAxisLine(0, G, GrpSums(G), ScatterType.MeanLineVert, ScatterType.Meta, ScatterType.AxisTop, ScatterType.Symbols, oGrDevGr)
									End If
								Next G
							Else
								' Confidence bands are requested for every group, empty or not;
								' the first argument is what differs between the CLInd and CLMean
								' layers.
								If ScatterType.CLInd.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(64) Then
									For G = 1 To NumGroups
										DrawConfidenceBands(1, G, GrpSums(G), oGrDevGr, ScatterType)
									Next G
								Else
									If ScatterType.CLMean.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(68) Then
										For G = 1 To NumGroups
											DrawConfidenceBands(ConstantTable2.ConstantHashValue(2), G, GrpSums(G), oGrDevGr, ScatterType)
										Next G
									Else
										If Not backgroundWorker1.CancellationPending Then
											DoSmoothing = False
											' Four smoothing layers share one collection pass;
											' DoSmoothing is set when PlotType matches an active
											' smoother, and only that smoother's block below
											' matches PlotType again.
											If ScatterType.Lowess.Active > 0 And PlotType = ConstantTable2.ConstantHashValue(86) Then DoSmoothing = True
											If ScatterType.Poly.Active > 0 And PlotType = ConstantTable2.ConstantHashValue(120) Then DoSmoothing = True
											If ScatterType.MedSmooth.Active > 0 And PlotType = ConstantTable2.ConstantHashValue(87) Then DoSmoothing = True
											If ScatterType.Spline.Active > 0 And PlotType = ConstantTable2.ConstantHashValue(88) Then DoSmoothing = True
											If DoSmoothing Then
												Dim LowessX(), LowessY() As Double
												Dim SubX(), SubY() As Double
												Dim LGrp, NPts, PtIdx, CLrc As Integer
												ReDim LowessX(NumGroups)
												ReDim LowessY(NumGroups)
												' For each group, SubX and SubY are rebuilt with
												' only that group's valid points, while LowessX and
												' LowessY track the smallest and largest X seen,
												' starting from table constants.
												For LGrp = 1 To NumGroups
													If backgroundWorker1.CancellationPending Then Exit For
													NPts = 0
													ReDim SubX(N)
													ReDim SubY(N)
													LowessY(LGrp) = ConstantTable2.ConstantKeyValue(240)
													LowessX(LGrp) = ConstantTable2.ConstantKeyValue(241)
													For PtIdx = 1 To N
														With PlotArray(PtIdx)
															X1 = PlotDrawingHelpers.ProcVarStandardX(.X, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId)
															Y1 = PlotDrawingHelpers.ProcVarStandardX(.Y, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId)
															Grp = System.Math.Abs(.Group)
															If Grp = 0 Then Grp = 1
															If X1 <> ConstantTable2.ConstantKeyValue(9) And Y1 <> ConstantTable2.ConstantKeyValue(9) And Grp = LGrp Then
																If X1 < LowessX(LGrp) Then LowessX(LGrp) = X1
																If X1 > LowessY(LGrp) Then LowessY(LGrp) = X1
																NPts = NPts + 1
																SubX(NPts) = X1
																SubY(NPts) = Y1
															End If
														End With
													Next PtIdx
													' Groups with no more than ConstantHashValue(12)
													' points are not smoothed. Each smoother fills J5
													' and J2 and sets CLrc, and a nonzero CLrc skips
													' drawing; polynomial, spline and Lowess results are
													' drawn with NumCalcs points, median smoothing with
													' NPts points and mode 1.
													If NPts > ConstantTable2.ConstantHashValue(12) Then
														With ScatterType.Poly
															CLrc = 0
															If .Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(120) Then
																MathHelpers.GetCalcXY(NPts, ScatterType.Poly, ScatterType.AxisTop.Ref.Minimum, ScatterType.AxisTop.Ref.Maximum, SubX, SubY, J5, J2, CLrc)
																If CLrc = 0 Then DrawLineSeries(0, .NumCalcs, LGrp, J5, J2, .Line, ScatterType.Meta, ScatterType.Symbols, oGrDevGr)
															End If
														End With
														With ScatterType.Spline
															CLrc = 0
															If .Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(88) Then
																MathHelpers.BuildWeightedSpline(NPts, .NumCalcs, .Option1 + 1, SubX, SubY, J5, J2, CLrc)
																If CLrc = 0 Then DrawLineSeries(0, .NumCalcs, LGrp, J5, J2, .Line, ScatterType.Meta, ScatterType.Symbols, oGrDevGr)
															End If
														End With
														With ScatterType.MedSmooth
															CLrc = 0
															If .Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(87) Then
																MathHelpers.ApplySmoothingWindow(NPts, .Option1, SubX, SubY, J5, J2, CLrc)
																If CLrc = 0 Then DrawLineSeries(1, NPts, LGrp, J5, J2, .Line, ScatterType.Meta, ScatterType.Symbols, oGrDevGr)
															End If
														End With
														With ScatterType.Lowess
															CLrc = 0
															If .Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(86) Then
																LowessParms.N = NPts
																' Option2 is scaled into Alpha by a table constant;
																' below the lower table limit it is raised to that
																' limit, and above the upper limit it is replaced by
																' another table value. P is Option1 plus 1, and the
																' group's largest and smallest X go in as Delta and
																' Beta.
																LowessParms.Alpha = .Option2 / ConstantTable2.ConstantKeyValue(10)
																If LowessParms.Alpha < ConstantTable2.ConstantKeyValue(45) Then LowessParms.Alpha = ConstantTable2.ConstantKeyValue(45)
																If LowessParms.Alpha > ConstantTable2.ConstantKeyValue(175) Then LowessParms.Alpha = ConstantTable2.ConstantKeyValue(60)
																LowessParms.Trials = .Option3
																LowessParms.P = .Option1 + 1
																LowessParms.Delta = LowessY(LGrp)
																LowessParms.Beta = LowessX(LGrp)
																LowessParms.Rounds = .NumCalcs
																MathHelpers.BuildSamplePoints(LowessParms, SubX, SubY, J5, J2, CLrc)
																If CLrc = 0 Then DrawLineSeries(0, .NumCalcs, LGrp, J5, J2, .Line, ScatterType.Meta, ScatterType.Symbols, oGrDevGr)
															End If
														End With
													End If
												Next LGrp
											Else
												Dim BarMaxPnt As Double
												' The four axis ends are mapped to pixels: the left
												' axis minimum and maximum give BottomBackWidth and
												' TopBackWidth, the top axis minimum and maximum
												' give LeftBackWidth and RightBackWidth; these frame
												' the bars, lines and ticks drawn per point.
												PosForTitle = PlotDrawingHelpers.ProcVarStandardX(ScatterType.AxisLeft.Ref.Minimum, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId)
												BarMinMaxPnt = PlotDrawingHelpers.ProcVarStandardX(ScatterType.AxisTop.Ref.Minimum, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId)
												NegForTitle = PlotDrawingHelpers.ProcVarStandardX(ScatterType.AxisLeft.Ref.Maximum, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId)
												BarMaxPnt = PlotDrawingHelpers.ProcVarStandardX(ScatterType.AxisTop.Ref.Maximum, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId)
												BottomBackWidth = CInt(PlotLayoutMath.LinearValue(PosForTitle, PosForTitle, ScatterType.AxisLeft.Intercept, ScatterType.AxisLeft.Slope))
												TopBackWidth = CInt(PlotLayoutMath.LinearValue(NegForTitle, NegForTitle, ScatterType.AxisLeft.Intercept, ScatterType.AxisLeft.Slope))
												LeftBackWidth = CInt(PlotLayoutMath.LinearValue(BarMinMaxPnt, BarMinMaxPnt, ScatterType.AxisTop.Intercept, ScatterType.AxisTop.Slope))
												RightBackWidth = CInt(PlotLayoutMath.LinearValue(BarMaxPnt, BarMaxPnt, ScatterType.AxisTop.Intercept, ScatterType.AxisTop.Slope))

												' Per-group bar styles are built before the point
												' loop, with mode 0 for the left and right sides and
												' mode 1 for top and bottom; Bar1 to Bar4 are
												' indexed by group in the loop, under the same
												' PlotType test.
												If ScatterType.DataBarLeft.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(31) Then
													PlotLayoutMath.GetBar(0, NumGroups, ScatterType.DataBarLeft, Bar1, BarLineGroups1, ScatterType.Symbols)
												End If
												If ScatterType.DataBarRight.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(31) Then
													PlotLayoutMath.GetBar(0, NumGroups, ScatterType.DataBarRight, Bar2, BarLineGroups2, ScatterType.Symbols)
												End If
												If ScatterType.DataBarTop.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(31) Then
													PlotLayoutMath.GetBar(1, NumGroups, ScatterType.DataBarTop, Bar3, BarLineGroups3, ScatterType.Symbols)
												End If
												If ScatterType.DataBarBottom.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(31) Then
													PlotLayoutMath.GetBar(1, NumGroups, ScatterType.DataBarBottom, Bar4, BarLineGroups4, ScatterType.Symbols)
												End If
												If Not backgroundWorker1.CancellationPending Then
													' The four tick styles are recreated on each call
													' and configured only for active sides;
													' DisplayDataTick then runs per group for each
													' active side before any tick is drawn.
													TickLeftBaseSt = New ChartModel.LineGroupsStructure
													TickLeftBase = New ChartModel.LineGroupsStructure
													TickLeftBaseEnd = New ChartModel.LineGroupsStructure
													BarChartTickBottom = New ChartModel.LineGroupsStructure
													TickActive = 0
													If ScatterType.DataTickLeft.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(18) Then
														TickActive = 1
														SetLineGroups(ConstantTable2.ConstantHashValue(149), 0, 0, 0, 1, 1, System.Drawing.Color.Black, TickLeftBaseSt)
													End If
													If ScatterType.DataTickRight.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(18) Then
														TickActive = 1
														SetLineGroups(ConstantTable2.ConstantHashValue(149), 0, 0, 0, 1, 1, System.Drawing.Color.Black, TickLeftBase)
													End If
													If ScatterType.DataTickTop.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(18) Then
														TickActive = 1
														SetLineGroups(ConstantTable2.ConstantHashValue(149), 1, 0, 0, 1, 1, System.Drawing.Color.Black, TickLeftBaseEnd)
													End If
													If ScatterType.DataTickBottom.Active <> 0 And PlotType = ConstantTable2.ConstantHashValue(18) Then
														TickActive = 1
														SetLineGroups(ConstantTable2.ConstantHashValue(149), 1, 0, 0, 1, 1, System.Drawing.Color.Black, BarChartTickBottom)
													End If
													If TickActive = 1 Then
														For G = 1 To NumGroups
															If ScatterType.DataTickLeft.Active <> 0 Then PlotLayoutMath.DisplayDataTick(G, ScatterType.DataTickLeft, TickLeftBaseSt, ScatterType.AxisLeft.Line.Group(0), ScatterType.Symbols.Group(G), ConstantTable2.ConstantEnumValue(66))
															If ScatterType.DataTickRight.Active <> 0 Then PlotLayoutMath.DisplayDataTick(G, ScatterType.DataTickRight, TickLeftBase, ScatterType.AxisRight.Line.Group(0), ScatterType.Symbols.Group(G), ConstantTable2.ConstantEnumValue(66))
															If ScatterType.DataTickTop.Active <> 0 Then PlotLayoutMath.DisplayDataTick(G, ScatterType.DataTickTop, TickLeftBaseEnd, ScatterType.AxisTop.Line.Group(0), ScatterType.Symbols.Group(G), ConstantTable2.ConstantEnumValue(27))
															If ScatterType.DataTickBottom.Active <> 0 Then PlotLayoutMath.DisplayDataTick(G, ScatterType.DataTickBottom, BarChartTickBottom, ScatterType.AxisBottom.Line.Group(0), ScatterType.Symbols.Group(G), ConstantTable2.ConstantEnumValue(27))
														Next G
													End If
													' The frame is pushed outward by Meta's extension
													' amounts; for example LeftBackWidth 50 with
													' ExtendXLeft 5 gives StLeft 45.
													StLeft = LeftBackWidth - ScatterType.Meta.ExtendXLeft
													EndLeft = RightBackWidth + ScatterType.Meta.ExtendXRight
													StBottom = TopBackWidth - ScatterType.Meta.ExtendYBottom
													EndBottom = BottomBackWidth + ScatterType.Meta.ExtendYTop

													Dim X2, Y2 As Single
													Dim xBase, yBase, ydelta As Integer
													Dim ResidY As Double
													For G = 1 To N
														' Here a pending cancel only leaves the per-point
														' loop, so whatever was already drawn remains.
														If (G Mod ConstantTable2.ConstantHashValue(541)) = 0 Then
															If backgroundWorker1.CancellationPending Then
																Exit For
															End If
														End If
														With PlotArray(G)
															X1 = PlotDrawingHelpers.ProcVarStandardX(.X, ScatterType.AxisTop.Scale, ScatterType.AxisTop.LogBaseId)
															Y1 = PlotDrawingHelpers.ProcVarStandardX(.Y, ScatterType.AxisLeft.Scale, ScatterType.AxisLeft.LogBaseId)
															Grp = System.Math.Abs(.Group)
															If Grp = 0 Then Grp = 1
															If X1 <> ConstantTable2.ConstantKeyValue(9) And Y1 <> ConstantTable2.ConstantKeyValue(9) Then
																' X2 and Y2 are the point's pixel position through
																' each axis's own intercept and slope, kept as
																' Single for symbol drawing, while xBase and yBase
																' are Integer copies for bars, lines and ticks.
																X2 = CSng(PlotLayoutMath.LinearValue(X1, X1, ScatterType.AxisTop.Intercept, ScatterType.AxisTop.Slope))
																Y2 = CSng(PlotLayoutMath.LinearValue(Y1, Y1, ScatterType.AxisLeft.Intercept, ScatterType.AxisLeft.Slope))
																xBase = CInt(X2)
																yBase = CInt(Y2)
																If PlotType = ConstantTable2.ConstantHashValue(31) Then
																	If ScatterType.DataBarLeft.Active <> 0 Then PlotLayoutMath.DrawBarSegment(0, Grp, xBase, StLeft, RightBackWidth, yBase, BottomBackWidth, TopBackWidth, ScatterType.AxisLeft.Line.Group(0).Style.Width, ScatterType.AxisLeft.Line.Active, ScatterType.DataBarLeft, Bar1(Grp), BarLineGroups1(Grp), oGrDevGr)
																	If ScatterType.DataBarRight.Active <> 0 Then PlotLayoutMath.DrawBarSegment(1, Grp, xBase, LeftBackWidth, EndLeft, yBase, BottomBackWidth, TopBackWidth, ScatterType.AxisRight.Line.Group(0).Style.Width, ScatterType.AxisRight.Line.Active, ScatterType.DataBarRight, Bar2(Grp), BarLineGroups2(Grp), oGrDevGr)
																	If ScatterType.DataBarTop.Active <> 0 Then PlotLayoutMath.DrawBarSegment(ConstantTable2.ConstantHashValue(2), Grp, xBase, LeftBackWidth, RightBackWidth, yBase, BottomBackWidth, StBottom, ScatterType.AxisTop.Line.Group(0).Style.Width, ScatterType.AxisTop.Line.Active, ScatterType.DataBarTop, Bar3(Grp), BarLineGroups3(Grp), oGrDevGr)
																	If ScatterType.DataBarBottom.Active <> 0 Then PlotLayoutMath.DrawBarSegment(ConstantTable2.ConstantHashValue(12), Grp, xBase, LeftBackWidth, RightBackWidth, yBase, EndBottom, TopBackWidth, ScatterType.AxisBottom.Line.Group(0).Style.Width, ScatterType.AxisBottom.Line.Active, ScatterType.DataBarBottom, Bar4(Grp), BarLineGroups4(Grp), oGrDevGr)
																End If
																If PlotType = ConstantTable2.ConstantHashValue(48) Then
																	' Data lines run from the point to the frame edge;
																	' when the axis line is shown, AxisOffset, the axis
																	' width divided by a table constant, pulls that end
																	' back so the line stops at the axis stroke.
																	If ScatterType.DataLineLeft.Active <> 0 Then
																		ScatterType.DataLineLeft.Line.Grp = Grp
																		If ScatterType.AxisLeft.Line.Active = 0 Then
																			AxisOffset = 0
																		Else
																			AxisOffset = CInt(ScatterType.AxisLeft.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8))
																		End If
																		ChartHelpers.DrawLineSegment(0, StLeft + AxisOffset, yBase, xBase, yBase, ScatterType.DataLineLeft.Line, ScatterType.DataLineLeft.LineAddEnds, ScatterType.Symbols, oGrDevGr)
																	End If
																	If ScatterType.DataLineRight.Active <> 0 Then
																		ScatterType.DataLineRight.Line.Grp = Grp
																		If ScatterType.AxisRight.Line.Active = 0 Then
																			AxisOffset = 0
																		Else
																			AxisOffset = CInt(ScatterType.AxisRight.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8))
																		End If
																		ChartHelpers.DrawLineSegment(0, xBase, yBase, EndLeft - AxisOffset, yBase, ScatterType.DataLineRight.Line, ScatterType.DataLineRight.LineAddEnds, ScatterType.Symbols, oGrDevGr)
																	End If
																	If ScatterType.DataLineTop.Active <> 0 Then
																		ScatterType.DataLineTop.Line.Grp = Grp
																		If ScatterType.AxisTop.Line.Active = 0 Then
																			AxisOffset = 0
																		Else
																			AxisOffset = CInt(ScatterType.AxisTop.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8))
																		End If
																		ChartHelpers.DrawLineSegment(1, xBase, yBase, xBase, StBottom + AxisOffset, ScatterType.DataLineTop.Line, ScatterType.DataLineTop.LineAddEnds, ScatterType.Symbols, oGrDevGr)
																	End If
																	If ScatterType.DataLineBottom.Active <> 0 Then
																		ScatterType.DataLineBottom.Line.Grp = Grp
																		If ScatterType.AxisBottom.Line.Active = 0 Then
																			AxisOffset = 0
																		Else
																			AxisOffset = CInt(ScatterType.AxisBottom.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8))
																		End If
																		ChartHelpers.DrawLineSegment(1, xBase, yBase, xBase, EndBottom - AxisOffset, ScatterType.DataLineBottom.Line, ScatterType.DataLineBottom.LineAddEnds, ScatterType.Symbols, oGrDevGr)
																	End If
																End If
																If PlotType = ConstantTable2.ConstantHashValue(18) Then
																	If ScatterType.DataTickLeft.Active <> 0 Then
																		TickLeftBaseSt.Grp = Grp
																		If ScatterType.AxisLeft.Line.Active = 0 Then
																			AxisOffset = 0
																		Else
																			AxisOffset = CInt(ScatterType.AxisLeft.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8))
																		End If
																		' GetOffsetPoints turns the tick's position setting,
																		' axis offset and length into start and end
																		' coordinates measured from the frame edge, written
																		' to TickTmp and TickLeftLgth; left and top use mode
																		' 1 from the start edges, right and bottom mode 0
																		' from the end edges.
																		GetOffsetPoints(1, ScatterType.DataTickLeft.Position, AxisOffset, ScatterType.DataTickLeft.Length, StLeft, TickTmp, TickLeftLgth)
																		ChartHelpers.DrawSymbolLine(0, TickTmp, yBase, TickLeftLgth, yBase, TickLeftBaseSt, ScatterType.Symbols, oGrDevGr)
																	End If
																	If ScatterType.DataTickRight.Active <> 0 Then
																		TickLeftBase.Grp = Grp
																		If ScatterType.AxisRight.Line.Active = 0 Then
																			AxisOffset = 0
																		Else
																			AxisOffset = CInt(ScatterType.AxisRight.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8))
																		End If
																		GetOffsetPoints(0, ScatterType.DataTickRight.Position, AxisOffset, ScatterType.DataTickRight.Length, EndLeft, TickTmp, TickLeftLgth)
																		ChartHelpers.DrawSymbolLine(0, TickTmp, yBase, TickLeftLgth, yBase, TickLeftBase, ScatterType.Symbols, oGrDevGr)
																	End If
																	If ScatterType.DataTickTop.Active <> 0 Then
																		TickLeftBaseEnd.Grp = Grp
																		If ScatterType.AxisTop.Line.Active = 0 Then
																			AxisOffset = 0
																		Else
																			AxisOffset = CInt(ScatterType.AxisTop.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8))
																		End If
																		GetOffsetPoints(1, ScatterType.DataTickTop.Position, AxisOffset, ScatterType.DataTickTop.Length, StBottom, TickTmp, TickLeftLgth)
																		ChartHelpers.DrawSymbolLine(1, xBase, TickTmp, xBase, TickLeftLgth, TickLeftBaseEnd, ScatterType.Symbols, oGrDevGr)
																	End If
																	If ScatterType.DataTickBottom.Active <> 0 Then
																		BarChartTickBottom.Grp = Grp
																		If ScatterType.AxisBottom.Line.Active = 0 Then
																			AxisOffset = 0
																		Else
																			AxisOffset = CInt(ScatterType.AxisBottom.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8))
																		End If
																		GetOffsetPoints(0, ScatterType.DataTickBottom.Position, AxisOffset, ScatterType.DataTickBottom.Length, EndBottom, TickTmp, TickLeftLgth)
																		ChartHelpers.DrawSymbolLine(1, xBase, TickTmp, xBase, TickLeftLgth, BarChartTickBottom, ScatterType.Symbols, oGrDevGr)
																	End If
																End If
																If PlotType = ConstantTable2.ConstantHashValue(67) Then
																	If ScatterType.ResidLine.Active <> 0 Then
																		ScatterType.ResidLine.Line.Grp = Grp
																		' The residual stick uses the group's fitted value
																		' at X1, clamped into the left axis range so it
																		' cannot leave the plot, and is drawn vertically
																		' from the point to that predicted pixel.
																		ResidY = GrpSums(Grp).Intercept + GrpSums(Grp).Slope * X1
																		With ScatterType.AxisLeft.Ref
																			If ResidY > .Maximum Then ResidY = .Maximum
																			If ResidY < .Minimum Then ResidY = .Minimum
																		End With
																		ydelta = CInt(ResidY * ScatterType.Meta.SlopeY + ScatterType.Meta.InterceptY)
																		ChartHelpers.DrawSymbolLine(ConstantTable2.ConstantHashValue(2), xBase, yBase, xBase, ydelta, ScatterType.ResidLine.Line, ScatterType.Symbols, oGrDevGr)
																	End If
																End If
																' Symbols are drawn only for their own layer and
																' only when ShowSymbols is 1, at the Single pixel
																' position with the group's symbol style.
																If PlotType = ConstantTable2.ConstantHashValue(121) AndAlso ScatterType.Symbols.ShowSymbols = 1 Then
																	PrintSymbols(ScatterType.Symbols.Group(Grp), X2, Y2, oGrDevGr)
																End If
															End If
														End With
													Next G
												End If
											End If
										End If
									End If
								End If
							End If
						End If
					End If

				End If
			End If
		End If
	End Sub

End Module
