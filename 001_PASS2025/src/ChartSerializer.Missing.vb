Option Strict Off
Option Explicit On

''' <summary>
''' The two record routines of ChartSerializer that its other pieces call but none holds: the
''' fill reader (the counterpart of SerializeFill) and the writer of one line-group record (the
''' counterpart of ParseLineFormat).
''' </summary>
Partial Module ChartSerializer

    ''' <summary>
    ''' Reads a fill record as SerializeFill writes it: version, brush type, gradient type, angle,
    ''' centre X, centre Y, the packed solid colour, then the gradient as one nested field that
    ''' LoadGradient splits again. Fields start at parts(1). Text with too few fields gives a solid
    ''' white fill.
    ''' </summary>
    Public Sub LoadFill(ByRef text As String, ByRef fill As ChartModel.FillStructure)
        Dim parts() As String = {""}
        If DelimitedTextParser.SplitFields(text, StringTable.GetString(2607107), parts) < 7 Then
            ButtonImages.SetSolidFill(fill, Color.White.ToArgb)
            Exit Sub
        End If
        Dim index As Integer = 0
        With fill
            index += 1 : .Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += 1 : .BrushType = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += 1 : .GradientType = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += 1 : .Angle = CSng(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += 1 : .Center.X = CSng(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += 1 : .Center.Y = CSng(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += 1 : .SolidColor = Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(parts(index))))
            ' The gradient is the last field; a record without it keeps a one-stop white gradient.
            If index + 1 <= UBound(parts) Then
                index += 1
                LoadGradient(parts(index), .Gradient)
            Else
                ButtonImages.SetOneColorGradient(.Gradient, Color.White)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes one line group in the layout ParseLineFormat reads back: version and the four type
    ''' flags, then transparency, width, the arrows and pattern (with its eight spaces and eight
    ''' dashes when a pattern is chosen) and the fill, each only when its type flag is 0.
    ''' </summary>
    Public Function SerializeLineGroup(ByRef group As ChartModel.LineFormatStructure) As String
        Dim sep As String = StringTable.GetString(2663158)
        Dim s As New System.Text.StringBuilder
        With group
            s.Append(.Version.ToString()).Append(sep).Append(.FillType.ToString()).Append(sep).Append(.StyleType.ToString())
            s.Append(sep).Append(.TransparencyType.ToString()).Append(sep).Append(.WidthType.ToString())
            If .TransparencyType = 0 Then s.Append(sep).Append(.Transparency.ToString())
            If .WidthType = 0 Then s.Append(sep).Append(.Style.Width.ToString())
            If .StyleType = 0 Then
                With .Style
                    s.Append(sep).Append(.BeginArrow.ToString()).Append(sep).Append(.EndArrow.ToString())
                    With .Pattern
                        s.Append(sep).Append(.PatternChoice.ToString())
                        If .PatternChoice <> 0 Then
                            For Each v As Integer In New Integer() {.Space1, .Space2, .Space3, .Space4, .Space5, .Space6, .Space7, .Space8,
                                                                    .Dash1, .Dash2, .Dash3, .Dash4, .Dash5, .Dash6, .Dash7, .Dash8}
                                s.Append(sep).Append(v.ToString())
                            Next
                        End If
                    End With
                End With
            End If
            If .FillType = 0 Then s.Append(sep).Append(SerializeFill(.Fill))
        End With
        Return s.ToString()
    End Function

End Module
