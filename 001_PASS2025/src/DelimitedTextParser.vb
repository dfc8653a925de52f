''' <summary>
''' Splits text into 1-based string arrays and converts such text into numbers; element 0 of every
''' output array is left unused. parse, DAPparse, parse_removespace and parse_delimstring share one
''' scan: walk the characters, close a segment at each delimiter, store the remainder as the last
''' segment and return the segment count. parse_dodecode rewrites unwanted strings to a separator
''' and splits through parse_removespace. parse_getvaluelist and parse_getdouble build on it to read
''' number lists and ranges, and parse_getdouble also uses parse on each field. The remaining
''' routines strip characters before conversion, read the second field of a pair, or split off
''' trailing digits.
''' </summary>
Module DelimitedTextParser

#Region "Parse Routines"

    ''' <summary>
    ''' Each character of parsechar is a separate delimiter. For example, "a,,b" with "," gives
    ''' outstring(1)="a", (2)="", (3)="b" and returns 3. Empty input returns 1 with outstring(1)="",
    ''' so the count is never below 1.
    ''' </summary>
    Public Function parse(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        ' parses a string based on common delimitors
        Dim segptr As Integer
        Dim i As Integer
        Dim start As Integer
        Dim stop1 As Integer
        Dim length As Integer
        ' A string of n characters yields at most n+1 segments, so this buffer cannot be overrun
        ' before it is trimmed.
        Dim bufsize As Integer = Len(instring) + 24
        start = 1
        ReDim outstring(bufsize)
        segptr = 1
        stop1 = Len(instring)
        For i = 1 To stop1
            ' InStr returns a position, so any nonzero value counts as a match.
            If InStr(parsechar, Mid(instring, i, 1)) Then
                length = i - start
                If length > 0 Then
                    outstring(segptr) = Mid(instring, start, length)
                Else
                    outstring(segptr) = ""
                End If
                segptr += 1
                start = i + 1
            End If
        Next
        ' Text after the last delimiter becomes the final segment, so a trailing delimiter leaves
        ' an empty last element.
        outstring(segptr) = Mid(instring, start)
        Dim result As Integer = segptr
        ' Trimming makes UBound equal to the returned count.
        ReDim Preserve outstring(segptr)
        Return result
    End Function

    ''' <summary>
    ''' Splits like parse, but the array is kept at least startptr long, and cleanempty = 1 applies
    ''' a string replacement to each element. The return value is the real segment count, which may
    ''' be less than UBound.
    ''' </summary>
    Public Function DAPparse(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String, ByRef startptr As Integer, ByRef cleanempty As Integer) As Integer
        ' parses a string based on common delimitors
        Dim segptr As Integer
        Dim i As Integer
        Dim start As Integer
        Dim stop1 As Integer
        Dim length As Integer
        Dim lim1 As Integer
        Dim bufsize As Integer = Len(instring) + 24
        i = 1
        stop1 = Len(instring)
        start = 1
        ReDim outstring(bufsize)
        segptr = 1
        For i = 1 To stop1
            If InStr(parsechar, Mid(instring, i, 1)) Then
                length = i - start
                If length > 0 Then
                    outstring(segptr) = Mid(instring, start, length)
                Else
                    outstring(segptr) = ""
                End If
                segptr += 1
                start = i + 1
            End If
        Next
        outstring(segptr) = Mid(instring, start)

        lim1 = segptr
        ' For example, "a;b" split on ";" with startptr 5 returns 2 while UBound is 5; elements 3
        ' to 5 stay Nothing.
        If segptr <= startptr Then
            lim1 = startptr
            ReDim Preserve outstring(startptr)
        Else
            ReDim Preserve outstring(segptr)
        End If
        ' Len(Nothing) is 0, so padded elements are skipped by this replacement pass.
        If cleanempty = 1 Then
            For i = 1 To lim1
                If Len(outstring(i)) > 0 AndAlso InStr(outstring(i), StringTable.GetString(2667026)) > 0 Then
                    outstring(i) = TextFormatter.ReplaceAll(outstring(i), StringTable.GetString(2667026), StringTable.GetString(2667496))
                End If
            Next
        End If
        Return segptr
    End Function

    ''' <summary>
    ''' instring is ByVal, so these replacements never reach the caller's string.
    ''' </summary>
    Public Function parse_dodecode(ByVal instring As String, ByRef outstring() As String) As Integer
        ' special parse for removing quotes and unwanted characters in text
        instring = Replace(instring, SpreadFormats.QuoteMark, StringTable.GetString(2657392))
        instring = Replace(instring, StringTable.GetString(2680325), StringTable.GetString(2657392))
        instring = Replace(instring, StringTable.GetString(2680526), StringTable.GetString(2657392))
        ' Replace does not rescan its own output, so the pass repeats until no occurrence remains.
        Do While InStr(instring, StringTable.GetString(2680512)) > 0
            instring = Replace(instring, StringTable.GetString(2680512), StringTable.GetString(2657392))
        Loop
        Return parse_removespace(instring, outstring)
    End Function

    ''' <summary>
    ''' Sub form of parse_dodecode, which hands the count back through i.
    ''' </summary>
    Public Sub dodecode(ByRef i As Integer, ByRef imstring As String, ByRef outstring() As String)
        i = parse_dodecode(imstring, outstring)
    End Sub

    ''' <summary>
    ''' value is rebuilt here and any earlier contents are lost.
    ''' </summary>
    Public Function parse_getvaluelist(ByRef op As Integer, ByRef instring As String, ByRef value() As Double) As Integer
        ' parses a list of numbers into value, skipping entries that are not numbers
        ' with op = 1 the values move up one place and value(1) is set
        Dim i As Integer
        Dim j As Integer
        Dim n As Integer
        Dim e As Integer
        Dim rterror As Integer
        Dim number As Double
        Dim a As String
        Dim clearstring(1) As String

        a = Trim(instring)
        If Len(a) > 0 Then
            j = parse_dodecode(a, clearstring)
            ' One slot more than the field count leaves room for the op = 1 shift even when every
            ' field is numeric.
            ReDim value(j + 1)
            i = 0
            For n = 1 To j
                ' Fields that fail conversion are dropped, so i counts only numbers and later
                ' slots stay 0.
                NumericHelpers.GetNumberOrDefault(clearstring(n), number, rterror)
                If rterror = 0 Then
                    i += 1
                    value(i) = number
                End If
            Next
        Else
            i = 0
            ReDim value(1)
        End If

        ' Example: "3 5" with op = 1 gives value(1)=1, (2)=3, (3)=5 and still returns 2. With
        ' empty input, the loop does not run and only value(1)=1 is set.
        If op = 1 Then
            For e = i + 1 To 2 Step -1
                value(e) = value(e - 1)
            Next
            value(1) = 1
        End If
        Return i
    End Function

    ''' <summary>
    ''' Collapses one string into the separator string until none remains, then splits on the
    ''' separator's characters in the same way as parse.
    ''' </summary>
    Public Function parse_removespace(ByVal instring As String, ByRef outstring() As String) As Integer
        ' splits on white space after reducing repeated separators
        Dim segptr As Integer
        Dim i As Integer
        Dim start As Integer
        Dim stop1 As Integer
        Dim length As Integer
        Dim bufsize As Integer
        Dim parsechar As String

        Do While InStr(instring, StringTable.GetString(2680637)) > 0
            instring = TextFormatter.ReplaceWithCompareMode(0, instring, StringTable.GetString(2680637), StringTable.GetString(2680624))
        Loop
        ' n characters give at most n+1 segments, so len+1 is enough.
        bufsize = Len(instring) + 1
        start = 1
        segptr = 1
        parsechar = StringTable.GetString(2680624)
        ReDim outstring(bufsize)
        stop1 = Len(instring)
        For i = 1 To stop1
            If InStr(parsechar, Mid(instring, i, 1)) Then
                length = i - start
                If length > 0 Then
                    outstring(segptr) = Mid(instring, start, length)
                Else
                    outstring(segptr) = ""
                End If
                segptr += 1
                start = i + 1
            End If
        Next
        outstring(segptr) = Mid(instring, start)
        Dim result As Integer = segptr
        ReDim Preserve outstring(segptr)
        Return result
    End Function

    ''' <summary>
    ''' Characters are removed from the local copy clear1. A remainder that is not numeric gives 0,
    ''' so 0 also means failure.
    ''' </summary>
    Public Sub parse_cleandouble(ByRef stripchars As String, ByRef instring As String, ByRef value As Double)
        ' removes every character of stripchars from instring and converts the rest to a double
        Dim i As Integer
        Dim stop1 As Integer
        Dim ch As String
        Dim clear1 As String = instring
        i = 1
        stop1 = Len(stripchars)
        For i = 1 To stop1
            ch = Mid(stripchars, i, 1)
            TextFormatter.RemoveAll(clear1, ch)
        Next
        If IsNumeric(clear1) Then
            value = NumericHelpers.ParseAndNormalize(clear1)
        Else
            value = 0
        End If
    End Sub

    ''' <summary>
    ''' Each whitespace field, after parse_dodecode, is a single value or a range split by delim,
    ''' optionally followed by a step marker and a step. Ends are clamped to [minv, maxv]; the step
    ''' is not. With range delimiter D and step marker S, "2D8S3" adds 2, 5, 8, and "8D2" is swapped
    ''' to 2..8, adding seven values. Returns the total count written from value(1).
    ''' </summary>
    Public Function parse_getdouble(ByVal op As Integer, ByVal inline As String, ByRef value() As Double, ByVal minv As Double, ByVal maxv As Double) As Integer
        ' parses a string for a list of numbers, ranges and stepped ranges
        ' each value is restricted to minv to maxv
        Dim b As Integer
        Dim a As String
        Dim ctr As Integer
        Dim i As Integer
        Dim parstype As Integer
        Dim nstep As Integer
        Dim lpp, vstart, vend, delta As Double
        Dim delim As String
        Dim numarray(1) As String
        Dim vvaluex(1) As String
        Dim sp(1) As String

        If op = 0 Then
            delim = StringTable.GetString(2679545)
        Else
            delim = StringTable.GetString(2679531)
        End If

        a = Trim(inline)
        If Len(a) < 1 Then
            ctr = 0
        Else
            ' Capacity starts at 149 and grows in blocks of 149.
            nstep = 149
            b = parse_dodecode(a, numarray)
            ctr = 0
            ReDim value(nstep)
            For i = 1 To b
                a = Trim(numarray(i))
                If Len(a) > 0 Then

                    parstype = parse(a, delim, vvaluex)
                    Select Case parstype

                        Case 1
                            If IsNumeric(vvaluex(1)) Then
                                vstart = NumericHelpers.ParseAndNormalize(vvaluex(1))
                                If vstart < minv Then vstart = minv
                                If vstart > maxv Then vstart = maxv
                            Else
                                ' A non-numeric end is set to ConstantTable2.ConstantKeyValue(9),
                                ' which the check below treats as "add nothing for this field".
                                vstart = ConstantTable2.ConstantKeyValue(9)
                            End If
                            vend = vstart
                            delta = 1

                        Case 2
                            ' This string is stripped from the second part before looking for the
                            ' step marker.
                            TextFormatter.RemoveAll(vvaluex(2), StringTable.GetString(2679525))
                            If InStr(vvaluex(2), StringTable.GetString(2679508)) = 0 Then
                                delta = 1
                                If IsNumeric(vvaluex(1)) Then
                                    vstart = NumericHelpers.ParseAndNormalize(vvaluex(1))
                                    If vstart < minv Then vstart = minv
                                    If vstart > maxv Then vstart = maxv
                                Else
                                    vstart = ConstantTable2.ConstantKeyValue(9)
                                End If

                                If IsNumeric(vvaluex(2)) Then
                                    vend = NumericHelpers.ParseAndNormalize(vvaluex(2))
                                    If vend < minv Then vend = minv
                                    If vend > maxv Then vend = maxv
                                Else
                                    vend = ConstantTable2.ConstantKeyValue(9)
                                End If
                            Else
                                ' The marker was found, so parse yields at least two parts. An
                                ' empty or non-numeric step falls back to 1.
                                parse(vvaluex(2), StringTable.GetString(2679508), sp) ' the end value and the step
                                If IsNumeric(vvaluex(1)) Then
                                    vstart = NumericHelpers.ParseAndNormalize(vvaluex(1))
                                    If vstart < minv Then vstart = minv
                                    If vstart > maxv Then vstart = maxv
                                Else
                                    vstart = ConstantTable2.ConstantKeyValue(9)
                                End If

                                If IsNumeric(sp(1)) Then
                                    vend = NumericHelpers.ParseAndNormalize(sp(1))
                                    If vend < minv Then vend = minv
                                    If vend > maxv Then vend = maxv
                                Else
                                    vend = ConstantTable2.ConstantKeyValue(9)
                                End If

                                If IsNumeric(sp(2)) Then
                                    delta = NumericHelpers.ParseAndNormalize(sp(2))
                                Else
                                    delta = 1
                                End If
                            End If

                        ' Three or more parts make both ends the skip value, so the field
                        ' contributes nothing.
                        Case Else
                            vstart = ConstantTable2.ConstantKeyValue(9)
                            vend = ConstantTable2.ConstantKeyValue(9)
                    End Select

                    ' After this swap vstart <= vend for ordinary numbers, so a negative step
                    ' entered by the user becomes positive below.
                    If vstart > vend Then
                        NumericHelpers.SwapDoubleRefs(vstart, vend)
                    End If

                    If vstart <> ConstantTable2.ConstantKeyValue(9) And vend <> ConstantTable2.ConstantKeyValue(9) Then
                        If vstart <= vend Then
                            delta = Math.Abs(delta)
                        Else
                            delta = -Math.Abs(delta)
                        End If

                        ' A zero step would never reach vend, so it is forced to 1.
                        If delta = 0 Then
                            delta = 1
                        End If

                        For lpp = vstart To vend Step delta
                            ctr += 1
                            ' Growth stops once nstep would pass GlobalState.MaxRangeValues.
                            If ctr > nstep Then
                                nstep = nstep + 149
                                ' Past GlobalState.MaxRangeValues values the user is shown the input and a
                                ' run-time error is raised, so no count is returned.
                                If nstep <= GlobalState.MaxRangeValues Then
                                    ReDim Preserve value(nstep)
                                Else
                                    LegacyMessageBox.ShowVisualBasicMessage(StringTable.GetString(2686192) & inline, MsgBoxStyle.OkOnly, Nothing)
                                    Error ConstantTable2.ConstantHashValue(4853)
                                End If
                            End If
                            value(ctr) = lpp
                        Next
                    End If
                End If
            Next i
            ' Releases the work arrays; value keeps its full capacity, and only the first ctr
            ' entries are meaningful.
            ReDim numarray(0)
            ReDim vvaluex(0)

            a = ""
        End If

        Return ctr
    End Function

    ''' <summary>
    ''' Returns 0 unless the text splits into exactly two fields with a numeric second field. For
    ''' example, "x" plus the delimiter plus "7" gives 7. CInt rounds a fractional field to the
    ''' nearest integer.
    ''' </summary>
    Public Function parse_getintcsv(value As Object) As Integer
        ' this extracts the single integer from the second field of a pair
        Dim clearstring() As String = Nothing
        Dim i As Integer
        i = parse(CStr(value), StringTable.GetString(2685931), clearstring)
        If i = 2 Then
            If IsNumeric(clearstring(2)) Then
                parse_getintcsv = CInt(clearstring(2))
            Else
                parse_getintcsv = 0
            End If
        Else
            parse_getintcsv = 0
        End If
    End Function

    ''' <summary>
    ''' Example: "Item12" gives prefix "Item" and number 12. "123" has no non-digit, so lastpos
    ''' stays 0, prefix is "" and number is 123. Text with no trailing digits gives number 0.
    ''' </summary>
    Public Sub parse_trailingnumber(ByRef instring As String, ByRef prefix As String, ByRef number As Integer)
        ' splits a text into its leading part and the number made by its trailing digits
        Dim n As Integer = instring.Length
        Dim digits As String = ""
        Dim lastpos As Integer = 0
        Dim i As Integer
        Dim ch As String
        For i = n To 1 Step -1
            ch = Mid(instring, i, 1)
            ' The scan stops at the first character from the end that is not numeric.
            If IsNumeric(ch) Then
                digits = ch & digits
            Else
                lastpos = i
                Exit For
            End If
        Next

        ' Digits that overflow Integer fail TryParse and give 0.
        If Len(digits) = 0 OrElse Not Integer.TryParse(digits, number) Then
            number = 0
        End If

        If lastpos >= 1 Then
            ' lastpos is the last non-digit, so the prefix keeps that character and everything
            ' before it.
            prefix = Mid(instring, 1, lastpos)
        Else
            prefix = ""
        End If
    End Sub

    ''' <summary>
    ''' The whole of parsechar is one delimiter. Example: "a::b" with "::" gives "a" and "b" and
    ''' returns 2. Input shorter than the delimiter skips the loop and comes back whole as one
    ''' segment.
    ''' </summary>
    Public Function parse_delimstring(ByVal instring As String, ByVal parsechar As String, ByRef outstring() As String) As Integer
        ' parses a string on a delimiter of several characters
        Dim segptr As Integer
        Dim i As Integer
        Dim start As Integer
        Dim stop1 As Integer
        Dim length As Integer
        Dim bufsize As Integer
        Dim delimlength As Object = Len(parsechar)
        i = 1
        bufsize = Len(instring) + 24
        start = 1
        ReDim outstring(bufsize)
        ' The last position where a full delimiter still fits inside instring.
        stop1 = CInt(Len(instring) - delimlength + 1)
        segptr = 1
        For i = 1 To stop1
            ' The window has the delimiter's own length, so a match means it equals parsechar. The
            ' test i >= start stops a match from beginning inside a delimiter that was just
            ' consumed.
            If i >= start AndAlso InStr(parsechar, Mid(instring, i, CInt(delimlength))) > 0 Then
                length = i - start
                If length > 0 Then
                    outstring(segptr) = Mid(instring, start, length)
                Else
                    outstring(segptr) = ""
                End If
                segptr += 1
                ' The next segment starts right after the whole delimiter.
                start = CInt(i + delimlength)
            End If
        Next
        outstring(segptr) = Mid(instring, start)
        Dim result As Integer = segptr
        ReDim Preserve outstring(segptr)
        Return result
    End Function

#End Region

End Module
