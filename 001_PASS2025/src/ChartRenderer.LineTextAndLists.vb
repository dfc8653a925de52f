' Converts line styles and fills to and from delimited text, and keeps numbered lists of them.
' ParseLine reads fields in the same order and under the same conditions that ToText writes them.
' The line and fill lists write a header, an upper-bound count and each item, joined by their own
' list delimiter. When the text is too short or the count does not fit the text, parsing falls
' back to Reset. LoadLines and LoadFills fill every slot from GlobalState.DefaultColors. The Clone
' methods build a fresh structure and clone each element into it.
Partial Module ChartRenderer

    Partial Structure LineStructure

        ''' <summary>
        ''' Reads a line written by ToText. Optional fields are read only when their controlling
        ''' type field is 0, so the position of each later field depends on the values read before
        ''' it.
        ''' </summary>
        Friend Sub ParseLine(ByVal LineCode As String)

            Dim index As Integer
            Dim array() As String = {StringTable.GetString(1344520)}
            ' The returned count is also the last index the fill check accepts.
            Dim retcount As Integer = DelimitedTextParser.Parse(LineCode, GlobalState.LineDelimiter, array)

            ' A line with 7 or fewer elements is not parsed; it gets the light-gray default style
            ' instead.
            If retcount <= 7 Then
                ReadLineStyle(0, 0, 0, 1, Color.LightGray)
                Exit Sub
            End If

            ' index is incremented before each read, so element 0 is never read and Version comes
            ' from element 1.
            index += 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
            index += 1
            FillType = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
            index += 1
            StyleType = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
            index += 1
            TransparencyType = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
            index += 1
            WidthType = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
            index += 1
            Text = array(index)

            Dim ElseMode As Integer
            ' Transparency is stored only when TransparencyType is 0; otherwise the structure
            ' keeps its existing Transparency.
            If TransparencyType = 0 Then
                ElseMode = 0
            Else
                ElseMode = 1
            End If


            If ElseMode = 0 Then
                index += 1
                Transparency = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
            End If


            ' Width is likewise read only when WidthType is 0; otherwise Style.Width keeps its
            ' existing value.
            If WidthType = 0 Then ElseMode = 0 Else ElseMode = 1
            If ElseMode = 0 Then
                index += 1
                Style.Width = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
            End If

            ' A width of 0, whether read or left unset, becomes 1. Any other value, even a
            ' negative one, is kept.
            If Style.Width = 0 Then ElseMode = 0 Else ElseMode = 1
            If ElseMode = 0 Then
                Style.Width = 1
            End If


            ' Arrows and the pattern are present only when StyleType is 0.
            If StyleType = 0 Then ElseMode = 0 Else ElseMode = 1
            If ElseMode = 0 Then
                With Style
                    index += 1
                    .BeginArrow = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                    index += 1
                    .EndArrow = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))

                    With .Pattern
                        index += 1
                        .PatternChoice = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                        ' Pattern 0 stores no spacing. Any other pattern is followed by eight
                        ' space values, then eight dash values.
                        If .PatternChoice <> 0 Then
                            index += 1
                            .Space1 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Space2 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Space3 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Space4 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Space5 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Space6 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Space7 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Space8 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Dash1 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Dash2 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Dash3 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Dash4 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Dash5 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Dash6 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Dash7 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                            index += 1
                            .Dash8 = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                        End If
                    End With
                End With
            End If


            ' Example: TransparencyType 0, WidthType 1, StyleType 0 and pattern 0 consume elements
            ' 1 to 10, so the fill is at 11. A nonzero pattern adds 16 values and moves the fill
            ' to 27.
            index += 1
            ' If the line ends before the fill position, the default fill string from the table is
            ' used instead.
            If index <= retcount Then
                Fill.Deserialize(array(index))
            Else
                Fill.Deserialize(StringTable.GetString(1344649))
            End If

        End Sub

        ''' <summary>
        ''' Writes the line the way ParseLine reads it back, joined with LineDelimiter: Version,
        ''' FillType, StyleType, TransparencyType, WidthType and Text; Transparency only when
        ''' TransparencyType is 0; the width only when WidthType is 0; the arrows and pattern only
        ''' when StyleType is 0, with the eight spaces and then the eight dashes only for a
        ''' pattern other than 0; the fill last.
        ''' </summary>
        Friend Function ToText() As String
            Dim D As String = GlobalState.LineDelimiter
            Dim code As String = Version.ToString & D & FillType.ToString & D & StyleType.ToString & D &
                TransparencyType.ToString & D & WidthType.ToString & D & Text
            If TransparencyType = 0 Then code &= D & Transparency.ToString
            If WidthType = 0 Then code &= D & Style.Width.ToString
            If StyleType = 0 Then
                With Style
                    code &= D & .BeginArrow.ToString & D & .EndArrow.ToString
                    With .Pattern
                        code &= D & .PatternChoice.ToString
                        If .PatternChoice <> 0 Then
                            code &= D & .Space1.ToString & D & .Space2.ToString & D & .Space3.ToString & D & .Space4.ToString &
                                D & .Space5.ToString & D & .Space6.ToString & D & .Space7.ToString & D & .Space8.ToString
                            code &= D & .Dash1.ToString & D & .Dash2.ToString & D & .Dash3.ToString & D & .Dash4.ToString &
                                D & .Dash5.ToString & D & .Dash6.ToString & D & .Dash7.ToString & D & .Dash8.ToString
                        End If
                    End With
                End With
            End If
            code &= D & Fill.Serialize()
            Return code
        End Function

        ''' <summary>The name the line-group writer uses for ToText.</summary>
        Friend Function LineStr() As String
            Return ToText()
        End Function

    End Structure


    Partial Structure LineStructureList : Implements ICloneable

        Public Header As Integer
        ''' <summary>
        ''' LineCount is the highest index, not a count, so Lines holds LineCount + 1 entries.
        ''' </summary>
        Public LineCount As Integer
        Public Lines() As LineStructure

        ''' <summary>
        ''' Deep copy: each line is cloned into a new array sized from LineCount. Lines must
        ''' therefore have at least LineCount + 1 entries.
        ''' </summary>
        Friend Function Clone() As Object

            Dim result As LineStructureList
            Dim a As Integer

            With result
                .Header = Header
                .LineCount = LineCount
                ReDim .Lines(.LineCount)
                For a = 0 To .LineCount
                    .Lines(a) = CType(Lines(a).Clone, LineStructure)
                Next

            End With

            Return result

        End Function

        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return Clone()
        End Function


        ''' <summary>
        ''' Resets the list to defaults. The upper bound comes from the constant table, and
        ''' DefaultColors.Colors must reach that index.
        ''' </summary>
        Friend Sub LoadLines()

            Dim fillValue As FillStructure

            Header = 0
            LineCount = ConstantTable2.ConstantHashValue(76)
            ReDim Lines(LineCount)
            For a As Integer = 0 To LineCount
                ' One fillValue is reused for every line; each pass overwrites its color before
                ' passing it to SetLineDefaults.
                fillValue.SetColor(GlobalState.DefaultColors.Colors(a))
                Lines(a).SetLineDefaults(0, 0, 1, 1, fillValue)
            Next


        End Sub

        ''' <summary>
        ''' Writes Header, LineCount and every line joined with LineListDelimiter. Each line is
        ''' internally joined with LineDelimiter, which ParseLines depends on to split the list
        ''' before ParseLine splits each line.
        ''' </summary>
        Friend Function ToText() As String

            Dim MyTAB As String = GlobalState.LineListDelimiter
            Dim code As String = Header.ToString & MyTAB & LineCount.ToString

            For a As Integer = 0 To LineCount
                code &= MyTAB & Lines(a).ToText()
            Next

            Return code

        End Function

        ''' <summary>
        ''' Reads text from ToText. Header is read from element 1, LineCount from element 2 and the
        ''' lines from element 3 on; more than 12 elements are required, or the list is Reset.
        ''' </summary>
        Friend Sub ParseLines(ByVal MyCode As String)

            Dim array() As String = {StringTable.GetString(1344152)}
            Dim retcount As Integer = DelimitedTextParser.Parse(MyCode, GlobalState.LineListDelimiter, array)
            If retcount > 12 Then
                Dim x As Integer

                x += 1
                Header = CInt(ShapeDataIo.ParseNumericOrDefault(array(x)))
                x += 1
                LineCount = CInt(ShapeDataIo.ParseNumericOrDefault(array(x)))

                ' With x at 2, the lines fill elements 3 to LineCount + 3, so LineCount may be at
                ' most min(retcount, UBound) - 3. Example: retcount 15 and UBound 15 allow
                ' LineCount 12 (13 lines), while 13 or any negative value resets the list.
                If LineCount < 0 OrElse LineCount > Math.Min(retcount, UBound(array)) - x - 1 Then
                    Reset()
                    Exit Sub
                End If

                'Doing my loop
                ReDim Lines(LineCount)
                For a As Integer = 0 To LineCount
                    x += 1
                    ' Each element is handed whole to ParseLine, which splits it again on
                    ' LineDelimiter.
                    Lines(a).ParseLine(array(x))
                Next
            Else
                Reset()
            End If

        End Sub

    End Structure


    Partial Structure FillStructureList : Implements ICloneable

        Public Header As Integer
        ''' <summary>
        ''' FillCount is the highest index; Fills holds FillCount + 1 entries.
        ''' </summary>
        Public FillCount As Integer
        Public Fills() As FillStructure

        ''' <summary>
        ''' Deep copy that clones each fill into a new array. Fills must reach index FillCount.
        ''' </summary>
        Friend Function Clone() As Object

            Dim result As FillStructureList
            Dim a As Integer

            With result
                .Header = Header
                .FillCount = FillCount
                ReDim .Fills(.FillCount)
                For a = 0 To .FillCount
                    .Fills(a) = CType(Fills(a).Clone, FillStructure)
                Next

            End With

            Return result

        End Function

        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return Clone()
        End Function


        ''' <summary>
        ''' Gives each fill slot the default color at the same index, up to the bound from the
        ''' constant table.
        ''' </summary>
        Friend Sub LoadFills()

            Header = 0
            FillCount = ConstantTable2.ConstantHashValue(76)
            ReDim Fills(FillCount)
            For a As Integer = 0 To FillCount
                Fills(a).SetColor(GlobalState.DefaultColors.Colors(a))
            Next

        End Sub

        ''' <summary>
        ''' Getting the Fill code
        ''' </summary>
        Friend Function ToText() As String

            ' Header, FillCount, then each serialized fill, joined with FillListDelimiter.
            Dim MyTAB As String = GlobalState.FillListDelimiter
            Dim str As String = Header.ToString & MyTAB & FillCount.ToString
            For a As Integer = 0 To FillCount
                str &= MyTAB & Fills(a).Serialize()
            Next
            Return str

        End Function


        ''' <summary>
        ''' Mirrors ParseLines: more than 12 elements are required, Header is read from element 1,
        ''' FillCount from element 2, and the fills from element 3 onward.
        ''' </summary>
        Friend Sub ParseFills(cbk As String)

            Dim x As Integer
            Dim index As Integer
            Dim array() As String = {StringTable.GetString(1351151)}

            Dim retcount As Integer = DelimitedTextParser.Parse(cbk, GlobalState.FillListDelimiter, array)
            If retcount > 12 Then
                index += 1
                Header = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))
                index += 1
                FillCount = CInt(ShapeDataIo.ParseNumericOrDefault(array(index)))

                ' The same bound check as ParseLines: the fills must end at or before both
                ' retcount and the array's upper bound, and a negative count resets the list.
                If FillCount < 0 OrElse FillCount > Math.Min(retcount, UBound(array)) - index - 1 Then
                    Reset()
                    Exit Sub
                End If

                'Doing my loop
                ReDim Fills(FillCount)
                For x = 0 To FillCount
                    index += 1
                    ' Each element is one whole serialized fill.
                    Fills(x).Deserialize(array(index))
                Next
            Else
                Reset()
            End If

        End Sub

    End Structure


    Partial Structure ColorList : Implements ICloneable

        ''' <summary>
        ''' ColorCount is used as a highest index; Colors holds ColorCount + 1 entries.
        ''' </summary>
        Public ColorCount As Integer
        Public Colors() As System.Drawing.Color

        Friend Function Clone() As Object

            Dim result As ColorList
            Dim a As Integer

            With result
                ' The copy's size comes from the constant table, not from this list's ColorCount,
                ' so Colors must reach that index. The colors are value types and are copied
                ' element by element.
                .ColorCount = ConstantTable2.ConstantHashValue(76)
                ReDim .Colors(.ColorCount)
                For a = 0 To .ColorCount
                    .Colors(a) = Colors(a)
                Next

            End With

            Return result

        End Function

        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return Clone()
        End Function

    End Structure


End Module
