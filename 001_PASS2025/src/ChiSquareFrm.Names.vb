Imports FarPoint.Win.Spread

''' <summary>
''' The chi-square calculator's Load event and the handlers its constructor attaches. The
''' Observed grid holds the L x M contingency table and the Expected grid the goodness-of-fit list
''' (observed count, expected value); CalculatePASS(0) and CalculatePASS(1) compute the statistic,
''' degrees of freedom, p-value and effect size w of each tab from them. Every command that
''' changes a grid ends with the recalculation of that grid's tab.
''' </summary>
Partial Public Class ChiSquareFrm

    ''' <summary>Which grid is being edited: 0 none, 1 Observed, 2 Expected.</summary>
    Private m_EditingSheet As Integer

    ''' <summary>
    ''' Sizes both grids, clears and styles the result boxes, registers the help targets, keeps
    ''' the splitter position Resize and SplitterMoved work with, and shows the results of what the
    ''' grids already hold. m_Loaded is set last, so the cell events of the set-up do not
    ''' recalculate.
    ''' </summary>
    Private Sub ChiSquareFrm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Init_Spread_Columns_Rows(ObservedSheet)
        Init_Spread_Columns_Rows(ExpectedSheet)
        Refresh_Values()
        Init_Mouse_Entry()
        m_Splitter1 = MainSplitter.SplitterDistance
        ' The splitter may not be dragged wider than it opens.
        m_Splitter2 = MainSplitter.SplitterDistance
        CalculatePASS(0)
        CalculatePASS(1)
        m_Loaded = True
        _isReady = True
    End Sub

#Region "Observed grid (contingency table)"

    ''' <summary>While a cell of the table is typed in, the shown results no longer hold.</summary>
    Private Sub OnObservedEditChanged(sender As Object, e As EditorNotifyEventArgs)
        If Not m_Loaded Then Exit Sub
        ChiSquareBox.Text = ""
        DegreesBox.Text = ""
        PValueBox.Text = ""
        EffectSizeBox.Text = ""
    End Sub

    Private Sub OnObservedEditModeOn(sender As Object, e As EventArgs)
        m_EditingSheet = 1
    End Sub

    ''' <summary>Recomputes the table tab from the grid as it stands.</summary>
    Private Sub OnRefreshClick(sender As Object, e As EventArgs)
        CalculatePASS(0)
        ObservedSpread.Focus()
    End Sub

    ''' <summary>Empties the table and shows the cleared results.</summary>
    Private Sub OnResetClick(sender As Object, e As EventArgs)
        SpreadsheetNative.GridClearAll(ObservedSheet)
        CalculatePASS(0)
        ObservedSpread.Focus()
    End Sub

    ''' <summary>Enables the table's menu commands that have something to act on.</summary>
    Private Sub OnSpreadMenuOpening(sender As Object, e As System.ComponentModel.CancelEventArgs)
        SetMenuState(ObservedSheet, ObservedMenuItem1, ObservedMenuItem2, ObservedMenuItem3, ObservedMenuItem6)
    End Sub

    ''' <summary>
    ''' Enables the list grid's menu commands that have something to act on. It runs on the list
    ''' menu's own Opening (see New).
    ''' </summary>
    Private Sub OnResultMenuOpening(sender As Object, e As System.ComponentModel.CancelEventArgs)
        SetMenuState(ExpectedSheet, ExpectedMenuItem1, ExpectedMenuItem2, ExpectedMenuItem3, ExpectedMenuItem6)
    End Sub

    ''' <summary>Cut, Copy, Paste, Insert Row, Delete Row, Clear All Cells, Select All on the table.</summary>
    Private Sub OnSpreadMenuClick(sender As Object, e As EventArgs)
        Dim index As Integer = Array.IndexOf(New Object() {ObservedMenuItem1, ObservedMenuItem2, ObservedMenuItem3, ObservedMenuItem4, ObservedMenuItem5, ObservedMenuItem6, ObservedMenuItem7}, sender) + 1
        If RunGridCommand(index, ObservedSheet) Then CalculatePASS(0)
    End Sub

#End Region

#Region "Expected grid (goodness of fit)"

    Private Sub OnExpectedEditChanged(sender As Object, e As EditorNotifyEventArgs)
        If Not m_Loaded Then Exit Sub
        ExpectedChiSquareBox.Text = ""
        ExpectedPValueBox.Text = ""
        ExpectedEffectSizeBox.Text = ""
    End Sub

    Private Sub OnExpectedEditModeOn(sender As Object, e As EventArgs)
        m_EditingSheet = 2
    End Sub

    ''' <summary>Recomputes the goodness-of-fit tab from the list as it stands.</summary>
    Private Sub OnRecalculateClick(sender As Object, e As EventArgs)
        CalculatePASS(1)
        ExpectedSpread.Focus()
    End Sub

    ''' <summary>Empties the list and shows the cleared results.</summary>
    Private Sub OnClearClick(sender As Object, e As EventArgs)
        SpreadsheetNative.GridClearAll(ExpectedSheet)
        CalculatePASS(1)
        ExpectedSpread.Focus()
    End Sub

    ''' <summary>The same seven commands on the list grid.</summary>
    Private Sub OnResultMenuClick(sender As Object, e As EventArgs)
        Dim index As Integer = Array.IndexOf(New Object() {ExpectedMenuItem1, ExpectedMenuItem2, ExpectedMenuItem3, ExpectedMenuItem4, ExpectedMenuItem5, ExpectedMenuItem6, ExpectedMenuItem7}, sender) + 1
        If RunGridCommand(index, ExpectedSheet) Then CalculatePASS(1)
    End Sub

#End Region

    ''' <summary>
    ''' Runs menu command index (1 Cut, 2 Copy, 3 Paste, 4 Insert Row, 5 Delete Row, 6 Clear All
    ''' Cells, 7 Select All) on sheet. True when the values changed.
    ''' </summary>
    Private Function RunGridCommand(ByVal index As Integer, ByVal sheet As SheetView) As Boolean
        Select Case index
            Case 1
                SpreadsheetNative.GridCut(sheet)
                Return True
            Case 2
                SpreadsheetNative.GridCopy(sheet)
            Case 3
                SpreadsheetNative.GridPaste(sheet)
                Return True
            Case 4
                SpreadsheetNative.GridInsertRows(sheet)
                Return True
            Case 5
                SpreadsheetNative.GridDeleteRows(sheet)
                Return True
            Case 6
                SpreadsheetNative.GridClearAll(sheet)
                Return True
            Case 7
                SpreadsheetNative.GridSelectAll(sheet)
        End Select
        Return False
    End Function

    ''' <summary>Cut, Copy and Clear need values in the grid, Paste needs text on the clipboard.</summary>
    Private Sub SetMenuState(ByVal sheet As SheetView, ByVal cutItem As ToolStripItem, ByVal copyItem As ToolStripItem, ByVal pasteItem As ToolStripItem, ByVal clearItem As ToolStripItem)
        Dim hasValues As Boolean = sheet.NonEmptyRowCount > 0
        cutItem.Enabled = hasValues
        copyItem.Enabled = hasValues
        clearItem.Enabled = hasValues
        pasteItem.Enabled = Clipboard.ContainsText()
    End Sub

End Class
