Imports GALVITRO

''' <summary>
''' The members of the graphics window that its other pieces call but no piece wrote: the
''' element and mode fields GhostReset reads, the reload of the option lists (oov) and the
''' handlers the Bind* helpers of GSPLOTFRM.ListsAndBinders.vb attach. Every handler leaves the work to what the
''' form already has: StartBackgroundUpdate redraws the preview, PlotDialogSupport lays out the
''' split buttons' drop-down windows and picks the custom colours.
''' </summary>
Partial Public Class GSPlotFrm

    ''' <summary>
    ''' The chart element GhostReset resets (an offset into its element groups). 0 until the
    ''' caller that opens a style dialog for one element sets it.
    ''' </summary>
    Friend SelectedElement As Integer

    ''' <summary>The symbol group GhostReset writes for the symbol elements (offsets 45 to 47).</summary>
    Friend SymbolGroupIndex As Integer

    ''' <summary>
    ''' 0: GhostReset resets the line itself; ConstantHashValue(1): it resets the line's end
    ''' styles.
    ''' </summary>
    Friend LineMode As Integer

    ''' <summary>
    ''' Set by the style setters of PlotStyleSetters before they hand a new style to the form and
    ''' call GhostReset. It holds the same kind of value as LineMode and is copied into it there.
    ''' </summary>
    Friend Property ResetMode As Integer
        Get
            Return LineMode
        End Get
        Set(value As Integer)
            LineMode = value
        End Set
    End Property

    ''' <summary>
    ''' Reloads the option lists from PlotSettings, keeping each list's selection where the list
    ''' still has that row. A list whose settings are not set up yet is left as it is, so one
    ''' list cannot stop the others from loading. The callers set _isLoading around the call, so
    ''' the handlers the lists raise do not start a redraw for every row.
    ''' </summary>
    Private Sub oov()
        PlotDialogSupport.ReloadList(Sub() FillCommentList(Math.Max(CheckedListBox34.SelectedIndex, 0)))
        PlotDialogSupport.ReloadList(Sub() FillExtraSymbolList(Math.Max(CheckedList47.SelectedIndex, 0) + 1))
        PlotDialogSupport.ReloadList(Sub() FillPaintOrderList(SeriesListBox.SelectedIndex))
        PlotDialogSupport.ReloadList(Sub() FillLegendList(ListBox78.SelectedIndex))
        If _borderLabels IsNot Nothing Then
            PlotDialogSupport.ReloadList(Sub() FillHorizontalBorderList(ListBox18.SelectedIndex))
            PlotDialogSupport.ReloadList(Sub() FillVerticalBorderList(ListBox13.SelectedIndex))
        End If
        SetAxisTitles()
    End Sub

    ''' <summary>
    ''' The window's start: the plot settings are read from the input's settings text (as Open
    ''' reads an .sps file), the option pages are gathered and the lists filled; from then on
    ''' (IsPictureEnabled) a change redraws the preview, and the first picture is drawn.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        PlotSettings.PlotSubType = _plotInput.SplineParameters.PlotSubType
        PlotSettings.LoadFields(If(_plotInput.InString, ""), _plotInput.SplineParameters.GSParms)
        WireUpControls()
        _isLoading = 1
        oov()
        _isLoading = 0
        IsPictureEnabled = True
        StartBackgroundUpdate()
    End Sub

    ''' <summary>
    ''' A value the user changed: the form counts as changed and the preview is redrawn. Changes
    ''' made while the lists load (_isLoading) are the form's own and start nothing.
    ''' </summary>
    Private Sub SettingChanged()
        If _isLoading <> 0 Then Exit Sub
        IsModified = True
        StartBackgroundUpdate()
    End Sub

    Private Sub nupMarginSPP_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub btnAxesFont_Click(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub ComboBox_SelectedIndexChanged2(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub tcBFAxLabs_Selected(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub txtNumber_Changed(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    ''' <summary>A fill chosen from the fill button's drop-down window.</summary>
    Private Sub FillButton_OnClick(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.DrawChosenSegment(sender)
        SettingChanged()
    End Sub

    ''' <summary>The fill button's own-colour entry.</summary>
    Private Sub FillButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then SettingChanged()
    End Sub

    ''' <summary>A line style chosen from the line button's drop-down window.</summary>
    Private Sub LGButton_OnClick(ByVal sender As Object, ByVal e As EventArgs)
        LineMode = 0
        PlotDialogSupport.DrawChosenSegment(sender)
        SettingChanged()
    End Sub

    Private Sub LGButton_CustomClick(ByVal sender As Object, ByVal e As EventArgs)
        LineMode = 0
        If PlotDialogSupport.PickCustomColor(sender, Me) Then SettingChanged()
    End Sub

    ''' <summary>
    ''' A symbol chosen from a symbol button. The button's name carries its group number, which
    ''' becomes SymbolGroupIndex, the group GhostReset writes.
    ''' </summary>
    Private Sub ESButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        SetSymbolGroupFrom(sender)
        PlotDialogSupport.DrawChosenSegment(sender)
        SettingChanged()
    End Sub

    Private Sub ESButton_CustomClick(ByVal sender As Object, ByVal e As EventArgs)
        SetSymbolGroupFrom(sender)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then SettingChanged()
    End Sub

    Private Sub SetSymbolGroupFrom(ByVal sender As Object)
        Dim button As Control = TryCast(sender, Control)
        If button Is Nothing Then Exit Sub
        Dim prefix As String = ""
        Dim group As Integer = 0
        DelimitedTextParser.SplitControlName(button.Name, prefix, group)
        If group > 0 Then SymbolGroupIndex = group
    End Sub

    ''' <summary>
    ''' One of the orange page buttons of HeaderPanel: its page of MainTabControl is shown and the
    ''' button keeps the focus (FocusOrangeButton gives it back after a splitter move).
    ''' </summary>
    Private Sub ButtonOrange_Click(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim button As ButtonOrange = TryCast(sender, ButtonOrange)
        If button Is Nothing Then Exit Sub
        _focusButton = button
        PlotOptionPages.ShowPage(HeaderPanel, MainTabControl, button)
    End Sub

End Class

''' <summary>
''' The plot windows' rows of orange page buttons: the n-th button (left to right) of the row
''' shows the n-th page of the window's tab control and is drawn as the chosen one.
''' </summary>
Friend Module PlotOptionPages

    Friend Function PageIndex(ByVal buttonRow As Control, ByVal button As Control) As Integer
        Dim buttons As New List(Of Control)
        For Each item As Control In buttonRow.Controls
            If TypeOf item Is ButtonOrange Then buttons.Add(item)
        Next
        buttons.Sort(Function(a, b) If(a.Top <> b.Top, a.Top.CompareTo(b.Top), a.Left.CompareTo(b.Left)))
        Return buttons.IndexOf(button)
    End Function

    Friend Sub ShowPage(ByVal buttonRow As Control, ByVal pages As TabControl, ByVal button As Control)
        If buttonRow Is Nothing OrElse button Is Nothing Then Exit Sub
        Dim index As Integer = PageIndex(buttonRow, button)
        If pages IsNot Nothing AndAlso index >= 0 AndAlso index < pages.TabPages.Count Then
            pages.SelectedIndex = index
        End If
        For Each item As Control In buttonRow.Controls
            If TypeOf item Is ButtonOrange Then
                item.Font = New Font(item.Font, If(item Is button, FontStyle.Bold, FontStyle.Regular))
            End If
        Next
        If button.CanFocus Then button.Focus()
    End Sub

End Module
