''' <summary>
''' Chart settings records read and written by the chart code. Each record here is also the one the
''' renderer uses (the renderer's copies with a 2 suffix were joined into these), so the settings
''' forms, the plot routines and the renderer share one layout and one set of Clone/parse/write methods.
''' </summary>
Module ChartModel

    ''' <summary>
    ''' Holds one extra line of a scatter plot (ScatterPlotType.Line): a version, an active flag,
    ''' the line's groups and add-ends, and four end coordinates X1, X2, Y1 and Y2. The coordinates
    ''' are kept as strings and are never converted to numbers here. ParseFromString and Format2
    ''' read and write the same eight fields. Clone gives a copy whose nested arrays are separate.
    ''' Populate rebuilds the line from plain style arguments.
    ''' </summary>
    <Serializable()> Public Structure ActiveLineStructure
        Implements ICloneable

        Dim Version As Integer
        Dim Active As Integer
        Dim Line As LineGroupsStructure
        Dim LineAddEnds As LineAddEndsType
        Dim X1 As String
        Dim X2 As String
        Dim Y1 As String
        Dim Y2 As String

        Friend Sub ParseFromString(ByVal plstr As String)
            ' FindSubStrings replaces this one-element array with the fields of plstr, and
            ' PlotLines only supplies its starting content. The reads below begin at index 1, so
            ' the fields must come back in the order Format2 writes them.
            Dim DefaultArray() As String = {PlotLines}
            ' The record is split on Ichar7, not Ichar12 as in MetaType. The nested Line and
            ' LineAddEnds settings are carried as single fields within it.
            If DelimitedTextParser.FindSubStrings(plstr, GlobalState.Ichar7, DefaultArray) > ConstantTable2.ConstantHashValue(6) Then
                Dim I As Integer = 0
                I += 1 : Version = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Active = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                ' The whole nested group text arrives as one field.
                ' LineGroupsStructure.ParseGroups splits it again on its own delimiter.
                I += 1 : Line.ParseGroups(DefaultArray(I))
                I += 1 : LineAddEnds.ParseAddEnds(DefaultArray(I))
                I += 1 : X1 = DefaultArray(I)
                I += 1 : X2 = DefaultArray(I)
                I += 1 : Y1 = DefaultArray(I)
                I += 1 : Y2 = DefaultArray(I)
            Else
                ' A record with too few fields gives an inactive line with empty coordinates and
                ' line groups parsed from a fixed StringTable entry. Only LineAddEnds.Active is
                ' set on this path, so the add-ends' Version, AddToStart and AddToEnd keep their
                ' previous values.
                Version = 0
                Active = 0
                Line.ParseGroups(StringTable.GetString(1351220))
                X1 = ""
                X2 = ""
                Y1 = ""
                Y2 = ""
                LineAddEnds.Active = 0
            End If
        End Sub

        ''' <summary>
        ''' Writes the eight fields in the order ParseFromString reads them, joined with Ichar7. The
        ''' nested texts from ToSettingString and Serialize must not contain Ichar7. If they did,
        ''' the reader would split them into extra fields and shift every later one.
        ''' </summary>
        Friend Function Format2() As String
            Dim Idel As String = GlobalState.Ichar7
            Dim mpstr As String
            With Me
                mpstr = .Version.ToString & Idel & _
                    .Active.ToString & Idel & .Line.ToSettingString & Idel & .LineAddEnds.Serialize & Idel & _
                    .X1 & Idel & .X2 & Idel & .Y1 & Idel & .Y2
            End With
            Return mpstr
        End Function

        ''' <summary>
        ''' The clone of any of the structures' routine is always prepared so,
        ''' whenever an item is a sub structure then its clone routine is called
        ''' and the main routine returns the cloned structures.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            ' Starts a fresh structure and copies each field into it. Line and LineAddEnds go
            ' through their own Clone, so the copy does not share the Group array of Line. The
            ' four coordinate strings can be assigned directly because strings are never changed
            ' in place.
            Dim Copy As New ActiveLineStructure
            With Copy
                .Version = Version
                .Active = Active
                .Line = CType(Line.Clone, LineGroupsStructure)
                .LineAddEnds = CType(LineAddEnds.Clone, LineAddEndsType)
                .X1 = X1
                .X2 = X2
                .Y1 = Y1
                .Y2 = Y2
            End With
            Return Copy
        End Function

        ''' <summary>
        ''' Rebuilds the line from style arguments. iActive becomes Active and I1 the display
        ''' orientation. iFill, I2, Z1, z2 and LineColor go unchanged to ReadLineStyle for group 0.
        ''' iBG picks the group count: 1 keeps group 0 only, ConstantHashValue(149) creates that
        ''' many further groups copied from group 0, and any other value keeps the count the line
        ''' already had.
        ''' </summary>
        Friend Sub Populate(ByVal iActive As Integer, ByVal iBG As Integer, ByVal I1 As Integer, _
            ByVal iFill As Integer, ByVal I2 As Integer, ByVal Z1 As Integer, ByVal z2 As Integer, ByVal LineColor As Color, _
            ByVal XV1 As String, ByVal XV2 As String, ByVal YV1 As String, ByVal YV2 As String)
            ' The line version and the add-ends are reset before anything else. SetActive(0) also
            ' zeroes AddToStart and AddToEnd, so a rebuilt line carries no add-ends from an
            ' earlier record.
            Line.Version = 0
            LineAddEnds.SetActive(0)
            Active = iActive
            X1 = XV1 : X2 = XV2 : Y1 = YV1 : Y2 = YV2
            With Line
                Dim nGrp As Integer
                .GroupIndex = 0
                .DisplayOrientation = I1
                nGrp = iBG
                If nGrp = 1 Then
                    .NumGroups = 0
                ElseIf nGrp = ConstantTable2.ConstantHashValue(149) Then
                    .NumGroups = ConstantTable2.ConstantHashValue(149)
                End If
                ' ReDim without Preserve drops every existing group entry, so all groups below are
                ' rebuilt from scratch. With NumGroups 0 the array holds group 0 alone.
                ReDim .Group(.NumGroups)
                ' Group 0 is the template. Its fill, style and transparency are copied to every
                ' other group in the loop below.
                .Group(0).ReadLineStyle(iFill, I2, Z1, z2, LineColor)
                ' Groups 1 to NumGroups take group 0's fill, style and transparency. Their other
                ' LineStructure fields stay at the defaults left by the ReDim.
                If .NumGroups > 0 Then
                    For g As Integer = 1 To .NumGroups
                        With .Group(g)
                            ' Fill and Style are cloned rather than assigned. The groups therefore
                            ' do not share array contents with group 0 and can later be edited one
                            ' by one.
                            .Fill = CType(Line.Group(0).Fill.Clone, FillStructure)
                            .Style = CType(Line.Group(0).Style.Clone, LineStyleStructure)
                            .Transparency = Line.Group(0).Transparency
                        End With
                    Next
                End If
            End With
        End Sub
    End Structure

    ''' <summary>
    ''' Holds every setting of one chart axis: range, scale, log and probability options, labels,
    ''' ticks, grids, the data bar and tick, and the reference values in Ref. Parse2 and Serialize
    ''' carry 31 of these fields as one Delimiter3 text. Intercept, IsProbPlot, LogBaseIdOpposite,
    ''' ScaleOpposite, ProbDistribution, ProbLogGamma, Slope, TickInfo, the AX and AY fields,
    ''' Orientation and DisplayIndexes are not in that text. They keep whatever value they had when
    ''' a record is read.
    ''' </summary>
    <Serializable()> Public Structure AxisParmsType
        Implements ICloneable

        Public Version As Integer
        Public Active As Integer
        Public Begin As Integer
        ''' <summary>
        ''' The axis colour as a packed integer.
        ''' </summary>
        Public Color As Integer ' Color of the axis
        ''' <summary>
        ''' Kept as raw text and never converted by the reader.
        ''' </summary>
        Public CrossesAxis As String ' Where does this axis intersect others
        Public DataBar As Bar0Type
        Public DataTick As DataTickmarkStructure
        Public DataTickLength As Integer ' How many units long
        Public EndPt As Integer
        Public GridMajor As GridParmsType
        Public GridMinor As GridParmsType
        Public Intercept As Double
        Public IsProbPlot As Integer
        Public Label As TextLineStructure
        Public Level1 As Integer
        Public Level2 As Integer
        Public Line As LineGroupsStructure
        Public LineAddEnds As LineAddEndsType
        ''' <summary>
        ''' Selects the log base: ChartHelpers.BuildLogMinorDivisions uses LogBaseId + 2 as the
        ''' base. A value of 8 gives base 10 and nine divisions per decade. A value of 0 gives base
        ''' 2, which that routine treats as having no minor divisions.
        ''' </summary>
        Public LogBaseId As Integer
        Public LogBaseIdOpposite As Integer
        Public LogFormat As Integer
        Public LogScaleActive As Integer
        ''' <summary>
        ''' The axis range as stored in the record. The reference builders in ChartHelpers read
        ''' Ref.Minimum and Ref.Maximum, which are separate fields.
        ''' </summary>
        Public Maximum As Double
        Public Minimum As Double
        Public PositionLabel As Integer 'Label position
        Public ProbScale As Integer 'Used in the probability plot
        Public ProbDistribution As Integer 'Used in the probability plot
        Public ProbShape As Double 'Used in the probability plot
        Public ProbLogGamma As Double 'Used in the probability plot
        ''' <summary>
        ''' Holds the major and minor reference values and their labels. ChartHelpers fills
        ''' RefValue, RefLab and MinorValue from index 1 upward.
        ''' </summary>
        Public Ref As RefStructure
        Public RotationLabel As Integer
        Public Scale As Integer
        Public ScaleOpposite As Integer
        Public Slope As Double
        Public TickInfo As TickInfoStructure2
        Public TickMajor, TickMinor As TickmarkStructure
        Public WhichAxis As Integer
        Public Width As Integer
        Public AX0, AX1, AY0, AY1, ADirection As Integer
        Public Orientation As Integer
        Public DisplayIndexes As Boolean

        ''' <summary>
        ''' Copies every field of the structure into a new one. Each nested record goes through its
        ''' own Clone, so the copy has its own arrays, while numbers and strings are assigned
        ''' directly. The result is boxed, so callers cast it back to AxisParmsType.
        ''' </summary>
        Friend Function Clone() As Object
            Dim tClone As New AxisParmsType

            With Me
                tClone.Version = .Version
                tClone.Active = .Active
                tClone.Begin = .Begin
                tClone.Color = .Color
                tClone.CrossesAxis = .CrossesAxis
                tClone.DataBar = CType(.DataBar.Clone, Bar0Type)
                tClone.DataTick = CType(.DataTick.Clone, DataTickmarkStructure)
                tClone.DataTickLength = .DataTickLength
                tClone.EndPt = .EndPt
                tClone.GridMajor = CType(.GridMajor.Clone, GridParmsType)
                tClone.GridMinor = CType(.GridMinor.Clone, GridParmsType)
                tClone.Intercept = .Intercept
                tClone.IsProbPlot = .IsProbPlot
                tClone.Label = CType(.Label.Clone, TextLineStructure)
                tClone.Level1 = .Level1
                tClone.Level2 = .Level2
                tClone.Line = CType(.Line.Clone, LineGroupsStructure)
                tClone.LineAddEnds = CType(.LineAddEnds.Clone, LineAddEndsType)
                tClone.Maximum = .Maximum
                tClone.LogBaseIdOpposite = .LogBaseIdOpposite
                tClone.LogFormat = .LogFormat
                tClone.ProbLogGamma = .ProbLogGamma
                tClone.LogScaleActive = .LogScaleActive
                tClone.ProbShape = .ProbShape
                tClone.Minimum = .Minimum
                tClone.PositionLabel = .PositionLabel
                tClone.LogBaseId = .LogBaseId
                tClone.ProbDistribution = .ProbDistribution
                tClone.ProbScale = .ProbScale
                tClone.Ref = CType(.Ref.Clone, RefStructure)
                tClone.RotationLabel = .RotationLabel
                tClone.Scale = .Scale
                tClone.ScaleOpposite = .ScaleOpposite
                tClone.Slope = .Slope
                tClone.TickInfo = CType(.TickInfo.Clone, TickInfoStructure2)
                tClone.TickMajor = CType(.TickMajor.Clone, TickmarkStructure)
                tClone.TickMinor = CType(.TickMinor.Clone, TickmarkStructure)
                tClone.WhichAxis = .WhichAxis
                tClone.Width = .Width
                tClone.AX1 = .AX1
                tClone.AY1 = .AY1
                tClone.ADirection = .ADirection
                tClone.AX0 = .AX0
                tClone.AY0 = .AY0
                tClone.DisplayIndexes = .DisplayIndexes
                tClone.Orientation = .Orientation
            End With

            Return tClone
        End Function

        ''' <summary>
        ''' The ICloneable entry point forwards to the Friend Clone, so both routes return the same
        ''' kind of copy.
        ''' </summary>
        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return Clone()
        End Function

        ''' <summary>
        ''' Allocates the layout arrays of the axis label and of the reference label. The layout
        ''' setters of TextLineStructure index slots 0 and 1 of those arrays, so this has to run
        ''' before them. It also erases any layout values already set.
        ''' </summary>
        Friend Sub AllocateLabelArrays()
            Label.AllocateArrays()
            Ref.Label.AllocateArrays()
        End Sub

        ''' <summary>
        ''' Reads text written by Serialize, split on GlobalState.Delimiter3. Nested values are
        ''' handed to their own parse methods.
        ''' </summary>
        ''' <summary>The record readers' name for Parse2.</summary>
        Friend Sub Deserialize(ByVal s As String)
            Parse2(s)
        End Sub

        ''' <summary>
        ''' Every field at its default: Parse2 of an empty record takes its short-record path,
        ''' which resets each stored field and reloads the nested settings from their defaults.
        ''' </summary>
        Friend Sub SetDefaults()
            Parse2("")
        End Sub

        ''' <summary>
        ''' Splits s on Delimiter3 into u and reads the fields from u(1) in Serialize's order. u
        ''' starts as one element holding a space, and Tally2 fills it with the fields. The count nc
        ''' that Tally2 returns decides between the full read and the reset below.
        ''' </summary>
        Friend Sub Parse2(ByVal s As String)
            Dim u() As String
            Dim nc, Pos As Integer

            ReDim u(0)
            u(0) = " "
            nc = DelimitedTextParser.Tally2(s, GlobalState.Delimiter3, u)

            ' At or below the ConstantHashValue(107) threshold, every stored field is reset. Each
            ' nested record is handed an empty text to parse. The unstored fields named in the
            ' structure comment are left as they were.
            If nc <= ConstantTable2.ConstantHashValue(107) Then
                Version = 0
                Active = 0
                Begin = 0
                Color = 0
                CrossesAxis = ""
                DataBar.Parse("")
                DataTick.Parse("")
                DataTickLength = 0
                EndPt = 0
                GridMajor.ParseFromString("")
                GridMinor.ParseFromString("")
                Label.LoadFromString("")
                Level1 = 0
                Level2 = 0
                Line.ParseGroups("")
                ' The add-ends are set field by field: active, with nothing added at either end.
                ' Their Version is left as it was.
                With LineAddEnds
                    .Active = 1
                    .AddToStart = 0
                    .AddToEnd = 0
                End With
                ' The default log base selector and the default range and shape values come from
                ' the constant table, as in the other records of this module.
                LogBaseId = ConstantTable2.ConstantHashValue(24)
                LogFormat = 0
                LogScaleActive = 0
                Maximum = ConstantTable2.ConstantKeyValue(5)
                Minimum = ConstantTable2.ConstantKeyValue(5)
                PositionLabel = 0
                ProbScale = 0
                ProbShape = ConstantTable2.ConstantKeyValue(5)
                Ref.LoadSettings("")
                RotationLabel = 0
                ' Scale starts at 1 while every other integer setting starts at 0.
                Scale = 1
                TickMajor.LoadFromString("")
                TickMinor.LoadFromString("")
                WhichAxis = 0
                Width = 0
                ' Leaving here keeps the reads below from indexing past a short array.
                Exit Sub
            End If

            ' Pos is raised before each read, so the first field is u(1). The sequence must match
            ' Serialize exactly, because the text has no field names. A field inserted in one
            ' routine but not the other shifts every later value into the wrong member.
            Pos = 0
            Pos = Pos + 1
            ' ParseNumericOrDefault returns a Double. CInt rounds it to the nearest whole number,
            ' taking halves to the even neighbour, and throws if the value lies outside the
            ' Integer range.
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Active = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Begin = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Color = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            ' CrossesAxis is taken as raw text, the only unconverted field in the axis record.
            CrossesAxis = u(Pos)
            Pos = Pos + 1
            ' Each nested record receives its whole field and splits it with its own delimiter.
            ' That delimiter must differ from Delimiter3.
            DataBar.Parse(u(Pos))
            Pos = Pos + 1
            DataTick.Parse(u(Pos))
            Pos = Pos + 1
            DataTickLength = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            EndPt = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            GridMajor.ParseFromString(u(Pos))
            Pos = Pos + 1
            GridMinor.ParseFromString(u(Pos))
            Pos = Pos + 1
            Label.LoadFromString(u(Pos))
            Pos = Pos + 1
            Level1 = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Level2 = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Line.ParseGroups(u(Pos))
            Pos = Pos + 1
            LineAddEnds.ParseAddEnds(u(Pos))
            Pos = Pos + 1
            LogBaseId = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            LogFormat = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            LogScaleActive = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            ' The range and ProbShape stay Doubles. Every other numeric field of the record passes
            ' through CInt.
            Maximum = ShapeDataIo.ParseNumericOrDefault(u(Pos))
            Pos = Pos + 1
            Minimum = ShapeDataIo.ParseNumericOrDefault(u(Pos))
            Pos = Pos + 1
            PositionLabel = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            ProbScale = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            ProbShape = ShapeDataIo.ParseNumericOrDefault(u(Pos))
            Pos = Pos + 1
            ' Ref reads a variable number of value and label pairs, all packed into this one
            ' field.
            Ref.LoadSettings(u(Pos))
            Pos = Pos + 1
            RotationLabel = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Scale = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            TickMajor.LoadFromString(u(Pos))
            Pos = Pos + 1
            TickMinor.LoadFromString(u(Pos))
            Pos = Pos + 1
            WhichAxis = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Width = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
        End Sub

        ''' <summary>
        ''' Joins the same 31 fields with Delimiter3, in the order Parse2 reads them. The Doubles
        ''' Maximum, Minimum and ProbShape are written with ToString, which follows the current
        ''' culture's number format.
        ''' </summary>
        Friend Function Serialize() As String
            Dim s As String
            s = GlobalState.Delimiter3

            Serialize = Version.ToString + s + Active.ToString + s + Begin.ToString + s + Color.ToString + s + CrossesAxis + s + DataBar.Serialize + s + DataTick.Serialize + s + DataTickLength.ToString + s + EndPt.ToString + s + GridMajor.Serialize + s + GridMinor.Serialize + s + Label.ToDelimitedString + s + Level1.ToString + s + Level2.ToString + s + Line.ToSettingString + s + LineAddEnds.Serialize + s + LogBaseId.ToString + s + LogFormat.ToString + s + LogScaleActive.ToString + s + Maximum.ToString + s + Minimum.ToString + s + PositionLabel.ToString + s + ProbScale.ToString + s + ProbShape.ToString + s + Ref.SaveSettings + s + RotationLabel.ToString + s + Scale.ToString + s + TickMajor.ToSerializedString + s + TickMinor.ToSerializedString + s + WhichAxis.ToString + s + Width.ToString
        End Function
    End Structure

    ''' <summary>
    ''' Holds the data-bar settings of an axis (AxisParmsType.DataBar): version, active flag, width
    ''' rule, two border colours, two fills, position, a symbol kind and a symbol. Parse and
    ''' Serialize carry these ten fields with Bar0Delimiter. The Sym field declared after them is
    ''' outside Clone, Parse and Serialize.
    ''' </summary>
    <Serializable()> Public Structure Bar0Type
        Implements ICloneable

        Public Version As Integer
        Public Active As Integer
        Public BarWidth As BarWidthType
        Public BorderColor As Integer, BorderColor1 As Integer
        Public Fill As FillStructure, Fill1 As FillStructure
        Public Position As Integer
        Public SymbolKind As SymType
        Public Symbol As SymbolStructure
        #Region "CODE SECTION 8"

        ''' <summary>
        ''' Copies the value fields and clones each nested record, so the copy's fills, width rule,
        ''' symbol kind and symbol have their own arrays. Sym is not copied and keeps its default in
        ''' the copy.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim B As New Bar0Type

            B.Version = Version : B.Active = Active
            B.BarWidth = CType(BarWidth.Clone, BarWidthType)
            B.BorderColor = BorderColor : B.BorderColor1 = BorderColor1
            B.Fill = CType(Fill.Clone, FillStructure) : B.Fill1 = CType(Fill1.Clone, FillStructure)
            B.Position = Position
            B.SymbolKind = CType(SymbolKind.Clone, SymType)
            B.Symbol = CType(Symbol.Clone, SymbolStructure)
            Return B
        End Function

        ''' <summary>
        ''' Splits s on Bar0Delimiter. defaults starts as one StringTable entry, and parse replaces
        ''' it with the fields. When parse reports more than ConstantHashValue(24) items, the ten
        ''' fields are read from parts(1) in Serialize's order. Otherwise every value field is
        ''' zeroed and each nested record is parsed from the same StringTable entry.
        ''' </summary>
        Friend Sub Parse(ByVal s As String)
            Dim separator As String = GlobalState.Bar0Delimiter
            Dim defaults(0) As String : defaults(0) = StringTable.GetString(1349012)
            Dim parts() As String = defaults
            Dim index As Integer

            If DelimitedTextParser.parse(s, separator, parts) > ConstantTable2.ConstantHashValue(24) Then
                index = 0
                index += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                BarWidth.Parse(parts(index))
                index += 1
                BorderColor = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                BorderColor1 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                ' rbu is a FillStructure name for ParseFill.
                Fill.rbu(parts(index))
                index += 1
                Fill1.rbu(parts(index))
                index += 1
                Position = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                SymbolKind.Parse(parts(index))
                index += 1
                Symbol.ParseSymbol(parts(index))
            Else
                Version = 0
                Active = 0
                BarWidth.Parse(StringTable.GetString(1349056))
                BorderColor = 0
                BorderColor1 = 0
                Fill.rbu(StringTable.GetString(1349056))
                Fill1.rbu(StringTable.GetString(1349056))
                Position = 0
                SymbolKind.Parse(StringTable.GetString(1349056))
                Symbol.ParseSymbol(StringTable.GetString(1349056))
            End If
        End Sub

        ''' <summary>
        ''' Writes the ten fields in Parse's order. The nested texts carry their own delimiters,
        ''' which must differ from Bar0Delimiter.
        ''' </summary>
        Friend Function Serialize() As String
            Dim separator As String = GlobalState.Bar0Delimiter
            Return Version.ToString & separator & Active.ToString & separator & BarWidth.Serialize & separator & BorderColor.ToString & separator & BorderColor1.ToString & separator & Fill.Serialize & separator & Fill1.Serialize & separator & Position.ToString & separator & SymbolKind.Serialize & separator & Symbol.SerializeSymbol
        End Function
        #End Region


        ' Also read and written by the settings forms and the plot routines under these names.
        Dim Sym As SymType
    End Structure

    ''' <summary>
    ''' Holds bar settings as plain fields, with no parse, write or clone routine. Assigning a
    ''' BarType copies the numbers, but the Fill inside keeps sharing its arrays with the source.
    ''' </summary>
    <Serializable()> Public Structure BarType
        Public Width As Integer
        Public Fill As FillStructure
        Public FillTransparency As Integer
        Public BorderColor As Integer
        Public BorderColorTransparency As Integer
        Public BorderWidth As Integer
        Public Active As Integer
        Public BorderType As Integer
        Public FillType As Integer
        Public Version As Integer
        Public Grp As Integer
    End Structure

    ''' <summary>
    ''' The width rule of a bar: a type, an amount, a held amount and the share PercentEmpty. Parse
    ''' and Serialize carry all five fields with BarWidthDelimiter, and Clone copies all five.
    ''' </summary>
    <Serializable()> Public Structure BarWidthType
        Implements ICloneable

        Public Version As Integer
        Public [Type] As Integer
        Public Amount As Integer
        Public Amounthold As Integer
        Public PercentEmpty As Double
        #Region "CODE SECTION 8"

        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim B As New BarWidthType

            B.Version = Version
            B.PercentEmpty = PercentEmpty : B.Amount = Amount
            B.Type = [Type] : B.Amounthold = Amounthold
            Return B
        End Function

        Friend Sub Parse(ByVal s As String)
            Dim separator As String = GlobalState.BarWidthDelimiter
            Dim defaults(0) As String : defaults(0) = StringTable.GetString(1349627)
            Dim parts() As String = defaults
            Dim index As Integer

            ' More than ConstantHashValue(7) items read the five fields from parts(1). Fewer items
            ' reset them, with PercentEmpty taken from the constant table.
            If DelimitedTextParser.parse(s, separator, parts) > ConstantTable2.ConstantHashValue(7) Then
                index = 0
                index += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                [Type] = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Amount = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Amounthold = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                PercentEmpty = ShapeDataIo.ParseNumericOrDefault(parts(index))
            Else
                Version = 0
                [Type] = 0
                Amount = 0
                Amounthold = 0
                PercentEmpty = ConstantTable2.ConstantKeyValue(5)
            End If
        End Sub

        ''' <summary>
        ''' Writes the five fields in Parse's order. PercentEmpty is a Double written with ToString
        ''' in the current culture's format.
        ''' </summary>
        Friend Function Serialize() As String
            Dim separator As String = GlobalState.BarWidthDelimiter
            Return Version.ToString & separator & [Type].ToString & separator & Amount.ToString & separator & Amounthold.ToString & separator & PercentEmpty.ToString

        End Function
        #End Region

    End Structure

    ''' <summary>
    ''' Holds a box plot drawn along a border of the chart. It covers the fence, box, median and
    ''' plot-frame lines, the box and plot fills, two sets of outlier colour, size and transparency
    ''' (the plain fields and the Sev ones), margins and the two fence multipliers. Parse and ToText
    ''' carry 41 fields with GlobalState.Puffs. The fields from GroupStart onward, and N, are
    ''' working values that are never written.
    ''' </summary>
    <Serializable()> Public Structure BorderBoxPlotType
        Implements ICloneable

        Public Version As Integer
        Public Active As Integer
        Public BoxWidth As Integer
        Public Fence As LineGroupsStructure
        Public FenceAddEnds As LineAddEndsType
        Public FenceColorSource As Integer
        Public BoxFill As FillStructure
        Public BoxFillColorSource As Integer
        Public BoxFillTransparency As Integer
        Public BoxFrame As LineGroupsStructure
        Public BoxFrameAddEnds As LineAddEndsType
        Public BoxFrameColorSource As Integer

        Public GroupType As Integer
        Public MarginBetween As Integer
        Public MarginInside As Integer
        Public MarginOutside As Integer

        Public Median As LineGroupsStructure
        Public MedianAddEnds As LineAddEndsType
        Public MedianColorSource As Integer
        Public MultInnerFence As Double
        Public MultOuterFence As Double
        Public OutSize As Integer
        Public OutSizeSev As Integer
        Public OutTransparency As Integer
        Public OutTransparencySev As Integer
        Public OutColor As Integer
        Public OutColorSev As Integer

        Public PlotFrame As LineGroupsStructure
        Public PlotFrameAddEnds As LineAddEndsType
        Public PlotFill As FillStructure
        Public PlotFillTransparency As Integer
        Public Position As Integer
        Public ShowFence As Integer
        Public ShowBoxFill As Integer
        Public ShowBoxFrame As Integer
        Public ShowMedian As Integer
        Public ShowOutliers As Integer
        Public ShowOutliersSev As Integer
        Public ShowPlotFrame As Integer
        Public ShowPlotFill As Integer
        Public VertHort As Integer
        Public GroupStart As Integer
        Public PointCount As Integer
        Public NumGroups As Integer
        Public NumGroupsActive As Integer
        Public XMin As Double
        Public XMax As Double
        Public Bound1 As Integer
        Public Bound2 As Integer
        Public WhoOpenedMe As Integer
        Public BottomEdge As Integer
        Public LeftEdge As Integer
        Public RightEdge As Integer
        Public TopEdge As Integer
        Public BoxLeftOrTop As Integer
        Public FrameLeftOrTop As Integer
        Public FrameRightOrBottom As Integer
        Public PercentileType As Integer
        Public FrameWidth As Integer
        Public Space As Integer

        Dim N As Integer

        ''' <summary>
        ''' Copies the settings and the working values into a new structure. The line, add-ends and
        ''' fill records go through their own Clone, so the copy's line groups and fills are
        ''' independent of the original.
        ''' </summary>
        Friend Overloads Function Clone() As Object Implements ICloneable.Clone
            Dim Temp As New BorderBoxPlotType
            Temp.Version = Version
            Temp.Active = Active
            Temp.BoxWidth = BoxWidth
            Temp.Fence = Fence.Clone
            Temp.FenceAddEnds = FenceAddEnds.Clone
            Temp.FenceColorSource = FenceColorSource
            Temp.BoxFill = BoxFill.Clone
            Temp.BoxFillColorSource = BoxFillColorSource
            Temp.BoxFillTransparency = BoxFillTransparency
            Temp.BoxFrame = BoxFrame.Clone
            Temp.BoxFrameAddEnds = BoxFrameAddEnds.Clone
            Temp.BoxFrameColorSource = BoxFrameColorSource
            Temp.GroupType = GroupType
            Temp.MarginBetween = MarginBetween
            Temp.MarginInside = MarginInside
            Temp.MarginOutside = MarginOutside
            Temp.Median = Median.Clone
            Temp.MedianAddEnds = MedianAddEnds.Clone
            Temp.MedianColorSource = MedianColorSource
            Temp.MultInnerFence = MultInnerFence
            Temp.MultOuterFence = MultOuterFence
            Temp.OutSize = OutSize
            Temp.OutSizeSev = OutSizeSev
            Temp.OutTransparency = OutTransparency
            Temp.OutTransparencySev = OutTransparencySev
            Temp.OutColor = OutColor
            Temp.OutColorSev = OutColorSev
            Temp.PlotFrame = PlotFrame.Clone
            Temp.PlotFrameAddEnds = PlotFrameAddEnds.Clone
            Temp.PlotFill = PlotFill.Clone
            Temp.PlotFillTransparency = PlotFillTransparency
            Temp.Position = Position
            Temp.ShowFence = ShowFence
            Temp.ShowBoxFill = ShowBoxFill
            Temp.ShowBoxFrame = ShowBoxFrame
            Temp.ShowMedian = ShowMedian
            Temp.ShowOutliers = ShowOutliers
            Temp.ShowOutliersSev = ShowOutliersSev
            Temp.ShowPlotFrame = ShowPlotFrame
            Temp.ShowPlotFill = ShowPlotFill
            Temp.VertHort = VertHort
            Temp.GroupStart = GroupStart
            Temp.N = N
            Temp.NumGroups = NumGroups
            Temp.NumGroupsActive = NumGroupsActive
            Temp.XMin = XMin
            Temp.XMax = XMax
            Temp.Bound1 = Bound1
            Temp.Bound2 = Bound2
            Temp.WhoOpenedMe = WhoOpenedMe
            Temp.BottomEdge = BottomEdge
            Temp.LeftEdge = LeftEdge
            Temp.RightEdge = RightEdge
            Temp.TopEdge = TopEdge
            Temp.BoxLeftOrTop = BoxLeftOrTop
            Temp.FrameLeftOrTop = FrameLeftOrTop
            Temp.FrameRightOrBottom = FrameRightOrBottom
            Temp.PercentileType = PercentileType
            Temp.FrameWidth = FrameWidth
            Temp.Space = Space
            Return Temp
        End Function

        ''' <summary>
        ''' VertHortValue 0 gives the fence and the plot frame line direction 1 and the median
        ''' direction 0. A value of 1 swaps them. Any other value leaves both directions at 0.
        ''' VertHort stores the argument as given.
        ''' </summary>
        Friend Sub ResetDefaults(ByVal VertHortValue As Integer)
            Dim CX1 As Integer
            Dim CY1 As Integer
            If VertHortValue = 0 Then
                CX1 = 1
                CY1 = 0
            ElseIf VertHortValue = 1 Then
                CX1 = 0
                CY1 = 1
            End If

            Version = 0
            ShowBoxFill = 1
            ShowBoxFrame = 1
            PlotFillTransparency = 0
            ShowFence = 1
            Position = 1
            Active = 0
            ShowOutliers = 0
            ShowOutliersSev = 0
            FenceAddEnds.SetActive(0)
            ' Reset with a colour makes a solid fill of that colour through
            ' FillStructure.SetColor.
            BoxFill.Reset(Color.LightSalmon)
            MedianColorSource = 0
            BoxFillTransparency = 0
            ShowMedian = 1
            Dim TempColor As Color = Color.Black
            OutColor = TempColor.ToArgb
            MedianAddEnds.SetActive(0)
            PlotFrame.SetLineGroups(1, CX1, 2, Color.Black)
            BoxFrameColorSource = 0
            GroupType = 0
            PlotFrameAddEnds.SetActive(0)
            PlotFill.Reset(Color.White)
            OutTransparencySev = 0
            BoxWidth = 64
            TempColor = Color.Black
            OutColorSev = TempColor.ToArgb
            OutSizeSev = 24
            OutSize = 24
            OutTransparency = 0
            MarginBetween = 4
            ' The two fence multipliers start at 1.5 and 3.0. They are the only Double settings
            ' this routine sets.
            MultInnerFence = 1.5
            MarginInside = 4
            MarginOutside = 4
            ShowPlotFill = 1
            ShowPlotFrame = 1
            MultOuterFence = 3.0
            Median.SetLineGroups(1, CY1, 1, Color.Black)
            VertHort = VertHortValue
            Fence.SetLineGroups(1, CX1, 1, Color.Black)
            FenceColorSource = 1
            BoxFillColorSource = 1
            ' The box frame always uses direction 2, whatever the orientation.
            BoxFrame.SetLineGroups(1, 2, 1, Color.Black)
            BoxFrameAddEnds.SetActive(0)
        End Sub

        ''' <summary>
        ''' Splits STR on GlobalState.Puffs. When SelCase reports 68 or fewer items, the whole plot
        ''' goes back to ResetDefaults(1), so orientation 1 is used whatever the short record held.
        ''' Otherwise the 41 fields are read from t(1) in ToText's order.
        ''' </summary>
        Friend Sub Parse(ByVal STR As String)
            Dim t() As String = {StringTable.GetString(1349895)}
            Dim r As Integer = DelimitedTextParser.SelCase(STR, GlobalState.Puffs, t)
            If r <= 68 Then
                ResetDefaults(1)
                Return
            End If

            ' i is raised before each read. This sequence must stay aligned with ToText, because
            ' the reader has no field names to fall back on.
            Dim i As Integer = 0
            i += 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            Active = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            Fence.ParseGroups(t(i))
            i += 1
            FenceAddEnds.ParseAddEnds(t(i))
            i += 1
            FenceColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            ' FromString is a FillStructure name for ParseFill.
            BoxFill.FromString(t(i))
            i += 1
            BoxFillColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            BoxFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            BoxFrame.ParseGroups(t(i))
            i += 1
            BoxFrameAddEnds.ParseAddEnds(t(i))
            i += 1
            BoxFrameColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            GroupType = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            MarginBetween = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            MarginInside = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            MarginOutside = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            Median.ParseGroups(t(i))
            i += 1
            MedianAddEnds.ParseAddEnds(t(i))
            i += 1
            MedianColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            ' The fence multipliers are read as Doubles. Every other numeric field here goes
            ' through CInt.
            MultInnerFence = ShapeDataIo.ParseNumericOrDefault(t(i))
            i += 1
            MultOuterFence = ShapeDataIo.ParseNumericOrDefault(t(i))
            i += 1
            OutColor = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            OutColorSev = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            OutSize = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            OutSizeSev = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            OutTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            OutTransparencySev = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            PlotFrame.ParseGroups(t(i))
            i += 1
            PlotFrameAddEnds.ParseAddEnds(t(i))
            i += 1
            PlotFill.FromString(t(i))
            i += 1
            PlotFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            Position = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            ShowFence = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            ShowBoxFill = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            ShowBoxFrame = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            ShowMedian = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            ShowOutliers = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            ShowOutliersSev = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            ShowPlotFrame = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            ShowPlotFill = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            VertHort = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
            i += 1
            BoxWidth = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        End Sub

        ''' <summary>
        ''' Writes the 41 fields in Parse's order, joined with Puffs. The nested line, add-ends and
        ''' fill texts must not contain Puffs.
        ''' </summary>
        Friend Function ToText() As String
            Dim divider As String = GlobalState.Puffs
            Return Version.ToString & divider & Active.ToString & divider & Fence.ToSettingString & divider &
                FenceAddEnds.Serialize & divider & FenceColorSource.ToString & divider & BoxFill.Serialize & divider &
                BoxFillColorSource.ToString & divider & BoxFillTransparency.ToString & divider & BoxFrame.ToSettingString & divider &
                BoxFrameAddEnds.Serialize & divider & BoxFrameColorSource.ToString & divider & GroupType.ToString & divider &
                MarginBetween.ToString & divider & MarginInside.ToString & divider & MarginOutside.ToString & divider &
                Median.ToSettingString & divider & MedianAddEnds.Serialize & divider & MedianColorSource.ToString & divider &
                MultInnerFence.ToString & divider & MultOuterFence.ToString & divider & OutColor.ToString & divider &
                OutColorSev.ToString & divider & OutSize.ToString & divider & OutSizeSev.ToString & divider &
                OutTransparency.ToString & divider & OutTransparencySev.ToString & divider &
                PlotFrame.ToSettingString & divider & PlotFrameAddEnds.Serialize & divider &
                PlotFill.Serialize & divider & PlotFillTransparency.ToString & divider &
                Position.ToString & divider & ShowFence.ToString & divider &
                ShowBoxFill.ToString & divider & ShowBoxFrame.ToString & divider &
                ShowMedian.ToString & divider & ShowOutliers.ToString & divider &
                ShowOutliersSev.ToString & divider & ShowPlotFrame.ToString & divider &
                ShowPlotFill.ToString & divider & VertHort.ToString & divider & BoxWidth.ToString
        End Function
    End Structure

    ''' <summary>
    ''' Holds the settings of the DTrace border plot: trace frame and fill, plot frame and fill,
    ''' margins, face and source flags, NumCalcs, PcntData and polygon fill type. It also holds
    ''' working values (group counts, bounds, range, MaxCount and MaxCountX, edges) that are not
    ''' saved. ParseDTraceSettings and ToDTraceSettingsString carry 27 fields with
    ''' GlobalState.ignoreS.
    ''' </summary>
    <Serializable()> Public Structure BorderDTraceType
        Implements ICloneable

        Dim Version As Integer
        Dim Active As Integer
        Dim DTFrame As LineGroupsStructure
        Dim DTFrameAddEnds As LineAddEndsType
        Dim DTFill As FillStructure
        Dim DTFillTransparency As Integer
        Dim DTraceType As Integer
        Dim Faces As Integer
        Dim FillColorSource As Integer
        Dim LeftOrTop As Integer
        Dim LineColorSource As Integer
        Dim MarginInside As Integer
        Dim MarginOutside As Integer
        Dim NumCalcs As Integer
        Dim PcntData As Integer
        Dim PlotFrame As LineGroupsStructure
        Dim PlotFrameAddEnds As LineAddEndsType
        Dim PlotFill As FillStructure
        Dim PlotFillTransparency As Integer
        Dim PolygonFillType As Integer
        Dim Position As Integer
        Dim ShowFrameBaseOnly As Integer
        Dim ShowDTFrame As Integer
        Dim ShowDTFill As Integer
        Dim ShowPlotFrame As Integer
        Dim ShowPlotFill As Integer
        Dim VertHort As Integer
        Dim Width As Integer
        Dim N As Integer
        Dim NumGroups As Integer
        Dim Bound1 As Integer
        Dim Bound2 As Integer
        Dim XMin As Double
        Dim XMax As Double
        Dim MaxCount As Integer
        Dim MaxCountX As Double
        Dim BottomEdge As Integer
        Dim LeftEdge As Integer
        Dim RightEdge As Integer
        Dim TopEdge As Integer

        ''' <summary>
        ''' Copies every field into a new structure. The frame, add-ends and fill records go through
        ''' their own Clone, so no arrays are shared.
        ''' </summary>
        Friend Overloads Function Clone() As Object Implements ICloneable.Clone
            Dim Temp As New BorderDTraceType
            Temp.Version = Version
            Temp.Active = Active
            Temp.DTFrame = DTFrame.Clone
            Temp.DTFrameAddEnds = DTFrameAddEnds.Clone
            Temp.DTFill = DTFill.Clone
            Temp.DTFillTransparency = DTFillTransparency
            Temp.DTraceType = DTraceType
            Temp.Faces = Faces
            Temp.FillColorSource = FillColorSource
            Temp.LeftOrTop = LeftOrTop
            Temp.LineColorSource = LineColorSource
            Temp.MarginInside = MarginInside
            Temp.MarginOutside = MarginOutside
            Temp.NumCalcs = NumCalcs
            Temp.PcntData = PcntData
            Temp.PlotFrame = PlotFrame.Clone
            Temp.PlotFrameAddEnds = PlotFrameAddEnds.Clone
            Temp.PlotFill = PlotFill.Clone
            Temp.PlotFillTransparency = PlotFillTransparency
            Temp.PolygonFillType = PolygonFillType
            Temp.Position = Position
            Temp.ShowFrameBaseOnly = ShowFrameBaseOnly
            Temp.ShowDTFrame = ShowDTFrame
            Temp.ShowDTFill = ShowDTFill
            Temp.ShowPlotFrame = ShowPlotFrame
            Temp.ShowPlotFill = ShowPlotFill
            Temp.VertHort = VertHort
            Temp.Width = Width
            Temp.N = N
            Temp.NumGroups = NumGroups
            Temp.Bound1 = Bound1
            Temp.Bound2 = Bound2
            Temp.XMin = XMin
            Temp.XMax = XMax
            Temp.MaxCount = MaxCount
            Temp.MaxCountX = MaxCountX
            Temp.BottomEdge = BottomEdge
            Temp.LeftEdge = LeftEdge
            Temp.RightEdge = RightEdge
            Temp.TopEdge = TopEdge
            Return Temp
        End Function

        ''' <summary>
        ''' VertHoriz 0 gives both frames line direction 1, VertHoriz 1 gives 0, and any other value
        ''' also gives 0. LeftOrTop and the working values (counts, bounds, edges) are not touched.
        ''' The trace fill starts orange with transparency 89.
        ''' </summary>
        Friend Sub ResetDefaults(ByVal VertHoriz As Integer)
            Dim LinearX1 As Integer
            If VertHoriz = 0 Then
                LinearX1 = 1
            ElseIf VertHoriz = 1 Then
                LinearX1 = 0
            End If
            Version = 0
            PlotFrame.SetLineGroups(1, LinearX1, 2, Color.Black)
            PlotFrameAddEnds.SetActive(0)
            DTFrame.SetLineGroups(1, LinearX1, 2, Color.Black)
            DTFrameAddEnds.SetActive(0)
            DTFillTransparency = 89
            DTraceType = 0
            MarginInside = 4
            MarginOutside = 4
            ShowDTFill = 1
            ShowPlotFill = 1
            ShowFrameBaseOnly = 0
            ShowDTFrame = 1
            NumCalcs = 32
            PcntData = 107
            ShowPlotFrame = 1
            Width = 149
            VertHort = VertHoriz
            Faces = 1
            DTFill.Reset(Color.Orange)
            PlotFill.Reset(Color.White)
            PlotFillTransparency = 0
            PolygonFillType = 1
            FillColorSource = 1
            LineColorSource = 1
            Position = 1
            Active = 0
        End Sub

        ''' <summary>
        ''' Splits CUT01 on ignoreS, with S starting as one StringTable entry. When ParseString
        ''' reports 65 or fewer items, the settings go back to ResetDefaults(1). Otherwise the 27
        ''' fields are read from S(1) in the writer's order.
        ''' </summary>
        Friend Sub ParseDTraceSettings(CUT01 As String)
            Dim S(0) As String
            S(0) = StringTable.GetString(1350033)

            Dim SCount As Integer
            SCount = DelimitedTextParser.ParseString(CUT01, GlobalState.ignoreS, S)
            If SCount <= 65 Then
                ResetDefaults(1)
                Exit Sub
            End If
            Dim I As Integer = 0

            I += 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            Active = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            DTFrame.ParseGroups(S(I))

            I += 1
            DTFrameAddEnds.ParseAddEnds(S(I))

            I += 1
            ' The string form of setF forwards to ParseFill. The Color overload of the same name
            ' makes a solid fill instead.
            DTFill.setF(S(I))
            I += 1
            DTFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            DTraceType = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Faces = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            FillColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            LineColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            MarginInside = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            MarginOutside = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            NumCalcs = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            PcntData = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            PlotFrame.ParseGroups(S(I))
            I += 1
            PlotFrameAddEnds.ParseAddEnds(S(I))

            I += 1
            PlotFill.setF(S(I))
            I += 1
            PlotFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            PolygonFillType = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            Position = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            ShowFrameBaseOnly = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            ShowDTFrame = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowDTFill = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            ShowPlotFrame = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowPlotFill = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

            I += 1
            VertHort = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Width = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))

        End Sub
        ''' <summary>
        ''' Builds the text in two parts: S1 holds the first 20 fields, S2 the five display flags,
        ''' VertHort and Width. The parts are then joined with the same delimiter, so the result is
        ''' one flat list of 27 fields, as the reader expects.
        ''' </summary>
        Friend Function ToDTraceSettingsString() As String
            Dim CS As String = GlobalState.ignoreS

            Dim S1 As String = Version.ToString & CS & Active.ToString & CS & DTFrame.ToSettingString & CS & DTFrameAddEnds.Serialize & CS & DTFill.Serialize & CS & DTFillTransparency.ToString & _
                                       CS & DTraceType.ToString & CS & Faces.ToString & CS & FillColorSource.ToString & CS & LineColorSource.ToString & CS & MarginInside.ToString & CS & MarginOutside.ToString & CS & NumCalcs.ToString & CS & PcntData.ToString & CS & _
                                       PlotFrame.ToSettingString & CS & PlotFrameAddEnds.Serialize & CS & PlotFill.Serialize & CS & PlotFillTransparency.ToString & CS & PolygonFillType.ToString & CS & Position.ToString

            Dim S2 As String = ShowFrameBaseOnly.ToString & CS & ShowDTFrame.ToString & CS & ShowDTFill.ToString & CS & ShowPlotFrame.ToString & CS & ShowPlotFill.ToString & CS & _
                               VertHort.ToString & CS & Width.ToString

            ToDTraceSettingsString = S1 & CS & S2

        End Function
    End Structure

    ''' <summary>
    ''' Holds the dot-plot settings of a border: dot fill, colour source, size, style and
    ''' transparency, the plot fill and frame, group type, margins, position, spacing and width,
    ''' plus working values. ParseDotPlotText and FormatDotPlotText carry 20 fields with
    ''' BorderDotPlotDelimiter. LeftOrTop and the working values are not written.
    ''' </summary>
    <Serializable()> Public Structure BorderDotPlotType
        Implements ICloneable

        Public Version As Integer

        Public Active As Integer
        Public DotFill As FillStructure
        Public DotColorSource As Integer
        Public DotTransparency As Integer
        Public DotSize As Integer
        Public DotStyle As Integer
        Public Fill As FillStructure
        Public FillTransparency As Integer
        Public Frame As LineGroupsStructure
        Public FrameAddEnds As LineAddEndsType
        Public GroupType As Integer
        Public LeftOrTop As Integer
        Public MarginInside As Integer
        Public MarginOutside As Integer
        Public Position As Integer
        Public Space As Integer
        Public ShowFill As Integer
        Public ShowFrame As Integer
        Public VertHort As Integer
        Public Width As Integer

        Public N As Integer
        Public XMin As Double
        Public XMax As Double
        Public Bound1, Bound2 As Integer
        Public WhoOpenedMe As Integer

        Public BottomEdge As Integer
        Public LeftEdge As Integer
        Public RightEdge As Integer
        Public TopEdge As Integer
        Public FrameWidth As Integer

        ''' <summary>
        ''' Copies the settings and working values into a new structure. The dot fill, plot fill,
        ''' frame and add-ends go through their own Clone.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim S As New BorderDotPlotType

            S.Version = Version
            S.Active = Active
            S.DotFill = CType(DotFill.Clone, FillStructure)
            S.DotStyle = DotStyle
            S.DotSize = DotSize
            S.DotTransparency = DotTransparency
            S.DotColorSource = DotColorSource
            S.Fill = CType(Fill.Clone, FillStructure)
            S.FillTransparency = FillTransparency

            S.Frame = CType(Frame.Clone, LineGroupsStructure)
            S.FrameAddEnds = CType(FrameAddEnds.Clone, LineAddEndsType)

            S.MarginOutside = MarginOutside
            S.MarginInside = MarginInside

            S.XMax = XMax

            S.N = N
            S.Bound1 = Bound1

            S.Width = Width
            S.Space = Space
            S.BottomEdge = BottomEdge

            S.GroupType = GroupType
            S.LeftEdge = LeftEdge

            S.XMin = XMin
            S.ShowFrame = ShowFrame

            S.ShowFill = ShowFill
            S.WhoOpenedMe = WhoOpenedMe

            S.TopEdge = TopEdge

            S.Position = Position

            S.RightEdge = RightEdge
            S.VertHort = VertHort

            S.FrameWidth = FrameWidth

            S.LeftOrTop = LeftOrTop
            S.Bound2 = Bound2

            Return S
        End Function
        ''' <summary>
        ''' aq 0 gives the frame line direction 1, aq 1 gives 0, and any other value gives 0. aq
        ''' itself is stored in VertHort. Dots start solid black with size 7, and the plot fill
        ''' starts solid white.
        ''' </summary>
        Friend Sub ApplyDotPlotDefaults(aq As Integer)
            Dim LineDir As Integer
            Select Case aq
                Case 0
                    LineDir = 1
                Case 1
                    LineDir = 0
            End Select

            Version = 0

            Active = 0
            DotStyle = 0
            DotSize = 7
            DotTransparency = 0
            DotColorSource = 1
            DotFill.setF(Color.Black)
            Fill.setF(Color.White)
            FillTransparency = 0

            ' The integer direction is converted to the _LineDirection enum that SetLineGroups
            ' takes.
            Frame.SetLineGroups(1, CType(LineDir, PASS_2025.Enums._LineDirection), 1, Color.Blue)
            FrameAddEnds.SetActive(0)

            MarginInside = 4
            MarginOutside = 4
            Position = 1
            Space = 15
            ShowFill = 1
            ShowFrame = 1
            VertHort = aq
            Width = 65
            GroupType = 0
        End Sub

        ''' <summary>
        ''' Splits Sin on BorderDotPlotDelimiter. When parse reports more than ConstantHashValue(68)
        ''' items, the 20 fields are read from Bsid(1). Otherwise ApplyDotPlotDefaults(1) resets the
        ''' settings, with orientation 1.
        ''' </summary>
        Friend Sub ParseDotPlotText(ByVal Sin As String)
            Dim Bsid() As String = {StringTable.GetString(1351594)}
            Dim D As Integer

            If DelimitedTextParser.parse(Sin, GlobalState.BorderDotPlotDelimiter, Bsid) > ConstantTable2.ConstantHashValue(68) Then
                D = 0
                D = D + 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                DotColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                ' rbu is a FillStructure name for ParseFill.
                DotFill.rbu(Bsid(D))
                D = D + 1
                DotTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                DotSize = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                DotStyle = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Fill.rbu(Bsid(D))
                D = D + 1
                FillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Frame.ParseGroups(Bsid(D))
                D = D + 1
                FrameAddEnds.ParseAddEnds(Bsid(D))
                D = D + 1
                GroupType = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                MarginInside = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                MarginOutside = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Position = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                ShowFill = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                ShowFrame = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Space = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                VertHort = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Width = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
            Else
                ApplyDotPlotDefaults(1)
            End If

        End Sub

        ''' <summary>
        ''' Writes the 20 fields in ParseDotPlotText's order. The fill, frame and add-ends texts
        ''' must not contain BorderDotPlotDelimiter.
        ''' </summary>
        Friend Function FormatDotPlotText() As String
            Dim S As String = GlobalState.BorderDotPlotDelimiter
            Return Version.ToString & S & Active.ToString & S & DotColorSource.ToString & S & DotFill.Serialize & S & DotTransparency.ToString & S & DotSize.ToString & S & DotStyle.ToString & S & Fill.Serialize & S & FillTransparency.ToString & S & Frame.ToSettingString & S & FrameAddEnds.Serialize & S & GroupType.ToString & S & MarginInside.ToString & S & MarginOutside.ToString & S & Position.ToString & S & ShowFill.ToString & S & ShowFrame.ToString & S & Space.ToString & S & VertHort.ToString & S & Width.ToString

        End Function
    End Structure

    ''' <summary>
    ''' Holds the histogram settings of a border: bar frame and fill, plot frame and fill, face and
    ''' colour-source flags, histogram type, margins and the bar count as text. It also holds
    ''' working values: bins, bin width, maximum count and its position, bounds and edges.
    ''' ParseHistoSettings and ToHistoSettingsString carry 25 fields with GlobalState.ignoreS2.
    ''' </summary>
    <Serializable()> Public Structure BorderHistoType
        Implements ICloneable

        Public Version As Integer

        Public Active As Integer
        Public Faces As Integer
        Public FillColorSource As Integer
        Public LineColorSource As Integer
        Public HistoType As Integer
        Public HistoFrame As LineGroupsStructure
        Public HistoFrameAddEnds As LineAddEndsType
        Public HistoFill As FillStructure
        Public HistoFillTransparency As Integer
        Public LeftOrTop As Integer
        Public MarginInside As Integer
        Public MarginOutside As Integer
        ''' <summary>
        ''' Kept as text as read and written back unchanged. NumBinsStr and NumBins are separate
        ''' working fields.
        ''' </summary>
        Public NumBars As String
        Public PlotFrame As LineGroupsStructure
        Public PlotFrameAddEnds As LineAddEndsType
        Public PlotFill As FillStructure
        Public PlotFillTransparency As Integer
        Public Position As Integer
        Public ShowFrameBaseOnly As Integer
        Public ShowHistoFrame As Integer
        Public ShowHistoFill As Integer
        Public ShowPlotFrame As Integer
        Public ShowPlotFill As Integer
        Public VertHort As Integer
        Public Width As Integer

        Public N As Integer
        Public NumGroups As Integer
        Public NumGroupsActive As Integer
        Public Bound1, Bound2 As Integer
        Public XMin As Double
        Public XMax As Double
        Public NumBinsStr As String
        Public NumBins As Integer
        Public BinWidth As Double
        Public MaxCount As Integer
        Public MaxCountX As Double

        Public BottomEdge As Integer
        Public LeftEdge As Integer
        Public RightEdge As Integer
        Public TopEdge As Integer

        ''' <summary>
        ''' Copies every field into a new structure, with the frames, add-ends and fills going
        ''' through their own Clone.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim S As New BorderHistoType

            S.Version = Version

            S.Active = Active
            S.FillColorSource = FillColorSource
            S.HistoType = HistoType
            S.LineColorSource = LineColorSource
            S.Faces = Faces

            S.HistoFrame = CType(HistoFrame.Clone, LineGroupsStructure)
            S.HistoFrameAddEnds = CType(HistoFrameAddEnds.Clone, LineAddEndsType)
            S.HistoFill = CType(HistoFill.Clone, FillStructure)
            S.HistoFillTransparency = HistoFillTransparency

            S.LeftOrTop = LeftOrTop
            S.MarginInside = MarginInside

            S.MarginOutside = MarginOutside
            S.NumBars = NumBars

            S.PlotFrame = CType(PlotFrame.Clone, LineGroupsStructure)
            S.PlotFrameAddEnds = CType(PlotFrameAddEnds.Clone, LineAddEndsType)
            S.PlotFill = CType(PlotFill.Clone, FillStructure)
            S.PlotFillTransparency = PlotFillTransparency

            S.Position = Position

            S.ShowFrameBaseOnly = ShowFrameBaseOnly
            S.ShowHistoFrame = ShowHistoFrame
            S.ShowHistoFill = ShowHistoFill
            S.ShowPlotFrame = ShowPlotFrame
            S.ShowPlotFill = ShowPlotFill

            S.VertHort = VertHort
            S.Width = Width

            S.N = N
            S.NumGroups = NumGroups
            S.NumGroupsActive = NumGroupsActive

            S.Bound1 = Bound1
            S.Bound2 = Bound2
            S.XMin = XMin
            S.XMax = XMax
            S.NumBinsStr = NumBinsStr
            S.NumBins = NumBins
            S.BinWidth = BinWidth
            S.MaxCount = MaxCount
            S.MaxCountX = MaxCountX

            S.BottomEdge = BottomEdge
            S.LeftEdge = LeftEdge
            S.RightEdge = RightEdge
            S.TopEdge = TopEdge

            Return S
        End Function

        ''' <summary>
        ''' The same orientation mapping as the dot plot: aq 0 gives line direction 1 and aq 1 gives
        ''' 0. The bar count text comes from a StringTable entry, and the bars start light salmon
        ''' with transparency 89.
        ''' </summary>
        Friend Sub ApplyHistoDefaults(aq As Integer)
            Dim LineDir As Integer
            Select Case aq
                Case 0
                    LineDir = 1
                Case 1
                    LineDir = 0
            End Select

            Version = 0

            Active = 0
            Faces = 1
            FillColorSource = 1
            LineColorSource = 1
            HistoType = 0
            HistoFrame.SetLineGroups(1, CType(LineDir, PASS_2025.Enums._LineDirection), 2, Color.Black)
            HistoFrameAddEnds.SetActive(0)
            HistoFill.setF(Color.LightSalmon)
            HistoFillTransparency = 89
            MarginInside = 4
            MarginOutside = 4
            NumBars = StringTable.GetString(1351361)
            PlotFrame.SetLineGroups(1, CType(LineDir, PASS_2025.Enums._LineDirection), 2, Color.Black)
            PlotFrameAddEnds.SetActive(0)
            PlotFill.setF(Color.White)
            PlotFillTransparency = 0
            Position = 1
            ShowFrameBaseOnly = 0
            ShowHistoFrame = 1
            ShowHistoFill = 1
            ShowPlotFrame = 1
            ShowPlotFill = 1
            VertHort = aq
            Width = 149
        End Sub
        ''' <summary>
        ''' Splits CUT01 on ignoreS2. When ParseString reports 65 or fewer items, the settings go
        ''' back to ApplyHistoDefaults(1). Otherwise the 25 fields are read from S(1).
        ''' </summary>
        Friend Sub ParseHistoSettings(CUT01 As String)
            Dim S(0) As String

            S(0) = StringTable.GetString(1351430)

            Dim SCount As Integer
            SCount = DelimitedTextParser.ParseString(CUT01, GlobalState.ignoreS2, S)
            If SCount <= 65 Then
                ApplyHistoDefaults(1)
                Exit Sub
            End If

            Dim I As Integer = 0

            I += 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Active = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Faces = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            FillColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            LineColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            HistoFrame.ParseGroups(S(I))
            I += 1
            HistoFrameAddEnds.ParseAddEnds(S(I))
            I += 1
            HistoFill.setF(S(I))
            I += 1
            HistoFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            HistoType = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            MarginInside = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            MarginOutside = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ' The bar count stays raw text.
            NumBars = (S(I))
            I += 1
            PlotFrame.ParseGroups(S(I))
            I += 1
            PlotFrameAddEnds.ParseAddEnds(S(I))
            I += 1
            PlotFill.setF(S(I))
            I += 1
            PlotFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Position = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowFrameBaseOnly = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowHistoFrame = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowHistoFill = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowPlotFrame = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            ShowPlotFill = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            VertHort = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
            I += 1
            Width = CInt(ShapeDataIo.ParseNumericOrDefault(S(I)))
        End Sub

        ''' <summary>
        ''' Writes the 25 fields in ParseHistoSettings' order, with NumBars as the stored text.
        ''' </summary>
        Friend Function ToHistoSettingsString() As String
            Dim S1 As String
            Dim CS As String = GlobalState.ignoreS2
            S1 = Version.ToString & CS & Active.ToString & CS & Faces.ToString & CS & FillColorSource.ToString & CS & LineColorSource.ToString & _
                 CS & HistoFrame.ToSettingString & CS & HistoFrameAddEnds.Serialize & CS & HistoFill.Serialize & CS & HistoFillTransparency.ToString & CS & _
                 HistoType.ToString & CS & MarginInside.ToString & CS & MarginOutside.ToString & CS & NumBars & CS & PlotFrame.ToSettingString & CS & PlotFrameAddEnds.Serialize & CS & _
                 PlotFill.Serialize & CS & PlotFillTransparency.ToString & CS & _
                 Position.ToString & CS & ShowFrameBaseOnly.ToString & CS & ShowHistoFrame.ToString & CS & ShowHistoFill.ToString & CS & ShowPlotFrame.ToString & CS & ShowPlotFill.ToString & _
                 CS & VertHort.ToString & CS & Width.ToString
            ToHistoSettingsString = S1
        End Function
    End Structure

    ''' <Summary>
    ''' To store the brush props
    ''' </Summary>
    <Serializable()> Public Structure BrushType
        Implements ICloneable

        Public Version As Integer
        Public Brush As Integer
        Public Color As Integer
        Public ColorX As System.Drawing.Color
        Public Pattern As Integer

        ''' <summary>
        ''' Copies the five fields. All of them are values, so the copy is independent.
        ''' </summary>
        Friend Shadows Function Clone() As Object Implements System.ICloneable.Clone
            Dim NewBrush As BrushType
            NewBrush.Version = Version
            NewBrush.Brush = Brush
            NewBrush.Color = Color
            NewBrush.ColorX = ColorX
            NewBrush.Pattern = Pattern
            Return NewBrush

        End Function
        ''' <summary>
        ''' Splits Source on DELIM_CHAR. Unlike most readers in this module it reads from Values(0).
        ''' When SplitString reports more than four items, Version, Brush, Color, ColorX and Pattern
        ''' sit at indexes 0 to 4. Otherwise the brush becomes black with brush and pattern 0.
        ''' </summary>
        Friend Sub Parse(ByVal Source As String)
            Dim Values() As String = {StringTable.GetString(1375780)}
            Dim i As Integer

            'Set all the Brush variables
            If DelimitedTextParser.SplitString(Source, GlobalState.DELIM_CHAR, Values) > 4 Then
                i = 0
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
                i += 1
                Brush = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
                i += 1
                Color = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
                i += 1
                ' FromArgb takes the signed 32-bit ARGB value that Serialize wrote with ToArgb.
                ColorX = System.Drawing.Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(Values(i))))
                i += 1
                Pattern = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            Else
                Version = 0
                Brush = 0
                ' Color and ColorX hold the same black twice, once as a packed integer and once as
                ' a Color.
                Color = System.Drawing.Color.Black.ToArgb
                Pattern = 0
                ColorX = System.Drawing.Color.FromArgb(System.Drawing.Color.Black.ToArgb)

            End If
        End Sub

        ''' <summary>
        ''' Writes the five fields in Parse's order, with ColorX as its ARGB integer.
        ''' </summary>
        Friend Function Serialize() As String
            Dim Delim As String
            Delim = GlobalState.DELIM_CHAR

            Serialize = Version.ToString & Delim & _
                        Brush.ToString & Delim & _
                        Color.ToString & Delim & _
                        ColorX.ToArgb.ToString & Delim & _
                        Pattern.ToString

        End Function
    End Structure

    ''' <summary>
    ''' Holds the data range limits: group, subgroup and point counts, the X and Y ranges with an
    ''' integers-only flag each, and a Custom flag. ParseLimitsText and FormatLimitsText carry 11
    ''' fields with DataLimitsDelimiter, in an order that differs from the declaration order.
    ''' </summary>
    <Serializable()> Public Structure DataLimitsType
        Implements ICloneable

        Dim Version As Integer
        Dim Custom As Integer
        Dim NumGroups As Integer
        Dim NumSubGroups As Integer
        Dim NumPointsPerGroup As Integer
        Dim YMin As Double
        Dim YMax As Double
        Dim XMin As Double
        Dim XMax As Double
        Dim YIntsOnly As Integer
        Dim XIntsOnly As Integer

        ''' <summary>
        ''' Copies all eleven value fields.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Temp As New DataLimitsType
            With Temp
                .Version = Version
                .YMax = YMax
                .NumGroups = NumGroups
                .NumPointsPerGroup = NumPointsPerGroup
                .YMin = YMin
                .XMax = XMax
                .Custom = Custom
                .XMin = XMin
                .YIntsOnly = YIntsOnly
                .XIntsOnly = XIntsOnly
                .NumSubGroups = NumSubGroups
            End With
            Return Temp
        End Function

        ''' <summary>
        ''' When parse reports more than ConstantHashValue(24) items, the 11 fields are read from
        ''' Bsid(1). Otherwise the limits reset to three groups and one subgroup, with the point
        ''' count and both ranges taken from the constant table.
        ''' </summary>
        Friend Sub ParseLimitsText(ByVal Sin As String)
            Dim Bsid() As String = {StringTable.GetString(1351657)}
            Dim D As Integer

            If DelimitedTextParser.parse(Sin, GlobalState.DataLimitsDelimiter, Bsid) > ConstantTable2.ConstantHashValue(24) Then
                D = 0
                D = D + 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                NumSubGroups = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                NumPointsPerGroup = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                XMin = ShapeDataIo.ParseNumericOrDefault(Bsid(D))
                D = D + 1
                XMax = ShapeDataIo.ParseNumericOrDefault(Bsid(D))
                D = D + 1
                XIntsOnly = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                YMin = ShapeDataIo.ParseNumericOrDefault(Bsid(D))
                D = D + 1
                YMax = ShapeDataIo.ParseNumericOrDefault(Bsid(D))
                D = D + 1
                YIntsOnly = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Custom = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
            Else
                Version = 0
                NumGroups = 3
                NumSubGroups = 1
                NumPointsPerGroup = ConstantTable2.ConstantHashValue(65)
                Custom = 0
                XMin = ConstantTable2.ConstantKeyValue(5)
                XMax = ConstantTable2.ConstantKeyValue(10)
                XIntsOnly = 0
                YMin = ConstantTable2.ConstantKeyValue(5)
                YMax = ConstantTable2.ConstantKeyValue(10)
                YIntsOnly = 0
            End If

        End Sub

        ''' <summary>
        ''' Writes the 11 fields in ParseLimitsText's order: version, the three counts, the X range
        ''' and its flag, the Y range and its flag, then Custom.
        ''' </summary>
        Friend Function FormatLimitsText() As String
            Dim S As String = GlobalState.DataLimitsDelimiter
            Return Version.ToString & S & NumGroups.ToString & S & NumSubGroups.ToString & S & NumPointsPerGroup.ToString & S & XMin.ToString & S & XMax.ToString & S & XIntsOnly.ToString & S & YMin.ToString & S & YMax.ToString & S & YIntsOnly.ToString & S & Custom.ToString

        End Function
    End Structure

    ''' <summary>
    ''' Holds the data tick settings of an axis: a version, an active flag and one
    ''' TickmarkStructure. Parse and Serialize carry three fields with DataTickmarkDelimiter.
    ''' </summary>
    <Serializable()> Public Structure DataTickmarkStructure
        Implements ICloneable

        Public Version As Integer
        Public Active As Integer
        Public Tick As TickmarkStructure

        ''' <summary>Where the data ticks sit and how long they are: the tick record's own fields.</summary>
        Public Property Position() As Integer
            Get
                Return Tick.Position
            End Get
            Set(ByVal value As Integer)
                Tick.Position = value
            End Set
        End Property

        ''' <summary>
        ''' Forwards to Tick.Length, in the same way as Position.
        ''' </summary>
        Public Property Length() As Integer
            Get
                Return Tick.Length
            End Get
            Set(ByVal value As Integer)
                Tick.Length = value
            End Set
        End Property

        #Region "CODE SECTION 8"

        ''' <summary>
        ''' Copies Version and Active and clones Tick, whose fill holds arrays.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Dt As New DataTickmarkStructure
            Dt.Version = Version : Dt.Active = Active
            Dt.Tick = CType(Tick.Clone, TickmarkStructure)
            Return Dt
        End Function

        ''' <summary>
        ''' When parse reports more than ConstantHashValue(2) items, the three fields are read from
        ''' parts(1). Otherwise the tick becomes inactive and Tick is parsed from a StringTable
        ''' entry.
        ''' </summary>
        Friend Sub Parse(ByVal s As String)
            Dim separator As String = GlobalState.DataTickmarkDelimiter
            Dim defaults(0) As String : defaults(0) = StringTable.GetString(1348973)
            Dim parts() As String = defaults
            Dim index As Integer

            If DelimitedTextParser.parse(s, separator, parts) > ConstantTable2.ConstantHashValue(2) Then
                index = 0
                index += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Tick.LoadFromString(parts(index))
            Else
                Version = 0
                Active = 0
                Tick.LoadFromString(StringTable.GetString(1349055))
            End If
        End Sub

        ''' <summary>
        ''' Tick's own text is joined with glsTickmarkDelim, which must differ from
        ''' DataTickmarkDelimiter.
        ''' </summary>
        Friend Function Serialize() As String
            Dim separator As String = GlobalState.DataTickmarkDelimiter
            Return Version.ToString & separator & Active.ToString & separator & Tick.ToSerializedString
        End Function
        #End Region
    End Structure

    ''' <summary>
    ''' Holds the working values of a density trace: the bar width rule, density totals and maxima,
    ''' the range and the traced XY points. It has no routines, and assignment shares the XY array.
    ''' </summary>
    <Serializable()> Public Structure DensityTraceType

        Public Version As Integer
        Public BarWidth As BarWidthType
        Public DensityPercent As Double
        Public DSum As Double
        Public MaxDensity As Double
        Public MaxXDensity As Double
        Public NumDensities As Integer
        Public TraceDone As Integer
        Public Type As Integer
        Public Wide As Double
        Public XMax As Double
        Public XMin As Double
        Public XY(,) As LinearModelTypes.CoordinatePair
    End Structure

    ''' <summary>
    ''' Holds one fill, either a solid colour or a gradient, chosen by BrushType and GradientType,
    ''' with an angle, a centre and the gradient stops. Serialize and ParseFill carry eight items
    ''' with FieldDelimit. AngleLast, AbsCenter, Bounds, the Center fields other than Center,
    ''' Initialized, IsColorBar, LineWidth, Nodes and the X and Y arrays are not in that text, and
    ''' only Clone copies them. The many setter names forward to ParseFill, SetColor or SetGradient.
    ''' </summary>
    <Serializable()> Public Structure FillStructure
        Implements ICloneable

        Dim Angle, AngleLast As Single
        Dim AbsCenter As PointF
        Dim Bounds As RectangleF
        Dim BrushType As Integer
        Dim Center As PointF
        Dim CenterAngle As Single
        Dim CenterFlag As Integer
        Dim CenterLast As PointF
        Dim Gradient As GradientStructure
        Dim GradientType As Integer
        Dim Initialized As Boolean
        Dim IsColorBar As Boolean
        Dim LineWidth As Integer
        Dim Nodes As Integer
        Dim SolidColor As System.Drawing.Color
        Dim Version As Integer
        Dim X(), Y() As Single

        ''' <summary>
        ''' Writes Version, BrushType, GradientType, Angle, Center.X, Center.Y, the ARGB value of
        ''' SolidColor and the gradient's own text, joined with FieldDelimit. GradientDelimiter must
        ''' differ from FieldDelimit, since the gradient text travels inside one item.
        ''' </summary>
        Friend Function Serialize() As String
            Dim O As String
            Dim C As String
            O = Version.ToString
            C = GlobalState.FieldDelimit
            O = O & C & BrushType.ToString
            O = O & C & GradientType.ToString
            O = O & C & Angle.ToString
            O = O & C & Center.X.ToString
            O = O & C & Center.Y.ToString
            O = O & C & SolidColor.ToArgb.ToString
            O = O & C & Gradient.ToSettingString
            Return O
        End Function

        ''' <summary>
        ''' Reads back what Serialize writes: Version, BrushType, GradientType, Angle, Center.X,
        ''' Center.Y, the ARGB of SolidColor and the gradient, joined with FieldDelimit. Text with
        ''' fewer than eight items (an empty string, or an older record) gives a plain white solid
        ''' fill, so a short record never leaves older settings in place.
        ''' </summary>
        Friend Sub ParseFill(ByVal Fill As String)
            ' Values starts as a one-element array that ParseString replaces with the items. The
            ' items are read from index 1.
            Dim Values() As String = {vbNullString}
            If DelimitedTextParser.ParseString(Fill, GlobalState.FieldDelimit, Values) < 8 Then
                SetColor(System.Drawing.Color.White)
                Exit Sub
            End If
            Dim i As Integer = 0
            i += 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            BrushType = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            GradientType = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Angle = CSng(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            ' The centre is read into two locals and stored as a new PointF.
            Dim cx As Single = CSng(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Dim cy As Single = CSng(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            Center = New PointF(cx, cy)
            i += 1
            ' FromArgb takes the signed ARGB integer that Serialize wrote, so alpha comes back
            ' with the colour.
            SolidColor = System.Drawing.Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(Values(i))))
            i += 1
            ' The eighth item is the whole gradient text, and ParseGradient splits it again.
            Gradient.ParseGradient(Values(i))
        End Sub

        ''' <summary>The names the record readers use for ParseFill.</summary>
        Friend Sub Deserialize(ByVal Fill As String)
            ParseFill(Fill)
        End Sub

        Friend Sub FromString(ByVal Fill As String)
            ParseFill(Fill)
        End Sub

        Friend Sub StrToFill(ByVal Fill As String)
            ParseFill(Fill)
        End Sub

        Friend Sub rbu(ByVal Fill As String)
            ParseFill(Fill)
        End Sub

        Friend Sub setF(ByVal Fill As String)
            ParseFill(Fill)
        End Sub

        ''' <summary>
        ''' A solid fill (BrushType 1, GradientType 0) of clr; the gradient keeps one stop of the
        ''' same colour, so switching the fill to a gradient later starts from it.
        ''' </summary>
        Friend Sub SetColor(ByVal clr As System.Drawing.Color)
            Version = 0
            BrushType = 1
            GradientType = 0
            SolidColor = clr
            Gradient.SetSingleColor(clr)
        End Sub

        ''' <summary>The solid fill of the packed colour Argb (-1 is opaque white).</summary>
        Friend Sub SetSolid(ByVal Argb As Integer)
            SetColor(System.Drawing.Color.FromArgb(Argb))
        End Sub

        ''' <summary>The other names the callers use for a solid fill of one colour.</summary>
        Friend Sub setF(ByVal clr As System.Drawing.Color)
            SetColor(clr)
        End Sub

        Friend Sub SetSolidColor(ByVal clr As System.Drawing.Color)
            SetColor(clr)
        End Sub

        Friend Sub SetFillColor(ByVal clr As System.Drawing.Color)
            SetColor(clr)
        End Sub

        Friend Sub SetBackColor(ByVal clr As System.Drawing.Color)
            SetColor(clr)
        End Sub

        Friend Sub SetFill(ByVal clr As System.Drawing.Color)
            SetColor(clr)
        End Sub

        Friend Sub rbx(ByVal clr As System.Drawing.Color)
            SetColor(clr)
        End Sub

        Friend Sub klSet_BackShape(ByVal Argb As Integer)
            SetSolid(Argb)
        End Sub

        Friend Sub klSet_BackShape(ByVal clr As System.Drawing.Color)
            SetColor(clr)
        End Sub

        ''' <summary>
        ''' Without an argument: the empty fill, a solid brush of fully transparent white, as
        ''' ButtonImages.SetNoFill makes it. With a colour: the solid fill of that colour.
        ''' </summary>
        Friend Sub Reset()
            ' SetColor sets the brush, the type and a one-stop white gradient first. The next line
            ' then replaces only SolidColor with fully transparent white, so the gradient stop
            ' itself stays opaque white.
            SetColor(System.Drawing.Color.White)
            SolidColor = System.Drawing.Color.FromArgb(0, System.Drawing.Color.White)
        End Sub

        Friend Sub Reset(ByVal clr As System.Drawing.Color)
            SetColor(clr)
        End Sub

        ''' <summary>
        ''' A linear two-stop gradient (BrushType 2, GradientType 0, angle 0) from Argb1 to Argb2,
        ''' the preset that ButtonImages.SetTwoColorFill makes in the same slot of the fill table.
        ''' </summary>
        Friend Sub SetPattern(ByVal Argb1 As Integer, ByVal Argb2 As Integer)
            Version = 0
            BrushType = 2
            GradientType = 0
            Angle = 0
            SolidColor = System.Drawing.Color.FromArgb(Argb1)
            ' SetArgbColors puts Argb1 at position 1 and Argb2 at position 0. For red and blue,
            ' stop 1 is red at 1 and stop 2 is blue at 0.
            Gradient.SetArgbColors(Argb1, Argb2)
        End Sub

        ''' <summary>
        ''' A linear three-stop gradient (colour, middle, colour), the preset that
        ''' ButtonImages.SetGradientFill makes in the same slot of the fill table, at the same angle.
        ''' </summary>
        Friend Sub SetPatternColors(ByVal Argb1 As Integer, ByVal Argb2 As Integer, ByVal Argb3 As Integer)
            Version = 0
            BrushType = 2
            GradientType = 0
            ' The angle is the constant-table entry that ReadGradient also uses for its first stop
            ' position.
            Angle = ConstantTable2.ConstantSingleValue(15)
            SolidColor = System.Drawing.Color.FromArgb(Argb1)
            Gradient.ReadGradient(Argb1, Argb2, Argb3)
        End Sub

        ''' <summary>
        ''' A gradient of the given type (0 linear, other values a path gradient round Center, in
        ''' percent of the bounds) from Argb1 to Argb2.
        ''' </summary>
        Friend Sub SetGradient(ByVal Type As Integer, ByVal Angle As Single, ByVal CenterX As Single, ByVal CenterY As Single, ByVal Argb1 As Integer, ByVal Argb2 As Integer)
            Version = 0
            BrushType = 2
            GradientType = Type
            ' Me is needed because the parameter Angle hides the field. A plain Angle = Angle
            ' would change only the parameter and leave the fill's angle as it was.
            Me.Angle = Angle
            Center = New PointF(CenterX, CenterY)
            SolidColor = System.Drawing.Color.FromArgb(Argb1)
            ' SolidColor also takes Argb1, so a later switch back to a solid brush starts from the
            ' first gradient colour.
            Gradient.SetArgbColors(Argb1, Argb2)
        End Sub

        ''' <summary>The symbol styles' name for SetGradient.</summary>
        Friend Sub SetPatternFill(ByVal Type As Integer, ByVal Angle As Single, ByVal CenterX As Single, ByVal CenterY As Single, ByVal Argb1 As Integer, ByVal Argb2 As Integer)
            SetGradient(Type, Angle, CenterX, CenterY, Argb1, Argb2)
        End Sub

        ''' <summary>A linear six-stop gradient at Angle (GradientStructure.ReadLineColors).</summary>
        Friend Sub SetMultiGradient(ByVal Angle As Single, ByVal Argb1 As Integer, ByVal Argb2 As Integer, ByVal Argb3 As Integer, ByVal Argb4 As Integer, ByVal Argb5 As Integer, ByVal Argb6 As Integer)
            Version = 0
            BrushType = 2
            GradientType = 0
            ' As in SetGradient, Me reaches the field that the Angle parameter hides.
            Me.Angle = Angle
            SolidColor = System.Drawing.Color.FromArgb(Argb1)
            Gradient.ReadLineColors(Argb1, Argb2, Argb3, Argb4, Argb5, Argb6)
        End Sub

        ''' <summary>
        ''' Copies every field into a new structure. The gradient goes through its own Clone, and
        ''' the X and Y arrays are copied with Array.Clone; they hold Singles, so the copy is
        ''' independent. Arrays that are Nothing stay Nothing.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim F As New FillStructure

            F.Angle = Angle
            F.AngleLast = AngleLast
            F.AbsCenter = AbsCenter
            F.Bounds = Bounds
            F.BrushType = BrushType
            F.Center = Center
            F.CenterAngle = CenterAngle
            F.CenterFlag = CenterFlag
            F.CenterLast = CenterLast
            F.Gradient = CType(Gradient.Clone, GradientStructure)
            F.GradientType = GradientType
            F.Initialized = Initialized
            F.IsColorBar = IsColorBar
            F.LineWidth = LineWidth
            F.Nodes = Nodes
            F.SolidColor = SolidColor
            F.Version = Version
            If Not X Is Nothing Then
                F.X = CType(X.Clone, Single())
            End If
            If Not Y Is Nothing Then
                F.Y = CType(Y.Clone, Single())
            End If

            Return F
        End Function
    End Structure

    ''' <summary>
    ''' Holds the summary values of one group: the Q fields, inner and outer fences and their
    ''' settings, adjacent and severe values, sample size and mean. These are plain fields with no
    ''' routines.
    ''' </summary>
    <Serializable()> Public Structure FiveNumberSummaryType

        Public Version As Integer
        Public FenceType As Integer
        Public InnerFencePcnt As Double
        Public OuterFencePcnt As Double
        Public OuterFence As Double
        Public InnerFence As Double
        Public Percentile As Integer
        Public UpperAdjacent As Double
        Public UpperSevere As Double
        Public SampleSize As Double
        Public Q95 As Double
        Public Q90 As Double
        Public Q75 As Double
        Public Q50 As Double
        Public Q25 As Double
        Public Q10 As Double
        Public Q5 As Double
        Public LowerAdjacent As Double
        Public LowerSevere As Double
        Public Mean As Double
    End Structure

    ''' <summary>
    ''' Holds font settings: angle, bold, italic and underline flags, name, size and two font
    ''' numbers. ParseFontFields and Serialize carry nine fields with Delimiter2.
    ''' </summary>
    <Serializable()> Public Structure FontType
        Implements ICloneable

        Dim Version As Int32
        Dim Angle As Int32
        Dim Bold As Int32
        Dim FontName As String
        Dim ScreenFontNumber As Int32
        Dim PrinterFontNumber As Int32
        Dim Italics As Int32
        Dim Size As Int32
        Dim Underline As Int32

        ''' <summary>
        ''' Copies every field one by one into a new structure and returns it boxed, so callers must
        ''' cast the result back to FontType. FontName is shared, but strings cannot be changed in
        ''' place.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim aDB As New FontType
            aDB.Version = Me.Version
            aDB.PrinterFontNumber = Me.PrinterFontNumber
            aDB.FontName = Me.FontName
            aDB.Angle = Me.Angle
            aDB.Italics = Me.Italics
            aDB.Underline = Me.Underline
            aDB.Bold = Me.Bold
            aDB.Size = Me.Size
            aDB.ScreenFontNumber = Me.ScreenFontNumber
            Return (aDB)
        End Function

        ''' <summary>
        ''' Splits s on Delimiter2 into u, which starts as a single space. When Tally2 reports more
        ''' than one item, the nine fields are read from u(0) upward in Serialize's order. Otherwise
        ''' the font resets to no name, size 10 and every flag 0.
        ''' </summary>
        Friend Sub ParseFontFields(ByVal s As String)
            Dim u() As String
            Dim nc, Pos As Integer

            ReDim u(0)
            u(0) = " "
            nc = DelimitedTextParser.Tally2(s, GlobalState.Delimiter2, u)

            If nc > 1 Then
                Pos = 0
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                Angle = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                Bold = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                ' FontName is kept as raw text.
                FontName = u(Pos)
                Pos = Pos + 1
                ScreenFontNumber = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                PrinterFontNumber = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                Italics = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                Size = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                Underline = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Else
                Version = 0
                Angle = 0
                Bold = 0
                FontName = ""
                ScreenFontNumber = 0
                PrinterFontNumber = 0
                Italics = 0
                Size = 10
                Underline = 0
            End If
        End Sub

        ''' <summary>
        ''' Joins the nine fields with +, which concatenates here because every operand is a String.
        ''' </summary>
        Friend Function Serialize() As String
            Dim s As String
            s = GlobalState.Delimiter2

            Serialize = Version.ToString + s + Angle.ToString + s + Bold.ToString + s + FontName + s + _
                      ScreenFontNumber.ToString + s + PrinterFontNumber.ToString + s + Italics.ToString + _
                      s + Size.ToString + s + Underline.ToString
        End Function
    End Structure

    ''' <summary>
    ''' Holds gradient stops: PointCount colours and positions in slots 1 to PointCount, with slot 0
    ''' unused. ParseGradient and ToSettingString carry them with GradientDelimiter. The Set and
    ''' Read routines build fixed presets.
    ''' </summary>
    <Serializable()> Public Structure GradientStructure
        Implements ICloneable

        Dim Version As Integer
        ''' <summary>
        ''' The number of stops. The arrays always reach index PointCount.
        ''' </summary>
        Dim PointCount As Integer
        Dim Color() As System.Drawing.Color
        Dim Position() As Single

        ''' <summary>
        ''' Reads Version and PointCount from Values(1) and Values(2), then one position and one
        ''' ARGB colour per stop. For PointCount 2 that means four more items, ending at Values(6).
        ''' A count below 1, or a reported item count of 1 or less, gives a single white stop
        ''' instead.
        ''' </summary>
        Friend Sub ParseGradient(ByVal Grad As String)
            Dim Values() As String = {vbNullString}
            If DelimitedTextParser.ParseString(Grad, GlobalState.GradientDelimiter, Values) <= 1 Then
                SetSingleColor(System.Drawing.Color.White)
                Exit Sub
            End If
            Dim i As Integer = 0
            i += 1
            Me.Version = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Me.PointCount = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            If Me.PointCount < 1 Then
                SetSingleColor(System.Drawing.Color.White)
                Exit Sub
            End If
            ' Both arrays are sized to PointCount + 1 entries, and slot 0 stays at its default.
            ReDim Me.Position(Me.PointCount)
            ReDim Me.Color(Me.PointCount)
            Dim FirstDim As Integer
            For FirstDim = 1 To Me.PointCount
                i += 1
                Me.Position(FirstDim) = CSng(ShapeDataIo.ParseNumericOrDefault(Values(i)))
                i += 1
                Me.Color(FirstDim) = System.Drawing.Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(Values(i))))
            Next FirstDim
        End Sub

        ''' <summary>
        ''' Writes Version and, only when there is at least one stop, PointCount and each stop's
        ''' position and ARGB value.
        ''' </summary>
        Friend Function ToSettingString() As String
            Dim Gradient As String
            Dim Delimiter As String = GlobalState.GradientDelimiter
            Dim FirstDim As Integer
            Gradient = Me.Version.ToString
            If Me.PointCount > 0 Then
                Gradient &= Delimiter & Me.PointCount.ToString
                For FirstDim = 1 To Me.PointCount
                    Gradient &= Delimiter & Me.Position(FirstDim).ToString
                    Gradient &= Delimiter & Me.Color(FirstDim).ToArgb.ToString
                Next FirstDim
            End If
            Return Gradient
        End Function

        ''' <summary>
        ''' Copies Version and PointCount, the colours element by element and the positions with
        ''' Array.Clone, so the copy's arrays are separate. Arrays that are Nothing stay Nothing.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim FirstDim As Integer, UpperBound As Integer
            Dim Tmp As New GradientStructure
            With Tmp
                .Version = Me.Version
                .PointCount = Me.PointCount
                If Me.Color IsNot Nothing Then
                    UpperBound = Me.Color.GetUpperBound(0)
                    ReDim .Color(UpperBound)
                    For FirstDim = 0 To UpperBound
                        .Color(FirstDim) = Me.Color(FirstDim)
                    Next FirstDim
                End If
                If Me.Position IsNot Nothing Then .Position = CType(Me.Position.Clone, Single())
            End With
            Return Tmp
        End Function

        ''' <summary>
        ''' Makes one stop of clr at position 1. The arrays get two slots, and slot 0 stays unused.
        ''' </summary>
        Friend Sub SetSingleColor(ByVal clr As System.Drawing.Color)
            Me.Version = 0
            Me.PointCount = 1
            ReDim Me.Position(Me.PointCount)
            ReDim Me.Color(Me.PointCount)
            Me.Color(1) = clr
            Me.Position(1) = 1
        End Sub

        ''' <summary>
        ''' Makes two stops: Argb1 at position 1 and Argb2 at position 0.
        ''' </summary>
        Friend Sub SetArgbColors(ByVal Argb1 As Integer, ByVal Argb2 As Integer)
            Me.Version = 0
            Me.PointCount = 2
            ReDim Me.Position(Me.PointCount)
            ReDim Me.Color(Me.PointCount)
            Me.Color(1) = System.Drawing.Color.FromArgb(Argb1)
            Me.Position(1) = CSng(1)
            Me.Position(2) = CSng(0)
            Me.Color(2) = System.Drawing.Color.FromArgb(Argb2)
        End Sub

        ''' <summary>
        ''' Uses the same two-stop layout as SetArgbColors, taken from Color values.
        ''' </summary>
        Friend Sub SetEndColors(ByVal Color1 As System.Drawing.Color, ByVal Color2 As System.Drawing.Color)
            Me.Version = 0
            Me.PointCount = 2
            ReDim Me.Position(Me.PointCount)
            ReDim Me.Color(Me.PointCount)
            Me.Color(1) = Color1
            Me.Position(1) = CSng(1)
            Me.Position(2) = CSng(0)
            Me.Color(2) = Color2
        End Sub

        ''' <summary>
        ''' Makes three stops (begin, middle, end) at positions from the constant table.
        ''' </summary>
        Friend Sub ReadGradient(ByVal BeginColor_ As Integer, ByVal MiddleColor_ As Integer, ByVal EndColor_ As Integer)
            Version = 0
            PointCount = 3
            ReDim Color(PointCount)
            Color(1) = System.Drawing.Color.FromArgb(BeginColor_)
            Color(2) = System.Drawing.Color.FromArgb(MiddleColor_)
            Color(3) = System.Drawing.Color.FromArgb(EndColor_)
            ReDim Position(PointCount)
            Position(1) = ConstantTable2.ConstantSingleValue(15)
            Position(2) = ConstantTable2.ConstantSingleValue(2)
            Position(3) = ConstantTable2.ConstantSingleValue(0)
        End Sub

        ''' <summary>
        ''' Uses the same three-stop layout and positions as ReadGradient, taken from Color values.
        ''' </summary>
        Friend Sub ReadGradientColors(ByVal atmosphereColor As System.Drawing.Color, ByVal AtmosphereColorMix As System.Drawing.Color, ByVal AtmosphereColorHorizon As System.Drawing.Color)
            Version = 0
            PointCount = 3
            ReDim Color(PointCount)
            Color(1) = atmosphereColor
            Color(2) = AtmosphereColorMix
            Color(3) = AtmosphereColorHorizon
            ReDim Position(PointCount)
            Position(1) = ConstantTable2.ConstantSingleValue(15)
            Position(2) = ConstantTable2.ConstantSingleValue(2)
            Position(3) = ConstantTable2.ConstantSingleValue(0)
        End Sub

        ''' <summary>
        ''' Makes five stops. The fourth slot's index comes from ConstantHashValue(7), which must
        ''' lie between 0 and 5, or the assignment throws.
        ''' </summary>
        Friend Sub ReadGradientStops(ByVal atmosphereColor As System.Drawing.Color, ByVal AtmosphereColorMix As System.Drawing.Color, ByVal AtmosphereColorHorizon As System.Drawing.Color, ByVal SurfaceColorHorizon As System.Drawing.Color, ByVal SurfaceColor As System.Drawing.Color)
            Version = 0
            PointCount = 5
            ReDim Color(PointCount)
            Color(1) = atmosphereColor
            Color(2) = AtmosphereColorMix
            Color(3) = AtmosphereColorHorizon
            Color(ConstantTable2.ConstantHashValue(7)) = SurfaceColorHorizon
            Color(5) = SurfaceColor
            ReDim Position(PointCount)
            Position(1) = ConstantTable2.ConstantSingleValue(15)
            Position(2) = ConstantTable2.ConstantSingleValue(1)
            Position(3) = ConstantTable2.ConstantSingleValue(2)
            Position(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantSingleValue(78)
            Position(5) = ConstantTable2.ConstantSingleValue(0)
        End Sub

        ''' <summary>
        ''' Makes PointCount stops, with PointCount taken from ConstantHashValue(8). Colour 6 is
        ''' written through the same ConstantHashValue(8), so it always goes to the last slot. The
        ''' fourth colour's slot comes from ConstantHashValue(7).
        ''' </summary>
        Friend Sub ReadLineColors(ByVal Color1_ As Integer, ByVal Color2_ As Integer, ByVal Color3_ As Integer, ByVal Color4_ As Integer, ByVal Color5_ As Integer, ByVal Color6_ As Integer)
            Version = 0
            PointCount = ConstantTable2.ConstantHashValue(8)
            ReDim Color(PointCount)
            Color(1) = System.Drawing.Color.FromArgb(Color1_)
            Color(2) = System.Drawing.Color.FromArgb(Color2_)
            Color(3) = System.Drawing.Color.FromArgb(Color3_)
            Color(ConstantTable2.ConstantHashValue(7)) = System.Drawing.Color.FromArgb(Color4_)
            Color(5) = System.Drawing.Color.FromArgb(Color5_)
            Color(ConstantTable2.ConstantHashValue(8)) = System.Drawing.Color.FromArgb(Color6_)
            ReDim Position(PointCount)
            Position(1) = ConstantTable2.ConstantSingleValue(15)
            Position(2) = ConstantTable2.ConstantSingleValue(79)
            Position(3) = ConstantTable2.ConstantSingleValue(80)
            Position(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantSingleValue(81)
            Position(5) = ConstantTable2.ConstantSingleValue(38)
            Position(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantSingleValue(0)
        End Sub


        ' Also read and written by the settings forms and the plot routines under these names.
        Property N As Integer
            Get
                ' N reads and writes PointCount, so the two are always the same value.
                Return PointCount
            End Get
            Set(value As Integer)
                PointCount = value
            End Set
        End Property
    End Structure

    ''' <summary>
    ''' Holds grid line settings: version, line groups and add-ends, colour, pattern, active flag
    ''' and width. ParseFromString and Serialize carry seven fields with StringDelimit, and
    ''' ReadGridParms builds the presets.
    ''' </summary>
    <Serializable()> Public Structure GridParmsType
        Implements ICloneable

        Dim Version As Integer
        Dim Line As LineGroupsStructure
        Dim LineAddEnds As LineAddEndsType
        Dim Color As Integer
        Dim Pattern As Integer
        Dim Active As Integer
        Dim Width As Integer

        ''' <summary>
        ''' Copies the five values and clones Line and LineAddEnds.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim BL As New GridParmsType
            BL.Version = Version
            BL.Line = CType(Line.Clone, LineGroupsStructure)
            BL.LineAddEnds = CType(LineAddEnds.Clone, LineAddEndsType)
            BL.Color = Color
            BL.Pattern = Pattern
            BL.Active = Active
            BL.Width = Width
            Return BL
        End Function

        ''' <summary>
        ''' Sets Active to 0 first, whatever the option. Options 0 and 1 make a single light-gray
        ''' group with direction 5 or 3 and turn the add-ends on. Option 2 passes
        ''' ConstantHashValue(149) as the Active argument of InitializeGroups, which keeps
        ''' GlobalState.DefaultLineGroupCount groups unless that argument is 1, and turns the
        ''' add-ends off. Any other option leaves Line and LineAddEnds as they were.
        ''' </summary>
        Friend Sub ReadGridParms(ByVal DefaultOption As Integer)
            Const DEFAULT_GRID_HORZ_ACTIVE As Integer = 0
            Dim Index As Integer
            Dim Direction As Integer

            Active = DEFAULT_GRID_HORZ_ACTIVE
            Select Case DefaultOption
                Case 0
                    Direction = 5
                    Index = 1
                    Line.SetLineGroups(Index, CType(Direction, PASS_2025.Enums._LineDirection), 1, System.Drawing.Color.LightGray)
                    LineAddEnds.SetActive(1)
                Case 1
                    Direction = 3
                    Index = 1
                    Line.SetLineGroups(Index, CType(Direction, PASS_2025.Enums._LineDirection), 1, System.Drawing.Color.LightGray)
                    LineAddEnds.SetActive(1)
                Case 2
                    Index = ConstantTable2.ConstantHashValue(149)
                    Direction = 5
                    Line.InitializeGroups(Index, 1, Direction, 0, 0, 1, 1, System.Drawing.Color.LightGray)
                    LineAddEnds.SetActive(0)
                Case Else
                    Exit Sub
            End Select
        End Sub

        ''' <summary>
        ''' Splits sLine on StringDelimit. When ParseData reports more than one item, the seven
        ''' fields are read from sT(1). Otherwise the line groups come from a StringTable entry, the
        ''' add-ends are set to active with nothing added, and pattern 0, active 1 and width 1 are
        ''' set. Color is not set on that path and keeps its value.
        ''' </summary>
        Friend Sub ParseFromString(ByVal sLine As String)
            Dim sT(0) As String

            sT(0) = StringTable.GetString(1356536)
            Dim I As Integer
            If DelimitedTextParser.ParseData(sLine, GlobalState.StringDelimit, sT) > 1 Then
                I = 0
                I = I + 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(sT(I)))
                I = I + 1
                Line.ParseGroups(sT(I))
                I = I + 1
                LineAddEnds.ParseAddEnds(sT(I))
                I = I + 1
                Color = CInt(ShapeDataIo.ParseNumericOrDefault(sT(I)))
                I = I + 1
                Pattern = CInt(ShapeDataIo.ParseNumericOrDefault(sT(I)))
                I = I + 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(sT(I)))
                I = I + 1
                Width = CInt(ShapeDataIo.ParseNumericOrDefault(sT(I)))
            Else
                Version = 0
                Line.ParseGroups(StringTable.GetString(1356695))
                With LineAddEnds
                    .Active = 1
                    .AddToStart = 0
                    .AddToEnd = 0
                End With
                Pattern = 0
                Active = 1
                Width = 1
            End If
        End Sub

        ''' <summary>
        ''' Writes the seven fields in ParseFromString's order. The line and add-ends texts must not
        ''' contain StringDelimit.
        ''' </summary>
        Friend Function Serialize() As String
            Dim sT As String
            Dim sTab As String
            sT = Version.ToString
            sTab = GlobalState.StringDelimit
            sT = sT & sTab & Line.ToSettingString
            sT = sT & sTab & LineAddEnds.Serialize
            sT = sT & sTab & Color.ToString
            sT = sT & sTab & Pattern.ToString
            sT = sT & sTab & Active.ToString
            sT = sT & sTab & Width.ToString
            Return sT
        End Function
    End Structure

    ''' <summary>
    ''' Holds one group's count and its sums of X, Y, XY, X squared and Y squared, next to slope,
    ''' intercept and a fit option. These are plain fields with no routines.
    ''' </summary>
    <Serializable()> Public Structure GroupAccumulator
        Public Slope As Double
        Public Count As Integer
        Public Intercept As Double
        Public SumY As Double
        Public SumX As Double
        Public SumXY As Double
        Public SumX2 As Double
        Public SumY2 As Double
        Public FitOption As Integer
    End Structure

    ''' <summary>
    ''' Holds scratch layout values of a legend: column widths and heights, rows per column, section
    ''' counts and entry ids. It has no routines.
    ''' </summary>
    <Serializable()> Public Structure LegendTempType

        Public CumHort() As Single
        Public Orientation As Integer
        Public Id(,) As Integer
        Public MaxColHeight() As Single
        Public MaxHeight As Integer
        Public MaxRows As Integer
        Public MaxSymWidth() As Single
        Public MaxTitleWidth() As Single
        Public MaxTextWidth() As Single
        Public NumColumns As Integer
        Public NumSections As Integer
        Public RowsThisColumn() As Integer
        Public SectionCount() As Integer
    End Structure

    ''' <summary>
    ''' Legend general parameters structure
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> Public Structure LegendType
        Implements ICloneable

        Dim Version As Integer
        Dim Active As Integer
        Dim ActiveOnlyIfMultiGroups As Integer
        Dim EntryDirection As Integer
        ''' <summary>
        ''' Holds NumEntryOrder + 1 entries, 0 to NumEntryOrder, both in ParseLegend and in
        ''' SerializeLegend.
        ''' </summary>
        Dim EntryOrder() As Integer
        Dim Fill As FillStructure
        Dim Frame As LineGroupsStructure
        Dim FrameAddEnds As LineAddEndsType
        ''' <summary>
        ''' Holds NumGLab + 1 labels, matched one to one by GroupOrder.
        ''' </summary>
        Dim GroupLabels() As LegendGroupType2
        Dim GroupOrder() As Integer
        Dim GLabColorSource As Integer
        Dim GLabWidthSource As Integer
        Dim GLabTextSource As Integer
        Dim GLabSymDisplayType As Integer
        Dim GLabUseActualSymSize As Integer
        Dim GLabLineDisplayType As Integer
        Dim GLabLineSymSource As Integer
        Dim VertSpacingType As Integer
        Dim Height As Integer
        Dim Inside As Integer

        Dim Label As TextLineStructure
        Dim Label2 As TextLineStructure
        Dim Left As Integer
        Dim MarginInsideBetweenColumns As Integer
        Dim MarginInsideBetweenSymText As Integer
        ''' <summary>
        ''' Has seven slots, 0 to 6. The legend record reads and writes only slots 0 to 3.
        ''' </summary>
        Dim Margin() As Integer '7
        Dim MarginInside() As Integer '7
        Dim MarginBetweenRowSections As Integer
        Dim MaxTHeight As Single
        Dim MaxBoxHeight As Single
        Dim TWidthTitle As Single
        Dim THeightTitle As Single
        Dim NumGLab As Integer
        Dim NumGroups As Integer
        Dim NumSLab As Integer
        Dim NumTLab As Integer
        Dim NumVLab As Integer
        Dim NumColumns As Integer
        Dim NumEntryOrder As Integer
        Dim Order As Integer
        Dim Position As Integer
        Dim ShiftH As Integer
        Dim ShiftV As Integer
        Dim ShowGroups As Integer
        Dim ShowFrame As Integer
        Dim ShowFill As Integer
        Dim SeriesLabels() As LegendGroupType2
        Dim SLabColorSource As Integer
        Dim SLabDisplayAsSquares As Integer
        Dim SLabUseActualSymSize As Integer
        Dim SpacingAfter As Integer
        Dim SpacingBefore As Integer
        Dim TitleLabels() As LegendGroupType2
        Dim TLabColorSource As Integer
        Dim TLabDisplayAsSquares As Integer
        Dim TLabUseActualSymSize As Integer
        Dim TLabWidthSource As Integer
        Dim Top As Integer
        Dim Transparency As Integer
        Dim ValueLabels2() As LegendGroupType2
        Dim VLabColorSource As Integer
        Dim VLabWidthSource As Integer
        Dim Width As Integer
        Dim NumSections As Integer
        Dim SectionCount() As Integer
        Dim VertPosition As Integer
        Dim HortPosition As Integer
        Dim NumEntries As Integer
        Dim EntryId As Integer
        Dim Entry() As LegendEntryStructure2
        Dim Orientation As Integer
        Dim ShowLegend As Integer
        Dim ShowGroupsInLegend As Boolean
        ''' <summary>
        ''' Gives both margin arrays seven slots, 0 to 6, and erases any values they held.
        ''' </summary>
        Friend Sub InitMargins()
        	ReDim Margin(6)
        	ReDim MarginInside(6)
        End Sub
        ''' <summary>
        ''' Returns a boxed copy, so callers must CType the result back to LegendType. Changes to
        ''' the copy's arrays or nested settings never reach the original.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
        	Dim newLeg As New LegendType

        	'Need to specifically copy the array elements.
        	newLeg.Version = Version
        	newLeg.Active = Active
        	newLeg.ActiveOnlyIfMultiGroups = ActiveOnlyIfMultiGroups
        	newLeg.EntryDirection = EntryDirection
        	' The integer arrays are copied with Array.Clone, which is enough for plain values.
        	' The label and entry arrays below are copied element by element through each
        	' element's own Clone, so their text layouts are separate too.
        	If Not EntryOrder Is Nothing Then newLeg.EntryOrder = CType(EntryOrder.Clone, Integer())
        	newLeg.Fill = CType(Fill.Clone, FillStructure)
        	newLeg.Frame = CType(Frame.Clone, LineGroupsStructure)
        	newLeg.FrameAddEnds = CType(FrameAddEnds.Clone, LineAddEndsType)
        	If Not GroupLabels Is Nothing Then
        		Dim numTem As Integer = GroupLabels.GetUpperBound(0)
        		ReDim newLeg.GroupLabels(numTem)
        		For i As Integer = 0 To numTem
        			newLeg.GroupLabels(i) = CType(GroupLabels(i).Clone, LegendGroupType2)
        		Next i
        	End If
        	If Not GroupOrder Is Nothing Then newLeg.GroupOrder = CType(GroupOrder.Clone, Integer())
        	newLeg.GLabColorSource = GLabColorSource
        	newLeg.GLabWidthSource = GLabWidthSource
        	newLeg.GLabTextSource = GLabTextSource
        	newLeg.GLabSymDisplayType = GLabSymDisplayType
        	newLeg.GLabUseActualSymSize = GLabUseActualSymSize
        	newLeg.GLabLineDisplayType = GLabLineDisplayType
        	newLeg.GLabLineSymSource = GLabLineSymSource
        	newLeg.VertSpacingType = VertSpacingType
        	newLeg.Height = Height
        	newLeg.Inside = Inside
        	newLeg.Label = CType(Label.Clone, TextLineStructure)
        	newLeg.Label2 = CType(Label2.Clone, TextLineStructure)
        	newLeg.Left = Left
        	newLeg.MarginInsideBetweenColumns = MarginInsideBetweenColumns
        	newLeg.MarginInsideBetweenSymText = MarginInsideBetweenSymText
        	If Not Margin Is Nothing Then newLeg.Margin = CType(Margin.Clone, Integer())
        	If Not MarginInside Is Nothing Then newLeg.MarginInside = CType(MarginInside.Clone, Integer())
        	newLeg.MarginBetweenRowSections = MarginBetweenRowSections
        	newLeg.MaxTHeight = MaxTHeight
        	newLeg.MaxBoxHeight = MaxBoxHeight
        	newLeg.TWidthTitle = TWidthTitle
        	newLeg.THeightTitle = THeightTitle
        	newLeg.NumGLab = NumGLab
        	newLeg.NumGroups = NumGroups
        	newLeg.NumSLab = NumSLab
        	newLeg.NumTLab = NumTLab
        	newLeg.NumVLab = NumVLab
        	newLeg.NumColumns = NumColumns
        	newLeg.NumEntryOrder = NumEntryOrder
        	newLeg.Order = Order
        	newLeg.Position = Position
        	newLeg.ShiftH = ShiftH
        	newLeg.ShiftV = ShiftV
        	newLeg.ShowGroups = ShowGroups
        	newLeg.ShowFrame = ShowFrame
        	newLeg.ShowFill = ShowFill
        	If Not SeriesLabels Is Nothing Then
        		Dim numTem As Integer = SeriesLabels.GetUpperBound(0)
        		ReDim newLeg.SeriesLabels(numTem)
        		For i As Integer = 0 To numTem
        			newLeg.SeriesLabels(i) = CType(SeriesLabels(i).Clone, LegendGroupType2)
        		Next i
        	End If

        	newLeg.SLabColorSource = SLabColorSource
        	newLeg.SLabDisplayAsSquares = SLabDisplayAsSquares
        	newLeg.SLabUseActualSymSize = SLabUseActualSymSize
        	newLeg.SpacingAfter = SpacingAfter
        	newLeg.SpacingBefore = SpacingBefore
        	If Not TitleLabels Is Nothing Then
        		Dim numTem As Integer = TitleLabels.GetUpperBound(0)
        		ReDim newLeg.TitleLabels(numTem)
        		For i As Integer = 0 To numTem
        			newLeg.TitleLabels(i) = CType(TitleLabels(i).Clone, LegendGroupType2)
        		Next i
        	End If

        	newLeg.TLabColorSource = TLabColorSource
        	newLeg.TLabDisplayAsSquares = TLabDisplayAsSquares
        	newLeg.TLabUseActualSymSize = TLabUseActualSymSize
        	newLeg.TLabWidthSource = TLabWidthSource
        	newLeg.Top = Top
        	newLeg.Transparency = Transparency
        	If Not ValueLabels2 Is Nothing Then
        		Dim numTem As Integer = ValueLabels2.GetUpperBound(0)
        		ReDim newLeg.ValueLabels2(numTem)
        		For i As Integer = 0 To numTem
        			newLeg.ValueLabels2(i) = CType(ValueLabels2(i).Clone, LegendGroupType2)
        		Next i
        	End If
        	newLeg.VLabColorSource = VLabColorSource
        	newLeg.VLabWidthSource = VLabWidthSource
        	newLeg.Width = Width
        	newLeg.NumSections = NumSections
        	If Not SectionCount Is Nothing Then newLeg.SectionCount = CType(SectionCount.Clone, Integer())
        	newLeg.VertPosition = VertPosition
        	newLeg.HortPosition = HortPosition
        	newLeg.NumEntries = NumEntries
        	newLeg.EntryId = EntryId
        	If Not Entry Is Nothing Then
        		Dim numTem As Integer = Entry.GetUpperBound(0)
        		ReDim newLeg.Entry(numTem)
        		For i As Integer = 0 To numTem
        			newLeg.Entry(i) = CType(Entry(i).Clone, LegendEntryStructure2)
        		Next i
        	End If
        	newLeg.Orientation = Orientation
        	newLeg.ShowLegend = ShowLegend
        	newLeg.ShowGroupsInLegend = ShowGroupsInLegend

        	' The fields declared after SerializeLegend (MarginLeft, GLab and the rest) are not
        	' copied and start at their defaults in the copy.
        	Return newLeg
        End Function

        ''' <summary>
        ''' Reads the legend record, split on EDFDelimChar. Three or fewer items build the default
        ''' legend: NumberOfGroups only sizes EntryOrder, and there are 150 group labels, tblNum + 1
        ''' title labels and one value label and one series label. Otherwise the fixed fields and
        ''' the four counted label sections are read in SerializeLegend's order. Each section is
        ''' checked by CheckEntryCount before its count sizes an array, so a count larger than the
        ''' items left raises InvalidDataException instead.
        ''' </summary>
        Friend Sub ParseLegend(ByVal NumberOfGroups As Integer, ByVal ArrayString As String, Optional ByVal tblNum As Integer = 17)
            Dim EDFArray() As String = New String(0) {"@@"}
            Dim NumOfItems As Integer
            NumOfItems = DelimitedTextParser.GetArrayValues(ArrayString, GlobalState.EDFDelimChar, EDFArray)
            ' Both margin arrays are resized before either branch, because both branches write
            ' slots 0 to 3.
            ReDim Margin(6)
            ReDim MarginInside(6)

            If NumOfItems <= 3 Then
                'Initialize some values
                Version = 0
                Active = 0
                ActiveOnlyIfMultiGroups = 1
                NumColumns = 0
                EntryDirection = 0
                ' NumberOfGroups sets only the entry order, 0 to NumberOfGroups in sequence.
                ' NumGroups itself is set to 1 further down.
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
                ' Here 149 is a literal, so the default legend always has 150 group labels, 0 to
                ' 149, whatever NumberOfGroups is.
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
                    ' ApplyNoteStyle calls AllocateArrays, which clears the layout arrays, so it
                    ' has to run before ApplyLayoutDefaults. In the reverse order the layout would
                    ' be erased.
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
                ' tblNum sets the last title label index, so the default 17 gives 18 title labels.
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
                ' With count 0 there is exactly one value label, at index 0. The series labels
                ' below follow the same rule.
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
                ShowGroups = 1
                Inside = 0
                NumGroups = 1
                Position = 0
                Width = 149
                Height = 451
                Transparency = 0
                ShiftH = 0
                ShiftV = 0
                ' Only slots 0 to 3 of the margins are set here. Slots 4 to 6 stay 0.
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
                ' Item is raised before each read, so the first field is EDFArray(1).
                Dim Item As Integer = 0
                Item += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                ActiveOnlyIfMultiGroups = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                EntryDirection = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Item += 1
                NumEntryOrder = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                ' NumEntryOrder comes from the record, so before it sizes EntryOrder the remaining
                ' items must cover NumEntryOrder + 1 entries of one item each.
                CheckEntryCount(NumEntryOrder, 1, Item, EDFArray.Length)
                ReDim EntryOrder(NumEntryOrder)
                For I = 0 To NumEntryOrder
                    Item += 1
                    EntryOrder(I) = CInt(ShapeDataIo.ParseNumericOrDefault(EDFArray(Item)))
                Next I
                Item += 1
                ' The nested fill, frame, add-ends and label texts each arrive as one item and are
                ' split again by their own readers.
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
                ' The inside margins and then the outer margins are stored in slot order 3, 0, 1,
                ' 2. SerializeLegend writes the same order.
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
                ' Each group label takes 15 items: its 14 label fields plus its GroupOrder value.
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
                        ' Group labels store no RefLineLabel, so it is cleared rather than kept
                        ' from an earlier legend.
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
                ' Each title label takes 18 items.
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
                        ' CombiningText is kept as raw text.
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
                ' Each value label takes 14 items, including RefLineLabel, the only label kind
                ' that stores it.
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
        ''' Checks that the items after position Item can hold LastIndex + 1 entries of
        ''' ItemsPerEntry items each. The product is computed in Long so that a huge count cannot
        ''' overflow. LastIndex 200000000 with 15 items per entry needs 3000000015 items, beyond the
        ''' Integer range, and still compares correctly. A LastIndex of -1 means an empty section
        ''' and passes when no items are needed; anything below -1 is rejected.
        ''' </summary>
        Private Shared Sub CheckEntryCount(ByVal LastIndex As Integer, ByVal ItemsPerEntry As Integer, ByVal Item As Integer, ByVal ArrayLength As Integer)
            ' Remaining counts the items after the current one. With 40 items, indexes 0 to 39,
            ' and Item 9, Remaining is 30.
            Dim Remaining As Long = CLng(ArrayLength) - 1 - Item
            If LastIndex < -1 OrElse (CLng(LastIndex) + 1) * ItemsPerEntry > Remaining Then
                Throw New System.IO.InvalidDataException("Legend record holds fewer items than its entry counts require.")
            End If
        End Sub

        '
        Friend Function SerializeLegend() As String
            ' Writes the legend with LegendSeparator in ParseLegend's order: the header,
            ' EntryOrder, the nested fill, frame, add-ends and labels, the margins in slot order
            ' 3, 0, 1, 2, then the four label sections, each after its count. ParseLegend splits
            ' on EDFDelimChar, so the two must hold the same text for a record to read back. Every
            ' array is indexed up to its count, so it must be sized as ParseLegend leaves it.
            Dim tStr As String
            Dim k As Integer
            Dim n As Integer
            Dim s As Integer
            Dim r As Integer
            Dim str As String
            str = GlobalState.LegendSeparator
            tStr = Version.ToString
            tStr = tStr & str & Active.ToString
            tStr = tStr & str & ActiveOnlyIfMultiGroups.ToString
            tStr = tStr & str & EntryDirection.ToString
            tStr = tStr & str & NumEntryOrder.ToString
            ' Writes NumEntryOrder + 1 values, matching the read loop.
            For k = 0 To NumEntryOrder
                tStr = tStr & str & EntryOrder(k).ToString
            Next k
            tStr = tStr & str & Fill.Serialize
            tStr = tStr & str & Frame.ToSettingString
            tStr = tStr & str & FrameAddEnds.Serialize
            tStr = tStr & str & Height.ToString
            tStr = tStr & str & Inside.ToString
            tStr = tStr & str & Label.ToDelimitedString
            tStr = tStr & str & Label2.ToDelimitedString
            tStr = tStr & str & MarginInsideBetweenColumns.ToString
            tStr = tStr & str & MarginInsideBetweenSymText.ToString
            tStr = tStr & str & MarginInside(3).ToString
            tStr = tStr & str & MarginInside(0).ToString
            tStr = tStr & str & MarginInside(1).ToString
            tStr = tStr & str & MarginInside(2).ToString
            tStr = tStr & str & Margin(3).ToString
            tStr = tStr & str & Margin(0).ToString
            tStr = tStr & str & Margin(1).ToString
            tStr = tStr & str & Margin(2).ToString
            tStr = tStr & str & MarginBetweenRowSections.ToString
            tStr = tStr & str & NumGroups.ToString
            tStr = tStr & str & NumColumns.ToString
            tStr = tStr & str & Order.ToString
            tStr = tStr & str & Position.ToString
            tStr = tStr & str & ShiftH.ToString
            tStr = tStr & str & ShiftV.ToString
            tStr = tStr & str & ShowFrame.ToString
            tStr = tStr & str & ShowFill.ToString
            tStr = tStr & str & ShowGroups.ToString
            tStr = tStr & str & SpacingAfter.ToString
            tStr = tStr & str & SpacingBefore.ToString
            tStr = tStr & str & Transparency.ToString
            tStr = tStr & str & Width.ToString
            tStr = tStr & str & GLabColorSource.ToString
            tStr = tStr & str & GLabWidthSource.ToString
            tStr = tStr & str & NumGLab.ToString
            tStr = tStr & str & GLabTextSource.ToString
            tStr = tStr & str & GLabSymDisplayType.ToString
            tStr = tStr & str & GLabUseActualSymSize.ToString
            tStr = tStr & str & GLabLineDisplayType.ToString
            tStr = tStr & str & GLabLineSymSource.ToString
            tStr = tStr & str & VertSpacingType.ToString
            ' Each group label is followed by its GroupOrder value: 15 items per entry, as
            ' CheckEntryCount expects on reading.
            n = NumGLab
            For s = 0 To n
                With GroupLabels(s)
                    tStr = tStr & str & .TxT.ToDelimitedString
                    tStr = tStr & str & .Title.ToDelimitedString
                    tStr = tStr & str & .CustomFont.ToString
                    tStr = tStr & str & .CustomLabel.ToString
                    tStr = tStr & str & .CustomLayout.ToString
                    tStr = tStr & str & .CustomTitle.ToString
                    tStr = tStr & str & .CustomSize.ToString
                    tStr = tStr & str & .Show.ToString
                    tStr = tStr & str & .Length.ToString
                    tStr = tStr & str & .Width.ToString
                    tStr = tStr & str & .SymbolSize.ToString
                    tStr = tStr & str & .NewColumn.ToString
                    tStr = tStr & str & .ShowVertSpace.ToString
                    tStr = tStr & str & .VerticalSpace.ToString
                    tStr = tStr & str & GroupOrder(s).ToString
                End With
            Next s
            tStr = tStr & str & NumTLab.ToString
            tStr = tStr & str & TLabColorSource.ToString
            tStr = tStr & str & TLabDisplayAsSquares.ToString
            tStr = tStr & str & TLabUseActualSymSize.ToString
            tStr = tStr & str & TLabWidthSource.ToString
            For r = 0 To NumTLab
                With TitleLabels(r)
                    tStr = tStr & str & .TxT.ToDelimitedString
                    tStr = tStr & str & .Title.ToDelimitedString
                    tStr = tStr & str & .CustomFont.ToString
                    tStr = tStr & str & .CustomLayout.ToString
                    tStr = tStr & str & .CustomTitle.ToString
                    tStr = tStr & str & .CustomLength.ToString
                    tStr = tStr & str & .CustomWidth.ToString
                    tStr = tStr & str & .Length.ToString
                    tStr = tStr & str & .Show.ToString
                    tStr = tStr & str & .ShowByGroups.ToString
                    tStr = tStr & str & .LabelOrder.ToString
                    tStr = tStr & str & .CombiningText
                    tStr = tStr & str & .ShowSymbols.ToString
                    tStr = tStr & str & .Width.ToString
                    tStr = tStr & str & .SymbolSize.ToString
                    tStr = tStr & str & .NewColumn.ToString
                    tStr = tStr & str & .ShowVertSpace.ToString
                    tStr = tStr & str & .VerticalSpace.ToString
                End With
            Next r
            tStr = tStr & str & NumVLab.ToString
            tStr = tStr & str & VLabColorSource.ToString
            tStr = tStr & str & VLabWidthSource.ToString
            For r = 0 To NumVLab
                With ValueLabels2(r)
                    tStr = tStr & str & .TxT.ToDelimitedString
                    tStr = tStr & str & .Title.ToDelimitedString
                    tStr = tStr & str & .CustomFont.ToString
                    tStr = tStr & str & .CustomLayout.ToString
                    tStr = tStr & str & .CustomTitle.ToString
                    tStr = tStr & str & .CustomLength.ToString
                    tStr = tStr & str & .CustomWidth.ToString
                    tStr = tStr & str & .Length.ToString
                    tStr = tStr & str & .Show.ToString
                    tStr = tStr & str & .Width.ToString
                    tStr = tStr & str & .RefLineLabel
                    tStr = tStr & str & .NewColumn.ToString
                    tStr = tStr & str & .ShowVertSpace.ToString
                    tStr = tStr & str & .VerticalSpace.ToString
                End With
            Next r
            tStr = tStr & str & NumSLab.ToString
            tStr = tStr & str & SLabColorSource.ToString
            tStr = tStr & str & SLabDisplayAsSquares.ToString
            tStr = tStr & str & SLabUseActualSymSize.ToString
            For r = 0 To NumSLab
                With SeriesLabels(r)
                    tStr = tStr & str & .TxT.ToDelimitedString
                    tStr = tStr & str & .Title.ToDelimitedString
                    tStr = tStr & str & .CustomFont.ToString
                    tStr = tStr & str & .CustomLayout.ToString
                    tStr = tStr & str & .CustomTitle.ToString
                    tStr = tStr & str & .CustomSize.ToString
                    tStr = tStr & str & .Show.ToString
                    tStr = tStr & str & .SymbolSize.ToString
                    tStr = tStr & str & .NewColumn.ToString
                    tStr = tStr & str & .ShowVertSpace.ToString
                    tStr = tStr & str & .VerticalSpace.ToString
                End With
            Next r
            Return tStr
        End Function

        ' Also read and written by the settings forms and the plot routines under these names.
        Dim MarginInsideLeft As Integer
        Dim MarginInsideRight As Integer
        Dim SLab() As LegendGroupType2
        Dim MarginInsideBottom As Integer
        Dim MarginInsideTop As Integer
        Dim GLab() As LegendGroupType2
        Dim TLab() As LegendGroupType2
        Dim VLab() As LegendGroupType2
        Dim MarginLeft As Integer
        Dim MarginRight As Integer
        Dim MarginBottom As Integer
        Dim MarginTop As Integer
        Dim GLabDisplayAsSquares As Integer
    End Structure

    ''' <summary>
    ''' Holds a line with a text: version, active flag, line groups, add-ends and Txt. ParseLine and
    ''' SerializeLine carry five fields with LineSeparator.
    ''' </summary>
    <Serializable()> Public Structure Line1Type
        Implements ICloneable

        Dim Version As Integer
        Dim Active As Integer
        Dim Line As LineGroupsStructure
        Dim LineAddEnds As LineAddEndsType
        Dim Txt As String
        ''' <summary>
        ''' Copies the values and clones Line and LineAddEnds. Txt is a string and can be shared.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim MVar As New Line1Type
            MVar.Version = Me.Version
            MVar.Active = Me.Active
            MVar.Line = Me.Line.Clone
            MVar.LineAddEnds = Me.LineAddEnds.Clone
            MVar.Txt = Txt
            Return MVar
        End Function
        '
        Friend Sub ParseLine(ByVal A As String)
            ' S starts as a placeholder word that DlmCnt replaces with the fields. More than three
            ' items read the five fields from S(1). Otherwise the line becomes inactive, with line
            ' groups from a StringTable entry, empty text and the add-ends off.
            Dim S() As String = {"TextBoxProp"}
            Dim N As Integer
            If DelimitedTextParser.DlmCnt(A, GlobalState.LineSeparator, S) > 3 Then
                N = 0
                N += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(N)))
                N += 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(S(N)))
                N += 1
                Line.ParseGroups(S(N))
                N += 1
                LineAddEnds.ParseAddEnds(S(N))
                N += 1
                Txt = S(N)
            Else
                Version = 0
                Active = 0
                Line.ParseGroups(StringTable.GetString(1348706))
                Txt = ""
                With LineAddEnds
                    .Active = 0
                    .AddToEnd = 0
                    .AddToStart = 0
                End With
            End If
        End Sub
        '
        Friend Function SerializeLine() As String
            ' Txt.ToString throws if Txt is Nothing. ParseLine always sets it, so a record should
            ' pass through ParseLine before it is written.
            Dim str As String
            str = GlobalState.LineSeparator
            Return Version.ToString & str & Me.Active.ToString & str & Line.ToSettingString & str & LineAddEnds.Serialize & str & _
                Txt.ToString
        End Function
    End Structure

    ''' <summary>
    ''' Holds the add-ends settings of a line: version, active flag, AddToStart and AddToEnd.
    ''' ParseAddEnds and Serialize carry the four fields with AddEndsDelimiter.
    ''' </summary>
    <Serializable()> Public Structure LineAddEndsType
        Implements ICloneable

        Dim Version As Integer
        Dim Active As Integer
        Dim AddToStart As Integer
        Dim AddToEnd As Integer

        ''' <summary>
        ''' Copies the four integers, so the copy is independent.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim LineAddEnds As New LineAddEndsType
            With LineAddEnds
                .Version = Me.Version
                .AddToEnd = Me.AddToEnd
                .Active = Me.Active
                .AddToStart = Me.AddToStart
            End With
            Return LineAddEnds
        End Function

        ''' <summary>
        ''' Sets the flag and zeroes the version and both add amounts, so the result never keeps
        ''' amounts from an earlier record. The parameter hides the field, hence Me.
        ''' </summary>
        Friend Sub SetActive(ByVal Active As Integer)
            Me.Version = 0
            Me.Active = Active
            Me.AddToEnd = 0
            Me.AddToStart = 0
        End Sub

        ''' <summary>
        ''' Three or fewer reported items zero all four fields. Otherwise they are read from
        ''' Values(1) to Values(4).
        ''' </summary>
        Friend Sub ParseAddEnds(ByVal LineAddEnds As String)
            Dim Values() As String = {vbNullString}
            If DelimitedTextParser.ParseString(LineAddEnds, GlobalState.AddEndsDelimiter, Values) <= 3 Then
                Me.Version = 0
                Me.Active = 0
                Me.AddToStart = 0
                Me.AddToEnd = 0
                Exit Sub
            End If
            Dim i As Integer = 0
            i += 1
            Me.Version = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Me.Active = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Me.AddToStart = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Me.AddToEnd = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
        End Sub

        Friend Function Serialize() As String
            Dim Delimiter As String = GlobalState.AddEndsDelimiter
            ' Writes the four fields in ParseAddEnds' order.
            Return Me.Version.ToString & Delimiter & Me.Active.ToString & Delimiter & Me.AddToStart.ToString & Delimiter & Me.AddToEnd.ToString
        End Function
    End Structure

    <Serializable()> Public Structure LineFormatStructure
        Public Style As LineStyleStructure
        Public Fill As FillStructure
        Public Transparency As Integer
        Public FillType As Integer
        Public WidthType As Integer
        Public StyleType As Integer
        Public TransparencyType As Integer
        Public Version As Integer

        ''' <summary>
        ''' A line group's entry (LineGroupsStructure.Group) holds the same fields plus Text, so the
        ''' format routines take it as a LineFormatStructure and hand it back; Text is kept as it was.
        ''' </summary>
        Public Shared Widening Operator CType(ByVal line As LineStructure) As LineFormatStructure
            ' The structure fields Fill and Style are assigned, not cloned, so arrays inside them
            ' are shared with the source line after either conversion.
            Dim f As LineFormatStructure
            f.Version = line.Version : f.FillType = line.FillType : f.Fill = line.Fill
            f.StyleType = line.StyleType : f.Style = line.Style
            f.Transparency = line.Transparency : f.TransparencyType = line.TransparencyType : f.WidthType = line.WidthType
            Return f
        End Operator

        Public Shared Widening Operator CType(ByVal f As LineFormatStructure) As LineStructure
            Dim line As LineStructure
            line.Version = f.Version : line.FillType = f.FillType : line.Fill = f.Fill
            line.StyleType = f.StyleType : line.Style = f.Style
            line.Transparency = f.Transparency : line.TransparencyType = f.TransparencyType : line.WidthType = f.WidthType
            Return line
        End Operator
    End Structure

    ''' <summary>
    ''' Holds a set of line formats: group 0 and, when NumGroups is above 0, groups 1 to NumGroups,
    ''' with version, active flag, format source, group index and display orientation. ParseGroups
    ''' and ToSettingString carry them with LineGroupsDelimiter. SetLineGroups and InitializeGroups
    ''' build presets.
    ''' </summary>
    <Serializable()> Public Structure LineGroupsStructure
        Implements ICloneable

        Dim Version As Integer
        Dim Active As Integer
        ''' <summary>
        ''' The last group index. The Group array holds NumGroups + 1 entries.
        ''' </summary>
        Dim NumGroups As Integer
        Dim GroupIndex As Integer
        Dim FormatSource As Integer
        Dim Group() As LineStructure
        Dim DisplayOrientation As Integer

        ''' <summary>
        ''' Copies the values and clones each group entry, so the copy's Group array and the
        ''' entries' fills are separate. A Group of Nothing stays Nothing.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim FirstDim As Integer, UpperBound As Integer
            Dim LineGroups As New LineGroupsStructure
            With LineGroups
                .Version = Me.Version
                .NumGroups = Me.NumGroups
                .FormatSource = Me.FormatSource
                .GroupIndex = Me.GroupIndex
                .Active = Me.Active
                If Me.Group IsNot Nothing Then
                    UpperBound = Me.Group.GetUpperBound(0)
                    ReDim .Group(UpperBound)
                    For FirstDim = 0 To UpperBound
                        .Group(FirstDim) = CType(Me.Group(FirstDim).Clone, LineStructure)
                    Next
                End If
                .DisplayOrientation = Me.DisplayOrientation
            End With
            Return LineGroups
        End Function

        ''' <summary>
        ''' Builds a preset with format source 0. Its local Version, NumGroups and DisplayUnits (0,
        ''' 0 and 1) go to ReadLineStyle for group 0 and are not stored in the structure's own
        ''' fields.
        ''' </summary>
        Friend Sub SetLineGroups(ByVal Active As Integer, ByVal LineDir As PASS_2025.Enums._LineDirection, ByVal Grp As Integer, ByVal clr As System.Drawing.Color)
            Dim Version As Integer = 0
            Dim NumGroups As Integer = 0
            Dim DisplayUnits As Integer = 1
            InitializeGroups(Active, 0, CInt(LineDir), Version, NumGroups, DisplayUnits, Grp, clr)
        End Sub

        ''' <summary>
        ''' Active only picks the group count and is not stored. A value of 1 gives group 0 alone;
        ''' any other value gives GlobalState.DefaultLineGroupCount further groups cloned from
        ''' glLineGroupsBorder.Lines(1 to that count). Group 0 takes its style from ReadLineStyle
        ''' with the remaining arguments. The Version, NumGroups, FormatSource and Active parameters
        ''' hide the fields of the same names, hence Me on the fields.
        ''' </summary>
        Friend Sub InitializeGroups(ByVal Active As Integer, ByVal FormatSource As Integer, ByVal Orientation As Integer, ByVal Version As Integer, ByVal NumGroups As Integer, ByVal DisplayUnits As Integer, ByVal Grp As Integer, ByVal clr As System.Drawing.Color)
            Dim j As Integer
            Me.Version = 0
            Me.NumGroups = GlobalState.DefaultLineGroupCount
            Me.GroupIndex = 0
            Me.FormatSource = FormatSource
            Me.DisplayOrientation = Orientation
            Select Case Active
                Case 1
                    Me.NumGroups = 0
            End Select
            ReDim Me.Group(Me.NumGroups)
            Me.Group(0).ReadLineStyle(Version, NumGroups, DisplayUnits, Grp, clr)
            For j = 1 To Me.NumGroups
                ' Each group is cloned, so later edits of a group do not reach the shared border
                ' lines.
                Me.Group(j) = CType(GlobalState.glLineGroupsBorder.Lines(j).Clone, LineStructure)
            Next j
        End Sub

        ''' <summary>
        ''' One reported item or less gives the default set: SetLineGroups with 149, which is not 1,
        ''' so DefaultLineGroupCount groups are made in light gray. Otherwise Version, Active,
        ''' NumGroups, FormatSource and DisplayOrientation are read from Values(1) to Values(5),
        ''' followed by one line text per group.
        ''' </summary>
        Friend Sub ParseGroups(ByVal LineGroups As String)
            Dim Values() As String = {vbNullString}
            If DelimitedTextParser.ParseString(LineGroups, GlobalState.LineGroupsDelimiter, Values) <= 1 Then
                SetLineGroups(149, PASS_2025.Enums._LineDirection.NotSpecified, 1, System.Drawing.Color.LightGray)
                Exit Sub
            End If
            Dim i As Integer = 0
            i += 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Active = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            ' A stored count of 1 is treated as 0, so only group 0 is read and the array holds one
            ' entry.
            If NumGroups = 1 Then NumGroups = 0
            ReDim Group(NumGroups)
            i += 1
            FormatSource = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            DisplayOrientation = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            Dim FirstDim As Integer
            For FirstDim = 0 To NumGroups
                ' The index is raised inside Try. A record with fewer group texts than NumGroups +
                ' 1 fails on the array index, and that group then gets a light-gray default style
                ' instead of ending the read, as does a group whose text ParseLine rejects.
                Try
                    i += 1
                    Group(FirstDim).ParseLine(Values(i))
                Catch ex As Exception
                    Group(FirstDim).ReadLineStyle(0, 0, 0, 1, System.Drawing.Color.LightGray)
                End Try
            Next FirstDim
        End Sub

        ''' <summary>
        ''' Writes the five header fields and NumGroups + 1 group texts. Group must hold at least
        ''' that many entries.
        ''' </summary>
        Friend Function ToSettingString() As String
            Dim LineGroups As String
            Dim Delimiter As String = GlobalState.LineGroupsDelimiter
            Dim i As Integer
            LineGroups = Me.Version.ToString
            LineGroups &= Delimiter & Me.Active.ToString
            LineGroups &= Delimiter & Me.NumGroups.ToString
            LineGroups &= Delimiter & Me.FormatSource.ToString
            LineGroups &= Delimiter & Me.DisplayOrientation.ToString
            For i = 0 To Me.NumGroups
                LineGroups &= Delimiter & Me.Group(i).LineStr()
            Next
            Return LineGroups
        End Function

        ' Also read and written by the settings forms and the plot routines under these names.
        Dim Grp As Integer
    End Structure

    ''' <summary>
    ''' Holds two end points of a line and a second pair in the B fields. These are plain fields.
    ''' </summary>
    <Serializable()> Public Structure LinePointsStructure

        Public X1 As Single
        Public Y1 As Single
        Public X2 As Single
        Public Y2 As Single
        Public BX1 As Single
        Public BY1 As Single
        Public BX2 As Single
        Public BY2 As Single
    End Structure

    ''' <summary>
    ''' Holds a line style: width, begin and end arrows and a dash pattern. Clone copies the numbers
    ''' and clones the pattern.
    ''' </summary>
    <Serializable()> Public Structure LineStyleStructure
        Implements ICloneable

        Dim Width, BeginArrow, EndArrow As Integer
        Dim Pattern As PatternStructure2

        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim L As New LineStyleStructure
            L.Width = Width
            L.BeginArrow = BeginArrow
            L.EndArrow = EndArrow
            L.Pattern = CType(Pattern.Clone, PatternStructure2)
            Return L
        End Function
    End Structure

    ''' <summary>
    ''' Holds the settings of one chart line, the type used for RegLine, ConnLine, ResidLine,
    ''' Lowess, Spline and the other lines of ScatterPlotType. It covers line groups and add-ends,
    ''' three options, Alpha, NumCalcs, a pen, a length and start and end coordinates. ParseLine and
    ''' SerializeLine carry 15 fields with LineDelimiter. The fields declared after SerializeLine
    ''' are outside that set.
    ''' </summary>
    <Serializable()> Public Structure LineType
        Implements ICloneable

        Public Version As Integer
        Public Active As Integer
        Public Alpha As Double
        Public ID As Integer
        Public Length As Integer
        Public Line As LineGroupsStructure
        Public LineAddEnds As LineAddEndsType
        Public NumCalcs As Integer
        Public Option1 As Integer
        Public Option2 As Integer
        Public Option3 As Integer
        Public Pen2 As PenType
        Public StartX As Integer
        Public EndX As Integer
        Public StartY As Integer
        Public EndY As Integer

        ''' <summary>
        ''' Copies the values. Line, LineAddEnds and Pen2 go through their own Clone. PN, X0, X1, Y0
        ''' and Y1 are not copied.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim T As New LineType
        T.Version = Version
        T.Active = Active
        T.Alpha = Alpha
        T.ID = ID
        T.Length = Length
        T.Line = Line.Clone
        T.LineAddEnds = LineAddEnds.Clone
        T.NumCalcs = NumCalcs
        T.Option1 = Option1
        T.Option2 = Option2
        T.Option3 = Option3
        T.Pen2 = Pen2.Clone
        T.StartX = StartX
        T.EndX = EndX
        T.StartY = StartY
        T.EndY = EndY

        Return T
        End Function

        ''' <summary>
        ''' Splits sToken on LineDelimiter, with vToken starting as a placeholder that Split
        ''' replaces. Eight or fewer items reset the line: inactive, with groups and pen from one
        ''' StringTable entry, Alpha and NumCalcs from the constant table, length 1 and zero
        ''' coordinates. Otherwise the 15 fields are read from vToken(1).
        ''' </summary>
        Friend Sub ParseLine(ByVal sToken As String)

        Dim Count As Integer

        Dim sDelim As String = GlobalState.LineDelimiter

        Dim vToken() As String = {"xxxx"}

        If DelimitedTextParser.Split(sToken, sDelim, vToken) <= 8 Then
          Version = 0
          Active = 0
          Line.ParseGroups(StringTable.GetString(1351184))
          LineAddEnds.SetActive(0)
          Option1 = 0
          Option2 = 0
          Option3 = 0
          Alpha = ConstantTable2.ConstantKeyValue(55)
          NumCalcs = ConstantTable2.ConstantHashValue(65)
          Pen2.ParseSettings(StringTable.GetString(1351184))
          Length = 1
          StartX = 0
          EndX = 0
          StartY = 0
          EndY = 0
          Exit Sub
        End If

        Count = 0

        Count += 1
        Version = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        Active = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        ' The group text and the add-ends text arrive as single items and are split again by their
        ' own readers.
        Line.ParseGroups(vToken(Count))
        Count += 1
        LineAddEnds.ParseAddEnds(vToken(Count))
        Count += 1
        Option1 = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        Option2 = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        Option3 = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        ' Alpha stays a Double, while the options, counts and coordinates go through CInt.
        Alpha = ShapeDataIo.ParseNumericOrDefault(vToken(Count))
        Count += 1
        NumCalcs = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        Pen2.ParseSettings(vToken(Count))
        Count += 1
        Length = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        StartX = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        EndX = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        StartY = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        EndY = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))

        End Sub

        ''' <summary>
        ''' Writes the 15 fields in ParseLine's order. The pen's own text uses glsStdDelim, which
        ''' must differ from LineDelimiter.
        ''' </summary>
        Friend Function SerializeLine() As String

        Dim s As String
        Dim sDelim As String = GlobalState.LineDelimiter

        s = Version.ToString & sDelim & Active.ToString
        s += sDelim & Line.ToSettingString
        s += sDelim & LineAddEnds.Serialize
        s += sDelim & Option1.ToString
        s += sDelim & Option2.ToString
        s += sDelim & Option3.ToString
        s += sDelim & Alpha.ToString
        s += sDelim & NumCalcs.ToString
        s += sDelim & Pen2.ToSerializedString
        s += sDelim & Length.ToString
        s += sDelim & StartX.ToString
        s += sDelim & EndX.ToString
        s += sDelim & StartY.ToString
        s += sDelim & EndY.ToString

        Return s

        End Function


        ' Also read and written by the settings forms and the plot routines under these names.
        Dim PN As PenType
        Dim X0 As Integer
        Dim X1 As Integer
        Dim Y0 As Integer
        Dim Y1 As Integer
    End Structure

    ''' <summary>
    ''' Holds the reference numbers of one axis: the values X, their count, the input range and the
    ''' input decimals. These are plain fields.
    ''' </summary>
    <Serializable()> Public Structure MetaRefNumbersType
        Public X() As Double
        Public NumTicks As Integer
        Public InMin As Double
        Public InMax As Double
        Public DecimalsIn As Integer
    End Structure

    ''' <summary>
    ''' Holds the plot-area layout: axis locations, extensions, titles, legend placement, and slope,
    ''' intercept and range per axis. ParseFromString and Format3 carry 32 fields with Ichar12.
    ''' AllocateArrays must run first, since both routines index the four-slot arrays, and
    ''' InitializeAxes sizes the two-slot Intercept, Slope, Max and Min.
    ''' </summary>
    <Serializable()> Public Structure MetaType
        Implements ICloneable

        Dim Version As Integer
        ''' <summary>
        ''' Has four slots, 0 to 3, once AllocateArrays has run. The record stores them in slot
        ''' order 2, 3, 0, 1.
        ''' </summary>
        Dim AxisLoc() As Integer
        Dim iAxisActive() As Integer
        Dim AxisLineLoc() As Integer
        Dim AxisLabelLoc() As Integer
        Dim AxisExactLoc() As Integer
        Dim Title1() As Integer
        Dim Title2() As Integer
        Dim XAxisIndex As Integer
        Dim YAxisIndex As Integer
        Dim iPlot() As Integer
        Dim iExtend() As Integer
        Dim iExtendActive() As Integer
        Dim Bottom As Integer
        ''' <summary>
        ''' Has two slots, one per axis index, sized by InitializeAxes. These and Slope, Max and Min
        ''' are not part of the text record.
        ''' </summary>
        Dim Intercept() As Double
        Dim LegendTop As Integer
        Dim LegendLeft As Integer
        Dim LegendLength As Integer
        Dim Placement As Integer
        Dim RightEdge As Integer
        Dim ShowAxis() As Integer
        Dim ShowLegend As Integer
        Dim Slope() As Double
        Dim Max() As Double
        Dim Min() As Double

        ''' <summary>
        ''' DefaultArray starts with PlotDefault, and FindSubStrings replaces it with the fields. At
        ''' 23 or fewer items the stored fields reset to 0 with every extension active. Otherwise
        ''' the 32 fields are read from DefaultArray(1).
        ''' </summary>
        Friend Sub ParseFromString(ByVal plstr As String)
            Dim DefaultArray() As String = {PlotDefault}
            If DelimitedTextParser.FindSubStrings(plstr, GlobalState.Ichar12, DefaultArray) <= 23 Then
                Version = 0
                AxisLoc(2) = 0 : AxisLoc(3) = 0
                AxisLoc(0) = 0 : AxisLoc(1) = 0
                iExtend(0) = 0 : iExtend(1) = 0
                iExtendActive(0) = 1 : iExtendActive(1) = 1
                iExtend(2) = 0 : iExtend(3) = 0
                iExtend(3) = 0 : iExtendActive(2) = 1
                iExtendActive(3) = 1
                Bottom = 0
                LegendTop = 0
                LegendLeft = 0
                LegendLength = 0
                Placement = 0
                RightEdge = 0
                ShowAxis(0) = 0 : ShowAxis(1) = 0 : ShowAxis(2) = 0 : ShowAxis(3) = 0
                ShowLegend = 0
                Title1(2) = 0 : Title2(2) = 0
                Title1(3) = 0 : Title2(3) = 0
                Title1(0) = 0 : Title2(0) = 0
                Title1(1) = 0 : Title2(1) = 0
            Else
                Dim I As Integer = 0
                I += 1 : Version = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                ' The axis slots are read in the order 2, 3, 0, 1, and the title pairs at the end
                ' follow the same order. Format3 writes them the same way.
                I += 1 : AxisLoc(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : AxisLoc(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : AxisLoc(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : AxisLoc(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtend(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtend(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtendActive(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtendActive(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtend(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtend(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtendActive(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : iExtendActive(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Bottom = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : LegendTop = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : LegendLeft = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : LegendLength = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Placement = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : RightEdge = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : ShowAxis(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : ShowAxis(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : ShowAxis(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : ShowAxis(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : ShowLegend = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title1(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title2(2) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title1(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title2(3) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title1(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title2(0) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title1(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
                I += 1 : Title2(1) = CInt(ShapeDataIo.ParseNumericOrDefault(DefaultArray(I)))
            End If
        End Sub

        ''' <summary>
        ''' Writes the 32 fields in ParseFromString's order with Ichar12. iAxisActive, AxisLineLoc,
        ''' AxisLabelLoc, AxisExactLoc, iPlot, Intercept, Slope, Max and Min are not part of the
        ''' record.
        ''' </summary>
        Friend Function Format3() As String
            Dim Idel As String = GlobalState.Ichar12
            Dim mpstr As String
            With Me
                mpstr = .Version.ToString & Idel & .AxisLoc(2).ToString & Idel & _
                        .AxisLoc(3).ToString & Idel & .AxisLoc(0).ToString & Idel & _
                        .AxisLoc(1).ToString & Idel & .iExtend(0).ToString & _
                        Idel & .iExtend(1).ToString & Idel & _
                        .iExtendActive(0).ToString & Idel & _
                        .iExtendActive(1).ToString & Idel & .iExtend(2).ToString & Idel & _
                        .iExtend(3).ToString & Idel & .iExtendActive(2).ToString & Idel & _
                        .iExtendActive(3).ToString & Idel & .Bottom.ToString & Idel & _
                        .LegendTop.ToString & Idel & .LegendLeft.ToString & Idel & _
                        .LegendLength.ToString & Idel & _
                        .Placement.ToString & Idel & .RightEdge.ToString & Idel & _
                        .ShowAxis(0).ToString & Idel & _
                        .ShowAxis(1).ToString & Idel & .ShowAxis(2).ToString & Idel & _
                        .ShowAxis(3).ToString & Idel & .ShowLegend.ToString & Idel & _
                        .Title1(2).ToString & Idel & .Title2(2).ToString & Idel & _
                        .Title1(3).ToString & Idel & .Title2(3).ToString & Idel & _
                        .Title1(0).ToString & Idel & .Title2(0).ToString & Idel & _
                        .Title1(1).ToString & Idel & .Title2(1).ToString
            End With
            Return mpstr
        End Function

        ''' <summary>
        ''' Gives each array four slots, 0 to 3, and erases its values. Intercept, Slope, Max and
        ''' Min are left to InitializeAxes.
        ''' </summary>
        Friend Sub AllocateArrays()
            ReDim AxisLoc(3)
            ReDim iAxisActive(3)
            ReDim AxisLineLoc(3)
            ReDim AxisLabelLoc(3)
            ReDim AxisExactLoc(3)
            ReDim ShowAxis(3)
            ReDim iPlot(3)
            ReDim iExtend(3)
            ReDim iExtendActive(3)
            ReDim Title1(3)
            ReDim Title2(3)
        End Sub

        ''' <summary>
        ''' Sizes Intercept, Slope, Max and Min to two slots and maps the axes. Iset 0 puts X on
        ''' index 0 and Y on 1, Iset 1 swaps them, and any other value leaves both indexes as they
        ''' were.
        ''' </summary>
        Friend Sub InitializeAxes(ByVal Iset As Integer)
            ReDim Intercept(1) : ReDim Slope(1) : ReDim Max(1) : ReDim Min(1)
            Select Case Iset
                Case 0
                    XAxisIndex = 0 : YAxisIndex = 1
                Case 1
                    XAxisIndex = 1 : YAxisIndex = 0
            End Select
        End Sub

        Public HiHort As Integer
        Public HiVert As Integer
        Public LoHort As Integer
        Public LoVert As Integer
        Public HighGroup As Integer
        Public LowGroup As Integer
        Public HiNum As Integer
        Public LoNum As Integer

        Public Rotated As Boolean
        Public HortDirection As Integer
        Public VertDirection As Integer

        Public TitleTop2 As Integer
        Public TitleBottom1 As Integer
        Public TitleBottom2 As Integer
        Public TitleLeft1 As Integer
        Public TitleLeft2 As Integer
        Public TitleRight1 As Integer
        Public TitleRight2 As Integer

        'New for ver5

        Friend Function Clone() As Object
        ' Copies arrays with Array.Clone when they are present, so the copy's arrays are separate,
        ' and assigns the value fields. The fields declared after ICloneable_Clone, from AxisLeft
        ' through the Plot and Axis edge fields, are not copied.
        Dim T As New MetaType
        T.Version = Version

        If Not AxisLoc Is Nothing Then T.AxisLoc = AxisLoc.Clone
        If Not iAxisActive Is Nothing Then T.iAxisActive = iAxisActive.Clone
        If Not AxisLineLoc Is Nothing Then T.AxisLineLoc = AxisLineLoc.Clone
        If Not AxisLabelLoc Is Nothing Then T.AxisLabelLoc = AxisLabelLoc.Clone
        If Not AxisExactLoc Is Nothing Then T.AxisExactLoc = AxisExactLoc.Clone
        If Not Title1 Is Nothing Then T.Title1 = Title1.Clone
        If Not Title2 Is Nothing Then T.Title2 = Title2.Clone

        T.XAxisIndex = Me.XAxisIndex
        T.YAxisIndex = Me.YAxisIndex
        If Not iPlot Is Nothing Then T.iPlot = iPlot.Clone

        If Not iExtend Is Nothing Then T.iExtend = iExtend.Clone
        If Not iExtendActive Is Nothing Then T.iExtendActive = iExtendActive.Clone
        T.HiHort = HiHort
        T.HiVert = HiVert
        T.LoHort = LoHort
        T.LoVert = LoVert
        T.HighGroup = HighGroup
        T.LowGroup = LowGroup
        T.HiNum = HiNum
        T.LoNum = LoNum

        T.Rotated = Rotated
        T.HortDirection = HortDirection
        T.VertDirection = VertDirection

        T.Bottom = Bottom
        If Not Intercept Is Nothing Then T.Intercept = Intercept.Clone
        T.LegendTop = LegendTop
        T.LegendLeft = LegendLeft
        T.LegendLength = LegendLength
        T.Placement = Placement
        T.RightEdge = RightEdge
        If Not ShowAxis Is Nothing Then T.ShowAxis = ShowAxis.Clone
        T.ShowLegend = ShowLegend

        If Not Slope Is Nothing Then T.Slope = Slope.Clone
        T.TitleTop2 = TitleTop2
        T.TitleBottom1 = TitleBottom1
        T.TitleBottom2 = TitleBottom2
        T.TitleLeft1 = TitleLeft1
        T.TitleLeft2 = TitleLeft2
        T.TitleRight1 = TitleRight1
        T.TitleRight2 = TitleRight2

        If Not Max Is Nothing Then T.Max = Max.Clone
        If Not Min Is Nothing Then T.Min = Min.Clone

        Return T
        End Function

        ''' <summary>
        ''' The ICloneable entry point forwards to the Friend Clone.
        ''' </summary>
        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
        Return Me.Clone
        End Function


        ' Also read and written by the settings forms and the plot routines under these names.
        Dim AxisLeft As Integer
        Dim AxisRight As Integer
        Dim AxisTop As Integer
        Dim AxisBottom As Integer
        Dim ExtendYBottom As Integer
        Dim ExtendXLeft As Integer
        Dim ExtendXRight As Integer
        Dim ExtendYTop As Integer
        Dim ExtendXLeftActive As Integer
        Dim ExtendXRightActive As Integer
        Dim ExtendYBottomActive As Integer
        Dim ExtendYTopActive As Integer
        Dim SlopeX As Double
        Dim InterceptX As Double
        Dim SlopeY As Double
        Dim InterceptY As Double
        Dim ShowAxisLeft As Integer
        Dim ShowAxisRight As Integer
        Dim ShowAxisTop As Integer
        Dim ShowAxisBottom As Integer
        Dim TitleTop1 As Integer
        ' Plot-area edges and per-axis positions as the layout routines (PlotLayoutMath) compute
        ' and read them, next to the 4-element arrays the settings record writes.
        Dim PlotLeft As Integer
        Dim PlotRight As Integer
        Dim PlotTop As Integer
        Dim PlotBottom As Integer
        Dim AxisActiveLeft As Integer
        Dim AxisActiveRight As Integer
        Dim AxisActiveTop As Integer
        Dim AxisActiveBottom As Integer
        Dim AxisLineLeft As Integer
        Dim AxisLineRight As Integer
        Dim AxisLineTop As Integer
        Dim AxisLineBottom As Integer
        Dim AxisLabelLeft As Integer
        Dim AxisLabelRight As Integer
        Dim AxisLabelTop As Integer
        Dim AxisLabelBottom As Integer
        Dim AxisExactLeft As Integer
        Dim AxisExactRight As Integer
        Dim AxisExactTop As Integer
        Dim AxisExactBottom As Integer
    End Structure

    ''' <summary>
    ''' Pen general parameters structure
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> Public Structure PenType
        Implements ICloneable

        Dim Version As Integer
        Dim Color As Integer
        Dim ColorX As System.Drawing.Color
        Dim Pattern As Integer
        Dim Pen As Integer
        Dim Width As Integer
        Dim PenX As Integer
        ''' <summary>
        ''' Copies all seven fields, which are values, so the copy is independent.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim MVar As New PenType
            MVar.Version = Me.Version
            MVar.Color = Me.Color
            MVar.ColorX = Me.ColorX
            MVar.Pattern = Me.Pattern
            MVar.Pen = Me.Pen
            MVar.Width = Me.Width
            MVar.PenX = Me.PenX
            Return MVar
        End Function

        #Region "String Conversion"
        ''' <summary>
        ''' Splits S on glsStdDelim, with TL starting as glsCommaSpace as a placeholder. More than
        ''' six items read the seven fields from TL(1). Otherwise the pen becomes black, width 1,
        ''' with pattern, pen and PenX 0.
        ''' </summary>
        Friend Sub ParseSettings(ByVal S As String)
            Dim TempStr(0) As String
            TempStr(0) = GlobalState.glsCommaSpace
            Dim TL As String()
            TL = TempStr

            Dim Temp As Integer

            If DelimitedTextParser.SplitFields(S, GlobalState.glsStdDelim, TL) > 6 Then
                Temp = 0
                Temp += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
                Temp += 1
                Color = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
                Temp += 1
                ' ColorX is rebuilt from its signed ARGB integer. Color keeps the same colour as a
                ' plain integer.
                ColorX = System.Drawing.Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp))))
                Temp += 1
                Pattern = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
                Temp += 1
                Pen = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
                Temp += 1
                Width = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
                Temp += 1
                PenX = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
            Else
                With Me
                    .Version = 0
                    .Color = System.Drawing.Color.Black.ToArgb
                    .ColorX = System.Drawing.Color.FromArgb(System.Drawing.Color.Black.ToArgb)
                    .Pattern = 0
                    .Pen = 0
                    .Width = 1
                    .PenX = 0
                End With
            End If
        End Sub

        ''' <summary>
        ''' Writes the seven fields in ParseSettings' order, with ColorX as its ARGB integer.
        ''' </summary>
        Friend Function ToSerializedString() As String
            Dim S As String
            S = GlobalState.glsStdDelim

            ToSerializedString = Version.ToString & S & Color.ToString & S &
                            ColorX.ToArgb.ToString & S & Pattern.ToString & S &
                            Pen.ToString & S & Width.ToString & S & PenX.ToString
        End Function
        #End Region
    End Structure

    ''' <summary>
    ''' Holds one plotted point: X, Y and Z values held as Object, a fitted value, weight, Resid and
    ''' RStudent, scaled coordinates, group numbers, a label text, a censor flag and error data per
    ''' axis.
    ''' </summary>
    <Serializable()> Public Structure PlotArrayType
        Implements ICloneable

        Public Fitted As Double
        Public Weight As Double
        Public XValue As Object
        Public YValue As Object
        Public ZValue As Object
        Public Resid As Double
        Public RStudent As Double
        Public Row As Integer
        Public XScaled As Double
        Public YScaled As Double
        Public ZScaled As Double

        Public Group As Integer
        Public Subject As Integer
        Public Group1 As Integer
        Public Group2 As Integer
        Public Group3 As Integer
        Public Group4 As Integer
        Public Text As String
        Public Censor As Integer

        Public Changed As Integer

        Public ErrX As ErrorDataType
        Public ErrY As ErrorDataType
        Public ErrZ As ErrorDataType
        Public GroupSequences() As GrpSeqDataType

        ''' <summary>
        ''' Assigns the value fields and the Object references. ErrX, ErrY and ErrZ use their own
        ''' Clone. GroupSequences is copied with Array.Clone, which duplicates the array but does
        ''' not call its elements' Clone. X, Y, Z, iX and iZ are not copied.
        ''' </summary>
        Friend Function Clone() As Object
        Dim T As New PlotArrayType
        T.Fitted = Fitted
        T.Weight = Weight
        T.XValue = XValue
        T.YValue = YValue
        T.ZValue = ZValue
        T.Resid = Resid
        T.RStudent = RStudent
        T.Row = Row
        T.XScaled = XScaled
        T.YScaled = YScaled
        T.ZScaled = ZScaled
        T.Group = Group
        T.Subject = Subject
        T.Group1 = Group1
        T.Group2 = Group2
        T.Group3 = Group3
        T.Group4 = Group4
        T.Text = Text
        T.Censor = Censor
        T.Changed = Changed
        T.ErrX = ErrX.Clone
        T.ErrY = ErrY.Clone
        T.ErrZ = ErrZ.Clone
        If Not GroupSequences Is Nothing Then T.GroupSequences = GroupSequences.Clone

        Return T
        End Function

        ''' <summary>
        ''' The ICloneable entry point forwards to the Friend Clone.
        ''' </summary>
        Private Function ICloneable_Clone1() As Object Implements ICloneable.Clone
        Return Me.Clone

        End Function


        ' Also read and written by the settings forms and the plot routines under these names.
        Dim X As Double
        Dim Y As Double
        Dim Z As Double
        Dim iX As Integer
        Dim iZ As Integer
    End Structure

    ''' <summary>
    ''' Holds the overall plot settings: margins, data area size, plot type and orientation,
    ''' background and interior fills and frame, smoothing counts, axis ranges and sets, grid lines,
    ''' group variables, and radius and transform settings. LoadFromString and ToText carry them
    ''' with GlobalState.Delim. AllocateArrays must run first, since both index Margin and the grid
    ''' arrays, and InitAxisIndices sizes LogScale.
    ''' </summary>
    <Serializable()> Public Structure PlotDataType
        Implements ICloneable

        Dim Version As Integer
        ''' <summary>
        ''' Sized by AllocateArrays. The record stores four of its slots, chosen by constant-table
        ''' indexes.
        ''' </summary>
        Dim Margin() As Integer
        Dim DataHeight As Integer
        Dim DataWidth As Integer
        Dim PlotType As Integer
        Dim Orientation As Integer
        Dim Overlay As Integer
        Dim Alpha As Double
        Dim SampleCount As Integer
        Dim ShowBackgroundFill As Integer
        Dim ShowInteriorFill As Integer
        Dim ShowBackgroundFrame As Integer
        Dim BackgroundFrame As LineGroupsStructure
        Dim BackgroundFrameAddEnds As LineAddEndsType
        Dim BackgroundFill As FillStructure
        Dim BackgroundTransparency As Integer
        Dim InteriorTransparency As Integer
        Dim InteriorFill As FillStructure
        Dim NumPolys As Integer
        Dim NumConfLimits As Integer
        Dim NumSplines As Integer
        Dim SmoothSize As Integer
        ''' <summary>
        ''' Sized and filled only through InitAxisIndices and Clone, and never written to the text
        ''' record.
        ''' </summary>
        Dim LogScale() As Integer
        Dim AxisIndexX As Integer
        Dim AxisIndexY As Integer
        Dim XMin As Double
        Dim XMax As Double
        Dim YMin As Double
        Dim YMax As Double
        Dim ZMin As Double
        Dim ZMax As Double
        Dim XAxisSet As Integer
        Dim YAxisSet As Integer
        Dim ZAxisSet As Integer
        Dim iGridLine1() As Integer
        Dim iGridLine2() As Integer
        Dim NumGroups As Integer
        Dim NumGroupVars As Integer
        Dim MaxGroupVars As Integer
        ''' <summary>
        ''' Holds one entry per group variable, read and written after MaxGroupVars, so the record's
        ''' length depends on NumGroupVars.
        ''' </summary>
        Dim GroupVars() As Integer
        Dim DataLabelVar As Integer
        Dim RadiusVar As Integer
        Dim RadiusPctMin As Integer
        Dim RadiusPctMax As Integer
        Dim Xadd As Double
        Dim Yadd As Double
        Dim Xpower As Integer
        Dim Ypower As Integer
        Dim Xprobscale As Integer
        Dim Yprobscale As Integer
        Dim YProbshape As Double
        Dim XProbShape As Double

        ''' <summary>
        ''' Copies every stored field. Arrays are copied with Array.Clone when present, and the
        ''' frame, add-ends and fills through their own Clone. The fields declared after
        ''' InitAxisIndices are not copied.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone

            Dim n2 As New PlotDataType

            n2.Version = Version
            If Margin IsNot Nothing Then n2.Margin = CType(Margin.Clone, Integer())
            n2.DataHeight = DataHeight
            n2.DataWidth = DataWidth
            n2.PlotType = PlotType
            n2.Orientation = Orientation
            n2.Overlay = Overlay
            n2.Alpha = Alpha
            n2.SampleCount = SampleCount
            n2.ShowBackgroundFill = ShowBackgroundFill
            n2.ShowInteriorFill = ShowInteriorFill
            n2.ShowBackgroundFrame = ShowBackgroundFrame
            Dim obj As Object = BackgroundFrame.Clone
            Dim dt As LineGroupsStructure
            If obj Is Nothing Then
                dt = New LineGroupsStructure
            Else
                dt = CType(obj, LineGroupsStructure)
            End If
            n2.BackgroundFrame = dt
            Dim obj1 As Object = BackgroundFrameAddEnds.Clone
            Dim dt1 As LineAddEndsType
            If obj1 Is Nothing Then
                dt1 = New LineAddEndsType
            Else
                dt1 = CType(obj1, LineAddEndsType)
            End If
            n2.BackgroundFrameAddEnds = dt1
            Dim obj2 As Object = BackgroundFill.Clone
            Dim dt2 As FillStructure
            If obj2 Is Nothing Then
                dt2 = New FillStructure
            Else
                dt2 = CType(obj2, FillStructure)
            End If
            n2.BackgroundFill = dt2
            n2.BackgroundTransparency = BackgroundTransparency
            n2.InteriorTransparency = InteriorTransparency
            Dim obj3 As Object = InteriorFill.Clone
            Dim dt3 As FillStructure
            If obj3 Is Nothing Then
                dt3 = New FillStructure
            Else
                dt3 = CType(obj3, FillStructure)
            End If
            n2.InteriorFill = dt3
            n2.NumPolys = NumPolys
            n2.NumConfLimits = NumConfLimits
            n2.NumSplines = NumSplines
            n2.SmoothSize = SmoothSize
            If LogScale IsNot Nothing Then n2.LogScale = CType(LogScale.Clone, Integer())
            n2.AxisIndexX = AxisIndexX
            n2.AxisIndexY = AxisIndexY
            n2.XMin = XMin
            n2.XMax = XMax
            n2.YMin = YMin
            n2.YMax = YMax
            n2.ZMin = ZMin
            n2.ZMax = ZMax
            n2.XAxisSet = XAxisSet
            n2.YAxisSet = YAxisSet
            n2.ZAxisSet = ZAxisSet
            If iGridLine1 IsNot Nothing Then n2.iGridLine1 = CType(iGridLine1.Clone, Integer())
            If iGridLine2 IsNot Nothing Then n2.iGridLine2 = CType(iGridLine2.Clone, Integer())
            n2.NumGroups = NumGroups
            n2.NumGroupVars = NumGroupVars
            n2.MaxGroupVars = MaxGroupVars
            If GroupVars IsNot Nothing Then n2.GroupVars = CType(GroupVars.Clone, Integer())
            n2.DataLabelVar = DataLabelVar
            n2.RadiusVar = RadiusVar
            n2.RadiusPctMin = RadiusPctMin
            n2.RadiusPctMax = RadiusPctMax
            n2.Xadd = Xadd
            n2.Yadd = Yadd
            n2.Xpower = Xpower
            n2.Ypower = Ypower
            n2.Xprobscale = Xprobscale
            n2.Yprobscale = Yprobscale
            n2.YProbshape = YProbshape
            n2.XProbShape = XProbShape

            Return n2

        End Function
        ''' <summary>
        ''' Splits text on Delim, with s starting as one StringTable entry. At ConstantHashValue(4)
        ''' or fewer items the plot resets to defaults, with the fills and frame parsed from one
        ''' StringTable entry. Otherwise the fields are read in ToText's order, and the group
        ''' variables sit between MaxGroupVars and DataLabelVar, so every later field's position
        ''' depends on NumGroupVars.
        ''' </summary>
        Friend Sub LoadFromString(ByVal text As String)
            Dim s() As String = New String() {StringTable.GetString(1351174)}

            Dim k As Integer

            If DelimitedTextParser.SplitFields(text, GlobalState.Delim, s) <= ConstantTable2.ConstantHashValue(4) Then

                Version = ConstantTable2.ConstantHashValue(0)

                Margin(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(31)
                Margin(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(31)

                Margin(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(31)
                Margin(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(31)

                DataWidth = ConstantTable2.ConstantHashValue(451)
                DataHeight = ConstantTable2.ConstantHashValue(451)

                PlotType = ConstantTable2.ConstantHashValue(0)
                Orientation = ConstantTable2.ConstantHashValue(0)

                Overlay = ConstantTable2.ConstantHashValue(0)
                Alpha = ConstantTable2.ConstantKeyValue(55)

                SampleCount = ConstantTable2.ConstantHashValue(149)
                BackgroundFill.Deserialize(StringTable.GetString(1351288))

                BackgroundTransparency = ConstantTable2.ConstantHashValue(0)
                InteriorTransparency = ConstantTable2.ConstantHashValue(0)

                ShowBackgroundFill = ConstantTable2.ConstantHashValue(1)
                ShowBackgroundFrame = ConstantTable2.ConstantHashValue(0)

                ShowInteriorFill = ConstantTable2.ConstantHashValue(1)
                BackgroundFrame.ParseGroups(StringTable.GetString(1351288))

                InteriorFill.Deserialize(StringTable.GetString(1351288))
                NumPolys = ConstantTable2.ConstantHashValue(2)

                NumConfLimits = ConstantTable2.ConstantHashValue(149)
                NumSplines = ConstantTable2.ConstantHashValue(149)

                SmoothSize = ConstantTable2.ConstantHashValue(1)
                XMin = ConstantTable2.ConstantKeyValue(5)

                XMax = ConstantTable2.ConstantKeyValue(5)
                YMin = ConstantTable2.ConstantKeyValue(5)

                YMax = ConstantTable2.ConstantKeyValue(5)
                ZMin = ConstantTable2.ConstantKeyValue(5)

                XMin = ConstantTable2.ConstantKeyValue(5)
                ZMax = ConstantTable2.ConstantKeyValue(5)

                ZMax = ConstantTable2.ConstantKeyValue(5)
                XAxisSet = ConstantTable2.ConstantHashValue(0)

                YAxisSet = ConstantTable2.ConstantHashValue(0)
                ZAxisSet = ConstantTable2.ConstantHashValue(0)

                iGridLine1(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(0)
                iGridLine2(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(0)

                iGridLine1(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(0)
                iGridLine2(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(0)

                NumGroups = ConstantTable2.ConstantHashValue(0)
                NumGroupVars = ConstantTable2.ConstantHashValue(0)

                MaxGroupVars = ConstantTable2.ConstantHashValue(0)
                ReDim GroupVars(NumGroupVars + ConstantTable2.ConstantHashValue(1) - 1)

                For i As Integer = ConstantTable2.ConstantHashValue(0) To NumGroupVars Step ConstantTable2.ConstantHashValue(1)
                    GroupVars(i) = ConstantTable2.ConstantHashValue(0)
                Next
                DataLabelVar = ConstantTable2.ConstantHashValue(0)
                RadiusVar = ConstantTable2.ConstantHashValue(0)
                RadiusPctMin = ConstantTable2.ConstantHashValue(0)
                RadiusPctMax = ConstantTable2.ConstantHashValue(0)
                Xadd = ConstantTable2.ConstantKeyValue(5)
                Yadd = ConstantTable2.ConstantKeyValue(5)
                Xpower = ConstantTable2.ConstantHashValue(0)
                Ypower = ConstantTable2.ConstantHashValue(0)
                Xprobscale = ConstantTable2.ConstantHashValue(0)
                Yprobscale = ConstantTable2.ConstantHashValue(0)
                YProbshape = ConstantTable2.ConstantKeyValue(5)
                XProbShape = ConstantTable2.ConstantKeyValue(5)

            Else

                k = ConstantTable2.ConstantHashValue(0)

                k += ConstantTable2.ConstantHashValue(1) : Version = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                ' The four margins are stored in the slot order given by these constant-table
                ' indexes. ToText uses the same order.
                k += ConstantTable2.ConstantHashValue(1) : Margin(ConstantTable2.ConstantHashValue(2)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : Margin(ConstantTable2.ConstantHashValue(12)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Margin(ConstantTable2.ConstantHashValue(0)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : Margin(ConstantTable2.ConstantHashValue(1)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : DataHeight = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : DataWidth = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : PlotType = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : Orientation = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Overlay = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : Alpha = ShapeDataIo.ParseNumericOrDefault(s(k))
                k += ConstantTable2.ConstantHashValue(1) : SampleCount = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : ShowBackgroundFill = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : ShowBackgroundFrame = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : ShowInteriorFill = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                ' The frame and the two fills arrive as single items and are split again by their
                ' own readers.
                k += ConstantTable2.ConstantHashValue(1) : BackgroundFrame.ParseGroups(s(k))

                k += ConstantTable2.ConstantHashValue(1) : BackgroundFill.Deserialize(s(k))
                k += ConstantTable2.ConstantHashValue(1) : BackgroundTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : InteriorTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : InteriorFill.Deserialize(s(k))

                k += ConstantTable2.ConstantHashValue(1) : NumPolys = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : NumConfLimits = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : NumSplines = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : SmoothSize = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : XMin = ShapeDataIo.ParseNumericOrDefault(s(k))
                k += ConstantTable2.ConstantHashValue(1) : XMax = ShapeDataIo.ParseNumericOrDefault(s(k))

                k += ConstantTable2.ConstantHashValue(1) : YMin = ShapeDataIo.ParseNumericOrDefault(s(k))
                k += ConstantTable2.ConstantHashValue(1) : YMax = ShapeDataIo.ParseNumericOrDefault(s(k))

                k += ConstantTable2.ConstantHashValue(1) : ZMin = ShapeDataIo.ParseNumericOrDefault(s(k))
                k += ConstantTable2.ConstantHashValue(1) : ZMax = ShapeDataIo.ParseNumericOrDefault(s(k))

                k += ConstantTable2.ConstantHashValue(1) : XAxisSet = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : YAxisSet = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : ZAxisSet = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : iGridLine1(ConstantTable2.ConstantHashValue(1)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : iGridLine2(ConstantTable2.ConstantHashValue(1)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : iGridLine1(ConstantTable2.ConstantHashValue(0)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : iGridLine2(ConstantTable2.ConstantHashValue(0)) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                k += ConstantTable2.ConstantHashValue(1) : NumGroupVars = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : MaxGroupVars = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))

                ' GroupVars is resized from the NumGroupVars just read, before its entries are
                ' read.
                ReDim GroupVars(NumGroupVars + ConstantTable2.ConstantHashValue(1) - 1)

                ' Reads one field per group variable. ToText writes the same index range, so the
                ' count read matches the count written.
                For i As Integer = ConstantTable2.ConstantHashValue(1) To NumGroupVars Step ConstantTable2.ConstantHashValue(1)
                    k += ConstantTable2.ConstantHashValue(1) : GroupVars(i) = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                Next
                k += ConstantTable2.ConstantHashValue(1) : DataLabelVar = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : RadiusVar = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : RadiusPctMin = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : RadiusPctMax = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Xadd = ShapeDataIo.ParseNumericOrDefault(s(k))
                k += ConstantTable2.ConstantHashValue(1) : Yadd = ShapeDataIo.ParseNumericOrDefault(s(k))
                k += ConstantTable2.ConstantHashValue(1) : Xpower = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Ypower = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Xprobscale = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : Yprobscale = CInt(ShapeDataIo.ParseNumericOrDefault(s(k)))
                k += ConstantTable2.ConstantHashValue(1) : YProbshape = ShapeDataIo.ParseNumericOrDefault(s(k))
                k += ConstantTable2.ConstantHashValue(1) : XProbShape = ShapeDataIo.ParseNumericOrDefault(s(k))
            End If

        End Sub
        ''' <summary>
        ''' Writes the fields in LoadFromString's order with Delim. BackgroundFrameAddEnds,
        ''' LogScale, AxisIndexX and AxisIndexY are not written.
        ''' </summary>
        Friend Function ToText() As String

            Dim s As String = GlobalState.Delim
            Dim rs As String = Version.ToString : rs += s & Margin(ConstantTable2.ConstantHashValue(2)).ToString

            rs += s & Margin(ConstantTable2.ConstantHashValue(12)).ToString : rs += s & Margin(ConstantTable2.ConstantHashValue(0)).ToString
            rs += s & Margin(ConstantTable2.ConstantHashValue(1)).ToString : rs += s & DataHeight.ToString
            rs += s & DataWidth.ToString : rs += s & PlotType.ToString
            rs += s & Orientation.ToString : rs += s & Overlay.ToString
            rs += s & Alpha.ToString : rs += s & SampleCount.ToString
            rs += s & ShowBackgroundFill.ToString : rs += s & ShowBackgroundFrame.ToString
            rs += s & ShowInteriorFill.ToString : rs += s & BackgroundFrame.ToSettingString
            rs += s & BackgroundFill.Serialize : rs += s & BackgroundTransparency.ToString
            rs += s & InteriorTransparency.ToString : rs += s & InteriorFill.Serialize
            rs += s & NumPolys.ToString : rs += s & NumConfLimits.ToString
            rs += s & NumSplines.ToString : rs += s & SmoothSize.ToString
            rs += s & XMin.ToString : rs += s & XMax.ToString
            rs += s & YMin.ToString : rs += s & YMax.ToString
            rs += s & ZMin.ToString : rs += s & ZMax.ToString
            rs += s & XAxisSet.ToString : rs += s & YAxisSet.ToString
            rs += s & ZAxisSet.ToString : rs += s & iGridLine1(ConstantTable2.ConstantHashValue(1)).ToString
            rs += s & iGridLine2(ConstantTable2.ConstantHashValue(1)).ToString : rs += s & iGridLine1(ConstantTable2.ConstantHashValue(0)).ToString
            rs += s & iGridLine2(ConstantTable2.ConstantHashValue(0)).ToString : rs += s & NumGroups.ToString
            rs += s & NumGroupVars.ToString : rs += s & MaxGroupVars.ToString

            ' Writes the same index range that LoadFromString reads back, one field per group
            ' variable.
            For i As Integer = ConstantTable2.ConstantHashValue(1) To NumGroupVars Step ConstantTable2.ConstantHashValue(1)
                rs += s & GroupVars(i).ToString
            Next
            rs += s & DataLabelVar.ToString
            rs += s & RadiusVar.ToString
            rs += s & RadiusPctMin.ToString
            rs += s & RadiusPctMax.ToString
            rs += s & Xadd.ToString
            rs += s & Yadd.ToString
            rs += s & Xpower.ToString
            rs += s & Ypower.ToString
            rs += s & Xprobscale.ToString
            rs += s & Yprobscale.ToString
            rs += s & YProbshape.ToString
            rs += s & XProbShape.ToString
            Return rs
        End Function
        ''' <summary>
        ''' Sizes Margin and the two grid arrays from the constant table and erases their values.
        ''' </summary>
        Friend Sub AllocateArrays()

            ReDim Margin(ConstantTable2.ConstantHashValue(7) - 1)
            ReDim iGridLine1(ConstantTable2.ConstantHashValue(2) - 1)
            ReDim iGridLine2(ConstantTable2.ConstantHashValue(2) - 1)
        End Sub
        ''' <summary>
        ''' Sizes LogScale and maps the axes from Orientation. Orientation 0 puts X on index
        ''' ConstantHashValue(0) and Y on ConstantHashValue(1), and the ConstantHashValue(1) case
        ''' swaps them. Any other orientation leaves both indexes unchanged.
        ''' </summary>
        Friend Sub InitAxisIndices()
            ReDim LogScale(ConstantTable2.ConstantHashValue(2) - 1)
            Select Case Orientation
                Case 0 : AxisIndexX = ConstantTable2.ConstantHashValue(0) : AxisIndexY = ConstantTable2.ConstantHashValue(1)
                Case ConstantTable2.ConstantHashValue(1) : AxisIndexX = ConstantTable2.ConstantHashValue(1) : AxisIndexY = ConstantTable2.ConstantHashValue(0)
            End Select
        End Sub


        ' Also read and written by the settings forms and the plot routines under these names.
        Dim BorderBottom As Integer
        Dim BorderLeft As Integer
        Dim BorderRight As Integer
        Dim N As Integer
        Dim Xlogscale As Integer
        Dim Ylogscale As Integer
        Dim Zlogscale As Integer
        Dim BorderTop As Integer
        Dim GraphSizeHeight As Integer
        Dim GraphSizeWidth As Integer
        Dim Line1Vert As Integer
        Dim Line2Vert As Integer
        Dim Line1Hort As Integer
        Dim Line2Hort As Integer
    End Structure

    <Serializable()> Public Structure PlotPointSet
        Public NumObservs As Integer
        Public S() As GroupRankPoints
        Public CurrentGroup As Integer
    End Structure

    ''' <summary>
    ''' One group's pass over its points in X order: Counter counts the group's points seen so far;
    ''' Min, MinX and Max hold the target ranks (a rounded and a raised rank each, from
    ''' MathHelpers.ComputeRoundedBounds); Min2, MinX2, Max2, MinY2, MaxX2 and MaxY2 hold the
    ''' points found at those ranks.
    ''' </summary>
    <Serializable()> Public Structure GroupRankPoints
        Public Counter As Integer
        Public Min, MinX, Max As RankPair
        Public Min2, MinX2, Max2, MinY2, MaxX2, MaxY2 As PointXY
    End Structure

    <Serializable()> Public Structure RankPair
        Public X, Y As Integer
    End Structure

    <Serializable()> Public Structure PointXY
        Public X, Y As Double
    End Structure

    <Serializable()> Public Structure PointVectorType
        Public PT() As Point
    End Structure

    ''' <summary>
    ''' Holds the reference values of one axis: labels, number format, range and hold texts, the
    ''' major and minor reference settings as entered (the In fields, lists and types) and as
    ''' computed (counts, units, RefValue, RefLab, MinorValue). LoadSettings and SaveSettings carry
    ''' the entered settings and the reference pairs with FieldSeparator.
    ''' </summary>
    <Serializable()> Public Structure RefStructure
        Implements ICloneable

        ''' <summary>
        ''' Marked Serializable, so runtime serialization writes every field, including the arrays.
        ''' The nested structure types must be serializable as well. As with PlotDataType,
        ''' assigning this structure shares its arrays between the two copies.
        ''' </summary>
        Dim Version As Integer
        Dim Active As Integer
        Dim Characters As Integer
        Dim DataMax As Double
        Dim DataMin As Double
        Dim DataMaxNice As Double
        Dim DataMinNice As Double
        Dim Decimals As Integer
        Dim DecimalsIn As Integer
        Dim Format As NumberFormatStructure
        Dim ExtendMinorTicks As Integer
        Dim Label As TextLineStructure
        Dim MaxLine As Double
        Dim MaxLineStr As String
        Dim MaxHold As String
        Dim MaxPlot As Double
        Dim Maximum As Double
        Dim MaxRefPt As Double
        Dim MaxRefPtStr As String
        Dim MinLine As Double
        Dim MinLineStr As String
        Dim MinHold As String
        ''' <summary>
        ''' Holds the minor divisions in slots 1 to NumMinorValues, as the minor builders in
        ''' ChartHelpers leave it.
        ''' </summary>
        Dim MinorValue() As Double
        Dim MinPlot As Double
        Dim Minimum As Double
        Dim MinRefPt As Double
        Dim MinRefPtStr As String
        ''' <summary>
        ''' The number of major references. ChartHelpers.BuildAutoMajorReferences sets it together
        ''' with NumRefs, and BuildLinearMinorDivisions needs at least two to split anything.
        ''' </summary>
        Dim MajorCount As Integer
        Dim MajorCountIn As Integer
        Dim MajorUnit As Double
        Dim MajorUnitIn As Double
        Dim MajorUnitType As Integer
        ''' <summary>
        ''' A value of 0 selects the automatic major references that
        ''' ChartHelpers.BuildAutoMajorReferences builds from the major increment.
        ''' </summary>
        Dim MajorType As Integer
        Dim MajorList As String
        ''' <summary>
        ''' The number of parts each major gap is split into on a linear axis; only values above 1
        ''' give minor divisions there. On a log axis BuildLogMinorDivisions overwrites it with the
        ''' number of minor values it found.
        ''' </summary>
        Dim MinorCount As Integer
        Dim MinorCountIn As Integer
        Dim MinorType As Integer
        Dim MinorList As String
        ''' <summary>
        ''' A count stored as a Double. The builders assign it from a List count.
        ''' </summary>
        Dim NumMinorValues As Double

        Dim NumRefs As Integer
        Dim Position As Integer
        Dim RefLab() As String
        ''' <summary>
        ''' RefValue and RefLab hold their references in slots 1 to NumRefs, both in the builders
        ''' and in LoadSettings. Slot 0 is allocated but not filled by them.
        ''' </summary>
        Dim RefValue() As Double
        Dim LabHeight As Single
        Dim LabWidth As Single
        Dim Rotation As Single
        Dim Type As Integer
        Dim NMajor As Integer
        Dim NMinor As Integer
        Dim XMajor() As Double
        Dim XMinor() As Double

        ''' <summary>
        ''' Copies every field. Arrays are copied with Array.Clone when present, and Format and
        ''' Label go through their own Clone, so the copy's arrays are separate.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone

            Dim S As New RefStructure

            S.Version = Version
            S.Active = Active


            S.Characters = Characters
            S.DataMax = DataMax
            S.DataMin = DataMin
            S.DataMaxNice = DataMaxNice
            S.DataMinNice = DataMinNice
            S.Decimals = Decimals
            S.DecimalsIn = DecimalsIn
            S.Format = CType(Format.Clone, NumberFormatStructure)
            S.ExtendMinorTicks = ExtendMinorTicks
            S.Label = CType(Label.Clone, TextLineStructure)
            S.MaxLine = MaxLine
            S.MaxLineStr = MaxLineStr
            S.MaxHold = MaxHold
            S.MaxPlot = MaxPlot
            S.Maximum = Maximum
            S.MaxRefPt = MaxRefPt
            S.MaxRefPtStr = MaxRefPtStr
            S.MinLine = MinLine
            S.MinLineStr = MinLineStr
            S.MinHold = MinHold
            If MinorValue IsNot Nothing Then
                S.MinorValue = DirectCast(MinorValue.Clone, Double())
            End If
            S.MinPlot = MinPlot
            S.Minimum = Minimum
            S.MinRefPt = MinRefPt
            S.MinRefPtStr = MinRefPtStr
            S.MajorCount = MajorCount
            S.MajorCountIn = MajorCountIn
            S.MajorUnit = MajorUnit
            S.MajorUnitIn = MajorUnitIn
            S.MajorUnitType = MajorUnitType
            S.MajorType = MajorType
            S.MajorList = MajorList
            S.MinorCount = MinorCount
            S.MinorCountIn = MinorCountIn
            S.MinorType = MinorType
            S.MinorList = MinorList
            S.NumMinorValues = NumMinorValues
            S.NumRefs = NumRefs
            S.Position = Position
            If RefLab IsNot Nothing Then
                S.RefLab = DirectCast(RefLab.Clone, String())
            End If
            If RefValue IsNot Nothing Then
                S.RefValue = DirectCast(RefValue.Clone, Double())
            End If

            S.LabHeight = LabHeight
            S.LabWidth = LabWidth
            S.Rotation = Rotation
            S.Type = Type
            S.NMajor = NMajor
            S.NMinor = NMinor
            If XMajor IsNot Nothing Then
                S.XMajor = DirectCast(XMajor.Clone, Double())
            End If
            If XMinor IsNot Nothing Then
                S.XMinor = DirectCast(XMinor.Clone, Double())
            End If

            Return S
        End Function

        ''' <summary>
        ''' Splits S on FieldSeparator, with V starting as a tab as a placeholder. At 121 or fewer
        ''' items the defaults apply: four references valued 1 to 4 with empty labels. Otherwise 26
        ''' fixed fields and NumRefs are read from V(1), followed by one value and one label per
        ''' reference into slots 1 to NumRefs.
        ''' </summary>
        Friend Sub LoadSettings(ByVal S As String)
            Dim I, N As Integer
            Dim V() As String = {vbTab}
            If DelimitedTextParser.ParseString(S, GlobalState.FieldSeparator, V) <= 121 Then
                Version = 0
                Active = 0
                Characters = 24
                DecimalsIn = 0
                Format.LoadFormat("")
                ExtendMinorTicks = 1
                Label.LoadFromString("")
                MaxHold = ""
                MaxLineStr = ""
                MaxRefPtStr = ""
                Maximum = 0
                MinHold = ""
                MinLineStr = ""
                MinRefPtStr = ""
                Minimum = 5
                MajorCountIn = 2
                MajorUnitIn = 5
                MajorUnitType = 1
                MajorList = ""
                MajorType = 0
                MinorCountIn = 2
                MinorList = ""
                MinorType = 0
                Position = 0
                Rotation = 15
                Type = 0
                NumRefs = 4
                ' The arrays get NumRefs + 1 slots, and slot 0 is left unset.
                ReDim RefValue(NumRefs)
                ReDim RefLab(NumRefs)
                For I = 1 To NumRefs
                    RefValue(I) = I
                    RefLab(I) = ""
                Next
            Else
                N = 0
                N = N + 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                Characters = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                DecimalsIn = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                Format.LoadFormat(V(N))
                N = N + 1
                ExtendMinorTicks = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                Label.LoadFromString(V(N))
                N = N + 1
                MaxHold = V(N)
                N = N + 1
                MaxLineStr = V(N)
                N = N + 1
                MaxRefPtStr = V(N)
                N = N + 1
                Maximum = ShapeDataIo.ParseNumericOrDefault(V(N))
                N = N + 1
                MinHold = V(N)
                N = N + 1
                MinLineStr = V(N)
                N = N + 1
                MinRefPtStr = V(N)
                N = N + 1
                Minimum = ShapeDataIo.ParseNumericOrDefault(V(N))
                N = N + 1
                MajorCountIn = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                MajorList = V(N)
                N = N + 1
                MajorUnitIn = ShapeDataIo.ParseNumericOrDefault(V(N))
                N = N + 1
                MajorUnitType = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                MajorType = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                MinorCountIn = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                MinorList = V(N)
                N = N + 1
                MinorType = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                Position = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                ' Rotation and the reference values use CSng and CDbl directly instead of
                ' ParseNumericOrDefault, so a field that is not a number raises
                ' InvalidCastException.
                Rotation = CSng(V(N))
                N = N + 1
                Type = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                N = N + 1
                NumRefs = CInt(ShapeDataIo.ParseNumericOrDefault(V(N)))
                ' The arrays are resized from the NumRefs just read. A count of -1 gives empty
                ' arrays, and any lower count makes ReDim throw.
                ReDim RefValue(NumRefs)
                ReDim RefLab(NumRefs)
                For I = 1 To NumRefs
                    N = N + 1
                    RefValue(I) = CDbl(V(N))
                    N = N + 1
                    RefLab(I) = V(N)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Writes the 26 fixed fields and NumRefs, then value and label pairs for slots 0 to
        ''' NumRefs, with FieldSeparator. The values go through CStr, which formats them in the
        ''' current culture.
        ''' </summary>
        Friend Function SaveSettings() As String
            Dim S As String
            Dim A As String
            Dim I, N As Integer


            S = Version.ToString
            A = GlobalState.FieldSeparator
            S = S & A & Active.ToString
            S = S & A & Characters.ToString
            S = S & A & DecimalsIn.ToString
            S = S & A & Format.SaveFormat
            S = S & A & ExtendMinorTicks.ToString
            S = S & A & Label.ToDelimitedString
            S = S & A & MaxHold
            S = S & A & MaxLineStr
            S = S & A & MaxRefPtStr
            S = S & A & Maximum.ToString
            S = S & A & MinHold
            S = S & A & MinLineStr
            S = S & A & MinRefPtStr
            S = S & A & Minimum.ToString
            S = S & A & MajorCountIn.ToString
            S = S & A & MajorList
            S = S & A & MajorUnitIn.ToString
            S = S & A & MajorUnitType.ToString
            S = S & A & MajorType.ToString
            S = S & A & MinorCountIn.ToString
            S = S & A & MinorList
            S = S & A & MinorType.ToString
            S = S & A & Position.ToString
            S = S & A & Rotation.ToString
            S = S & A & Type.ToString
            S = S & A & NumRefs.ToString
            N = NumRefs
            For I = 0 To N
                S = S & A & CStr(RefValue(I))
                S = S & A & RefLab(I)
            Next
            Return S

        End Function
    End Structure

    <Serializable()> Public Structure ScatterPlotInType
        Public SPL As SpInParmsType
        ''' <summary>The plot's settings text, edited by the scatter window and handed back.</summary>
        Public InString As String
        ''' <summary>The points of the plot.</summary>
        Public XYData() As PlotArrayType
    End Structure

    ''' <summary>
    ''' Holds all settings of one scatter plot: four axes, the meta layout, legend, symbols, plot
    ''' data, titles, the data ticks, bars and lines per side, the border plots per side, the chart
    ''' lines and the data limits. It has no routines of its own. Assigning it copies the nested
    ''' structures but shares every array inside them, so an independent copy needs each member's
    ''' Clone.
    ''' </summary>
    <Serializable()> Public Structure ScatterPlotType
        Public AxisLeft As AxisParmsType
        Public AxisTop As AxisParmsType
        Public Meta As MetaType
        Public Legend As LegendType
        Public Symbols As SymbolGroupsStructure
        Public AxisRight As AxisParmsType
        Public AxisBottom As AxisParmsType
        Public PD As PlotDataType
        Public Sun As SunFlowerStructure
        Public Labs As TitlesStructure
        Public RegLine As LineType
        Public ConnLine As LineType
        Public DataTickLeft As TickmarkStructure
        Public DataTickRight As TickmarkStructure
        Public DataTickTop As TickmarkStructure
        Public DataTickBottom As TickmarkStructure
        Public ResidLine As LineType
        Public ExtraSymbols As SymbolGroupsStructure
        Public NumLines As Integer
        Public NumOrder As Integer
        Public DataBarLeft As BarType
        Public DataBarRight As BarType
        Public DataBarTop As BarType
        Public DataBarBottom As BarType
        Public DataLineLeft As LineType
        Public DataLineRight As LineType
        Public DataLineTop As LineType
        Public DataLineBottom As LineType
        Public BorderOrderHort() As Integer
        Public BorderOrderVert() As Integer
        Public Poly As LineType
        Public MeanLineHort As LineType
        Public MeanLineVert As LineType
        Public Lowess As LineType
        Public MedSmooth As LineType
        Public Spline As LineType
        Public BorderBoxHort As BorderBoxPlotType
        Public BorderBoxVert As BorderBoxPlotType
        Public BorderDotHort As BorderDotPlotType
        Public BorderDotVert As BorderDotPlotType
        Public BorderDTraceHort As BorderDTraceType
        Public BorderDTraceVert As BorderDTraceType
        Public BorderHistoHort As BorderHistoType
        Public BorderHistoVert As BorderHistoType
        Public Order() As Integer
        Public CLInd As LineType
        Public CLMean As LineType
        Public Line() As ActiveLineStructure
        Public Ex As DataLimitsType
        Public Version As Integer
        Public NumItems As Integer
        Public NumSyms As Integer
        Public NumSymRefs As Integer
        Public Line1Hort As Line1Type
        Public Line1Vert As Line1Type
        Public Line2Hort As Line1Type
        Public Line2Vert As Line1Type
        Public Xfactor As Double
        Public Yfactor As Double
        Public ExtraLines() As LineType
    End Structure

    ''' <summary>
    ''' Holds the processing settings of a scatter plot: model and fit options, grouping variables
    ''' and their names, labels, row counts, scale flags and error input types.
    ''' </summary>
    <Serializable()> Public Structure SpInParmsType
        Implements ICloneable

        Public Agr As AgreementType
        Public Alpha As Double 'Alpha level
        Public CF As CFitType 'Curvilinear fitting information
        Public CG() As CFGroupType
        Public CurveFitFlag As Integer
        Public DataLabelVar As Integer 'Data for plotting text
        Public Deming As DemingRegType
        Public DontChangeModel As Integer 'Flag that is set when group variables must remain the same
        Public PPP As ProbPlotParmsType 'Stores graphic settings for probability plot
        Public EditInteractive As Integer
        Public Formtype As Integer 'What kind of spreadsheet form should be used
        Public GraphicsInitType As Integer 'a boolean flag for initialization of graphics
        Public GroupName() As String 'Name for each by group variable
        Public GroupVars() As Integer 'Store variables used for grouping
        Public Grp1Name(), Grp2Name(), Grp3Name(), Grp4Name() As String
        Public GSParms As SPL_GSType
        Public IndPlots As Integer 'FALSE for a grid of plots, TRUE for individual plots for each group
        Public Labels As LabelSubstitutesType2 'Used for substituting text in the graphs
        Public LegendFactorNo As Integer 'What factor does the legend refer to
        Public MaxGroupVars As Integer 'Maximum number of grouping variables
        Public MaxRows As Integer
        Public MetaFileName As String
        Public M As MRType2
        Public NoInt As Integer 'Boolean indicating whether or not to allow the intercept
        Public NumFactors As Integer 'Number of grouping variables for by groups
        Public NumGroups As Integer 'Number of groups to display
        Public NumGroupVars As Integer 'Number of grouping variables
        Public NumRows As Integer 'Number of rows
        Public NumGrp1s, NumGrp2s, NumGrp3s, NumGrp4s As Integer
        Public NumLevels() As Integer 'Number of levels/factor
        Public Overlay As Integer 'Are plots overlayed?
        Public OutMsg As String
        Public PlotSubType As Integer
        Public RadiusVar As Integer 'Radius for plotting (controls bubble size)
        Public ShowAlpha As Integer 'Flag to alter display settings for confidence intervals
        Public ShowNoInt As Integer 'Flag to choose between various models for regression
        Public ShowRadiusPct As Integer 'Indicates with the radius variable should be shown
        Public ValueLabels As Integer
        Public VariableLabels As Integer 'Indicates with variable names should be used in labels
        Public XGridValues As String 'Grid Values for the X axis
        Public XUseScale As Integer
        Public XAxisScale As Integer 'Boolean flag for when the X/Y axes use scales
        Public YAxisScale As Integer
        Public YUseScale As Integer
        Public ZMin As Double
        Public ZMax As Double
        Public ProcDataInputType As Integer 'Type of data being input, in, cc, delta
        Public YErrorInputType As Integer 'Type of error in y: Absolute, Relative, Percent Change, ppm
        Public XErrorInputType As Integer 'Type of error in x: Absolute, Relative, Percent Change, ppm
        Public OverrideLinReg As Integer

        ''' <summary>
        ''' Copies every field declared before NumSubGroups. Nested settings go through their own
        ''' Clone, CG entries are copied one by one, and the other arrays are copied with
        ''' Array.Clone, so the copy's arrays held here are separate. NumSubGroups is not copied.
        ''' </summary>
        Friend Function Clone() As Object
            ' Make a new instance of our structure.
            Dim tClone As New SpInParmsType
            Dim i As Integer

            With tClone
                .Agr = CType(Agr.Clone, AgreementType)
                .Alpha = Alpha
                .CF = CType(CF.Clone, CFitType)
                If CG IsNot Nothing Then
                    ReDim .CG(CG.GetUpperBound(0))
                    For i = 0 To CG.GetUpperBound(0)
                        .CG(i) = CType(CG(i).Clone, CFGroupType)
                    Next i
                End If
                .CurveFitFlag = CurveFitFlag
                .DataLabelVar = DataLabelVar
                .Deming = CType(Deming.Clone, DemingRegType)
                .PPP = CType(PPP.Clone, ProbPlotParmsType)
                .DontChangeModel = DontChangeModel
                .EditInteractive = EditInteractive
                .Formtype = Formtype
                .GraphicsInitType = GraphicsInitType
                If GroupName IsNot Nothing Then .GroupName = CType(GroupName.Clone, String())
                If GroupVars IsNot Nothing Then .GroupVars = CType(GroupVars.Clone, Integer())
                If Grp1Name IsNot Nothing Then .Grp1Name = CType(Grp1Name.Clone, String())
                If Grp2Name IsNot Nothing Then .Grp2Name = CType(Grp2Name.Clone, String())
                If Grp3Name IsNot Nothing Then .Grp3Name = CType(Grp3Name.Clone, String())
                If Grp4Name IsNot Nothing Then .Grp4Name = CType(Grp4Name.Clone, String())
                .GSParms = CType(GSParms.Clone, SPL_GSType)
                .IndPlots = IndPlots
                .LegendFactorNo = LegendFactorNo
                .Labels = CType(Labels.Clone, LabelSubstitutesType2)
                .MaxGroupVars = MaxGroupVars

                .MaxRows = MaxRows
                .MetaFileName = MetaFileName
                .M = CType(M.Clone, MRType2)
                .NumGrp4s = NumGrp4s
                .NoInt = NoInt
                If NumLevels IsNot Nothing Then .NumLevels = CType(NumLevels.Clone, Integer())
                .NumGrp2s = NumGrp2s
                .NumGroupVars = NumGroupVars
                .NumRows = NumRows
                .NumGroups = NumGroups
                .NumGrp1s = NumGrp1s
                .NumFactors = NumFactors
                .NumGrp3s = NumGrp3s
                .Overlay = Overlay
                .ZMax = ZMax
                .ValueLabels = ValueLabels
                .OverrideLinReg = OverrideLinReg
                .XErrorInputType = XErrorInputType
                .YUseScale = YUseScale
                .ShowAlpha = ShowAlpha
                .ProcDataInputType = ProcDataInputType
                .XUseScale = XUseScale
                .RadiusVar = RadiusVar
                .OutMsg = OutMsg
                .PlotSubType = PlotSubType
                .YAxisScale = YAxisScale
                .ZMin = ZMin
                .ShowNoInt = ShowNoInt
                .YErrorInputType = YErrorInputType
                .XAxisScale = XAxisScale
                .ShowRadiusPct = ShowRadiusPct
                .XGridValues = XGridValues
                .VariableLabels = VariableLabels
            End With

            Return tClone
        End Function

        ''' <summary>
        ''' The ICloneable entry point forwards to the Friend Clone.
        ''' </summary>
        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return Clone()
        End Function

        ' Also read and written by the settings forms and the plot routines under these names.
        Dim NumSubGroups As Integer
    End Structure

    ''' <summary>
    ''' Holds sunflower settings: line groups and add-ends, the maximum petal count and the bin
    ''' counts per axis. These are plain fields.
    ''' </summary>
    <Serializable()> Public Structure SunFlowerStructure
        Public Version As Integer
        Public Active As Integer
        Public Line As LineGroupsStructure
        Public LineAddEnds As LineAddEndsType
        Public MaxPetals As Integer
        Public NumXBins As Integer
        Public NumYBins As Integer
        Public NumZBins As Integer
    End Structure

    ''' <summary>
    ''' Holds a symbol kind: brush, pen, font number, radius, text, type and fill. Parse and
    ''' Serialize carry eight fields with SymTypeDelimiter. PN and Brsh, declared after them, are
    ''' outside that set.
    ''' </summary>
    <Serializable()> Public Structure SymType
        Implements ICloneable

        Public Version As Integer
        Public Brush2 As BrushType
        Public Pen3 As PenType
        Public Fontnum As Integer
        Public Radius As Integer
        Public Text As String
        Public [Type] As Integer
        Public Fill As FillStructure
        #Region "CODE SECTION 8"

        ''' <summary>
        ''' Copies the values, with the brush, pen and fill going through their own Clone. PN and
        ''' Brsh are not copied.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Sy As New SymType

            Sy.Version = Version
            Sy.Brush2 = CType(Brush2.Clone, BrushType)
            Sy.Pen3 = CType(Pen3.Clone, PenType)
            Sy.Type = [Type]
            Sy.Text = Text
            Sy.Radius = Radius
            Sy.Fontnum = Fontnum
            Sy.Fill = CType(Fill.Clone, FillStructure)
            Return Sy
        End Function

        ''' <summary>
        ''' When parse reports more than ConstantHashValue(6) items, the eight fields are read from
        ''' parts(1). Otherwise the numbers are zeroed, and the brush, pen, fill and Text all take
        ''' the same StringTable entry.
        ''' </summary>
        Friend Sub Parse(ByVal s As String)
            Dim separator As String = GlobalState.SymTypeDelimiter
            Dim defaults(0) As String : defaults(0) = StringTable.GetString(1349516)
            Dim parts() As String = defaults
            Dim index As Integer

            If DelimitedTextParser.parse(s, separator, parts) > ConstantTable2.ConstantHashValue(6) Then
                index = 0
                index += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Brush2.Parse(parts(index))
                index += 1
                Pen3.ParseSettings(parts(index))
                index += 1
                Fontnum = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Radius = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Text = parts(index)
                index += 1
                [Type] = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Fill.rbu(parts(index))
            Else
                Version = 0
                Brush2.Parse(StringTable.GetString(1349625))
                Pen3.ParseSettings(StringTable.GetString(1349625))
                Fontnum = 0
                Radius = 0
                Text = StringTable.GetString(1349625)
                [Type] = 0
                Fill.rbu(StringTable.GetString(1349625))
            End If
        End Sub

        ''' <summary>
        ''' Writes the eight fields in Parse's order. The brush, pen and fill texts must not contain
        ''' SymTypeDelimiter.
        ''' </summary>
        Friend Function Serialize() As String
            Dim separator As String = GlobalState.SymTypeDelimiter
            Return Version.ToString & separator & Brush2.Serialize & separator & Pen3.ToSerializedString & separator & Fontnum.ToString & separator & Radius.ToString & separator & Text & separator & [Type].ToString & separator & Fill.Serialize
        End Function
        #End Region


        ' Also read and written by the settings forms and the plot routines under these names.
        Dim PN As PenType
        Dim Brsh As BrushType
    End Structure

    ''' <summary>
    ''' Holds the symbols per group: Group(0 to NumGroups) with one Value text each, and reference
    ''' symbols Ref(1 to NumRefs), each with an active flag and X and Y location texts, plus show,
    ''' format source and radius percent settings. ParseSymbolGroupsText and FormatSymbolGroupsText
    ''' carry them with SymbolGroupsDelimiter.
    ''' </summary>
    <Serializable()> Public Structure SymbolGroupsStructure
        Implements ICloneable

        Dim Version As Integer
        Dim FormatSource As Integer
        Dim Group() As SymbolStructure
        Dim Grp As Integer
        Dim RadiusPctMin As Integer
        Dim RadiusPctMax As Integer
        Dim NumGroups As Integer
        Dim NumRefs As Integer
        Dim Ref() As SymbolRefStructure2
        Dim ShowSymbols As Integer
        Dim ShowRadiusPct As Integer
        Dim Value() As String

        ''' <summary>
        ''' Copies the values and clones each Group and Ref entry and the Value array, so the copy
        ''' shares no array with the original.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Temp As New SymbolGroupsStructure
            With Temp
                .Version = Version
                .FormatSource = FormatSource
                If Group Is Nothing = False Then
                    Dim S As Integer = Group.GetUpperBound(0)
                    .Group = New SymbolStructure(S) {}
                    Dim D As Integer
                    For D = 0 To S
                        .Group(D) = CType(Group(D).Clone, SymbolStructure)
                    Next D
                End If
                .Grp = Grp
                .RadiusPctMin = RadiusPctMin
                .RadiusPctMax = RadiusPctMax
                .NumGroups = NumGroups
                .NumRefs = NumRefs
                If Ref Is Nothing = False Then
                    Dim S As Integer = Ref.GetUpperBound(0)
                    .Ref = New SymbolRefStructure2(S) {}
                    Dim D As Integer
                    For D = 0 To S
                        .Ref(D) = CType(Ref(D).Clone, SymbolRefStructure2)
                    Next D
                End If
                .ShowSymbols = ShowSymbols
                .ShowRadiusPct = ShowRadiusPct
                If Value Is Nothing = False Then
                    .Value = CType(Value.Clone, String())
                End If
            End With
            Return Temp
        End Function

        ''' <summary>
        ''' Sets the show flag and format source and resets the Grp field to 0; the parameter of the
        ''' same name hides it, hence Me. Grp 1 gives two symbol groups, 0 and 1.
        ''' ConstantHashValue(149) gives DefaultSymbolGroupCount + 1 groups and sets RadiusPctMax.
        ''' Any other value keeps the current NumGroups. Ref slots 1 to NumRefs are cleared, and
        ''' slot 0 is allocated but not set.
        ''' </summary>
        Friend Sub SetAllValues(ByVal ShowSymb As Integer, ByVal Grp As Integer, ByVal FormSour As Integer, ByVal NumRefs As Integer, ByVal Colr As System.Drawing.Color, ByVal Wid As Single, ByVal DefSymb As Integer, ByVal RadPctMin As Integer, ByVal RadPctMax As Integer)
            Dim I As Integer
            Version = 0

            Me.Grp = 0
            FormatSource = FormSour
            ShowSymbols = ShowSymb
            RadiusPctMin = ConstantTable2.ConstantHashValue(141)
            Select Case Grp
                Case 1
                    NumGroups = 1
                Case ConstantTable2.ConstantHashValue(149)
                    RadiusPctMax = ConstantTable2.ConstantHashValue(309)
                    NumGroups = GlobalState.DefaultSymbolGroupCount
            End Select

            Me.NumRefs = NumRefs
            ReDim Group(NumGroups)
            ReDim Value(NumGroups)
            ReDim Ref(Me.NumRefs)
            Dim S As Integer = NumGroups
            For I = 0 To S
                Value(I) = ""
                ' GlobalState.DefaultGroupSymbols.Symbols needs at least NumGroups + 1 entries. Each one is
                ' cloned so that later edits do not reach the shared symbols.
                Group(I) = CType(GlobalState.DefaultGroupSymbols.Symbols(I).Clone, SymbolStructure)
            Next I
            If Me.NumRefs > 0 Then
                S = Me.NumRefs
                For I = 1 To S
                    Ref(I).Active = 0
                    Ref(I).LocationX = ""
                    Ref(I).LocationY = ""
                Next I
            End If
        End Sub

        ''' <summary>
        ''' Checks the counts before using them. The header sits at Bsid(1) to Bsid(3) (version,
        ''' NumGroups, NumRefs), followed by NumGroups + 1 symbols, NumGroups + 1 values, three
        ''' items per reference and four trailing fields, ending at index 2·NumGroups + 3·NumRefs +
        ''' 9. One group and two references end at 2 + 6 + 9 = 17, so Bsid must reach index 17. A
        ''' record that fails gets two default groups and one empty reference.
        ''' </summary>
        Friend Sub ParseSymbolGroupsText(ByVal Sin As String)
            Dim Bsid() As String = {StringTable.GetString(1349865)}
            Dim D, K As Integer
            Dim S As Integer
            Dim N As Integer = DelimitedTextParser.parse(Sin, GlobalState.SymbolGroupsDelimiter, Bsid)
            Dim Fits As Boolean = False
            If N > 3 AndAlso Bsid.GetUpperBound(0) >= 3 Then
                Dim NG As Integer = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(2)))
                Dim NR As Integer = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(3)))
                ' The 2L makes the sum a Long, so huge counts cannot overflow. A negative NR
                ' counts as no references, and counts below -1 fail.
                Fits = NG >= -1 AndAlso NR >= -1 AndAlso 2L * NG + 3L * Math.Max(NR, 0) + 9 <= Bsid.GetUpperBound(0)
            End If
            If Not Fits Then
                Version = 0
                NumGroups = 1
                NumRefs = 1
                ShowSymbols = 1
                RadiusPctMax = ConstantTable2.ConstantHashValue(309)
                RadiusPctMin = ConstantTable2.ConstantHashValue(141)
                FormatSource = 2
                ReDim Group(NumGroups)
                ReDim Value(NumGroups)
                ReDim Ref(NumRefs)
                S = NumGroups
                For D = 0 To S
                    Group(D).ParseSymbol(StringTable.GetString(1349858))
                Next D
                For D = 0 To NumGroups
                    Value(D) = ""
                Next D
                For D = 1 To NumRefs
                    Ref(D).Active = 0
                    Ref(D).LocationX = ""
                    Ref(D).LocationY = ""
                Next D
                Exit Sub
            End If

            ' K is raised before each read: the header, symbols, values, references and trailing
            ' fields follow in the writer's order.
            K = 0
            K = K + 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            K = K + 1
            NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            K = K + 1
            NumRefs = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            ReDim Group(NumGroups)
            ReDim Value(NumGroups)
            S = NumGroups
            For D = 0 To S
                K = K + 1
                Group(D).ParseSymbol(Bsid(K))
            Next D
            For D = 0 To NumGroups
                K = K + 1
                Value(D) = Bsid(K)
            Next D
            ReDim Ref(NumRefs)
            For D = 1 To NumRefs
                K = K + 1
                Ref(D).Active = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
                K = K + 1
                Ref(D).LocationX = Bsid(K)
                K = K + 1
                Ref(D).LocationY = Bsid(K)
            Next D
            K = K + 1
            ShowSymbols = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            K = K + 1
            FormatSource = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            K = K + 1
            RadiusPctMax = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            K = K + 1
            RadiusPctMin = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))

        End Sub

        ''' <summary>
        ''' NumGroups is recomputed from the length of Group before writing, so the stored field
        ''' changes as a side effect and the written count always matches the symbols written. Value
        ''' must hold as many entries, and Ref at least NumRefs + 1.
        ''' </summary>
        Friend Function FormatSymbolGroupsText() As String
            Dim S As String = GlobalState.SymbolGroupsDelimiter
            Dim Temp As String = Version.ToString
            Dim D As Integer
            NumGroups = Group.Count() - 1
            Temp = Temp & S & NumGroups.ToString
            Temp = Temp & S & NumRefs.ToString
            Dim O As Integer = NumGroups
            For D = 0 To O
                Temp = Temp & S & Group(D).SerializeSymbol
            Next D
            For D = 0 To NumGroups
                Temp = Temp & S & Value(D)
            Next D
            For D = 1 To NumRefs
                Temp = Temp & S & Ref(D).Active.ToString
                Temp = Temp & S & Ref(D).LocationX
                Temp = Temp & S & Ref(D).LocationY
            Next D
            Temp = Temp & S & ShowSymbols.ToString
            Temp = Temp & S & FormatSource.ToString
            Temp = Temp & S & RadiusPctMax.ToString
            Temp = Temp & S & RadiusPctMin.ToString
            Return Temp
        End Function
    End Structure

    ''' <summary>
    ''' Holds one plot symbol: border colour, width and transparency, fill and its transparency,
    ''' font size, percent size, radius, shape and text. ParseSymbol and SerializeSymbol carry 16
    ''' fields with SymbolDelimiter, and records with fewer trailing fields can still be read.
    ''' </summary>
    <Serializable()> Public Structure SymbolStructure
        Implements ICloneable

        Public Version As Integer

        Public BorderColor As System.Drawing.Color
        Public BorderColorTransparency As Integer
        Public BorderWidth As Single

        Public Fill As FillStructure
        Public FillTransparency As Integer

        Public FontSize As Decimal
        Public PcntSize As Single
        Public Radius As Single

        Public Shape As ShapeStructure2
        Public Text As String

        ''' <summary>
        ''' Styles the symbol from a shape number and an ARGB colour, with the border colour set to
        ''' clr in both cases. Shape ConstantHashValue(3492) becomes shape ConstantHashValue(161)
        ''' with a pattern fill from clr to opaque white (-1) and a fixed border width. Any other
        ''' shape is kept with a solid fill of clr and a border width chosen by
        ''' GlobalState.SymbolBorderFlag.
        ''' </summary>
        Friend Sub ApplyStyle(ByVal sym As Integer, ByVal clr As Integer)
        	Me.Version = ConstantTable2.ConstantHashValue(0)
        	Me.BorderColor = System.Drawing.Color.FromArgb(clr)
        	Me.BorderColorTransparency = ConstantTable2.ConstantHashValue(0)
        	Me.FontSize = ConstantTable2.ConstantHashValue(4)
        	Me.FillTransparency = ConstantTable2.ConstantHashValue(0)
        	Me.Radius = GlobalState.SymbolRadius
        	Me.Shape.Text = ""
        	Me.Shape.FontName = StringTable.GetText(1344386)

        	If sym = ConstantTable2.ConstantHashValue(3492) Then
        		Me.PcntSize = ConstantTable2.SingleValue(82)
        		Me.BorderWidth = ConstantTable2.SingleValue(15)
        		Me.Shape.Value = ConstantTable2.ConstantHashValue(161)
        		' SetPatternFill forwards to FillStructure.SetGradient with gradient type
        		' ConstantHashValue(6) and stops clr and -1.
        		Me.Fill.SetPatternFill(ConstantTable2.ConstantHashValue(6), ConstantTable2.SingleValue(15), ConstantTable2.SingleValue(83), ConstantTable2.SingleValue(69), clr, -1)
        	Else
        		Me.PcntSize = ConstantTable2.SingleValue(9)
        		If GlobalState.SymbolBorderFlag <> ConstantTable2.ConstantHashValue(0) Then
        			Me.BorderWidth = ConstantTable2.SingleValue(15)
        		Else
        			Me.BorderWidth = ConstantTable2.SingleValue(0)
        		End If
        		Me.Shape.Value = sym
        		Me.Fill.klSet_BackShape(clr)
        	End If

        End Sub

        ''' <summary>
        ''' Works like ApplyStyle, except that the border colour comes from bkg and the border width
        ''' follows SymbolBorderFlag for every shape, including the pattern one.
        ''' </summary>
        Friend Sub ApplyStyleWithSize(ByVal itm As Integer, ByVal clr As Integer, ByVal bkg As Integer)
        	Me.Version = ConstantTable2.ConstantHashValue(0)


        	Me.BorderColor = System.Drawing.Color.FromArgb(bkg)
        	Me.BorderColorTransparency = ConstantTable2.ConstantHashValue(0)

        	If GlobalState.SymbolBorderFlag <> ConstantTable2.ConstantHashValue(0) Then
        		Me.BorderWidth = ConstantTable2.SingleValue(15)
        	Else
        		Me.BorderWidth = ConstantTable2.SingleValue(0)
        	End If
        	Me.FontSize = ConstantTable2.ConstantHashValue(4)

        	Me.FillTransparency = ConstantTable2.ConstantHashValue(0)
        	Me.Radius = GlobalState.SymbolRadius
        	Me.Shape.Text = ""
        	Me.Shape.FontName = StringTable.GetText(1351043)

        	If itm = ConstantTable2.ConstantHashValue(3492) Then
        		Me.PcntSize = ConstantTable2.SingleValue(82)
        		Me.Shape.Value = ConstantTable2.ConstantHashValue(161)
        		Me.Fill.SetPatternFill(ConstantTable2.ConstantHashValue(6), ConstantTable2.SingleValue(15), ConstantTable2.SingleValue(83), ConstantTable2.SingleValue(69), clr, -1)
        	Else
        		Me.PcntSize = ConstantTable2.SingleValue(9)
        		Me.Shape.Value = itm
        		Me.Fill.klSet_BackShape(clr)
        	End If
        End Sub

        ''' <summary>
        ''' The Color overload of ApplyStyle: passes the colour's ARGB value.
        ''' </summary>
        Friend Sub ApplyArgbColor(ByVal sym As Integer, ByVal clr As System.Drawing.Color)
        	Me.ApplyStyle(sym, clr.ToArgb)
        End Sub

        ''' <summary>
        ''' Works like ApplyStyle, but the border colour is a Color and the fill is a clone of fll,
        ''' so later edits to either fill stay apart. The special shape gets a fixed border width,
        ''' and other shapes follow SymbolBorderFlag.
        ''' </summary>
        Friend Sub ApplyStyleWithFill(ByVal sym As Integer, ByVal clr As System.Drawing.Color, ByVal fll As FillStructure)
        	Me.Version = ConstantTable2.ConstantHashValue(0)
        	Me.BorderColor = clr
        	Me.BorderColorTransparency = ConstantTable2.ConstantHashValue(0)

        	Me.BorderWidth = Me.BorderWidth
        	Me.FontSize = ConstantTable2.ConstantHashValue(4)

        	Me.FillTransparency = ConstantTable2.ConstantHashValue(0)
        	Me.Radius = GlobalState.SymbolRadius
        	Me.Shape.Text = ""
        	Me.Shape.FontName = StringTable.GetText(1351145)

        	Dim J As Object = fll.Clone
        	If J Is Nothing Then
        		Dim ft As New FillStructure
        		Me.Fill = ft
        	Else
        		Me.Fill = DirectCast(J, FillStructure)
        	End If

        	Select Case sym
        		Case Is = ConstantTable2.ConstantHashValue(3492)
        			Me.PcntSize = ConstantTable2.SingleValue(82)
        			Me.BorderWidth = ConstantTable2.SingleValue(15)
        			Me.Shape.Value = ConstantTable2.ConstantHashValue(161)
        		Case Else
        			Me.PcntSize = ConstantTable2.SingleValue(9)
        			If GlobalState.SymbolBorderFlag <> ConstantTable2.ConstantHashValue(0) Then
        				Me.BorderWidth = ConstantTable2.SingleValue(15)
        			Else
        				Me.BorderWidth = ConstantTable2.SingleValue(0)
        			End If
        			Me.Shape.Value = sym
        	End Select

        End Sub

        ''' <summary>
        ''' Copies the values, with Fill and Shape going through their own Clone.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
        	Dim O As SymbolStructure

        	O.Version = Me.Version

        	O.BorderColor = Me.BorderColor
        	O.BorderColorTransparency = Me.BorderColorTransparency
        	O.BorderWidth = Me.BorderWidth

        	Dim J As Object = Me.Fill.Clone
        	If J Is Nothing Then
        		Dim ft As New FillStructure
        		O.Fill = ft
        	Else
        		O.Fill = DirectCast(J, FillStructure)

        	End If

        	O.FillTransparency = Me.FillTransparency
        	O.FontSize = Me.FontSize
        	O.PcntSize = Me.PcntSize
        	O.Radius = Me.Radius

        	Dim K As Object = Me.Shape.Clone
        	If K Is Nothing Then
        		Dim shp As New ShapeStructure2
        		O.Shape = shp
        	Else
        		O.Shape = DirectCast(K, ShapeStructure2)

        	End If

        	O.Text = Me.Text


        	Return O

        End Function

        ''' <summary>
        ''' Unlike most readers in this module, it reads from vToken(0). ConstantHashValue(25) or
        ''' fewer items give the light-gray default of shape ConstantHashValue(161). Ten base fields
        ''' come first, then the two transparencies when there are more than 10 items, ShapeType
        ''' when there are more than 12, and character set, code page and alphabet when there are
        ''' more than 13. Each absent tier is set to 0.
        ''' </summary>
        Friend Sub ParseSymbol(ByVal sToken As String)

        Dim Count As Integer

        Dim sDelim As String = GlobalState.SymbolDelimiter

        Dim vToken() As String = {"xxxx"}
        Dim c As Integer = DelimitedTextParser.Split(sToken, sDelim, vToken)

        If c <= ConstantTable2.ConstantHashValue(25) Then
          Call ApplyArgbColor(ConstantTable2.ConstantHashValue(161), Color.LightGray)
          Exit Sub
        End If

        Count = 0
        Version = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        ' BorderWidth and PcntSize are Singles but are read through CInt, so they come back as
        ' whole numbers.
        BorderWidth = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        FontSize = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))  'Not in ver 1
        Count += 1
        PcntSize = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        Radius = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        BorderColor = Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count))))
        Count += 1
        Shape.Value = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        Shape.FontName = vToken(Count)
        Count += 1
        Shape.Text = vToken(Count)
        Count += 1
        Fill.ParseFill(vToken(Count))

        If c > 10 Then
          Count += 1
          BorderColorTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
          Count += 1
          FillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Else
          BorderColorTransparency = 0
          FillTransparency = 0
          ' Leaving here keeps ShapeType and the character settings from the previous state of the
          ' structure.
          Exit Sub
        End If

        If c > 12 Then
          Count += 1
          Shape.ShapeType = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Else
          Shape.ShapeType = 0
          Exit Sub
        End If

        If c > 13 Then
          Count += 1
          Shape.CharacterSet = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
          Count += 1
          Shape.CodePage = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
          Count += 1
          Shape.Alphabet = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Else
          Shape.CharacterSet = 0
          Shape.CodePage = 0
          Shape.Alphabet = 0
        End If

        End Sub

        ''' <summary>
        ''' Writes the 16 fields in ParseSymbol's order with SymbolDelimiter. The fill's own
        ''' FieldDelimit text must not contain SymbolDelimiter.
        ''' </summary>
        Friend Function SerializeSymbol() As String

        Dim s As String
        Dim sDelim As String = GlobalState.SymbolDelimiter

        s = Version.ToString & sDelim & BorderWidth.ToString
        s += sDelim & FontSize.ToString
        s += sDelim & PcntSize.ToString
        s += sDelim & Radius.ToString
        s += sDelim & BorderColor.ToArgb.ToString
        s += sDelim & Shape.Value.ToString
        s += sDelim & Shape.FontName
        s += sDelim & Shape.Text
        s += sDelim & Fill.Serialize
        s += sDelim & BorderColorTransparency.ToString
        s += sDelim & FillTransparency.ToString
        s += sDelim & Shape.ShapeType.ToString
        s += sDelim & Shape.CharacterSet.ToString
        s += sDelim & Shape.CodePage.ToString
        s += sDelim & Shape.Alphabet.ToString
        Return s

        End Function
    End Structure

    ''' <summary>
    ''' Holds one line of text with its font, colour and transparency and two layouts, slots 0 and 1
    ''' of each layout array. LayType picks the slot that the layout presets write. LoadFromString
    ''' and ToDelimitedString carry 27 fields with TextLineDelimiter. The Apply routines set text
    ''' and font presets and layout presets.
    ''' </summary>
    <Serializable()> Public Structure TextLineStructure
        Implements ICloneable

        Dim Version, Active, Color As Integer
        Dim Font As FontType
        ''' <summary>
        ''' Selects slot 0 or 1 of the layout arrays, as set by ApplyLayoutDefaults.
        ''' </summary>
        Dim LayType As Integer
        Dim Text, TextTemp As String
        Dim Transparency As Integer
        ''' <summary>
        ''' Every layout array has two slots, 0 and 1, once AllocateArrays has run.
        ''' </summary>
        Dim HortAlign() As Integer
        Dim LocationH(), LocationV() As String
        Dim MarginAbove(), MarginBelow(), Rotation(), ShiftH(), ShiftV(), VertAlign(), VertPosition() As Integer
        ''' <summary>
        ''' Copies the values and clones the font and every layout array present, so the copy's
        ''' layouts can be changed on their own.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim result As New TextLineStructure
            result.Version = Version
            result.Active = Active
            result.Color = Color
            ' Font is cloned through its own Clone rather than assigned, so the copy does not rely
            ' on FontType holding only value-type fields.
            result.Font = CType(Font.Clone, FontType)
            result.LayType = LayType
            result.Text = Text
            result.TextTemp = TextTemp
            result.Transparency = Transparency
            If Not HortAlign Is Nothing Then
                result.HortAlign = CType(HortAlign.Clone, Integer())
            End If
            If Not LocationH Is Nothing Then
                result.LocationH = CType(LocationH.Clone, String())
            End If
            If Not LocationV Is Nothing Then
                result.LocationV = CType(LocationV.Clone, String())
            End If
            If Not MarginAbove Is Nothing Then
                result.MarginAbove = CType(MarginAbove.Clone, Integer())
            End If
            If Not MarginBelow Is Nothing Then
                result.MarginBelow = CType(MarginBelow.Clone, Integer())
            End If
            If Not Rotation Is Nothing Then
                result.Rotation = CType(Rotation.Clone, Integer())
            End If
            If Not ShiftH Is Nothing Then
                result.ShiftH = CType(ShiftH.Clone, Integer())
            End If
            If Not ShiftV Is Nothing Then
                result.ShiftV = CType(ShiftV.Clone, Integer())
            End If
            If Not VertAlign Is Nothing Then
                result.VertAlign = CType(VertAlign.Clone, Integer())
            End If
            If Not VertPosition Is Nothing Then
                result.VertPosition = CType(VertPosition.Clone, Integer())
            End If
            Return result
        End Function

        ''' <summary>
        ''' Needs the arrays from AllocateArrays. It clears the shifts and locations of both
        ''' layouts, then sets LayType and the rotation, alignment and margins of the slot LayType
        ''' points to, keeping the other slot's values. An xGIS outside 0 to 16 only clears shifts
        ''' and locations and leaves LayType as it was. For example, xGIS 3 selects slot 1 with
        ''' margins of 12 above and below.
        ''' </summary>
        Friend Sub ApplyLayoutDefaults(ByVal xGIS As Int32)

            ShiftH(0) = 0
            ShiftV(0) = 0
            LocationH(0) = CStr(0)
            LocationV(0) = CStr(0)
            ShiftH(1) = 0
            ShiftV(1) = 0
            LocationH(1) = CStr(0)
            LocationV(1) = CStr(0)

            Select Case xGIS

                Case 0
                    LayType = 0
                    VertAlign(LayType) = 0
                    Rotation(LayType) = 0
                    MarginBelow(LayType) = 0
                    MarginAbove(LayType) = 0
                    HortAlign(LayType) = 0

                Case 1
                    LayType = 0
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 1
                    MarginAbove(LayType) = 0
                    MarginBelow(LayType) = 0

                Case 2
                    LayType = 0
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 1
                    MarginAbove(LayType) = 8
                    MarginBelow(LayType) = 8

                Case 3
                    LayType = 1
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 1
                    MarginAbove(LayType) = 12
                    MarginBelow(LayType) = 12

                Case 4
                    LayType = 0
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 2
                    VertAlign(LayType) = 1
                    MarginAbove(LayType) = 12
                    MarginBelow(LayType) = 12

                Case 5
                    LayType = 0
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 0
                    MarginAbove(LayType) = 8
                    MarginBelow(LayType) = 8

                Case 6
                    LayType = 0
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 0
                    MarginAbove(LayType) = 8
                    MarginBelow(LayType) = 8

                Case 7
                    LayType = 0
                    Rotation(LayType) = 2
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 0
                    MarginAbove(LayType) = 8
                    MarginBelow(LayType) = 8

                Case 8
                    LayType = 1
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 0
                    MarginAbove(LayType) = 8
                    MarginBelow(LayType) = 8

                Case 9
                    LayType = 0
                    Rotation(LayType) = 12
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 0
                    MarginAbove(LayType) = 8
                    MarginBelow(LayType) = 8

                Case 10
                    LayType = 0
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 2
                    VertAlign(LayType) = 1
                    MarginAbove(LayType) = 8
                    MarginBelow(LayType) = 8

                Case 11
                    LayType = 0
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 2
                    VertAlign(LayType) = 1
                    MarginAbove(LayType) = 12
                    MarginBelow(LayType) = 12

                Case 12
                    LayType = 0
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 1
                    MarginAbove(LayType) = 12
                    MarginBelow(LayType) = 12

                Case 13
                    LayType = 0
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 1
                    MarginAbove(LayType) = 8
                    MarginBelow(LayType) = 86

                Case 14
                    LayType = 1
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 1
                    MarginAbove(LayType) = 8
                    MarginBelow(LayType) = 8

                Case 15
                    LayType = 0
                    Rotation(LayType) = 2
                    HortAlign(LayType) = 1
                    VertAlign(LayType) = 1
                    MarginAbove(LayType) = 8
                    MarginBelow(LayType) = 8

                Case 16
                    LayType = 0
                    Rotation(LayType) = 0
                    HortAlign(LayType) = 0
                    VertAlign(LayType) = 1
                    MarginAbove(LayType) = 4
                    MarginBelow(LayType) = 0
            End Select

        End Sub

        ''' <summary>
        ''' Gives each layout array two slots, 0 and 1. ReDim without Preserve clears them, so any
        ''' layout set earlier is lost. The Apply style routines call this first, so they have to
        ''' run before ApplyLayoutDefaults.
        ''' </summary>
        Friend Sub AllocateArrays()

            ReDim HortAlign(1)
            ReDim LocationH(1)
            ReDim LocationV(1)
            ReDim MarginAbove(1)
            ReDim MarginBelow(1)
            ReDim Rotation(1)
            ReDim ShiftH(1)
            ReDim ShiftV(1)
            ReDim VertAlign(1)
            ReDim VertPosition(1)
        End Sub

        ''' <summary>
        ''' Reallocates the layout arrays, then sets the text, its active flag, colour 3462, no
        ''' transparency and a plain font. Only the font's bold, italic and underline flags, name
        ''' and size are set. The other Apply style routines differ only in font name, size and
        ''' boldness.
        ''' </summary>
        Friend Sub ApplyPlainStyle(ByVal xActive As Int32, ByVal xText As String)

            Call AllocateArrays()

            Active = xActive
            Text = xText
            Color = 3462
            Transparency = 0
            With Font
                .Bold = 0
                .Italics = 0
                .Underline = 0
                .FontName = StringTable.GetString(1344440)
                .Size = 3
            End With

        End Sub

        ''' <summary>
        ''' Same as ApplyPlainStyle, with its own font name and size 4.
        ''' </summary>
        Friend Sub ApplyCompactStyle(ByVal xActive As Int32, ByVal xText As String)

            Call AllocateArrays()

            Active = xActive
            Text = xText
            Color = 3462
            Transparency = 0
            With Font
                .Bold = 0
                .Italics = 0
                .Underline = 0
                .FontName = StringTable.GetString(1344396)
                .Size = 4
            End With

        End Sub

        ''' <summary>
        ''' Same as ApplyPlainStyle, but bold, with its own font name and size 25.
        ''' </summary>
        Friend Sub ApplyHeaderStyle(ByVal xActive As Int32, ByVal xText As String)

            Call AllocateArrays()

            Active = xActive
            Text = xText
            Color = 3462
            Transparency = 0
            With Font
                .Bold = 1
                .Italics = 0
                .Underline = 0
                .FontName = StringTable.GetString(1344499)
                .Size = 25
            End With

        End Sub

        ''' <summary>
        ''' Same as ApplyPlainStyle, with its own font name and size 25.
        ''' </summary>
        Friend Sub ApplyFooterStyle(ByVal xActive As Int32, ByVal xText As String)

            Call AllocateArrays()

            Active = xActive
            Text = xText
            Color = 3462
            Transparency = 0
            With Font
                .Bold = 0
                .Italics = 0
                .Underline = 0
                .FontName = StringTable.GetString(1351587)
                .Size = 25
            End With

        End Sub

        ''' <summary>
        ''' Same as ApplyPlainStyle, with its own font name and size 24. The legend defaults use it
        ''' for every label.
        ''' </summary>
        Friend Sub ApplyNoteStyle(ByVal xActive As Int32, ByVal xText As String)

            Call AllocateArrays()

            Active = xActive
            Text = xText
            Color = 3462
            Transparency = 0
            With Font
                .Bold = 0
                .Italics = 0
                .Underline = 0
                .FontName = StringTable.GetString(1351577)
                .Size = 24
            End With

        End Sub

        ''' <summary>
        ''' Splits xString on TextLineDelimiter and allocates the layout arrays. One item or less
        ''' gives an empty inactive line, with both layouts zeroed and the font from a StringTable
        ''' entry. Otherwise the 27 fields are read from stArr(1) in ToDelimitedString's order, slot
        ''' 0's ten layout fields before slot 1's.
        ''' </summary>
        Friend Sub LoadFromString(ByVal xString As String)
            Dim aPos As Int32
            Dim stArr() As String = {StringTable.GetString(1351573)}
            Dim I As Int32 = DelimitedTextParser.parse(xString, GlobalState.TextLineDelimiter, stArr)

            Call AllocateArrays()

            If I <= 1 Then
                Version = 0
                Active = 0
                Color = 0
                Font.ParseFontFields(StringTable.GetString(1351567))
                Text = ""
                Transparency = 0
                LayType = 0
                HortAlign(0) = 0
                LocationH(0) = ""
                LocationV(0) = ""
                MarginAbove(0) = 0
                MarginBelow(0) = 0
                Rotation(0) = 0
                ShiftH(0) = 0
                ShiftV(0) = 0
                VertAlign(0) = 0
                VertPosition(0) = 0
                HortAlign(1) = 0
                LocationH(1) = ""
                LocationV(1) = ""
                MarginAbove(1) = 0
                MarginBelow(1) = 0
                Rotation(1) = 0
                ShiftH(1) = 0
                ShiftV(1) = 0
                VertAlign(1) = 0
                VertPosition(1) = 0
                Exit Sub
            End If

            Call AllocateArrays()

            aPos = 0
            aPos = aPos + 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            Active = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            Color = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            ' The font's text is split again on Delimiter2, which must differ from
            ' TextLineDelimiter.
            Font.ParseFontFields(stArr(aPos))
            aPos = aPos + 1

            ' The text is kept as raw text.
            Text = stArr(aPos)
            aPos = aPos + 1

            Transparency = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            LayType = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            HortAlign(0) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            LocationH(0) = stArr(aPos)
            aPos = aPos + 1

            LocationV(0) = stArr(aPos)
            aPos = aPos + 1

            MarginAbove(0) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            MarginBelow(0) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            Rotation(0) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            ShiftH(0) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            ShiftV(0) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            VertAlign(0) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            VertPosition(0) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            HortAlign(1) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            LocationH(1) = stArr(aPos)
            aPos = aPos + 1

            LocationV(1) = stArr(aPos)
            aPos = aPos + 1

            MarginAbove(1) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            MarginBelow(1) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            Rotation(1) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            ShiftH(1) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            ShiftV(1) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            VertAlign(1) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            VertPosition(1) = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))

        End Sub

        ''' <summary>
        ''' Writes the 27 fields in LoadFromString's order. The layout arrays must be allocated, or
        ''' indexing slot 0 throws NullReferenceException.
        ''' </summary>
        Friend Function ToDelimitedString() As String

            Return Version.ToString & GlobalState.TextLineDelimiter _
                      & Active.ToString & GlobalState.TextLineDelimiter _
                      & Color.ToString & GlobalState.TextLineDelimiter _
                      & Font.Serialize() & GlobalState.TextLineDelimiter _
                      & Text & GlobalState.TextLineDelimiter _
                      & Transparency & GlobalState.TextLineDelimiter _
                      & LayType.ToString & GlobalState.TextLineDelimiter _
                      & HortAlign(0).ToString & GlobalState.TextLineDelimiter _
                      & LocationH(0) & GlobalState.TextLineDelimiter _
                      & LocationV(0) & GlobalState.TextLineDelimiter _
                      & MarginAbove(0).ToString & GlobalState.TextLineDelimiter _
                      & MarginBelow(0).ToString & GlobalState.TextLineDelimiter _
                      & Rotation(0).ToString & GlobalState.TextLineDelimiter _
                      & ShiftH(0).ToString & GlobalState.TextLineDelimiter _
                      & ShiftV(0).ToString & GlobalState.TextLineDelimiter _
                      & VertAlign(0).ToString & GlobalState.TextLineDelimiter _
                      & VertPosition(0).ToString & GlobalState.TextLineDelimiter _
                      & HortAlign(1).ToString & GlobalState.TextLineDelimiter _
                      & LocationH(1) & GlobalState.TextLineDelimiter _
                      & LocationV(1) & GlobalState.TextLineDelimiter _
                      & MarginAbove(1).ToString & GlobalState.TextLineDelimiter _
                      & MarginBelow(1).ToString & GlobalState.TextLineDelimiter _
                      & Rotation(1).ToString & GlobalState.TextLineDelimiter _
                      & ShiftH(1).ToString & GlobalState.TextLineDelimiter _
                      & ShiftV(1).ToString & GlobalState.TextLineDelimiter _
                      & VertAlign(1).ToString & GlobalState.TextLineDelimiter _
                      & VertPosition(1).ToString

        End Function


        ' Also read and written by the settings forms and the plot routines under these names.
        Dim AutoFlip As Integer
        ''' <summary>
        ''' LayoutType reads and writes LayType, so the two are always the same value.
        ''' </summary>
        Property LayoutType As Integer
            Get
                Return LayType
            End Get
            Set(value As Integer)
                LayType = value
            End Set
        End Property
        Dim TextHold As String
    End Structure

    <Serializable()> Public Structure TextSymbolStructure
        Public Version As Integer
    End Structure

    ''' <summary>
    ''' Stores information about tick marks.
    ''' </summary>
    <Serializable()> Public Structure TickmarkStructure
        Implements ICloneable

        ''' <summary>
        ''' What version of the TickmarkStructure structure is used.  Version 0 uses Tickmark
        ''' Structure, and version 1 uses TickmarkStructure.
        ''' </summary>
        Public Version As Integer

        ''' <summary>
        ''' Specifies whether or not to use tick marks.
        ''' </summary>
        Public Active As Integer

        ''' <summary>
        ''' Specifies where the fill of the tick marks is taken from.
        ''' </summary>
        Public FillSource As Integer

        ''' <summary>
        ''' Specifies the kind of fill to use for the tick marks.
        ''' </summary>
        Public TickFill As FillStructure

        ''' <summary>
        ''' Specifies the thickness of the tick mark in points.
        ''' </summary>
        Public Width As Integer

        ''' <summary>
        ''' Specifies the length of the tick mark in points.
        ''' </summary>
        Public Length As Integer

        ''' <summary>
        ''' Specifies the position of the tick mark (from the bottom of the axis) in points.
        ''' </summary>
        Public Position As Integer

        ''' <summary>
        ''' Copies the information in this structure to another structure.
        ''' </summary>
        ''' <returns>Returns the Object type so that it can be cast to the data type.</returns>
        Friend Function Clone() As Object Implements ICloneable.Clone
            ' Copies all eight fields. TickFill goes through its own Clone, so the fill's arrays
            ' are separate. AxisFill is not copied.
            Dim Temp As TickmarkStructure

            Temp.Version = Version
            Temp.Active = Active
            Temp.FillSource = FillSource
            Temp.TickFill = CType(TickFill.Clone, FillStructure)
            Temp.Width = Width
            Temp.Length = Length
            Temp.Position = Position
            Temp.Transparency = Transparency
            Clone = Temp
        End Function

        ''' <summary>
        ''' Specifies the transparency of the tickmark.  Ranges from 0 (no transparency, 100% solid) to 100 (full transparency, 0% solid).
        ''' </summary>
        Public Transparency As Integer


        ''' <summary>
        ''' Converts the given values to an TickmarkStructure
        ''' </summary>
        ''' <param name="Active">If 0, does not show ticks.</param>
        ''' <param name="FillSource">Specifies where the fill of the tick marks is taken from.</param>
        ''' <param name="Width">Specifies the thickness of the ticks in points.</param>
        ''' <param name="Length">Specifies the length of the tick in points.</param>
        ''' <param name="Position">Specifies the position of the center of the tick mark from
        ''' the bottom of the axis in points.</param>
        ''' <param name="ClrType">Specifies what kind of color to set the fill to.</param>
        Friend Sub SetAllValues(ByVal Active As Integer, ByVal FillSource As Integer,
                             ByVal Width As Integer, ByVal Length As Integer,
                             ByVal Position As Integer, ByVal ClrType As System.Drawing.Color)
            ' Sets the five given values and a solid fill of ClrType through SetFill. Version and
            ' Transparency are left as they were.
            With Me
                .Active = Active
                .Width = Width
                .Length = Length
                .Position = Position
                .FillSource = FillSource
                .TickFill.SetFill(ClrType)
            End With
        End Sub

        ''' <summary>
        ''' Converts the given values to an TickmarkStructure with the fill source set to 3.
        ''' </summary>
        ''' <param name="Active">If 0, does not show ticks.</param>
        ''' <param name="Width">Specifies the thickness of the ticks in points.</param>
        ''' <param name="Length">Specifies the length of the tick in points.</param>
        ''' <param name="Position">Specifies the position of the center of the tick mark from
        ''' the bottom of the axis in points.</param>
        ''' <param name="ClrType">Specifies what kind of color to set the fill to.</param>
        Friend Sub SetAllValues(ByVal Active As Integer,
                ByVal Width As Integer, ByVal Length As Integer,
                 ByVal Position As Integer, ByVal ClrType As System.Drawing.Color)
            SetAllValues(Active, 3, Width, Length, Position, ClrType)
        End Sub

        #Region "String Conversion"

        ''' <summary>
        ''' Splits S on glsTickmarkDelim, with TL starting as glsVersionSpace as a placeholder. More
        ''' than ConstantHashValue(6) items read the eight fields from TL(1). Otherwise the tick
        ''' becomes inactive with fill source 3, width 1, position 0, no transparency, and a fill
        ''' parsed from a fixed text.
        ''' </summary>
        Friend Sub LoadFromString(ByVal S As String)
            Dim TempStr(0) As String
            TempStr(0) = GlobalState.glsVersionSpace
            Dim TL As String()
            TL = TempStr

            Dim Temp As Integer

            If DelimitedTextParser.SplitFields(S, GlobalState.glsTickmarkDelim, TL) > ConstantTable2.ConstantHashValue(6) Then
                Temp = 0
                Temp += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
                Temp += 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
                Temp += 1
                FillSource = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
                Temp += 1
                ' StrToFill forwards to ParseFill.
                TickFill.StrToFill(TL(Temp))
                Temp += 1
                Width = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
                Temp += 1
                Length = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
                Temp += 1
                Position = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
                Temp += 1
                Transparency = CInt(ShapeDataIo.ParseNumericOrDefault(TL(Temp)))
            Else
                With Me
                    .Version = 0
                    .Active = 0
                    .FillSource = 3
                    .TickFill.StrToFill("False  3  160  0  160  160")
                    .Width = 1
                    .Length = ConstantTable2.ConstantHashValue(2)
                    .Position = 0
                    .Transparency = 0
                End With
            End If
        End Sub

        ''' <summary>
        ''' Writes the eight fields in LoadFromString's order. The fill's FieldDelimit text must not
        ''' contain glsTickmarkDelim.
        ''' </summary>
        Friend Function ToSerializedString() As String
            Dim S As String
            S = GlobalState.glsTickmarkDelim

            ToSerializedString = Version.ToString & S & Active.ToString & S & FillSource.ToString & S &
              TickFill.Serialize & S & Width.ToString & S & Length.ToString & S & Position.ToString & S & Transparency.ToString

        End Function
        #End Region


        ' Also read and written by the settings forms and the plot routines under these names.
        Dim AxisFill As Integer
    End Structure

    ''' <summary>
    ''' Titles parameters structure
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> Public Structure TitlesStructure
        Implements ICloneable

        Dim Version As Integer
        Dim DataPoint As TextLineStructure
        Dim NumComments As Integer
        ''' <summary>
        ''' Title1 and Title2 hold four entries, 0 to 3. The record stores them in the order 0, 1,
        ''' 3, 2.
        ''' </summary>
        Dim Title1() As TextLineStructure
        Dim Title2() As TextLineStructure
        ''' <summary>
        ''' Holds the comments in slots 1 to NumComments. Slot 0 is allocated but never read or
        ''' written.
        ''' </summary>
        Dim Comments() As TextLineStructure
        ''' <summary>
        ''' Copies the values and clones DataPoint and each title and comment entry, so their layout
        ''' arrays are separate. The Title fields declared after SerializeTitles are not copied.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim MVar As New TitlesStructure
            Dim M As Integer
            Dim UB As Integer
            MVar.Version = Me.Version
            MVar.DataPoint = Me.DataPoint.Clone
            MVar.NumComments = Me.NumComments
            If Not Me.Title1 Is Nothing Then
                UB = Me.Title1.GetUpperBound(0)
                ReDim MVar.Title1(UB)
                For M = 0 To UB
                    MVar.Title1(M) = Me.Title1(M).Clone
                Next M
            End If
            If Not Me.Title2 Is Nothing Then
                UB = Me.Title2.GetUpperBound(0)
                ReDim MVar.Title2(UB)
                For M = 0 To UB
                    MVar.Title2(M) = Me.Title2(M).Clone
                Next M
            End If
            If Not Me.Comments Is Nothing Then
                UB = Me.Comments.GetUpperBound(0)
                ReDim MVar.Comments(UB)
                For M = 0 To UB
                    MVar.Comments(M) = Me.Comments(M).Clone
                Next M
            End If
            Return MVar
        End Function
        '
        Friend Sub ResetTitles()
            ' Recreates the four title pairs and allocates their layout arrays and DataPoint's.
            ' Each title starts with no text.
            Dim K As Integer
            ReDim Title1(3)
            ReDim Title2(3)
            DataPoint.AllocateArrays()
            For K = 0 To 3
                Title1(K).AllocateArrays()
                Title2(K).AllocateArrays()
            Next K
        End Sub
        '
        Friend Sub ParseTitles(ByVal A As String)
            ' Splits A on TitlesSeparator. The title arrays are recreated with four entries before
            ' either branch. More than ten items read the version, DataPoint, eight titles in the
            ' order 0, 1, 3, 2 and then NumComments comments. Otherwise every text line is loaded
            ' from one StringTable entry, with one comment slot.
            Dim S() As String = {"TitlesProp"}
            Dim K As Integer
            Dim N As Integer
            Dim M As Integer
            K = DelimitedTextParser.DlmCnt(A, GlobalState.TitlesSeparator, S)
            ReDim Title1(3)
            ReDim Title2(3)
            If K > 10 Then
                N = 0
                N += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(N)))
                N += 1
                DataPoint.LoadFromString(S(N))
                N += 1
                Title1(0).LoadFromString(S(N))
                N += 1
                Title2(0).LoadFromString(S(N))
                N += 1
                Title1(1).LoadFromString(S(N))
                N += 1
                Title2(1).LoadFromString(S(N))
                N += 1
                Title1(3).LoadFromString(S(N))
                N += 1
                Title2(3).LoadFromString(S(N))
                N += 1
                Title1(2).LoadFromString(S(N))
                N += 1
                Title2(2).LoadFromString(S(N))
                N += 1
                NumComments = CInt(ShapeDataIo.ParseNumericOrDefault(S(N)))
                ' Comments is resized from the NumComments just read, and entries 1 to NumComments
                ' follow.
                ReDim Comments(NumComments)
                For M = 1 To NumComments
                    N += 1
                    Comments(M).LoadFromString(S(N))
                Next M
            Else
                Version = 0
                DataPoint.LoadFromString(StringTable.GetString(1371183))
                Title1(0).LoadFromString(StringTable.GetString(1371183))
                Title2(0).LoadFromString(StringTable.GetString(1371183))
                Title1(1).LoadFromString(StringTable.GetString(1371183))
                Title2(1).LoadFromString(StringTable.GetString(1371183))
                Title1(3).LoadFromString(StringTable.GetString(1371183))
                Title2(3).LoadFromString(StringTable.GetString(1371183))
                Title1(2).LoadFromString(StringTable.GetString(1371183))
                Title2(2).LoadFromString(StringTable.GetString(1371183))
                NumComments = 1
                ReDim Comments(1)
                Comments(1).LoadFromString(StringTable.GetString(1371183))
            End If
        End Sub
        '
        Friend Function SerializeTitles() As String
            ' Writes in ParseTitles' order. Title1 and Title2 must have four entries, and Comments
            ' at least NumComments + 1.
            Dim Tstr As String
            Dim K As Integer
            Dim str As String
            Dim UB As Integer
            str = GlobalState.TitlesSeparator
            With Me
                Tstr = .Version.ToString
                Tstr = Tstr & str & .DataPoint.ToDelimitedString
                Tstr = Tstr & str & .Title1(0).ToDelimitedString
                Tstr = Tstr & str & .Title2(0).ToDelimitedString
                Tstr = Tstr & str & .Title1(1).ToDelimitedString
                Tstr = Tstr & str & .Title2(1).ToDelimitedString
                Tstr = Tstr & str & .Title1(3).ToDelimitedString
                Tstr = Tstr & str & .Title2(3).ToDelimitedString
                Tstr = Tstr & str & .Title1(2).ToDelimitedString
                Tstr = Tstr & str & .Title2(2).ToDelimitedString
                Tstr = Tstr & str & .NumComments.ToString
                UB = .NumComments
                For K = 1 To UB
                    Tstr = Tstr & str & .Comments(K).ToDelimitedString
                Next K
            End With
            Return Tstr
        End Function

        ' Also read and written by the settings forms and the plot routines under these names.
        Dim TitleBottom1 As TextLineStructure
        Dim TitleBottom2 As TextLineStructure
        Dim TitleTop1 As TextLineStructure
        Dim TitleTop2 As TextLineStructure
        Dim TitleLeft1 As TextLineStructure
        Dim TitleLeft2 As TextLineStructure
        Dim TitleRight1 As TextLineStructure
        Dim TitleRight2 As TextLineStructure
        Dim TitleDepth1 As TextLineStructure
        Dim TitleDepth2 As TextLineStructure
    End Structure

    <Serializable()> Public Structure ValueBuffer
        Public Version As Integer
    End Structure

    ''' <summary>
    ''' Holds an X and Y range with a NotFirst flag. These are plain fields with no routines.
    ''' </summary>
    <Serializable()> Public Structure XYMinMaxType
        Public YMin As Double
        Public XMin As Double
        Public XMax As Double
        Public YMax As Double
        Public NotFirst As Boolean
    End Structure
End Module
