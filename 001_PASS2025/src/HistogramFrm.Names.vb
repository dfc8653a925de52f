Imports GALVITRO

''' <summary>
''' The members of the histogram window that its other pieces call but no piece wrote: the texts
''' of the notes dialog (txt), the reload after a histogram is built or read
''' (DoPrintDefinitions) and the handlers the Bind* helpers and HookButtonEvents attach. A changed
''' value starts StartBackgroundWork, which redraws only once the window is set up
''' (IsInitializing) and folds requests made during a run into one rerun.
''' </summary>
Partial Public Class HistogramFrm

    ''' <summary>Texts of the open-notes dialog.</summary>
    Private NotInheritable Class HistogramFileTexts
        Friend ReadOnly Property RtfFilter As String
            Get
                Return "Rich Text Format (*.rtf)|*.rtf|All Files (*.*)|*.*"
            End Get
        End Property
        Friend ReadOnly Property OpenNotes As String
            Get
                Return "Open"
            End Get
        End Property
    End Class

    Private ReadOnly txt As New HistogramFileTexts

    ''' <summary>
    ''' After the histogram was built (ApplyHistogram) or read from a file (OpenHistogramFile):
    ''' the comment, series, legend and border lists show the new settings, keeping each list's
    ''' selection where the list still has that row, and the plot is redrawn.
    ''' </summary>
    Private Sub DoPrintDefinitions()
        PlotDialogSupport.ReloadList(Sub() LoadComments(Math.Max(SecondChannelList.SelectedIndex, 0)))
        PlotDialogSupport.ReloadList(Sub() FillSeriesList(HistogramListBox34.SelectedIndex))
        PlotDialogSupport.ReloadList(Sub() FillLegendList(ListBox53.SelectedIndex))
        If BorderLabels IsNot Nothing Then
            PlotDialogSupport.ReloadList(Sub() FillBorderList(SeriesListBox.SelectedIndex))
        End If
        StartBackgroundWork()
    End Sub

    Private Sub SettingChanged()
        IsDirty = True
        StartBackgroundWork()
    End Sub

    ''' <summary>
    ''' The window's start: the picture file is named when the caller named none (as the GS plot
    ''' window's input is prepared), the histogram model is built, the option pages gathered;
    ''' from then on (IsInitializing) a change redraws the picture, and the first one is drawn. An
    ''' input without data of its own (GraphicsInitType 1) gets its example data once.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If FileAndDialogHelper.StringLength(ScatterPlot.SPL.MetaFileName) = 0 Then
            ScatterPlot.SPL.MetaFileName = IO.Path.Combine(IO.Path.GetTempPath(), "histogram_" & Guid.NewGuid().ToString("N") & ".png")
        End If
        HistogramPlotter.BuildHistogram(AxisIndex, Histogram)
        HookButtonEvents()
        If ScatterPlot.SPL.GraphicsInitType = 1 Then Decimals = 1
        IsInitializing = True
        DoPrintDefinitions()
    End Sub

    Private Sub DoValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub PlotPropertiesPnlLbl_Click(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub ComboBxIndex_Changed(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub ComboBxText_Changed(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub ComboBxSelIndex_Changed(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub ComboBxSelTextIndex_Changed(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    Private Sub InfoFileTextBoxChanged(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    ''' <summary>A fill chosen from a fill button's drop-down window.</summary>
    Private Sub FillSplitButtonButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        OnSplitButtonIndexChanged(sender, e)
        SettingChanged()
    End Sub

    ''' <summary>The fill button's own-colour entry.</summary>
    Private Sub FillSplitButtonCustomButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then SettingChanged()
    End Sub

    ''' <summary>The symbol button's own-colour entry.</summary>
    Private Sub FigureSplitButtonCustomButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then SettingChanged()
    End Sub

    ''' <summary>
    ''' One of the orange page buttons of TopPanel (HookButtonEvents attaches it to each): its page
    ''' of MainTabControl is shown.
    ''' </summary>
    Private Sub MouseDownEventHandler(ByVal sender As Object, ByVal e As MouseEventArgs)
        PlotOptionPages.ShowPage(TopPanel, MainTabControl, TryCast(sender, Control))
    End Sub

    ''' <summary>The re-run key (F9 or Enter, HandleKeyDown): the plot is drawn again.</summary>
    Private Sub ReRunEventHandler(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e IsNot Nothing AndAlso e.Button <> MouseButtons.Left Then Exit Sub
        StartBackgroundWork()
    End Sub

End Class
