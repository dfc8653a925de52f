' Builds and copies chart drawing settings: a colour palette, per-group fill formats, pen cap
' adjustments and legend group layout. InitPalette fills a ColorList's Colors array with fixed
' colours for mode 0, placing each colour at an index taken from ConstantTable2.ConstantHashValue.
' ApplyGroupColors builds a FillGroupsStructure's Group array from the shared
' GlobalState.ColorPalette and GlobalState.FillPalette, so both palettes must be filled before it
' runs. Each Clone copies value fields directly and sends nested structures through their own
' Clone, so a copy can be edited without touching the original's fills or text lines.
Partial Friend Module ChartRenderer

    Partial Public Structure ColorList : Implements ICloneable
        ''' <summary>
        ''' Only mode 0 does anything; any other mode returns with ColorCount and Colors unchanged.
        ''' Both the array size and every slot index come from ConstantHashValue lookups rather than
        ''' literal numbers, so changing the table moves colours between slots.
        ''' </summary>
        Friend Sub InitPalette(ByVal mode As Integer)
            If mode = 0 Then
                ColorCount = ConstantTable2.ConstantHashValue(76)
                ' ReDim without Preserve drops any earlier colours, and because the bound is
                ' ColorCount the array has ColorCount + 1 slots, indices 0 to ColorCount. A slot
                ' that no assignment below reaches stays Color.Empty, the default value of the
                ' Color structure.
                ReDim Colors(ColorCount)
                ' Color.FromArgb(Integer) unpacks one 32-bit value into alpha, red, green and
                ' blue, so each table entry used here holds a whole colour. The slots for lookups
                ' 0 and 1 read the same entry and so begin with the same colour.
                Colors(ConstantTable2.ConstantHashValue(0)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3463))
                Colors(ConstantTable2.ConstantHashValue(1)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3463))
                Colors(ConstantTable2.ConstantHashValue(2)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3468))
                Colors(ConstantTable2.ConstantHashValue(12)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3466))
                Colors(ConstantTable2.ConstantHashValue(7)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3469))
                Colors(ConstantTable2.ConstantHashValue(15)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3464))
                Colors(ConstantTable2.ConstantHashValue(8)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3465))
                Colors(ConstantTable2.ConstantHashValue(6)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3467))
                Colors(ConstantTable2.ConstantHashValue(24)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3470))
                Colors(ConstantTable2.ConstantHashValue(25)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3477))
                Colors(ConstantTable2.ConstantHashValue(4)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3481))
                Colors(ConstantTable2.ConstantHashValue(3)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3480))
                Colors(ConstantTable2.ConstantHashValue(31)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3482))
                Colors(ConstantTable2.ConstantHashValue(48)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3478))
                Colors(ConstantTable2.ConstantHashValue(18)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3479))
                Colors(ConstantTable2.ConstantHashValue(67)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3488))
                Colors(ConstantTable2.ConstantHashValue(26)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3489))
                Colors(ConstantTable2.ConstantHashValue(68)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3471))
                Colors(ConstantTable2.ConstantHashValue(64)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3475))
                Colors(ConstantTable2.ConstantHashValue(121)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3474))
                Colors(ConstantTable2.ConstantHashValue(65)) = Color.FromArgb(ConstantTable2.ConstantHashValue(3476))
                ' From here the slots get named System.Drawing colours, which are fully opaque,
                ' instead of packed table values; the indices are still looked up through the
                ' table.
                Colors(ConstantTable2.ConstantHashValue(41)) = Color.SlateBlue
                Colors(ConstantTable2.ConstantHashValue(120)) = Color.Tomato
                Colors(ConstantTable2.ConstantHashValue(86)) = Color.Lime
                Colors(ConstantTable2.ConstantHashValue(87)) = Color.BurlyWood
                Colors(ConstantTable2.ConstantHashValue(88)) = Color.DarkOrchid
                Colors(ConstantTable2.ConstantHashValue(66)) = Color.PaleGoldenrod
                Colors(ConstantTable2.ConstantHashValue(458)) = Color.HotPink
                Colors(ConstantTable2.ConstantHashValue(30)) = Color.SandyBrown
                Colors(ConstantTable2.ConstantHashValue(102)) = Color.PaleTurquoise
                Colors(ConstantTable2.ConstantHashValue(107)) = Color.Silver
                Colors(ConstantTable2.ConstantHashValue(9)) = Color.MediumBlue
                Colors(ConstantTable2.ConstantHashValue(112)) = Color.MediumVioletRed
                Colors(ConstantTable2.ConstantHashValue(10)) = Color.MediumSeaGreen
                Colors(ConstantTable2.ConstantHashValue(113)) = Color.Coral
                Colors(ConstantTable2.ConstantHashValue(19)) = Color.MediumPurple
                Colors(ConstantTable2.ConstantHashValue(20)) = Color.Gold
                Colors(ConstantTable2.ConstantHashValue(22)) = Color.MediumOrchid
                Colors(ConstantTable2.ConstantHashValue(23)) = Color.Sienna
                Colors(ConstantTable2.ConstantHashValue(21)) = Color.MediumTurquoise
                Colors(ConstantTable2.ConstantHashValue(147)) = Color.LightSlateGray
                Colors(ConstantTable2.ConstantHashValue(110)) = Color.Blue
                Colors(ConstantTable2.ConstantHashValue(213)) = Color.Firebrick
                Colors(ConstantTable2.ConstantHashValue(111)) = Color.SpringGreen
                Colors(ConstantTable2.ConstantHashValue(118)) = Color.Orange
                Colors(ConstantTable2.ConstantHashValue(108)) = Color.BlueViolet
                Colors(ConstantTable2.ConstantHashValue(109)) = Color.Wheat
                Colors(ConstantTable2.ConstantHashValue(27)) = Color.Magenta
                Colors(ConstantTable2.ConstantHashValue(114)) = Color.Chocolate
                Colors(ConstantTable2.ConstantHashValue(119)) = Color.PowderBlue
                Colors(ConstantTable2.ConstantHashValue(32)) = Color.DarkGray
                Colors(ConstantTable2.ConstantHashValue(33)) = Color.DeepSkyBlue
                Colors(ConstantTable2.ConstantHashValue(94)) = Color.Red
                Colors(ConstantTable2.ConstantHashValue(5)) = Color.DarkGreen
                Colors(ConstantTable2.ConstantHashValue(97)) = Color.DarkSalmon
                Colors(ConstantTable2.ConstantHashValue(95)) = Color.Orchid
                Colors(ConstantTable2.ConstantHashValue(258)) = Color.DarkKhaki
                Colors(ConstantTable2.ConstantHashValue(170)) = Color.Violet
                Colors(ConstantTable2.ConstantHashValue(103)) = Color.Peru
                Colors(ConstantTable2.ConstantHashValue(101)) = Color.DarkCyan
                Colors(ConstantTable2.ConstantHashValue(206)) = Color.Gainsboro
                Colors(ConstantTable2.ConstantHashValue(648)) = Color.LightBlue
                Colors(ConstantTable2.ConstantHashValue(90)) = Color.LightCoral
                Colors(ConstantTable2.ConstantHashValue(91)) = Color.LightGreen
                Colors(ConstantTable2.ConstantHashValue(92)) = Color.LightSalmon
                Colors(ConstantTable2.ConstantHashValue(146)) = Color.MediumSlateBlue
                Colors(ConstantTable2.ConstantHashValue(248)) = Color.Moccasin
                Colors(ConstantTable2.ConstantHashValue(251)) = Color.LightPink
                Colors(ConstantTable2.ConstantHashValue(214)) = Color.Tan
                Colors(ConstantTable2.ConstantHashValue(279)) = Color.LightCyan
                Colors(ConstantTable2.ConstantHashValue(89)) = Color.LightGray
                Colors(ConstantTable2.ConstantHashValue(93)) = Color.Navy
                Colors(ConstantTable2.ConstantHashValue(96)) = Color.OrangeRed
                Colors(ConstantTable2.ConstantHashValue(356)) = Color.SeaGreen
                Colors(ConstantTable2.ConstantHashValue(198)) = Color.Goldenrod
                Colors(ConstantTable2.ConstantHashValue(199)) = Color.Indigo
                Colors(ConstantTable2.ConstantHashValue(221)) = Color.Khaki
                Colors(ConstantTable2.ConstantHashValue(249)) = Color.DeepPink
                Colors(ConstantTable2.ConstantHashValue(1326)) = Color.Maroon
                Colors(ConstantTable2.ConstantHashValue(1358)) = Color.Aqua
                Colors(ConstantTable2.ConstantHashValue(141)) = Color.Gray
                Colors(ConstantTable2.ConstantHashValue(967)) = Color.Teal
                Colors(ConstantTable2.ConstantHashValue(1194)) = Color.Salmon
                Colors(ConstantTable2.ConstantHashValue(252)) = Color.DarkSeaGreen
                Colors(ConstantTable2.ConstantHashValue(644)) = Color.PeachPuff
                Colors(ConstantTable2.ConstantHashValue(203)) = Color.Lavender
                Colors(ConstantTable2.ConstantHashValue(204)) = Color.LemonChiffon
                Colors(ConstantTable2.ConstantHashValue(821)) = Color.Plum
                Colors(ConstantTable2.ConstantHashValue(164)) = Color.Olive
                Colors(ConstantTable2.ConstantHashValue(166)) = Color.SkyBlue
                Colors(ConstantTable2.ConstantHashValue(98)) = Color.SlateGray
                Colors(ConstantTable2.ConstantHashValue(45)) = Color.DodgerBlue
                Colors(ConstantTable2.ConstantHashValue(340)) = Color.Crimson
                Colors(ConstantTable2.ConstantHashValue(220)) = Color.LimeGreen
                Colors(ConstantTable2.ConstantHashValue(209)) = Color.NavajoWhite
                Colors(ConstantTable2.ConstantHashValue(212)) = Color.DarkMagenta
                Colors(ConstantTable2.ConstantHashValue(47)) = Color.LightYellow
                Colors(ConstantTable2.ConstantHashValue(524)) = Color.PaleVioletRed
                Colors(ConstantTable2.ConstantHashValue(46)) = Color.RosyBrown
                Colors(ConstantTable2.ConstantHashValue(44)) = Color.Turquoise
                Colors(ConstantTable2.ConstantHashValue(149)) = Color.DarkOliveGreen
                ' Lookup 76 is the same one that set ColorCount, so DimGray goes into the top
                ' slot, at the array's upper bound.
                Colors(ConstantTable2.ConstantHashValue(76)) = Color.DimGray
            End If
        End Sub
    End Structure

    <Serializable()> Public Structure FillFormatStructure : Implements ICloneable
        Dim FillType As Integer
        Dim Fill As FillStructure
        Dim Transparency, TransparencyType, Version As Integer
        ''' <summary>
        ''' Every field is copied. Fill goes through FillStructure.Clone so the copy gets its own
        ''' fill, while the integers are plain value copies. A field added to this structure must
        ''' also be added here or it comes back as 0 in the copy.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim result As New FillFormatStructure
            result.Version = Version
            result.FillType = FillType
            result.Fill = CType(Fill.Clone, FillStructure)
            result.Transparency = Transparency
            result.TransparencyType = TransparencyType
            Return result
        End Function
        ''' <summary>
        ''' Changes only the fill's back colour, through FillStructure.SetBackColor, and
        ''' Transparency; FillType, TransparencyType and Version keep their values. As a Structure
        ''' method it changes the instance it is called on, such as Group(Idx) inside the array, not
        ''' a copy.
        ''' </summary>
        Friend Sub SetFillColor(ByVal BColor As Color, ByVal ZTransp As Integer)
            Fill.SetBackColor(BColor)
            Transparency = ZTransp
        End Sub
    End Structure

    <Serializable()> Public Structure FillGroupsStructure : Implements ICloneable
        Dim Version As Integer
        Dim Active As PASS_2025.Enums._YesNo
        Dim FillDirection As Integer
        Dim ID, NumGroups, FormatSource As Integer
        ''' <summary>
        ''' After ApplyGroupColors this is indexed 0 through NumGroups, so it holds NumGroups + 1
        ''' entries rather than NumGroups.
        ''' </summary>
        Dim Group() As FillFormatStructure
        Dim Grp As Integer
        ''' <summary>
        ''' Group elements are cloned one by one, so each copy's Fill also goes through
        ''' FillStructure.Clone. A Group that is Nothing stays Nothing in the copy.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            ' New on a Structure gives all-default fields, so each of the eight fields is copied
            ' below; a field left out here would come back as its default.
            Dim result As New FillGroupsStructure
            result.Version = Version
            result.NumGroups = NumGroups
            result.Grp = Grp
            result.Active = Active
            result.ID = ID
            result.FillDirection = FillDirection
            result.FormatSource = FormatSource
            If Not Group Is Nothing Then
                ' For a zero-length Group the upper bound is -1, so ReDim makes an empty array and
                ' the loop body never runs. The copy therefore has the same length as the source
                ' in every case.
                Dim ub As Integer = Group.GetUpperBound(0)
                ReDim result.Group(ub)
                For i As Integer = 0 To ub
                    result.Group(i) = CType(Group(i).Clone, FillFormatStructure)
                Next
            End If
            Return result
        End Function
        ''' <summary>
        ''' Rebuilds Group from scratch and resets Version to 0; Max is the highest index, not a
        ''' count. Index 0 takes the Color argument and every other index takes the palette colour
        ''' at that index, both with transparency 0. Duplicate decides whether the palette fill then
        ''' replaces the fill that was just coloured.
        ''' </summary>
        Friend Sub ApplyGroupColors(ByVal Max As Integer, ByVal Color As Color, Optional ByVal Duplicate As Boolean = False)
            Version = 0
            NumGroups = Max
            ' ReDim throws away the old groups, so nothing from an earlier call survives. With Max
            ' = 3 the array has indices 0 to 3, four entries, while NumGroups is set to 3.
            ReDim Group(Max)
            For g As Integer = 0 To Max
                ' Both the Group slot written in this pass and the palette lookups below use this
                ' index, which is the value NumericHelpers.MinOfTwoInts returns for g and
                ' GlobalState.PaletteSize, not g itself.
                Dim Idx As Integer = NumericHelpers.MinOfTwoInts(g, GlobalState.PaletteSize)
                If Idx = 0 Then
                    Group(Idx).SetFillColor(Color, 0)
                    ' When Duplicate is False, the whole Fill is swapped for a clone of the
                    ' palette fill at the same index, which replaces the back colour set on the
                    ' line above; only the Transparency of 0 from SetFillColor remains. When
                    ' Duplicate is True, the fill from ReDim keeps the back colour just set.
                    If Not Duplicate Then
                        ' Cloning gives this group its own fill, separate from the shared
                        ' GlobalState.FillPalette entry, so later edits to the group leave the
                        ' palette unchanged.
                        Group(Idx).Fill = CType(GlobalState.FillPalette.Fills(Idx).Clone, FillStructure)
                    End If
                Else
                    ' Non-zero indices ignore the Color argument and use
                    ' GlobalState.ColorPalette.Colors at the same index, so the colour palette
                    ' must have a slot at that index.
                    Group(Idx).SetFillColor(GlobalState.ColorPalette.Colors(Idx), 0)
                    If Not Duplicate Then
                        Group(Idx).Fill = CType(GlobalState.FillPalette.Fills(Idx).Clone, FillStructure)
                    End If
                End If
            Next g
        End Sub
    End Structure

    <Serializable()> Public Structure PenCapAdjStructure2 : Implements ICloneable
        Dim CapWidth, CapLength As Single
        Dim LCType As Integer
        Dim ExtraLength, ExtraWidth As Single
        ''' <summary>
        ''' All five fields are Single or Integer, so copying them one by one gives a full
        ''' independent copy. The method is Friend, but because it implements ICloneable.Clone it
        ''' can still be called through an ICloneable reference.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim result As New PenCapAdjStructure2
            result.CapWidth = CapWidth
            result.ExtraWidth = ExtraWidth
            result.LCType = LCType
            result.ExtraLength = ExtraLength
            result.CapLength = CapLength
            Return result
        End Function
    End Structure

    <Serializable()> Public Structure LegendGroupType2 : Implements ICloneable
        Dim Version As Integer
        Dim TxT, Title As TextLineStructure
        Dim CustomFont, CustomLabel, CustomLayout, CustomLength, CustomSize, CustomWidth, CustomTitle As Integer
        Dim RefLineLabel As String
        Dim NewColumn, Show, ShowByGroups, ShowSymbols, SymbolSize As Integer
        Dim TWidth, THeight, TitleWidth, TitleHeight As Single
        Dim Width, Length, LabelOrder As Integer
        Dim CombiningText As String
        Dim LineLength, LineWidth, SymRadius, SymWidth, SymRadiusTrend As Single
        Dim ShowVertSpace, VerticalSpace As Integer
        Dim ShowGroup As Boolean
        ''' <summary>
        ''' Every field is copied. TxT and Title go through TextLineStructure.Clone so the copy gets
        ''' its own text line settings. RefLineLabel and CombiningText are strings shared by
        ''' reference, and they need no deeper copy because .NET strings cannot be changed in place.
        ''' Any new field must be added here or the copy gets its default value.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim result As New LegendGroupType2
            result.Version = Version
            result.TxT = CType(TxT.Clone, TextLineStructure)
            result.Title = CType(Title.Clone, TextLineStructure)
            result.CustomTitle = CustomTitle
            result.RefLineLabel = RefLineLabel
            result.CombiningText = CombiningText
            result.LineLength = LineLength
            result.Length = Length
            result.LabelOrder = LabelOrder
            result.CustomFont = CustomFont
            result.CustomLabel = CustomLabel
            result.CustomSize = CustomSize
            result.CustomWidth = CustomWidth
            result.NewColumn = NewColumn
            result.Show = Show
            result.THeight = THeight
            result.TitleWidth = TitleWidth
            result.SymbolSize = SymbolSize
            result.TWidth = TWidth
            result.CustomLayout = CustomLayout
            result.CustomLength = CustomLength
            result.ShowByGroups = ShowByGroups
            result.ShowSymbols = ShowSymbols
            result.TitleHeight = TitleHeight
            result.Width = Width
            result.LineWidth = LineWidth
            result.SymRadius = SymRadius
            result.ShowVertSpace = ShowVertSpace
            result.VerticalSpace = VerticalSpace
            result.SymWidth = SymWidth
            result.SymRadiusTrend = SymRadiusTrend
            result.ShowGroup = ShowGroup
            Return result
        End Function
    End Structure

End Module
