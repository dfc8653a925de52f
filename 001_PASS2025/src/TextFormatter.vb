' Turns numbers and strings into display text. Numbers are scaled against a base and formatted
' with a clamped number of decimal places, using patterns from GlobalState.NumberFormats.
' Substrings are replaced or removed in InStr-driven loops, and text is word-wrapped by character
' count or by pixel width measured through a Graphics object. The splitting helpers use
' DelimitedTextParser to cut text into word or part arrays, which are read from index
' ConstantHashValue(1) up to the returned count. Separators, suffixes and labels come from
' StringTable.GetText, and the Sub routines return their results through ByRef parameters.
Partial Module TextFormatter
    'Scales a value relative to a base value and formats it
    Public Sub ApplyFormattedValue(ByRef baseValue As Double, ByRef value As Double, ByRef relative As Integer, ByRef decimals As Integer, ByRef relativeDecimals As Integer, ByRef result As Double, ByRef text As Object)
        ' A value equal to ConstantKeyValue(9) passes through unscaled. When relative is nonzero,
        ' a base equal to ConstantKeyValue(9) also produces ConstantKeyValue(9), and a relative of
        ' 0 skips scaling altogether.
        If value = ConstantTable2.ConstantKeyValue(9) Then
            result = ConstantTable2.ConstantKeyValue(9)
        ElseIf relative = 0 Then
            result = value
        ElseIf baseValue = ConstantTable2.ConstantKeyValue(9) Then
            result = ConstantTable2.ConstantKeyValue(9)
        ElseIf baseValue = ConstantTable2.ConstantKeyValue(5) Then
            result = value
        Else
            ' In the general case the value is multiplied by ConstantKeyValue(10) and divided by
            ' the base. A base equal to ConstantKeyValue(5) was already routed around this line.
            result = value * ConstantTable2.ConstantKeyValue(10) / baseValue
        End If
        ' Only a relative equal to ConstantHashValue(1) uses relativeDecimals and gets the
        ' StringTable suffix appended. Any other nonzero relative is still scaled, but it is
        ' formatted with decimals and no suffix.
        If relative = ConstantTable2.ConstantHashValue(1) Then
            text = FormatValue(result, relativeDecimals) & StringTable.GetText(3075891)
            Exit Sub
        End If
        text = FormatValue(result, decimals)
    End Sub

    Public Function FormatValue(ByRef value As Object, ByRef decimals As Integer) As String
        Dim places As Integer = decimals
        ' places is clamped between ConstantHashValue(0) and ConstantHashValue(4) before it
        ' indexes GlobalState.NumberFormats. The clamp works on a local copy, so the caller's
        ' decimals is left as passed.
        places = NumericHelpers.MinInt(places, ConstantTable2.ConstantHashValue(4))
        places = NumericHelpers.MaxInt(places, ConstantTable2.ConstantHashValue(0))
        Return FormatWithPattern(value, GlobalState.NumberFormats(places))
    End Function

    Public Function FormatRange(ByRef value As Object, ByRef lowDecimals As Integer, ByRef highDecimals As Integer) As String
        Dim lowPlaces As Integer = lowDecimals
        Dim highPlaces As Integer
        highPlaces = highDecimals
        ' Both place counts are clamped the same way, giving one pattern for the low part and one
        ' for the high part passed to FormatRangeWithPattern.
        lowPlaces = NumericHelpers.MaxInt(lowPlaces, ConstantTable2.ConstantHashValue(0))
        lowPlaces = NumericHelpers.MinInt(lowPlaces, ConstantTable2.ConstantHashValue(4))
        highPlaces = NumericHelpers.MaxInt(highPlaces, ConstantTable2.ConstantHashValue(0))
        highPlaces = NumericHelpers.MinInt(highPlaces, ConstantTable2.ConstantHashValue(4))
        Return FormatRangeWithPattern(value, GlobalState.NumberFormats(lowPlaces), GlobalState.NumberFormats(highPlaces))
    End Function

    'Replaces find with replacement, or with fallback when replacement is empty
    Public Function ReplaceWithFallback(ByRef text As String, ByRef find As String, ByRef replacement As String, ByRef fallback As String) As String
        Dim result As String
        Dim compareMode As Integer
        ' An empty replacement switches to fallback; Len of a Nothing string is also 0. Both
        ' branches pass the same compareMode to ReplaceWithCompareMode.
        If Len(replacement) > ConstantTable2.ConstantHashValue(0) Then
            compareMode = ConstantTable2.ConstantHashValue(0)
            result = ReplaceWithCompareMode(compareMode, text, find, replacement)
        Else
            compareMode = ConstantTable2.ConstantHashValue(0)
            result = ReplaceWithCompareMode(compareMode, text, find, fallback)
        End If
        Return result
    End Function

    Public Function ReplaceAll(ByRef text As String, ByRef find As String, ByRef replacement As String) As String
        Dim pos, start, findLen, replLen As Integer
        ' All splicing happens on the copy s, so the caller's text is not reassigned despite being
        ' ByRef.
        Dim s As String = text
        start = ConstantTable2.ConstantHashValue(1)
        pos = InStr(start, s, find, CType(ConstantTable2.ConstantHashValue(0), CompareMethod))
        replLen = Len(replacement)
        findLen = Len(find)
        ' The loop needs a nonempty find and a found position. After each splice the search
        ' resumes at pos + replLen, just past the inserted replacement, so a replacement that
        ' contains find is not rescanned.
        Do While findLen > ConstantTable2.ConstantHashValue(0) And pos > ConstantTable2.ConstantHashValue(0) And Not (start > Len(s) - findLen + ConstantTable2.ConstantHashValue(1))
            s = Left(s, pos - ConstantTable2.ConstantHashValue(1)) & replacement & Right(s, Len(s) - pos - findLen + ConstantTable2.ConstantHashValue(1))
            start = pos + replLen
            pos = InStr(start, s, find, CType(ConstantTable2.ConstantHashValue(0), CompareMethod))
        Loop
        Return s
    End Function

    Public Function ReplaceWithCompareMode(ByRef compareMode As Integer, ByRef text As String, ByRef find As String, ByRef replacement As String) As String
        Dim result As String
        Dim pos, start, findLen, replLen As Integer
        Dim s As String = text
        ' Empty text with an empty find returns replacement itself. Empty text with a nonempty
        ' find, or nonempty text with an empty find, returns the text unchanged.
        If Len(s) > ConstantTable2.ConstantHashValue(0) Then
            findLen = Len(find)
            If findLen > ConstantTable2.ConstantHashValue(0) Then
                replLen = Len(replacement)
                start = ConstantTable2.ConstantHashValue(1)
                ' compareMode is cast to CompareMethod, so it chooses binary or text comparison
                ' for every InStr here. As in ReplaceAll, restarting at pos + replLen keeps
                ' inserted replacements from being matched again.
                pos = InStr(ConstantTable2.ConstantHashValue(1), s, find, CType(compareMode, CompareMethod))
                If pos > ConstantTable2.ConstantHashValue(0) Then
                    Do While pos > ConstantTable2.ConstantHashValue(0) And Not (start > Len(s) - findLen + ConstantTable2.ConstantHashValue(1))
                        s = Left(s, pos - ConstantTable2.ConstantHashValue(1)) & replacement & Right(s, Len(s) - pos - findLen + ConstantTable2.ConstantHashValue(1))
                        start = pos + replLen
                        pos = InStr(start, s, find, CType(compareMode, CompareMethod))
                    Loop
                End If
            End If
        ElseIf Len(find) = 0 Then
            s = replacement
        End If
        result = s
        s = ""
        Return result
    End Function

    Public Sub RemoveAll(ByRef text As String, ByRef find As String)
        Dim pos As Integer
        ' Text shorter than ConstantHashValue(1) characters is reset to an empty string instead of
        ' being searched.
        If Len(text) < ConstantTable2.ConstantHashValue(1) Then
            text = ""
            Exit Sub
        End If
        pos = InStr(text, find, CType(ConstantTable2.ConstantHashValue(0), CompareMethod))
        Do While pos > ConstantTable2.ConstantHashValue(0)
            ' Each pass cuts out the first match and searches again from the start of the result.
            ' Pieces that join into a new occurrence of find are therefore removed too. MaxInt
            ' keeps the cut length at least ConstantHashValue(1).
            text = Left(text, pos - ConstantTable2.ConstantHashValue(1)) & Right(text, Len(text) - pos - NumericHelpers.MaxInt(Len(find), ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantHashValue(1))
            pos = InStr(text, find, CType(ConstantTable2.ConstantHashValue(0), CompareMethod))
        Loop
    End Sub

    'Splits text into lines of at most maxLength characters
    Public Sub SplitIntoLines(ByRef maxLength As Integer, ByRef text As String, ByRef lineCount As Integer, ByRef lines As String())
        Dim words As String() = Nothing
        Dim wordCount, w As Integer
        Dim candidate As String
        ' Two Replace passes run on the trimmed text before SplitWords. The first rewrites
        ' GetText(3074118), and the second rewrites GetText(3079496) into GetText(3074118). Their
        ' order matters: swapped, the other pass would rewrite what this second pass produces.
        wordCount = DelimitedTextParser.SplitWords(Replace(Replace(Trim(text), StringTable.GetText(3074118), StringTable.GetText(3079516), ConstantTable2.ConstantHashValue(1), -1, CType(ConstantTable2.ConstantHashValue(0), CompareMethod)), StringTable.GetText(3079496), StringTable.GetText(3074118), ConstantTable2.ConstantHashValue(1), -1, CType(ConstantTable2.ConstantHashValue(0), CompareMethod)), words)
        lineCount = ConstantTable2.ConstantHashValue(1)
        ' lines is sized by the word count, which is enough because each word starts at most one
        ' new line. Unused trailing entries are left in place here, whereas WrapTextByWidth trims
        ' them.
        ReDim lines(wordCount)
        For w = ConstantTable2.ConstantHashValue(1) To wordCount
            If Len(lines(lineCount)) = 0 Then
                lines(lineCount) = words(w)
            Else
                candidate = lines(lineCount) & StringTable.GetText(3065009) & words(w)
                ' A word placed on an empty line is never length-checked, so a single word longer
                ' than maxLength still gets a line of its own, longer than the limit.
                If Len(candidate) > maxLength Then
                    lineCount += ConstantTable2.ConstantHashValue(1)
                    lines(lineCount) = words(w)
                Else
                    lines(lineCount) = candidate
                End If
            End If
            ' This substitution is applied to the current line after every word, including lines
            ' that later receive more words.
            lines(lineCount) = Replace(lines(lineCount), StringTable.GetText(3065015), StringTable.GetText(3074118), ConstantTable2.ConstantHashValue(1), -1, CType(ConstantTable2.ConstantHashValue(0), CompareMethod))
        Next
    End Sub

    'Splits text into lines no wider than maxWidth when drawn with textFont
    Public Sub WrapTextByWidth(ByVal maxWidth As Single, ByRef text As String, ByRef lineCount As Integer, ByRef lines As String(), ByRef g As Graphics, ByRef textFont As Font)
        Dim words As String() = Nothing
        Dim wordCount, w As Integer
        Dim candidate As String
        Dim size As SizeF
        wordCount = DelimitedTextParser.SplitWords(Trim(text), words)
        ReDim lines(wordCount)
        lineCount = ConstantTable2.ConstantHashValue(1)
        For w = ConstantTable2.ConstantHashValue(1) To wordCount
            If Len(lines(lineCount)) = 0 Then
                lines(lineCount) = words(w)
            Else
                candidate = lines(lineCount) & StringTable.GetText(3065085) & words(w)
                ' Width is measured on the whole joined candidate through g.MeasureString, so the
                ' wrap depends on textFont and the Graphics object. A too-wide single word still
                ' occupies its own line.
                size = g.MeasureString(candidate, textFont)
                If size.Width > maxWidth Then
                    lineCount += ConstantTable2.ConstantHashValue(1)
                    lines(lineCount) = words(w)
                Else
                    lines(lineCount) = candidate
                End If
            End If
        Next
        ' Trimming to lineCount makes the array end at the last filled line.
        ReDim Preserve lines(lineCount)
    End Sub

    Public Function CountWrappedLines(ByVal maxWidth As Single, ByRef text As String, ByRef g As Graphics, ByRef textFont As Font) As Integer
        Dim lineCount As Integer
        Dim lines As String() = Nothing
        ' The full wrap is run and its lines discarded, so this count matches what WrapTextByWidth
        ' produces for the same inputs.
        WrapTextByWidth(maxWidth, text, lineCount, lines, g, textFont)
        Return lineCount
    End Function

    'Splits text into the parts before and after the first separator
    Public Sub SplitAroundFirst(ByRef text As String, ByRef separator As String, ByRef before As String, ByRef after As String)
        Dim pos, sepLen, textLen, i As Integer
        ' An empty separator or empty text puts the whole text in after and leaves before empty,
        ' the same result as the not-found case below.
        If Len(separator) = ConstantTable2.ConstantHashValue(0) Or Len(text) = ConstantTable2.ConstantHashValue(0) Then
            after = text
            before = ""
            Exit Sub
        End If
        pos = InStr(text, separator, CType(ConstantTable2.ConstantHashValue(0), CompareMethod))
        If InStr(text, separator, CType(ConstantTable2.ConstantHashValue(0), CompareMethod)) = 0 Then
            after = text
            before = ""
            Exit Sub
        End If
        after = ""
        textLen = Len(text)
        sepLen = Len(separator)
        before = ""
        ' Characters before pos go to before, and characters past the separator's last character
        ' go to after. The separator itself is dropped, and both parts are built one character at
        ' a time.
        For i = ConstantTable2.ConstantHashValue(1) To textLen
            If i < pos Then
                before = before & Mid(text, i, ConstantTable2.ConstantHashValue(1))
            ElseIf i > pos + sepLen - ConstantTable2.ConstantHashValue(1) Then
                after = after & Mid(text, i, ConstantTable2.ConstantHashValue(1))
            End If
        Next
    End Sub

    'Splits text into a head of about half its length and the remaining tail
    Public Sub SplitIntoHeadAndTail(ByRef text As Object, ByRef tail As Object, ByRef head As Object)
        Dim textLen, partCount, half, i, k As Integer
        Dim parts As String() = Nothing
        Dim headText, tailText As String
        Dim s As String = Trim(CStr(text))
        ' Text without the GetText(3065109) delimiter comes back whole in tail, untrimmed, with an
        ' empty head.
        If InStr(s, StringTable.GetText(3065109), CType(ConstantTable2.ConstantHashValue(0), CompareMethod)) = 0 Then
            head = ""
            tail = text
            Exit Sub
        End If
        textLen = Len(s)
        partCount = DelimitedTextParser.SplitOnDelimiter(s, StringTable.GetText(3065109), parts)
        ' With exactly ConstantHashValue(2) parts, head and tail come straight from the parser
        ' with no length balancing.
        If partCount = ConstantTable2.ConstantHashValue(2) Then
            head = parts(ConstantTable2.ConstantHashValue(1))
            tail = parts(ConstantTable2.ConstantHashValue(2))
            Exit Sub
        End If
        ' The target head length is the trimmed length divided by ConstantKeyValue(8), raised to
        ' at least ConstantHashValue(1).
        half = CInt(textLen / ConstantTable2.ConstantKeyValue(8))
        If half = 0 Then
            half = ConstantTable2.ConstantHashValue(1)
        End If
        i = ConstantTable2.ConstantHashValue(0)
        tailText = ""
        headText = ""
        Do
            i += ConstantTable2.ConstantHashValue(1)
            ' Each part is joined with the delimiter and the result trimmed, which drops the
            ' leading delimiter on the first pass. The loop also stops at partCount -
            ' ConstantHashValue(1), which leaves at least the last part for the tail.
            headText = Trim(headText & StringTable.GetText(3065109) & parts(i))
        Loop Until Not (Len(headText) < half) Or i = partCount - ConstantTable2.ConstantHashValue(1)
        ' The remaining parts are joined into tail the same way.
        For k = i + ConstantTable2.ConstantHashValue(1) To partCount
            tailText = Trim(tailText & StringTable.GetText(3065109) & parts(k))
        Next
        tail = tailText
        head = headText
    End Sub

    Public Function NormalizeValue(ByRef capitalize As Integer, ByRef value As Object) As Object
        Dim result As Object = Nothing
        ' Numeric values, including strings that IsNumeric accepts, pass through unchanged.
        If IsNumeric(value) Then
            result = value
        Else
            Dim rest As String
            Dim s As String = CStr(value)
            Dim textLen As Integer = Len(s)
            If textLen = 0 Then
                result = ""
            ElseIf textLen = ConstantTable2.ConstantHashValue(1) Then
                ' With capitalize equal to ConstantHashValue(1), a one-character string is
                ' upper-cased. A longer string keeps the prefix Left(s, ConstantHashValue(1)) as
                ' given and lower-cases the rest, so that prefix is not upper-cased.
                If capitalize = ConstantTable2.ConstantHashValue(1) Then
                    result = UCase(s)
                Else
                    result = s
                End If
            ElseIf capitalize = ConstantTable2.ConstantHashValue(1) Then
                rest = ""
                Dim first As String = Left(s, ConstantTable2.ConstantHashValue(1))
                rest = LCase(Right(s, textLen - ConstantTable2.ConstantHashValue(1)))
                result = first & rest
            Else
                result = s
            End If
        End If
        Return result
    End Function

    Public Function ToLetterLabel(ByRef index As Integer) As String
        Dim result As String
        Dim d As Integer = index
        ' An index from ConstantHashValue(1) to ConstantHashValue(66) becomes Chr of the index
        ' plus ConstantHashValue(92). Other indexes map through ConstantHashValue(89) when the
        ' inner range test holds, and otherwise become GetText(3065309) followed by the number.
        If d < ConstantTable2.ConstantHashValue(1) Or d > ConstantTable2.ConstantHashValue(66) Then
            If d >= ConstantTable2.ConstantHashValue(458) AndAlso d <= ConstantTable2.ConstantHashValue(94) Then
                result = CStr(Chr(index + ConstantTable2.ConstantHashValue(89)))
            Else
                result = StringTable.GetText(3065309) & CStr(index)
            End If
        Else
            result = CStr(Chr(index + ConstantTable2.ConstantHashValue(92)))
        End If
        Return result
    End Function

    Public Function QuoteText(ByVal text As String, Optional ByVal alternate As Boolean = False) As String
        Dim result As String
        ' alternate chooses GetText(3065368) instead of GetText(3065382) as the string placed on
        ' both sides. text is not escaped, so any such characters inside it are kept as they are.
        If Not alternate Then
            result = StringTable.GetText(3065382) & text & StringTable.GetText(3065382)
        Else
            result = StringTable.GetText(3065368) & text & StringTable.GetText(3065368)
        End If
        Return result
    End Function
End Module
