' Handles the plot form's splitter, menu, spin context-menu and background-worker events.
' RefreshPlot and OnOpenPlotFile load settings into PlotSettings, run oov with _isLoading set to
' 1, then call StartBackgroundUpdate. The worker's DoWork passes cloned copies of its two
' arguments to BoundaryCalculator.qnn. The completion handler loads the metafile preview when
' pictures are enabled, counts successful runs, restarts itself while _needsRefresh is 1, and
' removes the metafile. The splitter handlers keep _splitterPosition and MainSplitContainer in
' step through ChartRenderer.qsm.
Partial Public Class GSPlotFrm
    Inherits System.Windows.Forms.Form

    Private Sub ResizeSplitter(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Reapplies the stored _splitterPosition to MainSplitContainer, then sets the fixed panel
        ' of MainSplitContainer2.
        ChartRenderer.qsm(_splitterPosition, MainSplitContainer)
        ChartRenderer.SetSplitterFixedPanel(MainSplitContainer2)

    End Sub

    Private Sub FocusOrangeButton(ByVal sender As Object, ByVal e As System.EventArgs)

        _focusButton.Focus()

    End Sub

    Private Sub OnSplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles MainSplitContainer.SplitterMoved

        ' In picture mode the drag is not recorded. Otherwise the distance is clamped first, so
        ' _splitterPosition never exceeds _splitterMaxDistance: with a maximum of 300, a drag to
        ' 350 is set back to 300 and stored as 300.
        If Not IsPictureEnabled Then
            If MainSplitContainer.SplitterDistance > _splitterMaxDistance Then MainSplitContainer.SplitterDistance = _splitterMaxDistance
            _splitterPosition = MainSplitContainer.SplitterDistance
            ChartRenderer.qsm(_splitterPosition, MainSplitContainer)
        End If

    End Sub

    Private Sub RefreshPlot(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshMenuItem.Click

        ' Lets pending window messages be processed before the wait cursor is shown and the
        ' synchronous reload starts.
        System.Windows.Forms.Application.DoEvents()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        PlotSettings.qqv(_plotInput.SplineParameters.PlotSubType, _plotInput.SplineParameters.GSParms)

        ' The flag is 1 only while oov runs and is back to 0 before the background update starts.
        _isLoading = 1
        oov()
        _isLoading = 0
        StartBackgroundUpdate()
        ' Only this path refreshes the two title strings, after the worker is started.
        SetAxisTitles()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub OnOpenPlotFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenFileMenuItem.Click

        Dim dialog As System.Windows.Forms.OpenFileDialog
        Dim content As String
        Dim reader As System.IO.StreamReader

        dialog = New System.Windows.Forms.OpenFileDialog

        dialog.Filter = "SPS File|*.sps"
        dialog.Title = "Read SPS File into Graphics Frame"
        dialog.InitialDirectory = GlobalState.SpsFileFolder

        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' GlobalState.SpsFileFolder is the starting folder here and is updated from the chosen file, so
            ' the next dialog opens there.
            GlobalState.SpsFileFolder = FileAndDialogHelper.GetFolder(dialog.FileName)

            ' The whole file is read, and the reader is closed in Finally even if ReadToEnd
            ' throws. The text goes through Support.ConvertFileText before LoadFields parses it.
            reader = New System.IO.StreamReader(dialog.FileName)
            Try
                content = reader.ReadToEnd()
            Finally
                reader.Close()
            End Try

            ' The subtype is copied into PlotSettings before LoadFields, so the fields are loaded
            ' with the current subtype already set.
            PlotSettings.PlotSubType = _plotInput.SplineParameters.PlotSubType
            PlotSettings.LoadFields(Support.ConvertFileText(content), _plotInput.SplineParameters.GSParms)

            _isLoading = 1
            oov()
            _isLoading = 0
            StartBackgroundUpdate()

        End If

        ' When the dialog is cancelled, nothing is loaded and no update starts.
        dialog = Nothing

    End Sub

    Private Sub OpenManual(ByVal sender As Object, ByVal e As System.EventArgs) Handles ManualMenuItem.Click, ManualButton.Click

        Dim topic As String = "PLOTS-INTRO"
        ' Sends the topic string with 0 through WindowMessenger.SendText; OpenTutorial sends the
        ' same pair.
        WindowMessenger.SendText(topic, 0)

    End Sub

    Private Sub OpenTutorial(ByVal sender As Object, ByVal e As System.EventArgs) Handles TutorialMenuItem.Click

        Dim topic As String = "PLOTS-INTRO"
        WindowMessenger.SendText(topic, 0)

    End Sub

    Private Sub OnSplitButtonNumberSelected(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The sender must be a GALVITRO2.SplitButton, or the cast throws.
        ChartRenderer.DrawSplitButtonLayout(0, CType(sender, GALVITRO2.SplitButton))

    End Sub

    Private Sub OnSplitButtonAction(ByVal sender As Object, ByVal e As System.EventArgs)

        ChartRenderer.PaintSplitButtonIcons(CType(sender, GALVITRO2.SplitButton))

    End Sub

    Private Sub OnSplitButtonDropDown(ByVal sender As Object, ByVal e As System.EventArgs)

        ChartRenderer.RefreshSplitButtonImages(CType(sender, GALVITRO2.SplitButton))

    End Sub

    Private Sub OnSpinMenuItemClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinValueMenuItem1.Click, SpinValueMenuItem2.Click, SpinValueMenuItem3.Click, SpinValueMenuItem4.Click, SpinValueMenuItem5.Click, SpinValueMenuItem6.Click, SpinValueMenuItem7.Click, SpinValueMenuItem8.Click, SpinValueMenuItem9.Click, SpinValueMenuItem10.Click, SpinValueMenuItem11.Click

        ' Walks from the clicked item to its owning ContextMenuStrip and takes the NumericUpDown
        ' it was opened on. That control gets the item text as an integer, so item "5" sets Value
        ' to 5. Text that is not numeric makes CInt throw, and a number outside the control's
        ' Minimum..Maximum makes Value throw.
        CType(CType(CType(sender, System.Windows.Forms.ToolStripMenuItem).Owner, System.Windows.Forms.ContextMenuStrip).SourceControl, System.Windows.Forms.NumericUpDown).Value = CInt(CType(sender, System.Windows.Forms.ToolStripMenuItem).Text)

    End Sub

    Private Sub OnSpinMenuItemSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinCountMenuItem1.Click, SpinCountMenuItem2.Click, SpinCountMenuItem3.Click, SpinCountMenuItem4.Click, SpinCountMenuItem5.Click, SpinCountMenuItem6.Click, SpinCountMenuItem7.Click, SpinCountMenuItem8.Click, SpinCountMenuItem9.Click, SpinCountMenuItem10.Click, SpinCountMenuItem11.Click

        ' Same walk as OnSpinMenuItemClicked, used for the count menu items.
        CType(CType(CType(sender, System.Windows.Forms.ToolStripMenuItem).Owner, System.Windows.Forms.ContextMenuStrip).SourceControl, System.Windows.Forms.NumericUpDown).Value = CInt(CType(sender, System.Windows.Forms.ToolStripMenuItem).Text)

    End Sub

    Private Sub OnPlotWorkDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Worker.DoWork

        Dim settings As BoundaryCalculator.GSPlotType
        Dim input As BoundaryCalculator.GSPlotInType
        Dim backgroundWorker As System.ComponentModel.BackgroundWorker

        ' e.Argument must hold the settings at index 0 and the input at index 1. The worker uses
        ' their Clone results, not the passed objects.
        settings = CType(CType(e.Argument(0), BoundaryCalculator.GSPlotType).Clone(), BoundaryCalculator.GSPlotType)
        input = CType(CType(e.Argument(1), BoundaryCalculator.GSPlotInType).Clone(), BoundaryCalculator.GSPlotInType)

        ' These shared fields are written on the worker thread.
        _xMax = settings.Axis(1).Ref.Minimum
        _xMin = settings.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Minimum

        ' qnn receives the worker through a local, which is then stored back into Worker.
        backgroundWorker = Worker
        BoundaryCalculator.qnn(input, settings, backgroundWorker)
        Worker = backgroundWorker

    End Sub

    Private Sub OnPlotWorkCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Worker.RunWorkerCompleted

        ' Only a run that finished without cancellation or error loads the preview and increments
        ' _refreshCount.
        If Not e.Cancelled AndAlso e.Error Is Nothing Then

            If IsPictureEnabled Then

                ' A minimized form skips the preview load, but the run still counts.
                If Me.WindowState <> FormWindowState.Minimized Then
                    ChartRenderer.LoadImagePreview(_plotInput.SplineParameters.MetaFileName, PlotPictureBox)
                End If

            End If

            _refreshCount += 1

        End If

        ' Reset after every run, whatever its outcome.
        _pendingHeight = 0

        ' A pending request starts another run at once, so updates asked for during a run are not
        ' lost.
        If _needsRefresh = 1 Then
            StartBackgroundUpdate()
        End If

        ' Except on the first load, the metafile is deleted after every run once GetFileLength reports
        ' nonzero for it, even for cancelled or minimized runs.
        If Not _isFirstLoad Then
            If FileAndDialogHelper.GetFileLength(_plotInput.SplineParameters.MetaFileName) <> 0 Then
                FileAndDialogHelper.DeleteFileIfExists(_plotInput.SplineParameters.MetaFileName)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Picks the pair of strings from PlotSubType. For example, subtype 102 gives "Save Graphics
    ''' Frame" and "Copy Contour Plot", and any subtype not listed gets the template pair.
    ''' </summary>
    Private Sub SetAxisTitles()

        Select Case _plotInput.SplineParameters.PlotSubType
            Case 3
                _xAxisTitle = "Save Graphics Frame"
                _yAxisTitle = "Copy Graphics Frame"

            Case 5
                _xAxisTitle = "Save Contour Plot"
                _yAxisTitle = "Copy Contour Plot"

            Case 2, 102, 458
                _xAxisTitle = "Save Graphics Frame"
                _yAxisTitle = "Copy Contour Plot"

            Case 4
                _xAxisTitle = "Save Graphics Frame"
                _yAxisTitle = "Copy Surface Plot"

            Case 6
                _xAxisTitle = "Save Surface Plot"
                _yAxisTitle = "Copy Contour Plot"

            Case 12
                _xAxisTitle = "Save Normal Probability Plot"
                _yAxisTitle = "Copy Normal Probability Plot"

            Case Else
                _xAxisTitle = "Save Graphics Template"
                _yAxisTitle = "Copy Graphics Template"

        End Select

    End Sub

End Class
