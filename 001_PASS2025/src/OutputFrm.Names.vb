''' <summary>
''' The members of the output window that its code calls but no piece wrote: the page-tree menu
''' (DocumentMap), the selection test of Cut and Copy, the state refresh, the page fit, the image
''' properties, and the handlers of the view menu and the text control's events.
''' </summary>
Partial Public Class OutputFrm

    ''' <summary>
    ''' True when the selection holds text (a length above 0). Cut and Copy then copy the text
    ''' through CopySelectionToTextControl rather than the control's own clipboard call.
    ''' </summary>
    Private Function CheckSelection(ByVal selection As TXTextControl.Selection) As Boolean
        Return selection IsNot Nothing AndAlso selection.Length > 0
    End Function

    ''' <summary>
    ''' Refreshes what depends on the document's state: the save and print items, and the page
    ''' shown in the title label.
    ''' </summary>
    Private Sub OnStateChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Me.documentHandler IsNot Nothing Then UpdateSaveMenuState()
        VerticalScrollEvents()
    End Sub

    ''' <summary>The page-tree menu's items get their handler once, when the window loads.</summary>
    Private Sub OutputFrm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        WireContextMenuHandlers()
    End Sub

    ''' <summary>
    ''' The page-tree menu. Its items expand or collapse the tree (the texts OnTreeNodeMouseUp gives
    ''' them say which), or select the section of the chosen node, which the copy item then copies.
    ''' A top-level node (second character of its name "1") acts on its own branch; a sub-node on
    ''' the whole tree.
    ''' </summary>
    Private Sub DocumentMap(ByVal sender As Object, ByVal e As EventArgs)
        Dim node As TreeNode = PageTree.SelectedNode
        Dim topLevel As Boolean = node IsNot Nothing AndAlso node.Name.Length > 1 AndAlso Val(node.Name.Chars(1)) = 1
        If sender Is ShowGridMenuItem Then
            If topLevel Then node.ExpandAll() Else PageTree.ExpandAll()
        ElseIf sender Is PasteMenuItem Then
            If topLevel Then
                For Each child As TreeNode In node.Nodes
                    child.Collapse()
                Next
            Else
                For Each root As TreeNode In PageTree.Nodes
                    For Each child As TreeNode In root.Nodes
                        child.Collapse()
                    Next
                Next
            End If
        ElseIf sender Is DeleteMenuItem Then
            PageTree.CollapseAll()
        ElseIf sender Is CopyMenuItem Then
            If node Is Nothing Then Return
            SelectCurrentSection()
            Copy()
        Else
            ' The two remaining items select the node's section.
            If node Is Nothing Then Return
            SelectCurrentSection()
        End If
    End Sub

    ''' <summary>
    ''' Applies the page fit: FitToWidth scales the page width to the control's width,
    ''' FitToWindow the whole page into the control; Normal leaves the zoom alone. The page size
    ''' is in twips (15 to a screen pixel at 100 %).
    ''' </summary>
    Private Sub PageFitClick()
        If PageFit = _PageFit.Normal Then Return
        Dim pageWidth As Double = (If(textControl1.Landscape, textControl1.PageSize.Height, textControl1.PageSize.Width)) / 15.0
        Dim pageHeight As Double = (If(textControl1.Landscape, textControl1.PageSize.Width, textControl1.PageSize.Height)) / 15.0
        If pageWidth <= 0 OrElse pageHeight <= 0 Then Return
        ' A margin of the scroll bar's width keeps the page edge visible.
        Dim usableWidth As Double = textControl1.ClientSize.Width - SystemInformation.VerticalScrollBarWidth
        Dim usableHeight As Double = textControl1.ClientSize.Height - SystemInformation.HorizontalScrollBarHeight
        Dim zoom As Double = usableWidth * 100.0 / pageWidth
        If PageFit = _PageFit.FitToWindow Then zoom = Math.Min(zoom, usableHeight * 100.0 / pageHeight)
        UpdateZoomControls(CInt(Math.Floor(zoom)))
    End Sub

    ''' <summary>
    ''' The double-clicked image: its scaling can be changed (both directions alike), shown with the
    ''' image's file name. The image stays where it is.
    ''' </summary>
    Private Sub ShowImageProperties()
        Dim img As TXTextControl.Image = textControl1.Images.GetItem()
        If img Is Nothing Then Return
        Dim answer As String = InputBox(System.IO.Path.GetFileName(img.FileName), Me.Text, CStr(img.HorizontalScaling))
        Dim scaling As Integer
        If Integer.TryParse(answer, scaling) AndAlso scaling > 0 Then
            img.HorizontalScaling = scaling
            img.VerticalScaling = scaling
            OnStateChanged(Me, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>The zoom entries under View are ticked for the program zoom in use.</summary>
    Private Sub Menu_View_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles Menu_View.DropDownOpening
        If Menu_View_AppZoom Is Nothing Then Return
        Dim position As Integer = 0
        For Each item As ToolStripItem In Menu_View_AppZoom.DropDownItems
            Dim entry As ToolStripMenuItem = TryCast(item, ToolStripMenuItem)
            If entry IsNot Nothing Then
                entry.Checked = (position = GlobalState.ZoomIndex)
                position += 1
            End If
        Next
    End Sub

    ''' <summary>New: the window's document is emptied and has no file until it is saved.</summary>
    Public Sub FileNew()
        documentHandler.NewDocument()
        PageTree.Nodes.Clear()
        UpdateWindowTitle()
        OnStateChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Open: a saved report replaces the document; a file that cannot be read is shown in a message box.</summary>
    Public Sub FileOpen()
        Try
            documentHandler.FileOpen()
            UpdateWindowTitle()
            FormReferenceHelper.RefreshOpenForms()
        Catch ex As System.IO.IOException
            MessageBoxHelper.ShowMessage(ex.Message, Me.Text)
        Catch ex As UnauthorizedAccessException
            MessageBoxHelper.ShowMessage(ex.Message, Me.Text)
        End Try
        OnStateChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Prev and Next scroll the document by one page, by the page height and gap VerticalScrollEvents
    ''' reads the page number with, and refresh the page label.
    ''' </summary>
    Private Sub ScrollPage(ByVal direction As Integer)
        Dim pageSide As Integer = If(textControl1.Landscape, textControl1.PageSize.Width, textControl1.PageSize.Height)
        Dim pitch As Integer = CInt(pageSide * 15 / 20) + 4535
        Dim location As Point = textControl1.ScrollLocation
        textControl1.ScrollLocation = New Point(location.X, Math.Max(0, location.Y + direction * pitch))
        VerticalScrollEvents()
    End Sub

    ' The File menu and the toolbar run the window's routines of the same name.
    Private Sub NewItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewItem.Click
        FileNew()
    End Sub

    Private Sub OpenItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenItem.Click
        FileOpen()
    End Sub

    Private Sub SaveItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveItem.Click, SaveButton.Click
        FileSaveAs()
    End Sub

    Private Sub ExportButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportButton.Click
        FileExport()
    End Sub

    Private Sub PrintItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintItem.Click, PrintButton.Click
        Print()
    End Sub

    Private Sub PrintPreviewItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintPreviewItem.Click
        PrintPreview()
    End Sub

    Private Sub RefreshButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshButton.Click
        OnStateChanged(sender, e)
    End Sub

    Private Sub PreviousButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PreviousButton.Click
        ScrollPage(-1)
    End Sub

    Private Sub NextButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NextButton.Click
        ScrollPage(1)
    End Sub

    ' A click zooms by ten percent; UpdateZoomControls keeps the zoom within its bounds.
    Private Sub ZoomInButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ZoomInButton.Click
        UpdateZoomControls(textControl1.ZoomFactor + 10)
    End Sub

    Private Sub ZoomOutButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ZoomOutButton.Click
        UpdateZoomControls(textControl1.ZoomFactor - 10)
    End Sub

    ' The window is hidden, not closed: the program writes its reports into it again.
    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click, ExitItem.Click
        Hide()
    End Sub

    ' The close box hides it too, so Window > Window List and the next report find it again.
    Private Sub OutputFrm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.UserClosing OrElse formType = NumericConstants.GetValue(2) Then Return
        e.Cancel = True
        Hide()
    End Sub

    ' Typing or moving the caret can change the page in view and the dirty state.
    Private Sub textControl1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles textControl1.KeyUp
        OnStateChanged(sender, e)
    End Sub

    ''' <summary>Ctrl+C and Ctrl+X take the window's own Copy and Cut, which keep images whole.</summary>
    Private Sub textControl1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles textControl1.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.C Then
            Copy()
            e.Handled = True
        ElseIf e.Control AndAlso e.KeyCode = Keys.X Then
            Cut()
            e.Handled = True
        End If
    End Sub

End Class
