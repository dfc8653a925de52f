Imports GALVITRO

''' <summary>
''' The members of the scatter plot window that its other pieces and ChartStyler call but no piece
''' wrote: the dialog input and its Cancelled flag, the reload of the option lists
''' (LoadPlotToDialogBoxes) and the handlers the Bind* helpers and WireUpEvents attach. A changed
''' value starts StartRenderWorker, which draws only while the window is set up (IsBusy) and folds
''' requests made during a run into one rerun.
''' </summary>
Partial Public Class ScatterPlotFrm1

    ''' <summary>
    ''' The input a caller hands to the window before ShowDialog (ChartStyler: plot settings,
    ''' text of the settings and the data) and reads back afterwards. A field, so the caller can
    ''' write its members in place.
    ''' </summary>
    Friend PlotInput As ChartModel.ScatterPlotInType

    ''' <summary>True when the window was closed without taking its settings.</summary>
    Friend Cancelled As Boolean

    ''' <summary>
    ''' Shows ScatterPlotType in the option lists (comments, symbol groups, data, legend and the two
    ''' border orders), keeping each list's selection where the list still has that row, and
    ''' redraws the plot. A list whose settings are not set up yet stays as it is.
    ''' </summary>
    Private Sub LoadPlotToDialogBoxes()
        PlotDialogSupport.ReloadList(Sub() FillCommentList(Math.Max(CheckedListBox7.SelectedIndex, 0)))
        PlotDialogSupport.ReloadList(Sub() FillSymbolGroupList(Math.Max(CheckedListBox6.SelectedIndex, 0) + 1))
        PlotDialogSupport.ReloadList(Sub() FillDataListBox(ListBoxNc2.SelectedIndex))
        PlotDialogSupport.ReloadList(Sub() FillLegendListBox(ListBoxNc1.SelectedIndex))
        PlotDialogSupport.ReloadList(Sub() FillHorizontalBorderList(ListBox2.SelectedIndex))
        PlotDialogSupport.ReloadList(Sub() FillVerticalBorderList(ListBox1.SelectedIndex))
        StartRenderWorker()
    End Sub

    Private Sub SettingChanged()
        StartRenderWorker()
    End Sub

    Private Sub OnSpinBoxValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub OnButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub OnComboBoxChanged(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub OnComboBoxIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub OnTextBoxChanged(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    ''' <summary>A fill chosen from a fill button's drop-down window.</summary>
    Private Sub OnFillButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.DrawChosenSegment(sender)
        SettingChanged()
    End Sub

    Private Sub OnFillCustomButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then SettingChanged()
    End Sub

    ''' <summary>A symbol chosen from a symbol button's drop-down window.</summary>
    Private Sub OnSymbolButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.DrawChosenSegment(sender)
        SettingChanged()
    End Sub

    Private Sub OnSymbolCustomButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then SettingChanged()
    End Sub

    ''' <summary>
    ''' One of the orange page buttons of OptionsPanel (WireUpEvents attaches it to each): its page
    ''' of OptionsTabs is shown.
    ''' </summary>
    Private Sub ButtonOrange_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        PlotOptionPages.ShowPage(OptionsPanel, OptionsTabs, TryCast(sender, Control))
    End Sub

    ''' <summary>The title's apply key (OnKeyDownShortcut): the plot is drawn with the new title.</summary>
    Private Sub ApplyTitle_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        SettingChanged()
    End Sub

End Class
