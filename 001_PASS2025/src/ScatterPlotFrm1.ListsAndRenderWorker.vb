' Manages a scatter-plot form's localized captions, option list boxes and background rendering.
' Captions come from two parallel text arrays indexed by a number taken from each control's name.
' StartRenderWorker and OnRenderCompleted share the flags FourteenthIndex (a render is running)
' and FifteenthIndex (another render was requested meanwhile), so extra requests made during one
' render collapse into a single rerun. WireUpEvents moves every tab-page control into
' PlotBorderPanel, so ApplyLocalizedText must run first or its tab-page loop finds nothing to
' label.
Imports System.ComponentModel

Partial Public Class ScatterPlotFrm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Short captions for PanelLabelTop controls, filled in parallel with SeriesLabels and indexed
    ''' the same way; a few slots read different text ids than their SeriesLabels counterparts.
    ''' </summary>
    Dim ShortText() As String
    ''' <summary>
    ''' Plot input that is packed into the render arguments and supplies the metafile name and
    ''' graphics init type.
    ''' </summary>
    Friend SPT As ChartModel.ScatterPlotInType

    ''' <summary>
    ''' Both arrays are sized PointCount + 1 and filled by index. A control whose name yields an
    ''' index with no assigned slot gets Nothing as its text, and an index above PointCount throws.
    ''' </summary>
    Private Sub ApplyLocalizedText()
        PointCount = ConstantTable2.ConstantHashValue(26)
        ReDim SeriesLabels(PointCount)

        SeriesLabels(1) = StringTable.GetText(3584598)
        SeriesLabels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetText(3584796)
        SeriesLabels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(3584713)
        SeriesLabels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetText(3584569)
        SeriesLabels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(3584554)
        SeriesLabels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetText(3584787)
        SeriesLabels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetText(3584783)
        SeriesLabels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetText(3584630)
        SeriesLabels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetText(3584761)
        SeriesLabels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetText(3584545)
        SeriesLabels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetText(3584540)
        SeriesLabels(ConstantTable2.ConstantHashValue(31)) = StringTable.GetText(3584708)
        SeriesLabels(ConstantTable2.ConstantHashValue(48)) = StringTable.GetText(3584819)
        SeriesLabels(ConstantTable2.ConstantHashValue(18)) = StringTable.GetText(3584613)
        SeriesLabels(ConstantTable2.ConstantHashValue(67)) = StringTable.GetText(3584601)
        SeriesLabels(ConstantTable2.ConstantHashValue(26)) = StringTable.GetText(3584613)

        ReDim ShortText(PointCount)

        ShortText(1) = StringTable.GetText(3584598)
        ShortText(ConstantTable2.ConstantHashValue(2)) = StringTable.GetText(3584589)
        ShortText(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(3584713)
        ShortText(ConstantTable2.ConstantHashValue(7)) = StringTable.GetText(3584569)
        ShortText(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(3584554)
        ShortText(ConstantTable2.ConstantHashValue(8)) = StringTable.GetText(3584787)
        ShortText(ConstantTable2.ConstantHashValue(6)) = StringTable.GetText(3584534)
        ShortText(ConstantTable2.ConstantHashValue(24)) = StringTable.GetText(3584630)
        ShortText(ConstantTable2.ConstantHashValue(25)) = StringTable.GetText(3584761)
        ShortText(ConstantTable2.ConstantHashValue(4)) = StringTable.GetText(3584758)
        ShortText(ConstantTable2.ConstantHashValue(3)) = StringTable.GetText(3584689)
        ShortText(ConstantTable2.ConstantHashValue(31)) = StringTable.GetText(3584664)
        ShortText(ConstantTable2.ConstantHashValue(48)) = StringTable.GetText(3584810)
        ShortText(ConstantTable2.ConstantHashValue(18)) = StringTable.GetText(3584613)
        ShortText(ConstantTable2.ConstantHashValue(67)) = StringTable.GetText(3584774)
        ShortText(ConstantTable2.ConstantHashValue(26)) = StringTable.GetText(3584613)

        Dim Ctrl As Control

        ' Only Button controls directly inside OptionsPanel are captioned here; nested controls
        ' are not visited.
        For Each Ctrl In OptionsPanel.Controls
            If TypeOf Ctrl Is Button Then
                Dim n As Integer = DelimitedTextParser.GetNameIndex(Ctrl.Name)
                Ctrl.Text = SeriesLabels(n)
            End If
        Next

        Dim PT As GALVITRO2.PanelLabelTop
        ' Scans only controls sitting directly on each tab page, so this has to run before
        ' WireUpEvents moves them out.
        For Each pg As TabPage In OptionsTabs.TabPages
            For Each Ctrl In pg.Controls
                If TypeOf Ctrl Is GALVITRO2.PanelLabelTop Then
                    Dim n As Integer = DelimitedTextParser.GetNameIndex(Ctrl.Name)
                    PT = CType(Ctrl, GALVITRO2.PanelLabelTop)
                    PT.LabelText = ShortText(n)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Runs on the worker thread; e.Argument is the two-element array built in StartRenderWorker,
    ''' with the plot type at 0 and the plot input at 1.
    ''' </summary>
    Private Sub RenderPlotInBackground(sender As Object, e As DoWorkEventArgs) _
        Handles RenderWorker.DoWork
        Dim plotType As ChartModel.ScatterPlotType = CType(e.Argument(0), ChartModel.ScatterPlotType)
        Dim plotIn As ChartModel.ScatterPlotInType = CType(e.Argument(1), ChartModel.ScatterPlotInType)

        PlotDrawingHelpers.RenderPlot(plotIn, plotType, RenderWorker)
    End Sub

    ''' <summary>
    ''' Runs after each render. A cancelled render neither shows the metafile nor increments
    ''' EleventhIndex, but the running flag is still cleared and any queued rerun still starts.
    ''' </summary>
    Private Sub OnRenderCompleted(sender As Object, e As RunWorkerCompletedEventArgs) _
        Handles RenderWorker.RunWorkerCompleted
        If e.Cancelled Then
        Else
            If IsBusy Then
                ' Display is skipped while minimized; the rendered result is not shown later from
                ' here.
                If Me.WindowState = FormWindowState.Minimized Then
                Else
                    ShowMetaFile()
                End If
            End If
            EleventhIndex += 1
        End If

        ' Clears the running flag before checking the queued flag, because StartRenderWorker
        ' starts a new render only when FourteenthIndex is 0.
        FourteenthIndex = 0
        If FifteenthIndex = 1 Then
            StartRenderWorker()
        End If

        ' The metafile is deleted after the display step, and only when it is non-empty.
        If IsLoaded Then
            If FileAndDialogHelper.GetFileLength(SPT.SPL.MetaFileName) <> 0 Then
                FileAndDialogHelper.DeleteFileIfExists(SPT.SPL.MetaFileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds groupCount + 1 entries, since the loop bound is inclusive, mapping each position
    ''' through ScatterPlotType.Order and then groupOrder to a label. Setting SelectedIndex to a col
    ''' outside the filled range raises ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub FillDataListBox(ByVal col As Integer)
        Dim groupLabels() As String
        Dim groupCount As Integer
        Dim groupOrder() As Integer

        ListBoxNc2.Items.Clear()
        PlotDrawingHelpers.FillGroupLabels(groupLabels)
        PlotDrawingHelpers.GetGroupOrder(groupCount, groupOrder)
        For m As Integer = 0 To groupCount
            ListBoxNc2.Items.Add(groupLabels(groupOrder(ScatterPlotType.Order(m))))
        Next
        ListBoxNc2.SelectedIndex = col
    End Sub

    Private Sub FillLegendListBox(ByVal col As Integer)
        ListBoxNc1.Items.Clear()

        Dim SubMenuList(ConstantTable2.ConstantHashValue(7) - 1) As String
        SubMenuList(0) = StringTable.GetText(3584846)

        ' LegendMode 0 and 1 choose different text for slot 1; any other value leaves that slot
        ' Nothing.
        Dim Darkflg As Integer = GlobalState.LegendMode
        If Darkflg <> 0 Then
            If Darkflg = 1 Then SubMenuList(1) = StringTable.GetText(3584997)
        Else
            SubMenuList(1) = StringTable.GetText(3584982)
        End If
        SubMenuList(2) = StringTable.GetText(3584962)
        SubMenuList(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(3574846)

        ' EntryOrder maps each list position to a slot of SubMenuList, letting the plot type
        ' reorder the legend entries.
        For ii As Integer = 0 To ConstantTable2.ConstantHashValue(12)
            ListBoxNc1.Items.Add(SubMenuList(ScatterPlotType.Legend.EntryOrder(ii)))
        Next

        ListBoxNc1.SelectedIndex = col
    End Sub

    ''' <summary>
    ''' Same reorder-then-select pattern as the legend list, using BorderOrderHort to pick column
    ''' headers.
    ''' </summary>
    Private Sub FillHorizontalBorderList(ByVal col As Integer)
        ListBox2.Items.Clear()
        For ii As Integer = 0 To ConstantTable2.ConstantHashValue(12)
            ListBox2.Items.Add(ColumnHeaders(ScatterPlotType.BorderOrderHort(ii)))
        Next
        ListBox2.SelectedIndex = col
    End Sub

    ''' <summary>
    ''' Vertical counterpart using BorderOrderVert; an order value past ColumnHeaders' bound throws.
    ''' </summary>
    Private Sub FillVerticalBorderList(ByVal col As Integer)
        ListBox1.Items.Clear()
        For ii As Integer = 0 To ConstantTable2.ConstantHashValue(12)
            ListBox1.Items.Add(ColumnHeaders(ScatterPlotType.BorderOrderVert(ii)))
        Next
        ListBox1.SelectedIndex = col
    End Sub

    ''' <summary>
    ''' Example: a call made while a render runs sets FifteenthIndex to 1. When that render
    ''' completes, FourteenthIndex returns to 0 and this runs again, clearing FifteenthIndex, so
    ''' three calls made during one render cause only one rerun.
    ''' </summary>
    Private Sub StartRenderWorker()
        If IsBusy Then
            If FourteenthIndex = 0 Then
                FourteenthIndex = 1

                ' Plot data is rebuilt only when GraphicsInitType is 1 and TenthIndex marks it
                ' stale; TenthIndex is then cleared so later renders reuse the data.
                If SPT.SPL.GraphicsInitType = 1 Then
                    If TenthIndex = 1 Then
                        PlotDrawingHelpers.BuildPlotData(ScatterPlotType.Ex, SPT)
                        TenthIndex = 0
                    End If
                End If

                FifteenthIndex = 0

                ' The array has to hold at least two elements, because RenderPlotInBackground
                ' reads indexes 0 and 1.
                Dim args(ConstantTable2.ConstantHashValue(2) - 1) As Object

                args(0) = ScatterPlotType
                args(1) = SPT

                RenderWorker.RunWorkerAsync(args)

                Exit Sub
            End If
            FifteenthIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Controls are copied with ToArray before moving, since adding a control to PlotBorderPanel
    ''' removes it from pg.Controls and would change the collection during enumeration.
    ''' </summary>
    Private Sub WireUpEvents()
        For Each pg As TabPage In OptionsTabs.TabPages
            For Each Ctrl As Control In pg.Controls.Cast(Of Control).ToArray()
                PlotBorderPanel.Controls.Add(Ctrl)
            Next
        Next

        For Each Ctrl As Control In OptionsPanel.Controls
            If TypeOf Ctrl Is GALVITRO2.ButtonOrange Then
                ' SelectedIndex counts the ButtonOrange controls on top of whatever value it
                ' already held.
                SelectedIndex += 1
                AddHandler Ctrl.MouseDown, AddressOf ButtonOrange_MouseDown
            End If
        Next
        ' Simulates a mouse press on ColorButton so the form opens with that button's state
        ' applied through the same handler.
        ButtonOrange_MouseDown(ColorButton, New MouseEventArgs(CType(ConstantTable2.ConstantHashValue(3205), MouseButtons), 1, 0, 0, 0))
    End Sub

    Private Sub FocusOrangeButton(sender As Object, e As EventArgs)
        OrangeButton19.Focus()
    End Sub

    ''' <summary>
    ''' Double-clicking an item behaves like clicking ApplyButton3; PerformClick does nothing if
    ''' that button cannot be selected.
    ''' </summary>
    Private Sub ClickHiddenButton(sender As Object, e As EventArgs) Handles ItemListBox.DoubleClick
        ApplyButton3.PerformClick()
    End Sub

    Private Sub OnPaintPanel(sender As Object, e As PaintEventArgs) Handles PlotPanel.Paint
    End Sub

    Private Sub OnKeyDownShortcut(sender As Object, e As KeyEventArgs) Handles sfTitle.KeyDown
        ' Either key combination triggers the same handler as a mouse press on the title apply
        ' control.
        If e.KeyData = ConstantTable2.ConstantHashValue(112) Or e.KeyData = ConstantTable2.ConstantHashValue(48) Then
            ApplyTitle_MouseDown(sender, New MouseEventArgs(CType(ConstantTable2.ConstantHashValue(3205), MouseButtons), 1, 0, 0, 0))
        End If
    End Sub

    Private Sub OnSplitterMoved(sender As Object, e As SplitterEventArgs) Handles MainSplitContainer.SplitterMoved
        If IsBusy Then
            ' Caps the splitter at ThirteenthIndex: with ThirteenthIndex = 300, a drag to 350 is
            ' pulled back to 300, which is also the value stored in _splitterPosition.
            If MainSplitContainer.SplitterDistance > ThirteenthIndex Then
                MainSplitContainer.SplitterDistance = ThirteenthIndex
            End If
            _splitterPosition = MainSplitContainer.SplitterDistance
            Dim hh As Integer = _splitterPosition
            Dim sp As SplitContainer = MainSplitContainer
            WindowHelpers.ApplySplitterPosition(hh, sp)
            ' Reassigns the container from the local, so a reference the helper returns in sp
            ' takes the place of the form's container.
            MainSplitContainer = sp
        End If
    End Sub

    Private Sub OnFormIdle(sender As Object, e As EventArgs) Handles ButtonOrange10.Click
    End Sub
End Class
