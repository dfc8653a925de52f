' Drives the histogram form's background plotting, list filling and one-time control setup.
' StartBackgroundWork and WorkCompleted share TopMargin as a busy flag and BottomMargin as a
' pending-request flag, so a request made while HistogramWorker runs is queued and replayed once
' when that run ends. The worker receives {Histogram, ScatterPlot}, and DoHistogramWork hands them
' to HistogramPlotter.HistWork; redraws happen only while IsInitializing is True and the window is
' not minimized. The three Fill...List methods rebuild list boxes in an order held by Histogram.
' LoadLocalizedTexts must run before HookButtonEvents, because HookButtonEvents moves every tab
' page control into LowerBlueBorderPanel, which leaves no labels on the tab pages to relabel.
Partial Public Class HistogramFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With IsInitializing False, IX picks the event that triggers InfoFileTextBoxChanged: 0 hooks
    ''' Leave, 1 hooks TextChanged, and any other value hooks nothing; the text is set in every
    ''' case.
    ''' </summary>
    Private Sub BindTextBoxEvents(IX As Integer, ByRef TPText As GALVITRO2.TextBoxNC, Des As String)

        If IsInitializing = False Then
            Select Case IX
                Case 0
                    AddHandler TPText.Leave, AddressOf InfoFileTextBoxChanged
                Case 1
                    ' The handler is attached before Text is assigned below, so with IX 1 that
                    ' assignment raises TextChanged and runs the handler once when Des differs
                    ' from the current text.
                    AddHandler TPText.TextChanged, AddressOf InfoFileTextBoxChanged
            End Select


        End If

        'Display Boxes==========================================
        TPText.Text = Des
    End Sub
    ''' <summary>
    ''' Redraws only while IsInitializing is True and the form is not minimized; otherwise the call
    ''' has no effect.
    ''' </summary>
    Public Sub PicBox_Display()

        If IsInitializing = True Then
            If Me.WindowState <> FormWindowState.Minimized Then RefreshPictureBox()
        End If
    End Sub

    Private Sub HandleNoOp(sender As Object, e As EventArgs)

    End Sub

    Private Sub LoadLocalizedTexts()

        ' Both arrays get slots 0 to 16, and slot 0 is never filled; a control whose name yields
        ' an index above 16 throws IndexOutOfRangeException, and one yielding 0 gets Nothing as
        ' its text.
        ItemIndex = 16

        ReDim ButtonTexts(ItemIndex)
        ButtonTexts(1) = StringTable.GetString(3549682)
        ButtonTexts(2) = StringTable.GetString(3549763)
        ButtonTexts(3) = StringTable.GetString(3549776)
        ButtonTexts(4) = StringTable.GetString(3549771)
        ButtonTexts(5) = StringTable.GetString(3549646)
        ButtonTexts(6) = StringTable.GetString(3549853)
        ButtonTexts(7) = StringTable.GetString(3549846)
        ButtonTexts(8) = StringTable.GetString(3549661)
        ButtonTexts(9) = StringTable.GetString(3549649)
        ButtonTexts(10) = StringTable.GetString(3550011)
        ButtonTexts(11) = StringTable.GetString(3549920)
        ButtonTexts(12) = StringTable.GetString(3549716)
        ButtonTexts(13) = StringTable.GetString(3549699)
        ButtonTexts(14) = StringTable.GetString(3549661)
        ButtonTexts(15) = StringTable.GetString(3549856)
        ButtonTexts(16) = StringTable.GetString(3549661)

        ReDim ItemLabels(ItemIndex)
        ItemLabels(1) = StringTable.GetString(3549682)
        ItemLabels(2) = StringTable.GetString(3549673)
        ItemLabels(3) = StringTable.GetString(3549776)
        ItemLabels(4) = StringTable.GetString(3549771)
        ItemLabels(5) = StringTable.GetString(3549646)
        ItemLabels(6) = StringTable.GetString(3549637)
        ItemLabels(7) = StringTable.GetString(3549882)
        ItemLabels(8) = StringTable.GetString(3549661)
        ItemLabels(9) = StringTable.GetString(3549649)
        ItemLabels(10) = StringTable.GetString(3549837)
        ItemLabels(11) = StringTable.GetString(3549920)
        ItemLabels(12) = StringTable.GetString(3549914)
        ItemLabels(13) = StringTable.GetString(3549823)
        ItemLabels(14) = StringTable.GetString(3549661)
        ItemLabels(15) = StringTable.GetString(3549995)
        ItemLabels(16) = StringTable.GetString(3549661)

        Dim B As Control
        Dim D As Integer
        For Each B In TopPanel.Controls
            If TypeOf B Is Button Then
                ' The index parsed from the button name selects its caption, e.g. a name giving 3
                ' takes ButtonTexts(3).
                D = DelimitedTextParser.GetControlIndex(B.Name)
                B.Text = ButtonTexts(D)
            End If
        Next B

        Dim F As TabPage
        Dim I As Control
        Dim J As Integer
        For Each F In MainTabControl.TabPages
            For Each I In F.Controls
                ' Only PanelLabelTop controls sitting directly on a tab page are relabelled;
                ' controls nested inside other containers are not visited.
                If TypeOf I Is GALVITRO2.PanelLabelTop Then
                    J = DelimitedTextParser.GetControlIndex(I.Name)
                    CType(I, GALVITRO2.PanelLabelTop).LabelText = ItemLabels(J)
                End If
            Next I
        Next F

    End Sub

    Private Sub DoHistogramWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles HistogramWorker.DoWork


        ' The arguments arrive in the order StartBackgroundWork packs them: index 0 is Histogram
        ' and index 1 is ScatterPlot; indexing e.Argument, which is typed Object, relies on late
        ' binding.
        Dim Value1 As HistogramPlotter.HistogramType = CType(e.Argument(0), HistogramPlotter.HistogramType)
        Dim Value2 As ChartModel.ScatterPlotInType = CType(e.Argument(1), ChartModel.ScatterPlotInType)

        ' This runs on a thread-pool thread, so only the two arguments and the worker itself are
        ' handed to HistWork.
        HistogramPlotter.HistWork(Value2, Value1, Me.HistogramWorker)

    End Sub

    Private Sub WorkCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles HistogramWorker.RunWorkerCompleted

        ' A cancelled run neither redraws nor counts toward CompletedRuns, but it still clears the
        ' busy flag below.
        If e.Cancelled = False Then
            If IsInitializing = True Then
                If Me.WindowState <> FormWindowState.Minimized Then

                    RefreshPictureBox()

                End If
            End If

            'Process Increase
            CompletedRuns += 1
        End If

        'Finish Check (last thing)
        TopMargin = 0
        ' A request that arrived during this run is replayed now; TopMargin was cleared first so
        ' StartBackgroundWork starts the request instead of queueing it again. Several requests
        ' made during one run collapse into this single replay.
        If BottomMargin = 1 Then
            StartBackgroundWork()
        End If

        ' When IsDirty is True, a non-empty MetaFileName is deleted after each run ends, whether
        ' it completed or was cancelled.
        If IsDirty = True Then
            If FileAndDialogHelper.StringLength(ScatterPlot.SPL.MetaFileName) <> 0 Then FileAndDialogHelper.DeleteFileIfExists(ScatterPlot.SPL.MetaFileName)
        End If


    End Sub


    Private Sub FillSeriesList(IX As Integer)

        'Load Variable information==============================

        With Me.HistogramListBox34

            .Items.Clear()

            Dim I As Integer

            ' K is the last index, so the name table and the list each get K + 1 entries; the 19
            ' fixed names need K to be at least 18, or the assignment to index 18 throws.
            Dim K As Integer = Histogram.NumOrder

            Dim ListBoxName() As String
            ReDim ListBoxName(K)

            ListBoxName(0) = "No Points"
            ListBoxName(1) = "No Points (Both)"
            ListBoxName(2) = "No Loess"

            ListBoxName(3) = "Loess"
            ListBoxName(4) = "Span"
            ListBoxName(5) = "Order"
            ListBoxName(6) = "Smoothness"
            ListBoxName(7) = "Robustness"

            ListBoxName(8) = "Polynomial"
            ListBoxName(9) = "Degee"

            ListBoxName(10) = "Type Of Scatter Plot"
            ListBoxName(11) = "Show Scatter Lines"
            ListBoxName(12) = "Vertical"
            ListBoxName(13) = "Horizontal"
            ListBoxName(14) = "In"
            ListBoxName(15) = "Out"
            ListBoxName(16) = "Auto"
            ListBoxName(17) = "Specific"
            ListBoxName(18) = "Standard Deviation"

            For I = 0 To K
                ' Order maps a display position to a name: with Order(0) = 3, the first item reads
                ' Loess. Each Order value must lie in 0 to K.
                .Items.Add(ListBoxName(Histogram.Order(I)))
            Next I

            ' Setting SelectedIndex raises SelectedIndexChanged; IX must be -1 or less than the
            ' item count.
            .SelectedIndex = IX

        End With

    End Sub
    Private Sub FillLegendList(IX As Integer)

        'Load Variable information==============================
        With Me.ListBox53
            .Items.Clear()

            Dim I As Integer
            Dim ListBoxName() As String
            ReDim ListBoxName(5)
            ListBoxName(0) = "Font"
            ListBoxName(1) = "Color"
            ListBoxName(2) = "Angle"
            ListBoxName(3) = "Size"
            ListBoxName(4) = "In"
            ListBoxName(5) = "Out"

            For I = 0 To 5
                ' EntryOrder(I) picks which of the six fixed names shows at row I, e.g.
                ' EntryOrder(0) = 2 puts Angle first.
                .Items.Add(ListBoxName(Histogram.Legend.EntryOrder(I)))
            Next I
            .SelectedIndex = IX

        End With

    End Sub
    Private Sub FillBorderList(IX As Integer)

        'Load Border Variable information==============================
        With Me.SeriesListBox
            .Items.Clear()
            For I = 0 To 1
                ' Adds two rows from BorderLabels, in the order BorderOrderHort gives.
                .Items.Add(BorderLabels(Histogram.BorderOrderHort(I)))
            Next I

            .SelectedIndex = IX

        End With

    End Sub
    Private Sub StartBackgroundWork()

        If IsInitializing = True Then

            'Turn On back ground worker
            If TopMargin = 0 Then

                ' TopMargin 1 marks a run in progress until WorkCompleted resets it; a call that
                ' arrives meanwhile only sets BottomMargin to 1.
                TopMargin = 1

                ' Decimals acts as a one-shot flag: scatter data is refilled from
                ' Histogram.DataLimits only on the first start after Decimals becomes 1, and only
                ' when GraphicsInitType is 1.
                If ScatterPlot.SPL.GraphicsInitType = 1 Then
                    If Decimals = 1 Then
                        HistogramPlotter.FillScatterPlotData(Histogram.DataLimits, ScatterPlot)
                        Decimals = 0
                    End If
                End If

                ' Clearing the pending flag here means a replay started from WorkCompleted does
                ' not queue itself again.
                BottomMargin = 0

                'Start the asynchronous operation.
                HistogramWorker.RunWorkerAsync({Histogram, ScatterPlot})


            Else
                BottomMargin = 1
            End If

        End If

    End Sub

    Private Sub HookButtonEvents()

        Dim P As TabPage
        Dim C As Control
        For Each P In MainTabControl.TabPages
            ' The controls are copied to an array first because adding a control to another parent
            ' removes it from P.Controls, which would change the collection during the loop.
            Dim Items(P.Controls.Count - 1) As Control
            P.Controls.CopyTo(Items, 0)
            For Each C In Items
                LowerBlueBorderPanel.Controls.Add(C)
            Next C
        Next P

        'Adding event handlers to all buttons
        Dim B As Control

        For Each B In TopPanel.Controls

            If TypeOf B Is GALVITRO2.ButtonOrange Then

                ' ButtonCount accumulates, so calling this twice counts each button twice and
                ' attaches MouseDown twice.
                ButtonCount += 1

                AddHandler B.MouseDown, AddressOf MouseDownEventHandler
            End If

        Next B

        ' Calls the handler directly with a synthesized left click, so OrangeButton5's selection
        ' is applied at setup without user input.
        Call MouseDownEventHandler(OrangeButton5, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))

    End Sub

    Private Sub FocusOnButton(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ButtonOrange1012.Focus()
    End Sub

    Private Sub ClickDeleteButton(sender As Object, e As EventArgs) Handles PanelFormBack.DoubleClick

        ' PerformClick raises Click only when the button can be selected, so a disabled or hidden
        ' HistogramButtonOrange75 ignores the double-click.
        HistogramButtonOrange75.PerformClick()
    End Sub
    Private Sub HandleKeyDown(sender As Object, e As KeyEventArgs) Handles KeyInputControl.KeyDown

        'Re run
        If e.KeyData = Keys.F9 Or e.KeyData = Keys.Enter Then
            ' KeyData includes modifiers, so only unmodified F9 or Enter triggers a rerun;
            ' Shift+Enter, for example, does not.
            ReRunEventHandler(sender, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        End If

    End Sub

    Private Sub SplitterMoved(sender As Object, e As SplitterEventArgs) Handles OuterSplitContainer.SplitterMoved
        If IsInitializing = True Then
            ' Clamps the splitter to MaxSplitDistance before LeftMargin records it, so the stored
            ' value never exceeds that limit when RestoreSplitContainer reapplies it.
            If OuterSplitContainer.SplitterDistance > MaxSplitDistance Then
                OuterSplitContainer.SplitterDistance = MaxSplitDistance
            End If

            LeftMargin = OuterSplitContainer.SplitterDistance

            WindowHelpers.RestoreSplitContainer(LeftMargin, OuterSplitContainer)

        End If

    End Sub
End Class
