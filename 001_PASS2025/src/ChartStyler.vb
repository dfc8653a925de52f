' Builds the styling and layout data behind the program's charts and applies it to Nevron chart
' objects. Default builders such as PopulateSymbols, ApplySymbolStyle, ApplyLineFormat and
' ApplyTextLineLayout fill the program's ChartModel structures. Converters such as SetStrokeStyle,
' SetTextStyle, ApplyLegendLayout and ApplyChartWalls turn those structures into Nevron styles,
' and ToPoints, ToSizeL and ToMargins handle unit conversion. RebuildLegendPanels and
' FitChartToContent assemble the label panels, legend and chart into the control and then size it.
' BuildPlotData walks every combination of the non-axis parameters, collects the matching
' observations into plot rows and hands each set to a 2D or 3D plotting path. The 3D structures
' serialize to and from delimited strings in a fixed field order.
Imports System.Drawing.Drawing2D
Imports Nevron.Chart
Imports Nevron.Chart.WinForm
Imports Nevron.GraphicsCore

Partial Module ChartStyler

    ''<summary>
    ''  Loads the symbol images into the drop down window of a split button
    ''</summary>
    Public Sub InitSplitButton(ByRef Button As GALVITRO2.SplitButton)
        ' LastSymbol caps the loop below, so only symbols up to GlobalState.Symbols.FirstCount get
        ' an image; the drop-down window must hold at least that many button slots.
        Dim LastSymbol As Integer
        Dim i As Integer
        ' The button is configured before its drop-down window is laid out, because the drawing
        ' loop below writes into Button.DDWT, which this setup prepares.
        ButtonImages.ConfigureSplitButton(Button)
        ' Every layout argument is a fixed table constant or table string, so all split buttons
        ' share one window geometry; only the three StringTable entries differ from the drop-down
        ' button version.
        ButtonImages.SetupDropDownWindow(Button.DDWT, ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(4), StringTable.GetString(1989252), StringTable.GetString(1989313), StringTable.GetString(1989458), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), ConstantTable2.ConstantHashValue(0), CType(ConstantTable2.ConstantHashValue(1), FontStyle), CType(ConstantTable2.ConstantHashValue(1), FontStyle))
        ' The symbol images come from GlobalState.Symbols.SymbolsC as it stands when this runs, so
        ' any entries that PopulateSymbols has not yet filled are drawn from whatever they hold.
        LastSymbol = GlobalState.Symbols.FirstCount
        For i = ConstantTable2.ConstantHashValue(1) To LastSymbol Step ConstantTable2.ConstantHashValue(1)
            ' Symbol i is drawn into the image of button i, so the button index and the SymbolsC
            ' index stay the same. Clicking button i therefore refers to global symbol i.
            PlotDrawingHelpers.DrawSymbolByIndex(ConstantTable2.ConstantHashValue(0), GlobalState.Symbols.SymbolsC(i), Button.DDWT.B(i).Image)
        Next i
    End Sub

    ''<summary>
    ''  Loads the symbol images into the drop down window of a drop down button
    ''</summary>
    Public Sub InitDropDownButton(ByRef Button As GALVITRO2.DropDownButton)
        ' Same flow as InitSplitButton, but for a drop-down button: configure the button, lay out
        ' its window, then draw one image for each symbol index up to FirstCount.
        Dim LastSymbol As Integer
        Dim i As Integer
        ButtonImages.ConfigureDropDownButton(Button)
        ' Shares the window geometry constants with the split-button setup; only the three
        ' StringTable entries passed here differ.
        ButtonImages.SetupDropDownWindow(Button.DDWT, ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(4), StringTable.GetString(1989505), StringTable.GetString(1989580), StringTable.GetString(2007175), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), ConstantTable2.ConstantHashValue(0), CType(ConstantTable2.ConstantHashValue(1), FontStyle), CType(ConstantTable2.ConstantHashValue(1), FontStyle))
        LastSymbol = GlobalState.Symbols.FirstCount
        For i = ConstantTable2.ConstantHashValue(1) To LastSymbol Step ConstantTable2.ConstantHashValue(1)
            ' Image i again mirrors GlobalState.Symbols.SymbolsC(i), keeping the button order
            ' identical to the global symbol order.
            PlotDrawingHelpers.DrawSymbolByIndex(ConstantTable2.ConstantHashValue(0), GlobalState.Symbols.SymbolsC(i), Button.DDWT.B(i).Image)
        Next i
    End Sub

    ''<summary>
    ''  Fills the global symbol set with every shape and color combination
    ''</summary>
    Public Sub PopulateSymbols()
        ' Offset marks where the current shape's block begins inside SymbolsC, and each block is
        ' ConstantHashValue(107) entries apart.
        Dim Offset As Integer
        ' Row indexes GlobalState.SymbolShapeCodes.X. The Do loop runs its body before it tests
        ' Row, so at least one shape block is always written.
        Dim Row As Integer = ConstantTable2.ConstantHashValue(1)
        With GlobalState.Symbols
            Do
                ' Row selects the shape code, and every one of the 30 calls below gives that same
                ' shape a different fill and border color pair.
                Dim Shape As Integer = GlobalState.SymbolShapeCodes.X(Row)
                ' With Row starting at ConstantHashValue(1), the first block starts at Offset zero
                ' times the stride. Each later row moves the block forward by one stride of
                ' ConstantHashValue(107).
                Offset = ConstantTable2.ConstantHashValue(107) * (Row - ConstantTable2.ConstantHashValue(1))
                ' Each call writes one slot at Offset plus a table-constant position. The position
                ' order inside the block differs from the call order, so the color assigned to a
                ' slot depends on the constant added here, not on the line's place in the list.
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), -1, ConstantTable2.ConstantHashValue(3490), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(1)))
                ' The argument order is shape, fill ARGB, border ARGB, target slot;
                ' ApplySymbolStyleArgb swaps the two colors into ApplySymbolStyle's
                ' border-then-fill order.
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3483), ConstantTable2.ConstantHashValue(3462), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(2)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3471), ConstantTable2.ConstantHashValue(3463), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(12)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3472), ConstantTable2.ConstantHashValue(3464), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(7)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3473), ConstantTable2.ConstantHashValue(3479), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(15)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3474), ConstantTable2.ConstantHashValue(3466), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(8)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3484), ConstantTable2.ConstantHashValue(3467), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(6)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3475), ConstantTable2.ConstantHashValue(3468), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(24)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3476), ConstantTable2.ConstantHashValue(3469), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(25)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3485), ConstantTable2.ConstantHashValue(3470), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(4)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3486), ConstantTable2.ConstantHashValue(3483), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(3)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3487), ConstantTable2.ConstantHashValue(3462), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(31)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3463), ConstantTable2.ConstantHashValue(3477), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(48)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3464), ConstantTable2.ConstantHashValue(3478), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(18)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(3479), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(67)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3466), ConstantTable2.ConstantHashValue(3480), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(26)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3467), ConstantTable2.ConstantHashValue(3488), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(68)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3468), ConstantTable2.ConstantHashValue(3481), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(64)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3469), ConstantTable2.ConstantHashValue(3482), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(121)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3470), ConstantTable2.ConstantHashValue(3489), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(65)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3490), ConstantTable2.ConstantHashValue(3487), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(41)))
                ' Here the fill and border constants are the same, so this slot's symbol has a
                ' border matching its fill.
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3462), ConstantTable2.ConstantHashValue(3462), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(120)))
                ' From here to the end of the block, every border uses ConstantHashValue(3462) and
                ' only the fill color varies.
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3477), ConstantTable2.ConstantHashValue(3462), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(86)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3478), ConstantTable2.ConstantHashValue(3462), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(87)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3479), ConstantTable2.ConstantHashValue(3462), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(88)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3480), ConstantTable2.ConstantHashValue(3462), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(66)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3488), ConstantTable2.ConstantHashValue(3462), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(458)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3481), ConstantTable2.ConstantHashValue(3462), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(30)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3482), ConstantTable2.ConstantHashValue(3462), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(102)))
                ApplySymbolStyleArgb(CType(Shape, PASS_2025.Enums._SymbolShapes), ConstantTable2.ConstantHashValue(3489), ConstantTable2.ConstantHashValue(3462), .SymbolsC(Offset + ConstantTable2.ConstantHashValue(107)))
                ' Advances to the next shape. The loop stops once Row passes ConstantHashValue(7),
                ' so the shape-code table must hold at least that many rows.
                Row = Row + ConstantTable2.ConstantHashValue(1)
            Loop While Row <= ConstantTable2.ConstantHashValue(7)
        End With
    End Sub

    ''<summary>
    ''  Fills in a symbol structure with the shape and colors given
    ''</summary>
    Public Sub ApplySymbolStyle(Shape As PASS_2025.Enums._SymbolShapes, BorderColor As Color, FillColor As Color, ByRef Symbol As ChartModel.SymbolStructure)
        ' Resets the structure completely, so any previous content of the ByRef Symbol, such as
        ' text or transparency, is overwritten rather than merged.
        Symbol.Version = ConstantTable2.ConstantHashValue(0)
        ' The shape enum is stored as its integer value; ApplyPointSeriesStyle later casts it back
        ' when building a Nevron point shape.
        Symbol.Shape.Value = CInt(Shape)
        ' A font name is stored even though Text is cleared on the next line. The shape is drawn
        ' from Value, not from a text glyph.
        Symbol.Shape.FontName = StringTable.GetString(2012213)
        Symbol.Shape.Text = ""
        Symbol.FontSize = CDec(ConstantTable2.ConstantHashValue(4))
        ' ApplyPointSeriesStyle divides PcntSize by this same ConstantSingleValue(9), so a symbol
        ' built here gets a relative size factor of exactly one there.
        Symbol.PcntSize = ConstantTable2.ConstantSingleValue(9)
        ' The radius is taken from the shared GlobalState.SymbolRadius at call time, so changing
        ' that global afterwards does not update symbols already built.
        Symbol.Radius = GlobalState.SymbolRadius
        Symbol.BorderColor = BorderColor
        Symbol.BorderColorTransparency = ConstantTable2.ConstantHashValue(0)
        Symbol.BorderWidth = ConstantTable2.ConstantSingleValue(0)
        ' The fill is filled through ButtonImages.FillFillDefaults with FillColor. Later readers,
        ' such as ApplyPointSeriesStyle, take the color back from Fill.SolidColor.
        ButtonImages.FillFillDefaults(Symbol.Fill, FillColor)
        Symbol.FillTransparency = ConstantTable2.ConstantHashValue(0)
    End Sub

    ''' <summary>
    ''' Adapter for ARGB integers. Note that the fill value comes before the border value here,
    ''' while ApplySymbolStyle takes the border color first.
    ''' </summary>
    Public Sub ApplySymbolStyleArgb(Shape As PASS_2025.Enums._SymbolShapes, FillArgb As Integer, BorderArgb As Integer, ByRef Symbol As ChartModel.SymbolStructure)
        ' Color.FromArgb(Integer) reads each argument as a packed alpha-red-green-blue value, so
        ' the alpha byte inside the integer is kept.
        ApplySymbolStyle(Shape, Color.FromArgb(BorderArgb), Color.FromArgb(FillArgb), Symbol)
    End Sub

    ''<summary>
    ''  Fills in a line format with the arrows, pattern, width and color given
    ''</summary>
    Public Sub ApplyLineFormat(BeginArrow As Integer, EndArrow As Integer, Pattern As Integer, Width As Integer, Color As Color, ByRef LineFormat As ChartModel.LineFormatStructure)
        ' Resets the version and each style field below, so the ByRef LineFormat is rebuilt from
        ' the arguments rather than partly preserved.
        LineFormat.Version = ConstantTable2.ConstantHashValue(0)
        With LineFormat.Style
            .BeginArrow = BeginArrow
            .EndArrow = EndArrow
            ' PatternChoice is the code that SetStrokeFromLineFormat later passes to
            ' ToLinePattern, so it must be one of the codes that function maps, or it falls back
            ' to its default pattern.
            .Pattern.PatternChoice = Pattern
            ' The space and dash lengths are fixed for every line format built here, whatever
            ' pattern is chosen.
            .Pattern.Space1 = ConstantTable2.ConstantHashValue(2)
            .Pattern.Dash1 = ConstantTable2.ConstantHashValue(2)
            ' Width passes through NumericHelpers.MaxIntValue with ConstantHashValue(1) instead of
            ' being stored as given.
            .Width = NumericHelpers.MaxIntValue(Width, ConstantTable2.ConstantHashValue(1))
        End With
        LineFormat.Transparency = ConstantTable2.ConstantHashValue(0)
        ' The line color is kept in Fill.SolidColor; SetStrokeFromLineFormat reads it from there
        ' when it builds the Nevron stroke.
        ButtonImages.FillFillDefaults(LineFormat.Fill, Color)
    End Sub

    ''<summary>
    ''  Fills in the layout of a text line and its margins from the size code
    ''</summary>
    Friend Sub ApplyTextLineLayout(SizeCode As Integer, ByRef TextLine As ChartModel.TextLineStructure, Optional LayoutType As Integer = 0, Optional HortAlign As PASS_2025.Enums._Justification = PASS_2025.Enums._Justification.Center, Optional VertAlign As PASS_2025.Enums._Justification = PASS_2025.Enums._Justification.Center)
        ' Only the slot for the text line's current LayType is written in each per-layout array
        ' below; the other layout slots keep whatever they held.
        TextLine.Version = ConstantTable2.ConstantHashValue(1)
        ' Rotation is reset for the active layout. SetLabelAngle and MeasureTextLine read it from
        ' the same LayType slot.
        TextLine.Rotation(TextLine.LayType) = ConstantTable2.ConstantHashValue(0)
        TextLine.LayoutType = LayoutType
        TextLine.HortAlign(TextLine.LayType) = CInt(HortAlign)
        TextLine.VertAlign(TextLine.LayType) = CInt(VertAlign)
        TextLine.ShiftH(TextLine.LayType) = ConstantTable2.ConstantHashValue(0)
        TextLine.ShiftV(TextLine.LayType) = ConstantTable2.ConstantHashValue(0)
        ' The locations are stored as text, so the numeric table constant is converted with CStr.
        TextLine.LocationH(TextLine.LayType) = CStr(ConstantTable2.ConstantHashValue(0))
        TextLine.LocationV(TextLine.LayType) = CStr(ConstantTable2.ConstantHashValue(0))
        ' AutoFlip is always reset here; SetLabelAngle later turns it into the Nevron label-angle
        ' flag.
        TextLine.AutoFlip = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._YesNo)
        ' SizeCode picks the vertical margins. Codes 0 and 7 give the widest margins, 1 to 3 a
        ' middle value and 4 to 6 the smallest. Any other code leaves the existing margins of the
        ' current layout untouched.
        Select Case SizeCode
            Case 0
                ' MarginAbove also serves as the label offset in ApplyScaleLabelStyle and as the
                ' height in MeasureTextLine, so these margins change more than the spacing.
                TextLine.MarginAbove(TextLine.LayType) = ConstantTable2.ConstantHashValue(15)
                TextLine.MarginBelow(TextLine.LayType) = ConstantTable2.ConstantHashValue(15)
            Case 1, 2, 3
                TextLine.MarginAbove(TextLine.LayType) = ConstantTable2.ConstantHashValue(8)
                TextLine.MarginBelow(TextLine.LayType) = ConstantTable2.ConstantHashValue(8)
            Case 4, 5, 6
                TextLine.MarginAbove(TextLine.LayType) = ConstantTable2.ConstantHashValue(2)
                TextLine.MarginBelow(TextLine.LayType) = ConstantTable2.ConstantHashValue(2)
            Case 7
                TextLine.MarginAbove(TextLine.LayType) = ConstantTable2.ConstantHashValue(15)
                TextLine.MarginBelow(TextLine.LayType) = ConstantTable2.ConstantHashValue(15)
        End Select
    End Sub

    ''<summary>
    ''  Fills in the text, font and color of a text line
    ''</summary>
    Friend Sub ApplyTextLine(Active As PASS_2025.Enums._YesNo, FontSize As Integer, Text As String, ByRef TextLine As ChartModel.TextLineStructure)
        ' The YesNo enum is stored as its integer value; MeasureTextLine treats any nonzero Active
        ' as a line to draw.
        TextLine.Active = CInt(Active)
        TextLine.Text = Text
        ' The transparency set here feeds SetTextStyle, which passes it to SetFillColor as a
        ' percentage.
        TextLine.Transparency = ConstantTable2.ConstantHashValue(0)
        With TextLine.Font
            .Bold = ConstantTable2.ConstantHashValue(0)
            .Italics = ConstantTable2.ConstantHashValue(0)
            .Underline = ConstantTable2.ConstantHashValue(0)
            .FontName = StringTable.GetString(2012592)
            .Size = FontSize
        End With
        ' The color is a packed ARGB integer; SetTextStyle decodes it with Color.FromArgb. Every
        ' text line built here gets the same color regardless of the arguments.
        TextLine.Color = ConstantTable2.ConstantHashValue(3462)
    End Sub

    ''<summary>
    ''  Fills in a tick mark structure
    ''</summary>
    Friend Sub ApplyTickmark(Active As Integer, TickType As Integer, Width As Integer, Length As Integer, Position As Integer, Color As Color, ByRef Tick As ChartModel.TickmarkStructure)
        ' Only Active, Width, Length, Position and the fill color are written. The TickType
        ' argument is not stored.
        Tick.Active = Active
        Tick.Width = Width
        Tick.Length = Length
        ' Position decides which tick sides are drawn: ApplyAxisTickStyles hides the outer tick
        ' when Position equals ConstantHashValue(1) and the inner tick when it equals
        ' ConstantHashValue(0).
        Tick.Position = Position
        ' The tick color lives in TickFill.SolidColor. ApplyAxisTickStyles reads it only when the
        ' tick's AxisFill selects its own color over the axis line color.
        ButtonImages.FillFillDefaults(Tick.TickFill, Color)
    End Sub

    ''' <summary>
    ''' Shorthand that forwards to ApplyTickmark with ConstantHashValue(12) as the tick type.
    ''' </summary>
    Friend Sub ApplyTickmarkSimple(Active As Integer, Width As Integer, Length As Integer, Position As Integer, Color As Color, ByRef Tick As ChartModel.TickmarkStructure)
        ApplyTickmark(Active, ConstantTable2.ConstantHashValue(12), Width, Length, Position, Color, Tick)
    End Sub

    ''<summary>
    ''  Fills in the default grid line parameters
    ''</summary>
    Friend Sub ApplyGridParams(GridType As Integer, ByRef Grid As ChartModel.GridParmsType)
        ' The grid starts inactive whatever GridType is; ApplyScaleGridStyle turns Active into the
        ' wall visibility flags.
        Grid.Active = ConstantTable2.ConstantHashValue(0)
        ' The two grid types differ only in the second FillLineGroupDefault argument. Any other
        ' GridType leaves Grid.Line and Grid.LineAddEnds as they were.
        Select Case GridType
            Case 0
                ' The line group is built light gray with the table-constant style values, and it
                ' becomes the grid stroke in ApplyScaleGridStyle.
                ButtonImages.FillLineGroupDefault(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), Color.LightGray, Grid.Line)
                ButtonImages.SetLineAddEnds(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), Grid.LineAddEnds)
            Case ConstantTable2.ConstantHashValue(1)
                ButtonImages.FillLineGroupDefault(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), Color.LightGray, Grid.Line)
                ButtonImages.SetLineAddEnds(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), Grid.LineAddEnds)
        End Select
    End Sub

    ''<summary>
    ''  Converts a value into its relative position between the low and high limits
    ''</summary>
    Public Function NormalizeGradientPosition(Value As Double, ByRef Low As Double, ByRef High As Double) As Double
        ' Result is the position of Value inside the Low to High range as a fraction. For example,
        ' Value 3 with Low 2 and High 6 gives (3-2)/(6-2) = 0.25.
        Dim Result As Double
        ' A value below the range gets the fixed fallback ConstantKeyValue(240), not a clamped end
        ' value.
        If Value < Low Then
            Result = ConstantTable2.ConstantKeyValue(240)
        ElseIf Value > High Then
            ' A value above the range gets the same fallback as one below it, so callers cannot
            ' tell which side it fell on.
            Result = ConstantTable2.ConstantKeyValue(240)
        ElseIf High > Low Then
            ' The High > Low test guards the division. An empty or reversed range (High <= Low)
            ' reaches the Else branch and also returns the fallback, never a division by zero.
            Result = (Value - Low) / (High - Low)
        Else
            Result = ConstantTable2.ConstantKeyValue(240)
        End If
        Return Result
    End Function

    ''<summary>
    ''  Returns the color of the gradient at the position given
    ''</summary>
    Public Function SampleGradientColor(Gradient As ChartModel.GradientStructure, ByRef Position As Double) As Color
        ' Samples a gradient by building a sorted ColorBlend through BuildColorBlend, clamping
        ' Position, then interpolating linearly between the two stops around it.
        Dim Result As Color
        Dim i As Integer
        Dim Upper As Integer
        Dim Lower As Integer
        Dim Last As Integer
        Dim Ratio As Double
        ' The blend holds N + ConstantHashValue(2) slots. BuildColorBlend uses the two extra ones
        ' for the padded first and last stops around the gradient's own N stops.
        Dim Blend As New ColorBlend(Gradient.N + ConstantTable2.ConstantHashValue(2))
        BuildColorBlend(Blend, Gradient)
        ' Position is clamped between ConstantKeyValue(5) and ConstantKeyValue(0). Because it is
        ' ByRef, the clamped value is also written back to the caller.
        If Position < ConstantTable2.ConstantKeyValue(5) Then Position = ConstantTable2.ConstantKeyValue(5)
        If Position > ConstantTable2.ConstantKeyValue(0) Then Position = ConstantTable2.ConstantKeyValue(0)
        ' Last indexes the padded end stop, the slot after the gradient's own N stops.
        Last = Gradient.N + ConstantTable2.ConstantHashValue(1)
        ' A position exactly at either end skips the search and returns the padded end color.
        If Position = ConstantTable2.ConstantKeyValue(5) Then
            Result = Blend.Colors(ConstantTable2.ConstantHashValue(0))
        ElseIf Position = ConstantTable2.ConstantKeyValue(0) Then
            Result = Blend.Colors(Last)
        Else
            ' Finds the first stop whose position is at or beyond Position. Upper is that stop and
            ' Lower the one before it, relying on BuildColorBlend having sorted the positions.
            For i = ConstantTable2.ConstantHashValue(1) To Last Step ConstantTable2.ConstantHashValue(1)
                If Position <= Blend.Positions(i) Then
                    Upper = i
                    Exit For
                End If
            Next i
            Lower = Upper - ConstantTable2.ConstantHashValue(1)
            ' Two stops at the same position would make the ratio below divide by zero, so the
            ' upper stop's color is returned as it is.
            If Blend.Positions(Lower) = Blend.Positions(Upper) Then
                Result = Blend.Colors(Upper)
            Else
                ' Example: stops at 0.2 red (255,0,0) and 0.6 blue (0,0,255) with Position 0.4
                ' give Ratio (0.4-0.2)/(0.6-0.2) = 0.5. BlendColors then yields about (128,0,128),
                ' since CInt rounds 127.5 to the even 128.
                Ratio = (Position - Blend.Positions(Lower)) / (Blend.Positions(Upper) - Blend.Positions(Lower))
                Result = BlendColors(Blend.Colors(Lower), Blend.Colors(Upper), Ratio)
            End If
        End If
        Return Result
    End Function

    ''<summary>
    ''  Fills a color blend with the gradient colors sorted by position
    ''</summary>
    Public Sub BuildColorBlend(ByRef Blend As ColorBlend, ByRef Gradient As ChartModel.GradientStructure)
        ' Fills Blend in place and needs Blend to have at least N + ConstantHashValue(2) slots,
        ' which SampleGradientColor allocates.
        Dim i As Integer
        ' Order is filled by GradientSorter.SortIndices, and entry i then names the gradient stop
        ' that belongs in sorted place i.
        Dim Order() As Integer = Nothing
        ' Positions are copied into a separate Single array so the sort works on a copy and leaves
        ' the gradient's own arrays unchanged.
        Dim Positions(Gradient.N + ConstantTable2.ConstantHashValue(1) - 1) As Single
        For i = ConstantTable2.ConstantHashValue(1) To Gradient.N Step ConstantTable2.ConstantHashValue(1)
            Positions(i) = Gradient.Position(i)
        Next i
        ' After the sort, the stops are taken in Order sequence, so the blend is ordered by
        ' position even when the gradient's stops were entered out of order.
        GradientSorter.SortIndices(Gradient.N, Positions, Order)
        For i = ConstantTable2.ConstantHashValue(1) To Gradient.N Step ConstantTable2.ConstantHashValue(1)
            ' Color and position are both read through the same Order index, which keeps each
            ' color paired with its own position after sorting.
            Blend.Colors(i) = Gradient.Color(Order(i))
            Blend.Positions(i) = Gradient.Position(Order(i))
        Next i
        ' The first sorted color is copied into slot 0 and the last into slot N+1. The gradient is
        ' therefore flat before its first stop and after its last one.
        Blend.Colors(ConstantTable2.ConstantHashValue(0)) = Gradient.Color(Order(ConstantTable2.ConstantHashValue(1)))
        Blend.Colors(Gradient.N + ConstantTable2.ConstantHashValue(1)) = Gradient.Color(Order(Gradient.N))
        ' The padded end positions are fixed constants, so the blend always spans the full range
        ' however far in the real stops lie.
        Blend.Positions(Gradient.N + ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantSingleValue(0)
        Blend.Positions(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantSingleValue(15)
    End Sub

    ''<summary>
    ''  Mixes two colors by the fraction given
    ''</summary>
    Public Function BlendColors(FromColor As Color, ToColor As Color, Fraction As Double) As Color
        ' Each channel is computed as From + (To - From) * Fraction. Fraction 0 gives FromColor
        ' and Fraction 1 gives ToColor.
        Dim Result As Color
        Try
            ' Each channel is capped at ConstantKeyValue(270) before conversion; the arithmetic is
            ' done in Double so the channel difference can be negative without wrapping.
            Dim Red As Integer = CInt(Math.Min(FromColor.R + (CDbl(ToColor.R) - CDbl(FromColor.R)) * Fraction, ConstantTable2.ConstantKeyValue(270)))
            Dim Green As Integer = CInt(Math.Min(FromColor.G + (CDbl(ToColor.G) - CDbl(FromColor.G)) * Fraction, ConstantTable2.ConstantKeyValue(270)))
            Dim Blue As Integer = CInt(Math.Min(FromColor.B + (CDbl(ToColor.B) - CDbl(FromColor.B)) * Fraction, ConstantTable2.ConstantKeyValue(270)))
            ' Color.FromArgb with three arguments makes an opaque color, so any alpha in the two
            ' inputs is dropped. CByte throws on values outside the byte range.
            Result = Color.FromArgb(CByte(Red), CByte(Green), CByte(Blue))
        Catch ex As Exception
            ' Any failure in the conversions above, such as a negative channel from a Fraction
            ' below zero, returns FromColor unchanged instead of raising.
            Result = FromColor
        End Try
        Return Result
    End Function

    ''<summary>
    ''  Creates a ruler style from a line group
    ''</summary>
    Public Sub BuildRulerStyle(LineGroup As ChartModel.LineGroupsStructure, ByRef Ruler As NRulerStyle)
        ' Builds a Nevron ruler style from the currently selected line in the group (index Grp):
        ' shape, fill, stroke and width.
        Dim FillColor As Color
        Dim Fill As NColorFillStyle
        Dim Stroke As NStrokeStyle = Nothing
        Dim Shape As ScaleLevelShape
        Dim Width As NLength
        ' An active group gets the ConstantHashValue(1) level shape and an inactive one gets
        ' ConstantHashValue(0).
        Shape = CType(If(LineGroup.Active <> 0, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0)), ScaleLevelShape)
        ' Alpha comes from the group's transparency percentage through
        ' PlotDrawingHelpers.TransparencyToAlpha, while the RGB comes from the group's solid fill
        ' color.
        FillColor = Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(LineGroup.Group(LineGroup.Grp).Transparency), LineGroup.Group(LineGroup.Grp).Fill.SolidColor)
        Fill = New NColorFillStyle(FillColor)
        ' The stroke is built from the same selected line format, so it shares that line's color,
        ' transparency, width and pattern.
        SetStrokeFromLineFormat(LineGroup.Group(LineGroup.Grp), Stroke)
        ' The width is taken from the line style only when the group is active; otherwise the
        ' fixed ConstantSingleValue(0) is converted to points instead.
        Width = ToPoints(If(LineGroup.Active <> 0, LineGroup.Group(LineGroup.Grp).Style.Width, ConstantTable2.ConstantSingleValue(0)))
        Ruler = New NRulerStyle(Shape, Fill, Stroke, Width)
    End Sub

    ''<summary>
    ''  Formats the outer and inner tick styles of an axis
    ''</summary>
    Public Sub ApplyAxisTickStyles(TickType As Integer, Axis As ChartModel.AxisParmsType, ByRef OuterStyle As NScaleTickStyle, ByRef InnerStyle As NScaleTickStyle)
        ' TickType picks the major or minor tick of the axis. Both Nevron styles, outer and inner,
        ' are set from that one tick.
        Dim TickColor As Color
        Dim Tick As ChartModel.TickmarkStructure
        ' A TickType other than the two handled values leaves Tick at its default structure value.
        Select Case TickType
            Case 0
                Tick = Axis.TickMajor
            Case ConstantTable2.ConstantHashValue(1)
                Tick = Axis.TickMinor
        End Select
        ' AxisFill decides the tick color: one value reuses the axis line's selected color and
        ' transparency, the other uses the tick's own fill and transparency.
        Select Case Tick.AxisFill
            Case 0
                TickColor = Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(Axis.Line.Group(Axis.Line.Grp).Transparency), Axis.Line.Group(Axis.Line.Grp).Fill.SolidColor)
            Case ConstantTable2.ConstantHashValue(1)
                TickColor = Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(Tick.Transparency), Tick.TickFill.SolidColor)
        End Select
        ' The outer tick shows only when the tick is active and its Position is not
        ' ConstantHashValue(1); Position ConstantHashValue(0) therefore means outer only.
        OuterStyle.Visible = Tick.Active <> ConstantTable2.ConstantHashValue(0) And Tick.Position <> ConstantTable2.ConstantHashValue(1)
        OuterStyle.Length = New NLength(Tick.Length)
        ' Both styles get a fresh stroke with pattern code ConstantHashValue(1), so ticks are
        ' always drawn with that pattern whatever the axis line uses.
        SetStrokeStyle(TickColor, Tick.Transparency, Tick.Width, ConstantTable2.ConstantHashValue(1), OuterStyle.LineStyle)
        ' The inner tick shows when active and Position is not ConstantHashValue(0). Any Position
        ' other than these two values shows both sides.
        InnerStyle.Visible = Tick.Active <> ConstantTable2.ConstantHashValue(0) And Tick.Position <> ConstantTable2.ConstantHashValue(0)
        InnerStyle.Length = New NLength(Tick.Length)
        SetStrokeStyle(TickColor, Tick.Transparency, Tick.Width, ConstantTable2.ConstantHashValue(1), InnerStyle.LineStyle)
    End Sub

    ''<summary>
    ''  Formats the labels of an axis scale
    ''</summary>
    Public Sub ApplyScaleLabelStyle(TextLine As ChartModel.TextLineStructure, ByRef LabelStyle As NScaleLabelStyle)
        ' The font and fill come from SetTextStyle and the angle from SetLabelAngle; the alignment
        ' and offset below come from the current layout slot of the text line.
        SetTextStyle(TextLine, LabelStyle.TextStyle)
        SetLabelAngle(TextLine, LabelStyle.Angle)
        ' Horizontal alignment codes 0, 1 and 2 each map to a ContentAlignment constant. Other
        ' codes leave the label style's current alignment.
        Select Case TextLine.HortAlign(TextLine.LayType)
            Case 0
                LabelStyle.ContentAlignment = CType(ConstantTable2.ConstantHashValue(778), ContentAlignment)
            Case 1
                LabelStyle.ContentAlignment = CType(ConstantTable2.ConstantHashValue(112), ContentAlignment)
            Case 2
                LabelStyle.ContentAlignment = CType(ConstantTable2.ConstantHashValue(2), ContentAlignment)
        End Select
        ' The label offset reuses MarginAbove of the current layout, which ApplyTextLineLayout
        ' sets from the size code.
        LabelStyle.Offset = New NLength(TextLine.MarginAbove(TextLine.LayType))
    End Sub

    ''<summary>
    ''  Formats the grid lines of an axis scale and the walls they are shown on
    ''</summary>
    Public Sub ApplyScaleGridStyle(GridType As Integer, Grid As ChartModel.GridParmsType, ByRef GridStyle As NScaleGridStyle)
        ' One visibility flag is applied to every wall listed for the grid type, so a grid is
        ' shown or hidden on all of its walls together.
        Dim Visible As Boolean = Grid.Active <> ConstantTable2.ConstantHashValue(0)
        ' The grid stroke comes from the currently selected line of the grid's line group.
        SetStrokeFromLineFormat(Grid.Line.Group(Grid.Line.Grp), GridStyle.LineStyle)
        ' Grid types 0 and 1 share one set of four walls, 2 and 3 share another, and type 4 a
        ' third. Other types set no walls at all.
        Select Case GridType
            Case 0, 1
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(0), ChartWallType), Visible)
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(2), ChartWallType), Visible)
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(1), ChartWallType), Visible)
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(12), ChartWallType), Visible)
            Case 2, 3
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(7), ChartWallType), Visible)
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(1), ChartWallType), Visible)
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(15), ChartWallType), Visible)
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(12), ChartWallType), Visible)
            Case 4
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(7), ChartWallType), Visible)
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(0), ChartWallType), Visible)
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(15), ChartWallType), Visible)
                GridStyle.SetShowAtWall(CType(ConstantTable2.ConstantHashValue(2), ChartWallType), Visible)
        End Select
    End Sub

    ''<summary>
    ''  Formats the symbols of a point series
    ''</summary>
    Public Sub ApplyPointSeriesStyle(Symbol As ChartModel.SymbolStructure, ByRef Series As NPointSeries)
        ' The stored shape integer is cast back to the enum and mapped through ToPointShape;
        ' unmapped shapes fall back to that function's default.
        Series.PointShape = ToPointShape(CType(Symbol.Shape.Value, PASS_2025.Enums._SymbolShapes))
        ' The size is ConstantSingleValue(73) percent of the parent scaled by PcntSize /
        ' ConstantSingleValue(9). A symbol from ApplySymbolStyle, whose PcntSize is that same
        ' divisor, gets exactly ConstantSingleValue(73) percent.
        Series.Size = New NLength(ConstantTable2.ConstantSingleValue(73) * (Symbol.PcntSize / ConstantTable2.ConstantSingleValue(9)), NRelativeUnit.ParentPercentage)
        ' BorderWidth is converted with CInt, so a fractional border width is rounded to whole
        ' pixels.
        SetStrokeStyle(Symbol.BorderColor, Symbol.BorderColorTransparency, CInt(Symbol.BorderWidth), ConstantTable2.ConstantHashValue(1), Series.BorderStyle)
        ' SetFillColor replaces the series fill style with a new instance rather than changing the
        ' existing one.
        SetFillColor(Symbol.Fill.SolidColor, Symbol.FillTransparency, Series.FillStyle)
    End Sub

    ''<summary>
    ''  Formats all the walls of a 3D chart
    ''</summary>
    Public Sub ApplyChartWalls(Show As PASS_2025.Enums._YesNo, Walls() As WallStructure, ByRef Chart As NChart)
        ' Each entry of Walls is paired with a specific chart wall type, and the array index and
        ' the wall type are not the same number. Reordering these calls does not matter, but
        ' changing either index in a pair moves a wall's styling.
        ApplyChartWall(Show, Walls(ConstantTable2.ConstantHashValue(0)), Chart.Wall(CType(ConstantTable2.ConstantHashValue(0), ChartWallType)))
        ApplyChartWall(Show, Walls(ConstantTable2.ConstantHashValue(12)), Chart.Wall(CType(ConstantTable2.ConstantHashValue(15), ChartWallType)))
        ApplyChartWall(Show, Walls(ConstantTable2.ConstantHashValue(7)), Chart.Wall(CType(ConstantTable2.ConstantHashValue(12), ChartWallType)))
        ApplyChartWall(Show, Walls(ConstantTable2.ConstantHashValue(2)), Chart.Wall(CType(ConstantTable2.ConstantHashValue(7), ChartWallType)))
        ApplyChartWall(Show, Walls(ConstantTable2.ConstantHashValue(1)), Chart.Wall(CType(ConstantTable2.ConstantHashValue(2), ChartWallType)))
        ApplyChartWall(Show, Walls(ConstantTable2.ConstantHashValue(15)), Chart.Wall(CType(ConstantTable2.ConstantHashValue(1), ChartWallType)))
    End Sub

    ''<summary>
    ''  Formats one wall of a 3D chart
    ''</summary>
    Public Sub ApplyChartWall(Show As PASS_2025.Enums._YesNo, Wall As WallStructure, ByRef ChartWall As NChartWall)
        ' A wall whose Active is ConstantHashValue(1) gets mode ConstantHashValue(2) when Show is
        ' ConstantHashValue(1) and mode ConstantHashValue(0) otherwise. An inactive wall gets mode
        ' ConstantHashValue(1).
        ChartWall.VisibilityMode = CType(If(CInt(Wall.Active) = ConstantTable2.ConstantHashValue(1), If(CInt(Show) = ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(1)), WallVisibilityMode)
        ' The mode used for inactive walls is the one excluded here, so only active walls receive
        ' a border, fill and thickness; inactive walls keep their previous styling.
        If ChartWall.VisibilityMode <> ConstantTable2.ConstantHashValue(1) Then
            SetStrokeFromLineFormat(Wall.Line.Group(Wall.Line.Grp), ChartWall.BorderStyle)
            SetFillColor(Wall.Fill.SolidColor, Wall.Transparency, ChartWall.FillStyle)
            ' The integer wall thickness is converted to Single for Nevron.
            ChartWall.Width = CSng(Wall.Width)
        End If
    End Sub

    ''<summary>
    ''  Creates the light model of a 3D chart
    ''</summary>
    Public Sub BuildLightModel(Preset As Integer, UseAmbient As PASS_2025.Enums._YesNo, AmbientColor As Color, ByRef LightModel As NLightModel)
        ' Presets 0 to 14 each select one predefined Nevron light model. Any other preset leaves
        ' Predefined at its default enum value.
        Dim Predefined As PredefinedLightModel
        ' A new model is always built, so the ByRef LightModel is replaced rather than changed.
        Dim Model As New NLightModel()
        Select Case Preset
            Case 0
                Predefined = CType(ConstantTable2.ConstantHashValue(0), PredefinedLightModel)
            Case 1
                Predefined = CType(ConstantTable2.ConstantHashValue(48), PredefinedLightModel)
            Case 2
                Predefined = CType(ConstantTable2.ConstantHashValue(18), PredefinedLightModel)
            Case 3
                Predefined = CType(ConstantTable2.ConstantHashValue(1), PredefinedLightModel)
            Case 4
                Predefined = CType(ConstantTable2.ConstantHashValue(2), PredefinedLightModel)
            Case 5
                Predefined = CType(ConstantTable2.ConstantHashValue(12), PredefinedLightModel)
            Case 6
                Predefined = CType(ConstantTable2.ConstantHashValue(7), PredefinedLightModel)
            Case 7
                Predefined = CType(ConstantTable2.ConstantHashValue(15), PredefinedLightModel)
            Case 8
                Predefined = CType(ConstantTable2.ConstantHashValue(8), PredefinedLightModel)
            Case 9
                Predefined = CType(ConstantTable2.ConstantHashValue(6), PredefinedLightModel)
            Case 10
                Predefined = CType(ConstantTable2.ConstantHashValue(24), PredefinedLightModel)
            Case 11
                Predefined = CType(ConstantTable2.ConstantHashValue(25), PredefinedLightModel)
            Case 12
                Predefined = CType(ConstantTable2.ConstantHashValue(4), PredefinedLightModel)
            Case 13
                Predefined = CType(ConstantTable2.ConstantHashValue(3), PredefinedLightModel)
            Case 14
                Predefined = CType(ConstantTable2.ConstantHashValue(31), PredefinedLightModel)
        End Select
        Model.SetPredefinedLightModel(Predefined)
        ' The ambient color overrides the preset only when UseAmbient is ConstantHashValue(1);
        ' otherwise the preset's own ambient light stays.
        If UseAmbient = ConstantTable2.ConstantHashValue(1) Then
            Model.GlobalAmbientLight = AmbientColor
        End If
        LightModel = Model
    End Sub

    ''<summary>
    ''  Wraps a value around into the range from Low to High
    ''</summary>
    Public Sub WrapIntoRange(Low As Single, High As Single, ByRef Value As Double, ByRef Result As Double)
        ' The value is converted to Single, so precision beyond Single is lost. Example: Low 0,
        ' High 360 and Value 730 become 370 and then 10.
        Dim Current As Single = CSng(Value)
        Do
            ' Each pass moves the value by one full span (High - Low) toward the range, so a value
            ' many spans outside needs as many passes.
            If Current > High Then
                Current -= High - Low
            ElseIf Current < Low Then
                Current += High - Low
            Else
                Exit Do
            End If
        Loop
        ' The wrapped value is written both back into Value and into Result, so callers may read
        ' either.
        Value = Current
        Result = Current
    End Sub

    ''<summary>
    ''  Docks, aligns and sizes the legend from the legend settings
    ''</summary>
    Public Sub ApplyLegendLayout(NumEntries As Integer, Legend As ChartModel.LegendType, ByRef ChartLegend As NLegend)
        ' These are the defaults for alignment and dock mode; the Select below overrides them for
        ' every listed position.
        ChartLegend.ContentAlignment = CType(ConstantTable2.ConstantHashValue(2), ContentAlignment)
        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(12), PanelDockMode)
        ' Inside 0 places the legend outside the chart area and lets Position choose the edge,
        ' expand mode and fit alignment. Inside ConstantHashValue(1) handles a smaller set of
        ' positions.
        Select Case Legend.Inside
            Case 0
                ' Positions 0 to 2, 3 to 5, 6 to 8 and 9 to 11 share a dock mode in groups of
                ' three, and the three positions in each group differ only in fit alignment.
                Select Case Legend.Position
                    Case 0
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(15), PanelDockMode)
                        ' The top and bottom groups use expand mode ConstantHashValue(12) and the
                        ' last two groups use ConstantHashValue(2); the EntryDirection block below
                        ' branches on that value.
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(12), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(1), ContentAlignment)
                    Case 1
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(15), PanelDockMode)
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(12), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(2), ContentAlignment)
                    Case 2
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(15), PanelDockMode)
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(12), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(7), ContentAlignment)
                    Case 3
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(0), PanelDockMode)
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(12), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(156), ContentAlignment)
                    Case 4
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(0), PanelDockMode)
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(12), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(778), ContentAlignment)
                    Case 5
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(0), PanelDockMode)
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(12), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(3379), ContentAlignment)
                    Case 6
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(2), PanelDockMode)
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(2), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(2), ContentAlignment)
                    Case 7
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(2), PanelDockMode)
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(2), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(112), ContentAlignment)
                    Case 8
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(2), PanelDockMode)
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(2), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(778), ContentAlignment)
                    Case 9
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(7), PanelDockMode)
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(2), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(2), ContentAlignment)
                    Case 10
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(7), PanelDockMode)
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(2), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(112), ContentAlignment)
                    Case 11
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(7), PanelDockMode)
                        ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(2), LegendExpandMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(778), ContentAlignment)
                End Select
            Case ConstantTable2.ConstantHashValue(1)
                ' Inside the chart, only positions 0 to 5, 7, 10 and 12 are recognized. Any other
                ' position keeps the default dock mode and alignment set above.
                Select Case Legend.Position
                    Case 0
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(15), PanelDockMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(1), ContentAlignment)
                    Case 1
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(15), PanelDockMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(2), ContentAlignment)
                    Case 2
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(15), PanelDockMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(7), ContentAlignment)
                    Case 3
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(0), PanelDockMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(156), ContentAlignment)
                    Case 4
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(0), PanelDockMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(778), ContentAlignment)
                    Case 5
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(0), PanelDockMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(3379), ContentAlignment)
                    Case 7
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(2), PanelDockMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(26), ContentAlignment)
                    Case 10
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(7), PanelDockMode)
                        ChartLegend.FitAlignment = CType(ConstantTable2.ConstantHashValue(92), ContentAlignment)
                    Case 12
                        ' Position 12 places the legend freely: its dock mode and content
                        ' alignment are set, and it gets a Location given as a percentage of the
                        ' parent in both directions.
                        ChartLegend.DockMode = CType(ConstantTable2.ConstantHashValue(12), PanelDockMode)
                        ChartLegend.ContentAlignment = CType(ConstantTable2.ConstantHashValue(112), ContentAlignment)
                        ChartLegend.Location = New NPointL(New NLength(ConstantTable2.ConstantSingleValue(12), NRelativeUnit.ParentPercentage), New NLength(ConstantTable2.ConstantSingleValue(12), NRelativeUnit.ParentPercentage))
                End Select
                ' Every inside legend gets expand mode ConstantHashValue(2), whatever its
                ' position.
                ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(2), LegendExpandMode)
        End Select

        ' EntryDirection 0 keeps the expand mode chosen above and derives the row or column count
        ' from it. Direction 1 forces expand mode ConstantHashValue(12), and direction 2 forces
        ' ConstantHashValue(2).
        Select Case Legend.EntryDirection
            Case 0
                If Legend.NumColumns <> 0 Then
                    ChartLegend.Data.ColCount = Legend.NumColumns
                    ' CInt rounds half to even: 7 entries in 2 columns give 3.5, which becomes 4
                    ' rows, while 5 entries in 2 columns give 2.5, which becomes 2 rows.
                    ChartLegend.Data.RowCount = CInt(NumEntries / Legend.NumColumns)
                ElseIf ChartLegend.Data.ExpandMode = ConstantTable2.ConstantHashValue(12) Then
                    ChartLegend.Data.ColCount = ConstantTable2.ConstantHashValue(15)
                ElseIf ChartLegend.Data.ExpandMode = ConstantTable2.ConstantHashValue(2) Then
                    ChartLegend.Data.RowCount = ConstantTable2.ConstantHashValue(4)
                End If
            Case 1
                ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(12), LegendExpandMode)
                If Legend.NumColumns <> 0 Then
                    ChartLegend.Data.ColCount = Legend.NumColumns
                Else
                    ChartLegend.Data.ColCount = ConstantTable2.ConstantHashValue(15)
                End If
            Case 2
                ChartLegend.Data.ExpandMode = CType(ConstantTable2.ConstantHashValue(2), LegendExpandMode)
                If Legend.NumColumns <> 0 Then
                    ' In this direction the row count is NumEntries / NumColumns passed through
                    ' NumericHelpers.ComputeMagnitude and then CInt.
                    ChartLegend.Data.RowCount = CInt(NumericHelpers.ComputeMagnitude(NumEntries / Legend.NumColumns))
                Else
                    ChartLegend.Data.RowCount = ConstantTable2.ConstantHashValue(4)
                End If
        End Select
        ' The four inner margins pass through ToPoints, so they are scaled by the same factor as
        ' every other length in this module.
        ChartLegend.Data.CellMargins = ToMargins(Legend.MarginInsideLeft, Legend.MarginInsideTop, Legend.MarginInsideRight, Legend.MarginInsideBottom)
        ' Every legend uses the same square mark size, whatever the symbol sizes in the chart.
        ChartLegend.Data.MarkSize = ToSizeL(ConstantTable2.ConstantKeyValue(325), ConstantTable2.ConstantKeyValue(325))
        ' The space between columns sets the mark's vertical offset, and the symbol-to-text margin
        ' sets the text offset.
        ChartLegend.Data.MarkYOffset = ToPoints(Legend.MarginInsideBetweenColumns)
        ChartLegend.Data.TextOffset = ToPoints(Legend.MarginInsideBetweenSymText)
    End Sub

    ''<summary>
    ''  Gets the text, size and text style of an active text line
    ''</summary>
    Public Sub MeasureTextLine(TextLine As ChartModel.TextLineStructure, ByRef Text As String, ByRef TextSize As NSizeL, ByRef TextStyle As NTextStyle)
        ' An inactive text line leaves all three ByRef outputs untouched, so callers see their
        ' previous values.
        If TextLine.Active <> 0 Then
            Text = TextLine.Text
            SetTextStyle(TextLine, TextStyle)
            ' The orientation comes from the rotation of the current layout slot, the same value
            ' SetLabelAngle uses for axis labels.
            TextStyle.Orientation = CSng(TextLine.Rotation(TextLine.LayType))
            ' Alignment code 0 maps to Nevron HorzAlign ConstantHashValue(1) and code 1 to
            ' ConstantHashValue(0), so the codes are not passed straight through.
            Select Case TextLine.HortAlign(TextLine.LayType)
                Case 0
                    TextStyle.StringFormatStyle.HorzAlign = CType(ConstantTable2.ConstantHashValue(1), Nevron.HorzAlign)
                Case 1
                    TextStyle.StringFormatStyle.HorzAlign = CType(ConstantTable2.ConstantHashValue(0), Nevron.HorzAlign)
                Case 2
                    TextStyle.StringFormatStyle.HorzAlign = CType(ConstantTable2.ConstantHashValue(2), Nevron.HorzAlign)
            End Select
            ' ToSizeL takes height first and width second, so here the height is MarginAbove and
            ' the width is ConstantKeyValue(0).
            TextSize = ToSizeL(TextLine.MarginAbove(TextLine.LayType), ConstantTable2.ConstantKeyValue(0))
        End If
    End Sub

    ''<summary>
    ''  Sizes the chart control to hold the data area, the legend and any label panels
    ''</summary>
    ''<param name="SpData">Input parameters of the values to be plotted</param>
    ''<param name="Legend">Legend formatting</param>
    ''<param name="ChartControl"> Chart control to be updated</param>
    Public Sub FitChartToContent(SpData As ChartModel.PlotDataType, Legend As ChartModel.LegendType, ByRef NumCols As Integer, ByRef NumRows As Integer, ByRef ChartControl As NChartControl, Optional UpdateChartControl As Boolean = True)
        ' k bounds the sizing loop at ConstantHashValue(4) passes. Each pass recomputes the size
        ' from the current layout and stops early once the control size no longer changes.
        Dim k As Integer
        For k = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(4) Step ConstantTable2.ConstantHashValue(1)
            With ChartControl
                ' H and W keep the size before this pass; the test at the end compares them with
                ' the new size to decide whether the layout has settled.
                Dim g = .Size
                Dim OkCount = 0
                Dim H = g.Height
                g = .Size
                Dim W = g.Width
                If .IsHandleCreated Then OkCount = 1
                ' Without a window handle the view has not laid itself out, so the document is
                ' calculated and laid out by hand; the legend and panel sizes read below depend on
                ' that layout.
                If OkCount = 0 Then
                    .Document.Calculate()
                    .Document.RecalcLayout(.View.Context)
                End If
                ' The plot area size starts the count, and the legend, label panels and borders
                ' are added on top of it.
                NumCols = SpData.DataWidth
                NumRows = SpData.DataHeight

                'Adjust for a legend if one Is present
                If Legend.Active = ConstantTable2.ConstantHashValue(1) Then
                    Select Case Legend.Inside
                        Case 0
                            ' Only an outside legend changes the size. Top or bottom docking adds
                            ' its height and vertical margins to the rows, while left or right
                            ' docking adds its width and horizontal margins to the columns.
                            Select Case CType(ChartControl.Legends(ConstantTable2.ConstantHashValue(0)), NDockPanel).DockMode
                                Case PanelDockMode.Top, PanelDockMode.Bottom
                                    NumRows = NumRows + CType(ChartControl.Legends(ConstantTable2.ConstantHashValue(0)), NContentPanel).ContentArea.Height
                                    NumRows = NumRows + Legend.MarginTop
                                    NumRows = NumRows + Legend.MarginBottom
                                Case PanelDockMode.Left, PanelDockMode.Right
                                    NumCols = NumCols + CType(ChartControl.Legends(ConstantTable2.ConstantHashValue(0)), NContentPanel).ContentArea.Width
                                    NumCols = NumCols + Legend.MarginLeft
                                    NumCols = NumCols + Legend.MarginRight
                            End Select
                    End Select
                End If

                'Adjust for panels that may be in the document
                For Each obj As NPanel In ChartControl.Panels
                    If obj Is Nothing Then Continue For
                    If Not TypeOf obj Is Nevron.Chart.NLabel Then Continue For
                    NumRows = NumRows + CType(obj, NContentPanel).ContentArea.Height
                    ' Both padding values are added to the label's content height, so each label
                    ' takes its full padded height.
                    NumRows = NumRows + CType(obj, NContentPanel).Padding.Top.Value
                    NumRows = NumRows + CType(obj, NContentPanel).Padding.Bottom.Value
                Next
                ' The bottom border is always added. The other three borders are added only when
                ' the control is to be resized.
                NumRows = NumRows + SpData.BorderBottom

                If UpdateChartControl Then
                    NumCols = NumCols + SpData.BorderRight
                    NumRows = NumRows + SpData.BorderTop
                    NumCols = NumCols + SpData.BorderLeft
                End If

                'Place the size constraints in the chart control
                If UpdateChartControl Then ChartControl.Size = New Size(NumCols, NumRows)
                ' Stops once the control size matches the size at the start of the pass. This also
                ' stops after the first pass when the control is not being resized.
                If H = ChartControl.Size.Height And W = ChartControl.Size.Width Then Exit For
            End With
        Next k
    End Sub

    ''<summary>
    '' Places the legend and/or panels in the chart control
    ''</summary>
    ''<param name="Chart">Small Chart parameters</param>
    ''<param name="Legend">Legend information</param>
    ''<param name="Panel">Any labels/panels to be added to the display</param>
    ''<param name="ChartControl">Chart control to be sized</param>
    Public Sub RebuildLegendPanels(Legend As ChartModel.LegendType, ByRef Chart As NChart, ByRef Panel() As NLabel, ByRef ChartLegend As NLegend, ByRef ChartControl As NChartControl)

        ' All panels are removed first so that repeated rebuilds do not stack duplicate labels or
        ' dock panels.
        ChartControl.Panels.Clear()
        Dim Inside As Integer

        ' CP is a fresh dock panel that holds the legend and the chart as its children.
        Dim CP As New NDockPanel
        CP.ChildPanels.Clear()

        ' The label panels go into the control before CP, so they come first in the control's
        ' panel order.
        AddLabelsToPanels(Panel, ChartControl)
        Inside = Legend.Inside
        ' The two Inside cases add the same two children and differ only in the order of the
        ' legend and the chart. An Inside value not handled here leaves CP with no chart and no
        ' legend.
        Select Case Inside
            Case 0
                'Legend location is outside the chart axes area.
                AddLegendToDock(ChartLegend, CP)
                AddChartToPanel(Chart, CP)
            Case ConstantTable2.ConstantHashValue(1)
                'Legend location is inside the chart axes area
                AddChartToPanel(Chart, CP)
                AddLegendToDock(ChartLegend, CP)
        End Select

        ' CP gets dock mode ConstantHashValue(1) and is added last, after the label panels.
        CP.DockMode = CType(ConstantTable2.ConstantHashValue(1), PanelDockMode)

        'Add the panel CP containing the chart and/or legend into the chart control
        ChartControl.Panels.Add(CP)

    End Sub

    ''<summary>
    '' Adds the label panels to the chart control
    ''</summary>
    ''<param name="Panel">Set of panels being added to the display</param>
    ''<param name="ChartControl">Chart control to be sized</param>
    Public Sub AddLabelsToPanels(ByRef Panel() As NLabel, ByRef ChartControl As NChartControl)
        ' Adds the label panels in a fixed order: indexes ConstantHashValue(1) to
        ' ConstantHashValue(2) upward, then ConstantHashValue(7) down to ConstantHashValue(12).
        ' The array must reach index ConstantHashValue(7).
        Dim I, J As Integer
        I = ConstantTable2.ConstantHashValue(1)
        Do
            ' Empty slots are skipped, so a caller can leave any label unset.
            If Panel(I) IsNot Nothing Then
                ChartControl.Panels.Add(Panel(I))
            End If
            I = I + ConstantTable2.ConstantHashValue(1)
        Loop While I <= ConstantTable2.ConstantHashValue(2)
        J = ConstantTable2.ConstantHashValue(7)
        Do
            If Panel(J) IsNot Nothing Then
                ChartControl.Panels.Add(Panel(J))
            End If
            ' This loop counts downward, so these panels are added in reverse index order, unlike
            ' the first loop.
            J = J - 1
        Loop While J >= ConstantTable2.ConstantHashValue(12)

    End Sub

    ''<summary>
    '' Adds legend to the chart control
    ''</summary>
    ''<param name="ChartLegend">Chart legend input parameter information</param>
    ''<param name="CP">Chart dock panel</param>
    Public Sub AddLegendToDock(ByRef ChartLegend As NLegend, ByRef CP As NDockPanel)
        ' A Nothing legend is ignored, so a chart can be built without a legend panel.
        If ChartLegend IsNot Nothing Then CP.ChildPanels.Add(ChartLegend)
    End Sub

    ''<summary>
    ''  Creates a new brush for a fill frame style section in a chart control
    ''</summary>
    ''<param name="Color">Background color</param>
    ''<param name="ColorTrans">Transparency percent value (0 to 100)</param>
    ''<param name="FillStyle">Fill style brush object to be created</param>
    Public Sub SetFillColor(Color As Color, ColorTrans As Integer, ByRef FillStyle As NColorFillStyle)
        ' A new fill style is created each time, replacing the caller's reference rather than
        ' changing a style that may be shared.
        FillStyle = New NColorFillStyle(Color)
        ' ColorTrans is applied as a transparency percentage on top of whatever alpha the color
        ' already has.
        FillStyle.SetTransparencyPercent(ColorTrans)
    End Sub

    ''<summary>
    ''  Creates one of the dash line patterns for a stroke style
    ''</summary>
    ''<param name="Color">Line color</param>
    ''<param name="ColorTrans">Transparency percent value (0 to 100)</param>
    ''<param name="LineWidth">Line width in pixels</param>
    ''<param name="LineTypeCode">Line pattern code</param>
    ''<param name="StrokeStyle">Pen/Stroke style to be created</param>
    Public Sub SetStrokeStyle(Color As Color, ColorTrans As Integer, LineWidth As Integer, LineTypeCode As Integer, ByRef StrokeStyle As NStrokeStyle)
        ' Alpha comes from the transparency percentage through
        ' PlotDrawingHelpers.TransparencyToAlpha, and the RGB from Color, so any alpha in the
        ' input color is replaced.
        Dim C = Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(ColorTrans), Color)
        Dim LP As LinePattern
        ' The pattern code is mapped by ToLinePattern, which sends any unknown code to its default
        ' pattern.
        LP = ToLinePattern(LineTypeCode)

        ' The width is in pixels here, unlike the point-based lengths from ToPoints. The last two
        ' stroke arguments are fixed table constants.
        StrokeStyle = New NStrokeStyle(New NLength(LineWidth, NGraphicsUnit.Pixel), C, LP, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
    End Sub

    ''<summary>
    ''  Creates a 2D chart stroke style for a curve
    ''</summary>
    ''<param name="Style">Line format curve is to be created</param>
    ''<param name="StrokeStyle">Stroke style representation of the line format</param>
    Public Sub SetStrokeFromLineFormat(ByRef Style As ChartModel.LineFormatStructure, ByRef StrokeStyle As NStrokeStyle)
        ' Uses the line format's own width; SetStrokeFromLineFormatWidth is the version that
        ' overrides the width.
        SetStrokeStyle(Style.Fill.SolidColor, Style.Transparency, Style.Style.Width, Style.Style.Pattern.PatternChoice, StrokeStyle)
    End Sub

    ''<summary>
    ''  Creates a 2D chart stroke style for a curve
    ''</summary>
    ''<param name="Style">Line format curve is to be created</param>
    ''<param name="LineWidth">Width of the line</param>
    ''<param name="StrokeStyle">Formatted output stroke style</param>
    Public Sub SetStrokeFromLineFormatWidth(ByRef Style As ChartModel.LineFormatStructure, LineWidth As Integer, ByRef StrokeStyle As NStrokeStyle)
        ' Same as SetStrokeFromLineFormat, except the caller's LineWidth replaces the width stored
        ' in the line format.
        SetStrokeStyle(Style.Fill.SolidColor, Style.Transparency, LineWidth, Style.Style.Pattern.PatternChoice, StrokeStyle)
    End Sub

    ''<summary>
    ''  Create a Framestyle for a chart screen
    ''</summary>
    ''<param name="Color"> Color of the chart</param>
    ''<param name="ColorTrans">Transparency percentage (0 to 100)</param>
    ''<param name="LineWidth">Width of the line in pixels</param>
    ''<param name="StandardFrameStyle">Standard frame style of the object</param>
    Public Sub SetFrameStyle(Color As Color, ColorTrans As Integer, LineWidth As Integer, ByRef StandardFrameStyle As NStandardFrameStyle)

        ' A new frame style replaces the caller's reference on every call.
        StandardFrameStyle = New NStandardFrameStyle
        With StandardFrameStyle
            'outer bevel and border
            .OuterBevelStyle = CType(ConstantTable2.ConstantHashValue(0), FrameBevelStyle)
            ' The outer border width is a fixed constant, so only the inner border follows
            ' LineWidth and Color.
            .OuterBorderWidth = ToPoints(ConstantTable2.ConstantKeyValue(5))
            ColorConverter.ToPercentScale(ColorTrans)

            'inner bevel and border
            .InnerBevelStyle = CType(ConstantTable2.ConstantHashValue(0), FrameBevelStyle)
            .InnerBorderWidth = ToPoints(CSng(LineWidth))
            ' The inner border alpha is derived from ColorTrans through
            ' ColorConverter.ToPercentScale, while Color supplies the RGB.
            .InnerBorderColor = Color.FromArgb(ColorConverter.ToPercentScale(ColorTrans), Color)

        End With

    End Sub

    ''<summary>
    ''  Creates a text style via Nevron from a 2D chart
    ''</summary>
    ''<param name="Textline">Text parameters input</param>
    ''<param name="TextStyle">Text style created</param>
    Public Sub SetTextStyle(Textline As ChartModel.TextLineStructure, ByRef TextStyle As NTextStyle)
        Dim Style As FontStyle
        With TextStyle
            ' Textline.Color is a packed ARGB integer; Color.FromArgb unpacks it before
            ' SetFillColor applies the transparency percentage.
            SetFillColor(Color.FromArgb(Textline.Color), Textline.Transparency, .FillStyle)
            ' ButtonImages.GetFontStyle turns the bold, italic and underline values into one
            ' FontStyle.
            Style = ButtonImages.GetFontStyle(Textline.Font.Bold, Textline.Font.Italics, Textline.Font.Underline)
            ' The integer font size is converted to Single for NFontStyle.
            .FontStyle = New NFontStyle(Textline.Font.FontName, CSng(Textline.Font.Size), Style)
        End With
    End Sub

    ''<summary>
    ''  Formats the script angle of a textline
    ''</summary>
    ''<param name="Input">Input textline</param>
    ''<param name="ScriptAngle">Angle returned</param>
    Public Sub SetLabelAngle(Input As ChartModel.TextLineStructure, ByRef ScriptAngle As NScaleLabelAngle)
        Dim ShiftH As Boolean = True
        If Input.AutoFlip = 0 Then ShiftH = False

        Dim LableAngleMode As ScaleLabelAngleMode
        ' LayoutType 0 selects angle mode ConstantHashValue(1); any other layout type selects
        ' ConstantHashValue(0).
        If Input.LayoutType = 0 Then
            LableAngleMode = CType(ConstantTable2.ConstantHashValue(1), ScaleLabelAngleMode)
        Else
            LableAngleMode = CType(ConstantTable2.ConstantHashValue(0), ScaleLabelAngleMode)
        End If
        ' The angle is the rotation of the current layout slot. The third argument is True exactly
        ' when AutoFlip equals ConstantHashValue(0).
        ScriptAngle = New NScaleLabelAngle(LableAngleMode, CSng(Input.Rotation(Input.LayType)), Not (Input.AutoFlip <> ConstantTable2.ConstantHashValue(0)))
    End Sub

    ''<summary>
    ''  Extracts one of the Nevron Dash line patterns from the numeric line code
    ''</summary>
    ''<param name="LineTypeCode">Line pattern code</param>
    Public Function ToLinePattern(LineTypeCode As Integer) As LinePattern
        ' Maps the pattern codes stored in line formats to Nevron patterns. Code
        ' ConstantHashValue(1), code ConstantHashValue(25) + 1 and any unknown code all yield the
        ' same pattern.
        Select Case LineTypeCode
            Case ConstantTable2.ConstantHashValue(1)
                ToLinePattern = CType(ConstantTable2.ConstantHashValue(4526), LinePattern)
            Case ConstantTable2.ConstantHashValue(7)
                ToLinePattern = CType(ConstantTable2.ConstantHashValue(4529), LinePattern)
            Case ConstantTable2.ConstantHashValue(25)
                ToLinePattern = CType(ConstantTable2.ConstantHashValue(4530), LinePattern)
            Case ConstantTable2.ConstantHashValue(25) + 1
                ToLinePattern = CType(ConstantTable2.ConstantHashValue(4526), LinePattern)
            Case ConstantTable2.ConstantHashValue(25) + 2
                ToLinePattern = CType(ConstantTable2.ConstantHashValue(4527), LinePattern)
            Case ConstantTable2.ConstantHashValue(25) + 3
                ToLinePattern = CType(ConstantTable2.ConstantHashValue(4528), LinePattern)
            Case Else
                ToLinePattern = CType(ConstantTable2.ConstantHashValue(4526), LinePattern)
        End Select

    End Function

    ''<summary>
    ''  Converts a symbol shape into one of the Nevron point shapes
    ''</summary>
    ''<param name="Shape">Enumerated data point shape</param>
    Public Function ToPointShape(Shape As PASS_2025.Enums._SymbolShapes) As PointShape
        ' Only four shape values get distinct Nevron shapes; every other shape falls back to the
        ' same point shape as ConstantHashValue(4531) + 5.
        Select Case CInt(Shape)
            Case ConstantTable2.ConstantHashValue(4531) + 5
                Return CType(ConstantTable2.ConstantHashValue(8), PointShape)
            Case ConstantTable2.ConstantHashValue(4531) + 4
                Return CType(ConstantTable2.ConstantHashValue(0), PointShape)
            Case ConstantTable2.ConstantHashValue(4531) + 2
                Return CType(ConstantTable2.ConstantHashValue(7), PointShape)
            Case ConstantTable2.ConstantHashValue(4531)
                Return CType(ConstantTable2.ConstantHashValue(15), PointShape)
            Case Else
                Return CType(ConstantTable2.ConstantHashValue(8), PointShape)
        End Select
    End Function

    ''<summary>
    ''  converts the representation in points to a NLength style
    ''</summary>
    ''<param name="a">Size to be converted</param>
    Public Function ToPoints(a As Double) As NLength
        ' Scales the value by ConstantKeyValue(326) / ConstantKeyValue(327) and returns it as a
        ' length in points. Every margin, width and size routed through ToPoints, ToSizeL and
        ' ToMargins shares this factor.
        Return New NLength(CSng((a * ConstantTable2.ConstantKeyValue(326)) / ConstantTable2.ConstantKeyValue(327)), NGraphicsUnit.Point)
    End Function

    ''<summary>
    ''  converts the representation in points to a NSizeL style
    ''</summary>
    ''<param name="a">Vertical size to be converted</param>
    ''<param name="b">Horrizontal size to be converted</param>
    Public Function ToSizeL(a As Double, b As Double) As NSizeL

        ' Swaps the argument order: a is the vertical size but becomes the second (height)
        ' argument, and b becomes the width.
        Return New NSizeL(ToPoints(b), ToPoints(a))

    End Function

    ''<summary>
    ''  converts the representation in points to a NMarginsL style
    ''</summary>
    ''<param name="Left">Left margin</param>
    ''<param name="Top">Top margin</param>
    ''<param name="Right">Right margin</param>
    ''<param name="Bottom">Bottom margin</param>
    Public Function ToMargins(Left As Double, Top As Double, Right As Double, Bottom As Double) As NMarginsL
        ' Each side is converted on its own through ToPoints, keeping the left, top, right and
        ' bottom order.
        Return New NMarginsL(ToPoints(Left), ToPoints(Top), ToPoints(Right), ToPoints(Bottom))
    End Function

    ''<summary>
    '' Format the cursor based upon the chart element under it
    ''</summary>
    ''<param name="pResult">Chart element the cursor is being formatted for</param>
    ''<param name="Chart"> Chart control the cursor is being depicted in</param>
    Public Sub SetCursorForElement(pResult As ChartElement, ByRef Chart As NChartControl)
        With Chart
            ' The ConstantHashValue(112) element is tested before the Select and gets the hand
            ' cursor.
            If CInt(pResult) = ConstantTable2.ConstantHashValue(112) Then
                CType(.View.GetServiceOfType(GetType(INMouseService)), INMouseService).DefaultCursor = Cursors.Hand
            Else
                ' Only elements 2, 9, 11, 12 and 16 show the hand cursor. All other values,
                ' including unlisted ones, reset it to the default, so the cursor never keeps an
                ' earlier hand setting.
                Select Case CInt(pResult)
                    Case 0, 1, 18, 19, 20, 21, 22
                        CType(.View.GetServiceOfType(GetType(INMouseService)), INMouseService).DefaultCursor = Cursors.Default
                    Case 2, 9, 11, 12, 16
                        CType(.View.GetServiceOfType(GetType(INMouseService)), INMouseService).DefaultCursor = Cursors.Hand
                    Case 3, 4, 5, 6, 7, 8, 10, 13, 14, 15, 17
                        CType(.View.GetServiceOfType(GetType(INMouseService)), INMouseService).DefaultCursor = Cursors.Default
                    Case Else
                        CType(.View.GetServiceOfType(GetType(INMouseService)), INMouseService).DefaultCursor = Cursors.Default
                End Select
            End If
        End With

    End Sub

    ''<summary>
    ''  Builds the plot data for each combination of the remaining parameters and plots it
    ''</summary>
    ''<param name="InString">Encoded plot settings</param>
    ''<param name="ChartData">Results and axis settings of the procedure</param>
    ''<param name="Panel">Output panel receiving the plots</param>
    Public Sub BuildPlotData(ByRef InString As String, ByRef ChartData As PassStructures.PassPlotType, ByRef Panel As PASS_2025.PanelFrm)
        ' SPIN collects one plot's settings, and PlotData holds its rows, rebuilt for each
        ' parameter combination that matches any observations.
        Dim SPIN As ChartModel.SpInParmsType
        Dim PlotData() As ChartModel.PlotArrayType = Nothing
        Dim iz As Integer
        Dim Z, LLX, LegendValue As Double
        Dim k As Integer
        Dim p, j, jj, Combo, Lx As Integer
        Dim Count As Integer
        Dim ix, Group As Integer
        Dim X, aY As Double

        With ChartData
            ' Each subtype first returns if its plots are switched off. It then clears any axis or
            ' legend role that repeats an earlier role, so no parameter plays two roles, before
            ' AssignCategoryIndices runs.
            Select Case .PlotSubType
                Case 0
                    If .ShowPlots = 0 Then Exit Sub
                    ' Scatter plots use no Z axis, so the Z role is cleared before the checks.
                    .iZAxisParm = ConstantTable2.ConstantHashValue(0)
                    If .iXAxisParm = .iYAxisParm Then .iXAxisParm = ConstantTable2.ConstantHashValue(0)
                    If .iLegendParm = .iYAxisParm Then .iLegendParm = ConstantTable2.ConstantHashValue(0)
                    If .iLegendParm = .iXAxisParm Then .iLegendParm = ConstantTable2.ConstantHashValue(0)
                    PlotDataCalculator.AssignCategoryIndices(.NumParameters, .Num, .iYAxisParm, .iXAxisParm, .iLegendParm, ConstantTable2.ConstantHashValue(0), .IgnoreXAxis, ConstantTable2.ConstantHashValue(0), .jStartAxes)
                Case 1
                    If .Show3VarPlots = 0 Then Exit Sub
                    ' The 3-variable plot uses no legend parameter, so that role is cleared.
                    .iLegendParm = ConstantTable2.ConstantHashValue(0)
                    If .iXAxisParm = .iYAxisParm Then .iXAxisParm = ConstantTable2.ConstantHashValue(0)
                    If .iZAxisParm = .iYAxisParm Then .iZAxisParm = ConstantTable2.ConstantHashValue(0)
                    If .iZAxisParm = .iXAxisParm Then .iZAxisParm = ConstantTable2.ConstantHashValue(0)
                    PlotDataCalculator.AssignCategoryIndices(.NumParameters, .Num, .iYAxisParm, .iXAxisParm, .iZAxisParm, ConstantTable2.ConstantHashValue(0), .IgnoreXAxis, .IgnoreZAxis, .jStartAxes)
                Case 2
                    If .Show4VarPlots = 0 Then Exit Sub
                    If .iXAxisParm = .iYAxisParm Then .iXAxisParm = ConstantTable2.ConstantHashValue(0)
                    If .iZAxisParm = .iYAxisParm Then .iZAxisParm = ConstantTable2.ConstantHashValue(0)
                    If .iLegendParm = .iYAxisParm Then .iLegendParm = ConstantTable2.ConstantHashValue(0)
                    If .iZAxisParm = .iXAxisParm Then .iZAxisParm = ConstantTable2.ConstantHashValue(0)
                    If .iLegendParm = .iXAxisParm Then .iLegendParm = ConstantTable2.ConstantHashValue(0)
                    If .iLegendParm = .iZAxisParm Then .iLegendParm = ConstantTable2.ConstantHashValue(0)
                    PlotDataCalculator.AssignCategoryIndices(.NumParameters, .Num, .iYAxisParm, .iXAxisParm, .iZAxisParm, .iLegendParm, .IgnoreXAxis, .IgnoreZAxis, .jStartAxes)
            End Select

            'Do we have a scatter curve to plot one way or another?
            If .ShowWhen = 0 Then
                Count = ConstantTable2.ConstantHashValue(0)
                Select Case .PlotSubType
                    Case 0
                        For p = ConstantTable2.ConstantHashValue(1) To .NumParameters Step ConstantTable2.ConstantHashValue(1)
                            ' Only the X-axis parameter is counted for scatter plots, so a single
                            ' X parameter with enough levels passes the check.
                            If .Num(p) > ConstantTable2.ConstantHashValue(1) And p = .iXAxisParm Then Count = Count + ConstantTable2.ConstantHashValue(1)
                        Next p
                        If Count < ConstantTable2.ConstantHashValue(1) Then Exit Sub
                    Case 1
                        For p = ConstantTable2.ConstantHashValue(1) To .NumParameters Step ConstantTable2.ConstantHashValue(1)
                            If .Num(p) > ConstantTable2.ConstantHashValue(1) And (p = .iXAxisParm Or p = .iZAxisParm) Then Count = Count + ConstantTable2.ConstantHashValue(1)
                        Next p
                        If Count < ConstantTable2.ConstantHashValue(2) Then Exit Sub
                    Case 2
                        For p = ConstantTable2.ConstantHashValue(1) To .NumParameters Step ConstantTable2.ConstantHashValue(1)
                            If .Num(p) > ConstantTable2.ConstantHashValue(1) And (p = .iXAxisParm Or p = .iZAxisParm Or p = .iLegendParm) Then Count = Count + ConstantTable2.ConstantHashValue(1)
                        Next p
                        If Count < ConstantTable2.ConstantHashValue(12) Then Exit Sub
                End Select
            End If

            ' XY holds the level count of each parameter, with every role parameter set to
            ' ConstantHashValue(1), so roles do not multiply the number of combinations.
            Dim XY(.NumParameters + ConstantTable2.ConstantHashValue(1) - 1) As Integer
            For p = ConstantTable2.ConstantHashValue(1) To .NumParameters Step ConstantTable2.ConstantHashValue(1)
                XY(p) = .Num(p)
                If p = .iLegendParm Then XY(p) = ConstantTable2.ConstantHashValue(1)
                If p = .iYAxisParm Then XY(p) = ConstantTable2.ConstantHashValue(1)
                If p = .iXAxisParm Then XY(p) = ConstantTable2.ConstantHashValue(1)
                If p = .iZAxisParm Then XY(p) = ConstantTable2.ConstantHashValue(1)
            Next p
            Dim N(.NumParameters + ConstantTable2.ConstantHashValue(1) - 1) As Integer
            Dim NP3 As Integer = ConstantTable2.ConstantHashValue(1)
            For p = ConstantTable2.ConstantHashValue(1) To .NumParameters Step ConstantTable2.ConstantHashValue(1)
                ' NP3 is the product of the XY counts, so there is one pass of the Combo loop for
                ' each combination of the non-role parameter levels.
                NP3 = NP3 * XY(p)
                ' N holds the level currently selected for each parameter, starting at
                ' ConstantHashValue(1); the ByzeroinValidData loop at the end of each pass updates
                ' it.
                N(p) = ConstantTable2.ConstantHashValue(1)
            Next p
            Dim NumX As Integer = ConstantTable2.ConstantHashValue(0)
            For Combo = ConstantTable2.ConstantHashValue(1) To NP3 Step ConstantTable2.ConstantHashValue(1)
                NumX = NumX + ConstantTable2.ConstantHashValue(1)
                ' NJs collects the observation indexes that belong to the current combination; Ny
                ' counts them.
                Dim NJs(.NumJs + ConstantTable2.ConstantHashValue(1) - 1) As Integer
                Dim Ny As Integer = ConstantTable2.ConstantHashValue(0)
                For j = ConstantTable2.ConstantHashValue(1) To .NumJs Step ConstantTable2.ConstantHashValue(1)

                    Dim Nx As Integer = ConstantTable2.ConstantHashValue(0)
                    For p = ConstantTable2.ConstantHashValue(1) To .NumParameters Step ConstantTable2.ConstantHashValue(1)
                        ' Counts the non-role parameters whose level at observation j equals the
                        ' level selected in N.
                        If .Indx(p, j) = N(p) And .iLegendParm <> p And .iYAxisParm <> p And .iXAxisParm <> p And .iZAxisParm <> p Then
                            Nx = Nx + ConstantTable2.ConstantHashValue(1)
                        End If
                    Next p
                    ' When the Y axis is the group-sequential solve-for parameter, the match count
                    ' must be ConstantHashValue(1) higher than in the normal case for the
                    ' observation to be kept.
                    If .GroupSequentialSolveForAdjustIndex > ConstantTable2.ConstantHashValue(0) And .iYAxisParm = .GroupSequentialSolveForAdjustIndex Then
                        If Nx = .NumParameters + ConstantTable2.ConstantHashValue(1) - If(.PlotSubType = ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(12)) Then
                            Ny = Ny + ConstantTable2.ConstantHashValue(1)
                            NJs(Ny) = j
                        End If
                    Else
                        ' The match target is NumParameters less a subtype-dependent constant:
                        ' ConstantHashValue(7) for subtype ConstantHashValue(2) and
                        ' ConstantHashValue(12) otherwise.
                        If Nx = .NumParameters - If(.PlotSubType = ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(12)) Then
                            Ny = Ny + ConstantTable2.ConstantHashValue(1)
                            NJs(Ny) = j
                        End If
                    End If

                Next j

                ' A combination with no matching observations produces no plot, but the N update
                ' below still runs so the next combination is reached.
                If Ny > ConstantTable2.ConstantHashValue(0) Then
                    ' The group and subgroup counts come from the legend and Z parameters, each
                    ' passed through NumericHelpers.MaxIntValue with ConstantHashValue(1).
                    SPIN.NumGroups = NumericHelpers.MaxIntValue(.Num(.iLegendParm), ConstantTable2.ConstantHashValue(1))
                    SPIN.NumSubGroups = NumericHelpers.MaxIntValue(.Num(.iZAxisParm), ConstantTable2.ConstantHashValue(1))
                    ' TotalRows is the expected row count (groups times X levels times subgroups)
                    ' and sets the first size of PlotData.
                    Dim TotalRows As Integer = SPIN.NumGroups * .Num(.iXAxisParm) * SPIN.NumSubGroups
                    ReDim SPIN.GroupName(SPIN.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    SPIN.NumRows = ConstantTable2.ConstantHashValue(0)
                    ReDim PlotData(TotalRows + ConstantTable2.ConstantHashValue(1) - 1)

                    For jj = ConstantTable2.ConstantHashValue(1) To Ny Step ConstantTable2.ConstantHashValue(1)

                        ' k is reused after this loop: the axis-title calls below receive the last
                        ' matching observation.
                        k = NJs(jj)

                        ix = .Indx(.iXAxisParm, k)
                        Group = .Indx(.iLegendParm, k)
                        ' The values are read through PlotDataCalculator.GetPlotValue for
                        ' observation k and the given parameter.
                        X = PlotDataCalculator.GetPlotValue(k, .iXAxisParm, ChartData)

                        If .GroupSequentialSolveForAdjustIndex > ConstantTable2.ConstantHashValue(0) And .iYAxisParm = .GroupSequentialSolveForAdjustIndex Then
                            ' In the group-sequential case, Y is read from the PowerId parameter
                            ' instead of the Y-axis parameter.
                            aY = PlotDataCalculator.GetPlotValue(k, .PowerId, ChartData)
                        Else
                            aY = PlotDataCalculator.GetPlotValue(k, .iYAxisParm, ChartData)
                        End If
                        Select Case .PlotSubType
                            Case 0
                                ' In scatter plots, Z carries the legend value. Without legend
                                ' levels it takes ConstantKeyValue(5), and LLX mirrors Z for the
                                ' group name.
                                If .Num(.iLegendParm) = 0 Then
                                    Z = ConstantTable2.ConstantKeyValue(5)
                                Else
                                    Z = PlotDataCalculator.GetPlotValue(k, .iLegendParm, ChartData)
                                End If
                                LegendValue = ConstantTable2.ConstantKeyValue(0)
                                LLX = Z
                            ' This branch covers the 3D subtypes, from ConstantHashValue(1) to
                            ' twice that value. Z comes from the Z-axis parameter and the legend
                            ' value goes into LegendValue.
                            Case ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1)
                                iz = .Indx(.iZAxisParm, k)
                                Z = PlotDataCalculator.GetPlotValue(k, .iZAxisParm, ChartData)
                                If .Num(.iLegendParm) = 0 Then
                                    LegendValue = ConstantTable2.ConstantKeyValue(5)
                                Else
                                    LegendValue = PlotDataCalculator.GetPlotValue(k, .iLegendParm, ChartData)
                                End If
                                LLX = LegendValue
                                ' A zero group index is moved to ConstantHashValue(1), so the rows
                                ' and GroupName always use an index of at least
                                ' ConstantHashValue(1).
                                If Group = 0 Then Group = ConstantTable2.ConstantHashValue(1)
                        End Select

                        SPIN.NumRows = SPIN.NumRows + ConstantTable2.ConstantHashValue(1)
                        ' The group name is rewritten for every row of its group, so the last
                        ' observation of each group sets the name.
                        SPIN.GroupName(Group) = FormatGroupName(k, LLX, ChartData)
                        ' When the legend parameter is the K or M title parameter and the matrix
                        ' value is below ConstantKeyValue(5), the name is replaced. The value
                        ' ConstantKeyValue(49) gives the bare title string; other values give the
                        ' negated value followed by that string.
                        If .iLegendParm = .ChartTitles.KFlag Then
                            Dim K8 As Double = .DataMatrix(.ChartTitles.Kjt, k)
                            If K8 < ConstantTable2.ConstantKeyValue(5) Then
                                If K8 = ConstantTable2.ConstantKeyValue(49) Then
                                    SPIN.GroupName(Group) = .ChartTitles.KStr
                                Else
                                    SPIN.GroupName(Group) = (-CDbl(K8.ToString)) & .ChartTitles.KStr
                                End If
                            End If
                        ElseIf .iLegendParm = .ChartTitles.MFlag Then
                            Dim M8 As Double = .DataMatrix(.ChartTitles.Mjt, k)
                            If M8 < ConstantTable2.ConstantKeyValue(5) Then
                                If M8 = ConstantTable2.ConstantKeyValue(49) Then
                                    SPIN.GroupName(Group) = .ChartTitles.MStr
                                Else
                                    SPIN.GroupName(Group) = (-CDbl(M8.ToString)) & .ChartTitles.MStr
                                End If
                            End If
                        End If
                        ' Rows fill PlotData in order starting at index ConstantHashValue(1),
                        ' matching SPIN.NumRows.
                        With PlotData(SPIN.NumRows)
                            .X = X
                            .Y = aY
                            .Z = Z
                            .Group = Group
                            .iX = ix
                            .iZ = iz
                        End With
                    Next jj

                    ' PlotData is trimmed to the rows actually filled, which can be fewer than
                    ' TotalRows.
                    ReDim Preserve PlotData(SPIN.NumRows + ConstantTable2.ConstantHashValue(1) - 1)
                    ' The group names are passed to TextFormatter.NumGroups3 with the group count
                    ' before plotting.
                    TextFormatter.NumGroups3(SPIN.NumGroups, SPIN.GroupName)
                    SPIN.EditInteractive = .Interactive

                    ' TitleType ConstantHashValue(2) uses AxisTitles1; every other type uses
                    ' AxisTitles.
                    Select Case .TitleType
                        Case ConstantTable2.ConstantHashValue(2)
                            PlotDataCalculator.AxisTitles1(k, SPIN, ChartData)
                        Case Else
                            PlotDataCalculator.AxisTitles(k, SPIN, ChartData)
                    End Select

                    ' TitleAddText is appended to both title lines, after the title calls have set
                    ' them.
                    SPIN.Labels.TitleText += .TitleAddText
                    SPIN.Labels.TitleLineTwo += .TitleAddText
                    Select Case .PlotSubType
                        Case 0
                            ' NumPlots advances for every scatter plot, interactive or not, and
                            ' indexes the new file name RunPlotWorker draws into.
                            .NumPlots += ConstantTable2.ConstantHashValue(1)
                            ' FileNames is grown to match the new NumPlots, keeping the earlier
                            ' names.
                            ReDim Preserve ChartData.FileNames(ChartData.NumPlots + ConstantTable2.ConstantHashValue(1) - 1)
                            .FileNames(.NumPlots) = FileAndDialogHelper.GenerateUniqueFileName(StringTable.GetString(2020065) & CStr(CInt(.ProcIDNum)), StringTable.GetString(2020054))
                            SPIN.MetaFileName = .FileNames(.NumPlots)
                            If SPIN.EditInteractive <> 0 Then
                                SPIN.FormType = ConstantTable2.ConstantHashValue(18)
                                RichTextFormatter.InsertTaggedText(Panel.RichTextBox_Notes, StringTable.GetString(2020037) & CStr(.NumPlots))
                                ' The interactive form gets deep copies of SPIN and PlotData, so
                                ' edits made in the dialog cannot change this routine's data; only
                                ' InString comes back, and only when the dialog was not cancelled.
                                FormRegistry.AppState.ScatterPlotForm.PlotInput.SPL = WindowHelpers.DeepCopy(SPIN)
                                FormRegistry.AppState.ScatterPlotForm.PlotInput.SPL.GraphicsInitType = ConstantTable2.ConstantHashValue(2)
                                FormRegistry.AppState.ScatterPlotForm.PlotInput.InString = InString
                                FormRegistry.AppState.ScatterPlotForm.PlotInput.XYData = WindowHelpers.DeepCopy(PlotData)
                                FormRegistry.AppState.ScatterPlotForm.ShowDialog()
                                If Not FormRegistry.AppState.ScatterPlotForm.Cancelled Then InString = FormRegistry.AppState.ScatterPlotForm.PlotInput.InString
                                ' The dialog form is disposed after each use.
                                FormRegistry.AppState.ScatterPlotForm.Dispose()
                            End If
                            ' The plot is drawn for every scatter combination, after the dialog
                            ' when there is one, using the possibly updated InString.
                            PlotDrawingHelpers.RunPlotWorker(SPIN, PlotData, InString)

                        Case 1
                            ' The 3D subtypes pass NumPlots and FileNames to
                            ' ScatterPlot3DConverter.WriteRowEntries and differ only in its first
                            ' argument.
                            ScatterPlot3DConverter.WriteRowEntries(ConstantTable2.ConstantHashValue(1), CInt(.ProcIDNum), SPIN, PlotData, .NumPlots, .FileNames, InString, Panel, ConstantTable2.ConstantHashValue(0))
                        Case 2
                            ScatterPlot3DConverter.WriteRowEntries(ConstantTable2.ConstantHashValue(2), CInt(.ProcIDNum), SPIN, PlotData, .NumPlots, .FileNames, InString, Panel, ConstantTable2.ConstantHashValue(0))
                    End Select

                End If
                ' Runs ByzeroinValidData from the last parameter back to the first and stops at
                ' the first one that returns True. That call receives N and XY and is what moves N
                ' on to the next combination.
                For Lx = .NumParameters To ConstantTable2.ConstantHashValue(1) Step -1
                    If ByzeroinValidData(Lx, .NumParameters, N, XY) Then Exit For
                Next Lx
            Next Combo
        End With
    End Sub

    ''<summary>
    ''  Converts the legend value of an observation into its group name
    ''</summary>
    ''<param name="i">Index number of the observation</param>
    ''<param name="A">Value of the observation</param>
    Public Function FormatGroupName(i As Integer, A As Double, ByRef NewChartData As PassStructures.PassPlotType) As String
        ' Input type ConstantHashValue(12) formats the name by the legend parameter's role; every
        ' other input type formats the numeric value with the legend parameter's format code.
        Select Case CInt(NewChartData.PlotDataInputType)
            Case ConstantTable2.ConstantHashValue(12)
                If NewChartData.iLegendParm <> ConstantTable2.ConstantHashValue(1) Then
                    FormatGroupName = TextFormatter.FormatValue(A, NewChartData.iFmt(NewChartData.iLegendParm))
                ElseIf NewChartData.Num(NewChartData.iLegendParm) > ConstantTable2.ConstantHashValue(1) Then
                    FormatGroupName = NewChartData.GroupMatrix(NewChartData.iLegendParm, i)
                Else
                    ' A single-level legend parameter gets a fixed table string.
                    FormatGroupName = StringTable.GetString(2041608)
                End If

            Case Else
                FormatGroupName = TextFormatter.FormatValue(A, NewChartData.iFmt(NewChartData.iLegendParm))
        End Select

    End Function

    ''' <summary>
    ''' Holds the axis limits, group counts and points per curve for 3D data. Serialize and
    ''' ParseFromString use the same eleven-field order.
    ''' </summary>
    <Serializable()> Public Structure DataLimits3DType
        Public Version As Integer
        ''<summary>
        ''  Is the 3D data custom limits (1) or generated (0)
        ''</summary>
        Public Custom As Integer
        ''<summary>
        ''  How many Z axis groups of data are there
        ''</summary>
        Public NumGroups As Integer
        ''<summary>
        ''  How many subgroups of data are there for each Z axis group
        ''</summary>
        Public NumSubGroups As Integer
        ''<summary>
        ''  Number of points in each curve
        ''</summary>
        Public NumPointsPerCurve As Integer
        ''<summary>
        ''  Minimum Z limit
        ''</summary>
        Public ZMin As Double
        ''<summary>
        ''  Maximum Z limit
        ''</summary>
        Public ZMax As Double
        ''<summary>
        ''  Minimum Y limit
        ''</summary>
        Public YMin As Double
        ''<summary>
        ''  Maximum Y limit
        ''</summary>
        Public YMax As Double
        ''<summary>
        ''  Minimum X limit
        ''</summary>
        Public XMin As Double
        ''<summary>
        ''  Maximum X limit
        ''</summary>
        Public XMax As Double

        ''' <summary>
        ''' Sets the generated, non-custom defaults. Only the two listed surface types change
        ''' NumGroups and NumSubGroups; any other value leaves them as they were.
        ''' </summary>
        Friend Sub ApplyLimitMode(SurfaceType As Integer)
            Version = ConstantTable2.ConstantHashValue(0)
            NumPointsPerCurve = ConstantTable2.ConstantHashValue(4)
            XMin = ConstantTable2.ConstantKeyValue(5)
            XMax = ConstantTable2.ConstantKeyValue(10)
            YMin = ConstantTable2.ConstantKeyValue(5)
            YMax = ConstantTable2.ConstantKeyValue(10)
            ZMin = ConstantTable2.ConstantKeyValue(5)
            ZMax = ConstantTable2.ConstantKeyValue(10)
            Custom = ConstantTable2.ConstantHashValue(0)

            ' Both surface types give the same NumSubGroups and differ only in NumGroups.
            Select Case SurfaceType
                Case ConstantTable2.ConstantHashValue(1)
                    NumGroups = ConstantTable2.ConstantHashValue(1)
                    NumSubGroups = ConstantTable2.ConstantHashValue(15)
                Case ConstantTable2.ConstantHashValue(2)
                    NumGroups = ConstantTable2.ConstantHashValue(12)
                    NumSubGroups = ConstantTable2.ConstantHashValue(15)
            End Select

        End Sub

        Friend Sub ParseFromString(InString As String)
            ' S starts with one preset element, which DelimitedTextParser.GetArguments fills from
            ' InString.
            Dim S(ConstantTable2.ConstantHashValue(1) - 1) As String
            S(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2039857)
            ' Fields are read only when the parser reports more than ConstantHashValue(24)
            ' arguments; otherwise every field is reset through ApplyLimitMode.
            If DelimitedTextParser.GetArguments(InString, StringTable.GetString(2039846), S) > ConstantTable2.ConstantHashValue(24) Then
                Dim i As Integer = ConstantTable2.ConstantHashValue(0)
                ' Fields are read in the order Serialize writes them: version, group counts,
                ' points per curve, X, Y and Z limits, then Custom.
                ' ShapeDataIo.ParseNumericOrDefault turns each text field into a number.
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(i)))
                i = i + ConstantTable2.ConstantHashValue(1)
                NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(S(i)))
                i = i + ConstantTable2.ConstantHashValue(1)
                NumSubGroups = CInt(ShapeDataIo.ParseNumericOrDefault(S(i)))
                i = i + ConstantTable2.ConstantHashValue(1)
                NumPointsPerCurve = CInt(ShapeDataIo.ParseNumericOrDefault(S(i)))
                i = i + ConstantTable2.ConstantHashValue(1)
                XMin = ShapeDataIo.ParseNumericOrDefault(S(i))
                i = i + ConstantTable2.ConstantHashValue(1)
                XMax = ShapeDataIo.ParseNumericOrDefault(S(i))
                i = i + ConstantTable2.ConstantHashValue(1)
                YMin = ShapeDataIo.ParseNumericOrDefault(S(i))
                i = i + ConstantTable2.ConstantHashValue(1)
                YMax = ShapeDataIo.ParseNumericOrDefault(S(i))
                i = i + ConstantTable2.ConstantHashValue(1)
                ZMin = ShapeDataIo.ParseNumericOrDefault(S(i))
                i = i + ConstantTable2.ConstantHashValue(1)
                ZMax = ShapeDataIo.ParseNumericOrDefault(S(i))
                i = i + ConstantTable2.ConstantHashValue(1)
                Custom = CInt(ShapeDataIo.ParseNumericOrDefault(S(i)))
                i = i + ConstantTable2.ConstantHashValue(1)
            Else
                ApplyLimitMode(ConstantTable2.ConstantHashValue(1))
            End If

        End Sub

        ''' <summary>
        ''' Joins the eleven fields with the table separator in the order ParseFromString reads
        ''' them; changing this order breaks reading saved strings.
        ''' </summary>
        Friend Function Serialize() As String
            Dim S As String = StringTable.GetString(2047480)
            ' The numbers are written with ToString, so the text follows the current culture's
            ' number format.
            Return Version.ToString + S + NumGroups.ToString + S + NumSubGroups.ToString + S + NumPointsPerCurve.ToString + S + XMin.ToString + S + XMax.ToString + S + YMin.ToString + S + YMax.ToString + S + ZMin.ToString + S + ZMax.ToString + S + Custom.ToString
        End Function


    End Structure

    ''' <summary>
    ''' Holds the view angles, zoom, perspective, autofit mode, display code and box size of a 3D
    ''' chart.
    ''' </summary>
    <Serializable()> Public Structure Layout3DStructure
        Implements ICloneable

        Public Version As Integer
        ''<summary>
        ''  Rotation angle (deg) of the data around the vertical Z axis
        ''</summary>
        Public Rotation As Double
        ''<summary>
        ''  Elevation angle (deg) of the viewer above the Y-'Width-Depth plane
        ''</summary>
        Public Elevation As Double
        ''<summary>
        ''  Rotation angle (deg) of the viewer about the vertical Z axis around the coordinate origin
        ''</summary>
        Public ViewerRotation As Double
        ''<summary>
        ''  Viewer coordinate distance from the coordinate axes (5 to 100).
        ''  Larger numbers bring the viewer closer to the corner of the box created 
        ''</summary>
        Public Zoom As Double
        ''<summary>
        ''  Perspective angle of view between the viewer coordinates and the far corner of the data boxed created.
        ''  Zero angle is orthographic projection 
        ''</summary>
        Public PerspectiveAngle As Double
        ''<summary>
        ''  Should the data box be resized to fit within the viewer (1) or user selectable (2)
        ''</summary>
        Public Autofit As PASS_2025.Enums._YesNo
        ''<summary>
        ''  gets the codes for the display of the coordinate
        ''  0 - no axis lines drawn
        ''  1 - Draw the outline of the box plus X, Y and Z axis
        ''  2 - Draw only the outline of the box
        ''  3 - Draw only the X, Y and Z axis
        ''  4 - Draw only the X and Y axis
        ''  5 - Draw only the X axis
        '' 10 - Draw the outline box with no tick marks
        '' 11 - Draw only the X, Y and Z axis with no tick marks
        '' 12 - Draw only the box outline with no tick marks
        '' 13 - Draw only the X, Y and Z axis with no tick marks
        '' 14 - Draw only the X and Y axis with no tick marks
        '' 15 - Draw only the X axis with no tick marks
        ''</summary>
        Public DisplayType As Integer
        ''<summary>
        ''  If Autofit = 2 (no) then the height of the data box in pixels is specified
        ''</summary>
        Public Height As Double
        ''<summary>
        ''  If Autofit = 2 (no) then the width of the data box in pixels is specified
        ''</summary>
        Public Width As Double
        ''<summary>
        ''  If Autofit = 2 (no) then the depth of the data box in pixels is specified
        ''</summary>
        Public Depth As Double

        ''' <summary>
        ''' Copies all eleven fields into a new structure. All of them are value types, so the copy
        ''' shares nothing with the original.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim L As New Layout3DStructure()
            L.Version = Version
            L.Zoom = Zoom
            L.Depth = Depth
            L.Autofit = Autofit
            L.Height = Height
            L.Width = Width
            L.Elevation = Elevation
            L.ViewerRotation = ViewerRotation
            L.PerspectiveAngle = PerspectiveAngle
            L.Rotation = Rotation
            L.DisplayType = DisplayType
            Return L
        End Function

        ''<summary>
        ''  Fills in the default parameters for a 3D chart
        ''</summary>
        ''<param name="ResetAngles"> Optional, set to true if the angles should be reset to default values</param>
        Friend Sub ApplyLayoutDefaults(Optional ResetAngles As Boolean = True)
            ' The version and the box height, width and depth are always reset. The angles, zoom,
            ' perspective, Autofit and DisplayType are reset only when ResetAngles is True.
            Version = ConstantTable2.ConstantHashValue(0)
            If ResetAngles Then
                Rotation = ConstantTable2.ConstantKeyValue(328)
                Elevation = ConstantTable2.ConstantKeyValue(185)
                ViewerRotation = ConstantTable2.ConstantKeyValue(5)
                Zoom = ConstantTable2.ConstantKeyValue(10)
                PerspectiveAngle = ConstantTable2.ConstantKeyValue(329)
                Autofit = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._YesNo)
            End If
            Height = ConstantTable2.ConstantKeyValue(10)
            Width = ConstantTable2.ConstantKeyValue(10)
            Depth = ConstantTable2.ConstantKeyValue(10)
            If ResetAngles Then DisplayType = ConstantTable2.ConstantHashValue(0)

        End Sub

        ''<summary>
        ''  Creates an encoded string containing the control variables
        ''</summary>
        Friend Function Serialize() As String
            Dim S As String = StringTable.GetString(2047710)
            ' Autofit is written as its integer value, so ParseFromString casts it back from a
            ' number.
            Return Version.ToString & S & Rotation.ToString & S & Elevation.ToString & S & ViewerRotation.ToString & S & Zoom.ToString & S & PerspectiveAngle.ToString & S & CInt(Autofit).ToString & S & Height.ToString & S & Width.ToString & S & Depth.ToString & S & DisplayType.ToString
        End Function

        ''<summary>
        ''  Loads the control variables from the string Serialize wrote, in the same field order.
        ''  Text with fewer than the eleven fields resets the layout through ApplyLayoutDefaults.
        ''</summary>
        Friend Sub ParseFromString(InString As String)
            Dim S() As String = {""}
            ' The same table separator is used here as in Serialize, so a string this structure
            ' wrote splits into the fields read below.
            If DelimitedTextParser.GetArguments(InString, StringTable.GetString(2047710), S) < 11 Then
                ApplyLayoutDefaults(True)
                Exit Sub
            End If
            ' The parser fills the fields from S(1).
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(1)))
            Rotation = ShapeDataIo.ParseNumericOrDefault(S(2))
            Elevation = ShapeDataIo.ParseNumericOrDefault(S(3))
            ViewerRotation = ShapeDataIo.ParseNumericOrDefault(S(4))
            Zoom = ShapeDataIo.ParseNumericOrDefault(S(5))
            PerspectiveAngle = ShapeDataIo.ParseNumericOrDefault(S(6))
            Autofit = CType(CInt(ShapeDataIo.ParseNumericOrDefault(S(7))), PASS_2025.Enums._YesNo)
            Height = ShapeDataIo.ParseNumericOrDefault(S(8))
            Width = ShapeDataIo.ParseNumericOrDefault(S(9))
            Depth = ShapeDataIo.ParseNumericOrDefault(S(10))
            DisplayType = CInt(ShapeDataIo.ParseNumericOrDefault(S(11)))
        End Sub

    End Structure

    ''' <summary>
    ''' Holds one 3D wall's visibility, outline, fill, transparency and thickness, which
    ''' ApplyChartWall turns into a Nevron wall.
    ''' </summary>
    <Serializable()> Public Structure WallStructure
        Implements ICloneable

        Public Version As Integer
        ''<summary>
        ''  Should the wall of the data box be displayed or not
        ''</summary>
        Public Active As PASS_2025.Enums._YesNo
        ''<summary>
        ''  Wall outline line style
        ''</summary>
        Public Line As ChartModel.LineGroupsStructure
        ''<summary>
        ''   Wall fill style
        ''</summary>
        Public Fill As ChartModel.FillStructure
        ''<summary>
        ''  Fill transparency
        ''</summary>
        Public Transparency As Integer
        ''<summary>
        ''  Wall thickness
        ''</summary>
        Public Width As Integer

        ''' <summary>
        ''' The Line and Fill structures are copied through their own Clone methods, and the scalar
        ''' fields are copied directly.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone

            Dim W As New WallStructure()
            W.Version = Version
            W.Active = Active
            W.Line = Line.Clone
            W.Fill = Fill.Clone
            W.Transparency = Transparency
            W.Width = Width
            Return W
        End Function

        ''<summary>
        ''  Fills in the default settings for the structure
        ''</summary>
        Friend Sub ApplyWallDefaults(Active As PASS_2025.Enums._YesNo, Color As Color)
            ' Resets every field. The outline uses the table line-group defaults in a gray made of
            ' three equal channels, while the fill takes the given color.
            Version = ConstantTable2.ConstantHashValue(0)
            Me.Active = Active
            ' The Color.FromArgb here is the System.Drawing method, even though the Color
            ' parameter has the same name.
            ButtonImages.FillLineGroupDefault(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), Color.FromArgb(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(316)), Line)
            ButtonImages.FillFillDefaults(Fill, Color)
            Transparency = ConstantTable2.ConstantHashValue(0)
            Width = ConstantTable2.ConstantHashValue(1)

        End Sub

        ''<summary>
        ''  Loads the control variables from the string
        ''</summary>
        Friend Sub ParseFromString(C As String)
            ' S starts with one preset element that DelimitedTextParser.GetArguments fills from C.
            Dim S(ConstantTable2.ConstantHashValue(1) - 1) As String
            S(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2047858)
            ' Fields are read only when the parser reports more than ConstantHashValue(7)
            ' arguments; otherwise the wall resets to an inactive white wall.
            If DelimitedTextParser.GetArguments(C, StringTable.GetString(2047826), S) > ConstantTable2.ConstantHashValue(7) Then
                Dim i As Integer = ConstantTable2.ConstantHashValue(0)
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(i)))
                i = i + ConstantTable2.ConstantHashValue(1)
                Active = CType(CInt(ShapeDataIo.ParseNumericOrDefault(S(i))), PASS_2025.Enums._YesNo)
                i = i + ConstantTable2.ConstantHashValue(1)
                ' The line group and fill fields are themselves encoded strings, read by
                ' ChartSerializer.ParseLineGroups and ChartSerializer.LoadFill.
                ChartSerializer.ParseLineGroups(S(i), Line)
                i = i + ConstantTable2.ConstantHashValue(1)
                ChartSerializer.LoadFill(S(i), Fill)
                i = i + ConstantTable2.ConstantHashValue(1)
                Transparency = CInt(ShapeDataIo.ParseNumericOrDefault(S(i)))
                i = i + ConstantTable2.ConstantHashValue(1)
                Width = CInt(ShapeDataIo.ParseNumericOrDefault(S(i)))
                i = i + ConstantTable2.ConstantHashValue(1)
            Else
                ApplyWallDefaults(CType(ConstantTable2.ConstantHashValue(0), PASS_2025.Enums._YesNo), Color.White)
            End If

        End Sub

        ''<summary>
        ''  Creates an encoded string for all the control variables
        ''</summary>
        Friend Function Serialize() As String
            Dim S As String = StringTable.GetString(2045989)
            ' Writes the fields in the order ParseFromString reads them; the line group and fill
            ' are nested through ChartSerializer's own serializers.
            Return Version.ToString() & S & CInt(Active).ToString() & S & ChartSerializer.SerializeLineGroups(Line) & S & ChartSerializer.SerializeFill(Fill) & S & Transparency.ToString() & S & Width.ToString()
        End Function
    End Structure

End Module
