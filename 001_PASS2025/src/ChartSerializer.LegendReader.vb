' Fills a chart legend structure from one delimited record, or with a fixed default layout when
' the record carries too few fields. The record is split once into a string array, and a single
' cursor walks it. The cursor first reads a fixed block of legend-wide settings, then four
' sections of repeated label entries, each introduced by its own upper bound and options. Before
' each section's array is sized, EnsureLegendEntriesFit compares the declared entry count with the
' fields still left after the cursor and throws InvalidDataException on a mismatch. Nested values
' such as text lines, fills and frame lines are handed, one field each, to their own readers.
Partial Module ChartSerializer
    ''' <summary>
    ''' Legend is written field by field. Every array in it (EntryOrder, GroupOrder and the four
    ''' label arrays) is rebuilt with ReDim without Preserve, so earlier entries are discarded on
    ''' both paths.
    ''' </summary>
    Public Sub ReadLegend(ByRef PSData As String, ByRef Legend As ChartModel.LegendType)
        ' S starts as a one-element placeholder. The count returned by SplitFields, not S.Length,
        ' decides which path runs.
        Dim S() As String = {"Legend"}
        ' Three or fewer fields means there is no usable legend in the record. A complete default
        ' legend is built instead, and the method returns without reading S.
        If DelimitedTextParser.SplitFields(PSData, StringTable.GetString(2607196), S) <= 3 Then
            Legend.Version = 0
            Legend.Active = 0
            Legend.ActiveOnlyIfMultiGroups = 1
            Legend.NumColumns = 0
            Legend.EntryDirection = 0
            ' An upper bound of 6 gives seven slots. Only indices 0 to 2 and the slot chosen by
            ' ConstantHashValue(12) are set here; any other slot keeps its type's default value.
            ReDim Legend.EntryOrder(6)
            Legend.EntryOrder(0) = 0
            Legend.EntryOrder(1) = 1
            Legend.EntryOrder(2) = 2
            Legend.EntryOrder(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(12)
            ' Empty strings go through the same readers the parse path uses, so Label, Label2,
            ' Frame and Fill receive whatever those readers build from an empty field.
            ReadTextLine("", Legend.Label)
            ReadTextLine("", Legend.Label2)
            ParseLineGroups("", Legend.Frame)
            Legend.FrameAddEnds.Active = 0
            LoadFill("", Legend.Fill)
            Legend.GLabColorSource = 0
            Legend.GLabTextSource = 1
            ' NumGLab is an upper bound, not a count. With 149, the arrays become GLab(0 To 149)
            ' and GroupOrder(0 To 149), 150 entries each, and the loop runs inclusive to it.
            Legend.NumGLab = 149
            ReDim Legend.GLab(Legend.NumGLab)
            ReDim Legend.GroupOrder(Legend.NumGLab)
            Legend.GLabDisplayAsSquares = 0
            Legend.GLabUseActualSymSize = 0
            Legend.VertSpacingType = 0
            For I As Integer = 0 To Legend.NumGLab
                Legend.GroupOrder(I) = I
                With Legend.GLab(I)
                    .TxT = CType(WindowHelpers.DeepCopy(ButtonImages.BuildTextLine(1, "GLab" & I.ToString, 24, Color.Black, "Arial", 0, 0, 0, 0, 1, 1, 8, 8, 0)), ChartModel.TextLineStructure)
                    .Title = CType(WindowHelpers.DeepCopy(ButtonImages.BuildTextLine(1, "Z", 24, Color.Black, "Arial", 0, 0, 0, 0, 1, 1, 8, 8, 0)), ChartModel.TextLineStructure)
                    .SymbolSize = 149
                    .Show = 1
                    .CustomFont = 0
                    .CustomLabel = 0
                    .CustomLayout = 0
                    .CustomTitle = 0
                    .CustomSize = 0
                    .NewColumn = 0
                    .ShowVertSpace = 0
                    .VerticalSpace = 4
                End With
            Next
            Legend.TLabColorSource = 0
            Legend.TLabWidthSource = 0
            ' An upper bound of 3 yields four entries. They reuse the "GLab" prefix, so their
            ' texts run from "GLab0" to "GLab3".
            Legend.NumTLab = 3
            ReDim Legend.TLab(Legend.NumTLab)
            For I As Integer = 0 To Legend.NumTLab
                With Legend.TLab(I)
                    .TxT = CType(WindowHelpers.DeepCopy(ButtonImages.BuildTextLine(1, "GLab" & I.ToString, 24, Color.Black, "Arial", 0, 0, 0, 0, 1, 1, 8, 8, 0)), ChartModel.TextLineStructure)
                    .Title = CType(WindowHelpers.DeepCopy(ButtonImages.BuildTextLine(1, "Z", 24, Color.Black, "Arial", 0, 0, 0, 0, 1, 1, 8, 8, 0)), ChartModel.TextLineStructure)
                    .Width = 1
                    .Show = 1
                    .CustomFont = 0
                    .CustomWidth = 0
                    .CustomLength = 0
                    .CustomLayout = 0
                    .CustomTitle = 0
                    .Length = 65
                    .ShowByGroups = 0
                    .LabelOrder = 0
                    .CombiningText = ";"
                    .ShowSymbols = 0
                    .NewColumn = 0
                    .ShowVertSpace = 0
                    .VerticalSpace = 4
                End With
            Next
            Legend.VLabColorSource = 0
            Legend.VLabWidthSource = 0
            ' An upper bound of 0 yields a single entry at index 0. The fourth section below is
            ' sized the same way.
            Legend.NumVLab = 0
            ReDim Legend.VLab(Legend.NumVLab)
            For I As Integer = 0 To Legend.NumVLab
                With Legend.VLab(I)
                    .TxT = CType(WindowHelpers.DeepCopy(ButtonImages.BuildTextLine(1, "GLab" & I.ToString, 24, Color.Black, "Arial", 0, 0, 0, 0, 1, 1, 8, 8, 0)), ChartModel.TextLineStructure)
                    .Title = CType(WindowHelpers.DeepCopy(ButtonImages.BuildTextLine(1, "Z", 24, Color.Black, "Arial", 0, 0, 0, 0, 1, 1, 8, 8, 0)), ChartModel.TextLineStructure)
                    .Width = 1
                    .Show = 1
                    .CustomFont = 0
                    .CustomWidth = 0
                    .CustomLength = 0
                    .CustomLayout = 0
                    .CustomTitle = 0
                    .Length = 65
                    .NewColumn = 0
                    .ShowVertSpace = 0
                    .VerticalSpace = 4
                End With
            Next
            Legend.SLabColorSource = 0
            Legend.SLabDisplayAsSquares = 0
            Legend.SLabUseActualSymSize = 0
            Legend.NumSLab = 0
            ReDim Legend.SLab(Legend.NumSLab)
            For I As Integer = 0 To Legend.NumSLab
                With Legend.SLab(I)
                    .TxT = CType(WindowHelpers.DeepCopy(ButtonImages.BuildTextLine(1, "GLab" & I.ToString, 24, Color.Black, "Arial", 0, 0, 0, 0, 1, 1, 8, 8, 0)), ChartModel.TextLineStructure)
                    .Title = CType(WindowHelpers.DeepCopy(ButtonImages.BuildTextLine(1, "Z", 24, Color.Black, "Arial", 0, 0, 0, 0, 1, 1, 8, 8, 0)), ChartModel.TextLineStructure)
                    .Width = 1
                    .Show = 1
                    .CustomFont = 0
                    .CustomSize = 0
                    .CustomLayout = 0
                    .CustomTitle = 0
                    .SymbolSize = 149
                    .NewColumn = 0
                    .ShowVertSpace = 0
                    .VerticalSpace = 4
                End With
            Next
            ' The remaining legend-wide settings are fixed: a size of 149 by 451 and no shift.
            ' Every margin is 4 except MarginInsideBetweenSymText, which is 0.
            Legend.ShowGroups = 1
            Legend.Inside = 0
            Legend.NumGroups = 1
            Legend.Position = 0
            Legend.Width = 149
            Legend.Height = 451
            Legend.Transparency = 0
            Legend.ShiftH = 0
            Legend.ShiftV = 0
            Legend.MarginBottom = 4
            Legend.MarginLeft = 4
            Legend.MarginRight = 4
            Legend.MarginTop = 4
            Legend.MarginBetweenRowSections = 4
            Legend.MarginInsideBetweenColumns = 4
            Legend.MarginInsideBetweenSymText = 0
            Legend.MarginInsideBottom = 4
            Legend.MarginInsideLeft = 4
            Legend.MarginInsideRight = 4
            Legend.MarginInsideTop = 4
            Legend.SpacingAfter = 0
            Legend.SpacingBefore = 0
            Legend.Order = 0
            Exit Sub
        End If
        ' I3 is the read cursor, and S(0) is never read, so fields start at index 1. Most reads
        ' advance first and then read, so between steps I3 points at the last field consumed.
        Dim I3 As Integer = 0
        I3 += 1 : Legend.Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.Active = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
        I3 += 1 : Legend.ActiveOnlyIfMultiGroups = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.EntryDirection = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
        ' EntryOrder gets seven slots, as on the default path. From here the header reads first
        ' and advances after. The last header read, VertSpacingType, has no trailing advance,
        ' which restores the advance-then-read convention the entry loops depend on.
        ReDim Legend.EntryOrder(6) : I3 += 1 : Legend.EntryOrder(0) = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.EntryOrder(1) = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.EntryOrder(2) = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        ' Fill, frame line and frame ends are nested values, each taken whole from a single field
        ' by its own reader.
        Legend.EntryOrder(ConstantTable2.ConstantHashValue(12)) = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : LoadFill(S(I3), Legend.Fill) : I3 += 1
        ParseLineGroups(S(I3), Legend.Frame) : I3 += 1 : ParseLineAddEnds(S(I3), Legend.FrameAddEnds) : I3 += 1
        Legend.Height = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.Inside = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        ReadTextLine(S(I3), Legend.Label) : I3 += 1 : ReadTextLine(S(I3), Legend.Label2) : I3 += 1
        Legend.MarginInsideBetweenColumns = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.MarginInsideBetweenSymText = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.MarginInsideBottom = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.MarginInsideLeft = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.MarginInsideRight = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.MarginInsideTop = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.MarginBottom = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.MarginLeft = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.MarginRight = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.MarginTop = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.MarginBetweenRowSections = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.NumColumns = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.Order = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.Position = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.ShiftH = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.ShiftV = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.ShowFrame = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.ShowFill = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.ShowGroups = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.SpacingAfter = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.SpacingBefore = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.Transparency = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.Width = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        ' When every header field is present, NumGLab comes from S(41) and the header fills S(1)
        ' to S(45), so the cursor rests at 45 once VertSpacingType is read.
        Legend.GLabColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.NumGLab = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.GLabTextSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.GLabDisplayAsSquares = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1
        Legend.GLabUseActualSymSize = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.VertSpacingType = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
        ' Checks that NumGLab + 1 entries of 13 fields fit after the cursor before the arrays are
        ' sized. For example, with 100 fields and I3 at 45, 54 fields remain: NumGLab 3 needs 52
        ' and passes, while NumGLab 4 needs 65 and throws.
        EnsureLegendEntriesFit(Legend.NumGLab, 13, S, I3) : ReDim Legend.GLab(Legend.NumGLab)
        ReDim Legend.GroupOrder(Legend.NumGLab)
        ' Each entry consumes 12 fields inside the With block plus one GroupOrder value after it,
        ' the 13 the check assumed. Adding or removing a field here means changing that number
        ' too.
        For I As Integer = 0 To Legend.NumGLab
            With Legend.GLab(I)
                I3 += 1 : ReadTextLine(S(I3), .TxT) : I3 += 1 : ReadTextLine(S(I3), .Title) : I3 += 1 : .CustomFont = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
                I3 += 1 : .CustomLabel = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .CustomLayout = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .CustomTitle = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
                I3 += 1 : .CustomSize = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .Show = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .SymbolSize = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
                ' The record holds no RefLineLabel for this section. It is set to an empty string
                ' so it is not Nothing in the freshly sized array.
                I3 += 1 : .NewColumn = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .ShowVertSpace = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .VerticalSpace = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : .RefLineLabel = ""
            End With
            ' The group's display position is kept in the parallel GroupOrder array at the same
            ' index, read as the thirteenth field of the entry.
            I3 += 1 : Legend.GroupOrder(I) = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
        Next
        ' This section's header is three fields: upper bound, colour source and width source. The
        ' cursor ends on the width source, so the check measures the remaining fields from there.
        I3 += 1 : Legend.NumTLab = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.TLabColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.TLabWidthSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
        ' Each entry takes 17 fields: two text lines, CombiningText as raw text, and fourteen
        ' numbers.
        EnsureLegendEntriesFit(Legend.NumTLab, 17, S, I3) : ReDim Legend.TLab(Legend.NumTLab)
        For I As Integer = 0 To Legend.NumTLab
            With Legend.TLab(I)
                I3 += 1 : ReadTextLine(S(I3), .TxT) : I3 += 1 : ReadTextLine(S(I3), .Title) : I3 += 1 : .CustomFont = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
                I3 += 1 : .CustomLayout = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .CustomTitle = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .CustomLength = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
                I3 += 1 : .CustomWidth = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .Length = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .Show = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
                ' CombiningText is copied verbatim. An empty field gives an empty joining text,
                ' not the ";" that the default path uses.
                I3 += 1 : .ShowByGroups = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .LabelOrder = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .CombiningText = S(I3)
                I3 += 1 : .ShowSymbols = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .Width = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .NewColumn = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
                I3 += 1 : .ShowVertSpace = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .VerticalSpace = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : .RefLineLabel = ""
            End With
        Next
        I3 += 1 : Legend.NumVLab = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.VLabColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.VLabWidthSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
        ' Each entry takes 14 fields: two text lines, RefLineLabel as raw text, and eleven
        ' numbers.
        EnsureLegendEntriesFit(Legend.NumVLab, 14, S, I3) : ReDim Legend.VLab(Legend.NumVLab)
        For I As Integer = 0 To Legend.NumVLab
            With Legend.VLab(I)
                I3 += 1 : ReadTextLine(S(I3), .TxT) : I3 += 1 : ReadTextLine(S(I3), .Title) : I3 += 1 : .CustomFont = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
                I3 += 1 : .CustomLayout = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .CustomTitle = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .CustomLength = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
                ' Only this section reads RefLineLabel from the record, and it sits between Width
                ' and NewColumn.
                I3 += 1 : .CustomWidth = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .Length = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .Show = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .Width = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .RefLineLabel = S(I3) : I3 += 1 : .NewColumn = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .ShowVertSpace = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .VerticalSpace = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
            End With
        Next
        ' This header has four fields, one more than the previous two sections, because the
        ' square-display and actual-size flags follow the colour source.
        I3 += 1 : Legend.NumSLab = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.SLabColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.SLabDisplayAsSquares = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : Legend.SLabUseActualSymSize = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
        ' Each entry takes 11 fields: two text lines and nine numbers. No Width is read, so each
        ' entry's Width keeps the default it got from ReDim.
        EnsureLegendEntriesFit(Legend.NumSLab, 11, S, I3) : ReDim Legend.SLab(Legend.NumSLab)
        For I As Integer = 0 To Legend.NumSLab
            With Legend.SLab(I)
                I3 += 1 : ReadTextLine(S(I3), .TxT) : I3 += 1 : ReadTextLine(S(I3), .Title) : I3 += 1 : .CustomFont = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3)))
                I3 += 1 : .CustomLayout = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .CustomTitle = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .CustomSize = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .Show = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .SymbolSize = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .NewColumn = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .ShowVertSpace = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : I3 += 1 : .VerticalSpace = CInt(ShapeDataIo.ParseNumericOrDefault(S(I3))) : .RefLineLabel = ""
            End With
        Next
    End Sub

    ''' <summary>
    ''' LastIndex is an array upper bound, so the entry count is LastIndex + 1. I3 is the index of
    ''' the last field already consumed; it is passed by value, so the caller's cursor does not
    ''' move.
    ''' </summary>
    Private Sub EnsureLegendEntriesFit(ByVal LastIndex As Long, ByVal FieldsPerEntry As Integer, ByVal S() As String, ByVal I3 As Integer)
        ' S.Length - 1 - I3 is the number of fields after the cursor. A LastIndex of -1 means zero
        ' entries: ReDim makes an empty array and the For loop skips it, while anything lower is
        ' rejected. The product is computed in Long, so an Integer-sized count times 17 cannot
        ' overflow.
        If LastIndex < -1 OrElse (LastIndex + 1) * FieldsPerEntry > CLng(S.Length) - 1 - I3 Then
            ' The throw comes before ReDim, so the read stops with a clear message instead of an
            ' index error partway through a section. Legend keeps the values already written.
            Throw New System.IO.InvalidDataException("Legend entry count does not match the record.")
        End If
    End Sub
End Module
