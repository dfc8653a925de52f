''' <summary>
''' The members of the main window that its code calls but no piece wrote: the category window
''' (FillCategoryWindow and the button helpers LoadCategoryButtons uses), the three layout slot
''' buttons and the home button.
''' </summary>
Partial Public Class PASSFrm

    ''' <summary>The procedure buttons LoadCategoryButtons put into ButtonPanel, in order.</summary>
    Private _categoryButtons As New List(Of GALVITRO2.ButtonOrange)

    ''' <summary>
    ''' The button layout the slot buttons chose: 1 large with the image above the text (like
    ''' OpenButton), 2 medium with the image beside it (SaveButton), 3 a full-width line
    ''' (ApplyButton). ResizeButtonToFit takes the same numbers.
    ''' </summary>
    Private _buttonSlot As Integer = 3

    ''' <summary>
    ''' Fills the category window for a tree node or a category number. Category nodes carry the
    ''' category number (the index into _buttonCategories); procedure nodes carry "Frame n" and
    ''' open procedure n's window. Anything that is no valid index leaves the window as it is.
    ''' </summary>
    Private Sub FillCategoryWindow(ByVal tag As Object)
        If tag Is Nothing Then Return
        Dim text As String = Trim(CStr(tag))
        Dim space As Integer = text.LastIndexOf(" "c)
        If space >= 0 Then text = text.Substring(space + 1)
        If Not IsNumeric(text) Then Return
        If space >= 0 Then
            FormNavigator.OpenPanelForm(CInt(text))
            ' Unselected again, so the next click on the same node opens it again.
            ProcedureTree.SelectedNode = Nothing
            Return
        End If
        Dim index As Integer = CInt(text)
        If _buttonCategories Is Nothing OrElse index < 0 OrElse index > _buttonCategories.GetUpperBound(0) Then Return
        If _buttonCategories(index).Levels Is Nothing Then Return
        LoadCategoryButtons(index)
    End Sub

    ''' <summary>Takes the procedure buttons of the previous category out of ButtonPanel.</summary>
    Private Sub ClearCategoryButtons()
        ButtonPanel.SuspendLayout()
        For Each item As GALVITRO2.ButtonOrange In _categoryButtons
            ButtonPanel.Controls.Remove(item)
            RemoveHandler item.Click, AddressOf CategoryButton_Click
            item.Dispose()
        Next
        _categoryButtons.Clear()
        SelectedButton = Nothing
        SelectedButtonText = ""
        ButtonPanel.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Adds a button for procedure procId, captioned title, to ButtonPanel and records the id in
    ''' ButtonCats (slot 0 stays unused, as LoadCategoryButtons resets it).
    ''' </summary>
    Private Sub AddCategoryButton(ByVal title As String, ByVal procId As Integer)
        Dim item As New GALVITRO2.ButtonOrange
        With item
            .Text = title
            .Tag = procId
            .Font = ApplyButton.Font
            .ForeColor = ApplyButton.ForeColor
            .BackColor = ApplyButton.BackColor
            .FlatStyle = ApplyButton.FlatStyle
            .FlatAppearance.BorderSize = 0
            .TextAlign = ContentAlignment.MiddleLeft
            .ContextMenuStrip = ApplyButton.ContextMenuStrip
            .Visible = True
        End With
        AddHandler item.Click, AddressOf CategoryButton_Click
        ReDim Preserve ButtonCats(ButtonCats.Length)
        ButtonCats(ButtonCats.Length - 1) = procId
        _categoryButtons.Add(item)
        ButtonPanel.Controls.Add(item)
    End Sub

    ''' <summary>
    ''' Sizes the procedure buttons for the chosen layout slot: the width and shape of the slot's
    ''' reference button, the height grown by ResizeButtonToFit for captions that wrap.
    ''' </summary>
    Private Sub ArrangeCategoryButtons()
        Dim reference As System.Windows.Forms.Button
        Select Case _buttonSlot
            Case 1
                reference = OpenButton
            Case 2
                reference = SaveButton
            Case Else
                reference = ApplyButton
        End Select
        ButtonPanel.SuspendLayout()
        For Each item As GALVITRO2.ButtonOrange In _categoryButtons
            item.Width = reference.Width
            item.Height = reference.Height
            item.Padding = reference.Padding
            item.TextImageRelation = reference.TextImageRelation
            item.ImageAlign = reference.ImageAlign
            item.TextAlign = reference.TextAlign
            ' Slots 1 and 2 measure against the image, so the reference image is given first.
            If _buttonSlot <> 3 Then item.Image = reference.Image
            Dim sized As System.Windows.Forms.Button = item
            ResizeButtonToFit(sized, _buttonSlot)
        Next
        ButtonPanel.ResumeLayout()
        ButtonPanel.PerformLayout()
    End Sub

    ''' <summary>
    ''' The three slot buttons: each chooses a layout for the procedure buttons (see _buttonSlot)
    ''' and lays the current category out again.
    ''' </summary>
    Private Sub PrepareForClosingCalculator(ByVal slot As Integer)
        If slot < 1 OrElse slot > 3 Then Return
        _buttonSlot = slot
        ArrangeCategoryButtons()
    End Sub

    ''' <summary>A procedure button opens that procedure's window.</summary>
    Private Sub CategoryButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As GALVITRO2.ButtonOrange = TryCast(sender, GALVITRO2.ButtonOrange)
        If item Is Nothing Then Return
        SelectedButton = item
        SelectedButtonText = item.Text
        Dim procId As Integer = CInt(item.Tag)
        FormNavigator.OpenPanelForm(procId)
    End Sub

    ''' <summary>The home button: the start page with its documents.</summary>
    Private Sub GetDocsClick()
        StartPageFrm.ShowStartPage()
    End Sub

    ''' <summary>File, Exit PASS: closing the main window ends the program (ShutdownMode.AfterMainFormCloses).</summary>
    Private Sub CloseMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseMenuItem.Click, CancelButton.Click
        Close()
    End Sub

End Class
