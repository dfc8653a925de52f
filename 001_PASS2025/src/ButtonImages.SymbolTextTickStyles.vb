' Fills chart-model symbol, text-line and tickmark structures with styling values, and provides
' small numeric helpers for formatting, parsing and folding values. Each styling routine sets one
' field first and then runs a dispatch loop. In that loop a state variable is XOR-combined with a
' table constant, and the result picks which field assignment runs next, until a terminal case
' returns. Fills are written through SetPathGradientFill, SetSolidFill and SetFillColor. Text-line
' array fields are written only at the index held in LayType. ByRef structures are changed in
' place, while BuildTextLine returns a new structure instead.
Partial Module ButtonImages

    ''' <summary>
    ''' Sets the symbol's version, border, radius, font, shape and a path-gradient fill from table
    ''' constants, then compares shapeValue with a table constant. On a mismatch it leaves the main
    ''' loop for a second loop, driven by tail, that overrides the percent size and border width,
    ''' applies a solid fill and stores shapeValue as the shape. fillIndex is passed by reference to
    ''' both fill helpers, so any change they make reaches the caller.
    ''' </summary>
    Public Sub ApplySymbolStyle(ByRef symbol As ChartModel.SymbolStructure, ByVal shapeValue As Integer, ByRef fillIndex As Integer)
        Dim stage As Integer
        Dim route As Integer
        Dim tail As Integer

        symbol.Version = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        stage = stage Xor ConstantTable2.ConstantHashValue(678)
        GoTo L2
L1:
        route = route Xor ConstantTable2.ConstantHashValue(52)
        ' route is XOR-decoded here. One outcome dispatches on stage, one restarts from the
        ' SeedKey stage, and one decodes stage again. A route with no match falls through to the
        ' block that reloads route from the table.
        Select Case route
            Case 172
                ' Each stage value maps to a single field assignment. A stage with no match goes
                ' to the block that zeroes route and decodes again, so an unrecognised state keeps
                ' looping and never writes a field.
                Select Case stage
                    Case -178
                        GoTo L4
                    Case -177
                        GoTo L5
                    Case -176
                        GoTo L6
                    Case -175
                        GoTo L7
                    Case -174
                        GoTo L8
                    Case -173
                        GoTo L9
                    Case -172
                        GoTo L10
                    Case -171
                        GoTo L11
                    Case -170
                        GoTo L12
                    Case -169
                        GoTo L13
                    Case -168
                        GoTo L14
                    Case -167
                        GoTo L15
                    Case -166
                        GoTo L16
                End Select
                GoTo L20
            Case 173
                GoTo L3
            Case 174
                GoTo L0
        End Select
L2:
        route = ConstantTable2.ConstantHashValue(1)
        GoTo L1
L3:
        ' The first stage comes from SeedKey, so that lookup decides which field is written first.
        stage = Support.ValueSource.SeedKey(90)
        route = 3
        GoTo L1
L4:
        symbol.FillTransparency = ConstantTable2.ConstantHashValue(0)
        stage = -27
        GoTo L0
L5:
        symbol.FontSize = ConstantTable2.ConstantHashValue(4)
        stage = -28
        GoTo L0
L6:
        symbol.BorderColor = Color.Black
        stage = -19
        GoTo L0
L7:
        symbol.Radius = ConstantTable2.ConstantFloatValue(41)
        stage = -30
        GoTo L0
L8:
        ' The gradient fill takes fillIndex by reference. When the shape check later fails, the
        ' solid fill in the tail loop also writes symbol.Fill, and that write comes after this
        ' one.
        SetPathGradientFill(symbol.Fill, ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(83), ConstantTable2.ConstantFloatValue(69), fillIndex, -1)
        stage = -29
        GoTo L0
L9:
        symbol.Shape.Value = ConstantTable2.ConstantHashValue(161)
        stage = -25
        GoTo L0
L10:
        symbol.BorderWidth = ConstantTable2.ConstantFloatValue(15)
        stage = -26
        GoTo L0
L11:
        symbol.Shape.Text = ""
        stage = -20
        GoTo L0
L12:
        symbol.PcntSize = ConstantTable2.ConstantFloatValue(82)
        stage = -17
        GoTo L0
L13:
        symbol.BorderColorTransparency = ConstantTable2.ConstantHashValue(0)
        stage = -5
        GoTo L0
L14:
        symbol.Shape.FontName = StringTable.LookupText(3218898)
        stage = -32
        GoTo L0
L15:
        ' This is the only step that reads shapeValue. When shapeValue equals the table constant,
        ' the loop carries on with a new stage from GetCaseValue. Otherwise control moves to the
        ' override path and never comes back to the main loop.
        If shapeValue <> ConstantTable2.ConstantHashValue(3492) Then GoTo L17
        stage = TrialBoundsThree.GetCaseValue(103)
        GoTo L0
L16:
        Return
L17:
        ' The override path starts by replacing the percent size set earlier. The tail cases then
        ' set the border width, the solid fill and the caller's shape value.
        symbol.PcntSize = ConstantTable2.ConstantFloatValue(9)
        GoTo L19
L18:
        tail = tail Xor ConstantTable2.ConstantHashValue(633)
        Select Case tail
            Case 183
                symbol.BorderWidth = ConstantTable2.ConstantFloatValue(0)
                tail = 14
                GoTo L18
            Case 184
                SetSolidFill(symbol.Fill, fillIndex)
                tail = 13
                GoTo L18
            Case 185
                ' Once the caller's shape value is stored, tail is reloaded from the table and
                ' decoding continues until the Return case.
                symbol.Shape.Value = shapeValue
                GoTo L21
            Case 186
                Return
        End Select
L19:
        tail = ConstantTable2.ConstantHashValue(0)
        GoTo L18
L20:
        route = 0
        GoTo L1
L21:
        tail = ConstantTable2.ConstantHashValue(67)
        GoTo L18
    End Sub

    ''' <summary>
    ''' Returns an empty string when the value equals the same ConstantKeyValue(9) that
    ''' ParseAbsoluteNumber returns for text that is not numeric. Non-numeric input therefore
    ''' round-trips to blank text. Any other value goes through CStr, which follows the current
    ''' culture's number format.
    ''' </summary>
    Public Function FormatOptionalNumber(ByVal value As Double) As String

        If value = ConstantTable2.ConstantKeyValue(9) Then
            Return ""
        End If

        Return CStr(value)
    End Function

    ''' <summary>
    ''' Values up to the limit ConstantHashValue(4526) pass through unchanged. Above the limit, the
    ''' excess is subtracted from ConstantHashValue(0). With limit L and base B, the input L+3
    ''' returns B-3, so results count back down from B as the input rises.
    ''' </summary>
    Public Function FoldOverLimit(ByVal value As Integer) As Integer

        If value <= ConstantTable2.ConstantHashValue(4526) Then Return value
        Return ConstantTable2.ConstantHashValue(0) - (value - ConstantTable2.ConstantHashValue(4526))

    End Function

    ''' <summary>
    ''' Rejects text that IsNumeric refuses by returning the sentinel ConstantKeyValue(9). Otherwise
    ''' it returns the magnitude, so "-2.5" gives 2.5. Both IsNumeric and CDbl follow the current
    ''' culture's decimal separator.
    ''' </summary>
    Public Function ParseAbsoluteNumber(ByVal text As String) As Double

        If Not IsNumeric(text) Then Return ConstantTable2.ConstantKeyValue(9)
        Return Math.Abs(CDbl(text))

    End Function

    ''' <summary>
    ''' Resets a symbol to its point defaults: light-gray border and fill, table-driven
    ''' transparencies, percent size, font, shape and border width, and a radius taken from
    ''' GlobalState. branch chooses between restarting, running a stage assignment and decoding
    ''' stage again, while route chooses how branch is reloaded or used.
    ''' </summary>
    Public Sub ResetSymbolDefaults(ByRef symbol As ChartModel.SymbolStructure)
        '******************************************************************************************
        'Purpose:   Default symbology for datum structure...
        '******************************************************************************************
        Dim stage As Integer
        Dim branch As Integer
        Dim route As Integer

        symbol.Version = ConstantTable2.ConstantHashValue(1)
        GoTo L5
L0:
        stage = stage Xor ConstantTable2.ConstantHashValue(49)
        GoTo L4
L1:
        branch = branch Xor ConstantTable2.ConstantHashValue(49)
        GoTo L3
L2:
        route = route Xor ConstantTable2.ConstantHashValue(271)
        Select Case route
            Case 181
                GoTo L4
            Case 182
                Select Case branch
                    Case -176
                        GoTo L5
                    Case -175
                        GoTo L6
                    Case -174
                        GoTo L7
                End Select
                route = 26
                GoTo L2
            Case 183
                GoTo L1
        End Select
L3:
        route = ConstantTable2.ConstantHashValue(88)
        GoTo L2
L4:
        branch = Support.ValueSource.SeedKey(90)
        route = 24
        GoTo L2
L5:
        stage = ConstantTable2.ConstantHashValue(86)
        branch = -7
        GoTo L1
L6:
        ' A stage with no matching case sets branch and decodes again rather than leaving, so only
        ' the terminal case ends the routine.
        Select Case stage
            Case 184
                symbol.BorderColor = Color.LightGray
                stage = 18
                GoTo L0
            Case 185
                symbol.BorderColorTransparency = ConstantTable2.ConstantHashValue(0)
                stage = 105
                GoTo L0
            Case 186
                symbol.FillTransparency = ConstantTable2.ConstantHashValue(0)
                stage = 106
                GoTo L0
            Case 187
                SetFillColor(symbol.Fill, Color.LightGray)              'Add attribute to this point symbol
                stage = 104
                GoTo L0
            Case 188
                ' The radius is read from global state at call time, so the default follows
                ' whatever PointRadius currently holds.
                symbol.Radius = GlobalState.PointRadius                 'Point radius (use scaling)
                stage = 17
                GoTo L0
            Case 189
                symbol.PcntSize = ConstantTable2.ConstantFloatValue(9)  'Marker % size relative to scale
                stage = ConstantTable2.ConstantHashValue(816)
                GoTo L0
            Case 190
                symbol.Shape.FontName = StringTable.LookupText(3219030)
                stage = 20
                GoTo L0
            Case 191
                symbol.Shape.Text = ""
                stage = 19
                GoTo L0
            Case 192
                symbol.Shape.Value = ConstantTable2.ConstantHashValue(161)
                stage = 21
                GoTo L0
            Case 193
                symbol.FontSize = ConstantTable2.ConstantHashValue(4)
                stage = 22
                GoTo L0
            Case 194
                symbol.BorderWidth = ConstantTable2.ConstantFloatValue(0)
                stage = 16
                GoTo L0
            Case 195
                Return
            Case Else
                branch = -5
                GoTo L1
        End Select
L7:
        GoTo L0
    End Sub

    ''' <summary>
    ''' Copies the given values into an existing text line: active flag, text, ARGB colour, font,
    ''' rotation, alignments and margins. Rotation, alignments and margins are arrays indexed by
    ''' line.LayType. Only the slot for the current layout type changes, and those arrays must
    ''' already have an element at that index.
    ''' </summary>
    Public Sub ApplyTextLine(ByRef line As ChartModel.TextLineStructure, ByVal active As Integer, ByVal text As String, ByVal fontSize As Integer _
                    , ByVal textColor As System.Drawing.Color, ByVal fontName As String, ByVal bold As Integer, ByVal italics As Integer _
                   , ByVal underline As Integer, ByVal rotation As Integer, ByVal hortAlign As Integer, ByVal vertAlign As Integer, ByVal marginAbove As Integer, ByVal marginBelow As Integer)
        '******************************************************************************************************
        'Purpose: Load a known Textline into a TextLine structure.
        '******************************************************************************************************
        Dim stage As Integer
        Dim branch As Integer
        Dim route As Integer

        line.Active = active
        GoTo L5
L0:
        stage = stage Xor ConstantTable2.ConstantHashValue(62)
        GoTo L4
L1:
        branch = branch Xor ConstantTable2.ConstantHashValue(678)
        GoTo L3
L2:
        route = route Xor ConstantTable2.ConstantHashValue(681)
        Select Case route
            Case 172
                GoTo L4
            Case 173
                Select Case branch
                    Case 182
                        GoTo L5
                    Case 183
                        GoTo L6
                    Case 184
                        GoTo L7
                End Select
                route = 26
                GoTo L2
            Case 174
                GoTo L1
        End Select
L3:
        route = ConstantTable2.ConstantHashValue(458)
        GoTo L2
L4:
        branch = ConstantTable2.ConstantHashValue(2)
        route = 24
        GoTo L2
L5:
        stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
        branch = 13
        GoTo L1
L6:
        Select Case stage
            Case -177
                line.MarginAbove(line.LayType) = marginAbove
                stage = -30
                GoTo L0
            Case -176
                line.MarginBelow(line.LayType) = marginBelow
                stage = SampleSizeCalculator2.SelectConstant(73)
                GoTo L0
            Case -175
                ' The colour is stored as the integer from ToArgb, so its alpha channel is kept
                ' alongside RGB.
                line.Color = textColor.ToArgb
                stage = -32
                GoTo L0
            Case -174
                line.Rotation(line.LayType) = rotation
                stage = -26
                GoTo L0
            Case -173
                line.VertAlign(line.LayType) = vertAlign
                stage = -3
                GoTo L0
            Case -172
                line.HortAlign(line.LayType) = hortAlign
                stage = -31
                GoTo L0
            Case -171
                line.Text = text                                 'Insert the parts
                stage = -29
                GoTo L0
            Case -170
                ' The font fields are copied together. bold, italics and underline stay integers
                ' exactly as the caller passed them.
                With line.Font
                    .Bold = bold
                    .Italics = italics
                    .Underline = underline
                    .FontName = fontName
                    .Size = fontSize
                End With
                stage = -27
                GoTo L0
            Case -169
                Return
            Case Else
                branch = 3
                GoTo L1
        End Select
L7:
        GoTo L0
    End Sub

    ''' <summary>
    ''' Writes the same fields as ApplyTextLine, plus transparency, into a local structure and
    ''' returns it. The caller gets a new value rather than changing one in place. The per-layout
    ''' arrays are again indexed by that structure's LayType.
    ''' </summary>
    Public Function BuildTextLine(ByVal active As Integer, ByVal text As String, ByVal fontSize As Integer _
   , ByVal textColor As System.Drawing.Color, ByVal fontName As String, ByVal bold As Integer _
   , ByVal italics As Integer, ByVal underline As Integer, ByVal rotation As Integer _
   , ByVal hortAlign As Integer, ByVal vertAlign As Integer, ByVal marginAbove As Integer, ByVal marginBelow As Integer, ByVal transparency As Integer) As ChartModel.TextLineStructure
        '****************************************************************************************************
        'Description: Load a TextLine structure with predetermined values.
        '
        'Outputs:   TextLine structure with variables added.
        '****************************************************************************************************
        Dim line As ChartModel.TextLineStructure
        Dim stage As Integer
        Dim branch As Integer
        Dim route As Integer

        line.Active = active
        GoTo L6
L0:
        stage = stage Xor ConstantTable2.ConstantHashValue(53)
        GoTo L4
L1:
        branch = branch Xor ConstantTable2.ConstantHashValue(678)
        GoTo L3
L2:
        route = route Xor ConstantTable2.ConstantHashValue(52)
        Select Case route
            Case 174
                GoTo L4
            Case 175
                Select Case branch
                    Case 175
                        GoTo L5
                    Case 176
                        GoTo L6
                    Case 177
                        GoTo L7
                End Select
                route = 3
                GoTo L2
            Case 176
                GoTo L1
        End Select
L3:
        route = ConstantTable2.ConstantHashValue(2)
        GoTo L2
L4:
        branch = ConstantTable2.ConstantHashValue(66)
        route = 29
        GoTo L2
L5:
        Select Case stage
            Case -181
                line.MarginBelow(line.LayType) = marginBelow
                stage = -3
                GoTo L0
            Case -180
                line.Text = text                                 'Insert the parts
                stage = -31
                GoTo L0
            Case -179
                line.HortAlign(line.LayType) = hortAlign
                stage = -2
                GoTo L0
            Case -178
                line.Rotation(line.LayType) = rotation
                stage = -1
                GoTo L0
            Case -177
                line.Color = textColor.ToArgb
                stage = -29
                GoTo L0
            Case -176
                line.VertAlign(line.LayType) = vertAlign
                stage = -32
                GoTo L0
            Case -175
                line.MarginAbove(line.LayType) = marginAbove
                stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                GoTo L0
            Case -174
                With line.Font
                    .Bold = bold
                    .Italics = italics
                    .Underline = underline
                    .FontName = fontName
                    .Size = fontSize
                End With
                stage = -6
                GoTo L0
            Case -173
                ' Only this routine writes transparency; ApplyTextLine has no such parameter.
                line.Transparency = transparency
                stage = -4
                GoTo L0
            Case -172
                Return line
            Case Else
                branch = 5
                GoTo L1
        End Select
L6:
        stage = SampleSizeCalculator2.SelectConstant(71)
        branch = 4
        GoTo L1
L7:
        GoTo L0
    End Function

    ''' <summary>
    ''' Writes the active flag first, then the position, width, length and fill colour of the
    ''' tickmark passed by reference. The colour goes through SetFillColor into TickFill, not into a
    ''' colour field.
    ''' </summary>
    Public Sub ApplyTickmark(ByVal active As Integer, ByVal width As Integer, ByVal length As Integer, ByVal position As Integer, ByVal tickColor As Color, ByRef tick As ChartModel.TickmarkStructure)
        Dim stage As Integer
        Dim branch As Integer
        Dim route As Integer

        tick.Active = active
        GoTo L6
L0:
        stage = stage Xor ConstantTable2.ConstantHashValue(637)
        GoTo L4
L1:
        branch = branch Xor ConstantTable2.ConstantHashValue(633)
        GoTo L3
L2:
        route = route Xor ConstantTable2.ConstantHashValue(218)
        Select Case route
            Case -173
                Select Case branch
                    Case 179
                        GoTo L5
                    Case 180
                        GoTo L6
                    Case 181
                        GoTo L7
                End Select
                GoTo L8
            Case -172
                GoTo L4
            Case -171
                GoTo L1
        End Select
L3:
        route = SampleSizeCalculator2.SelectConstant(78)
        GoTo L2
L4:
        branch = ConstantTable2.ConstantHashValue(7)
        route = -1
        GoTo L2
L5:
        Select Case stage
            Case -173
                SetFillColor(tick.TickFill, tickColor)
                stage = Support.ValueSource.SeedKey(85)
                GoTo L0
            Case -172
                tick.Position = position
                stage = -21
                GoTo L0
            Case -171
                tick.Width = width
                stage = -18
                GoTo L0
            Case -170
                tick.Length = length
                ' The length case reaches the shared stage reload through a separate label. The
                ' effect matches the other cases: a new stage is set and decoding continues.
                GoTo L9
            Case -169
                Return
            Case Else
                branch = 3
                GoTo L1
        End Select
L6:
        stage = HypothesisSolverA.MapCodeToValue(113)
        branch = 2
        GoTo L1
L7:
        GoTo L0
L8:
        route = -2
        GoTo L2
L9:
        stage = -20
        GoTo L0
    End Sub
End Module
