Option Strict Off
Option Explicit On

Partial Module ChartHelpers

	'----------------------------------------------------------------------------

	Function ComputeNiceInterval(ByVal a As Integer, ByVal b As Double) As Double
		Dim c As Integer
		Dim d As Double

		d = ConstantTable2.ConstantKeyValue(0)

		Select Case a

			Case 0

				' Case 0 tests the bands with strict less-than and case 1 with less-or-equal, so a
				' value exactly on a band edge gets the next band's interval in case 0 only.
				If b > ConstantTable2.ConstantKeyValue(5) Then

					If b < ConstantTable2.ConstantKeyValue(0) Then
						' Outside the fixed bands the interval is the base constant raised to (1 -
						' c). Example: b = 0.05 gives log10 of -1.30, c = -2, exponent 3.
						c = CInt(Math.Floor(NumericHelpers.Log10Safe(b)))
						d = ConstantTable2.ConstantKeyValue(20) ^ (1 - c)
					ElseIf b = ConstantTable2.ConstantKeyValue(0) Then
						d = ConstantTable2.ConstantKeyValue(10)
					ElseIf b < ConstantTable2.ConstantKeyValue(20) Then
						d = ConstantTable2.ConstantKeyValue(20)
					ElseIf b < ConstantTable2.ConstantKeyValue(10) Then
						d = ConstantTable2.ConstantKeyValue(0)
					ElseIf b < ConstantTable2.ConstantKeyValue(19) Then
						d = ConstantTable2.ConstantKeyValue(47)
					ElseIf b < ConstantTable2.ConstantKeyValue(57) Then
						d = ConstantTable2.ConstantKeyValue(45)
					ElseIf b < ConstantTable2.ConstantKeyValue(107) Then
						d = ConstantTable2.ConstantKeyValue(53)
					ElseIf b < ConstantTable2.ConstantKeyValue(93) Then
						d = ConstantTable2.ConstantKeyValue(62)
					ElseIf b < ConstantTable2.ConstantKeyValue(659) Then
						d = ConstantTable2.ConstantKeyValue(58)
					Else
						c = CInt(Math.Floor(NumericHelpers.Log10Safe(b)))
						d = ConstantTable2.ConstantKeyValue(20) ^ (1 - c)
					End If
				End If

			Case 1

				If b > ConstantTable2.ConstantKeyValue(5) Then

					If b < ConstantTable2.ConstantKeyValue(0) Then
						c = CInt(Math.Floor(NumericHelpers.Log10Safe(b)))
						d = ConstantTable2.ConstantKeyValue(20) ^ (1 - c)
					ElseIf b = ConstantTable2.ConstantKeyValue(0) Then
						d = ConstantTable2.ConstantKeyValue(10)
					ElseIf b <= ConstantTable2.ConstantKeyValue(20) Then
						d = ConstantTable2.ConstantKeyValue(20)
					ElseIf b <= ConstantTable2.ConstantKeyValue(10) Then
						d = ConstantTable2.ConstantKeyValue(0)
					ElseIf b <= ConstantTable2.ConstantKeyValue(19) Then
						d = ConstantTable2.ConstantKeyValue(47)
					ElseIf b <= ConstantTable2.ConstantKeyValue(57) Then
						d = ConstantTable2.ConstantKeyValue(45)
					ElseIf b <= ConstantTable2.ConstantKeyValue(107) Then
						d = ConstantTable2.ConstantKeyValue(53)
					ElseIf b <= ConstantTable2.ConstantKeyValue(93) Then
						d = ConstantTable2.ConstantKeyValue(62)
					ElseIf b <= ConstantTable2.ConstantKeyValue(659) Then
						d = ConstantTable2.ConstantKeyValue(58)
					Else
						c = CInt(Math.Floor(NumericHelpers.Log10Safe(b)))
						d = ConstantTable2.ConstantKeyValue(20) ^ (1 - c)
					End If
				End If

		End Select

		ComputeNiceInterval = d

	End Function

	'----------------------------------------------------------------------------

	Sub SyncAxisVisibility(ByRef cj As ChartModel.ScatterPlotType)

		' The bottom axis settings drive the left and right show flags, and the left axis settings
		' drive bottom and top.
		ApplyAxisSideFlags(cj.AxisBottom.Line.Active, cj.AxisBottom.Ref.Active, cj.Meta.ShowAxisLeft, cj.Meta.ShowAxisRight)
		ApplyAxisSideFlags(cj.AxisLeft.Line.Active, cj.AxisLeft.Ref.Active, cj.Meta.ShowAxisBottom, cj.Meta.ShowAxisTop)

	End Sub

	'----------------------------------------------------------------------------

	Function ComputeLabelPadding(ByVal a As Integer) As Integer
		Dim b As Integer

		' Values outside 1 to 6 go through the bands in order, and the first matching range wins.
		If a >= 1 AndAlso a <= 6 Then

			b = 1

		Else

			Select Case a

				Case ConstantTable2.ConstantHashValue(24) To 15
					b = 2
				Case ConstantTable2.ConstantHashValue(26) To 29
					b = 3
				Case ConstantTable2.ConstantHashValue(107) To ConstantTable2.ConstantHashValue(32)
					b = 4
				Case ConstantTable2.ConstantHashValue(33) To ConstantTable2.ConstantHashValue(149)
					b = 5
				Case Else
					b = 6

			End Select

		End If

		' CInt rounds halves to even, so a padding of x.5 can round down.
		ComputeLabelPadding = CInt(a * ConstantTable2.ConstantHashValue(3) / ConstantTable2.ConstantKeyValue(14) + b)

	End Function

	'----------------------------------------------------------------------------

	Sub BuildMinorTicks(ByRef cj As ChartModel.AxisParmsType)

		Dim a As Integer
		Dim b As Integer
		Dim c As Integer
		Dim d As Boolean

		With cj.Ref

			' MinorValue is used from index 1, and XMinor must hold at least MinorCount + 1
			' entries.
			.MinorCount = .NMinor

			' Assign enough memory to store the minor divisions
			' Just assigning max potential number of values
			ReDim .MinorValue(.MinorCount)

			a = 0

			If .MinorCount <= 0 Then

				.NumMinorValues = ConstantTable2.ConstantKeyValue(5)

			Else

				' Eliminate minor divisions if outside plot range
				c = .MinorCount
				b = 1

				Do While b <= c

					d = True

					' A bound equal to ConstantKeyValue(9) skips that check, so the tick is kept
					' on that side.
					If .MinPlot <> ConstantTable2.ConstantKeyValue(9) AndAlso .XMinor(b) < .MinPlot Then
						d = False
					End If
					If .MaxPlot <> ConstantTable2.ConstantKeyValue(9) AndAlso .XMinor(b) > .MaxPlot Then
						d = False
					End If

					' Kept ticks are packed to the front in their original order.
					If d Then
						a = a + 1
						.MinorValue(a) = .XMinor(b)
					End If

					b = b + 1
				Loop

				If a > 0 Then
					.MinorCount = a
					.NumMinorValues = a
				Else
					.MinorCount = 0
					.NumMinorValues = ConstantTable2.ConstantKeyValue(5)
				End If

			End If

		End With

		' copy to make array size exact
		ReDim Preserve cj.Ref.MinorValue(CInt(cj.Ref.NumMinorValues))

	End Sub

	'----------------------------------------------------------------------------

	Sub ApplyAxisSideFlags(ByVal a As Integer, ByRef b As Integer, ByRef d As Integer, ByRef e As Integer)

		Select Case a

			Case 0
				' Line.Active
				d = 0
				e = 0
			Case 1
				d = 1
				e = 0
			Case 2
				d = 0
				e = 1
			Case 3
				d = 1
				e = 1
		End Select

		' b adds 2 to the chosen side, so each side ends as 0 none, 1 line, 2 ref or 3 both.
		' Example: a = 2, b = 1 gives d = 2, e = 1.
		Select Case b

			Case 1
				' Ref.Active
				d = d + 2
			Case 2
				e = e + 2
			Case 3
				d = d + 2
				e = e + 2
		End Select

	End Sub

	'----------------------------------------------------------------------------

	Sub AdjustFontSize(ByRef fy As ChartModel.FontType, ByRef c As Integer)

	End Sub

	'----------------------------------------------------------------------------

	Sub MeasureAxisLabels(ByRef cj As ChartModel.AxisParmsType, ByVal a As String, ByRef b As System.Drawing.Graphics)

		Dim c As Integer
		Dim d As Integer
		Dim e As Single
		Dim f As Single
		Dim l As Double
		Dim n As Single
		Dim p As Integer
		Dim q As Single
		Dim r As String
		Dim s As Double

		Select Case cj.Scale

			Case 1

				' labels on a linear scale

				With cj.Ref

					If cj.Ref.Type = 0 Then

						' program autofills the data in this case

						a = MathHelpers.MajorTickIncrement(.Maximum - .Minimum, .DecimalsIn, -1)

						Select Case cj.Ref.MajorType
							Case 0
								BuildAutoMajorReferences(cj, a)
							Case 1
								ChartRenderer.BuildMajorReferences(0, cj)
							Case 2
								ChartRenderer.ComputeMajorUnitReferences(0, cj)
							Case 3
								ChartRenderer.ApplyReferenceValues(0, cj)
						End Select

						' minor divisions

						Select Case .MinorType

							Case 0

								' This default applies only when MinorType is 0. Other types keep
								' the MinorCount already set.
								Select Case .MajorCount
									Case 2
										.MinorCount = ConstantTable2.ConstantHashValue(25)
									Case 3
										.MinorCount = 5
									Case 4, 5, 6, 7
										.MinorCount = 4
									Case 8
										.MinorCount = 2
									Case Else
										.MinorCount = 1
								End Select

							Case 1

							Case 2

							Case 3

						End Select

						' compute the largest label width and height for the labeling

						.LabHeight = ConstantTable2.ConstantSingleValue(15)
						.LabWidth = ConstantTable2.ConstantSingleValue(15)

						For d = 1 To .MajorCount
							' Label.Text is used as scratch and keeps the last label measured.
							cj.Ref.Label.Text = .RefLab(d)
							PlotLayoutMath.MeasureTextLine(.Label, e, f, b)
							If .LabWidth < e Then
								.LabWidth = e
							End If
							If .LabHeight < f Then
								.LabHeight = f
							End If
						Next

					End If

					' recompute the minor division sub

					Select Case .MinorType
						Case 0, 1
							BuildLinearMinorDivisions(cj)
						Case 3
							BuildMinorTicks(cj)
					End Select

				End With

			Case 2

				' labels on a log scale

				With cj.Ref

					n = ConstantTable2.ConstantSingleValue(15)

					If cj.Ref.Type = 0 Then

						' program autofills the data in this case

						' assume labels are integer values

						.MajorCount = CInt(.Maximum - .Minimum + ConstantTable2.ConstantKeyValue(0))
						.NumRefs = .MajorCount
						ReDim .RefLab(.MajorCount)
						ReDim .RefValue(.MajorCount)
						l = cj.LogBaseId + 2
						p = .MajorCount

						For d = 1 To p

							' Labels count down from Maximum, so the last one sits exactly on it.
							' Example: Maximum 3 and MajorCount 4 give 0, 1, 2, 3.
							If d = .MajorCount Then
								' always include the maximum log value
								c = CInt(.Maximum)
							Else
								c = CInt(.Maximum - (.MajorCount - d))
							End If

							.RefValue(d) = c

							If cj.LogFormat = 0 Then

								If c < ConstantTable2.ConstantKeyValue(275) Then

									' Str puts a leading space before non-negative numbers, and
									' Trim removes it.
									r = Trim(Str(l ^ c))

								Else

									r = StringTable.GetString(2569235)

								End If

							Else

								cj.Ref.Label.Text = c.ToString

								' measure the exponent at a reduced size, then restore the size

								With cj.Ref.Label.Font
									q = .Size
									' The size is restored through CInt, so a fractional font size
									' comes back truncated.
									.Size = CInt(.Size * ConstantTable2.ConstantKeyValue(11))
									PlotLayoutMath.MeasureTextLine(cj.Ref.Label, e, f, b)
									.Size = CInt(q)
								End With

								' n keeps the widest exponent. It grows only when labels are
								' autofilled here, and otherwise stays at its start value.
								If n < e Then
									n = e
								End If

								r = l.ToString & StringTable.GetString(2569227) & c.ToString

							End If

							.RefLab(d) = r

						Next

					End If

					.LabHeight = ConstantTable2.ConstantSingleValue(15)
					.LabWidth = ConstantTable2.ConstantSingleValue(15)

					If cj.LogFormat = 0 Then

						For d = 1 To .MajorCount
							cj.Ref.Label.Text = .RefLab(d)
							PlotLayoutMath.MeasureTextLine(cj.Ref.Label, e, f, b)
							If .LabWidth < e Then
								.LabWidth = e
							End If
							If .LabHeight < f Then
								.LabHeight = f
							End If
						Next

					Else

						' measure the base and add the widest exponent

						s = cj.LogBaseId + 2

						cj.Ref.Label.Text = s.ToString

						PlotLayoutMath.MeasureTextLine(cj.Ref.Label, e, f, b)

						' The width is the base text plus the widest exponent, and the height is
						' the base text height.
						.LabWidth = e + n
						.LabHeight = f

					End If

					' recompute the minor division sub
					BuildLogMinorDivisions(cj)

				End With

		End Select

	End Sub

	'----------------------------------------------------------------------------

	Sub CopyTextLineStyle(ByVal a As ChartModel.TextLineStructure, ByRef b As ChartModel.TextLineStructure)

		With a

			b.HortAlign = .HortAlign

			b.VertAlign = .VertAlign

			b.MarginAbove = .MarginAbove

			b.MarginBelow = .MarginBelow

			b.ShiftH = .ShiftH

			b.ShiftV = .ShiftV

			b.Rotation = .Rotation

		End With

	End Sub

	'----------------------------------------------------------------------------

	Function GetFillColorArgb(ByRef cj As ChartModel.FillStructure) As Integer
		Dim aa As Integer

		Dim c As Integer
		Dim d As Color

		Select Case cj.BrushType

			Case 1
				aa = cj.SolidColor.ToArgb

			Case 2
				c = cj.Gradient.N
				Select Case c
					Case 1, 2
						c = 1
					Case 3, 4
						c = 2
					Case 5, 6
						c = 3
					Case 7, 8
						c = 4
					Case Else
						' For up to 8 stops the picked colour is (N+1)\2, near the middle.
						' Example: N = 5 picks stop 3.
						c = CInt(cj.Gradient.N / ConstantTable2.ConstantKeyValue(8))
				End Select
				aa = cj.Gradient.Color(c).ToArgb

			' Brush types other than 1 and 2 report black.
			Case Else
				d = Color.Black
				aa = d.ToArgb

		End Select

		GetFillColorArgb = aa

	End Function

	'----------------------------------------------------------------------------

	'** purpose: plot the line using current line width and color

	Sub DrawLineSegment(ByVal a As Integer, ByVal b As Integer, ByVal d As Integer, ByVal e As Integer, ByVal f As Integer, ByVal h As ChartModel.LineGroupsStructure, _
		 ByVal i As ChartModel.LineAddEndsType, ByVal j As ChartModel.SymbolGroupsStructure, ByRef k As System.Drawing.Graphics)

		'* In this GDI+ coordinate system, x increases going right from the origin
		'* which is at the upper left corner of the PictureBox (the Drawing area)
		'* and y increases going down, [as the reverse of standard Descartes coordinates]

		Dim l As System.Drawing.Pen
		Dim m As ChartModel.LinePointsStructure
		Dim r As Single
		Dim x As Single
		Dim y As Single
		Dim aa As Single

		'* Create a pen with color black
		' must dispose of pen before exiting
		l = New System.Drawing.Pen(System.Drawing.Color.Black, ConstantTable2.ConstantSingleValue(0))

		' r, y = start of the line; x, aa = end of the line

		r = b
		x = e
		y = d
		aa = f

		If b <> e Then

			' Only horizontal lines are put in left-to-right order and extended by AddToStart and
			' AddToEnd. Diagonal lines keep their ends.
			If d = f Then

				If b < e Then
					' starting at lower value
					r = b - i.AddToStart
					x = e + i.AddToEnd
				Else
					' starting at higher value
					r = e - i.AddToStart
					x = b + i.AddToEnd
				End If
			End If

		ElseIf d <= f Then

			' A vertical line starts at the larger y, which is lower on screen, and runs upward
			' with both ends extended.
			y = f + i.AddToStart
			aa = d - i.AddToEnd

		Else

			y = d + i.AddToStart
			aa = f - i.AddToEnd

		End If

		' The segment is drawn only if all four coordinates are at or above ConstantSingleValue(15).
		If r >= ConstantTable2.ConstantSingleValue(15) And x >= ConstantTable2.ConstantSingleValue(15) And y >= ConstantTable2.ConstantSingleValue(15) And aa >= ConstantTable2.ConstantSingleValue(15) Then

			With m

				.BX1 = r

				.BY1 = y

				.BX2 = x

				.BY2 = aa

				.X1 = r

				.X2 = x

				.Y1 = y

				.Y2 = aa

				ChartRenderer.BuildArrowLinePen(a, h, m, l, j)

				' draw the line

				k.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

				k.DrawLine(l, r, y, x, aa)

			End With

		End If

		' The pen is created in every call and disposed on every path, drawn or not.
		l.Dispose()

	End Sub

	Sub DrawSymbolLine(ByVal a As Integer, ByVal b As Integer, ByVal d As Integer, ByVal e As Integer, ByVal f As Integer, _
         ByRef h As ChartModel.LineGroupsStructure, ByRef i As ChartModel.SymbolGroupsStructure, ByRef j As System.Drawing.Graphics)

        '* In this GDI+ coordinate system, x increases going right from the origin
        '* which is at the upper left corner of the PictureBox (the Drawing area)
        '* and y increases going down, [as the reverse of standard Descartes coordinates]

        Dim m As System.Drawing.Pen
        Dim k As ChartModel.LinePointsStructure
        Dim n As Single
        Dim r As Single
        Dim x As Single
        Dim y As Single
        Dim aa As Integer

        '* Create a pen with color black
        m = New System.Drawing.Pen(System.Drawing.Color.Black, ConstantTable2.ConstantSingleValue(0))

        n = b
        r = e
        x = d
        y = f
        aa = a

        ' This style code is passed to BuildArrowLinePen as 2, and the endpoint ordering below is skipped.
        If aa = ConstantTable2.ConstantHashValue(26) Then

            aa = 2

        ElseIf b <> e Then

            If d = f Then
                If b < e Then
                    n = b
                    r = e
                Else
                    n = e
                    r = b
                End If
            End If

        ElseIf d <= f Then

            ' x and y hold y coordinates here. A vertical line starts at the larger one, with no
            ' extension.
            x = f
            y = d

        Else

            x = d
            y = f

        End If

        ' if both end points of the line are in range then draw the line
        If n >= ConstantTable2.ConstantSingleValue(15) And r >= ConstantTable2.ConstantSingleValue(15) And x >= ConstantTable2.ConstantSingleValue(15) And y >= ConstantTable2.ConstantSingleValue(15) Then

            With k

                .BX1 = n

                .BY1 = x

                .BX2 = r

                .BY2 = y

                .X1 = n

                .X2 = r

                .Y1 = x

                .Y2 = y

                ChartRenderer.BuildArrowLinePen(aa, h, k, m, i)

                ' draw the line
                j.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

                j.DrawLine(m, n, x, r, y)

            End With

        End If

        m.Dispose()

    End Sub
	'----------------------------------------------------------------------------

	Sub FillSymbolShape(ByVal a As Integer, ByVal b As Integer, ByVal d As Integer, ByVal e As System.Drawing.Brush, ByRef f As System.Drawing.Graphics)
		Dim aa As Integer

		' The mode is saved so it can be restored at the end.
		aa = f.SmoothingMode

		f.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

		' Symbols of size 2 or less are filled as squares.
		If d > 2 Then
			f.FillEllipse(e, a, b, d, d)
		Else
			f.FillRectangle(e, a, b, d, d)
		End If

		f.SmoothingMode = aa

	End Sub

	'----------------------------------------------------------------------------

	' this function uses a standard rotation matrix
	Sub RotatePoint(ByVal a As Single, ByVal b As Single, ByVal d As Integer, ByRef e As Integer, ByRef f As Integer)

		Dim h As Double
		Dim i As Double

		'sines and cosines
		h = PenGeometry.SineDegrees(d)

		i = PenGeometry.CosineDegrees(d)

		'* transform the x & y coordinate with the rotation matrix
		'   [ cos -sin ]
		'   [ sin  cos ]
		e = CInt(a * i - b * h)
		f = CInt(a * h + b * i)

	End Sub

End Module
