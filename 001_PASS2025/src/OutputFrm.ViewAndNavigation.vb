' Runs the viewing side of the output window: zoom stepping, page-count display, the section tree
' beside the text control, context menus and a few helpers that write coloured text into the
' document. Zoom changes all pass through UpdateZoomControls, which keeps the text control's
' ZoomFactor, the trackbar and the page combo box in step. Tree nodes carry a text position in
' their Tag, and a second Name character of 1 marks a top-level node; navigation, menu captions
' and section selection all depend on these. The timed zoom loops share StopWatch, LastTime,
' NumMilliSecs and TimeFlag with the rest of the class.
Imports TXTextControl

Partial Public Class OutputFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays False until set elsewhere, and OnFormResize ignores resizes until then.
    ''' </summary>
    Private FormLoaded As Boolean

    ''' <summary>
    ''' Gives the five context menus the window menu's font so that they match it.
    ''' </summary>
    Private Sub ConfigureContextMenus()
        LayoutMetrics.ApplyMenuFont(RecentList, WindowMenu.Font)
        LayoutMetrics.ApplyMenuFont(FavoritesList, WindowMenu.Font)
        LayoutMetrics.ApplyMenuFont(CurrentsList, WindowMenu.Font)
        LayoutMetrics.ApplyMenuFont(OutputContextMenu, WindowMenu.Font)
        LayoutMetrics.ApplyMenuFont(EditContextMenu, WindowMenu.Font)
    End Sub

    ''' <summary>
    ''' Fires on both checking and unchecking Normal, and runs PrintMenuItem2's click handlers each
    ''' time.
    ''' </summary>
    Private Sub OnDefaultClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Normal.CheckedChanged
        PrintMenuItem2.PerformClick()
    End Sub

    ''' <summary>
    ''' The three panels are shown or hidden together, and the same flag is stored in _isDirty and
    ''' mirrored on ZoomInItem's check mark.
    ''' </summary>
    Private Sub SetToolbarVisible(ByVal OnOff As Boolean)
        NavigationPanel.Visible = OnOff
        ZoomPanel.Visible = OnOff
        ToolPanel.Visible = OnOff
        _isDirty = OnOff
        ZoomInItem.Checked = OnOff
    End Sub

    Private Sub SetRulerVisible(ByVal OnOff As Boolean)
        PageRuler.Visible = OnOff
        _isPrinting = OnOff
        ZoomOutItem.Checked = OnOff
    End Sub

    ''' <summary>
    ''' Raises the trackbar by one NumericConstants step per pass, throttled by the shared
    ''' stopwatch, and lets UpdateZoomControls set the real zoom.
    ''' </summary>
    Private Sub ZoomIn()
        Dim InUse As Boolean = False
        Dim NewZoom As Integer

        ' A step is taken only when TimeFlag is set, the trackbar is below its upper limit, the
        ' stopwatch has run for at least 63 ms, and more than 65 ms have passed since LastTime.
        If TimeFlag AndAlso ZoomTrackBar.Value < NumericConstants.GetValue(4186) AndAlso StopWatch.ElapsedMilliseconds >= 63 Then
            NumMilliSecs = StopWatch.ElapsedMilliseconds - LastTime
            If NumMilliSecs > 65 Then
                LastTime = StopWatch.ElapsedMilliseconds
                InUse = True
            End If
        End If

        ' The same test is repeated at the end of each pass, so another step follows only if that
        ' step itself took over 65 ms to complete.
        While InUse
            If ZoomTrackBar.Value <= NumericConstants.GetValue(4269) Then
                ZoomTrackBar.Value = ZoomTrackBar.Value + NumericConstants.GetValue(4)
            Else
                ' Values past the step threshold snap to the upper limit instead of overshooting
                ' it.
                ZoomTrackBar.Value = NumericConstants.GetValue(4186)
            End If
            ' Converts the trackbar value to a zoom, the inverse of UpdateZoomControls. For example,
            ' 400 / 4 = 100, and 520 gives 100 + 120 / 12 = 110. CInt rounds to the nearest whole number.
            If ZoomTrackBar.Value <= 4 * NumericConstants.GetValue(149) Then
                NewZoom = CInt(ZoomTrackBar.Value / 4)
            Else
                NewZoom = CInt(NumericConstants.GetValue(149) + (ZoomTrackBar.Value - 4 * NumericConstants.GetValue(149)) / 12)
            End If
            Call UpdateZoomControls(NewZoom)
            InUse = False

            If TimeFlag AndAlso ZoomTrackBar.Value < NumericConstants.GetValue(4186) AndAlso StopWatch.ElapsedMilliseconds >= 63 Then
                NumMilliSecs = StopWatch.ElapsedMilliseconds - LastTime
                If NumMilliSecs > 65 Then
                    LastTime = StopWatch.ElapsedMilliseconds
                    InUse = True
                End If
            End If
        End While
    End Sub

    ''' <summary>
    ''' Mirror of ZoomIn that moves toward the lower limit. It also calls DoEvents after each step
    ''' so the window can repaint between steps.
    ''' </summary>
    Private Sub ZoomOut()
        Dim InUse As Boolean = False
        Dim NewZoom As Integer

        If TimeFlag AndAlso ZoomTrackBar.Value > NumericConstants.GetValue(149) AndAlso StopWatch.ElapsedMilliseconds >= 63 Then
            NumMilliSecs = StopWatch.ElapsedMilliseconds - LastTime
            If NumMilliSecs > 65 Then
                LastTime = StopWatch.ElapsedMilliseconds
                InUse = True
            End If
        End If

        While InUse
            ' Above the threshold it steps down by one increment; otherwise it snaps to the lower
            ' limit that the entry test uses.
            If ZoomTrackBar.Value >= NumericConstants.GetValue(338) Then
                ZoomTrackBar.Value = ZoomTrackBar.Value - NumericConstants.GetValue(4)
            Else
                ZoomTrackBar.Value = NumericConstants.GetValue(149)
            End If
            If ZoomTrackBar.Value <= 4 * NumericConstants.GetValue(149) Then
                NewZoom = CInt(ZoomTrackBar.Value / 4)
            Else
                NewZoom = CInt(NumericConstants.GetValue(149) + (ZoomTrackBar.Value - 4 * NumericConstants.GetValue(149)) / 12)
            End If
            Call UpdateZoomControls(NewZoom)
            Application.DoEvents()
            InUse = False

            If TimeFlag AndAlso ZoomTrackBar.Value > NumericConstants.GetValue(149) AndAlso StopWatch.ElapsedMilliseconds >= 63 Then
                NumMilliSecs = StopWatch.ElapsedMilliseconds - LastTime
                If NumMilliSecs > 65 Then
                    LastTime = StopWatch.ElapsedMilliseconds
                    InUse = True
                End If
            End If
        End While
    End Sub

    ''' <summary>
    ''' Clamps the zoom to 4..200 and mirrors it onto the trackbar. For example, 100 gives 400, and
    ''' 200 gives 400 + 100 * 12 = 1600.
    ''' </summary>
    Public Sub UpdateZoomControls(ByVal zoom As Integer)
        If zoom > 200 Then zoom = 200
        If zoom < 4 Then zoom = 4
        ' ZoomFactor is read back after the clamped value is assigned, so the trackbar and label
        ' show what the control accepted.
        textControl1.ZoomFactor = zoom
        If textControl1.ZoomFactor <= NumericConstants.GetValue(149) Then
            ZoomTrackBar.Value = textControl1.ZoomFactor * 4
        Else
            ZoomTrackBar.Value = 4 * NumericConstants.GetValue(149) + (textControl1.ZoomFactor - NumericConstants.GetValue(149)) * 12
        End If
        PageComboBox.Text = textControl1.ZoomFactor & " %"
    End Sub

    Private Sub CloseMenuOnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageTree.LostFocus
        EditContextMenu.Close()
    End Sub

    ''' <summary>
    ''' Runs on MouseDown and closes any open edit menu first, so a left click also dismisses it.
    ''' </summary>
    Private Sub OnTreeNodeMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PageTree.MouseDown
        Dim SelectedNode As TreeNode

        EditContextMenu.Close()

        If e.Button <> MouseButtons.Right Then Exit Sub

        ' A right click also selects the node under the pointer, so SelectCurrentSection and the
        ' menu handlers act on that node. A click on empty space clears the selection and shows no
        ' menu.
        SelectedNode = PageTree.GetNodeAt(e.X, e.Y)
        PageTree.SelectedNode = SelectedNode

        If SelectedNode Is Nothing Then Exit Sub

        ' The second character of the node's Name marks a top-level node when it is 1, and the
        ' menu captions follow from that. Names shorter than two characters throw here.
        If Val(SelectedNode.Name.Chars(1)) = 1 Then
            ShowGridMenuItem.Text = "Expand All Sub-&2"
            PasteMenuItem.Text = "Collapse All Sub-&1"
            DeleteMenuItem.Text = ""
        Else
            ShowGridMenuItem.Text = "Expand All &3"
            PasteMenuItem.Text = "Collapse All &2"
            DeleteMenuItem.Text = "Collapse&1 All"
        End If

        EditContextMenu.Show(CType(sender, Control), New Point(e.X, e.Y))
    End Sub

    Private Sub OnTreeNodeAfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles PageTree.AfterSelect
        textControl1.Focus()

        ' Only mouse selections move the caret, to the position stored in the node's Tag. For
        ' documents of more than one page, the view scrolls so the caret sits 200 units below the
        ' top edge.
        If e.Action = TreeViewAction.ByMouse Then
            textControl1.InputPosition = New InputPosition(CInt(e.Node.Tag))
            Application.DoEvents()
            If textControl1.Pages > 1 Then
                textControl1.ScrollLocation = New Point(1215, textControl1.InputPosition.Location.Y - 200)
                Application.DoEvents()
            End If
        End If

        textControl1.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' All six items share the DocumentMap handler, so any item added here sends its clicks there
    ''' too.
    ''' </summary>
    Private Sub WireContextMenuHandlers()
        AddHandler CopyMenuItem.Click, AddressOf DocumentMap
        AddHandler ShowGridMenuItem.Click, AddressOf DocumentMap
        AddHandler PasteMenuItem.Click, AddressOf DocumentMap
        AddHandler DeleteMenuItem.Click, AddressOf DocumentMap
        AddHandler EighthMenuItem.Click, AddressOf DocumentMap
        AddHandler NinthMenuItem.Click, AddressOf DocumentMap
    End Sub

    ''' <summary>
    ''' Selects the text from the start of the selected node's line up to the line where the next
    ''' section begins, or to the end of the document. Needs a selected node, and a child node needs
    ''' a parent.
    ''' </summary>
    Private Sub SelectCurrentSection()
        Dim StartPosition, EndPosition, NodePosition, LastLine As Integer

        textControl1.Focus()

        NodePosition = CInt(PageTree.SelectedNode.Tag)
        ' The caret goes one character before the Tag position. If that is still on the first line
        ' (Lines is 1-based), the section starts at 0.
        textControl1.InputPosition = New InputPosition(NodePosition - 1)
        LastLine = textControl1.InputPosition.Line

        If textControl1.InputPosition.TextPosition < textControl1.Lines(1).Start + textControl1.Lines(1).Length Then
            StartPosition = 0
        Else
            ' Steps back one character at a time until the line changes, then adds one. For
            ' example, Tag 120 gives 119; on a line starting at 100 the loop stops at 99, so
            ' StartPosition is 100.
            While textControl1.InputPosition.Line = LastLine
                LastLine = textControl1.InputPosition.Line
                textControl1.InputPosition = New InputPosition(textControl1.InputPosition.TextPosition - 1)
            End While
            StartPosition = textControl1.InputPosition.TextPosition + 1
        End If

        ' For a top-level node the end is the next top-level node's line start. The last top-level
        ' node runs to the end of the last line.
        If Val(PageTree.SelectedNode.Name.Chars(1)) = 1 Then
            If PageTree.Nodes.Count - 1 = PageTree.SelectedNode.Index Then
                EndPosition = textControl1.Lines(textControl1.Lines.Count).Start + textControl1.Lines(textControl1.Lines.Count).Length
            Else
                textControl1.InputPosition = New InputPosition(CInt(PageTree.Nodes.Item(PageTree.SelectedNode.Index + 1).Tag) - 1)
                LastLine = textControl1.InputPosition.Line
                While textControl1.InputPosition.Line = LastLine
                    LastLine = textControl1.InputPosition.Line
                    textControl1.InputPosition = New InputPosition(textControl1.InputPosition.TextPosition - 1)
                End While
                EndPosition = textControl1.InputPosition.TextPosition + 1
            End If
        Else
            ' For the last child, the end is the start of the parent's next sibling, or the
            ' document end when the parent is the last top-level node.
            If PageTree.SelectedNode.Parent.Nodes.Count - 1 = PageTree.SelectedNode.Index Then
                If PageTree.Nodes.Count - 1 = PageTree.SelectedNode.Parent.Index Then
                    EndPosition = textControl1.Lines(textControl1.Lines.Count).Start + textControl1.Lines(textControl1.Lines.Count).Length
                Else
                    textControl1.InputPosition = New InputPosition(CInt(PageTree.Nodes.Item(PageTree.SelectedNode.Parent.Index + 1).Tag) - 1)
                    LastLine = textControl1.InputPosition.Line
                    While textControl1.InputPosition.Line = LastLine
                        LastLine = textControl1.InputPosition.Line
                        textControl1.InputPosition = New InputPosition(textControl1.InputPosition.TextPosition - 1)
                    End While
                    EndPosition = textControl1.InputPosition.TextPosition + 1
                End If
            Else
                ' Any other child ends where its next sibling's line begins, found by the same
                ' backward walk.
                textControl1.InputPosition = New InputPosition(CInt(PageTree.SelectedNode.Parent.Nodes.Item(PageTree.SelectedNode.Index + 1).Tag) - 1)
                LastLine = textControl1.InputPosition.Line
                While textControl1.InputPosition.Line = LastLine
                    LastLine = textControl1.InputPosition.Line
                    textControl1.InputPosition = New InputPosition(textControl1.InputPosition.TextPosition - 1)
                End While
                EndPosition = textControl1.InputPosition.TextPosition + 1
            End If
        End If

        textControl1.Select(StartPosition, EndPosition - StartPosition)
    End Sub

    ''' <summary>
    ''' Resizes during loading or while minimized are ignored. Only the fit-width and fit-two-pages
    ''' modes are recomputed, since the fit depends on the control's size.
    ''' </summary>
    Private Sub OnFormResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles textControl1.Resize
        If Not FormLoaded Then Exit Sub

        If WindowState = FormWindowState.Minimized Then Exit Sub
        If (PageFit = _PageFit.FitTwoPages) Or (PageFit = _PageFit.FitWidth) Then
            PageFitClick()
        End If
    End Sub

    Private Sub ShowImageContextMenu(ByVal sender As Object, ByVal e As TXTextControl.ImageEventArgs) Handles textControl1.ImageRightClicked
        ' Converts the screen cursor position to form coordinates, so the menu opens at the
        ' pointer.
        OutputContextMenu.Show(Me, PointToClient(Cursor.Position))
    End Sub

    Private Sub OnRefreshRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles textControl1.ImageDoubleClicked
        ShowImageProperties()
    End Sub

    ''' <summary>
    ''' Estimates the visible page from the vertical scroll offset and writes "Page: n of m". In any
    ''' view mode other than 0 it blanks the label.
    ''' </summary>
    Public Sub VerticalScrollEvents()
        Dim DocumentPages As Double, Remote As Point
        Dim CurrentPage As Integer
        Dim BoundaryWidth As Integer = 4535

        If textControl1.ViewMode <> 0 Then
            TitleLabel.Text = ""
            Exit Sub
        End If

        If textControl1.Landscape Then
            Remote = textControl1.ScrollLocation
            ' In landscape mode the page width counts as the page's vertical extent.
            DocumentPages = Remote.Y / ((textControl1.PageSize.Width * 15 / 20) + BoundaryWidth)
        Else
            Remote = textControl1.ScrollLocation
            ' The page extent is taken at 15/20 of its size, plus BoundaryWidth between pages. For
            ' example, a height of 10000 gives 7500 + 4535 = 12035, and a scroll Y of 30000 gives
            ' 2.49.
            DocumentPages = Remote.Y / ((textControl1.PageSize.Height * 15 / 20) + BoundaryWidth)
        End If
        ' CInt rounds to the nearest whole number, so 2.49 becomes page 2. The result is then
        ' clamped to 1..Pages.
        CurrentPage = CInt(DocumentPages + 0)

        If CurrentPage < 1 Then
            CurrentPage = 1
        End If

        If CurrentPage > textControl1.Pages Then
            CurrentPage = textControl1.Pages
        End If

        TitleLabel.Text = "Page: " & CurrentPage & " of " & textControl1.Pages
    End Sub

    ''' <summary>
    ''' Returns the first index from 1 to 500 whose EnabledFlags entry is False. When every entry is
    ''' set, the function returns 0, the Integer default.
    ''' </summary>
    Private Function FindFreeSlot() As Integer
        Dim X As Integer = 1

        While True
            If GlobalState.EnabledFlags(X) = False Then
                FindFreeSlot = X
                Exit While
            End If
            X = X + 1
            If X > 500 Then
                Exit While
            End If
        End While
    End Function

    Public Sub WritePageBreak()
        ' Replaces the current selection with a CR LF pair, so the caret ends after it.
        textControl1.Selection.Text = vbCrLf
    End Sub

    Public Sub WriteNewLineColor(ByVal NumTexts As Long, ByVal LineText As String, ByVal Color1 As System.Drawing.Color, ByVal Bold1 As Boolean)
        Dim LocateString As String
        Dim StartPosition As Integer
        Dim StartPoint, EndPoint As TXTextControl.InputPosition, StartTarget As DocumentTarget

        ' Bold and colour are set on the selection before the text is written, so the inserted
        ' text takes them on.
        textControl1.Selection.Bold = Bold1

        textControl1.Selection.ForeColor = Color1
        textControl1.Selection.Text = LineText

        LocateString = LineText.Trim()
        If InStr(LocateString, "") > 0 Then
            ' The trimmed line text is used to build a document target with ID 2.
            ArgumentPacker.BuildDocumentTarget("", LocateString, StartTarget)
            StartTarget.ID = 2
            ' After the insertion the caret sits just past the new text. The target is added one
            ' character back, inside that text, and the caret is then put back so later writes
            ' continue after it.
            StartPosition = textControl1.InputPosition.TextPosition
            StartPoint = New TXTextControl.InputPosition(StartPosition - 1)
            textControl1.InputPosition = StartPoint
            textControl1.DocumentTargets.Add(StartTarget)
            EndPoint = New TXTextControl.InputPosition(StartPosition)
            textControl1.InputPosition = EndPoint
        End If
    End Sub

End Class
