' The form runs two chi-square calculations: a test of independence on the counts in the observed
' grid, and a goodness-of-fit test of observed counts against expected weights in the second grid.
' Cell edits on either sheet and changes to the spin box call CalculatePASS with a type code of 0
' or 1. That method reads the grid, builds totals, and writes the statistic, degrees of freedom,
' effect size and p-value into result boxes. m_Loaded gates every recalculation and splitter
' adjustment, so they happen only while it is True. Closing the form clears its open flag in
' GlobalState.FormStates and releases the form reference.
Imports System.Math
Imports FarPoint.Win.Spread

Public Class ChiSquareFrm

    ''' <summary>
    ''' Guards the CellChanged, ValueChanged and SplitterMoved handlers so that they do nothing
    ''' while it is False.
    ''' </summary>
    Private m_Loaded As Boolean
    ''' <summary>
    ''' Splitter distance that is stored and reapplied to MainSplitter on every resize.
    ''' </summary>
    Private m_Splitter1 As Integer
    ''' <summary>
    ''' Upper limit for the splitter distance; a drag past it is pulled back to it.
    ''' </summary>
    Private m_Splitter2 As Integer
    Private m_HasFocus As Integer
    Friend _isReady As Boolean

    Public Sub New()

        InitializeComponent()
        ' With Manual, the form opens at whatever Location it is given instead of a position the
        ' framework picks.
        StartPosition = FormStartPosition.Manual

        AddHandler ObservedSpread.EditChange, AddressOf OnObservedEditChanged
        AddHandler ObservedSpread.EditModeOn, AddressOf OnObservedEditModeOn
        AddHandler RefreshButton.Click, AddressOf OnRefreshClick
        ' Each spread's menu is prepared by its own handler on every opening.
        AddHandler ObservedContextMenu.Opening, AddressOf OnSpreadMenuOpening
        AddHandler ExpectedContextMenu.Opening, AddressOf OnResultMenuOpening
        ' All seven observed-sheet menu items share one click handler, which receives the clicked
        ' item as its sender.
        AddHandler ObservedMenuItem1.Click, AddressOf OnSpreadMenuClick
        AddHandler ObservedMenuItem2.Click, AddressOf OnSpreadMenuClick
        AddHandler ObservedMenuItem3.Click, AddressOf OnSpreadMenuClick
        AddHandler ObservedMenuItem4.Click, AddressOf OnSpreadMenuClick
        AddHandler ObservedMenuItem5.Click, AddressOf OnSpreadMenuClick
        AddHandler ObservedMenuItem6.Click, AddressOf OnSpreadMenuClick
        AddHandler ObservedMenuItem7.Click, AddressOf OnSpreadMenuClick
        AddHandler ResetButton.Click, AddressOf OnResetClick
        AddHandler ExpectedSpread.EditChange, AddressOf OnExpectedEditChanged
        AddHandler ExpectedSpread.EditModeOn, AddressOf OnExpectedEditModeOn
        AddHandler RecalculateButton.Click, AddressOf OnRecalculateClick
        AddHandler ClearButton.Click, AddressOf OnClearClick
        ' The result-sheet menu items likewise share one click handler.
        AddHandler ExpectedMenuItem1.Click, AddressOf OnResultMenuClick
        AddHandler ExpectedMenuItem2.Click, AddressOf OnResultMenuClick
        AddHandler ExpectedMenuItem3.Click, AddressOf OnResultMenuClick
        AddHandler ExpectedMenuItem4.Click, AddressOf OnResultMenuClick
        AddHandler ExpectedMenuItem5.Click, AddressOf OnResultMenuClick
        AddHandler ExpectedMenuItem6.Click, AddressOf OnResultMenuClick
        AddHandler ExpectedMenuItem7.Click, AddressOf OnResultMenuClick

    End Sub

    Private Sub ChiSquareFrm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' ConstantHashValue(38) is the id FormNavigator.OpenPanelForm opens this window under and
        ' counts open.
        GlobalState.FormStates(ConstantTable2.ConstantHashValue(38)).IsOpen = 0
        FormReferenceHelper.ReleaseForm()

    End Sub

    ''' <summary>
    ''' The title-bar help button sends the topic "ChiSquare", while HelpButton_Click sends
    ''' "ChiSquareInfo".
    ''' </summary>
    Private Sub ChiSquareFrm_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked

        Dim sTopic As String = "ChiSquare"
        WindowMessenger.SendText(sTopic, 0)

    End Sub

    Private Sub ChiSquareFrm_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ObservedSpread.Focus()

    End Sub

    ''' <summary>
    ''' Reapplies the stored splitter distance, then fits ResultTabs to the host panel's inner area;
    ''' for a 400-pixel-wide panel with 5 pixels of left and right padding, the tabs become 390
    ''' wide.
    ''' </summary>
    Private Sub ChiSquareFrm_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        WindowHelpers.ApplySplitter(m_Splitter1, MainSplitter)

        ResultTabs.Height = TabHostPanel.Height - TabHostPanel.Padding.Top - TabHostPanel.Padding.Bottom
        ResultTabs.Width = TabHostPanel.Width - TabHostPanel.Padding.Left - TabHostPanel.Padding.Right
        ResultTabs.Refresh()

    End Sub

    Private Sub CloseButton_Click(sender As System.Object, e As System.EventArgs) Handles CloseButton.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' A drag beyond m_Splitter2 snaps back. With m_Splitter2 at 300, a drag to 350 sets the
    ''' distance, and m_Splitter1, to 300.
    ''' </summary>
    Private Sub MainSplitter_SplitterMoved(sender As System.Object, e As System.Windows.Forms.SplitterEventArgs) Handles MainSplitter.SplitterMoved

        If m_Loaded Then
            If MainSplitter.SplitterDistance > m_Splitter2 Then
                MainSplitter.SplitterDistance = m_Splitter2
            End If
            m_Splitter1 = MainSplitter.SplitterDistance
            WindowHelpers.ApplySplitter(m_Splitter1, MainSplitter)
            ResultTabs.Width = TabHostPanel.Width - TabHostPanel.Padding.Left - TabHostPanel.Padding.Right
            ResultTabs.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Adds this form's id, 38, to GlobalState.SavedForms only once. Element 0 holds the count and
    ''' ids start at index 1, which is why the search begins at 1.
    ''' </summary>
    Private Sub InfoButton_Click(sender As Object, e As EventArgs) Handles InfoButton.Click

        Dim bFound As Boolean = False
        Dim i As Integer

        For i = 1 To GlobalState.SavedForms.Length - 1
            If 38 = GlobalState.SavedForms(i) Then
                bFound = True
                Exit For
            End If
        Next

        If Not bFound Then
            ' ReDim Preserve to the old Length adds exactly one slot. {2, 5, 9} becomes {2, 5, 9,
            ' 0}, then 38 fills the new last slot and the count in element 0 goes from 2 to 3.
            ReDim Preserve GlobalState.SavedForms(GlobalState.SavedForms.Length)
            GlobalState.SavedForms(GlobalState.SavedForms.Length - 1) = 38
            GlobalState.SavedForms(0) = GlobalState.SavedForms(0) + 1
            FormReferenceHelper.RefreshSavedForms()
        End If

    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs) Handles HelpButton.Click

        Dim sTopic As String = "ChiSquareInfo"
        WindowMessenger.SendText(sTopic, 0)

    End Sub

    ''' <summary>
    ''' The observed and expected spreads each switch between the focused and unfocused renderers as
    ''' focus enters and leaves them.
    ''' </summary>
    Private Sub Set_Focus_Data_Sheet(sender As Object, e As EventArgs) Handles ObservedSpread.GotFocus
        ObservedSpread.FocusRenderer = SpreadFormats.FocusedRenderer
    End Sub
    Private Sub UnFocus_Data_Sheet(sender As Object, e As EventArgs) Handles ObservedSpread.LostFocus
        ObservedSpread.FocusRenderer = SpreadFormats.UnfocusedRenderer
    End Sub

    ''' <summary>
    ''' Any observed-grid edit reruns the independence test (type 0).
    ''' </summary>
    Private Sub ObservedSheet_CellChanged(sender As Object, e As SheetViewEventArgs) Handles ObservedSheet.CellChanged
        If m_Loaded Then CalculatePASS(0)
    End Sub

    Private Sub Set_Focus_Data_Sheet2(sender As Object, e As EventArgs) Handles ExpectedSpread.GotFocus
        ExpectedSpread.FocusRenderer = SpreadFormats.FocusedRenderer
    End Sub
    Private Sub UnFocus_Data_Sheet2(sender As Object, e As EventArgs) Handles ExpectedSpread.LostFocus
        ExpectedSpread.FocusRenderer = SpreadFormats.UnfocusedRenderer
    End Sub

    ''' <summary>
    ''' Expected-grid edits and spin-box changes both rerun the goodness-of-fit test (type 1), since
    ''' the spin value feeds its degrees of freedom.
    ''' </summary>
    Private Sub ExpectedSheet_CellChanged(sender As Object, e As SheetViewEventArgs) Handles ExpectedSheet.CellChanged
        If m_Loaded Then CalculatePASS(1)
    End Sub

    Private Sub SampleSpinBox_ValueChanged(sender As System.Object, e As System.EventArgs) Handles SampleSpinBox.ValueChanged
        If m_Loaded Then CalculatePASS(1)
    End Sub

    ''' <summary>
    ''' The observed sheet gets a 541 by 541 grid with numbered column headers, and the expected
    ''' sheet gets 541 rows in two labelled columns. Both row headers are sized from the row count.
    ''' </summary>
    Private Sub Init_Spread_Columns_Rows(ByRef sheet As SheetView)

        Dim sSheet As SheetView = sheet

        If sheet Is ObservedSheet Then

            sSheet.RowCount = 541

            With sSheet

                .ColumnCount = 541

                .ColumnHeader.Rows(0).Height = LayoutMetrics.ScaleHeight(120, 0)

                .ColumnHeaderAutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers

                .RowHeader.Columns(0).Width = SpreadSheetHelpers.MeasureRowCountWidth(sheet, ObservedSpread)

            End With

        Else

            sSheet.RowCount = 541

            With sSheet

                .ColumnCount = 2

                .ColumnHeader.Rows(0).Height = LayoutMetrics.ScaleHeight(22, 0)

                .SetColumnLabel(0, 0, "Data")
                .SetColumnWidth(0, LayoutMetrics.ScaleWidth(16, 0))
                .SetColumnLabel(0, 1, "Count (n)")
                .SetColumnWidth(1, LayoutMetrics.ScaleWidth(17, 0))

                .RowHeader.Columns(0).Width = SpreadSheetHelpers.MeasureRowCountWidth(sheet, ExpectedSpread)

            End With

        End If

        SpreadsheetNative.InitSheetFocus(sheet)

        sSheet = Nothing

    End Sub

    ''' <summary>
    ''' Empties the count boxes and gives every result box style 1. The statistic boxes are left as
    ''' they are here; CalculatePASS blanks them before each calculation.
    ''' </summary>
    Private Sub Refresh_Values()

        TotalBox.Text = ""
        RowCountBox.Text = ""
        ColumnCountBox.Text = ""
        GrandTotalBox.Text = ""
        SampleCountBox.Text = ""

        ExpectedSpread.FocusRenderer = SpreadFormats.UnfocusedRenderer

        WindowHelpers.StyleResultBox(TotalBox, 1)
        WindowHelpers.StyleResultBox(RowCountBox, 1)
        WindowHelpers.StyleResultBox(ColumnCountBox, 1)
        WindowHelpers.StyleResultBox(ChiSquareBox, 1)
        WindowHelpers.StyleResultBox(DegreesBox, 1)
        WindowHelpers.StyleResultBox(PValueBox, 1)
        WindowHelpers.StyleResultBox(EffectSizeBox, 1)
        WindowHelpers.StyleResultBox(GrandTotalBox, 1)
        WindowHelpers.StyleResultBox(SampleCountBox, 1)
        WindowHelpers.StyleResultBox(ExpectedChiSquareBox, 1)
        WindowHelpers.StyleResultBox(SampleTotalBox, 1)
        WindowHelpers.StyleResultBox(ExpectedPValueBox, 1)
        WindowHelpers.StyleResultBox(ExpectedEffectSizeBox, 1)

    End Sub

    ''' <summary>
    ''' The Tag strings give each spread its own key, and the same handler runs on mouse entry and
    ''' on keyboard entry.
    ''' </summary>
    Private Sub Init_Mouse_Entry()

        RichTextFormatter.RegisterHelpTargets(Me, 0)

        ObservedSpread.Tag = "ObservedCounts"
        ExpectedSpread.Tag = "ExpectedCounts"

        AddHandler ObservedSpread.MouseEnter, AddressOf RichTextFormatter.HandleTitleClick
        AddHandler ObservedSpread.Enter, AddressOf RichTextFormatter.HandleTitleClick
        AddHandler ExpectedSpread.MouseEnter, AddressOf RichTextFormatter.HandleTitleClick
        AddHandler ExpectedSpread.Enter, AddressOf RichTextFormatter.HandleTitleClick

    End Sub

    ''' <summary>
    ''' iType 0 runs the independence test on ObservedSheet and iType 1 the goodness-of-fit test on
    ''' ExpectedSheet; any other value does nothing.
    ''' </summary>
    Private Sub CalculatePASS(iType As Integer)

        Dim vValue As Object
        Dim iRow, iCol, iMaxRow, iMaxCol, nRows, nCols As Integer
        ' Row 0 and column 0 hold the marginal totals, and dTable(0, 0) holds the grand total;
        ' data cells use indices from 1 upward.
        Dim dTable(0, 0) As Double
        Dim dChi, dDF, dM, dSpin, dCell, dEffect, dPValue As Double
        Dim dObserved, dExpected, dObservedTotal, dExpectedTotal As Double
        Dim dObservedList() As Double
        Dim dExpectedList() As Double

        Select Case iType

            Case 0

                nRows = ObservedSheet.NonEmptyRowCount
                nCols = ObservedSheet.NonEmptyColumnCount
                ReDim dTable(nRows, nCols)
                iMaxRow = 0
                iMaxCol = 0

                For iCol = 1 To nCols
                    For iRow = 1 To nRows
                        vValue = SpreadsheetNative.GetCellValue(ObservedSheet, iRow, iCol)
                        dTable(iRow, iCol) = 0
                        ' Blank and non-numeric cells count as 0, and negative entries are taken
                        ' as their absolute value.
                        If Len(vValue) > 0 Then
                            If IsNumeric(vValue) Then
                                dTable(iRow, iCol) = Abs(CDbl(vValue))
                                ' Only positive cells extend iMaxRow and iMaxCol, so trailing
                                ' all-zero rows and columns are dropped, while zero rows between
                                ' filled ones stay in the table.
                                If dTable(iRow, iCol) > 0 Then
                                    If iCol > iMaxCol Then iMaxCol = iCol
                                    If iRow > iMaxRow Then iMaxRow = iRow
                                    dTable(iRow, 0) = dTable(iRow, 0) + dTable(iRow, iCol)
                                    dTable(0, iCol) = dTable(0, iCol) + dTable(iRow, iCol)
                                    dTable(0, 0) = dTable(0, 0) + dTable(iRow, iCol)
                                Else
                                    dTable(iRow, iCol) = 0
                                End If
                            End If
                        End If
                    Next
                Next

                ChiSquareBox.Text = ""
                DegreesBox.Text = ""
                EffectSizeBox.Text = ""
                PValueBox.Text = ""
                TotalBox.Text = CStr(dTable(0, 0))
                RowCountBox.Text = CStr(iMaxRow)
                ColumnCountBox.Text = CStr(iMaxCol)
                dChi = 0

                ' Needs at least a 2 by 2 table and a positive total; otherwise only the total and
                ' the row and column counts are shown.
                If iMaxRow >= 2 And iMaxCol >= 2 And dTable(0, 0) > 0 Then

                    For iRow = 1 To iMaxRow
                        For iCol = 1 To iMaxCol
                            ' Expected count = row total × column total / grand total. For
                            ' [[10,20],[30,40]], the expected counts are 12, 18, 28 and 42, and
                            ' the terms 4/12 + 4/18 + 4/28 + 4/42 sum to about 0.794.
                            dCell = dTable(iRow, 0) * dTable(0, iCol) / dTable(0, 0)
                            ' A zero row or column total gives an expected count of 0, and that
                            ' cell is skipped, which avoids dividing by zero.
                            If dCell > 0 Then
                                dChi += (dCell - dTable(iRow, iCol)) ^ 2 / dCell
                            End If
                        Next
                    Next

                    ' Degrees of freedom = (rows − 1) × (columns − 1); the 2 by 2 example gives 1.
                    dDF = CDbl(iMaxRow - 1) * CDbl(iMaxCol - 1)
                    If dDF < 1 Then dDF = 0
                    DegreesBox.Text = CStr(dDF)

                    ChiSquareBox.Text = TextFormatter.FormatValue(dChi, GlobalState.NumberFormats(6))

                    If dDF > 0 Then
                        ' Effect size = √(χ²/N). For the example, √(0.794/100) ≈ 0.089.
                        dEffect = Sqrt(Abs(dChi / dTable(0, 0)))
                        EffectSizeBox.Text = Format(dEffect, GlobalState.NumberFormats(6))
                        ' The p-value is the upper tail, one minus the chi-square CDF at the
                        ' statistic.
                        dPValue = 1 - ApproximationMath.ChiSquareCdf(dChi, dDF)
                        PValueBox.Text = Format(dPValue, GlobalState.NumberFormats(6))
                    End If

                End If

            Case 1

                nRows = ExpectedSheet.NonEmptyRowCount
                ' Kept rows are packed from index 1 up to iMaxRow, so the lists never hold more
                ' than nRows entries.
                ReDim dObservedList(nRows)
                ReDim dExpectedList(nRows)
                iMaxRow = 0
                dExpectedTotal = 0
                dObservedTotal = 0

                For iRow = 1 To nRows
                    vValue = SpreadsheetNative.GetCellValue(ExpectedSheet, iRow, 1)
                    If Len(vValue) > 0 Then
                        If IsNumeric(vValue) Then
                            dObserved = Abs(CDbl(vValue))
                            vValue = SpreadsheetNative.GetCellValue(ExpectedSheet, iRow, 2)
                            If Len(vValue) > 0 Then
                                If IsNumeric(vValue) Then
                                    dExpected = Abs(CDbl(vValue))
                                    dExpectedTotal += dExpected
                                    ' A row with a zero expected value is dropped entirely, and
                                    ' its observed count is not added to the observed total.
                                    If dExpected > 0 Then
                                        iMaxRow = iMaxRow + 1
                                        dObservedList(iMaxRow) = dObserved
                                        dExpectedList(iMaxRow) = dExpected
                                        dObservedTotal += dObserved
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next

                vValue = SampleSpinBox.Value
                dSpin = 0
                dSpin = Abs(CDbl(vValue))
                ' Degrees of freedom = kept rows − 1 − the spin-box value. Five categories with a
                ' spin value of 1 give 3.
                dM = iMaxRow - 1.0 - dSpin
                SampleCountBox.Text = CStr(iMaxRow)
                ' SampleTotalBox shows this degrees-of-freedom value, dM.
                SampleTotalBox.Text = CStr(dM)
                ExpectedChiSquareBox.Text = ""
                ExpectedPValueBox.Text = ""
                ExpectedEffectSizeBox.Text = ""
                GrandTotalBox.Text = CStr(dObservedTotal)

                If dExpectedTotal > 0 Then

                    For iRow = 1 To iMaxRow
                        ' Turns the expected weights into proportions that sum to 1. Weights 1, 1,
                        ' 2 become 0.25, 0.25, 0.5.
                        dExpectedList(iRow) = dExpectedList(iRow) / dExpectedTotal
                    Next

                    dChi = 0

                    ' Needs at least one degree of freedom and a positive observed total.
                    If dM >= 1 And dObservedTotal > 0 Then

                        For iRow = 1 To iMaxRow
                            ' Expected count = N × proportion, which is always positive because
                            ' only rows with expected values above 0 were kept. Observed 10, 20,
                            ' 30 (N = 60) against 0.25, 0.25, 0.5 gives expected counts of 15, 15,
                            ' 30 and χ² = 25/15 + 25/15 + 0 ≈ 3.33.
                            dCell = dObservedTotal * dExpectedList(iRow)
                            dChi += (dCell - dObservedList(iRow)) ^ 2 / dCell
                        Next

                        ExpectedChiSquareBox.Text = TextFormatter.FormatValue(dChi, GlobalState.NumberFormats(6))

                        ' For the example, √(3.33/60) ≈ 0.236.
                        dEffect = Sqrt(Abs(dChi / dObservedTotal))
                        ExpectedEffectSizeBox.Text = Format(dEffect, GlobalState.NumberFormats(6))

                        If dM > 0 Then
                            ' The upper-tail p-value uses dM as the degrees of freedom; with a
                            ' spin value of 0 the example has 2.
                            dPValue = 1 - ApproximationMath.ChiSquareCdf(dChi, dM)
                            ExpectedPValueBox.Text = Format(dPValue, GlobalState.NumberFormats(6))
                        End If

                    End If

                End If

        End Select

    End Sub

End Class
