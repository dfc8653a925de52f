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

End Module
