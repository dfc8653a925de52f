Partial Module WindowHelpers

    ''' <summary>
    ''' Puts the splitter of a split container back at a stored distance. The forms keep the
    ''' distance in a field (capped when the user drags the splitter) and call this from their
    ''' Resize and SplitterMoved handlers, so the first panel keeps its size when the window is
    ''' resized. A distance of 0 or less, or one that does not fit the container, is ignored; an
    ''' equal distance is not set again, so the container raises no further SplitterMoved event.
    ''' </summary>
    Public Sub ApplySplitterDistance(ByVal distance As Integer, ByVal container As SplitContainer)
        If container Is Nothing OrElse distance <= 0 Then Exit Sub
        Dim room As Integer = If(container.Orientation = Orientation.Vertical, container.Width, container.Height)
        If distance < container.Panel1MinSize Then Exit Sub
        If distance > room - container.Panel2MinSize - container.SplitterWidth Then Exit Sub
        If container.SplitterDistance <> distance Then container.SplitterDistance = distance
    End Sub

    ' The forms name the same splitter routine in their own words; the form files keep these names.
    Public Sub ApplySplitterPosition(ByVal distance As Integer, ByVal container As SplitContainer)
        ApplySplitterDistance(distance, container)
    End Sub

    Public Sub SplitterState(ByVal distance As Integer, ByVal container As SplitContainer)
        ApplySplitterDistance(distance, container)
    End Sub

    Public Sub SetSplitterDistance(ByVal distance As Integer, ByVal container As SplitContainer)
        ApplySplitterDistance(distance, container)
    End Sub

    Public Sub ApplySplitter(ByVal distance As Integer, ByVal container As SplitContainer)
        ApplySplitterDistance(distance, container)
    End Sub

    Public Sub SetSpinBoxSplitterDistance(ByVal distance As Integer, ByVal container As SplitContainer)
        ApplySplitterDistance(distance, container)
    End Sub

    Public Sub MoveSplitter(ByVal distance As Integer, ByVal container As SplitContainer)
        ApplySplitterDistance(distance, container)
    End Sub

    Public Sub SplitterResize(ByVal distance As Integer, ByVal container As SplitContainer)
        ApplySplitterDistance(distance, container)
    End Sub

    Public Sub DoCommentsPnlLbl(ByVal distance As Integer, ByVal container As SplitContainer)
        ApplySplitterDistance(distance, container)
    End Sub

    Public Sub RestoreSplitContainer(ByVal distance As Integer, ByVal container As SplitContainer)
        ApplySplitterDistance(distance, container)
    End Sub

    Public Sub StoreSplitterPosition(ByVal distance As Integer, ByVal container As SplitContainer)
        ApplySplitterDistance(distance, container)
    End Sub

    ''' <summary>
    ''' Selects the text of an input box. The forms call it right after clearing their boxes, so
    ''' whatever is typed next replaces the box's contents. Mode 1 selects the whole text; any
    ''' other mode puts the caret at the end without a selection.
    ''' </summary>
    Public Sub SelectAll(ByVal box As TextBox, ByVal mode As Integer)
        If box Is Nothing Then Exit Sub
        If mode = 1 Then
            box.SelectionStart = 0
            box.SelectionLength = box.TextLength
        Else
            box.SelectionStart = box.TextLength
            box.SelectionLength = 0
        End If
    End Sub

    ' The same text-box routine under the names the form files use.
    Public Sub StyleResultBox(ByVal box As TextBox, ByVal mode As Integer)
        SelectAll(box, mode)
    End Sub

    Public Sub Apply_Style(ByVal box As TextBox, ByVal mode As Integer)
        SelectAll(box, mode)
    End Sub

    ''' <summary>Gives the box the focus and then selects its text as SelectAll does.</summary>
    Public Sub SetFocusTextBox(ByVal box As TextBox, ByVal mode As Integer)
        If box Is Nothing Then Exit Sub
        If box.CanFocus Then box.Focus()
        SelectAll(box, mode)
    End Sub

End Module
