Partial Module ChartRenderer

    <Serializable>
    Partial Structure FontType2
        Implements System.ICloneable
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
        ''' cast the result back to FontType2. FontName is shared, but strings cannot be changed in
        ''' place.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim aDB As New FontType2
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

    End Structure

    Partial Structure TextLineStructure2


        ''' <summary>
        ''' The arrays must be allocated first, so call this after AllocateArrays or any
        ''' Apply...Style method. A style method called afterwards clears everything set here.
        ''' </summary>
        Friend Sub ApplyLayoutDefaults(ByVal xGIS As Int32)

            ' Shifts and locations are reset in both slots. Alignment, rotation and margins below
            ' are written only to the slot chosen by LayType, so the other slot keeps its earlier
            ' values.
            ShiftH(0) = 0
            ShiftV(0) = 0
            LocationH(0) = CStr(0)
            LocationV(0) = CStr(0)
            ShiftH(1) = 0
            ShiftV(1) = 0
            LocationH(1) = CStr(0)
            LocationV(1) = CStr(0)

            ' A value outside 0 to 16 resets only the shifts and locations above and leaves
            ' LayType unchanged.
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
        ''' ReDim without Preserve throws away the old arrays. Every call resets all layout values
        ''' to 0, and LocationH and LocationV to Nothing rather than "".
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
        ''' Resets the layout arrays, then sets the text, colour and font look. Font Version, Angle
        ''' and the font numbers keep their old values, and so does the line's own Version.
        ''' </summary>
        Friend Sub ApplyPlainStyle(ByVal xActive As Int32, ByVal xText As String)

            ' The arrays are reset here, so locations stay Nothing until ApplyLayoutDefaults or
            ' LoadFromString fills them.
            Call AllocateArrays()

            Active = xActive
            Text = xText
            Color = 3462
            Transparency = 0
            With Font
                .Bold = 0
                .Italics = 0
                .Underline = 0
                .FontName = StringTable.atpd(1344440)
                .Size = 3
            End With

        End Sub

        ''' <summary>
        ''' Same as ApplyPlainStyle except for the font name and size.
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
                .FontName = StringTable.atpd(1344396)
                .Size = 4
            End With

        End Sub

        ''' <summary>
        ''' Same as ApplyPlainStyle except the font is bold and uses a different name and size.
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
                .FontName = StringTable.atpd(1344499)
                .Size = 25
            End With

        End Sub

        ''' <summary>
        ''' Same as ApplyPlainStyle except for the font name and size.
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
                .FontName = StringTable.atpd(1351587)
                .Size = 25
            End With

        End Sub

        ''' <summary>
        ''' Same as ApplyPlainStyle except for the font name and size.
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
                .FontName = StringTable.atpd(1351577)
                .Size = 24
            End With

        End Sub

        ''' <summary>
        ''' Reverses ToDelimitedString. Fields are read by position, so this order and the write
        ''' order must change together.
        ''' </summary>
        Friend Sub LoadFromString(ByVal xString As String)
            Dim aPos As Int32
            Dim stArr() As String = {StringTable.atpd(1351573)}
            Dim I As Int32 = DelimitedTextParser.anvm(xString, GlobalState.ajyb, stArr)

            Call AllocateArrays()

            ' An empty string, or one with a single field, gives an all-zero line. Here the
            ' locations are set to "" rather than left Nothing, and the font is parsed from a
            ' fixed default string.
            If I <= 1 Then
                Version = 0
                Active = 0
                Color = 0
                Font.ParseFontFields(StringTable.atpd(1351567))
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

            ' This repeats the reset done above. It is harmless, because the early-exit branch has
            ' already returned.
            Call AllocateArrays()

            aPos = 0
            aPos = aPos + 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            Active = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            Color = CInt(ShapeDataIo.ParseNumericOrDefault(stArr(aPos)))
            aPos = aPos + 1

            ' The whole font record takes up one field, so Font.Serialize must never put the
            ' separator inside its output.
            Font.ParseFontFields(stArr(aPos))
            aPos = aPos + 1

            ' Text and the location strings are stored as they are. If one of them contains the
            ' separator, every later field moves along by one when read back.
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
        ''' Writes 27 fields joined by 26 separators, with no separator at the end. The order must
        ''' match LoadFromString exactly.
        ''' </summary>
        Friend Function ToDelimitedString() As String

            ' A Nothing location, as left by AllocateArrays, is written as an empty field and
            ' comes back as "".
            Return Version.ToString & GlobalState.ajyb _
                      & Active.ToString & GlobalState.ajyb _
                      & Color.ToString & GlobalState.ajyb _
                      & Font.Serialize() & GlobalState.ajyb _
                      & Text & GlobalState.ajyb _
                      & Transparency & GlobalState.ajyb _
                      & LayType.ToString & GlobalState.ajyb _
                      & HortAlign(0).ToString & GlobalState.ajyb _
                      & LocationH(0) & GlobalState.ajyb _
                      & LocationV(0) & GlobalState.ajyb _
                      & MarginAbove(0).ToString & GlobalState.ajyb _
                      & MarginBelow(0).ToString & GlobalState.ajyb _
                      & Rotation(0).ToString & GlobalState.ajyb _
                      & ShiftH(0).ToString & GlobalState.ajyb _
                      & ShiftV(0).ToString & GlobalState.ajyb _
                      & VertAlign(0).ToString & GlobalState.ajyb _
                      & VertPosition(0).ToString & GlobalState.ajyb _
                      & HortAlign(1).ToString & GlobalState.ajyb _
                      & LocationH(1) & GlobalState.ajyb _
                      & LocationV(1) & GlobalState.ajyb _
                      & MarginAbove(1).ToString & GlobalState.ajyb _
                      & MarginBelow(1).ToString & GlobalState.ajyb _
                      & Rotation(1).ToString & GlobalState.ajyb _
                      & ShiftH(1).ToString & GlobalState.ajyb _
                      & ShiftV(1).ToString & GlobalState.ajyb _
                      & VertAlign(1).ToString & GlobalState.ajyb _
                      & VertPosition(1).ToString

        End Function

    End Structure

End Module
