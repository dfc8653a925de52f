Option Strict Off
Option Explicit On

Partial Module ChartRenderer
    Partial Structure LegendType2
        Implements ICloneable

        ''' <summary>
        ''' Fills this legend from one delimited record. Fields are read strictly in sequence, so
        ''' the read order below is the record layout: moving, adding or removing a read shifts
        ''' every later field. tblNum is used only when defaults are built.
        ''' </summary>
        Friend Sub ParseLegend(ByVal NumberOfGroups As Integer, ByVal ArrayString As String, Optional ByVal tblNum As Integer = 17)
            Dim EDFArray() As String = New String(0) {"@@"}
            Dim NumOfItems As Integer
            NumOfItems = DelimitedTextParser.GetArrayValues(ArrayString, GlobalState.EDFDelimChar, EDFArray)
            ' ReDim without Preserve clears both arrays, so both branches start from zeroed
            ' margins. Only indices 0 to 3 are ever assigned; 4 to 6 stay zero.
            ReDim Margin(6)
            ReDim MarginInside(6)

            ' A record of three or fewer items is treated as holding no legend: defaults are built
            ' and nothing is read from it.
            If NumOfItems <= 3 Then
                'Initialize some values
                Version = 0
                Active = 0
                ActiveOnlyIfMultiGroups = 1
                NumColumns = 0
                EntryDirection = 0
                ' NumberOfGroups is used as an upper bound. With NumberOfGroups = 3 the order gets
                ' four entries, 0, 1, 2 and 3, in identity order.
                NumEntryOrder = NumberOfGroups
                ReDim EntryOrder(NumEntryOrder)
                For I = 0 To NumEntryOrder
                    EntryOrder(I) = I
                Next I
                Label.LoadFromString("")
                Label2.LoadFromString("")
                Frame.ParseGroups("")
                FrameAddEnds.Active = 0
                Fill.ParseFill("")
                GLabColorSource = 0
                GLabWidthSource = 0
                ' 149 is the last index, so there are 150 default group labels, each listed at its
                ' own position in GroupOrder.
                NumGLab = 149
                ReDim GroupLabels(NumGLab)
                ReDim GroupOrder(NumGLab)
                GLabSymDisplayType = 0
                GLabUseActualSymSize = 0
                GLabLineDisplayType = 0
                GLabLineSymSource = 0
                VertSpacingType = 0
                For i = 0 To NumGLab
                    GroupOrder(i) = i
                    With GroupLabels(i)
                        .TxT.ApplyNoteStyle(1, "Textline " & i.ToString)
                        .Title.ApplyNoteStyle(1, "Group title")
                        .TxT.ApplyLayoutDefaults(2)
                        .Title.ApplyLayoutDefaults(2)
                        .SymbolSize = 149
                        .Show = 1
                        .Length = 65
                        .Width = 1
                        .CustomFont = 0
                        .CustomLabel = 0
                        .CustomLayout = 0
                        .CustomTitle = 0
                        .CustomSize = 0
                        .NewColumn = 0
                        .ShowVertSpace = 0
                        .VerticalSpace = 4
                    End With
                Next i
                TLabColorSource = 0
                TLabDisplayAsSquares = 0
                TLabUseActualSymSize = 1
                TLabWidthSource = 0
                ' tblNum is the last index, so the default 17 gives 18 title labels.
                NumTLab = tblNum
                ReDim TitleLabels(NumTLab)
                For i = 0 To NumTLab
                    With TitleLabels(i)
                        .TxT.ApplyNoteStyle(1, "Textline " & i.ToString)
                        .Title.ApplyNoteStyle(1, "Group title")
                        .TxT.ApplyLayoutDefaults(2)
                        .Title.ApplyLayoutDefaults(2)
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
                        .CombiningText = " "
                        .ShowSymbols = 0
                        .SymbolSize = 149
                        .NewColumn = 0
                        .ShowVertSpace = 0
                        .VerticalSpace = 4
                    End With
                Next i
                VLabColorSource = 0
                VLabWidthSource = 0
                ' A count of 0 still creates one value label at index 0, as NumSLab = 0 below does
                ' for series labels.
                NumVLab = 0
                ReDim ValueLabels2(NumVLab)
                For i = 0 To NumVLab
                    With ValueLabels2(i)
                        .TxT.ApplyNoteStyle(1, "Textline " & i.ToString)
                        .Title.ApplyNoteStyle(1, "Ref lines")
                        .TxT.ApplyLayoutDefaults(2)
                        .Title.ApplyLayoutDefaults(2)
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
                Next i
                SLabColorSource = 0
                SLabDisplayAsSquares = 0
                SLabUseActualSymSize = 0
                NumSLab = 0
                ReDim SeriesLabels(NumSLab)
                For i = 0 To NumSLab
                    With SeriesLabels(i)
                        .TxT.ApplyNoteStyle(1, "Textline " & i.ToString)
                        .Title.ApplyNoteStyle(1, "Group title")
                        .TxT.ApplyLayoutDefaults(2)
                        .Title.ApplyLayoutDefaults(2)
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
                Next i
                ' ShowFrame, ShowFill and GLabTextSource are not assigned in this branch and keep
                ' whatever values the structure already holds.
                ShowGroups = 1
                Inside = 0
                NumGroups = 1
                Position = 0
                Width = 149
                Height = 451
                Transparency = 0
                ShiftH = 0
                ShiftV = 0
                ' Same index order, 3, 0, 1, 2, as the record reads; here the order of the
                ' assignments has no effect.
                Margin(3) = 4
                Margin(0) = 4
                Margin(1) = 4
                Margin(2) = 4
                MarginBetweenRowSections = 4
                MarginInsideBetweenColumns = 4
                MarginInsideBetweenSymText = 0
                MarginInside(3) = 4
                MarginInside(0) = 4
                MarginInside(1) = 4
                MarginInside(2) = 4
                SpacingAfter = 0
                SpacingBefore = 0
                Order = 0
            Else
                ' Item is incremented before every read, so index 0 of the parsed array is never
                ' read and Version comes from index 1. After each read Item points at the last
                ' consumed item, which is what CheckEntryCount expects.
                Dim Item As Integer = 0
                Item += 1
                ' CInt rounds a fractional value to the nearest integer, with halves going to
                ' even, and throws OverflowException outside the Integer range. This applies to
                ' every numeric field below.
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                ActiveOnlyIfMultiGroups = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                EntryDirection = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                NumEntryOrder = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                ' Checked before ReDim, so a count that is too large or below -1 fails with
                ' InvalidDataException instead of allocating an oversized array or reading past
                ' the end. Example: with 40 items and NumEntryOrder at index 5, 34 items remain,
                ' so NumEntryOrder may be at most 33.
                CheckEntryCount(NumEntryOrder, 1, Item, EDFArray.Length)
                ' A count of -1 gives an empty array and the loop runs zero times.
                ReDim EntryOrder(NumEntryOrder)
                For I = 0 To NumEntryOrder
                    Item += 1
                    EntryOrder(I) = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Next I
                Item += 1
                Fill.ParseFill(EDFArray(Item))
                Item += 1
                Frame.ParseGroups(EDFArray(Item))
                Item += 1
                FrameAddEnds.ParseAddEnds(EDFArray(Item))
                Item += 1
                Height = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Inside = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Label.LoadFromString(EDFArray(Item))
                Item += 1
                Label2.LoadFromString(EDFArray(Item))
                Item += 1
                MarginInsideBetweenColumns = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                MarginInsideBetweenSymText = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                ' The inner margins are stored as index 3 first, then 0, 1 and 2. The outer
                ' margins below follow the same order, and both must stay in step with the record
                ' layout.
                MarginInside(3) = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                MarginInside(0) = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                MarginInside(1) = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                MarginInside(2) = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Margin(3) = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Margin(0) = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Margin(1) = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Margin(2) = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                MarginBetweenRowSections = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                NumColumns = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Order = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Position = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                ShiftH = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                ShiftV = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                ShowFrame = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                ShowFill = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                ShowGroups = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                SpacingAfter = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                SpacingBefore = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Transparency = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Width = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                GLabColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                GLabWidthSource = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                NumGLab = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                GLabTextSource = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                GLabSymDisplayType = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                GLabUseActualSymSize = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                GLabLineDisplayType = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                GLabLineSymSource = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                VertSpacingType = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                ' Each group label takes 15 items: 14 label fields plus the GroupOrder value read
                ' after the With block. Example: NumGLab = 2 needs 3 × 15 = 45 items after
                ' VertSpacingType.
                CheckEntryCount(NumGLab, 15, Item, EDFArray.Length)
                ReDim GroupLabels(NumGLab)
                ReDim GroupOrder(NumGLab)
                For i = 0 To NumGLab
                    With GroupLabels(i)
                        Item += 1
                        .TxT.LoadFromString(EDFArray(Item))
                        Item += 1
                        .Title.LoadFromString(EDFArray(Item))
                        Item += 1
                        .CustomFont = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomLabel = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomLayout = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomTitle = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomSize = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .Show = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .Length = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .Width = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .SymbolSize = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .NewColumn = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .ShowVertSpace = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .VerticalSpace = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        ' RefLineLabel is not part of a group label entry; clearing it drops any
                        ' value left from an earlier parse. Title and series labels do the same.
                        .RefLineLabel = ""
                    End With
                    Item += 1
                    GroupOrder(i) = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Next i
                Item += 1
                NumTLab = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                TLabColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                TLabDisplayAsSquares = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                TLabUseActualSymSize = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                TLabWidthSource = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                ' Each title label takes 18 items. Width and SymbolSize come after ShowSymbols
                ' here, in a different position from the group label layout.
                CheckEntryCount(NumTLab, 18, Item, EDFArray.Length)
                ReDim TitleLabels(NumTLab)
                For i = 0 To NumTLab
                    With TitleLabels(i)
                        Item += 1
                        .TxT.LoadFromString(EDFArray(Item))
                        Item += 1
                        .Title.LoadFromString(EDFArray(Item))
                        Item += 1
                        .CustomFont = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomLayout = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomTitle = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomLength = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomWidth = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .Length = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .Show = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .ShowByGroups = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .LabelOrder = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        ' Stored as the raw item with no numeric parsing.
                        .CombiningText = EDFArray(Item)
                        Item += 1
                        .ShowSymbols = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .Width = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .SymbolSize = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .NewColumn = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .ShowVertSpace = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .VerticalSpace = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        .RefLineLabel = ""
                    End With
                Next i
                Item += 1
                NumVLab = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                VLabColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                VLabWidthSource = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                ' Each value label takes 14 items, including its RefLineLabel text as the 11th
                ' item of the entry.
                CheckEntryCount(NumVLab, 14, Item, EDFArray.Length)
                ReDim ValueLabels2(NumVLab)
                For I = 0 To NumVLab
                    With ValueLabels2(I)
                        Item += 1
                        .TxT.LoadFromString(EDFArray(Item))
                        Item += 1
                        .Title.LoadFromString(EDFArray(Item))
                        Item += 1
                        .CustomFont = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomLayout = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomTitle = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomLength = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomWidth = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .Length = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .Show = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .Width = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        ' Stored as raw text with no numeric parsing. Value labels are the only
                        ' entries whose RefLineLabel comes from the record.
                        .RefLineLabel = EDFArray(Item)
                        Item += 1
                        .NewColumn = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .ShowVertSpace = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .VerticalSpace = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                    End With
                Next I
                Item += 1
                NumSLab = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                SLabColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                SLabDisplayAsSquares = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                SLabUseActualSymSize = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                ' Each series label takes 11 items.
                CheckEntryCount(NumSLab, 11, Item, EDFArray.Length)
                ReDim SeriesLabels(NumSLab)
                For i = 0 To NumSLab
                    With SeriesLabels(i)
                        Item += 1
                        .TxT.LoadFromString(EDFArray(Item))
                        Item += 1
                        .Title.LoadFromString(EDFArray(Item))
                        Item += 1
                        .CustomFont = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomLayout = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomTitle = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .CustomSize = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .Show = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .SymbolSize = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .NewColumn = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .ShowVertSpace = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        Item += 1
                        .VerticalSpace = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                        .RefLineLabel = ""
                    End With
                Next i
            End If
        End Sub

        ''' <summary>
        ''' Throws InvalidDataException unless the items after index Item can hold LastIndex + 1
        ''' entries of ItemsPerEntry items each. Example: array length 100 with Item 20 leaves 79
        ''' items; LastIndex 4 at 15 per entry needs 75 and passes, while LastIndex 5 needs 90 and
        ''' throws.
        ''' </summary>
        Private Shared Sub CheckEntryCount(ByVal LastIndex As Integer, ByVal ItemsPerEntry As Integer, ByVal Item As Integer, ByVal ArrayLength As Integer)
            ' Remaining counts only the items after Item, the index last consumed. The Long
            ' arithmetic keeps (LastIndex + 1) * ItemsPerEntry from overflowing Integer: 200000000
            ' entries of 18 items each would exceed Integer.MaxValue.
            Dim Remaining As Long = CLng(ArrayLength) - 1 - Item
            ' LastIndex -1 means no entries and needs no items; anything below -1 is rejected.
            If LastIndex < -1 OrElse (CLng(LastIndex) + 1) * ItemsPerEntry > Remaining Then
                Throw New System.IO.InvalidDataException("Legend record holds fewer items than its entry counts require.")
            End If
        End Sub

    End Structure

End Module
