' Computes the reference values that mark an axis, along with their text labels and minor values,
' and draws single tick marks onto a bitmap. The major references can be filled in three ways:
' from a fixed tick count (BuildMajorReferences), from a step size (ComputeMajorUnitReferences),
' or from the ready-made XMajor list (ApplyReferenceValues). All three write 1-based RefValue and
' RefLab arrays and set MajorCount and NumRefs in AxisParms.Ref. Each one then settles the decimal
' count in Format, calls ConstructNumberFormatString and formats the labels, in that order. A
' nonzero UnitValue divides every value before it is formatted.
Partial Module ChartRenderer

    ''' <summary>
    ''' Measures the line through MeasureTextLine and adds 10 pixels of padding to the rounded
    ''' height. For LineType 1 it also adds the margins for the line's LayType. Example: a height of
    ''' 14.6 with margins 3 and 5 gives CInt(24.6) + 8 = 33.
    ''' </summary>
    Function MeasureTextLineHeight(ByVal LineType As Integer, ByRef TextLine As TextLineStructure, ByRef g As Graphics) As Integer

        Dim TextLength As Single
        Dim TextHeight As Single

        ' TextLength is filled here but only TextHeight is used.
        MeasureTextLine(TextLine, TextLength, TextHeight, g)

        If LineType = 1 Then
            MeasureTextLineHeight = CInt(TextHeight + 10) + TextLine.MarginAbove(TextLine.LayType) + TextLine.MarginBelow(TextLine.LayType)
        Else
            MeasureTextLineHeight = CInt(TextHeight + 10)
        End If
    End Function

    ''' <summary>
    ''' Spreads MajorCount ticks evenly from the resolved minimum to the resolved maximum. Ticks are
    ''' dropped if they fall outside Minimum..Maximum or repeat the previous value. Labels are
    ''' filled only when Scale is 1; for any other Scale the arrays are only resized.
    ''' </summary>
    Friend Sub BuildMajorReferences(ByVal UnitValue As Double, ByRef AxisParms As AxisParmsType)

        Dim NumTicks As Integer
        Dim i As Integer = 0
        Dim TotalTicks As Integer
        Dim t As Double
        Dim Ticks As ChartModel.MetaRefNumbersType
        Dim ScaleType As Integer
        Dim MaxValue As Double
        Dim MinValue As Double
        Dim FillAdd As Double
        Dim n As Integer

        With AxisParms

            With .Ref

                ' A user range given in reverse is swapped. Equal endpoints are moved apart: both
                ' at 5 become MinRefPt 14 and MaxRefPt 15. These changes are written back to the
                ' ByRef structure.
                If .MinRefPt <> NullValue And .MaxRefPt <> NullValue Then
                    If .MaxRefPt = .MinRefPt Then
                        .MaxRefPt = .MinRefPt + 10
                        .MinRefPt = .MaxRefPt - 1
                    ElseIf .MinRefPt > .MaxRefPt Then
                        FillAdd = .MaxRefPt
                        .MaxRefPt = .MinRefPt
                        .MinRefPt = FillAdd
                    End If
                End If

                ' Each end falls back to the axis Minimum or Maximum when its reference point
                ' equals NullValue.
                If .MinRefPt = NullValue Then
                    MinValue = .Minimum
                Else
                    MinValue = .MinRefPt
                End If

                If .MaxRefPt = NullValue Then
                    MaxValue = .Maximum
                Else
                    MaxValue = .MaxRefPt
                End If

                ' For index axes, an unset end is clamped inward to the data extent. The upper end
                ' is clamped only when MaxPlot is also unset.
                If AxisParms.DisplayIndexes Then
                    If .MinRefPt = NullValue Then
                        MinValue = NumericHelpers.MaxDouble(MinValue, .DataMin)
                    End If

                    If .MaxRefPt = NullValue And .MaxPlot = NullValue Then
                        MaxValue = NumericHelpers.MinDouble(MaxValue, .DataMax)
                    End If
                End If

                ' The same rule as for equal reference points keeps the span nonzero, which the
                ' interpolation below relies on.
                If MaxValue = MinValue Then
                    MaxValue = MinValue + 10
                    MinValue = MaxValue - 1
                End If

                ' At least two ticks are needed so that the divisor (MajorCount - 1) below is
                ' never zero.
                If .MajorCount <= 1 Then
                    .MajorCount = 2
                End If

                .NumRefs = .MajorCount

                ' Sized before the loop from the requested count. Only the first NumRefs slots are
                ' meaningful after filtering.
                ReDim .RefLab(.NumRefs)
                ReDim .RefValue(.NumRefs)
                ScaleType = AxisParms.Scale

                If ScaleType = 1 Then

                    Ticks.DecimalsIn = .DecimalsIn
                    ReDim Ticks.X(.MajorCount)
                    TotalTicks = 0
                    NumTicks = .MajorCount

                    ' The first and last ticks take the endpoints exactly, so interpolation
                    ' rounding cannot shift them. Example: from 0 to 10 with 5 ticks gives 0, 2.5,
                    ' 5, 7.5, 10.
                    For i = 1 To NumTicks
                        If i = 1 Then
                            t = MinValue
                        ElseIf i = .MajorCount Then
                            t = MaxValue
                        Else
                            t = MinValue + (MaxValue - MinValue) * (i - 1) / (.MajorCount - 1)
                        End If

                        ' CInt rounds to the nearest integer, with halves going to the even
                        ' number. Neighbouring ticks can therefore collapse to the same value, and
                        ' the duplicate check below drops them.
                        If AxisParms.DisplayIndexes Then
                            t = CInt(t)
                        End If

                        If (t >= .Minimum) And (t <= .Maximum) Then
                            ' Index 0 is never filled, so the first accepted tick is admitted
                            ' through the TotalTicks = 0 test instead of by comparison.
                            If (t <> Ticks.X(TotalTicks)) Or TotalTicks = 0 Then
                                TotalTicks = TotalTicks + 1
                                Ticks.X(TotalTicks) = t
                            End If
                        End If
                    Next i

                    ' The surviving count replaces the requested count, so later loops read only
                    ' filled entries.
                    .MajorCount = TotalTicks
                    .NumRefs = TotalTicks
                    Ticks.NumTicks = TotalTicks

                    ' Decimals are chosen only when VarDataType is 0. With automatic decimals they
                    ' are chosen from the values as they will be shown, so they are divided by
                    ' UnitValue first to match the labels below. Otherwise the custom decimal
                    ' count is copied.
                    If .Format.VarDataType = 0 Then
                        If .Format.DecimalsAuto Then
                            If UnitValue <> 0 Then
                                Dim Temp2(Ticks.NumTicks) As Double
                                For n = 1 To Ticks.NumTicks
                                    Temp2(n) = Ticks.X(n) / UnitValue
                                Next n
                                SetFormatNumDecimals2(Ticks.NumTicks, Temp2, .Format)
                            Else
                                'Determine number of decimals
                                'Multiple values are passed to see if any will be exponential
                                SetFormatNumDecimals2(Ticks.NumTicks, Ticks.X, .Format)
                            End If
                        Else
                            .Format.NumDecimals = .Format.NumCustomDecimals
                        End If
                    End If

                    ' Must follow the decimal choice, because FormatValueText uses the format
                    ' string built here.
                    .Format.ConstructNumberFormatString()

                    'Put the Ticks together in the RefStructure
                    For i = 1 To .MajorCount
                        .RefValue(i) = Ticks.X(i)
                        If UnitValue = 0 Then
                            .RefLab(i) = FormatValueText(.RefValue(i), .Format)
                        Else
                            .RefLab(i) = FormatValueText(.RefValue(i) / UnitValue, .Format)
                        End If
                    Next i

                End If

            End With

        End With

    End Sub

    ''' <summary>
    ''' Builds ticks that step by a fixed unit from the resolved minimum. The unit starts from
    ''' MajorUnitIn and may be rescaled so the tick count stays within limits set by MajorUnitType.
    ''' The unit is sized from the full Minimum..Maximum range, but ticks are kept only up to the
    ''' resolved maximum.
    ''' </summary>
    Friend Sub ComputeMajorUnitReferences(ByVal UnitValue As Double, ByRef AxisParms As AxisParmsType)

        Dim t As Double
        Dim i As Integer = 0
        Dim Ticks As ChartModel.MetaRefNumbersType
        Dim n As Integer
        Dim MaxNumMajorTicks As Double
        Dim MinNumMajorTicks As Double
        Dim NumMajorTicks As Double
        Dim Range As Double
        Dim ttt As Boolean

        Dim TotalTicks As Integer
        Dim ScaleType As Integer
        Dim MaxValue As Double
        Dim MinValue As Double
        Dim FillAdd As Double

        With AxisParms

            With .Ref

                ' The reference-point normalisation and the range resolution match
                ' BuildMajorReferences step for step.
                If .MinRefPt <> NullValue And .MaxRefPt <> NullValue Then
                    If .MaxRefPt = .MinRefPt Then
                        .MaxRefPt = .MinRefPt + 10
                        .MinRefPt = .MaxRefPt - 1
                    ElseIf .MinRefPt > .MaxRefPt Then
                        FillAdd = .MaxRefPt
                        .MaxRefPt = .MinRefPt
                        .MinRefPt = FillAdd
                    End If
                End If

                If .MinRefPt = NullValue Then
                    MinValue = .Minimum
                Else
                    MinValue = .MinRefPt
                End If

                If .MaxRefPt = NullValue Then
                    MaxValue = .Maximum
                Else
                    MaxValue = .MaxRefPt
                End If

                If AxisParms.DisplayIndexes Then
                    If .MinRefPt = NullValue Then
                        MinValue = NumericHelpers.MaxDouble(MinValue, .DataMin)
                    End If

                    If .MaxRefPt = NullValue And .MaxPlot = NullValue Then
                        MaxValue = NumericHelpers.MinDouble(MaxValue, .DataMax)
                    End If
                End If

                If MaxValue = MinValue Then
                    MaxValue = MinValue + 10
                    MinValue = MaxValue - 1
                End If

                ' The range is taken from the axis limits, not from the resolved MinValue and
                ' MaxValue.
                Range = .Maximum - .Minimum
                .MajorUnit = .MajorUnitIn

                ' A negative unit is made positive, and a zero unit becomes 1 so the division
                ' below is defined.
                If .MajorUnit < 0 Then .MajorUnit = -.MajorUnit
                If .MajorUnit = 0 Then .MajorUnit = 1
                ' Example: a Range of 1000 with a unit of 1 gives 1000 ticks.
                NumMajorTicks = Range / .MajorUnit

                'If values are going to be too close, increase the MajorUnit to make them less crowded
                Select Case .MajorUnitType
                    ' Type 0 only caps crowding. In the example above the 1000 ticks become 106,
                    ' with a unit of 1000/106, about 9.43.
                    Case 0
                        If NumMajorTicks > 106 Then
                            NumMajorTicks = 106
                            .MajorUnit = Range / NumMajorTicks
                        End If
                    ' Type 1 aims for a count strictly between 8 and 80 by scaling the unit by
                    ' factors of 20, for at most 148 tries.
                    Case 1
                        MaxNumMajorTicks = 80
                        MinNumMajorTicks = 8

                        'If gap is too wide, reduce the MajorUnit to make it more spread out
                        If NumMajorTicks < MinNumMajorTicks Then
                            ' Example: a Range of 10 with a unit of 5 gives 2 ticks. Dividing once
                            ' gives a unit of 0.25 and 40 ticks, which ends the search.
                            ttt = False
                            For i = 2 To 149
                                .MajorUnit = .MajorUnit / 20
                                NumMajorTicks = Range / .MajorUnit
                                If NumMajorTicks > MinNumMajorTicks Then
                                    ttt = True
                                    Exit For
                                End If
                            Next
                            If Not ttt Then
                                .MajorUnit = Range / 51
                            End If

                            'If values are going to be too close, increase the MajorUnit to make them less crowded
                        ElseIf NumMajorTicks > MaxNumMajorTicks Then
                            ' Example: a Range of 1000 with a unit of 1 gives 1000 ticks.
                            ' Multiplying once gives a unit of 20 and 50 ticks. If no try
                            ' succeeds, the unit falls back to Range/51.
                            ttt = False
                            For i = 2 To 149
                                .MajorUnit = .MajorUnit * 20
                                NumMajorTicks = Range / .MajorUnit
                                If NumMajorTicks < MaxNumMajorTicks Then
                                    ttt = True
                                    Exit For
                                End If
                            Next
                            If Not ttt Then
                                .MajorUnit = Range / 51
                            End If

                        End If

                End Select

                ' Reset so that a Scale other than 1 leaves no tick count from earlier.
                .MajorCount = 0

                'Now determine spacing
                ScaleType = AxisParms.Scale
                If ScaleType = 1 Then

                    Ticks.DecimalsIn = .DecimalsIn
                    ' 1514 is the upper limit on stepping iterations and also the size of the
                    ' temporary tick array. No more ticks than this can be produced.
                    .MajorCount = 1514
                    ReDim Ticks.X(.MajorCount)
                    TotalTicks = .MajorCount
                    i = 0

                    For n = 1 To TotalTicks
                        If n = 1 Then
                            t = MinValue
                        Else
                            ' Each step adds to the previous t. On index axes that value has
                            ' already been rounded, so rounding carries forward into later steps.
                            t += .MajorUnit
                        End If

                        ' A tick is kept only if it lies between Minimum and the resolved maximum.
                        ' Steps that still fall below Minimum are skipped and stepping continues.
                        ' Stepping stops once t passes Maximum.
                        If AxisParms.DisplayIndexes Then
                            t = CInt(t)
                        End If

                        'Check to see that tick is still in range
                        If (t >= .Minimum) And (t <= MaxValue) Then
                            ' Index 0 is never filled, so the first tick is admitted through i =
                            ' 0. After that, repeats caused by CInt rounding are skipped.
                            If (t <> Ticks.X(i)) Or i = 0 Then
                                i = i + 1
                                Ticks.X(i) = t
                            End If    'only add tick if it's different from the last one or if it's the first one
                        ElseIf t > .Maximum Then
                            Exit For
                        End If

                    Next n

                    ' The arrays are sized from the final count here, after the loop, rather than
                    ' before it as in BuildMajorReferences.
                    .MajorCount = i
                    .NumRefs = i
                    Ticks.NumTicks = i
                    ReDim .RefLab(.MajorCount)
                    ReDim .RefValue(.MajorCount)

                    'This does automatic formatting of ref values.  Should be optimized and be able to be disabled
                    If .Format.VarDataType = 0 Then
                        ' Decimals are chosen as in BuildMajorReferences, from the scaled values
                        ' when UnitValue is nonzero.
                        If .Format.DecimalsAuto Then
                            If UnitValue <> 0 Then
                                Dim Temp2(Ticks.NumTicks) As Double

                                For n = 1 To Ticks.NumTicks
                                    Temp2(n) = Ticks.X(n) / UnitValue
                                Next n
                                SetFormatNumDecimals2(Ticks.NumTicks, Temp2, .Format)
                            Else
                                'Determine number of decimals
                                'Multiple values are passed to see if any will be exponential
                                SetFormatNumDecimals2(Ticks.NumTicks, Ticks.X, .Format)
                            End If
                        Else
                            .Format.NumDecimals = .Format.NumCustomDecimals
                        End If
                    End If

                    ' Must come after the decimals are set, because the labels below depend on
                    ' this format string.
                    .Format.ConstructNumberFormatString()

                    'Put the Ticks together in the RefStructure
                    For n = 1 To .MajorCount
                        .RefValue(n) = Ticks.X(n)
                        If UnitValue = 0 Then
                            .RefLab(n) = FormatValueText(.RefValue(n), .Format)
                        Else
                            .RefLab(n) = FormatValueText(.RefValue(n) / UnitValue, .Format)
                        End If
                    Next n
                End If
            End With
        End With

    End Sub

    ''' <summary>
    ''' Sets the axis limits, then copies the precomputed XMajor values that lie within
    ''' MinPlot..MaxPlot into RefValue and formats their labels. When the axis ends were not fixed
    ''' by the user, the limits may be widened to the first or last reference.
    ''' </summary>
    Public Sub ApplyReferenceValues(ByVal UnitValue As Double, ByRef AxisParms As AxisParmsType)

        Dim NumTicks As Integer
        Dim i As Integer
        Dim n As Integer = 0
        Dim num As Double
        Dim AddIn As Boolean
        Dim n2 As Integer

        With AxisParms

            With .Ref

                'Now calculate GridMajor
                If .MinPlot = NullValue Then
                    ' A user-set MinPlot or MaxPlot takes precedence. Any end left at NullValue
                    ' uses the rounded data limit DataMinNice or DataMaxNice.
                    If .MaxPlot = NullValue Then
                        .Minimum = .DataMinNice
                        .Maximum = .DataMaxNice
                    Else
                        .Minimum = .DataMinNice
                        .Maximum = .MaxPlot
                    End If
                Else
                    If .MaxPlot = NullValue Then
                        .Minimum = .MinPlot
                        .Maximum = .DataMaxNice
                    Else
                        .Minimum = .MinPlot
                        .Maximum = .MaxPlot
                    End If
                End If

                ' NMajor entries of XMajor are read. When NMajor is not positive, only the limits
                ' above are set and no references are filled.
                .MajorCount = .NMajor
                .NumRefs = .NMajor
                ReDim .RefValue(.MajorCount)
                ReDim .RefLab(.MajorCount)
                n = 0

                If .MajorCount > 0 Then

                    NumTicks = .MajorCount

                    For i = 1 To NumTicks

                        ' Each end is checked only when the user set it, so an unset end never
                        ' filters anything.
                        num = .XMajor(i)

                        'Don't plot the Ref unless it's inside plot region
                        AddIn = True
                        If .MinPlot <> NullValue Then
                            If num < .MinPlot Then AddIn = False
                        End If

                        If .MaxPlot <> NullValue Then
                            If num > .MaxPlot Then AddIn = False
                        End If

                        If AddIn Then
                            n = n + 1
                            .RefValue(n) = num
                        End If

                    Next

                    ' If every value was filtered out, two references at Minimum and Maximum are
                    ' used instead, so the axis always shows at least its ends.
                    If n > 0 Then
                        .MajorCount = n
                        .NumRefs = .MajorCount
                    Else
                        .MajorCount = 2
                        .NumRefs = 2
                        ReDim .RefValue(.MajorCount)
                        ReDim .RefLab(.MajorCount)
                        .RefValue(1) = .Minimum
                        .RefValue(2) = .Maximum
                    End If

                    ' Rounding is applied after filtering, so a rounded value can end up slightly
                    ' outside MinPlot..MaxPlot.
                    If AxisParms.DisplayIndexes Then
                        n2 = .MajorCount
                        For i = 1 To n2
                            .RefValue(i) = CInt(.RefValue(i))
                        Next i
                    End If

                    'This does automatic formatting of ref values.  Should be optimized and be able to be disabled
                    If .Format.VarDataType = 0 Then
                        If .Format.DecimalsAuto Then
                            If UnitValue <> 0 Then
                                ' The scaled copy lets the decimal choice see the same numbers the
                                ' labels show.
                                Dim Temp2(.MajorCount) As Double
                                Dim k As Integer

                                For k = 1 To .MajorCount
                                    Temp2(k) = .RefValue(k) / UnitValue
                                Next k
                                SetFormatNumDecimals2(.MajorCount, Temp2, .Format)
                            Else
                                'Determine number of decimals
                                'Multiple values are passed to see if any will be exponential
                                SetFormatNumDecimals2(.MajorCount, .RefValue, .Format)
                            End If
                        Else
                            .Format.NumDecimals = .Format.NumCustomDecimals
                        End If
                    End If

                    ' Built after the decimal count is known and before any label is formatted.
                    .Format.ConstructNumberFormatString()

                    For i = 1 To .MajorCount
                        If UnitValue = 0 Then
                            .RefLab(i) = FormatValueText(.RefValue(i), .Format)
                        Else
                            .RefLab(i) = FormatValueText(.RefValue(i) / UnitValue, .Format)
                        End If
                    Next i

                    'add user set minimum and maximum if necessary
                    If .MinPlot = NullValue Then
                        ' This compares index 1 and index MajorCount, not a scan of every value.
                        ' If the end reference lies beyond the rounded data limit, the axis limit
                        ' moves out to it.
                        If .RefValue(1) < .DataMinNice Then
                            .Minimum = .RefValue(1)
                        End If
                    End If
                    If .MaxPlot = NullValue Then
                        If .RefValue(.MajorCount) > .DataMaxNice Then
                            .Maximum = .RefValue(.MajorCount)
                        End If
                    End If

                End If

            End With
        End With

    End Sub

    ''' <summary>
    ''' Copies the NMinor values from XMinor that lie within MinPlot..MaxPlot into MinorValue and
    ''' records how many were kept.
    ''' </summary>
    Public Sub BuildMinorValues(ByRef AxisParms As AxisParmsType)

        Dim n As Integer
        Dim i As Integer = 0

        With AxisParms
            With .Ref
                ' Sized for every candidate and trimmed to the kept count at the end.
                .MinorCount = .NMinor
                ReDim .MinorValue(.MinorCount)
                n = 0

                ' The kept values are packed from index 1 in their original order, and MinorCount
                ' and NumMinorValues are set to the same count. If MinorCount is not positive,
                ' NumMinorValues is set to 0 and MinorCount stays as it was.
                If .MinorCount > 0 Then
                    For i = 1 To .MinorCount
                        'Don't plot the Ref unless it's inside plot region
                        Dim AddIn As Boolean = True

                        If .MinPlot <> NullValue Then
                            If .XMinor(i) < .MinPlot Then AddIn = False
                        End If

                        If .MaxPlot <> NullValue Then
                            If .XMinor(i) > .MaxPlot Then AddIn = False
                        End If

                        If AddIn Then
                            n = n + 1
                            .MinorValue(n) = .XMinor(i)
                        End If
                    Next
                    If n > 0 Then

                        .MinorCount = n
                        .NumMinorValues = n
                    Else
                        .MinorCount = 0
                        .NumMinorValues = 0
                    End If
                Else
                    .NumMinorValues = 0
                End If

                ' Preserve keeps the packed values while dropping unused trailing slots. With
                ' nothing kept, only index 0 remains.
                ReDim Preserve .MinorValue(.NumMinorValues)

            End With
        End With
    End Sub

    ''' <summary>
    ''' Sets Inp3 and Inp4 from Scale, then adds 2 to one or both of them according to Inp1.
    ''' Example: Scale 2 with Inp1 3 (Both) gives Inp3 = 2 and Inp4 = 3.
    ''' </summary>
    Public Sub AdjustTickOffsets(ByVal Scale As Integer, ByRef Inp1 As Integer, ByRef Inp3 As Integer, ByRef Inp4 As Integer)
        ' Scale values outside 0 to 3 leave Inp3 and Inp4 as the caller passed them, and the
        ' additions below still apply.
        Select Case Scale
            Case 0
                Inp3 = 0
                Inp4 = 0
            Case 1
                Inp3 = 1
                Inp4 = 0
            Case 2
                Inp3 = 0
                Inp4 = 1
            Case 3
                Inp3 = 1
                Inp4 = 1
        End Select

        ' Inp1 values outside 1 to 3 add nothing.
        Select Case Inp1
            Case 1  'Left
                Inp3 = Inp3 + 2
            Case 2  'Right
                Inp4 = Inp4 + 2
            Case 3  'Both
                Inp3 = Inp3 + 2
                Inp4 = Inp4 + 2
        End Select

    End Sub

    ''' <summary>
    ''' Draws one tick as a straight line on bitmap f. The line is vertical when Direction is 1 and
    ''' horizontal otherwise. Center and StartPos are divided by 8 before use, but the full Length
    ''' is used for the line's extent.
    ''' </summary>
    Public Sub DrawTickmarks(ByVal Direction As Integer, ByVal Center As Integer, ByVal StartPos As Integer, ByRef GroupsFill As LineGroupsStructure, ByRef TickLine As TickmarkStructure, ByRef f As Bitmap)
        'Draw tickmark onto visible bitmap
        Dim TickPen As New Pen(Color.Black)
        Dim TempPen As Pen
        Dim g As Graphics
        Dim LinePoints As LinePointsStructure
        Dim LineGroups As LineGroupsStructure

        TempPen = New Pen(Color.Black)
        LineGroups = New LineGroupsStructure
        LinePoints = New LinePointsStructure
        LineGroups.SetLineGroups(1, 1, 1, Color.Black)
        LineGroups.GroupIndex = GroupsFill.GroupIndex

        With TickLine

            ' When FillSource is not Def, the tick's own fill is used. Otherwise the fill and
            ' transparency come from the current group of GroupsFill. Either way a Clone is
            ' assigned to the local line group.
            If .FillSource <> FillSourceEnum.Def Then
                LineGroups.Group(LineGroups.GroupIndex).Fill = .TickFill.Clone
            Else
                LineGroups.Group(LineGroups.GroupIndex).Fill = GroupsFill.Group(GroupsFill.GroupIndex).Fill.Clone
                LineGroups.Group(LineGroups.GroupIndex).Transparency = GroupsFill.Group(GroupsFill.GroupIndex).Transparency
            End If

            TickPen.Width = CSng(GroupsFill.Group(GroupsFill.GroupIndex).Style.Width)

            TempPen.Width = CSng(TickLine.Width)

            ' The Graphics object is created from the bitmap and released in the Finally block, so
            ' it is disposed even if building the pen or drawing throws.
            g = Graphics.FromImage(f)

            Try
                If Direction = 1 Then
                    LineGroups.DisplayOrientation = 1
                    LineGroups.Group(LineGroups.GroupIndex).Style.Width = TickLine.Width
                    With LinePoints
                        ' Example: a Center of 800, a StartPos of 400 and a Length of 16 give X =
                        ' 99, with Y running from 48 to 64.
                        .X1 = CSng(Center / 8 - 1)
                        .Y1 = CSng(StartPos / 8 - TickLine.Length / 8)
                        .X2 = .X1
                        .Y2 = .Y1 + TickLine.Length
                        .BX1 = .X1
                        .BX2 = .X2
                        .BY1 = .Y1
                        .BY2 = .Y2
                    End With
                    ' TempPen is passed to BuildGroupLinePen together with the local group and the
                    ' endpoints before it is used to draw. The BX and BY fields repeat the
                    ' endpoints for that call.
                    BuildGroupLinePen(LineGroups.DisplayOrientation, LineGroups, LinePoints, TempPen)
                    g.DrawLine(TempPen, LinePoints.X1, LinePoints.Y1, LinePoints.X2, LinePoints.Y2)
                Else
                    LineGroups.DisplayOrientation = 0
                    LineGroups.Group(LineGroups.GroupIndex).Style.Width = TickLine.Width
                    With LinePoints
                        ' The horizontal case mirrors the vertical one: the offset by Length/8
                        ' applies to X, and the 1-pixel offset applies to Y.
                        .X1 = CSng(Center / 8 - TickLine.Length / 8)
                        .Y1 = CSng(StartPos / 8 - 1)
                        .X2 = .X1 + TickLine.Length
                        .Y2 = .Y1
                        .BX1 = .X1
                        .BX2 = .X2
                        .BY1 = .Y1
                        .BY2 = .Y2
                    End With
                    BuildGroupLinePen(LineGroups.DisplayOrientation, LineGroups, LinePoints, TempPen)
                    g.DrawLine(TempPen, LinePoints.X1, LinePoints.Y1, LinePoints.X2, LinePoints.Y2)
                End If
            Finally
                If g IsNot Nothing Then CType(g, IDisposable).Dispose()
            End Try

            TickPen.Dispose()
            TempPen.Dispose()

        End With
    End Sub

End Module
