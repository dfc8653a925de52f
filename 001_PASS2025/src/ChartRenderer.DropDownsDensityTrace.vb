' Builds preview images and line pens for chart controls, and computes grouped density curves that
' later drawing code plots. The drop-down routines draw into fresh bitmaps that the buttons keep,
' while the line routines fill a LinePointsStructure and leave pen styling to LayoutLineWithCaps
' or BuildArrowLinePen before drawing. Symbol selection clamps a group index against
' GlobalState.ColorPSize, then copies a symbol from one of three sources. ComputeDensityTrace
' fills a 2-D Trace array and reports through DensityTraceType, whose TraceDone, MaxDensity and
' DSum fields carry results back to the caller. Sizes, offsets and thresholds come from
' ConstantTable2 throughout.
Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D
Imports GALVITRO

Partial Module ChartRenderer
#Region "Calculation Routines"
#Region "General Routines"
    ''' <summary>
    ''' Draws one horizontal sample stroke across a new bitmap the size of the button, at the height
    ''' given by ExtX, styled by SetDashPattern for pattern XX.
    ''' </summary>
    Public Sub DrawDropDownButton(ByVal XX As Integer, ByRef Control As DropDownButton)

        Dim ExtX As Single
        Dim LColor As Pen
        Dim iBitmap As Bitmap
        ExtX = Control.Height / ConstantTable2.ConstantKeyValue(8)

        LColor = New Pen(Color.Black)

        LColor.Width = ConstantTable2.ConstantSingleValue(3)
        ' Patterns 0 and 1 leave the new pen with its default solid style.
        SetDashPattern(XX, LColor)

        iBitmap = New Bitmap(Control.Width, Control.Height)

        'Prepare Bitmap object for drawing
        Dim GDR As Graphics
        GDR = Graphics.FromImage(iBitmap)
        GDR.SmoothingMode = SmoothingMode.AntiAlias

        'Draw Bitmap
        GDR.DrawLine(LColor, ConstantTable2.ConstantSingleValue(24), ExtX, Control.Width - ConstantTable2.ConstantHashValue(65), ExtX)
        ' The graphics object must be released before the bitmap is handed to the control, so no
        ' drawing is pending on it.
        GDR.Dispose()

        ' The control keeps the bitmap; the graphics object and the pen are released here.
        Control.Image = iBitmap
        LColor.Dispose()

    End Sub

    Public Sub SetDashPattern(ByVal XX As Integer, ByRef YY As Pen)
        ' Only indexes above 1 take a custom dash, read from GlobalState.LineP.Groups(XX).Values4;
        ' the pen is otherwise left untouched.
        If XX > 1 Then
            'Type = Dashed Line
            YY.DashStyle = DashStyle.Custom
            ' The pattern is cloned, so later changes to the pen's pattern do not reach the stored
            ' group values.
            YY.DashPattern = GlobalState.LineP.Groups(XX).Values4.Clone
        End If
    End Sub

    ''' <summary>
    ''' Resizes the drop-down first, then redraws its items in mode 1, so the images match the new
    ''' width.
    ''' </summary>
    Public Sub RefreshDropDown(ByRef Cntl As DropDownButton)
        ButtonImages.Width_DropDown(Cntl)
        DrawLegendItems(1, Cntl.DDWT)
    End Sub

    ''' <summary>
    ''' Value 1 fills the first LegendB.Count4 buttons from Highlights and Value 2 from Fills; any
    ''' other value skips them. Gradient images always go to the buttons that follow, Count4+1
    ''' through Count4+Version3.
    ''' </summary>
    Public Sub DrawLegendItems(ByVal Value As Integer, ByRef XX As DDWindowType)

        Dim DDX As Integer = 25
        Dim DDY As Integer

        'Load Bitmaps for dropdown on one control
        DDY = DDX
        ' FormatDropDown gets the unadjusted start position plus one (26, 26). Only after this
        ' call are DDX and DDY passed through MeasureHelper for the image drawing below.
        ButtonImages.FormatDropDown(XX, ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(4), StringTable.GetText(1498944), StringTable.GetText(1518804), "", DDX + 1, DDY + 1, 26, 26, 7, 7, CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), 0, FontStyle.Bold, FontStyle.Bold)
        DDX = MeasureHelper.AdjustX(DDX, 0)
        DDY = MeasureHelper.AdjustY(DDY, 0)

        With XX
            Select Case Value
                Case 1
                    For I As Integer = 1 To GlobalState.LegendB.Count4
                        ButtonImages.DrawStateImage(0, DDX, DDY, Color.LightGray, ShapeDataIo.ResolveEntry(GlobalState.LegendB.Highlights(I)), .B(I).Image)
                    Next I
                Case 2
                    For I As Integer = 1 To GlobalState.LegendB.Count4
                        ButtonImages.DrawStateImage(0, DDX, DDY, Color.LightGray, ShapeDataIo.ResolveEntry(GlobalState.LegendB.Fills(I)), .B(I).Image)
                    Next I
            End Select
            For J As Integer = 1 To GlobalState.LegendB.Version3
                ButtonImages.DrawStateImage(0, DDX, DDY, Color.LightGray, ShapeDataIo.ResolveEntry(GlobalState.LegendB.Gradients(J)), .B(J + GlobalState.LegendB.Count4).Image)
            Next J
        End With
    End Sub

    ''' <summary>
    ''' Returns 0 whenever Y, the group count, is zero or less. Otherwise X is capped at
    ''' GlobalState.ColorPSize, and values below the cap, negatives included, pass unchanged.
    ''' Example: X=9, Y=3, ColorPSize=6 gives 6.
    ''' </summary>
    Friend Function ClampIndex(ByVal X As Integer, ByVal Y As Integer) As Integer
        If Y > 0 Then
            Select Case X
                Case Is > GlobalState.ColorPSize
                    X = GlobalState.ColorPSize
            End Select
        Else
            X = 0
        End If
        ClampIndex = X
    End Function

#End Region

    ''' <summary>
    ''' Extends a vertical or horizontal segment by Ends.AddToStart and Ends.AddToEnd before
    ''' drawing. Diagonal segments keep their original ends.
    ''' </summary>
    Friend Sub DrawLineWithEnds(ByVal View As Integer, ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer, ByVal LineType As LineStructure, ByVal Ends As LineAddEndsType, ByRef gdraw As Graphics)

        Dim YY As Pen
        Dim LPts As LinePointsStructure
        Dim LX1, LY1, LX2, LY2 As Single

        YY = New Pen(Color.Black, ConstantTable2.ConstantSingleValue(0))

        LX1 = X1
        LX2 = X2
        LY1 = Y1
        LY2 = Y2

        ' For vertical lines the start is always the larger Y and is pushed further down. Example:
        ' X1=X2=10, Y1=20, Y2=50, AddToStart=3, AddToEnd=2 gives LY1=53 and LY2=18.
        If X1 = X2 Then
            If Y1 > Y2 Then
                LY1 = Y1 + Ends.AddToStart
                LY2 = Y2 - Ends.AddToEnd
            Else
                LY1 = Y2 + Ends.AddToStart
                LY2 = Y1 - Ends.AddToEnd
            End If
        ElseIf Y1 = Y2 Then
            ' For horizontal lines the start is always the smaller X, moved left by AddToStart,
            ' while the larger X moves right by AddToEnd.
            If X1 < X2 Then
                LX1 = X1 - Ends.AddToStart
                LX2 = X2 + Ends.AddToEnd
            Else
                LX1 = X2 - Ends.AddToStart
                LX2 = X1 + Ends.AddToEnd
            End If
        End If

        ' If any endpoint falls below the ConstantSingleValue(15) limit, nothing is drawn.
        If LX1 >= ConstantTable2.ConstantSingleValue(15) And LX2 >= ConstantTable2.ConstantSingleValue(15) And LY1 >= ConstantTable2.ConstantSingleValue(15) And LY2 >= ConstantTable2.ConstantSingleValue(15) Then
            LPts.BX1 = LX1
            LPts.BY1 = LY1
            LPts.BX2 = LX2
            LPts.BY2 = LY2
            LPts.X1 = LX1
            LPts.X2 = LX2
            LPts.Y1 = LY1
            LPts.Y2 = LY2

            'Setup Line Pattern for Drawing
            YY.Dispose()
            ' Whatever pen YY holds after this call is the one DrawLine uses, and the Dispose
            ' after the If releases it.
            LayoutLineWithCaps(View, LineType, LPts, YY)
            gdraw.SmoothingMode = SmoothingMode.AntiAlias

            'Draw Line
            gdraw.DrawLine(YY, LX1, LY1, LX2, LY2)
        End If

        YY.Dispose()

    End Sub

    ''' <summary>
    ''' Replaces every match of FindStr in InStr, ignoring case. Unmatched characters are copied
    ''' from the original string, so their case is kept. An empty FindStr or empty InStr returns
    ''' InStr as it is, and an empty Replace deletes the matches.
    ''' </summary>
    Public Function ReplaceSubstring(ByVal InStr As String, ByVal FindStr As String, ByVal Replace As String) As String

        Dim StrL As Integer
        Dim StrLF As Integer
        Dim StrC As Integer
        Dim Hold As Integer
        Dim LStr As String
        Dim OutStr() As Char
        Dim Cnt As Integer
        Dim DifL As Integer
        Dim Outp As Integer

        StrL = Len(FindStr)
        StrC = Len(InStr)
        StrLF = Len(Replace)

        If StrL <= 0 Then
            ReplaceSubstring = InStr
            Exit Function
        End If

        If StrC > 0 Then
            LStr = UCase(InStr)
            FindStr = UCase(FindStr)
            ' The output buffer grows by the largest possible gain: the count of non-overlapping
            ' matches that could fit, times the length change per match. Shrinking replacements
            ' add no room.
            DifL = (StrC \ StrL) * (StrLF - StrL)
            ReDim OutStr(StrC + Math.Max(0, DifL))

            ' Searching continues after each match, so matches never overlap. Example: InStr
            ' "aXbx", FindStr "x", Replace "yy" finds positions 1 and 3 and returns "ayybyy".
            Hold = LStr.IndexOf(FindStr, Cnt)
            Do While Hold <> -1
                For I As Integer = Cnt To Hold - 1
                    OutStr(Outp) = InStr(I)
                    Outp += 1
                Next I
                For J As Integer = 0 To StrLF - 1
                    OutStr(Outp) = Replace(J)
                    Outp += 1
                Next J
                Cnt = Hold + StrL
                Hold = LStr.IndexOf(FindStr, Cnt)
            Loop
            ' Cnt stays 0 only when nothing matched, because each match sets it to Hold+StrL,
            ' which is above zero.
            If Cnt = 0 Then
                ReplaceSubstring = InStr
                Exit Function
            End If

            For K As Integer = Cnt To StrC - 1
                OutStr(Outp) = InStr(K)
                Outp += 1
            Next K

            ReplaceSubstring = New String(OutStr, 0, Outp)
        Else
            ReplaceSubstring = InStr
        End If

    End Function

    Friend Function CloneSymbol(ByVal InSymbolGroups As SymbolGroupsStructure) As SymbolStructure
        Dim SymbolSource As Integer
        Dim I As Integer
        Dim OutSymbol As SymbolStructure
        I = ClampIndex(InSymbolGroups.Grp, InSymbolGroups.NumGroups)

        'Select the symbol source
        SymbolSource = InSymbolGroups.FormatSource
        Select Case SymbolSource
            Case 0
                OutSymbol = CType(InSymbolGroups.Group(0).Clone, SymbolStructure)
            Case 1
                OutSymbol = CType(InSymbolGroups.Group(GlobalState.ColorSymbolIndex).Clone, SymbolStructure)
            Case 2
                OutSymbol = InSymbolGroups.Group(I)
        End Select
        'Use the text of the selected group
        OutSymbol.Text = InSymbolGroups.Group(I).Text

        CloneSymbol = OutSymbol
    End Function

    ''' <summary>
    ''' Grp is set on the passed-in copy, then CloneSymbol does the clamping and the source
    ''' selection.
    ''' </summary>
    Friend Function SelectSymbol(ByVal Value As Integer, ByVal InSymbolGroups As SymbolGroupsStructure) As SymbolStructure
        InSymbolGroups.Grp = Value
        SelectSymbol = CloneSymbol(InSymbolGroups)
    End Function

    ''' <summary>
    ''' Overload for callers with no symbol or tickmark: it forwards newly created, empty
    ''' SymbolStructure and TickmarkStructure values to the full DrawLegendEntry.
    ''' </summary>
    Friend Sub DrawLegendEntry(ByVal PX As Integer, ByVal PY As Integer, ByVal WW As Integer, ByRef Lin As Integer, ByVal SecY As String, ByVal SymbolPoint As Boolean, ByVal BarType As Boolean, ByRef Lgnd As LegendType, ByRef LineType As LineStructure, ByRef gdraw As Graphics)

        Dim SymbolType2 As New SymbolStructure
        Dim TickType2 As New TickmarkStructure

        DrawLegendEntry(PX, PY, WW, Lin, SecY, SymbolPoint, BarType, Lgnd, LineType, SymbolType2, TickType2, gdraw)
    End Sub

    ''' <summary>
    ''' WW and SecY act as the second endpoint's X and Y. BuildArrowLinePen receives LineKind, the
    ''' line and symbol groups, and the points, then styles RichPen for the draw.
    ''' </summary>
    Public Sub DrawLineSeries(ByVal XX As Integer, ByVal PX As Integer, ByVal PY As Integer, ByVal WW As Integer, ByVal SecY As Integer, ByRef LineType As LineGroupsStructure, ByRef SymbolType2 As SymbolGroupsStructure, ByRef gdraw As Graphics)

        Dim LPts As LinePointsStructure
        Dim X1, Y1, X2, Y2 As Single
        Dim LineKind As Integer
        Dim RichPen As Pen

        RichPen = New Pen(Color.Black, ConstantTable2.ConstantSingleValue(0))

        X1 = PX
        X2 = WW
        Y1 = PY
        Y2 = SecY
        LineKind = XX

        ' When XX equals ConstantHashValue(26), the kind is forced to 2 and the endpoints are not
        ' reordered.
        If LineKind = ConstantTable2.ConstantHashValue(26) Then
            LineKind = 2
        ElseIf PX = WW Then
            ' Vertical lines start at the larger Y, and horizontal lines start at the smaller X.
            ' No extension is added here, unlike DrawLineWithEnds.
            If PY > SecY Then
                Y1 = PY
                Y2 = SecY
            Else
                Y1 = SecY
                Y2 = PY
            End If
        ElseIf PY = SecY Then
            If PX < WW Then
                X1 = PX
                X2 = WW
            Else
                X1 = WW
                X2 = PX
            End If
        End If

        If X1 >= ConstantTable2.ConstantSingleValue(15) And X2 >= ConstantTable2.ConstantSingleValue(15) And Y1 >= ConstantTable2.ConstantSingleValue(15) And Y2 >= ConstantTable2.ConstantSingleValue(15) Then
            LPts.BX1 = X1
            LPts.BY1 = Y1
            LPts.BX2 = X2
            LPts.BY2 = Y2
            LPts.X1 = X1
            LPts.X2 = X2
            LPts.Y1 = Y1
            LPts.Y2 = Y2

            BuildArrowLinePen(LineKind, LineType, LPts, RichPen, SymbolType2)
            gdraw.SmoothingMode = SmoothingMode.AntiAlias
            gdraw.DrawLine(RichPen, X1, Y1, X2, Y2)
        End If

        RichPen.Dispose()

    End Sub

    ''' <summary>
    ''' Computes a density curve for each group on NumDensities evenly spaced X points from XMin to
    ''' XMax. Trace(G,P).X holds the grid point and Trace(G,P).Y the density, with G and P starting
    ''' at 1. Group 0 stands for all N values and is used only when NumGroups is 0.
    ''' </summary>
    Public Sub ComputeDensityTrace(ByVal N As Integer, ByVal NumGroups As Integer, ByVal Values() As Double, ByVal SortOrder() As Integer, ByVal GroupIds() As Integer, ByRef Trace(,) As LinearModelTypes.CoordinatePair, ByRef Density As DensityTraceType)

        Dim XPos As Double
        Dim Q1 As Integer
        Dim Spread As Double

        ' TraceDone stays 0 when N is below 2 or the X range equals the ConstantKeyValue(5) value.
        ' It becomes -1 only after every group is finished.
        Density.TraceDone = 0
        ' ReDim without Preserve clears the array, so each Trace(G,P).Y starts at zero for the
        ' sums below.
        ReDim Trace(NumGroups, Density.NumDensities)
        Dim Index(N) As Integer

        If N >= 2 Then
            Dim XMin As Double = Density.XMin
            Dim XRange As Double = Density.XMax - XMin
            If XRange <> ConstantTable2.ConstantKeyValue(5) Then
                ' Grid point P lies at XMin+(P-1)*StepX. Example: XMin=0, XMax=10, NumDensities=11
                ' gives StepX=1 and points 0,1,...,10.
                Dim StepX As Double = XRange / (Density.NumDensities - 1)
                Density.MaxDensity = ConstantTable2.ConstantKeyValue(5)
                Density.DSum = ConstantTable2.ConstantKeyValue(5)
                Dim Freq As Double = ConstantTable2.ConstantKeyValue(269)
                Dim X, U, YA, YB, Kernel As Double
                Dim FirstGroup As Integer = 1
                If NumGroups = 0 Then
                    FirstGroup = 0
                End If

                For G As Integer = FirstGroup To NumGroups
                    Dim Count As Integer = 0
                    Dim BandWidth, Half, Scale As Double
                    Dim Lo, Hi As Integer

                    If G = 0 Then
                        Count = N
                        For K As Integer = 1 To N
                            Index(K) = SortOrder(K)
                        Next K
                    Else
                        ' Index(1..Count) keeps SortOrder's order for the group's members only.
                        ' Slots above Count keep entries from the previous group.
                        For K As Integer = 1 To N
                            If GroupIds(K) = G Then
                                Count += 1
                                Index(Count) = SortOrder(K)
                            End If
                        Next K
                    End If

                    ' A positive DensityPercent sets the bandwidth as a share of the X range.
                    ' Otherwise the bandwidth comes from the spread between the values at rank
                    ' positions Q1 and Q3, each clamped to at most Count, scaled by a power of
                    ' Count.
                    If Density.DensityPercent > ConstantTable2.ConstantKeyValue(5) Then
                        BandWidth = XRange * Density.DensityPercent / ConstantTable2.ConstantKeyValue(10)
                    Else
                        Dim Q3 As Integer = CInt(NumericHelpers.MinDouble(NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(142) * (Count + 1), ConstantTable2.ConstantKeyValue(0)), Count))
                        Q1 = CInt(NumericHelpers.MinDouble(NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(267) * (Count + 1), ConstantTable2.ConstantKeyValue(0)), Count))
                        Spread = NumericHelpers.MaxDouble(Values(Index(Q3)) - Values(Index(Q1)), ConstantTable2.ConstantKeyValue(0))
                        BandWidth = ConstantTable2.ConstantKeyValue(279) * Spread * Math.Pow(Count, ConstantTable2.ConstantKeyValue(95))
                    End If
                    ' Each grid point collects only the samples within Half of it, in the window
                    ' [Lower(P), Upper(P)].
                    Half = BandWidth / ConstantTable2.ConstantKeyValue(8)

                    Dim Lower(Density.NumDensities) As Double
                    Dim Upper(Density.NumDensities) As Double
                    For P As Integer = 1 To Density.NumDensities
                        If P = 1 Then
                            XPos = XMin
                        Else
                            XPos += StepX
                        End If
                        Trace(G, P).X = XPos
                        Lower(P) = XPos - Half
                        Upper(P) = XPos + Half
                    Next P

                    Hi = 1
                    Lo = 1
                    ' Lo and Hi only move forward across the grid, so they bracket the window
                    ' correctly only when SortOrder lists Values in ascending order.
                    For P As Integer = 1 To Density.NumDensities
                        Do While Lower(P) > Values(Index(Lo))
                            Lo += 1
                            If Lo > Count Then
                                Lo = Count
                                Exit Do
                            End If
                        Loop
                        Do While Upper(P) >= Values(Index(Hi)) And Hi < Count
                            Hi += 1
                            If Hi > Count Then
                                Hi = Count
                                Exit Do
                            End If
                        Loop

                        For L As Integer = Lo To Hi
                            X = Values(Index(L))
                            ' The range check repeats here because the Lo..Hi bracket can include
                            ' values just outside the window.
                            If X >= Lower(P) AndAlso X <= Upper(P) Then
                                U = (Trace(G, P).X - X) / BandWidth
                                ' Each sample adds a cosine-shaped weight that depends on its
                                ' scaled distance U. Samples whose U is at or beyond the
                                ' ConstantKeyValue(11) bound add the ConstantKeyValue(5) value
                                ' instead.
                                If Math.Abs(U) < ConstantTable2.ConstantKeyValue(11) Then
                                    Kernel = ConstantTable2.ConstantKeyValue(0) + Math.Cos(Freq * U)
                                Else
                                    Kernel = ConstantTable2.ConstantKeyValue(5)
                                End If
                                Trace(G, P).Y += Kernel
                            End If
                        Next L

                        ' In the Wide-equals-ConstantKeyValue(49) mode, the peak is tracked across
                        ' all groups, since MaxDensity is not reset per group. In the other mode,
                        ' DSum builds a trapezoid-style area from neighbouring Y values, ordered
                        ' low to high by the swap.
                        If Density.Wide = ConstantTable2.ConstantKeyValue(49) Then
                            If Density.MaxDensity < Trace(G, P).Y Then
                                Density.MaxDensity = Trace(G, P).Y
                                Density.MaxXDensity = Trace(G, P).X
                            End If
                        ElseIf P = 1 Then
                            Density.DSum = ConstantTable2.ConstantKeyValue(5)
                        Else
                            YA = Trace(G, P - 1).Y
                            YB = Trace(G, P).Y
                            If YA > YB Then
                                NumericHelpers.SwapDoubleRefs(YA, YB)
                            End If
                            Density.DSum += StepX * ((YB - YA) / ConstantTable2.ConstantKeyValue(8) + YA)
                        End If
                    Next P

                    If Density.Wide <> ConstantTable2.ConstantKeyValue(49) Then
                        If Density.DSum > ConstantTable2.ConstantKeyValue(5) Then
                            ' Scaling makes the curve's area proportional to Count times Wide.
                            ' After that, DSum is rebuilt as the plain sum of the scaled Y values,
                            ' and the peak and its X are updated.
                            Scale = Count / Density.DSum * Density.Wide
                        Else
                            Scale = ConstantTable2.ConstantKeyValue(5)
                        End If
                        Density.DSum = ConstantTable2.ConstantKeyValue(5)
                        For P As Integer = 1 To Density.NumDensities
                            Trace(G, P).Y *= Scale
                            Density.DSum += Trace(G, P).Y
                            If Density.MaxDensity < Trace(G, P).Y Then
                                Density.MaxDensity = Trace(G, P).Y
                                Density.MaxXDensity = Trace(G, P).X
                            End If
                        Next P
                    ElseIf Density.MaxDensity > ConstantTable2.ConstantKeyValue(5) Then
                        ' Each group is divided by the largest peak seen so far, including peaks
                        ' from earlier groups. A group processed before a larger peak appears is
                        ' therefore scaled by a smaller value.
                        For P As Integer = 1 To Density.NumDensities
                            Trace(G, P).Y = Trace(G, P).Y / Density.MaxDensity
                        Next P
                    End If
                Next G

                Density.TraceDone = -1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only fills the point structure and styles the caller's RichPen through BuildArrowLinePen
    ''' with kind 2. Nothing is drawn, and the caller still owns and disposes the pen.
    ''' </summary>
    Public Sub DrawLineGroup(ByVal Group As Integer, ByVal X1 As Integer, ByVal X2 As Integer, ByVal Y1 As Integer, ByVal Y2 As Integer, ByVal LineType As LineGroupsStructure, ByVal SymbolType2 As SymbolGroupsStructure, ByRef RichPen As Pen)

        Dim LPts As LinePointsStructure

        ' The group index is set on the LineType received by this call, so BuildArrowLinePen
        ' styles the pen for that group.
        LineType.GroupIndex = Group

        LPts.BX1 = X1
        LPts.BY1 = Y1
        LPts.BX2 = X2
        LPts.BY2 = Y2
        LPts.X1 = LPts.BX1
        LPts.X2 = LPts.BX2
        LPts.Y1 = LPts.BY1
        LPts.Y2 = LPts.BY2

        BuildArrowLinePen(2, LineType, LPts, RichPen, SymbolType2)
    End Sub

#End Region

End Module
