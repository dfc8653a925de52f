' Turns delimited text records into chart symbol, text-line and tick-mark structures, and builds
' the shared colour palette and button fill table held in GlobalState. Each reader splits its
' input with DelimitedTextParser.SplitFields. It then either assigns fields strictly by position
' or, when too few fields come back, writes a fixed set of defaults. Nested brush, pen, font and
' fill text is handed on to LoadBrush, ParsePen, LoadFont and LoadFill. The two Init routines
' ReDim their arrays, fill chosen slots, and call into ShapeDataIo only after every slot has been
' written.
Partial Friend Module ChartSerializer

    ''' <summary>
    ''' Fills the symbol-type structure f from one delimited record s. Both are ByRef, so f is
    ''' updated in place and the caller sees every assigned member.
    ''' </summary>
    Public Sub ReadSymbolType(ByRef s As String, ByRef f As ChartModel.SymType)
        Dim ss As String
        ' The token buffer is sized from a table constant, and its first slot is seeded with a
        ' string-table entry before splitting. SplitFields receives this array, and its returned
        ' count decides which branch runs.
        Dim tokens(ConstantTable2.ConstantHashValue(1) - 1) As String
        tokens(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2659377)
        Dim token As Integer
        ' Parsing happens only when SplitFields reports more fields than the threshold constant;
        ' otherwise the Else branch writes defaults. Either branch assigns all eight members of f,
        ' so a short record never leaves f half-filled.
        If DelimitedTextParser.SplitFields(s, StringTable.GetString(2659331), tokens) > ConstantTable2.ConstantHashValue(6) Then
            ' token is a running cursor: each field below advances it by the same step before
            ' reading. The layout is purely positional, so inserting or removing one read shifts
            ' every later field.
            token = ConstantTable2.ConstantHashValue(0)

            token = token + ConstantTable2.ConstantHashValue(1)
            ' Numeric fields go through ParseNumericOrDefault and then CInt, which rounds halves
            ' to even and raises OverflowException for values outside the Integer range.
            f.Version = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            ' Brush and pen sub-records arrive as single tokens, so they cannot contain this
            ' reader's own delimiter without being cut apart. LoadBrush and ParsePen expand them
            ' into f.Brsh and f.PN.
            LoadBrush(tokens(token), f.Brsh)

            token = token + ConstantTable2.ConstantHashValue(1)
            ParsePen(tokens(token), f.PN)

            token = token + ConstantTable2.ConstantHashValue(1)
            f.Fontnum = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            f.Radius = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            ' Text is stored exactly as split, with no numeric parsing or trimming here.
            f.Text = tokens(token)

            token = token + ConstantTable2.ConstantHashValue(1)
            f.Type = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            LoadFill(tokens(token), f.Fill)
        Else
            ' Brush, pen and fill defaults are all built from the same string-table entry, passed
            ' through the same loaders used for parsed records. The nested structures therefore go
            ' through identical initialisation in both branches.
            f.Version = ConstantTable2.ConstantHashValue(0)

            ss = StringTable.GetString(2659474)
            LoadBrush(ss, f.Brsh)

            ss = StringTable.GetString(2659474)
            ParsePen(ss, f.PN)

            f.Fontnum = ConstantTable2.ConstantHashValue(0)
            f.Radius = ConstantTable2.ConstantHashValue(0)
            f.Text = StringTable.GetString(2659474)
            f.Type = ConstantTable2.ConstantHashValue(0)

            ss = StringTable.GetString(2659474)
            LoadFill(ss, f.Fill)
        End If
    End Sub

    ''' <summary>
    ''' Fills a text-line record t from s. Layout-dependent fields are written only into the slot
    ''' chosen by t.LayType, and two trailing fields are read only for newer record versions.
    ''' </summary>
    Public Sub ReadTextLine(ByRef s As String, ByRef t As ChartModel.TextLineStructure)
        Dim ss As String
        Dim tokens(ConstantTable2.ConstantHashValue(1) - 1) As String
        ' Same buffer set-up as ReadSymbolType, with its own seed string and delimiter.
        tokens(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2659561)
        Dim token As Integer
        ' The layout fields are kept per layout slot; the record fills the slot of t.LayType.
        t.AllocateArrays()
        ' This guard compares against a different threshold constant from the one used by the
        ' other two readers. A passing record supplies fifteen fields, or seventeen when the
        ' version gate below opens.
        If DelimitedTextParser.SplitFields(s, StringTable.GetString(2659965), tokens) > ConstantTable2.ConstantHashValue(1) Then
            token = ConstantTable2.ConstantHashValue(0)

            token = token + ConstantTable2.ConstantHashValue(1)
            t.Version = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.Active = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.Color = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            ' The font sub-record is a single token handed to LoadFont, so it cannot contain this
            ' reader's delimiter.
            LoadFont(tokens(token), t.Font)

            token = token + ConstantTable2.ConstantHashValue(1)
            ' t.LayType is read but never set in this method, so the caller must set it
            ' beforehand. It must also be a valid index into the arrays AllocateArrays prepares,
            ' or the assignment raises IndexOutOfRangeException.
            t.HortAlign(t.LayType) = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            ' Both location fields are kept as raw strings; no conversion happens here.
            t.LocationH(t.LayType) = tokens(token)

            token = token + ConstantTable2.ConstantHashValue(1)
            t.LocationV(t.LayType) = tokens(token)

            token = token + ConstantTable2.ConstantHashValue(1)
            t.MarginAbove(t.LayType) = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.MarginBelow(t.LayType) = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.Rotation(t.LayType) = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.ShiftH(t.LayType) = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.ShiftV(t.LayType) = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            ' Text sits between numeric fields, so a delimiter inside it would shift Transparency,
            ' VertAlign and the version-gated fields onto the wrong tokens.
            t.Text = tokens(token)

            token = token + ConstantTable2.ConstantHashValue(1)
            t.Transparency = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.VertAlign(t.LayType) = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            ' Only records whose parsed version exceeds the threshold constant carry the two
            ' trailing fields. For older records AutoFlip and LayoutType are not assigned in this
            ' branch and keep whatever t held after AllocateArrays.
            If t.Version > ConstantTable2.ConstantHashValue(0) Then
                token = token + ConstantTable2.ConstantHashValue(1)
                ' The parsed number is cast straight to the _YesNo enum. CType to an enum does not
                ' check that the value is a defined member.
                t.AutoFlip = CType(ShapeDataIo.ParseNumericOrDefault(tokens(token)), PASS_2025.Enums._YesNo)

                token = token + ConstantTable2.ConstantHashValue(1)
                ' LayoutType is a separate member from LayType, which indexes the slot arrays.
                ' Reading it does not change which slot the fields above were written to.
                t.LayoutType = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))
            End If
        Else
            ' The default version uses ConstantHashValue(1), where the other two readers default
            ' their version to ConstantHashValue(0).
            t.Version = ConstantTable2.ConstantHashValue(1)
            t.Active = ConstantTable2.ConstantHashValue(0)
            t.Color = ConstantTable2.ConstantHashValue(0)

            ss = StringTable.GetString(2659941)
            LoadFont(ss, t.Font)

            ' Only the current layout slot is reset; other slots of the per-layout arrays stay as
            ' AllocateArrays left them.
            t.HortAlign(t.LayType) = ConstantTable2.ConstantHashValue(0)
            t.LocationH(t.LayType) = ""
            t.LocationV(t.LayType) = ""
            t.MarginAbove(t.LayType) = ConstantTable2.ConstantHashValue(0)
            t.MarginBelow(t.LayType) = ConstantTable2.ConstantHashValue(0)
            t.Rotation(t.LayType) = ConstantTable2.ConstantHashValue(0)
            t.ShiftH(t.LayType) = ConstantTable2.ConstantHashValue(0)
            t.ShiftV(t.LayType) = ConstantTable2.ConstantHashValue(0)
            t.Text = ""
            t.Transparency = ConstantTable2.ConstantHashValue(0)
            t.VertAlign(t.LayType) = ConstantTable2.ConstantHashValue(0)
            t.AutoFlip = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._YesNo)
            t.LayoutType = ConstantTable2.ConstantHashValue(0)
        End If
    End Sub

    ''' <summary>
    ''' Fills the tick-mark structure t from s with the same split-then-position pattern. TickFill
    ''' is the only nested sub-record.
    ''' </summary>
    Public Sub ReadTickmark(ByRef s As String, ByRef t As ChartModel.TickmarkStructure)
        Dim ss As String
        Dim tokens(ConstantTable2.ConstantHashValue(1) - 1) As String
        tokens(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2659922)
        Dim token As Integer
        ' Uses the same threshold constant as ReadSymbolType; a passing record supplies eight
        ' fields after the start position.
        If DelimitedTextParser.SplitFields(s, StringTable.GetString(2659915), tokens) > ConstantTable2.ConstantHashValue(6) Then
            token = ConstantTable2.ConstantHashValue(0)

            token = token + ConstantTable2.ConstantHashValue(1)
            t.Version = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.Active = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.AxisFill = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            ' The tick fill arrives as one nested token and is expanded by LoadFill into
            ' t.TickFill.
            LoadFill(tokens(token), t.TickFill)

            token = token + ConstantTable2.ConstantHashValue(1)
            t.Width = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.Length = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.Position = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))

            token = token + ConstantTable2.ConstantHashValue(1)
            t.Transparency = CInt(ShapeDataIo.ParseNumericOrDefault(tokens(token)))
        Else
            ' Defaults cover the same eight members as the parsed branch. Width and Length take
            ' different table constants from the rest, and the fill is rebuilt through LoadFill
            ' from a string-table entry.
            t.Version = ConstantTable2.ConstantHashValue(0)
            t.Active = ConstantTable2.ConstantHashValue(0)
            t.AxisFill = ConstantTable2.ConstantHashValue(0)

            ss = StringTable.GetString(2659906)
            LoadFill(ss, t.TickFill)

            t.Width = ConstantTable2.ConstantHashValue(1)
            t.Length = ConstantTable2.ConstantHashValue(2)
            t.Position = ConstantTable2.ConstantHashValue(0)
            t.Transparency = ConstantTable2.ConstantHashValue(0)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the chart colour table in GlobalState.ChartColors from computed colours. It also
    ''' sets the background colours and size fields, then refreshes ShapeDataIo's index tables.
    ''' </summary>
    Public Sub InitColorPalette()
        ' Writes directly into the shared GlobalState.ChartColors, so every reader of it sees the
        ' new palette once this returns.
        With GlobalState.ChartColors
            .rgbBack = Color.WhiteSmoke
            .BackColor = Color.White
            ' nColors is set before the ReDim because it supplies the array's upper bound. Height
            ' and Depth share one constant.
            .nColors = ConstantTable2.ConstantHashValue(107)
            .Height = ConstantTable2.ConstantHashValue(65)
            .Depth = ConstantTable2.ConstantHashValue(65)
            ' ReDim without Preserve discards the old contents and gives Values3 indexes 0 through
            ' nColors inclusive, one more element than nColors. Only the slots assigned below
            ' receive colours; the rest keep the element type's default value.
            ReDim .Values3(.nColors)
            ' Entries come in groups of three sharing the first two HslToColor arguments. In most
            ' groups the third argument steps through ConstantKeyValue(737), (738) and (101); the
            ' group built on (370) uses (230) in place of (101). Each result is stored as a packed
            ' ARGB Integer via ToArgb.
            .Values3(ConstantTable2.ConstantHashValue(1)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(737)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(3)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(738)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(41)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(101)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(2)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(170), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(737)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(31)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(170), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(738)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(120)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(170), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(101)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(12)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(370), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(737)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(48)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(370), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(738)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(86)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(370), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(230)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(7)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(172), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(737)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(18)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(172), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(738)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(87)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(172), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(101)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(15)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(371), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(737)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(67)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(371), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(738)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(88)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(371), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(101)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(8)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(372), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(737)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(26)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(372), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(738)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(66)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(372), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(101)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(6)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(373), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(737)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(68)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(373), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(738)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(458)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(373), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(101)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(24)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(374), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(737)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(64)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(374), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(738)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(30)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(374), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(101)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(25)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(375), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(737)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(121)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(375), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(738)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(102)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(375), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(101)).ToArgb
            ' The last three entries share their first two arguments, both ConstantKeyValue(5),
            ' and vary only the third.
            .Values3(ConstantTable2.ConstantHashValue(4)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270)).ToArgb
            .Values3(ConstantTable2.ConstantHashValue(65)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(229)).ToArgb
            ' This index uses the same constant as nColors, so the final entry fills the top slot
            ' of the array.
            .Values3(ConstantTable2.ConstantHashValue(107)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5)).ToArgb
        End With
        ' The shape index tables are refreshed only after every palette slot above has been
        ' written.
        ShapeDataIo.FillShapeIndexTables()
    End Sub

    ''' <summary>
    ''' Rebuilds the button fill table in GlobalState.ButtonLayout, holding a no-fill slot plus
    ''' solid, two-colour, linear, multi-colour and path gradient slots. ShapeDataIo.WriteFillStyles
    ''' is called once the table is complete.
    ''' </summary>
    Public Sub InitFillStyles()
        ' All three fill arrays are recreated on every call. FillsA and FillsB are only sized
        ' here, so their entries keep default values after this routine.
        With GlobalState.ButtonLayout
            .FirstCount = ConstantTable2.ConstantHashValue(206)
            .SecondCount = ConstantTable2.ConstantHashValue(65)
            .ThirdCount = ConstantTable2.ConstantHashValue(65)
            ' Each ReDim uses its count as an upper bound, giving BlueFills FirstCount + 1
            ' elements. The count fields are set first because the ReDims read them.
            ReDim .BlueFills(.FirstCount)
            ReDim .FillsA(.SecondCount)
            ReDim .FillsB(.ThirdCount)
            ' The no-fill slot and the solid-fill slots below use exactly the same set of index
            ' constants that InitColorPalette assigns in Values3. Each palette index therefore has
            ' a matching entry here.
            ButtonImages.SetNoFill(.BlueFills(ConstantTable2.ConstantHashValue(1)))
            ' Solid fills take a packed ARGB Integer, as the Color.WhiteSmoke.ToArgb and
            ' Color.DimGray.ToArgb arguments among the table constants show.
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(2)), Color.WhiteSmoke.ToArgb)
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(12)), ConstantTable2.ConstantHashValue(3471))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(3472))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(3473))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(3474))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(3484))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(24)), ConstantTable2.ConstantHashValue(3475))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(25)), ConstantTable2.ConstantHashValue(3476))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(4)), ConstantTable2.ConstantHashValue(3485))
            ' -1 as an ARGB Integer has all four bytes set to 0xFF, which is opaque white, the
            ' same value Color.White.ToArgb returns.
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(3)), -1)
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(31)), ConstantTable2.ConstantHashValue(3461))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(48)), ConstantTable2.ConstantHashValue(3463))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(18)), ConstantTable2.ConstantHashValue(3464))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(67)), ConstantTable2.ConstantHashValue(3465))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(26)), ConstantTable2.ConstantHashValue(3466))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(68)), ConstantTable2.ConstantHashValue(3467))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(64)), ConstantTable2.ConstantHashValue(3468))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(121)), ConstantTable2.ConstantHashValue(3469))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(65)), ConstantTable2.ConstantHashValue(3470))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(41)), ConstantTable2.ConstantHashValue(3462))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(120)), Color.DimGray.ToArgb)
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(86)), ConstantTable2.ConstantHashValue(3477))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(87)), ConstantTable2.ConstantHashValue(3478))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(88)), ConstantTable2.ConstantHashValue(3479))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(66)), ConstantTable2.ConstantHashValue(3480))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(458)), ConstantTable2.ConstantHashValue(3488))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(30)), ConstantTable2.ConstantHashValue(3481))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(102)), ConstantTable2.ConstantHashValue(3482))
            ButtonImages.SetSolidFill(.BlueFills(ConstantTable2.ConstantHashValue(107)), ConstantTable2.ConstantHashValue(3489))
            ' Two-colour fills pair ten of the solid-fill colour constants with -1. The linear
            ' gradients that follow reuse the same ten colours in the same order.
            ButtonImages.SetTwoColorFill(.BlueFills(ConstantTable2.ConstantHashValue(9)), ConstantTable2.ConstantHashValue(3463), -1)
            ButtonImages.SetTwoColorFill(.BlueFills(ConstantTable2.ConstantHashValue(112)), ConstantTable2.ConstantHashValue(3464), -1)
            ButtonImages.SetTwoColorFill(.BlueFills(ConstantTable2.ConstantHashValue(10)), ConstantTable2.ConstantHashValue(3465), -1)
            ButtonImages.SetTwoColorFill(.BlueFills(ConstantTable2.ConstantHashValue(113)), ConstantTable2.ConstantHashValue(3480), -1)
            ButtonImages.SetTwoColorFill(.BlueFills(ConstantTable2.ConstantHashValue(19)), ConstantTable2.ConstantHashValue(3488), -1)
            ButtonImages.SetTwoColorFill(.BlueFills(ConstantTable2.ConstantHashValue(20)), ConstantTable2.ConstantHashValue(3468), -1)
            ButtonImages.SetTwoColorFill(.BlueFills(ConstantTable2.ConstantHashValue(22)), ConstantTable2.ConstantHashValue(3482), -1)
            ButtonImages.SetTwoColorFill(.BlueFills(ConstantTable2.ConstantHashValue(23)), ConstantTable2.ConstantHashValue(3470), -1)
            ButtonImages.SetTwoColorFill(.BlueFills(ConstantTable2.ConstantHashValue(21)), ConstantTable2.ConstantHashValue(3477), -1)
            ButtonImages.SetTwoColorFill(.BlueFills(ConstantTable2.ConstantHashValue(147)), ConstantTable2.ConstantHashValue(3462), -1)
            ' Each linear gradient passes the same ConstantSingleValue(15) and places its base
            ' colour at both ends with -1 between them.
            ButtonImages.SetGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(110)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3463), -1, ConstantTable2.ConstantHashValue(3463))
            ButtonImages.SetGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(213)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3464), -1, ConstantTable2.ConstantHashValue(3464))
            ButtonImages.SetGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(111)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3465), -1, ConstantTable2.ConstantHashValue(3465))
            ButtonImages.SetGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(118)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3480), -1, ConstantTable2.ConstantHashValue(3480))
            ButtonImages.SetGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(108)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3488), -1, ConstantTable2.ConstantHashValue(3488))
            ButtonImages.SetGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(109)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3468), -1, ConstantTable2.ConstantHashValue(3468))
            ButtonImages.SetGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(27)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3482), -1, ConstantTable2.ConstantHashValue(3482))
            ButtonImages.SetGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(114)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3470), -1, ConstantTable2.ConstantHashValue(3470))
            ButtonImages.SetGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(119)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3477), -1, ConstantTable2.ConstantHashValue(3477))
            ButtonImages.SetGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(32)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3462), -1, ConstantTable2.ConstantHashValue(3462))
            ' The two multi-colour gradients mix solid-fill colour constants with others from 4766
            ' to 4769 that no solid fill uses. The first one starts and ends with the same
            ' constant.
            ButtonImages.SetMultiColorGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(33)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(4766), ConstantTable2.ConstantHashValue(3463), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(4767), ConstantTable2.ConstantHashValue(3468), ConstantTable2.ConstantHashValue(4766))
            ButtonImages.SetMultiColorGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(94)), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(4768), ConstantTable2.ConstantHashValue(3466), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(4769), ConstantTable2.ConstantHashValue(3464), ConstantTable2.ConstantHashValue(3470))
            ' Path gradients cover eight of the ten gradient colours, leaving out 3465 and 3488.
            ' All share the same shape and geometry arguments and pair their colour with -1.
            ButtonImages.SetPathGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(5)), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantHashValue(3463), -1)
            ButtonImages.SetPathGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(97)), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantHashValue(3464), -1)
            ButtonImages.SetPathGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(95)), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantHashValue(3480), -1)
            ButtonImages.SetPathGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(258)), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantHashValue(3468), -1)
            ButtonImages.SetPathGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(170)), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantHashValue(3482), -1)
            ButtonImages.SetPathGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(103)), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantHashValue(3470), -1)
            ButtonImages.SetPathGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(101)), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantHashValue(3477), -1)
            ' This index uses the same constant as FirstCount, so the last path gradient occupies
            ' the top slot of BlueFills.
            ButtonImages.SetPathGradientFill(.BlueFills(ConstantTable2.ConstantHashValue(206)), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantSingleValue(65), ConstantTable2.ConstantHashValue(3462), -1)
        End With
        ' Called only after every BlueFills slot above has been set.
        ShapeDataIo.WriteFillStyles()
    End Sub

End Module
