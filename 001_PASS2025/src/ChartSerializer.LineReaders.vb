' Reads chart line settings from delimited text records into the chart model's line structures,
' filling each ByRef structure in place. Each parser splits its text with
' DelimitedTextParser.SplitFields and compares the field count with a minimum. Below that minimum
' it writes fixed defaults and returns. Otherwise it reads fields in a fixed order, starting at
' index 1 with a running index, so the reader must keep the writer's field order exactly.
' ParseLine and ParseLine1 pass whole nested records to ParseLineGroups, ParseLineAddEnds and
' ParsePen, and ParseLineGroups passes each group to ParseLineFormat, which hands its fill field
' to LoadFill.
Option Strict Off
Option Explicit On

Partial Module ChartSerializer

    ''' <summary>
    ''' Fills a line-groups structure: version, active flag, group count and display orientation,
    ''' then one line-format record per group, each taken from its own field.
    ''' </summary>
    Public Sub ParseLineGroups(ByRef text As String, ByRef value As ChartModel.LineGroupsStructure)
        Dim groupIndex As Integer
        Dim parts() As String = {StringTable.GetString(2645420)}
        ' A record with one field or fewer counts as empty, and the whole structure gets the
        ' SetLineGroups defaults instead.
        If DelimitedTextParser.SplitFields(text, StringTable.GetString(2663957), parts) <= 1 Then
            ButtonImages.SetLineGroups(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(2), 0, 0, 0, 1, Color.LightGray, value)
            Exit Sub
        End If
        ' The index is incremented before each read, so parts(0) is never read and values start at
        ' parts(1).
        Dim index As Integer = 0
        With value
            index = index + 1
            .Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .Active = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            ' The loop below runs 0 To NumGroups, so a stored 0 and a stored 1 both lead to a
            ' single group being read.
            If .NumGroups = 1 Then
                'v3.7.5.6 or before I wrote the number groups incorrectly.
                .NumGroups = 0
            End If
            'Groups follow the display orientation field; there cannot be more than the fields left.
            If .NumGroups < 0 Then
                .NumGroups = 0
            ' After three reads the index is 3, so the limit is UBound minus 5. With 9 fields
            ' (UBound 8), a stored count of 5 is cut to 3, and groups are read from parts(5)
            ' through parts(8).
            ElseIf .NumGroups > UBound(parts) - index - 2 Then
                .NumGroups = Math.Max(0, UBound(parts) - index - 2)
            End If
        End With
        ' ReDim takes an upper bound, so the array holds NumGroups + 1 groups, matching the
        ' inclusive loop.
        ReDim value.Group(value.NumGroups)
        index = index + 1
        value.DisplayOrientation = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        For groupIndex = 0 To value.NumGroups
            ' Each group is parsed on its own, so one bad or missing group field does not stop the
            ' groups after it.
            Try
                index = index + 1
                ParseLineFormat(parts(index), value.Group(groupIndex))
            Catch ex As Exception
                ' Both an index past the end of parts and an error thrown inside ParseLineFormat
                ' land here, and that group gets default line-format values.
                ButtonImages.SetLineFormat(0, 0, 0, 0, 1, Color.LightGray, value.Group(groupIndex))
            End Try
        Next groupIndex
    End Sub

    ''' <summary>
    ''' Reads four integers in order: version, active flag, add-to-start and add-to-end. A short
    ''' record zeroes all four.
    ''' </summary>
    Public Sub ParseLineAddEnds(ByRef text As String, ByRef value As ChartModel.LineAddEndsType)
        Dim parts() As String = {StringTable.GetString(2664358)}
        With value
            If DelimitedTextParser.SplitFields(text, StringTable.GetString(2664344), parts) <= ConstantTable2.ConstantHashValue(12) Then
                .Version = 0
                .Active = 0
                .AddToStart = 0
                .AddToEnd = 0
                Exit Sub
            End If
            Dim index As Integer = 0
            index = index + 1
            .Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .Active = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .AddToStart = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .AddToEnd = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        End With
    End Sub

    ''' <summary>
    ''' The record has a variable layout. Four type flags, read after the version, decide which
    ''' optional fields follow. A flag of 0 means its field is present. A field that is absent
    ''' leaves the value already in the ByRef structure as it was.
    ''' </summary>
    Public Sub ParseLineFormat(ByRef text As String, ByRef value As ChartModel.LineFormatStructure)
        Dim index As Integer
        Dim parts() As String = {StringTable.GetString(2664393)}
        If DelimitedTextParser.SplitFields(text, StringTable.GetString(2663158), parts) <= ConstantTable2.ConstantHashValue(7) Then
            ButtonImages.SetLineFormat(0, 0, 0, 0, 1, Color.LightGray, value)
            Exit Sub
        End If
        index = index + 1
        With value
            .Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .FillType = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .StyleType = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .TransparencyType = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .WidthType = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            ' The flags are tested in a fixed order: transparency, width, style, fill. The writer
            ' must emit the optional fields in that same order, or every later field shifts.
            If .TransparencyType = 0 Then
                index = index + 1
                .Transparency = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            End If
            If .WidthType = 0 Then
                index = index + 1
                .Style.Width = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            End If
            ' A zero width, whether read or left over in the structure, becomes 1.
            If .Style.Width = 0 Then
                .Style.Width = 1
            End If
            ' When StyleType is 0, the begin arrow, end arrow and pattern choice follow. A nonzero
            ' pattern choice adds eight space values and then eight dash values.
            If .StyleType = 0 Then
                With .Style
                    index = index + 1
                    .BeginArrow = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                    index = index + 1
                    .EndArrow = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                    With .Pattern
                        index = index + 1
                        .PatternChoice = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                        If .PatternChoice <> 0 Then
                            index = index + 1
                            .Space1 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Space2 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Space3 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Space4 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Space5 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Space6 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Space7 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Space8 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Dash1 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Dash2 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Dash3 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Dash4 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Dash5 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Dash6 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Dash7 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                            index = index + 1
                            .Dash8 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                        End If
                    End With
                End With
            End If
            ' The fill record is always the last field read. With every flag 0 and pattern choice
            ' 0, the fields run Version at 1 up to PatternChoice at 10, and the fill is at 11.
            ' With a nonzero pattern choice the sixteen gap values take 11 to 26, and the fill
            ' moves to 27.
            If .FillType = 0 Then
                index = index + 1
                LoadFill(parts(index), .Fill)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads a full line record in order: version, active, line-groups record, add-ends record,
    ''' three options, alpha, calculation count, pen record, length and the two endpoints.
    ''' </summary>
    Public Sub ParseLine(ByRef text As String, ByRef value As ChartModel.LineType)
        Dim defaultText As String = Nothing
        Dim parts() As String = {StringTable.GetString(2669079)}
        With value
            ' When the record is too short, every field gets a default. The line groups and the
            ' pen are built by running the same default string through their own parsers rather
            ' than by setting fields directly.
            If DelimitedTextParser.SplitFields(text, StringTable.GetString(2669181), parts) <= ConstantTable2.ConstantHashValue(24) Then
                .Version = 0
                .Active = 0
                defaultText = StringTable.GetString(2669172)
                ParseLineGroups(defaultText, .Line)
                ButtonImages.SetLineAddEnds(0, 0, 0, .LineAddEnds)
                .Option1 = 0
                .Option2 = 0
                .Option3 = 0
                .Alpha = ConstantTable2.ConstantKeyValue(55)
                .NumCalcs = ConstantTable2.ConstantHashValue(65)
                defaultText = StringTable.GetString(2669172)
                ParsePen(defaultText, .PN)
                .Length = 1
                .X0 = 0
                .X1 = 0
                .Y0 = 0
                .Y1 = 0
                Exit Sub
            End If
            Dim index As Integer = 0
            index = index + 1
            .Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .Active = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            ' Each nested record takes up one field of this record, so its text cannot contain
            ' this method's delimiter without being split apart here.
            ParseLineGroups(parts(index), .Line)
            index = index + 1
            ParseLineAddEnds(parts(index), .LineAddEnds)
            index = index + 1
            .Option1 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .Option2 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .Option3 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            ' Alpha is the only numeric field here assigned without CInt. Under Option Strict Off,
            ' the value is converted to Alpha's declared type.
            .Alpha = ShapeDataIo.ParseNumericOrDefault(parts(index))
            index = index + 1
            .NumCalcs = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            ParsePen(parts(index), .PN)
            index = index + 1
            .Length = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .X0 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .X1 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .Y0 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .Y1 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        End With
    End Sub

    ''' <summary>
    ''' A shorter line record: version, active, line-groups record, add-ends record and a text
    ''' field.
    ''' </summary>
    Public Sub ParseLine1(ByRef text As String, ByRef value As ChartModel.Line1Type)
        Dim defaultText As String = Nothing
        Dim parts() As String = {StringTable.GetString(2669167)}
        With value
            If DelimitedTextParser.SplitFields(text, StringTable.GetString(2669153), parts) <= ConstantTable2.ConstantHashValue(12) Then
                .Version = 0
                .Active = 0
                defaultText = StringTable.GetString(2669144)
                ParseLineGroups(defaultText, .Line)
                .Txt = ""
                With .LineAddEnds
                    .Active = 0
                    .AddToEnd = 0
                    .AddToStart = 0
                End With
                Exit Sub
            End If
            Dim index As Integer = 0
            index = index + 1
            .Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .Active = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            ParseLineGroups(parts(index), .Line)
            index = index + 1
            ParseLineAddEnds(parts(index), .LineAddEnds)
            index = index + 1
            ' Txt takes the raw field text as it is, with no numeric parsing.
            .Txt = parts(index)
        End With
    End Sub

    ''' <summary>
    ''' Reads a pen of seven fields. A short record gives a black pen of width 1 with every other
    ''' value 0.
    ''' </summary>
    Public Sub ParsePen(ByRef text As String, ByRef value As ChartModel.PenType)
        Dim parts() As String = {StringTable.GetString(2669223)}
        With value
            If DelimitedTextParser.SplitFields(text, StringTable.GetString(2654676), parts) <= ConstantTable2.ConstantHashValue(8) Then
                .Version = 0
                .Color = Color.Black.ToArgb()
                ' Color keeps the ARGB integer, while ColorX holds a Color built from its own
                ' separate field in the parsed branch.
                .ColorX = Color.FromArgb(Color.Black.ToArgb())
                .Pattern = 0
                .Pen = 0
                .Width = 1
                .PenX = 0
                Exit Sub
            End If
            Dim index As Integer = 0
            index = index + 1
            .Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .Color = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .ColorX = Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(parts(index))))
            index = index + 1
            .Pattern = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .Pen = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            ' Unlike ParseLineFormat, this keeps a parsed width of 0 as 0.
            .Width = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index = index + 1
            .PenX = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        End With
    End Sub

End Module
