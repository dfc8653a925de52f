' Draws a histogram onto a Graphics surface in one of two orientations. With VertHort 0 the value
' axis runs down the plot and bars grow sideways; with VertHort 1 it runs across and bars grow up
' or down. Per-group, per-bin statistics come from the qzo call on X, G and I. Each bin's bounds
' are then scaled to pixels and its count to a bar length. HistoType 0 overlays one bar per group
' and then traces each group's stepped outline, while types 1 and 2 stack groups by cumulative
' count. The plot background is filled before the bars and the plot frame is drawn after them.
Partial Module ChartRenderer
	Public Sub DrawHistogram(ByVal HistoArray As BorderHistoType, _
	ByVal MetaArray As MetaType, _
	ByVal X() As Double, _
	ByVal G() As Integer, _
	ByVal I() As Integer, _
	ByVal Symbols As SymbolGroupsStructure, _
	ByRef G2 As System.Drawing.Graphics)

		' Left/Right/Up/Down are reused by every branch as the current rectangle's pixel edges.
		' Edge and P hold the baseline the bars grow from in the two outline passes, and Base
		' holds the previous bin's count edge. The pads are Object, so the sums with them below
		' are late-bound before CInt.
		Dim HistoStats(,) As BinDataType2 ' variables used in this routine
		Dim Left As Integer
		Dim Right As Integer
		Dim Up As Integer
		Dim Down As Integer
		Dim Base As Integer
		Dim Edge As Integer
		Dim P As Integer
		Dim LeftPad As Object
		Dim RightPad As Object
		Dim TopPad As Object
		Dim BottomPad As Object

		' Nothing is drawn, not even the background or frame, when there are no observations.
		If HistoArray.N < 1 Then Exit Sub

		' HistoStats is declared without bounds and is only read after this call, which receives
		' it. Below it is indexed as (group, bin), with bins from 1 and group 0 used when no
		' groups are active.
		qzo(HistoArray, X, G, I, HistoStats)

		' A zero span becomes 1 so the Scale division cannot divide by zero; every value then maps
		' to the start of the value axis.
		Dim Diff As Double = System.Math.Abs(HistoArray.XMax - HistoArray.XMin)
		If Diff = 0 Then Diff = 1

		' Only VertHort 0 and 1 are handled; any other value draws nothing.
		Select Case HistoArray.VertHort
			Case 0

				' Vertical layout: the value axis spans Bound1 to Bound2 down the plot, and the
				' bar area is max(Width, 1) pixels wide from LeftOrTop. Only top and bottom are
				' padded by the iExtend entries, so the background and frame overhang the value
				' range.
				LeftPad = 0
				RightPad = 0
				TopPad = 0 - MetaArray.iExtend(12)
				BottomPad = MetaArray.iExtend(2)
				HistoArray.TopEdge = HistoArray.Bound1
				HistoArray.BottomEdge = HistoArray.Bound2
				HistoArray.LeftEdge = HistoArray.LeftOrTop
				HistoArray.RightEdge = HistoArray.LeftOrTop + NumericHelpers.MaxIntValue(HistoArray.Width, 1)
				If HistoArray.ShowPlotFill <> 0 Then
					FillGradientRectangle(HistoArray.PlotFillTransparency, HistoArray.PlotFill, CInt(HistoArray.LeftEdge + LeftPad), CInt(HistoArray.RightEdge + RightPad), CInt(HistoArray.TopEdge + TopPad), CInt(HistoArray.BottomEdge + BottomPad), G2)
				End If

				Dim Height As Integer = System.Math.Abs(HistoArray.TopEdge - HistoArray.BottomEdge)
				Dim Width As Integer = System.Math.Abs(HistoArray.RightEdge - HistoArray.LeftEdge)

				' Pixels per value unit: v maps to y = BottomEdge - (v - XMin) * Scale, so larger
				' values sit higher. E.g. Bound1 100, Bound2 300, XMin 0 and XMax 10 give Scale
				' 20, and v = 5 lands at y = 200.
				Dim Scale As Double = Height / Diff

				Dim BarWidth As Double
				' A bar of MaxCount spans Width / 1.8, about 56% of the bar area. E.g. Width 90
				' and MaxCount 10 give BarWidth 5, so a count of 10 is 50 pixels long. A
				' non-positive MaxCount gives zero-length bars instead of a division.
				If HistoArray.MaxCount > 0 Then
					BarWidth = Width / (HistoArray.MaxCount * 1.8)
				Else
					BarWidth = 0
				End If

				' With groups active, groups 1..NumGroupsActive are drawn and group 0 is skipped;
				' with none, group 0 is the only series.
				Dim GroupStart As Integer = 1
				If HistoArray.NumGroupsActive = 0 Then GroupStart = 0

				' Bar baselines are pulled in by one eighth of the histogram frame's line width on
				' each side.
				Dim Left2 As Integer = CInt(HistoArray.LeftEdge + HistoArray.HistoFrame.Group(0).Style.Width / 8)
				Dim Right2 As Integer = CInt(HistoArray.RightEdge - HistoArray.HistoFrame.Group(0).Style.Width / 8)

				Select Case HistoArray.HistoType

					' Overlaid type: every group's bar starts at the same baseline. Its corners
					' are saved for the outline pass.
					Case 0
						Dim Elements As Integer = HistoArray.NumBins * 2
						' Per group, slot K holds the bar's Right x and Up y, and slot K + NumBins
						' holds its Left x and Down y.
						Dim Index1(HistoArray.NumGroupsActive, Elements) As Integer ' contains X Values
						Dim Index2(HistoArray.NumGroupsActive, Elements) As Integer ' contains Y Values

						For K = 1 To HistoArray.NumBins

							Dim Count1(HistoArray.NumGroupsActive) As Integer
							Dim Rank1(HistoArray.NumGroupsActive) As Integer

							' Fill order within a bin follows Rank1, which SortIndexRange builds
							' from the groups' counts in that bin, so overlapping bars are layered
							' by count. A single ungrouped series just uses group 0.
							If (GroupStart = 0) Then
								Rank1(0) = 0
							Else
								For J = GroupStart To HistoArray.NumGroupsActive
									Count1(J) = CInt(HistoStats(J, K).Count)
								Next J
								GradientSorter.SortIndexRange(1, HistoArray.NumGroupsActive, Count1, Rank1)
							End If

							For J = GroupStart To HistoArray.NumGroupsActive

								Dim I1 As Integer = Rank1(J)

								' Up comes from the bin's Upper bound and Down from its Lower
								' bound.
								Up = CInt(HistoArray.BottomEdge - (HistoStats(I1, K).Upper - HistoArray.XMin) * Scale)
								Down = CInt(HistoArray.BottomEdge - (HistoStats(I1, K).Lower - HistoArray.XMin) * Scale)

								' Bars grow rightward from Left2 when Faces equals Position, and
								' leftward from Right2 otherwise. Edge records that baseline for
								' the outline pass.
								Select Case HistoArray.Faces
									Case 0
										Select Case HistoArray.Position
											Case 0
												Right = CInt(Left2 + (HistoStats(I1, K).Count * BarWidth))
												Left = Left2 + 0
												Edge = Left2
											Case 1
												Right = Right2 - 0
												Left = CInt(Right2 - (HistoStats(I1, K).Count * BarWidth))
												Edge = Right2
										End Select
									Case 1
										Select Case HistoArray.Position
											Case 0
												Edge = Right2
												Right = Right2 - 0
												Left = CInt(Right2 - (HistoStats(I1, K).Count * BarWidth))

											Case 1
												Right = CInt(Left2 + (HistoStats(I1, K).Count * BarWidth))
												Left = Left2 + 0
												Edge = Left2

										End Select
								End Select
								Index1(I1, K) = Right ' X values
								Index2(I1, K) = Up ' Y Values
								Index1(I1, K + HistoArray.NumBins) = Left ' X values
								Index2(I1, K + HistoArray.NumBins) = Down ' Y Values

								If HistoArray.ShowHistoFill <> 0 Then
									Select Case HistoArray.FillColorSource
										Case 0
											FillGradientRectangle(HistoArray.HistoFillTransparency, HistoArray.HistoFill, Right, Left, Up, Down, G2)

										Case 1 ' color_by_group
											' Color by group: the bar takes a clone of the symbol
											' fill chosen by its group index.
											With SelectSymbol(I1, Symbols)
												Dim HistoFill2 As FillStructure
												HistoFill2 = DirectCast(.Fill.Clone, FillStructure)
												FillGradientRectangle(HistoArray.HistoFillTransparency, HistoFill2, Right, Left, Up, Down, G2)
											End With
									End Select
								End If


							Next J
						Next K

						' Each bin adds at most three points, so NumBins * 7 leaves room. N is the
						' index of the last stored point and starts at -1 for an empty list.
						Dim MaxSize As Integer = HistoArray.NumBins * 7
						For L = GroupStart To HistoArray.NumGroupsActive
							Dim N As Integer = -1
							Dim P1(MaxSize) As Point
							Dim Last As Integer
							' For every Position/Faces pair, Right and Left both become the bar's
							' free-end x. Up and Down take the Lower- and Upper-bound y from the
							' opposite slots to the fill pass.
							For K = 1 To HistoArray.NumBins
								Up = Index2(L, K + HistoArray.NumBins)
								Down = Index2(L, K)
								Select Case HistoArray.Position
									Case 0
										Select Case HistoArray.Faces
											Case 0
												Right = Index1(L, K)
												Left = Index1(L, K)
											Case 1
												Right = Index1(L, K + HistoArray.NumBins)
												Left = Index1(L, K + HistoArray.NumBins)
										End Select
									Case 1
										Select Case HistoArray.Faces
											Case 0
												Right = Index1(L, K + HistoArray.NumBins)
												Left = Index1(L, K + HistoArray.NumBins)
											Case 1
												Right = Index1(L, K)
												Left = Index1(L, K)
										End Select
								End Select

								' The outline starts on the baseline at the first bin's lower
								' bound and runs along each bin's free end. Between bins it steps
								' across from the previous bin's end (Last) at the next lower
								' bound, and it closes to Edge at the last bin's upper bound. With
								' NumBins 1 only Case 1 matches, so the closing point is not
								' added.
								Select Case K
									Case 1
										PlotDrawing.AppendUniquePoint(N, Edge, Up, P1)
										PlotDrawing.AppendUniquePoint(N, Right, Up, P1)
										PlotDrawing.AppendUniquePoint(N, Left, Down, P1)
									Case HistoArray.NumBins
										PlotDrawing.AppendUniquePoint(N, Right, Up, P1)
										PlotDrawing.AppendUniquePoint(N, Left, Down, P1)
										PlotDrawing.AppendUniquePoint(N, Edge, Down, P1)
									Case Else
										PlotDrawing.AppendUniquePoint(N, Last, Up, P1)
										PlotDrawing.AppendUniquePoint(N, Right, Up, P1)
										PlotDrawing.AppendUniquePoint(N, Left, Down, P1)
								End Select
								Last = Right
							Next K
							' At least two points are needed to draw. The array is trimmed to the
							' points actually stored.
							If N > 0 Then
								ReDim Preserve P1(N)
								' The outline uses the histogram frame's style; with
								' LineColorSource 1 its first line group takes the group's symbol
								' fill. Pen1 goes through DrawLineGroup before DrawStepLine draws
								' with it, and it is disposed for each group.
								Dim Frame1 As LineGroupsStructure = DirectCast(HistoArray.HistoFrame.Clone, LineGroupsStructure)
								If HistoArray.LineColorSource = 1 Then Frame1.Group(0).Fill = DirectCast(SelectSymbol(L, Symbols).Fill.Clone, FillStructure)
								Dim Pen1 As New System.Drawing.Pen(Color.Black, 0)
								DrawLineGroup(0, HistoArray.LeftEdge, HistoArray.RightEdge, HistoArray.TopEdge, HistoArray.BottomEdge, Frame1, Symbols, Pen1)
								DrawStepLine(HistoArray.VertHort, Edge, N, P1, Pen1, G2)
								Pen1.Dispose()
							End If
						Next L

					' Stacked types: each group's bar runs from GroupCumBefore to GroupCum counts,
					' so groups sit end to end within a bin. Type 2 uses group 1's fill and frame
					' line for every group, and type 1 uses each group's own.
					Case 1, 2
						For L = GroupStart To HistoArray.NumGroupsActive
							Dim M1 As Integer = L
							If HistoArray.HistoType = 2 Then M1 = 1
							For K = 1 To HistoArray.NumBins

								With HistoStats(L, K)
									' vertical axis has two bounds

									Up = CInt(HistoArray.BottomEdge - (.Upper - HistoArray.XMin) * Scale)
									Down = CInt(HistoArray.BottomEdge - (.Lower - HistoArray.XMin) * Scale)

									Select Case HistoArray.Faces
										Case 0
											Select Case HistoArray.Position
												Case 0
													' E.g. Left2 10, BarWidth 5, GroupCumBefore 3 and
													' GroupCum 5 give Left 25 and Right 35. The same
													' span is mirrored from Right2 when Faces differs
													' from Position.
													Right = CInt(Left2 + .GroupCum * BarWidth)
													Left = CInt(Left2 + .GroupCumBefore * BarWidth)
												Case 1
													Right = CInt(Right2 - (.GroupCumBefore * BarWidth))
													Left = CInt(Right2 - (.GroupCum * BarWidth))
											End Select
										Case 1
											Select Case HistoArray.Position
												Case 0

													Right = CInt(Right2 - (.GroupCumBefore * BarWidth))
													Left = CInt(Right2 - (.GroupCum * BarWidth))
												Case 1

													Right = CInt(Left2 + .GroupCum * BarWidth)
													Left = CInt(Left2 + .GroupCumBefore * BarWidth)
											End Select

									End Select

									If HistoArray.ShowHistoFill <> 0 Then
										Select Case HistoArray.FillColorSource
											Case 0
												FillGradientRectangle(HistoArray.HistoFillTransparency, HistoArray.HistoFill, Right, Left, Up, Down, G2)
											Case 1 ' color_by_group
												With SelectSymbol(M1, Symbols)
													Dim HistoFill2 As FillStructure
													HistoFill2 = DirectCast(.Fill.Clone, FillStructure)
													FillGradientRectangle(HistoArray.HistoFillTransparency, HistoFill2, Right, Left, Up, Down, G2)
												End With
										End Select
									End If

									If HistoArray.ShowHistoFrame <> 0 Then
										' A combines orientation, Position and Faces into one code
										' for the line drawers.
										Dim A As Integer = PlotDrawing.MapFlagsToCode(HistoArray.VertHort, HistoArray.Position, HistoArray.Faces)
										Select Case HistoArray.LineColorSource
											Case 0
												DrawLineGroup(M1, Right, Left, Up, Down, A, HistoArray.HistoFrame, G2)
											Case 1
												' The line built for M1 takes M1's symbol fill but
												' keeps the transparency of the frame's first group.
												Dim Line1 As LineStructure = GetDefaultLineGroupByIndex(M1, HistoArray.HistoFrame)
												Line1.Fill = DirectCast(SelectSymbol(M1, Symbols).Fill.Clone, FillStructure)
												Line1.Transparency = HistoArray.HistoFrame.Group(0).Transparency
												DrawLineSegment(Right, Left, Up, Down, A, Line1, G2)
										End Select
									End If

								End With
							Next K
						Next L
				End Select

				' The frame is drawn after the bars, so it lies on top of them.
				If HistoArray.ShowPlotFrame <> 0 Then
					Select Case HistoArray.ShowFrameBaseOnly
						Case 0

							DrawLineGroups(HistoArray.PlotFrame, CInt(HistoArray.LeftEdge + LeftPad), CInt(HistoArray.RightEdge + RightPad), CInt(HistoArray.TopEdge + TopPad), CInt(HistoArray.BottomEdge + BottomPad), G2)

						' Base-only frame: one line along the bars' baseline, at the left edge
						' when Faces equals Position and the right edge otherwise. It reaches past
						' the padded top and bottom by the one-eighth-width shift. LeftPad and
						' RightPad are 0 here, so both ends share one x.
						Case 1
							Dim Low As Integer = HistoArray.LeftEdge
							Dim VertShift As Integer = CInt(HistoArray.HistoFrame.Group(0).Style.Width / 8)
							Select Case HistoArray.Position
								Case 0
									Select Case HistoArray.Faces
										Case 0
											Low = HistoArray.LeftEdge
										Case 1
											Low = HistoArray.RightEdge
									End Select
								Case 1
									Select Case HistoArray.Faces
										Case 0
											Low = HistoArray.RightEdge
										Case 1
											Low = HistoArray.LeftEdge
									End Select
							End Select
							DrawLineSeries(1, CInt(Low + LeftPad), CInt(HistoArray.TopEdge + TopPad - VertShift), CInt(Low + RightPad), CInt(HistoArray.BottomEdge + BottomPad + VertShift), HistoArray.PlotFrame, Symbols, G2)
					End Select
				End If
				' The horizontal branch below mirrors this one with the axes swapped.
				Exit Sub
			' Horizontal layout: the value axis spans Bound1 to Bound2 across the plot, and bars
			' grow within a band max(Width, 1) high from LeftOrTop. Only left and right are
			' padded.
			Case 1
				HistoArray.TopEdge = HistoArray.LeftOrTop
				HistoArray.BottomEdge = HistoArray.LeftOrTop + NumericHelpers.MaxIntValue(HistoArray.Width, 1)
				HistoArray.LeftEdge = HistoArray.Bound1
				HistoArray.RightEdge = HistoArray.Bound2
				LeftPad = 0 - MetaArray.iExtend(0)
				RightPad = MetaArray.iExtend(1)
				TopPad = 0
				BottomPad = 0

				If HistoArray.ShowPlotFill <> 0 Then
					FillGradientRectangle(HistoArray.PlotFillTransparency, HistoArray.PlotFill, CInt(HistoArray.LeftEdge + LeftPad), CInt(HistoArray.RightEdge + RightPad), CInt(HistoArray.TopEdge + TopPad), CInt(HistoArray.BottomEdge + BottomPad), G2)
				End If

				Dim Height As Integer = System.Math.Abs(HistoArray.TopEdge - HistoArray.BottomEdge)
				Dim Width As Integer = System.Math.Abs(HistoArray.RightEdge - HistoArray.LeftEdge)

				Dim BarWidth As Double
				If HistoArray.MaxCount > 0 Then
					' Same 1.8 rule as the vertical case, measured against the band Height because
					' bars grow vertically here.
					BarWidth = Height / (HistoArray.MaxCount * 1.8)
				Else
					BarWidth = 0
				End If

				' v maps to x = LeftEdge + (v - XMin) * Scale. E.g. Bound1 50, Bound2 250, XMin 0
				' and XMax 4 give Scale 50, and v = 1 lands at x = 100.
				Dim Scale As Double = Width / Diff

				' Bar baselines are inset by one eighth of the frame line width, as with
				' Left2/Right2.
				Dim Top2 As Integer = CInt(HistoArray.TopEdge + HistoArray.HistoFrame.Group(0).Style.Width / 8)
				Dim Bottom2 As Integer = CInt(HistoArray.BottomEdge - HistoArray.HistoFrame.Group(0).Style.Width / 8)

				Dim GroupStart As Integer = 1
				If HistoArray.NumGroupsActive = 0 Then GroupStart = 0
				Select Case HistoArray.HistoType
					' Overlaid type: Index1 keeps the Upper-bound x in slot K and the Lower-bound
					' x in slot K + NumBins, and Index2 keeps Up and Down in the same slots.
					Case 0

						Dim Elements As Integer = HistoArray.NumBins * 2
						Dim Index1(HistoArray.NumGroupsActive, Elements) As Integer ' contains X Values
						Dim Index2(HistoArray.NumGroupsActive, Elements) As Integer ' contains Y Values

						For K = 1 To HistoArray.NumBins

							Dim Count1(HistoArray.NumGroupsActive) As Integer
							Dim Rank1(HistoArray.NumGroupsActive) As Integer

							If (GroupStart = 0) Then
								Rank1(0) = 0
							Else
								For J = GroupStart To HistoArray.NumGroupsActive
									Count1(J) = CInt(HistoStats(J, K).Count)
								Next J
								GradientSorter.SortIndexRange(1, HistoArray.NumGroupsActive, Count1, Rank1)
							End If

							For J = GroupStart To HistoArray.NumGroupsActive

								Dim I1 As Integer = Rank1(J)

								Right = CInt(HistoArray.LeftEdge + (HistoStats(I1, K).Upper - HistoArray.XMin) * Scale)
								Left = CInt(HistoArray.LeftEdge + (HistoStats(I1, K).Lower - HistoArray.XMin) * Scale)


								' Bars grow downward from Top2 when Faces equals Position and
								' upward from Bottom2 otherwise; P records that baseline. The
								' count end is in Up only when both flags are 0, and in Down for
								' the other three pairs.
								Select Case HistoArray.Faces
									Case 0
										Select Case HistoArray.Position
											Case 0
												Up = CInt(Top2 + HistoStats(I1, K).Count * BarWidth)
												Down = Top2 + 0
												P = Top2
											Case 1
												Up = Bottom2 - 0
												Down = CInt(Bottom2 - HistoStats(I1, K).Count * BarWidth)
												P = Bottom2
										End Select
									Case 1
										Select Case HistoArray.Position
											Case 0
												P = Bottom2
												Up = Bottom2 - 0
												Down = CInt(Bottom2 - HistoStats(I1, K).Count * BarWidth)
											Case 1
												P = Top2
												Down = CInt(Top2 + HistoStats(I1, K).Count * BarWidth)
												Up = Top2 + 0
										End Select
								End Select

								Index1(I1, K) = Right ' X values
								Index2(I1, K) = Up ' Y Values
								Index1(I1, K + HistoArray.NumBins) = Left ' X values
								Index2(I1, K + HistoArray.NumBins) = Down ' Y Values

								If HistoArray.ShowHistoFill <> 0 Then
									Select Case HistoArray.FillColorSource
										Case 0
											FillGradientRectangle(HistoArray.HistoFillTransparency, HistoArray.HistoFill, Right, Left, Up, Down, G2)
										Case 1 ' color_by_group
											With SelectSymbol(I1, Symbols)
												Dim HistoFill2 As FillStructure
												HistoFill2 = DirectCast(.Fill.Clone, FillStructure)
												FillGradientRectangle(HistoArray.HistoFillTransparency, HistoFill2, Right, Left, Up, Down, G2)
											End With
									End Select
								End If

							Next J
						Next K

						Dim MaxSize As Integer = HistoArray.NumBins * 7
						For L = GroupStart To HistoArray.NumGroupsActive
							Dim N As Integer = -1
							Dim P1(MaxSize) As Point
							' Right is the bin's Lower-bound x and Left its Upper-bound x. The
							' cases below set Up and Down both to the count-end y, reading slot K
							' only when both flags are 0 to match the fill pass.
							For K = 1 To HistoArray.NumBins
								Right = Index1(L, K + HistoArray.NumBins)
								Left = Index1(L, K)
								Select Case HistoArray.Position
									Case 0
										Select Case HistoArray.Faces
											Case 0
												Up = Index2(L, K)
												Down = Index2(L, K)
											Case 1
												Up = Index2(L, K + HistoArray.NumBins)
												Down = Index2(L, K + HistoArray.NumBins)
										End Select
									Case 1
										Select Case HistoArray.Faces
											Case 0
												Up = Index2(L, K + HistoArray.NumBins)
												Down = Index2(L, K + HistoArray.NumBins)
											Case 1
												Up = Index2(L, K + HistoArray.NumBins)
												Down = Index2(L, K + HistoArray.NumBins)
										End Select
								End Select

								' The outline starts on baseline P at the first bin's lower bound
								' and runs along each bin's count edge. Between bins it steps from
								' the previous edge (Base) at the next lower bound, and it returns
								' to P after the last bin. A single bin never gets the closing
								' point.
								Select Case K
									Case 1
										PlotDrawing.AppendUniquePoint(N, Right, P, P1)
										PlotDrawing.AppendUniquePoint(N, Right, Up, P1)
										PlotDrawing.AppendUniquePoint(N, Left, Down, P1)
									Case HistoArray.NumBins
										PlotDrawing.AppendUniquePoint(N, Right, Up, P1)
										PlotDrawing.AppendUniquePoint(N, Left, Down, P1)
										PlotDrawing.AppendUniquePoint(N, Left, P, P1)
									Case Else
										PlotDrawing.AppendUniquePoint(N, Right, Base, P1)
										PlotDrawing.AppendUniquePoint(N, Right, Up, P1)
										PlotDrawing.AppendUniquePoint(N, Left, Down, P1)
								End Select
								' Base is first read at K = 2, after the first bin has set it.
								Base = Up
							Next K
							If N > 0 Then
								ReDim Preserve P1(N)
								Dim Frame1 As LineGroupsStructure = DirectCast(HistoArray.HistoFrame.Clone, LineGroupsStructure)
								If HistoArray.LineColorSource = 1 Then Frame1.Group(0).Fill = DirectCast(SelectSymbol(L, Symbols).Fill.Clone, FillStructure)
								Dim Pen1 As New System.Drawing.Pen(Color.Black, 0)
								DrawLineGroup(0, HistoArray.LeftEdge, HistoArray.RightEdge, HistoArray.TopEdge, HistoArray.BottomEdge, Frame1, Symbols, Pen1)
								DrawStepLine(HistoArray.VertHort, P, N, P1, Pen1, G2)
								Pen1.Dispose()
							End If
						Next L

					' Stacked bars here span from GroupCumBefore to GroupCum counts, measured
					' downward from Top2 or upward from Bottom2.
					Case 1, 2

						For L = GroupStart To HistoArray.NumGroupsActive
							Dim M1 As Integer = L
							If HistoArray.HistoType = 2 Then M1 = 1
							For K = 1 To HistoArray.NumBins
								With HistoStats(L, K)
									Right = CInt(HistoArray.LeftEdge + (.Upper - HistoArray.XMin) * Scale)
									Left = CInt(HistoArray.LeftEdge + (.Lower - HistoArray.XMin) * Scale)


									' E.g. Bottom2 200, BarWidth 4, GroupCumBefore 2 and GroupCum
									' 6, with Faces 0 and Position 1, give Up 192 and Down 176.
									Select Case HistoArray.Faces
										Case 0
											Select Case HistoArray.Position
												Case 0
													Up = CInt(Top2 + .GroupCum * BarWidth)
													Down = CInt(Top2 + .GroupCumBefore * BarWidth)
												Case 1
													Up = CInt(Bottom2 - .GroupCumBefore * BarWidth)
													Down = CInt(Bottom2 - (.GroupCum * BarWidth))
											End Select
										Case 1
											Select Case HistoArray.Position
												Case 0
													Up = CInt(Bottom2 - (.GroupCumBefore * BarWidth))
													Down = CInt(Bottom2 - (.GroupCum * BarWidth))
												Case 1
													Up = CInt(Top2 + .GroupCumBefore * BarWidth)
													Down = CInt(Top2 + .GroupCum * BarWidth)
											End Select
									End Select
									If HistoArray.ShowHistoFill <> 0 Then
										Select Case HistoArray.FillColorSource
											Case 0
												FillGradientRectangle(HistoArray.HistoFillTransparency, HistoArray.HistoFill, Right, Left, Up, Down, G2)
											Case 1 ' color_by_group
												With SelectSymbol(M1, Symbols)
													Dim HistoFill2 As FillStructure
													HistoFill2 = DirectCast(.Fill.Clone, FillStructure)
													FillGradientRectangle(HistoArray.HistoFillTransparency, HistoFill2, Right, Left, Up, Down, G2)
												End With
										End Select
									End If
									If HistoArray.ShowHistoFrame <> 0 Then
										Dim A As Integer = PlotDrawing.MapFlagsToCode(HistoArray.VertHort, HistoArray.Position, HistoArray.Faces)
										Select Case HistoArray.LineColorSource
											Case 0
												DrawLineGroup(M1, Right, Left, Up, Down, A, HistoArray.HistoFrame, G2)
											Case 1
												Dim Line1 As LineStructure = GetDefaultLineGroupByIndex(M1, HistoArray.HistoFrame)
												Line1.Fill = DirectCast(SelectSymbol(M1, Symbols).Fill.Clone, FillStructure)
												Line1.Transparency = HistoArray.HistoFrame.Group(0).Transparency
												DrawLineSegment(Right, Left, Up, Down, A, Line1, G2)
										End Select
									End If

								End With
							Next K
						Next L
				End Select

				If HistoArray.ShowPlotFrame <> 0 Then
					Select Case HistoArray.ShowFrameBaseOnly
						Case 0

							DrawLineGroups(HistoArray.PlotFrame, CInt(HistoArray.LeftEdge + LeftPad), CInt(HistoArray.RightEdge + RightPad), CInt(HistoArray.TopEdge + TopPad), CInt(HistoArray.BottomEdge + BottomPad), G2)

						' Base-only frame: a horizontal line at the bars' baseline, at TopEdge
						' when Faces equals Position, otherwise at BottomEdge lowered by the
						' shift. It reaches past both padded ends by the shift. TopPad and
						' BottomPad are 0, so both ends share one y.
						Case 1
							Dim Low As Integer
							Dim HorizShift As Integer = CInt(HistoArray.HistoFrame.Group(0).Style.Width / 8)
							Select Case HistoArray.Position
								Case 0
									Select Case HistoArray.Faces
										Case 0
											Low = HistoArray.TopEdge
										Case 1
											Low = HistoArray.BottomEdge + HorizShift
									End Select
								Case 1
									Select Case HistoArray.Faces
										Case 0
											Low = HistoArray.BottomEdge + HorizShift
										Case 1
											Low = HistoArray.TopEdge
									End Select
							End Select
							DrawLineSeries(1, CInt(HistoArray.LeftEdge - HorizShift + LeftPad), CInt(Low + TopPad), CInt(HistoArray.RightEdge + HorizShift + RightPad), CInt(Low + BottomPad), HistoArray.PlotFrame, Symbols, G2)
					End Select
				End If

		End Select

	End Sub
End Module
