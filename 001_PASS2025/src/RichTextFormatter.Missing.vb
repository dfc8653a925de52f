Partial Module RichTextFormatter

    ''' <summary>
    ''' The text a notes box shows now. The long calculations take it once before their loops,
    ''' write progress lines after it through InsertTaggedText, and put it back when they end.
    ''' A missing box gives an empty string.
    ''' </summary>
    Public Function GetTaggedText(ByVal box As RichTextBox) As String
        If box Is Nothing OrElse box.IsDisposed Then Return ""
        Return box.Text
    End Function

    ''' <summary>
    ''' True for controls that hold other controls for layout (panels, including tab pages and
    ''' split panels, group boxes, tab controls, split containers and user controls): the help
    ''' and tooltip walks go into these instead of treating them as targets.
    ''' </summary>
    Public Function IsContainer(ByVal ctl As Control) As Boolean
        If ctl Is Nothing Then Return False
        Return TypeOf ctl Is Panel OrElse TypeOf ctl Is GroupBox OrElse TypeOf ctl Is TabControl OrElse
               TypeOf ctl Is SplitContainer OrElse TypeOf ctl Is UserControl
    End Function

    ''' <summary>
    ''' Wires the help display to every control under parent: each control that is not a
    ''' container (see IsContainer; those are walked into) gets a MouseEnter handler that shows
    ''' its help text, of the kind ApplyFormatting takes: 0 title (HandleTitleClick), 1 item
    ''' (HandleItemClick), 2 note (HandleNoteClick). Other kinds are taken as 0.
    ''' </summary>
    Public Sub RegisterHelpTargets(ByVal parent As Control, ByVal kind As Integer)
        If parent Is Nothing Then Exit Sub
        For Each child As Control In parent.Controls
            If IsContainer(child) Then
                RegisterHelpTargets(child, kind)
            Else
                Select Case kind
                    Case 1
                        AddHandler child.MouseEnter, AddressOf HandleItemClick
                    Case 2
                        AddHandler child.MouseEnter, AddressOf HandleNoteClick
                    Case Else
                        AddHandler child.MouseEnter, AddressOf HandleTitleClick
                End Select
            End If
        Next
    End Sub

    ' The form files name the same routine in their own words.
    Public Sub RegisterHelpTarget(ByVal parent As Control, ByVal kind As Integer)
        RegisterHelpTargets(parent, kind)
    End Sub

    Public Sub Apply_Format(ByVal parent As Control, ByVal kind As Integer)
        RegisterHelpTargets(parent, kind)
    End Sub

    Public Sub FormatControls(ByVal parent As Control, ByVal kind As Integer)
        RegisterHelpTargets(parent, kind)
    End Sub

    ''' <summary>
    ''' Formats the selected text of the rich text box the sender is (or, for another control,
    ''' the notes box of the sender's panel window) in the style of kind as SetRunFont sizes it
    ''' (1 title, 2 note, 0 and others normal), in the matching colour. Returns the number of
    ''' characters formatted; 0 when there is no box or no selection.
    ''' </summary>
    Friend Function ApplyFormatting(ByVal sender As Object, ByVal kind As Integer) As Integer
        Dim box As RichTextBox = TryCast(sender, RichTextBox)
        If box Is Nothing AndAlso TypeOf sender Is Control Then
            Dim panel As PASS_2025.PanelFrm = TryCast(CType(sender, Control).FindForm(), PASS_2025.PanelFrm)
            If panel IsNot Nothing Then box = panel.RichTextBox_Notes
        End If
        If box Is Nothing OrElse box.SelectionLength = 0 Then Return 0
        Dim run As New TextRun
        Dim runColor As Color = If(kind = 1, TitleColor, If(kind = 2, NoteColor, BodyColor))
        SetRunFont(run, kind, runColor, If(kind = 1, FontStyle.Bold, FontStyle.Regular), fontSize:=ConstantTable2.FloatConstant(15))
        box.SelectionFont = run.RunFont
        box.SelectionColor = run.ForeColor
        Return box.SelectionLength
    End Function

    ''' <summary>
    ''' Appends state.Text to the end of box: numbered references are filled in from
    ''' GlobalState.Messages (ReplaceReferences source 1), the markup tags are taken out
    ''' (ParseMarkup), and the text is written as one normal run in the body font and colour.
    ''' state.Text keeps the text as written and state.Runs(1) the run. A missing or closed box
    ''' gets nothing.
    ''' </summary>
    Friend Sub RenderFormattedText(ByRef box As RichTextBox, ByRef state As FormatState)
        If box Is Nothing OrElse box.IsDisposed Then Exit Sub
        Dim text As String = If(state.Text, "")
        Dim matches As MatchInfo
        ReplaceReferences(text, 1)
        ParseMarkup(text, matches, box)
        Dim run As New TextRun
        run.Text = text
        SetRunFont(run, 0, BodyColor, FontStyle.Regular, fontSize:=ConstantTable2.FloatConstant(15))
        run.Offset = box.TextLength
        box.SelectionStart = box.TextLength
        box.SelectionLength = 0
        box.SelectionFont = run.RunFont
        box.SelectionColor = run.ForeColor
        box.AppendText(text)
        box.ScrollToCaret()
        state.Text = text
        state.RunCount = 1
        ReDim state.Runs(1)
        state.Runs(1) = run
    End Sub

End Module
