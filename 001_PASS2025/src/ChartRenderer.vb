' Loads line and fill descriptions from settings and turns a stored line style into a pen that
' draws a horizontal divider onto a split button. DrawDividerLine computes the divider's endpoints
' and passes them, along with the line from CloneLineForGroup, to LayoutLineWithCaps. That routine
' sizes the fill bounds around the line and its end caps and hands a new pen back through its
' ByRef argument, which DrawDividerLine then uses on a bitmap. The only shared state read is
' GlobalState.InactiveLineGroup, which decides whether the cloned line is drawn dim gray.
' ApplyFillSetting and ApplyLineSetting parse stored text and fall back to fixed text when reading
' or parsing throws.
Imports System.Drawing.Drawing2D

Partial Module ChartRenderer

    ''' <summary>
    ''' Reads the fill text stored under aSection/aKey, passing a default text and an extra constant
    ''' to the reader, and parses it into aFill.
    ''' </summary>
    Public Sub ApplyFillSetting(ByRef aSection As String, ByRef aKey As String, ByRef aFill As FillStructure)
        Try
            aFill.ParseFill(MeasureHelper.ReadSettingValue(ConstantTable2.ConstantHashValue(0), aSection, aKey, StringTable.GetText(1327352), ConstantTable2.ConstantHashValue(451)))
        Catch ex As Exception
            ' Any exception from the read or the parse is replaced by parsing a fixed fallback
            ' text, so aFill is always handed to ParseFill once more; an exception thrown here is
            ' not caught.
            aFill.ParseFill(StringTable.GetText(1327336))
        End Try
    End Sub

    ''' <summary>
    ''' Same read-then-parse pattern as ApplyFillSetting but for a line description, using
    ''' ReadSetting without the extra constant argument.
    ''' </summary>
    Public Sub ApplyLineSetting(ByRef aSection As String, ByRef aKey As String, ByRef aLine As LineStructure)
        Try
            aLine.ParseLine(MeasureHelper.ReadSetting(ConstantTable2.ConstantHashValue(0), aSection, aKey, StringTable.GetText(1354824)))
        Catch ex As Exception
            ' Fallback parse used whenever reading or parsing the stored line text throws.
            aLine.ParseLine(StringTable.GetText(1354899))
        End Try
    End Sub

    ''' <summary>
    ''' Builds a bitmap holding one horizontal line styled from the group's current line and sets it
    ''' as the button image. Any exception is swallowed, so on failure the button keeps whatever
    ''' image it had.
    ''' </summary>
    Friend Sub DrawDividerLine(ByVal aGroup As LineGroupsStructure,
                               ByRef aButton As GALVITRO2.SplitButton)
        Dim LinePoints As LinePointsStructure
        Dim BackgroundImage As Bitmap
        Dim LinePen As Pen = New Pen(Color.Black)

        aButton.ImageAlign = CType(ConstantTable2.ConstantHashValue(26), ContentAlignment)

        Try
            ' The left inset X1 is a scaled value. The right end is the button width minus that
            ' same inset and a second scaled inset, so the line stays inside both edges.
            LinePoints.X1 = MeasureHelper.ScaledValue(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(0))
            LinePoints.Y1 = CSng(aButton.Height / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(0))
            LinePoints.X2 = aButton.Width - LinePoints.X1 - MeasureHelper.ScaledValue(ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(0))
            ' Y2 equals Y1, so the line is horizontal; the DrawLine call below also uses Y1 for
            ' both ends.
            LinePoints.Y2 = LinePoints.Y1
            ' The BX/BY box spans from a constant corner to the full button size. It is read only
            ' by the box-based layout styles, not by style 0 used here.
            LinePoints.BX1 = ConstantTable2.ConstantSingleValue(15)
            LinePoints.BY1 = ConstantTable2.ConstantSingleValue(15)
            LinePoints.BX2 = aButton.Width
            LinePoints.BY2 = aButton.Height
            ' The black pen is only a placeholder; it is released before LayoutLineWithCaps
            ' replaces the variable with a newly built pen through its ByRef parameter. That
            ' routine does not dispose the pen it overwrites.
            LinePen.Dispose()
            LayoutLineWithCaps(ConstantTable2.ConstantHashValue(0), CloneLineForGroup(aGroup), LinePoints, LinePen)

            ' The bitmap is a constant amount smaller than the button in each dimension.
            BackgroundImage = New Bitmap(aButton.Width - ConstantTable2.ConstantHashValue(2), aButton.Height - ConstantTable2.ConstantHashValue(2))

            Using LineGraphics As Graphics = Graphics.FromImage(BackgroundImage)
                LineGraphics.SmoothingMode = CType(ConstantTable2.ConstantHashValue(7), SmoothingMode)
                LineGraphics.DrawLine(LinePen, LinePoints.X1, LinePoints.Y1, LinePoints.X2, LinePoints.Y1)
            End Using

            ' The pen returned by LayoutLineWithCaps is owned here and disposed once the image has
            ' been assigned.
            aButton.Image = BackgroundImage
            LinePen.Dispose()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns the group's currently selected line via Clone, or a new default LineStructure when
    ''' Clone yields Nothing. When the selected index equals the global inactive group, it turns the
    ''' fill dim gray.
    ''' </summary>
    Friend Function CloneLineForGroup(ByVal aGroup As LineGroupsStructure) As LineStructure
        Dim WorkButtonInstance As Object

        WorkButtonInstance = aGroup.Group(aGroup.GroupIndex).Clone
        CloneLineForGroup = If(WorkButtonInstance Is Nothing, New LineStructure, CType(WorkButtonInstance, LineStructure))
        ' The color change is made on the value returned by Clone, not by writing back into
        ' aGroup.Group.
        If aGroup.GroupIndex = GlobalState.InactiveLineGroup Then
            CloneLineForGroup.Fill.SetColor(Color.DimGray)
        End If
    End Function

    ''' <summary>
    ''' Computes the brush bounds for the line's fill so gradients span the line plus its begin and
    ''' end caps, then builds the pen from that fill. The new pen is returned in aLinePen.
    ''' aStyleNumber selects the geometry, and values other than 0, 1, 2, 3 and 5 leave the cloned
    ''' bounds unchanged.
    ''' </summary>
    Friend Sub LayoutLineWithCaps(ByVal aStyleNumber As Integer,
                                  ByRef aButton As LineStructure,
                                  ByRef aLinePoints As LinePointsStructure,
                                  ByRef aLinePen As Pen)

        Dim LineFillStruct As FillStructure
        Dim LineCStruct, LineD1Struct, LineD2Struct As PenCapAdjStructure2
        Dim ShftLen, LCnt, LCnt2 As Single
        Dim JoinX1, JoinX2, JoinY1, JoinY2 As Single
        Dim LineFill As Brush
        Dim WorkButtonInstance As Object
        Dim LineStyle As LineStyleStructure
        Dim Alpha As Integer

        ' Fill and style are worked on through their Clone results, with defaults when Clone
        ' returns Nothing.
        WorkButtonInstance = aButton.Fill.Clone
        LineFillStruct = If(WorkButtonInstance Is Nothing, New FillStructure, CType(WorkButtonInstance, FillStructure))

        WorkButtonInstance = aButton.Style.Clone
        LineStyle = If(WorkButtonInstance Is Nothing, New LineStyleStructure, CType(WorkButtonInstance, LineStyleStructure))

        ' Opacity falls linearly as Transparency rises: a constant minus Transparency times a
        ' constant factor.
        Alpha = CInt(ConstantTable2.ConstantKeyValue(270) - aButton.Transparency * ConstantTable2.ConstantKeyValue(271))

        ' A thin line with no begin or end arrow gets its fill line width forced to a constant
        ' value.
        If (LineStyle.Width <= ConstantTable2.ConstantHashValue(1) AndAlso LineStyle.BeginArrow = 0 AndAlso LineStyle.EndArrow = 0) Then
            LineFillStruct.LineWidth = ConstantTable2.ConstantHashValue(1)
        End If

        Dim P1 As Single = Math.Abs(aLinePoints.BY1 - aLinePoints.BY2)
        Dim Db1 As Single = Math.Abs(aLinePoints.BX1 - aLinePoints.BX2)

        ' Cases 0 and 1 size the bounds from the line points X/Y, while cases 5 and 3 use the
        ' BX/BY box. Cases 1, 2 and 3 also rotate the fill angle.
        Select Case aStyleNumber
            Case 0
                ApplyPenCapSetting(LineStyle.BeginArrow, LineCStruct, LineStyle.Width)
                ApplyPenCapSetting(LineStyle.EndArrow, LineD1Struct, LineStyle.Width)
                ' The cap with the larger CapWidth, or the begin cap on a tie, decides ShftLen,
                ' the cap scale shared by both ends.
                LineD2Struct = If(LineCStruct.CapWidth >= LineD1Struct.CapWidth, CType(LineCStruct.Clone, PenCapAdjStructure2), CType(LineD1Struct.Clone, PenCapAdjStructure2))
                ShftLen = PenGeometry.ResolveCapSize(LineD2Struct.LCType, LineStyle.Width)
                ' Along X the bounds grow left by the begin cap length and in width by both cap
                ' lengths, each scaled by ShftLen. For example, with X1=10, X2=90, begin length 2,
                ' end length 1 and ShftLen 3: X = 10 − 6 − pad and Width = 80 + 9 + pad.
                LineFillStruct.Bounds.X = CSng(NumericHelpers.MinFloat(aLinePoints.X1, aLinePoints.X2) - LineCStruct.CapLength * ShftLen - ConstantTable2.ConstantKeyValue(11))
                LineFillStruct.Bounds.Width = Math.Abs(aLinePoints.X2 - aLinePoints.X1) + (LineCStruct.CapLength + LineD1Struct.CapLength) * ShftLen + ConstantTable2.ConstantSingleValue(0)
                ' When the dominant cap's width equals this constant, the height is ShftLen alone.
                ' Otherwise the height is the wider cap width times ShftLen, centred by the same
                ' divisor.
                If (LineD2Struct.CapWidth = ConstantTable2.ConstantSingleValue(15)) Then
                    LineFillStruct.Bounds.Y = CSng(NumericHelpers.MinFloat(aLinePoints.Y1, aLinePoints.Y2) - ShftLen / ConstantTable2.ConstantSingleValue(3) - ConstantTable2.ConstantKeyValue(11))
                    LineFillStruct.Bounds.Height = ShftLen + ConstantTable2.ConstantSingleValue(0)
                Else
                    LineFillStruct.Bounds.Y = CSng(NumericHelpers.MinFloat(aLinePoints.Y1, aLinePoints.Y2) - NumericHelpers.MaxFloat(LineCStruct.CapWidth, LineD1Struct.CapWidth) / ConstantTable2.ConstantSingleValue(3) * ShftLen - ConstantTable2.ConstantKeyValue(11))
                    LineFillStruct.Bounds.Height = NumericHelpers.MaxFloat(LineCStruct.CapWidth, LineD1Struct.CapWidth) * ShftLen + ConstantTable2.ConstantSingleValue(0)
                End If

            ' Box-based variant of case 0. ComputeBoundsCorners turns both cap lengths into the
            ' left extension LCnt and the total extra width LCnt2.
            Case 5
                ApplyPenCapSetting(LineStyle.BeginArrow, LineCStruct, LineStyle.Width)
                ApplyPenCapSetting(LineStyle.EndArrow, LineD1Struct, LineStyle.Width)
                LineD2Struct = If(LineCStruct.CapWidth >= LineD1Struct.CapWidth, CType(LineCStruct.Clone, PenCapAdjStructure2), CType(LineD1Struct.Clone, PenCapAdjStructure2))
                ShftLen = PenGeometry.ResolveCapSize(LineD2Struct.LCType, LineStyle.Width)
                PenGeometry.ComputeBoundsCorners(LineCStruct.CapLength, LineD1Struct.CapLength, LCnt, LCnt2)
                P1 = NumericHelpers.MaxFloat(LineCStruct.CapWidth, LineD1Struct.CapWidth) / ConstantTable2.ConstantSingleValue(3)
                ' A cap-width share at or below a constant threshold is replaced by a constant, so
                ' tiny caps do not shrink the vertical padding to nothing.
                If (P1 <= ConstantTable2.ConstantKeyValue(5)) Then P1 = ConstantTable2.ConstantSingleValue(0)
                LineFillStruct.Bounds.X = CSng(NumericHelpers.MinFloat(aLinePoints.BX1, aLinePoints.BX2) - LCnt * ShftLen - ConstantTable2.ConstantKeyValue(11))
                LineFillStruct.Bounds.Width = CSng(Math.Abs(aLinePoints.BX2 - aLinePoints.BX1) + LCnt2 * ShftLen + ConstantTable2.ConstantKeyValue(0))
                LineFillStruct.Bounds.Y = CSng(NumericHelpers.MinFloat(aLinePoints.BY1, aLinePoints.BY2) - P1 * ShftLen - ConstantTable2.ConstantKeyValue(11))
                LineFillStruct.Bounds.Height = CSng(Math.Abs(aLinePoints.BY2 - aLinePoints.BY1) + P1 * ConstantTable2.ConstantKeyValue(8) * ShftLen + ConstantTable2.ConstantKeyValue(0))

            ' Same as case 0 with the X and Y roles swapped and the fill angle turned by a
            ' constant, for a vertical line.
            Case 1
                LineFillStruct.Angle += ConstantTable2.ConstantSingleValue(27)
                ApplyPenCapSetting(LineStyle.BeginArrow, LineCStruct, LineStyle.Width)
                ApplyPenCapSetting(LineStyle.EndArrow, LineD1Struct, LineStyle.Width)
                LineD2Struct = If(LineCStruct.CapWidth >= LineD1Struct.CapWidth, CType(LineCStruct.Clone, PenCapAdjStructure2), CType(LineD1Struct.Clone, PenCapAdjStructure2))
                ShftLen = PenGeometry.ResolveCapSize(LineD2Struct.LCType, LineStyle.Width)
                LineFillStruct.Bounds.Y = CSng(NumericHelpers.MinFloat(aLinePoints.Y1, aLinePoints.Y2) - LineCStruct.CapLength * ShftLen - ConstantTable2.ConstantKeyValue(11))
                LineFillStruct.Bounds.Height = Math.Abs(aLinePoints.Y2 - aLinePoints.Y1) + (LineCStruct.CapLength + LineD1Struct.CapLength) * ShftLen + ConstantTable2.ConstantSingleValue(0)
                If (LineD2Struct.CapWidth = ConstantTable2.ConstantSingleValue(15)) Then
                    LineFillStruct.Bounds.X = CSng(NumericHelpers.MinFloat(aLinePoints.X1, aLinePoints.X2) - ShftLen / ConstantTable2.ConstantSingleValue(3) - ConstantTable2.ConstantKeyValue(11))
                    LineFillStruct.Bounds.Width = ShftLen + ConstantTable2.ConstantSingleValue(0)
                Else
                    LineFillStruct.Bounds.X = CSng(NumericHelpers.MinFloat(aLinePoints.X1, aLinePoints.X2) - NumericHelpers.MaxFloat(LineCStruct.CapWidth, LineD1Struct.CapWidth) / ConstantTable2.ConstantSingleValue(3) * ShftLen - ConstantTable2.ConstantKeyValue(11))
                    LineFillStruct.Bounds.Width = NumericHelpers.MaxFloat(LineCStruct.CapWidth, LineD1Struct.CapWidth) * ShftLen + ConstantTable2.ConstantSingleValue(0)
                End If

            ' Box-based variant of case 1: cap lengths extend along Y and the clamped wider cap
            ' width pads X.
            Case 3
                LineFillStruct.Angle += ConstantTable2.ConstantSingleValue(27)
                ApplyPenCapSetting(LineStyle.BeginArrow, LineCStruct, LineStyle.Width)
                ApplyPenCapSetting(LineStyle.EndArrow, LineD1Struct, LineStyle.Width)
                LineD2Struct = If(LineCStruct.CapWidth >= LineD1Struct.CapWidth, CType(LineCStruct.Clone, PenCapAdjStructure2), CType(LineD1Struct.Clone, PenCapAdjStructure2))
                ShftLen = PenGeometry.ResolveCapSize(LineD2Struct.LCType, LineStyle.Width)
                P1 = NumericHelpers.MaxFloat(LineCStruct.CapWidth, LineD1Struct.CapWidth)
                If (P1 <= ConstantTable2.ConstantKeyValue(5)) Then P1 = ConstantTable2.ConstantSingleValue(0)
                LineFillStruct.Bounds.Y = CSng(NumericHelpers.MinFloat(aLinePoints.BY1, aLinePoints.BY2) - LineCStruct.CapLength * ShftLen - ConstantTable2.ConstantKeyValue(11))
                LineFillStruct.Bounds.Height = Math.Abs(aLinePoints.BY2 - aLinePoints.BY1) + (LineCStruct.CapLength + LineD1Struct.CapLength) * ShftLen + ConstantTable2.ConstantSingleValue(0)
                LineFillStruct.Bounds.Width = CSng(Math.Abs(aLinePoints.BX2 - aLinePoints.BX1) + P1 * ShftLen + ConstantTable2.ConstantKeyValue(0))
                LineFillStruct.Bounds.X = CSng(NumericHelpers.MinFloat(aLinePoints.BX1, aLinePoints.BX2) - P1 / ConstantTable2.ConstantSingleValue(3) * ShftLen - ConstantTable2.ConstantKeyValue(11))

            ' Bounds come from the join points that ComputeJoinPoints derives from the endpoints,
            ' width and both caps, rather than from cap-length arithmetic.
            Case 2
                LineFillStruct.Angle += ConstantTable2.ConstantSingleValue(28)
                ApplyPenCapSetting(LineStyle.BeginArrow, LineCStruct, LineStyle.Width)
                ApplyPenCapSetting(LineStyle.EndArrow, LineD1Struct, LineStyle.Width)
                ComputeJoinPoints(aLinePoints.X1, aLinePoints.Y1, aLinePoints.X2, aLinePoints.Y2, LineStyle.Width, LineCStruct, LineD1Struct, JoinX1, JoinX2, JoinY1, JoinY2)
                ' For this brush type with a non-zero gradient type, the bounds are exactly the
                ' join rectangle. Any other fill gets the usual offset and padding. Both
                ' conditions are always evaluated because And does not short-circuit.
                If (LineFillStruct.BrushType = ConstantTable2.ConstantHashValue(2) And LineFillStruct.GradientType <> ConstantTable2.ConstantHashValue(0)) Then
                    LineFillStruct.Bounds.Y = JoinY1
                    LineFillStruct.Bounds.Height = Math.Abs(JoinY1 - JoinY2)
                    LineFillStruct.Bounds.X = JoinX1
                    LineFillStruct.Bounds.Width = Math.Abs(JoinX1 - JoinX2)
                Else
                    LineFillStruct.Bounds.Y = CSng(JoinY1 - ConstantTable2.ConstantKeyValue(11))
                    LineFillStruct.Bounds.Height = Math.Abs(JoinY2 - JoinY1) + ConstantTable2.ConstantSingleValue(0)
                    LineFillStruct.Bounds.X = CSng(JoinX1 - ConstantTable2.ConstantKeyValue(11))
                    LineFillStruct.Bounds.Width = Math.Abs(JoinX2 - JoinX1) + ConstantTable2.ConstantSingleValue(0)
                End If
        End Select
        ' The brush is built with the computed alpha from the adjusted fill bounds.
        CreateBrush(Alpha, ConstantTable2.ConstantHashValue(1), LineFillStruct, LineFill)
        ' This overwrites aLinePen without disposing the previous pen, so callers must release any
        ' pen they passed in.
        aLinePen = New Pen(LineFill, CSng(LineStyle.Width))
        ButtonImages.SetPenCap(ConstantTable2.ConstantHashValue(0), LineStyle.BeginArrow, aLinePen)
        ButtonImages.SetPenCap(ConstantTable2.ConstantHashValue(1), LineStyle.EndArrow, aLinePen)
        ButtonImages.SetDashPattern(LineStyle.Pattern.PatternChoice, aLinePen)
        ' The brush is released once the pen has been built from it. The pen goes back to the
        ' caller, which owns its disposal.
        LineFill.Dispose()

    End Sub
End Module
