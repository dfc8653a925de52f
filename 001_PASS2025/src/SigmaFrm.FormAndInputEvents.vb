' Handles the events of a procedure's input window: closing, help requests, resizing, splitter
' drags, a notes button, grid focus styling, grid layout and text edits. Closing clears the
' window's open flag in GlobalState.FormStates and then calls
' FormReferenceHelper.ComResultsPrepare. Splitter drags and text edits act only while _isDirty is
' True. Each group of input boxes passes its own fixed code to UpComResultsValues. Resize and
' splitter moves share _pageIndex and then size SettingsTabs to fit RightContentPanel.
Partial Public Class SigmaFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstLabel As GALVITRO2.LabelNC
    Friend WithEvents FirstTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents SecondLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents FirstPanel As GALVITRO2.PanelNC
    Friend WithEvents FirstBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SecondPanel As GALVITRO2.PanelNC
    Friend WithEvents SecondHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ThirdLabel As GALVITRO2.LabelNC
    Friend WithEvents ThirdTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents FourthTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents FourthLabel As GALVITRO2.LabelNC
    Friend WithEvents ThirdPanel As GALVITRO2.PanelNC
    Friend WithEvents ThirdBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents FourthPanel As GALVITRO2.PanelNC
    Friend WithEvents ThirdHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents FifthLabel As GALVITRO2.LabelNC

    Public Sub New()
        InitializeComponent()
        ' With Manual, the form opens at the Location that code sets rather than at a position
        ' Windows chooses.
        StartPosition = FormStartPosition.Manual
    End Sub

    Private Sub HandleFormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' ConstantHashValue(190) is the id FormNavigator.OpenPanelForm opens this window under and
        ' counts open; clearing IsOpen lets the procedure's window be opened again.
        GlobalState.FormStates(ConstantTable2.ConstantHashValue(190)).IsOpen = 0
        FormReferenceHelper.ComResultsPrepare()
    End Sub

    Private Sub HandleHelpButtonClicked(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Call Help
        Dim helpFile As String = "PASS_Help.chm"
        WindowMessenger.SendText(helpFile, 0)
    End Sub

    Private Sub HandleShown(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires after the first display, so keyboard input starts in the grid.
        SpreadGrid.Focus()
    End Sub

    Private Sub HandleResize(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Reapplies the splitter position saved in _pageIndex, then fits SettingsTabs inside the
        ' panel's padding; e.g. a 400-wide panel with 10 padding on each side gives tabs 380 wide.
        WindowHelpers.MoveSplitter(_pageIndex, MainSplitter)
        SettingsTabs.Height = RightContentPanel.Height - RightContentPanel.Padding.Top - RightContentPanel.Padding.Bottom
        SettingsTabs.Width = RightContentPanel.Width - RightContentPanel.Padding.Left - RightContentPanel.Padding.Right
        SettingsTabs.Refresh()
    End Sub

    Private Sub HandleCloseClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles ActionButton.Click
        Close()
    End Sub

    Private Sub HandleSplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles MainSplitter.SplitterMoved
        ' Drags are ignored while _isDirty is False, the same flag that gates the text-change
        ' handlers.
        If _isDirty Then
            ' Clamps the drag; e.g. with _maxSplitterDistance 300, a drag to 350 is reset to 300,
            ' and 300 is what Resize later reapplies.
            If MainSplitter.SplitterDistance > _maxSplitterDistance Then
                MainSplitter.SplitterDistance = _maxSplitterDistance
            End If
            _pageIndex = MainSplitter.SplitterDistance

            WindowHelpers.MoveSplitter(_pageIndex, MainSplitter)
            ' Only the width is recomputed here; the height stays as the last Resize set it.
            SettingsTabs.Width = RightContentPanel.Width - RightContentPanel.Padding.Left - RightContentPanel.Padding.Right
            SettingsTabs.Refresh()
        End If
    End Sub

    Private Sub HandleHelpLinkClicked(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Call Help
        Dim helpFile As String = "PASS_Help.chm"
        WindowMessenger.SendText(helpFile, 0)
    End Sub

    Private Sub TrackIdentifiers(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i, n As Integer
        Dim Found As Boolean
        Found = False
        ' NotesID(0) holds the count of stored ids, so the search starts at index 1; e.g. {1, 42}
        ' checks only index 1.
        n = GlobalState.NotesID.Length - 1
        For i = 1 To n
            If 190 = GlobalState.NotesID(i) Then
                Found = True
                Exit For
            End If
        Next i
        If Found = False Then
            ' ReDim Preserve grows the array by one and keeps its entries, so {1, 42} becomes {2,
            ' 42, 190} after the next two lines.
            ReDim Preserve GlobalState.NotesID(UBound(GlobalState.NotesID) + 1)
            GlobalState.NotesID(UBound(GlobalState.NotesID)) = 190
            GlobalState.NotesID(0) = GlobalState.NotesID(0) + 1
            ' The notes display is refreshed only when 190 is newly added; later clicks find it
            ' and do nothing.
            FormReferenceHelper.NotesDisplay()
        End If
    End Sub

    Private Sub WireSpreadEvents()
        Dim owner As Control = Me
        RichTextFormatter.RegisterHelpTarget(owner, 0)
        ' The grid's Tag names a different help file from the one the Help buttons send.
        SpreadGrid.Tag = "PASS_Index.chm"
        ' Mouse entry and keyboard entry both go to the same handler.
        AddHandler SpreadGrid.MouseEnter, AddressOf RichTextFormatter.HandleTitleClick
        AddHandler SpreadGrid.Enter, AddressOf RichTextFormatter.HandleTitleClick
    End Sub

    Private Sub ApplyFocusRendererOn(sender As Object, e As EventArgs) Handles SpreadGrid.GotFocus
        ' Together with the LostFocus handler below, this shows the focus indicator only while the
        ' grid has focus.
        SpreadGrid.FocusRenderer = SpreadFormats.MyFocusIndicatorRenderer
    End Sub

    Private Sub ApplyFocusRendererOff(sender As Object, e As EventArgs) Handles SpreadGrid.LostFocus
        SpreadGrid.FocusRenderer = SpreadFormats.MyDashRenderer
    End Sub

#Region "SetupSpreadSheet"

    Private Sub ConfigureSheet(ByRef S1 As FarPoint.Win.Spread.SheetView)

        With S1
            ' The row count is set before the row header is measured, so the measurement sees all
            ' 541 rows.
            .RowCount = 541
            .ColumnCount = 2

            ' Header height and column widths go through LayoutMetrics scaling rather than being
            ' fixed pixels.
            .ColumnHeader.Rows(0).Height = LayoutMetrics.ScaleHeight(120, 0)
            .SetColumnLabel(0, 0, "Column Description")
            .SetColumnWidth(0, LayoutMetrics.ScaleWidth(303, 0))
            .SetColumnLabel(0, 1, "Format")
            .SetColumnWidth(1, LayoutMetrics.ScaleWidth(103, 0))

            .RowHeader.Columns(0).Width = SpreadSheetHelpers.MeasureRowCountWidth(S1, SpreadGrid)
        End With
        ' The sheet style is applied only after its size and labels are set.
        SpreadsheetNative.ApplySheetStyle(S1)
    End Sub
#End Region

    'Text Changed Events

    Private Sub HandleFieldOneChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles TxtSigma.TextChanged,
                                                                                                         TxtSigmaUL.TextChanged
        ' Each group of text boxes passes its own fixed code to UpComResultsValues: 1 here, and
        ' 12, 7, 15, 8 and 6 below.
        If _isDirty Then UpComResultsValues(1)
    End Sub


    Private Sub HandleFieldTwoChanged(sender As Object, e As EventArgs) Handles TxtProportion1.TextChanged,
        TxtProportionUL1.TextChanged, TxtProportion.TextChanged,
        TxtProportionUL.TextChanged
        If _isDirty Then UpComResultsValues(12)
    End Sub

    Private Sub HandleFieldThreeChanged(sender As Object, e As EventArgs) Handles TxtProportion2.TextChanged,
        TxtProportionUL2.TextChanged
        If _isDirty Then UpComResultsValues(7)
    End Sub

    Private Sub HandleFieldFourChanged(sender As Object, e As EventArgs) Handles TxtCorrelation1.TextChanged,
        TxtCorrelationUL1.TextChanged,
        TxtCorrelation.TextChanged
        If _isDirty Then UpComResultsValues(15)
    End Sub

    Private Sub HandleFieldFiveChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles TxtSensit.TextChanged,
        TxtSensitUL.TextChanged,
        TxtSensit2.TextChanged
        If _isDirty Then
            UpComResultsValues(8)
            ' This group alone also forwards the edit to HandleTitleClick, passing the changed
            ' text box as sender.
            RichTextFormatter.HandleTitleClick(Sender, e)
        End If
    End Sub

    Private Sub HandleTextChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles ThirdTextBox.TextChanged,
        FourthTextBox.TextChanged
        If _isDirty Then UpComResultsValues(6)
    End Sub
End Class
