Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Module BoundaryCalculator

#Region "Spending function from the panel"

    ''' <summary>
    ''' Reads one spending function of a group-sequential design from its group of panel entries
    ''' into spend. The design routines call it once per boundary they need:
    ''' errorKind 1 spends alpha (efficacy and harm), 2 spends beta (futility); boundaryKind is 0
    ''' for efficacy, 1 for harm, 2 for futility against efficacy and 3 for futility against harm.
    ''' Each group of the panel has the same shape: the function list (funcItem), its two
    ''' parameters (gammaItem for FuncID 0, powerItem for FuncID 6), then three column lists: the
    ''' custom cumulative spending (customItem, FuncID 7), the looks to skip (skipItem) and the
    ''' boundaries entered directly (boundaryItem, any FuncID past the spending functions). The
    ''' futility groups add the binding choice (bindingItem) and the shared overlap choice
    ''' (overlapItem); the efficacy and harm calls pass an unused entry there.
    ''' A problem is appended to errorMessage, which is not cleared here: the callers make every
    ''' call of a design and test the message once afterwards.
    ''' </summary>
    Public Sub qnz(ByVal boundaryMode As Integer, ByVal errorKind As Integer, ByVal boundaryKind As Integer,
                   ByVal funcItem As PassStructures.PanelObjType, ByVal gammaItem As PassStructures.PanelObjType,
                   ByVal powerItem As PassStructures.PanelObjType, ByVal customItem As PassStructures.PanelObjType,
                   ByVal errorLevel As Double, ByVal boundaryItem As PassStructures.PanelObjType,
                   ByVal bindingItem As PassStructures.PanelObjType, ByVal overlapItem As PassStructures.PanelObjType,
                   ByVal skipItem As PassStructures.PanelObjType, ByVal alternativeHypo As Integer, ByVal numStages As Integer,
                   ByRef spend As SpendingFnType, ByVal sides As Integer, ByRef errorMessage As String)

        Dim stages As Integer = Math.Max(numStages, 0)
        Dim sideCount As Integer = If(sides > 0, sides, 1)
        Dim values() As Double
        Dim count As Integer
        Dim k As Integer

        If errorMessage Is Nothing Then errorMessage = ""

        spend.BoundaryType = errorKind
        spend.UpperOrLower = boundaryKind
        spend.ErrorLevel = errorLevel
        spend.NumStages = stages
        ' Two-sided and lower-tail designs build their bounds downwards (direction 0); only an
        ' upper-tail alternative (AlternativeHypo 2) turns them up.
        spend.TestDirection = If(alternativeHypo = 2, 1, 0)

        AllocateSpendingArrays(stages, spend)
        ReDim spend.LowBoundT(stages)
        ReDim spend.HighBoundT(stages)
        ReDim spend.NominalLevel(stages)
        ReDim spend.ZsEntered(stages)
        ReDim spend.FuncCustom(stages)

        ' Function and its parameter, the way the design routines read them again afterwards.
        spend.FuncID = CInt(PanelNumber(funcItem, 0))
        spend.FuncParm = 0
        Select Case spend.FuncID
            Case 0
                spend.FuncParm = PanelNumber(gammaItem, 0)
            Case 6
                spend.FuncParm = PanelNumber(powerItem, 0)
        End Select
        spend.Name = SpendingFunctionName(spend.FuncID, spend.FuncParm)

        ' Entries past the eight spending functions mean the boundaries are typed in.
        spend.BoundarySpec = If(spend.FuncID > 7, 1, 0)

        ' Futility only: binding or not, and what to do where futility crosses efficacy.
        If errorKind = 2 Then
            spend.Binding = CInt(PanelNumber(bindingItem, 0))
            spend.KeepOverlapped = CInt(PanelNumber(overlapItem, 0))
        Else
            spend.Binding = 0
            spend.KeepOverlapped = 0
        End If

        ' Looks to skip: whole look numbers from 1 to numStages - 1 (the final look is always
        ' tested). Skipped(0) is unused; the array keeps one slot when nothing is skipped.
        values = ParseNumberList(PanelText(skipItem))
        Dim skipList As New List(Of Integer)
        For k = 1 To values.GetUpperBound(0)
            Dim look As Integer = CInt(Math.Round(values(k)))
            If look = 0 Then Continue For
            If look < 1 OrElse look >= stages OrElse look <> values(k) Then
                AppendError(errorMessage, "Looks to skip must be whole look numbers from 1 to " & CStr(stages - 1) & ".")
                Exit For
            End If
            If Not skipList.Contains(look) Then skipList.Add(look)
        Next k
        skipList.Sort()
        spend.NumSkipped = skipList.Count
        ReDim spend.Skipped(Math.Max(skipList.Count, 1))
        For k = 1 To skipList.Count
            spend.Skipped(k) = skipList(k - 1)
        Next k

        ' Custom spending (FuncID 7): cumulative proportions of the error level at each look,
        ' rising and ending at 1 (percentages are accepted and read as such). ComputeSpentFraction
        ' returns FuncCustom(k) as the amount spent, so it holds the error per side.
        If spend.FuncID = 7 Then
            values = ParseNumberList(PanelText(customItem))
            count = values.GetUpperBound(0)
            If count < stages Then
                AppendError(errorMessage, "The custom spending list needs one cumulative value for each of the " & CStr(stages) & " looks.")
            Else
                Dim scale As Double = 1
                If values(stages) > 1 Then scale = values(stages)
                For k = 1 To stages
                    Dim fraction As Double = values(k) / scale
                    If fraction < 0 OrElse fraction > 1 OrElse (k > 1 AndAlso values(k) < values(k - 1)) Then
                        AppendError(errorMessage, "The custom spending values must rise from 0 to 1 over the looks.")
                        Exit For
                    End If
                    spend.FuncCustom(k) = errorLevel / sideCount * fraction
                Next k
            End If
        End If

        ' Boundaries entered directly: one z value per look, kept in ZsEntered(1 .. numStages).
        If spend.BoundarySpec <> 0 Then
            values = ParseNumberList(PanelText(boundaryItem))
            count = values.GetUpperBound(0)
            If count < stages Then
                AppendError(errorMessage, "The boundary list needs one value for each of the " & CStr(stages) & " looks.")
            Else
                For k = 1 To stages
                    spend.ZsEntered(k) = values(k)
                Next k
            End If
        End If

    End Sub

    ''' <summary>The report writers' name for qnz.</summary>
    Public Sub ReadSpendingFunction(ByVal boundaryMode As Integer, ByVal errorKind As Integer, ByVal boundaryKind As Integer,
                   ByVal funcItem As PassStructures.PanelObjType, ByVal gammaItem As PassStructures.PanelObjType,
                   ByVal powerItem As PassStructures.PanelObjType, ByVal customItem As PassStructures.PanelObjType,
                   ByVal errorLevel As Double, ByVal boundaryItem As PassStructures.PanelObjType,
                   ByVal bindingItem As PassStructures.PanelObjType, ByVal overlapItem As PassStructures.PanelObjType,
                   ByVal skipItem As PassStructures.PanelObjType, ByVal alternativeHypo As Integer, ByVal numStages As Integer,
                   ByRef spend As SpendingFnType, ByVal sides As Integer, ByRef errorMessage As String)
        qnz(boundaryMode, errorKind, boundaryKind, funcItem, gammaItem, powerItem, customItem, errorLevel, boundaryItem,
            bindingItem, overlapItem, skipItem, alternativeHypo, numStages, spend, sides, errorMessage)
    End Sub

    ''' <summary>The design workflow's name for qnz.</summary>
    Public Sub SetupSpendingFunction(ByVal boundaryMode As Integer, ByVal errorKind As Integer, ByVal boundaryKind As Integer,
                   ByVal funcItem As PassStructures.PanelObjType, ByVal gammaItem As PassStructures.PanelObjType,
                   ByVal powerItem As PassStructures.PanelObjType, ByVal customItem As PassStructures.PanelObjType,
                   ByVal errorLevel As Double, ByVal boundaryItem As PassStructures.PanelObjType,
                   ByVal bindingItem As PassStructures.PanelObjType, ByVal overlapItem As PassStructures.PanelObjType,
                   ByVal skipItem As PassStructures.PanelObjType, ByVal alternativeHypo As Integer, ByVal numStages As Integer,
                   ByRef spend As SpendingFnType, ByVal sides As Integer, ByRef errorMessage As String)
        qnz(boundaryMode, errorKind, boundaryKind, funcItem, gammaItem, powerItem, customItem, errorLevel, boundaryItem,
            bindingItem, overlapItem, skipItem, alternativeHypo, numStages, spend, sides, errorMessage)
    End Sub

    ''' <summary>The design module's name for qnz.</summary>
    Public Sub LoadSpendingFunction(ByVal boundaryMode As Integer, ByVal errorKind As Integer, ByVal boundaryKind As Integer,
                   ByVal funcItem As PassStructures.PanelObjType, ByVal gammaItem As PassStructures.PanelObjType,
                   ByVal powerItem As PassStructures.PanelObjType, ByVal customItem As PassStructures.PanelObjType,
                   ByVal errorLevel As Double, ByVal boundaryItem As PassStructures.PanelObjType,
                   ByVal bindingItem As PassStructures.PanelObjType, ByVal overlapItem As PassStructures.PanelObjType,
                   ByVal skipItem As PassStructures.PanelObjType, ByVal alternativeHypo As Integer, ByVal numStages As Integer,
                   ByRef spend As SpendingFnType, ByVal sides As Integer, ByRef errorMessage As String)
        qnz(boundaryMode, errorKind, boundaryKind, funcItem, gammaItem, powerItem, customItem, errorLevel, boundaryItem,
            bindingItem, overlapItem, skipItem, alternativeHypo, numStages, spend, sides, errorMessage)
    End Sub

    ''' <summary>
    ''' The names the design routines give the efficacy function after qnz (same lookups), so every
    ''' spending record carries one.
    ''' </summary>
    Private Function SpendingFunctionName(ByVal funcId As Integer, ByVal funcParm As Double) As String
        Select Case funcId
            Case 0
                Return StringTable.GetString(1072367) & funcParm.ToString() & StringTable.GetString(1065582)
            Case 1
                Return StringTable.GetString(1071939)
            Case 2
                Return StringTable.GetString(1072047)
            Case 3
                Return StringTable.GetString(1067974)
            Case 4
                Return StringTable.GetString(1066037)
            Case 5
                Return StringTable.GetString(1066071)
            Case 6
                Return StringTable.GetString(1065302) & funcParm.ToString() & StringTable.GetString(1065582)
        End Select
        Return ""
    End Function

    Private Sub AppendError(ByRef errorMessage As String, ByVal text As String)
        If errorMessage Is Nothing OrElse errorMessage = "" Then
            errorMessage = text
        Else
            errorMessage = errorMessage & vbCrLf & text
        End If
    End Sub

    ''' <summary>The first value of a panel entry as text; an entry never filled gives "".</summary>
    Private Function PanelText(ByVal item As PassStructures.PanelObjType) As String
        If item.ValueArray Is Nothing OrElse item.ValueArray.Length = 0 OrElse item.ValueArray(0) Is Nothing Then Return ""
        Return CStr(item.ValueArray(0))
    End Function

    ''' <summary>The index-th value of a panel entry as a number; missing or not numeric gives 0.</summary>
    Private Function PanelNumber(ByVal item As PassStructures.PanelObjType, ByVal index As Integer) As Double
        If item.ValueArray Is Nothing OrElse index > item.ValueArray.GetUpperBound(0) OrElse item.ValueArray(index) Is Nothing Then Return 0
        Dim value As Object = item.ValueArray(index)
        If IsNumeric(value) Then Return CDbl(value)
        Dim number As Double
        If Double.TryParse(CStr(value), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, number) Then Return number
        Return 0
    End Function

    ''' <summary>
    ''' Numbers of a list typed into a panel entry, split on blanks, commas, semicolons and tabs;
    ''' words are passed over. The result is 1-based (element 0 unused), so its upper bound is the
    ''' count.
    ''' </summary>
    Private Function ParseNumberList(ByVal text As String) As Double()
        Dim found As New List(Of Double)
        If text IsNot Nothing Then
            For Each part As String In text.Split(New Char() {" "c, ","c, ";"c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                Dim number As Double
                Dim entry As String = part.Trim().TrimEnd("%"c)
                If Double.TryParse(entry, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, number) Then
                    found.Add(number)
                ElseIf Double.TryParse(entry, Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, number) Then
                    found.Add(number)
                End If
            Next
        End If
        Dim result(found.Count) As Double
        For i As Integer = 1 To found.Count
            result(i) = found(i - 1)
        Next i
        Return result
    End Function

#End Region

#Region "Group-sequential plot window"

    ''' <summary>
    ''' Gets the plot window's input ready for a background run: a picture file name in the
    ''' temporary folder when none is set, and an empty point list in place of a missing one.
    ''' </summary>
    Public Sub InitializePlotInput(ByRef plotInput As GSPlotInType)
        If String.IsNullOrEmpty(plotInput.SplineParameters.MetaFileName) Then
            plotInput.SplineParameters.MetaFileName = IO.Path.Combine(IO.Path.GetTempPath(), "gsplot_" & Guid.NewGuid().ToString("N") & ".png")
        End If
        If plotInput.XYData Is Nothing Then
            ReDim plotInput.XYData(0)
        End If
        If plotInput.InString Is Nothing Then plotInput.InString = ""
    End Sub

    ''' <summary>The name PrepareGraphSettings runs the plot under.</summary>
    Public Sub CalculateGraph(ByRef plotInput As GSPlotInType, ByRef plot As GSPlotType, ByRef worker As BackgroundWorker)
        qnn(plotInput, plot, worker)
    End Sub

    ''' <summary>
    ''' Draws the group-sequential boundary plot from the input's points (X the look or
    ''' information, Y the boundary, Group the boundary line) and writes it to the input's
    ''' MetaFileName, which the window then shows through ChartRenderer.LoadImagePreview. Each
    ''' group is one line with a marker at every look. A cancelled worker stops before the file
    ''' is written. The plot settings the format dialogs change are honoured: a boundary line
    ''' takes the colour and width of its line (groups 1 to 4 as BuildBoundaryPlots numbers them:
    ''' LineEff1, LineFut1, LineEff2, LineFut2), the ticks those of the major tick marks of the
    ''' left (Axis(0)) and bottom (Axis(2)) axes. A line or tick mark not set up keeps the plain
    ''' look (palette colour, 2 pixels; black ticks of 4 pixels outside).
    ''' </summary>
    Public Sub qnn(ByRef plotInput As GSPlotInType, ByRef plot As GSPlotType, ByRef worker As BackgroundWorker)
        Dim fileName As String = plotInput.SplineParameters.MetaFileName
        If String.IsNullOrEmpty(fileName) Then Exit Sub

        ' Points by group, in X order.
        Dim series As New SortedDictionary(Of Integer, List(Of PointF))
        Dim xMin As Double = Double.MaxValue, xMax As Double = Double.MinValue
        Dim yMin As Double = Double.MaxValue, yMax As Double = Double.MinValue
        If plotInput.XYData IsNot Nothing Then
            For i As Integer = 0 To plotInput.XYData.GetUpperBound(0)
                Dim pt As ChartModel.PlotArrayType = plotInput.XYData(i)
                If pt.XValue Is Nothing OrElse pt.YValue Is Nothing Then Continue For
                If Not IsNumeric(pt.XValue) OrElse Not IsNumeric(pt.YValue) Then Continue For
                Dim x As Double = CDbl(pt.XValue), y As Double = CDbl(pt.YValue)
                If Double.IsNaN(x) OrElse Double.IsNaN(y) OrElse Double.IsInfinity(x) OrElse Double.IsInfinity(y) Then Continue For
                If Math.Abs(y) > 1000000.0 Then Continue For
                If Not series.ContainsKey(pt.Group) Then series(pt.Group) = New List(Of PointF)
                series(pt.Group).Add(New PointF(CSng(x), CSng(y)))
                xMin = Math.Min(xMin, x) : xMax = Math.Max(xMax, x)
                yMin = Math.Min(yMin, y) : yMax = Math.Max(yMax, y)
            Next i
        End If
        If series.Count = 0 Then
            xMin = 0 : xMax = 1 : yMin = -1 : yMax = 1
        End If
        If xMax <= xMin Then xMax = xMin + 1
        If yMax <= yMin Then yMax = yMin + 1
        ' Room above and below the lines, and zero always in view.
        yMin = Math.Min(yMin, 0) : yMax = Math.Max(yMax, 0)
        Dim yPad As Double = (yMax - yMin) * 0.08
        yMin -= yPad : yMax += yPad
        If worker IsNot Nothing AndAlso worker.CancellationPending Then Exit Sub

        Dim palette() As Color = {Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple, Color.Teal, Color.Brown, Color.Black}
        Dim boundaryLines() As ChartModel.LineType = {plot.LineEff1, plot.LineFut1, plot.LineEff2, plot.LineFut2}
        Dim yTick As ChartModel.TickmarkStructure = AxisTick(plot, 0)
        Dim xTick As ChartModel.TickmarkStructure = AxisTick(plot, 2)
        Const width As Integer = 640, height As Integer = 480
        Const left As Integer = 60, right As Integer = 20, top As Integer = 30, bottom As Integer = 50
        Dim plotWidth As Single = width - left - right
        Dim plotHeight As Single = height - top - bottom

        Using picture As New Bitmap(width, height)
            Using g As Graphics = Graphics.FromImage(picture)
                g.SmoothingMode = SmoothingMode.AntiAlias
                g.Clear(Color.White)
                Dim toX = Function(v As Double) CSng(left + (v - xMin) / (xMax - xMin) * plotWidth)
                Dim toY = Function(v As Double) CSng(top + (yMax - v) / (yMax - yMin) * plotHeight)

                Using font As New Font(FontFamily.GenericSansSerif, 8.0F)
                    ' Axes with five ticks each.
                    g.DrawRectangle(Pens.Black, left, top, plotWidth, plotHeight)
                    Dim xa As Integer, xb As Integer, ya As Integer, yb As Integer
                    TickExtent(xTick, xa, xb)
                    TickExtent(yTick, ya, yb)
                    Using xPen As Pen = TickPen(xTick), yPen As Pen = TickPen(yTick)
                        For t As Integer = 0 To 4
                            Dim xv As Double = xMin + (xMax - xMin) * t / 4
                            Dim yv As Double = yMin + (yMax - yMin) * t / 4
                            Dim xs As Single = toX(xv), ys As Single = toY(yv)
                            g.DrawLine(xPen, xs, top + plotHeight - xa, xs, top + plotHeight + xb)
                            g.DrawString(xv.ToString("0.###"), font, Brushes.Black, xs - 12, top + plotHeight + 6)
                            g.DrawLine(yPen, left - yb, ys, left + ya, ys)
                            g.DrawString(yv.ToString("0.##"), font, Brushes.Black, 4, ys - 6)
                        Next t
                    End Using
                    Using zeroPen As New Pen(Color.Gray)
                        zeroPen.DashStyle = DashStyle.Dash
                        g.DrawLine(zeroPen, left, toY(0), left + plotWidth, toY(0))
                    End Using

                    Dim index As Integer = 0
                    For Each pair In series
                        Dim points As List(Of PointF) = pair.Value
                        points.Sort(Function(a, b) a.X.CompareTo(b.X))
                        Dim screen(points.Count - 1) As PointF
                        For i As Integer = 0 To points.Count - 1
                            screen(i) = New PointF(toX(points(i).X), toY(points(i).Y))
                        Next i
                        Using pen As Pen = BoundaryPen(boundaryLines, pair.Key, palette(index Mod palette.Length))
                            If screen.Length > 1 Then g.DrawLines(pen, screen)
                            For Each p As PointF In screen
                                g.FillEllipse(pen.Brush, p.X - 3, p.Y - 3, 6, 6)
                            Next
                        End Using
                        index += 1
                    Next
                End Using
            End Using
            If worker IsNot Nothing AndAlso worker.CancellationPending Then Exit Sub
            FileAndDialogHelper.DeleteFileIfExists(fileName)
            picture.Save(fileName, Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>The major tick marks of plot axis i, or an inactive record when the axes are not set up.</summary>
    Private Function AxisTick(ByRef plot As GSPlotType, ByVal i As Integer) As ChartModel.TickmarkStructure
        If plot.Axis Is Nothing OrElse i > plot.Axis.GetUpperBound(0) Then Return New ChartModel.TickmarkStructure
        Return plot.Axis(i).TickMajor
    End Function

    ''' <summary>
    ''' How far a tick mark reaches inside (inner) and outside (outer) the axis line: position 0
    ''' outside, 1 inside, any other across, as the tick-mark dialog's preview draws it.
    ''' </summary>
    Private Sub TickExtent(ByRef tick As ChartModel.TickmarkStructure, ByRef inner As Integer, ByRef outer As Integer)
        If tick.Active = 0 Then inner = 0 : outer = 4 : Exit Sub
        Select Case tick.Position
            Case 0 : inner = 0 : outer = tick.Length
            Case 1 : inner = tick.Length : outer = 0
            Case Else : inner = tick.Length \ 2 : outer = tick.Length - tick.Length \ 2
        End Select
    End Sub

    Private Function TickPen(ByRef tick As ChartModel.TickmarkStructure) As Pen
        If tick.Active = 0 Then Return New Pen(Color.Black)
        Return New Pen(tick.TickFill.SolidColor, Math.Max(1, tick.Width))
    End Function

    ''' <summary>The pen of boundary group (1 to 4): its line's first group when set up, else the plain pen.</summary>
    Private Function BoundaryPen(ByVal lines() As ChartModel.LineType, ByVal group As Integer, ByVal plain As Color) As Pen
        If group >= 1 AndAlso group <= lines.Length Then
            Dim lg As ChartModel.LineGroupsStructure = lines(group - 1).Line
            If lg.Active <> 0 AndAlso lg.Group IsNot Nothing AndAlso lg.Group.Length > 0 Then
                Return New Pen(lg.Group(0).Fill.SolidColor, Math.Max(1, lg.Group(0).Style.Width))
            End If
        End If
        Return New Pen(plain, 2.0F)
    End Function

#End Region

#Region "Short names of the design records"

    Partial Public Structure LookType
        ' The solver files reach the four spending records by their short names, in declaration
        ' order: BE efficacy, BH harm, BFE futility against efficacy, BFH futility against harm.
        Public Property BE As SpendingFnType
            Get
                Return BoundaryEfficacySpending
            End Get
            Set(value As SpendingFnType)
                BoundaryEfficacySpending = value
            End Set
        End Property

        Public Property BH As SpendingFnType
            Get
                Return BoundaryHarmSpending
            End Get
            Set(value As SpendingFnType)
                BoundaryHarmSpending = value
            End Set
        End Property

        Public Property BFE As SpendingFnType
            Get
                Return BoundaryFutilityEfficacySpending
            End Get
            Set(value As SpendingFnType)
                BoundaryFutilityEfficacySpending = value
            End Set
        End Property

        Public Property BFH As SpendingFnType
            Get
                Return BoundaryFutilityHarmSpending
            End Get
            Set(value As SpendingFnType)
                BoundaryFutilityHarmSpending = value
            End Set
        End Property

    End Structure

    Partial Structure PowerSpendType
        ' Short names the solver files use: the effective bounds and the stopping probabilities
        ' (PD sits before PD_Beta, QPos and QNeg in the argument lists, as ProbabilityDensity does
        ' in the declaration).
        Public Property EffBndLow As Double()
            Get
                Return EffectiveBoundLow
            End Get
            Set(value As Double())
                EffectiveBoundLow = value
            End Set
        End Property

        Public Property EffBndUp As Double()
            Get
                Return EffectiveBoundUp
            End Get
            Set(value As Double())
                EffectiveBoundUp = value
            End Set
        End Property

        Public Property PD As Double()
            Get
                Return ProbabilityDensity
            End Get
            Set(value As Double())
                ProbabilityDensity = value
            End Set
        End Property

    End Structure

#End Region

    Partial Structure GSPlotType

        ''' <summary>
        ''' The reader of a short (older) settings line, which holds no plot settings of its own:
        ''' the structure keeps the values it has, and the group-sequential parameters take the
        ''' plot's subtype as their plot type. A structure not set up yet (no axes: a window opened
        ''' without plot settings) gets the starting values the full read starts from.
        ''' </summary>
        Private Sub GSPlotSubString_R(ByVal subType As Integer, ByRef GSPT As ChartRenderer.SPL_GSType)
            GSPT.GSPlotType = subType
            If Axis Is Nothing Then ResetToStartingValues()
        End Sub

        ''' <summary>
        ''' The starting values the full read (LoadFields) begins from: the four axes, two entries
        ''' each of GridLine1 and GridLine2, the legend's margins, the titles and the data arrays.
        ''' </summary>
        Private Sub ResetToStartingValues()
            ChartRenderer.ResetAxisParams(3, Axis)
            ReDim GridLine1(1)
            ReDim GridLine2(1)
            Legend.InitMargins()
            Labs.ResetTitles()
            PD.AllocateArrays()
            Meta.AllocateArrays()
        End Sub

    End Structure

End Module
