Imports GALVITRO

Partial Class BorderBoxFrm

    ''' <summary>
    ''' A data list (orientation, position, …) changed: the plot is redrawn from the settings.
    ''' </summary>
    Private Sub DataListChanged(ByVal sender As Object, ByVal e As EventArgs)
        RefreshAllControls()
    End Sub

    Private Sub ButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        RefreshAllControls()
    End Sub

    Private Sub CustomButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then RefreshAllControls()
    End Sub

    Private Sub NCSplitButtonFont_GetWindowReady(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.PrepareDropDown(sender)
    End Sub

    ''' <summary>
    ''' Called after a format dialog opened from this one has stored its result in _fillSettings or _lineGroups:
    ''' this piece keeps no record of which setting that dialog edits, so the plot is redrawn
    ''' from the current settings (BorderBoxFrm2 restores by its edit index first).
    ''' </summary>
    Public Sub GhostReset()
        RefreshAllControls()
    End Sub

End Class

''' <summary>
''' What the plot dialogs' split buttons share: laying out the drop-down window before it opens,
''' the custom choice (a colour of the user's own) behind the button's extra entry and showing a
''' chosen segment; and the guarded reload of the plot windows' option lists.
''' </summary>
Friend Module PlotDialogSupport

    Friend Sub PrepareDropDown(ByVal sender As Object)
        Dim button As SplitButton = TryCast(sender, SplitButton)
        If button Is Nothing Then Exit Sub
        ButtonImages.SetupSplitButtonLayout(button)
    End Sub

    ''' <summary>
    ''' A choice taken from a split button's drop-down window: the button shows the chosen
    ''' segment.
    ''' </summary>
    Friend Sub DrawChosenSegment(ByVal sender As Object)
        Dim button As SplitButton = TryCast(sender, SplitButton)
        If button IsNot Nothing Then ButtonImages.DrawSplitButtonSegments(0, button)
    End Sub

    ''' <summary>
    ''' Runs one option list's reload. A list whose settings are not set up yet (a missing array
    ''' or row) stays as it is, so one list cannot stop the others from loading.
    ''' </summary>
    Friend Sub ReloadList(ByVal fill As Action)
        Try
            fill()
        Catch ex As NullReferenceException
        Catch ex As IndexOutOfRangeException
        Catch ex As ArgumentOutOfRangeException
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a colour for the button; the choice is kept in the button's Tag and shown
    ''' as its image. Returns False when the user cancels.
    ''' </summary>
    Friend Function PickCustomColor(ByVal sender As Object, ByVal owner As IWin32Window) As Boolean
        Dim button As DropDownButton = TryCast(sender, DropDownButton)
        Using dlg As New ColorDialog()
            dlg.FullOpen = True
            If button IsNot Nothing AndAlso TypeOf button.Tag Is Color Then dlg.Color = CType(button.Tag, Color)
            If dlg.ShowDialog(owner) <> DialogResult.OK Then Return False
            If button IsNot Nothing Then
                button.Tag = dlg.Color
                Dim swatch As New Bitmap(16, 16)
                Using g As Graphics = Graphics.FromImage(swatch)
                    g.Clear(dlg.Color)
                    g.DrawRectangle(Pens.Gray, 0, 0, 15, 15)
                End Using
                button.SelectedImage = swatch
                button.Invalidate()
            End If
        End Using
        Return True
    End Function

End Module
