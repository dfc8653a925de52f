''' <summary>
''' Turns text with inline markers into styled runs for rich text boxes, and connects control events
''' to that formatting. The click handlers and the status-label updater pass a style code to
''' ApplyFormatting. AppendStyledText and the two tagged inserters build a FormatState and hand it
''' to RenderFormattedText. ReplaceReferences swaps reference markers for entries of the global
''' value, label or message tables. ParseMarkup strips matched open/close tag pairs out of text and
''' records each tag in a MatchInfo, while SetRunFont picks a run's point size from its style code
''' and builds its font.
''' </summary>
Module RichTextFormatter
    Private FontName As String = StringTable.GetText(2387082)
    ''' <summary>
    ''' Point sizes chosen by SetRunFont from a run's style code; normal and note text share the
    ''' same constant.
    ''' </summary>
    Private TitleFontSize As Single = ConstantTable2.FloatConstant(97)
    Private NoteFontSize As Single = ConstantTable2.FloatConstant(21)
    Private NormalFontSize As Single = ConstantTable2.FloatConstant(21)
    Private SmallFontSize As Single = ConstantTable2.FloatConstant(20)
    Private TitleColor As Color = Color.FromArgb(65, 65, 65)
    Private BodyColor As Color = Color.FromArgb(65, 65, 65)
    Private NoteColor As Color = Color.FromArgb(147, 147, 147)
    Private BorderColor As Color = Color.FromArgb(206, 206, 206)
    Private GridColor As Color = Color.FromArgb(206, 206, 206)
    Private ShadeColor As Color = Color.FromArgb(199, 199, 199)
    ''' <summary>
    ''' Holds the full prefixed text of the most recent InsertTaggedText or InsertTaggedBlock call.
    ''' </summary>
    Private LastTaggedText As String
    ''' <summary>
    ''' Layout of a piece of text: Runs is used from index 1 to RunCount, with slot 0 left empty,
    ''' which is how DrawToolTip reads it.
    ''' </summary>
    Friend Structure FormatState
        Public Text As String
        Public RunCount As Integer
        Public Runs() As TextRun
        Public TextSize As Size
        Public IsLocked As Boolean
        Public IsVisible As Boolean
    End Structure
    Friend Structure TextRun
        Public Text As String
        Public Tag As String
        Public Style As Integer
        Public X As Integer
        Public Y As Integer
        Public RunFont As Font
        Public ForeColor As Color
        Public Alignment As HorizontalAlignment
        Public Indent As Integer
        Public IsLink As Boolean
        Public Offset As Integer
        Public UseMessageBoxFont As Boolean
    End Structure
    ''' <summary>
    ''' Parallel arrays describing the tags ParseMarkup found, each filled at indices 1 to Count
    ''' with slot 0 unused.
    ''' </summary>
    Friend Structure MatchInfo
        Public Count As Integer
        Public Tokens() As String
        Public Lengths() As Integer
        Public StartPositions() As Integer
        Public EndPositions() As Integer
    End Structure

    ''' <summary>
    ''' ReDim to 0 leaves one empty slot, so the next run added goes at index 1; TextSize and the
    ''' two flags keep their old values.
    ''' </summary>
    Friend Sub ResetFormat(ByRef state As FormatState)
        state.Text = ""
        state.RunCount = 0
        ReDim state.Runs(0)
    End Sub
    ''' <summary>
    ''' The three click handlers differ only in the style code passed: 0 for title, 2 for note and 1
    ''' for item.
    ''' </summary>
    Friend Sub HandleTitleClick(ByVal sender As Object, ByVal e As EventArgs)
        ApplyFormatting(sender, 0)
    End Sub
    Friend Sub HandleNoteClick(ByVal sender As Object, ByVal e As EventArgs)
        ApplyFormatting(sender, 2)
    End Sub
    Friend Sub HandleItemClick(ByVal sender As Object, ByVal e As EventArgs)
        ApplyFormatting(sender, 1)
    End Sub
    ''' <summary>
    ''' The count comes from ApplyFormatting, and the label changes only when it is above zero; the
    ''' CType casts throw if the sender's form is not a PanelFrm.
    ''' </summary>
    Friend Sub UpdateStatusLabel(ByVal sender As Object, ByVal e As EventArgs)
        Dim count As Integer = ApplyFormatting(sender, 1)
        If count > 0 Then
            CType(CType(sender, Control).FindForm, PASS_2025.PanelFrm).StatusLabel2.Text = StringTable.GetText(2390322) & CStr(count)
        End If
    End Sub
    Friend Sub AppendStyledText(ByRef box As RichTextBox, Optional ByVal text As String = "")
        Dim state As New FormatState
        ' A numeric argument is taken as an index into the global message table rather than as
        ' literal text.
        If IsNumeric(text) = True Then
            state.Text = GlobalState.Messages(CInt(text))
        Else
            state.Text = text
        End If
        RenderFormattedText(box, state)
    End Sub

    ''' <summary>
    ''' Process.Start hands the clicked link text to the shell, which opens it with its default
    ''' handler.
    ''' </summary>
    Friend Sub OpenLink(ByVal sender As Object, ByVal e As LinkClickedEventArgs)
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub


    Friend Sub InsertTaggedText(ByRef box As RichTextBox, ByVal text As String)
        ' In quiet mode nothing is written and LastTaggedText keeps its previous value.
        If GlobalState.Options.QuietMode Then Exit Sub
        Dim state As New FormatState
        state.Text = StringTable.GetText(2390362) & text
        LastTaggedText = state.Text
        RenderFormattedText(box, state)
        ' Runs after rendering, so it acts on whatever selection RenderFormattedText left in
        ' place; InsertTaggedBlock skips this step.
        WindowHelpers.HighlightSelectionRed()
    End Sub
    Friend Sub InsertTaggedBlock(ByRef box As RichTextBox, ByVal text As String)
        If GlobalState.Options.QuietMode Then Exit Sub
        Dim state As New FormatState
        state.Text = StringTable.GetText(2388143) & text
        LastTaggedText = state.Text
        RenderFormattedText(box, state)
    End Sub

    Private Sub SetRunFont(ByRef run As TextRun, ByVal style As Integer, ByVal foreColor As Color, ByVal styleFlags As FontStyle, Optional ByVal alignment As HorizontalAlignment = HorizontalAlignment.Left, Optional ByVal indent As Integer = 0, Optional ByVal isLink As Boolean = False, Optional ByVal offset As Integer = 0, Optional ByVal fontSize As Single = 0)
        run.Style = style
        Dim size As Single

        run.Indent = indent
        run.IsLink = isLink
        run.Alignment = alignment
        run.ForeColor = foreColor
        run.Offset = offset
        ' An explicit size wins; only the constant default makes the style code decide, and a
        ' style outside 0 to 3 leaves size at zero.
        If fontSize <> ConstantTable2.FloatConstant(15) Then
            size = fontSize
        Else
            Select Case style
                Case 1
                    size = TitleFontSize
                Case 2
                    size = NoteFontSize
                Case 0
                    size = NormalFontSize
                Case 3
                    size = SmallFontSize
            End Select
        End If
        Try
            ' UseMessageBoxFont is read from the run as passed in, so callers set it before
            ' calling; if building that font throws, the catch falls back to the module font.
            If run.UseMessageBoxFont Then
                run.RunFont = New Font(SystemFonts.MessageBoxFont.FontFamily, MeasureHelper.ScaleFontSize(size + ConstantTable2.FloatConstant(0)), styleFlags)
            Else
                run.RunFont = New Font(FontName, MeasureHelper.ScaleFontSize(size), styleFlags)
            End If
        Catch ex As Exception
            run.RunFont = New Font(FontName, MeasureHelper.ScaleFontSize(size), styleFlags)
        End Try

    End Sub

    Private Sub ReplaceReferences(ByRef text As String, ByVal source As Integer)
        Dim marker As String = StringTable.GetText(2418318)
        Dim startPos As Integer = InStr(text, marker)
        Dim endPos As Integer
        Dim fieldCount As Integer
        Dim fields(0) As String
        Dim index As Integer
        Dim reference As String
        ' Each pass rebuilds one reference, replaces every copy of it and then searches again from
        ' the start of the text, since the replacement shifts positions.
        Do While startPos > 0
            endPos = InStr(startPos, text, StringTable.GetText(2416673))
            If endPos <= 0 Then Exit Do
            ' The span between the marker and the end string is split; for example startPos 3 and
            ' endPos 9 give Mid from position 4 for 5 characters.
            fieldCount = DelimitedTextParser.SplitFields(Mid(text, startPos + 1, endPos - startPos - 1), StringTable.GetText(2416675), fields)
            If fieldCount < 2 Then Exit Do
            ' Field 2 is the table index, so parsing stops at the first reference without a
            ' numeric index.
            If Not IsNumeric(fields(2)) Then Exit Do
            reference = marker
            ' The reference is rebuilt from its fields so that Replace can find the exact original
            ' string.
            For index = 2 To fieldCount
                reference = reference & StringTable.GetText(2416675) & fields(index)
            Next
            reference = reference & StringTable.GetText(2416673)
            Select Case source
                Case 0
                    text = Replace(text, reference, GlobalState.Values(CInt(fields(2))))
                Case 2
                    text = Replace(text, reference, GlobalState.Labels(CInt(fields(2))))
                Case 1
                    text = Replace(text, reference, GlobalState.Messages(CInt(fields(2))))
            End Select
            startPos = InStr(text, marker)
        Loop
    End Sub
    Public Sub ParseMarkup(ByRef text As String, ByRef matches As MatchInfo, ByRef box As RichTextBox)
        ' In the box's existing text, both tag delimiters are turned into a neutral string, so
        ' only tags in the new text can be matched.
        Dim content As String = Replace(box.Text, StringTable.GetText(2416740), StringTable.GetText(2416731))
        Dim openPos As Integer
        Dim closePos As Integer
        Dim nameLength As Integer
        Dim openTag As String
        Dim closeTag As String
        Dim tagName As String
        content = Replace(content, StringTable.GetText(2416733), StringTable.GetText(2416731))
        content &= text
        content = Replace(content, StringTable.GetText(2416719), StringTable.GetText(2416706))
        nameLength = 0
        matches.Count = 0
        ReDim matches.Tokens(0)
        ReDim matches.Lengths(0)
        ReDim matches.StartPositions(0)
        ReDim matches.EndPositions(0)
        ' Text shorter than 12 characters is returned unchanged, with an empty MatchInfo.
        If text.Length < 12 Then Exit Sub
        Do
            openPos = InStr(content, StringTable.GetText(2416740))
            If openPos <= 0 Then Exit Do
            closePos = InStr(openPos, content, StringTable.GetText(2416733))
            If closePos <= 0 Then Exit Do
            ' The tag name lies strictly between the delimiters; for example an opener at 5 and a
            ' closer at 10 give a 4-character name from position 6.
            nameLength = closePos - openPos - 1
            tagName = Mid(content, openPos + 1, nameLength)
            openTag = StringTable.GetText(2416740) & tagName & StringTable.GetText(2416733)
            closeTag = StringTable.GetText(2416716) & tagName & StringTable.GetText(2416733)
            ' An opener without a matching close tag anywhere ends the scan, leaving later tags in
            ' the text.
            If InStr(content, closeTag) = 0 Then Exit Do
            matches.Count += 1
            ReDim Preserve matches.Tokens(matches.Count)
            matches.Tokens(matches.Count) = tagName
            ReDim Preserve matches.Lengths(matches.Count)
            matches.Lengths(matches.Count) = tagName.Length
            ReDim Preserve matches.StartPositions(matches.Count)
            ' Positions are InStr results (1-based) for the first occurrence in the combined box
            ' text plus new text, not offsets within text alone.
            matches.StartPositions(matches.Count) = InStr(content, openTag)
            ReDim Preserve matches.EndPositions(matches.Count)
            matches.EndPositions(matches.Count) = InStr(content, closeTag)
            If matches.StartPositions(matches.Count) > 0 And matches.EndPositions(matches.Count) > 0 Then
                ' Only the first open and first close tag are removed, so repeated tags are
                ' handled by later passes.
                text = Replace(text, openTag, "", 1, 1)
                text = Replace(text, closeTag, "", 1, 1)
            End If
            ' Content is rebuilt from the shortened text, so the next InStr finds the next
            ' remaining tag.
            content = Replace(Replace(box.Text, StringTable.GetText(2416740), StringTable.GetText(2416731)), StringTable.GetText(2416733), StringTable.GetText(2416731)) & text
            content = Replace(content, StringTable.GetText(2416719), StringTable.GetText(2416706))
        Loop
    End Sub


End Module
