' Converts a plot's settings between the GSPlotType structure and one flat string whose entries
' are separated by GlobalState.CSV. LoadFields splits the string and resets the structure. It then
' walks a single index through the entries, handing each entry to a CInt conversion or to the
' parse routine of the member it fills. ToSerialString writes the same members back in the same
' order with the matching writer routines, so a member added to one method must be added at the
' same place in the other. Variable-length sections take their sizes from count fields that appear
' earlier in the string; RequireEntries checks those counts against the entries left before any
' array is sized.
#Region "Imports"

Imports VB = Microsoft.VisualBasic

Imports System
Imports System.Math
Imports System.Runtime.Serialization.Formatters.Binary

#End Region

Partial Module BoundaryCalculator


    Partial Structure GSPlotType : Implements ICloneable


        ''' <summary>
        ''' Fills this structure from the delimited string a. GSPT is used only on the short-input
        ''' path, where it is passed by reference to GSPlotSubString_R together with PlotSubType.
        ''' </summary>
        Friend Sub LoadFields(ByVal a As String, ByRef GSPT As ChartRenderer.SPL_GSType)

            ' SList starts as a one-element array and is handed to GetStringListByToken. Every
            ' read below indexes the entries that call leaves in it.
            Dim initList(0) As String
            initList(0) = ")("
            Dim SList() As String = initList

            ' mflg is the value returned by the splitter. Only values above 10 lead into the full
            ' field-by-field parse.
            Dim mflg = DelimitedTextParser.GetStringListByToken(a, GlobalState.CSV, SList)

            ' With 10 or fewer, control goes to GSPlotSubString_R and returns at once.
            ' ResetToStartingValues below is not reached on this path, so this method clears
            ' nothing first.
            If mflg <= 10 Then
                GSPlotSubString_R(PlotSubType, GSPT)
                Exit Sub
            End If

            ' i is advanced before every read, so it always holds the index of the last entry
            ' consumed. Element 0 is skipped, and Version comes from SList(1).
            Dim i As Integer = 0

            ' The reset runs only after the length check passes. It gives the members their
            ' starting values before the entries overwrite them one by one.
            ResetToStartingValues()
            i = i + 1
            ' CInt rounds a fractional value to the nearest integer, sending halves to the even
            ' neighbour, so 2.5 becomes 2 and 3.5 becomes 4. A value outside the Integer range
            ' raises OverflowException.
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            NumItems = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1

            NumLines = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            NumPaintListBoxOrder = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            NumSyms = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1

            NumSymRefs = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            NoInt = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            ' Axes are read in the order 2, 3, 0, 1. ToSerialString writes them in that same
            ' order, and the two must stay in step or every later entry lands in the wrong member.
            Axis(2).Deserialize(SList(i))
            i = i + 1

            Call Axis(3).Deserialize(SList(i))
            i = i + 1
            Axis(0).Deserialize(SList(i))

            i = i + 1
            Axis(1).Deserialize(SList(i))
            i = i + 1

            NLabel.LoadFromString(SList(i))
            i = i + 1
            NLabelPosition = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            DataLabelOverrideColor = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1

            DataLabelOverrideSize = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            BorderBoxHort.Parse(SList(i))

            i = i + 1
            BorderBoxVert.Parse(SList(i))
            i = i + 1

            BorderDotHort.ParseDotPlotText(SList(i))
            i = i + 1
            BorderDotVert.ParseDotPlotText(SList(i))

            i = i + 1
            BorderDTraceHort.ParseDTraceSettings(SList(i))
            i = i + 1

            Call BorderDTraceVert.ParseDTraceSettings(SList(i))
            i = i + 1
            BorderHistoHort.ParseHistoSettings(SList(i))

            i = i + 1
            BorderHistoVert.ParseHistoSettings(SList(i))
            ' BorderOrderHort and BorderOrderVert always get four slots, 0 to 3, each filled from
            ' the next entry. Their size does not depend on any count field.
            ReDim BorderOrderHort(3)

            Dim d As Integer
            For d = 0 To 3
                i = i + 1
                BorderOrderHort(d) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            Next d
            ReDim BorderOrderVert(3)
            For d = 0 To 3
                i = i + 1
                BorderOrderVert(d) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            Next d
            ' Checks that at least NumLines entries follow position i before the ReDim. A count
            ' larger than the string can hold fails here instead of allocating first.
            RequireEntries(SList, i, NumLines)
            ReDim Line(NumLines)
            ' Lines are stored from index 1. After the ReDim, Line(0) exists but is not filled
            ' from the string.
            For d = 1 To NumLines
                i = i + 1
                Call Line(d).ParseFromString(SList(i))
            Next d
            i = i + 1
            Call GridLine1(0).ParseLine(SList(i))
            i = i + 1
            Call GridLine1(1).ParseLine(SList(i))
            i = i + 1
            Call GridLine2(0).ParseLine(SList(i))
            i = i + 1
            Call GridLine2(1).ParseLine(SList(i))
            i = i + 1
            Call Labs.ParseTitles(SList(i))
            i = i + 1
            Call Legend.ParseLegend(3, SList(i), ConstantTable2.ConstantHashValue(68))
            i = i + 1
            ' NumBndOrder is used as an upper bound, so BndOrder holds NumBndOrder + 1 values, 0
            ' through NumBndOrder. For example, a count of 3 reads four entries.
            NumBndOrder = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            ' The check asks for one more entry than the count. The count is widened to Long
            ' first, so adding one cannot overflow at the Integer limit.
            RequireEntries(SList, i, CLng(NumBndOrder) + 1)
            ReDim BndOrder(NumBndOrder)
            For d = 0 To NumBndOrder
                i = i + 1
                BndOrder(d) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            Next d
            i = i + 1
            ' Meta sits between the boundary order and the paint list order, even though
            ' NumPaintListBoxOrder itself was read near the start of the string.
            Meta.ParseFromString(SList(i))
            ' Same rule as BndOrder: the paint list holds NumPaintListBoxOrder + 1 values, indexed
            ' from 0.
            RequireEntries(SList, i, CLng(NumPaintListBoxOrder) + 1)
            ReDim PaintListBoxOrder(NumPaintListBoxOrder)
            For d = 0 To NumPaintListBoxOrder
                i = i + 1
                PaintListBoxOrder(d) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            Next d
            i = i + 1

            ' From here on every section has a fixed length and none is checked ahead. If the
            ' string ends early, SList(i) raises IndexOutOfRangeException, and the members already
            ' read keep their new values.
            PD.LoadFromString(SList(i))
            i = i + 1
            ' The ten line records follow in a fixed order, five horizontal (Z, Eff1, Eff2, Fut1,
            ' Fut2) and then five vertical in the same pattern. The writer must keep this order.
            LineZ.ParseLine(SList(i))
            i = i + 1
            LineEff1.ParseLine(SList(i))
            i = i + 1
            LineEff2.ParseLine(SList(i))
            i = i + 1

            LineFut1.ParseLine(SList(i))
            i = i + 1
            LineFut2.ParseLine(SList(i))
            i = i + 1
            VLineZ.ParseLine(SList(i))
            i = i + 1
            VLineEff1.ParseLine(SList(i))
            i = i + 1

            VLineEff2.ParseLine(SList(i))
            i = i + 1
            VLineFut1.ParseLine(SList(i))
            i = i + 1
            VLineFut2.ParseLine(SList(i))
            i = i + 1
            Symbols.ParseSymbolGroupsText(SList(i))
            i = i + 1

            ExtraSymbols.ParseSymbolGroupsText(SList(i))
            i = i + 1
            ' Xfactor and Yfactor are assigned without the explicit CInt used on the other numeric
            ' entries.
            Xfactor = ShapeDataIo.ParseNumericOrDefault(SList(i))
            i = i + 1
            Yfactor = ShapeDataIo.ParseNumericOrDefault(SList(i))
            i = i + 1
            Ex.ParseLimitsText(SList(i))
            i = i + 1

            ' The seven single symbols come in the order Z, Zeff, Zfut, Eff1, Eff2, Fut1, Fut2,
            ' matching the writer.
            SymZ.ParseSymbol(SList(i))
            i = i + 1
            SymZeff.ParseSymbol(SList(i))
            i = i + 1
            SymZfut.ParseSymbol(SList(i))
            i = i + 1
            SymEff1.ParseSymbol(SList(i))
            i = i + 1

            SymEff2.ParseSymbol(SList(i))
            i = i + 1
            SymFut1.ParseSymbol(SList(i))
            i = i + 1
            SymFut2.ParseSymbol(SList(i))
            ' ShowSym gets nine slots, 0 to 8, but only 1 to 7 are read. Slots 0 and 8 keep the
            ' default value the ReDim gives them.
            ReDim ShowSym(8)
            i = i + 1
            ShowSym(1) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            ShowSym(2) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            ShowSym(3) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            ShowSym(4) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            ShowSym(5) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            ShowSym(6) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            ShowSym(7) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            ShowCrossedSyms = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            ' The four fill arrays each get ten slots and are filled at 1 to 9. They are read
            ' grouped by kind: all directions, then all formats, then all show flags, then all
            ' transparencies, the same grouping ToSerialString uses.
            ReDim FillShow(9)
            ReDim FillDirection(9)

            ReDim FillFmt(9)
            ReDim FillTrans(9)
            i = i + 1
            FillDirection(1) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillDirection(2) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillDirection(3) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            FillDirection(4) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillDirection(5) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillDirection(6) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillDirection(7) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            FillDirection(8) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillDirection(9) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillFmt(1).Deserialize(SList(i))
            i = i + 1
            FillFmt(2).Deserialize(SList(i))

            i = i + 1
            FillFmt(3).Deserialize(SList(i))
            i = i + 1
            FillFmt(4).Deserialize(SList(i))
            i = i + 1
            FillFmt(5).Deserialize(SList(i))
            i = i + 1
            FillFmt(6).Deserialize(SList(i))

            i = i + 1
            FillFmt(7).Deserialize(SList(i))
            i = i + 1
            FillFmt(8).Deserialize(SList(i))
            i = i + 1
            FillFmt(9).Deserialize(SList(i))
            i = i + 1
            FillShow(1) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            FillShow(2) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillShow(3) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillShow(4) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillShow(5) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            FillShow(6) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillShow(7) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillShow(8) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillShow(9) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            FillTrans(1) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillTrans(2) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillTrans(3) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillTrans(4) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            FillTrans(5) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillTrans(6) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillTrans(7) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            FillTrans(8) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))

            i = i + 1
            FillTrans(9) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            ' VLineExtent has slots 0 to 8, but only 1 to 5 come from the string. The rest hold
            ' the default value.
            ReDim VLineExtent(8)
            i = i + 1
            VLineExtent(1) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            VLineExtent(2) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1

            VLineExtent(3) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            VLineExtent(4) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            VLineExtent(5) = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            ' Each of the five text labels (Z, Eff1, Eff2, Fut1, Fut2) occupies three entries: the
            ' text record, then its position, then its decimals.
            TextZ.LoadFromString(SList(i))
            i = i + 1

            TextPositionZ = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            TextDecimalsZ = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            TextEff1.LoadFromString(SList(i))
            i = i + 1
            TextPositionEff1 = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1

            TextDecimalsEff1 = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            TextEff2.LoadFromString(SList(i))
            i = i + 1
            TextPositionEff2 = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            TextDecimalsEff2 = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1

            TextFut1.LoadFromString(SList(i))
            i = i + 1
            TextPositionFut1 = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            TextDecimalsFut1 = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            TextFut2.LoadFromString(SList(i))
            i = i + 1

            TextPositionFut2 = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
            i = i + 1
            TextDecimalsFut2 = CInt(ShapeDataIo.ParseNumericOrDefault(SList(i)))
        End Sub

        ''' <summary>
        ''' Throws IndexOutOfRangeException unless at least count entries follow index i, that is i
        ''' + count &lt;= UBound(SList). For example, with UBound 50 and i at 30, a count of 20
        ''' passes (last read at 50), while 21 throws. The subtraction is done in Long, and a zero
        ''' or negative count never throws.
        ''' </summary>
        Private Shared Sub RequireEntries(ByVal SList() As String, ByVal i As Integer, ByVal count As Long)
            If count > CLng(UBound(SList)) - i Then
                Throw New IndexOutOfRangeException()
            End If
        End Sub

        ''' <summary>
        ''' Builds the string entry by entry, with GlobalState.CSV between entries and no separator
        ''' before the first. Each reader in LoadFields has its writer here in the same order:
        ''' Deserialize/Serialize, LoadFromString/ToDelimitedString, Parse/ToText,
        ''' ParseLine/SerializeLine, ParseFromString/Format2 or Format3, and so on.
        ''' </summary>
        Friend Function ToSerialString() As String

            ToSerialString = ""

            Dim s As String = GlobalState.CSV

            ToSerialString = Version.ToString
            ToSerialString = ToSerialString + s + NumItems.ToString
            ToSerialString = ToSerialString + s + NumLines.ToString
            ToSerialString = ToSerialString + s + NumPaintListBoxOrder.ToString
            ToSerialString = ToSerialString + s + NumSyms.ToString
            ToSerialString = ToSerialString + s + NumSymRefs.ToString
            ToSerialString = ToSerialString + s + NoInt.ToString
            ToSerialString = ToSerialString + s + Axis(2).Serialize
            ToSerialString = ToSerialString + s + Axis(3).Serialize
            ToSerialString = ToSerialString + s + Axis(0).Serialize
            ToSerialString = ToSerialString + s + Axis(1).Serialize
            ToSerialString = ToSerialString + s + NLabel.ToDelimitedString
            ToSerialString = ToSerialString + s + NLabelPosition.ToString
            ToSerialString = ToSerialString + s + DataLabelOverrideColor.ToString
            ToSerialString = ToSerialString + s + DataLabelOverrideSize.ToString
            ToSerialString = ToSerialString + s + BorderBoxHort.ToText
            ToSerialString = ToSerialString + s + BorderBoxVert.ToText
            ToSerialString = ToSerialString + s + BorderDotHort.FormatDotPlotText
            ToSerialString = ToSerialString + s + BorderDotVert.FormatDotPlotText
            ToSerialString = ToSerialString + s + BorderDTraceHort.ToDTraceSettingsString
            ToSerialString = ToSerialString + s + BorderDTraceVert.ToDTraceSettingsString
            ToSerialString = ToSerialString + s + BorderHistoHort.ToHistoSettingsString
            ToSerialString = ToSerialString + s + BorderHistoVert.ToHistoSettingsString

            Dim d As Integer
            ' Four entries each, with no count written. Both arrays must already have slots 0 to
            ' 3, as LoadFields sets up, or indexing throws.
            For d = 0 To 3
                ToSerialString = ToSerialString + s + BorderOrderHort(d).ToString
            Next d
            For d = 0 To 3
                ToSerialString = ToSerialString + s + BorderOrderVert(d).ToString
            Next d
            ' Writes Line(1) to Line(NumLines). NumLines was written near the start so a reader
            ' can size the array before reaching these entries. Line needs at least NumLines + 1
            ' slots here.
            For d = 1 To NumLines
                ToSerialString = ToSerialString + s + Line(d).Format2
            Next d
            ToSerialString = ToSerialString + s + GridLine1(0).SerializeLine
            ToSerialString = ToSerialString + s + GridLine1(1).SerializeLine
            ToSerialString = ToSerialString + s + GridLine2(0).SerializeLine
            ToSerialString = ToSerialString + s + GridLine2(1).SerializeLine
            ToSerialString = ToSerialString + s + Labs.SerializeTitles
            ToSerialString = ToSerialString + s + Legend.SerializeLegend
            ' The count goes right before its values, and NumBndOrder + 1 values follow. A count
            ' of 0 still writes BndOrder(0).
            ToSerialString = ToSerialString + s + NumBndOrder.ToString
            For d = 0 To NumBndOrder
                ToSerialString = ToSerialString + s + BndOrder(d).ToString
            Next d
            ToSerialString = ToSerialString + s + Meta.Format3
            ' PaintListBoxOrder has no count beside it. Its length comes from
            ' NumPaintListBoxOrder, written as the fourth entry, and again covers 0 through that
            ' value.
            For d = 0 To NumPaintListBoxOrder
                ToSerialString = ToSerialString + s + PaintListBoxOrder(d).ToString
            Next d
            ToSerialString = ToSerialString + s + PD.ToText

            ToSerialString = ToSerialString + s + LineZ.SerializeLine
            ToSerialString = ToSerialString + s + LineEff1.SerializeLine
            ToSerialString = ToSerialString + s + LineEff2.SerializeLine
            ToSerialString = ToSerialString + s + LineFut1.SerializeLine

            ToSerialString = ToSerialString + s + LineFut2.SerializeLine
            ToSerialString = ToSerialString + s + VLineZ.SerializeLine
            ToSerialString = ToSerialString + s + VLineEff1.SerializeLine
            ToSerialString = ToSerialString + s + VLineEff2.SerializeLine

            ToSerialString = ToSerialString + s + VLineFut1.SerializeLine
            ToSerialString = ToSerialString + s + VLineFut2.SerializeLine
            ToSerialString = ToSerialString + s + Symbols.FormatSymbolGroupsText
            ToSerialString = ToSerialString + s + ExtraSymbols.FormatSymbolGroupsText

            ToSerialString = ToSerialString + s + Xfactor.ToString
            ToSerialString = ToSerialString + s + Yfactor.ToString
            ToSerialString = ToSerialString + s + Ex.FormatLimitsText
            ToSerialString = ToSerialString + s + SymZ.SerializeSymbol

            ToSerialString = ToSerialString + s + SymZeff.SerializeSymbol
            ToSerialString = ToSerialString + s + SymZfut.SerializeSymbol
            ToSerialString = ToSerialString + s + SymEff1.SerializeSymbol
            ToSerialString = ToSerialString + s + SymEff2.SerializeSymbol

            ToSerialString = ToSerialString + s + SymFut1.SerializeSymbol
            ToSerialString = ToSerialString + s + SymFut2.SerializeSymbol
            ' ShowSym, the fill arrays and VLineExtent are written at fixed indices only: ShowSym
            ' 1 to 7, fills 1 to 9, VLineExtent 1 to 5. The arrays must be at least that large,
            ' and unlisted slots are never saved.
            ToSerialString = ToSerialString + s + ShowSym(1).ToString
            ToSerialString = ToSerialString + s + ShowSym(2).ToString

            ToSerialString = ToSerialString + s + ShowSym(3).ToString
            ToSerialString = ToSerialString + s + ShowSym(4).ToString
            ToSerialString = ToSerialString + s + ShowSym(5).ToString
            ToSerialString = ToSerialString + s + ShowSym(6).ToString

            ToSerialString = ToSerialString + s + ShowSym(7).ToString
            ToSerialString = ToSerialString + s + ShowCrossedSyms.ToString
            ToSerialString = ToSerialString + s + FillDirection(1).ToString
            ToSerialString = ToSerialString + s + FillDirection(2).ToString

            ToSerialString = ToSerialString + s + FillDirection(3).ToString
            ToSerialString = ToSerialString + s + FillDirection(4).ToString
            ToSerialString = ToSerialString + s + FillDirection(5).ToString
            ToSerialString = ToSerialString + s + FillDirection(6).ToString

            ToSerialString = ToSerialString + s + FillDirection(7).ToString
            ToSerialString = ToSerialString + s + FillDirection(8).ToString
            ToSerialString = ToSerialString + s + FillDirection(9).ToString
            ToSerialString = ToSerialString + s + FillFmt(1).Serialize

            ToSerialString = ToSerialString + s + FillFmt(2).Serialize
            ToSerialString = ToSerialString + s + FillFmt(3).Serialize
            ToSerialString = ToSerialString + s + FillFmt(4).Serialize
            ToSerialString = ToSerialString + s + FillFmt(5).Serialize

            ToSerialString = ToSerialString + s + FillFmt(6).Serialize
            ToSerialString = ToSerialString + s + FillFmt(7).Serialize
            ToSerialString = ToSerialString + s + FillFmt(8).Serialize
            ToSerialString = ToSerialString + s + FillFmt(9).Serialize

            ToSerialString = ToSerialString + s + FillShow(1).ToString
            ToSerialString = ToSerialString + s + FillShow(2).ToString
            ToSerialString = ToSerialString + s + FillShow(3).ToString
            ToSerialString = ToSerialString + s + FillShow(4).ToString

            ToSerialString = ToSerialString + s + FillShow(5).ToString
            ToSerialString = ToSerialString + s + FillShow(6).ToString
            ToSerialString = ToSerialString + s + FillShow(7).ToString
            ToSerialString = ToSerialString + s + FillShow(8).ToString

            ToSerialString = ToSerialString + s + FillShow(9).ToString
            ToSerialString = ToSerialString + s + FillTrans(1).ToString
            ToSerialString = ToSerialString + s + FillTrans(2).ToString
            ToSerialString = ToSerialString + s + FillTrans(3).ToString

            ToSerialString = ToSerialString + s + FillTrans(4).ToString
            ToSerialString = ToSerialString + s + FillTrans(5).ToString
            ToSerialString = ToSerialString + s + FillTrans(6).ToString
            ToSerialString = ToSerialString + s + FillTrans(7).ToString

            ToSerialString = ToSerialString + s + FillTrans(8).ToString
            ToSerialString = ToSerialString + s + FillTrans(9).ToString
            ToSerialString = ToSerialString + s + VLineExtent(1).ToString
            ToSerialString = ToSerialString + s + VLineExtent(2).ToString

            ToSerialString = ToSerialString + s + VLineExtent(3).ToString
            ToSerialString = ToSerialString + s + VLineExtent(4).ToString
            ToSerialString = ToSerialString + s + VLineExtent(5).ToString
            ' The text labels are written as the same triples LoadFields reads: record, position,
            ' decimals.
            ToSerialString = ToSerialString + s + TextZ.ToDelimitedString

            ToSerialString = ToSerialString + s + TextPositionZ.ToString
            ToSerialString = ToSerialString + s + TextDecimalsZ.ToString
            ToSerialString = ToSerialString + s + TextEff1.ToDelimitedString
            ToSerialString = ToSerialString + s + TextPositionEff1.ToString

            ToSerialString = ToSerialString + s + TextDecimalsEff1.ToString
            ToSerialString = ToSerialString + s + TextEff2.ToDelimitedString
            ToSerialString = ToSerialString + s + TextPositionEff2.ToString
            ToSerialString = ToSerialString + s + TextDecimalsEff2.ToString

            ToSerialString = ToSerialString + s + TextFut1.ToDelimitedString
            ToSerialString = ToSerialString + s + TextPositionFut1.ToString
            ToSerialString = ToSerialString + s + TextDecimalsFut1.ToString
            ToSerialString = ToSerialString + s + TextFut2.ToDelimitedString

            ToSerialString = ToSerialString + s + TextPositionFut2.ToString
            ToSerialString = ToSerialString + s + TextDecimalsFut2.ToString
        End Function
    End Structure


    <Serializable()> Partial Structure GSPlotInType : Implements ICloneable
        ''' <summary>
        ''' GSPlotInType carries the Serializable attribute and none of these fields is marked
        ''' NonSerialized. Version, InString, XaxisType, SplineParameters and XYData are therefore
        ''' all part of its binary serialized form.
        ''' </summary>
        Public Version As Integer
        Public InString As String
        Public XaxisType As Integer
        Public SplineParameters As ChartModel.SpInParmsType
        ''' <summary>
        ''' Like any array field in a structure, XYData is Nothing until something assigns or sizes
        ''' it. Code reading it must allow for that.
        ''' </summary>
        Public XYData() As ChartModel.PlotArrayType

    End Structure


End Module
