''' <summary>
''' Form with two spreadsheets: an editable main sheet and a read-only secondary sheet.
''' SheetPopulate lays out both with square dimensions taken from the startup counts. Edits to the
''' main sheet and changes to either settings spin box run UpdateResults. Cell edits do so only
''' while SheetPopulated is true. The spin boxes first write their values into GlobalState. Closing
''' the form resets its ProcedureItems status and releases form references. OrangeButtonTwo adds
''' this form's id to the shared open-form list unless it is already there.
''' </summary>
Public Class Means2SmFrm
    ''' <summary>
    ''' While this is false, CellChanged does nothing, so cell writes never trigger UpdateResults.
    ''' </summary>
    Dim SheetPopulated As Boolean
    Dim StartupRows As Integer = ConstantTable2.ConstantHashValue(1514)
    ''' <summary>
    ''' The secondary sheet's size is always StartupRows plus a fixed offset, so both sizes follow
    ''' the same base value.
    ''' </summary>
    Dim StartupRowsP As Integer = StartupRows + ConstantTable2.ConstantHashValue(2)
    Dim ColWid As Integer = -1
    Dim ColWidP As Integer = -1
    Friend IsInitialized As Boolean

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        StartPosition = FormStartPosition.Manual
    End Sub


    Private Sub Means2SmFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Same ProcedureItems key that OrangeButtonTwo uses as this form's id; setting Status to 0
        ' happens before form references are released.
        GlobalState.ProcedureItems(ConstantTable2.ConstantHashValue(199)).Status = 0
        FormReferenceHelper.ReleaseForms()
    End Sub

    Private Sub Means2SmFrm_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        WindowMessenger.SendText(StringTable.GetString(3553160), 0)
    End Sub

    Private Sub Means2SmFrm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        MainSpread.Focus()
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub OrangeButtonTwo_Click(sender As Object, e As EventArgs) Handles OrangeButtonTwo.Click
        Dim j As Integer
        Dim Ans As Integer = 0
        ' Index 0 of OpenFormIds holds a count that the append below increments, so the search
        ' starts at 1.
        For j = 1 To GlobalState.OpenFormIds.Length - 1
            If ConstantTable2.ConstantHashValue(199) = GlobalState.OpenFormIds(j) Then
                Ans = 1
                Exit For
            End If
        Next j
        If Ans = 0 Then
            ' ReDim to the current Length grows the array by one slot and keeps the old entries.
            ' For example, {2, a, b} becomes {3, a, b, id} after the next two lines.
            ReDim Preserve GlobalState.OpenFormIds(GlobalState.OpenFormIds.Length)
            GlobalState.OpenFormIds(GlobalState.OpenFormIds.Length - 1) = ConstantTable2.ConstantHashValue(199)
            GlobalState.OpenFormIds(0) = GlobalState.OpenFormIds(0) + 1
            FormReferenceHelper.RefreshOpenForms()
        End If
    End Sub

    Private Sub OrangeButtonOne_Click(sender As Object, e As EventArgs) Handles OrangeButtonOne.Click
        WindowMessenger.SendText(StringTable.GetString(3553153), 0)
    End Sub

    Private Sub MainSpread_GotFocus(sender As Object, e As EventArgs) Handles MainSpread.GotFocus
        MainSpread.FocusRenderer = SpreadFormats.FocusIndicatorRenderer
    End Sub

    Private Sub MainSpread_LostFocus(sender As Object, e As EventArgs) Handles MainSpread.LostFocus
        MainSpread.FocusRenderer = SpreadFormats.FocusIndicatorRendererPale
    End Sub

    Private Sub MainSheet_CellChanged(sender As Object, e As FarPoint.Win.Spread.SheetViewEventArgs) Handles MainSheet.CellChanged
        If SheetPopulated Then UpdateResults()
    End Sub

    Private Sub SecondaryCopyMenuItem_Click(sender As Object, e As EventArgs) Handles SecondaryCopyMenuItem.Click
        ' During cell editing, Copy goes through the active editor, so the editor's text is
        ' copied. Otherwise the sheet's selected cells go to the clipboard.
        If SecondarySpread.EditMode = True Then
            CType(SecondarySpread.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor).[Copy]()
        Else
            SecondarySheet.ClipboardCopy()
        End If
    End Sub

    ''' <summary>
    ''' The branch is chosen by reference identity with MainSheet; any other sheet gets the
    ''' read-only secondary layout. Both branches set equal row and column counts and the same
    ''' scaled header sizes. ApplySheetSettings runs last in either case.
    ''' </summary>
    Sub SheetPopulate(ByRef sheetarg As FarPoint.Win.Spread.SheetView)
        With sheetarg
            If sheetarg Is MainSheet Then
                .RowCount = StartupRows
                .ColumnCount = StartupRows
                .ColumnHeader.Rows(0).Height = MeasureHelper.ScaleHeight(ConstantTable2.ConstantHashValue(120), 0)
                .ColumnHeaderAutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
                .RowHeader.Columns(0).Width = MeasureHelper.ScaleWidth(ConstantTable2.ConstantHashValue(206), 0)
            Else
                .RowCount = StartupRowsP
                .ColumnCount = StartupRowsP
                .ColumnHeader.Rows(0).Height = MeasureHelper.ScaleHeight(ConstantTable2.ConstantHashValue(120), 0)
                .RowHeader.Columns(0).Width = MeasureHelper.ScaleWidth(ConstantTable2.ConstantHashValue(206), 0)
                .OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                .ColumnHeaderAutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
                .RowHeaderAutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
                .DefaultStyle.HorizontalAlignment = ConstantTable2.ConstantHashValue(12)
                ' Equal red, green and blue components give a grey background.
                .DefaultStyle.BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(2610), ConstantTable2.ConstantHashValue(2610), ConstantTable2.ConstantHashValue(2610))
                ' Initial default column width comes from the spin box, matching what
                ' ColumnWidthSpinBox_ValueChanged applies later.
                .Columns.Default.Width = Convert.ToSingle(ColumnWidthSpinBox.Value)
            End If
            SpreadsheetNative.ApplySheetSettings(sheetarg)
        End With
    End Sub

    ''' <summary>
    ''' Resets all three text boxes to the same string, then calls SelectAll on each one.
    ''' </summary>
    Private Sub ClearTextBoxes()
        TitleTextBox.Text = StringTable.GetString(3553247)
        SecondaryTextBox.Text = StringTable.GetString(3553247)
        ValueTextBox.Text = StringTable.GetString(3553247)
        SecondarySpread.FocusRenderer = SpreadFormats.FocusIndicatorRendererPale
        WindowHelpers.SelectAll(TitleTextBox, 1)
        WindowHelpers.SelectAll(SecondaryTextBox, 1)
        WindowHelpers.SelectAll(ValueTextBox, 1)
    End Sub

    Private Sub SetupSpreadTags()
        ' Formatting runs before the Tags are assigned. Each spread then gets the shared handler
        ' on both MouseEnter and Enter.
        RichTextFormatter.FormatControls(Me, 0)
        MainSpread.Tag = StringTable.GetString(3553237)
        SecondarySpread.Tag = StringTable.GetString(3553233)
        AddHandler MainSpread.MouseEnter, AddressOf RichTextFormatter.HandleTitleClick
        AddHandler MainSpread.Enter, AddressOf RichTextFormatter.HandleTitleClick
        AddHandler SecondarySpread.MouseEnter, AddressOf RichTextFormatter.HandleTitleClick
        AddHandler SecondarySpread.Enter, AddressOf RichTextFormatter.HandleTitleClick
    End Sub

    Private Sub SecondSpinBox_ValueChanged(sender As Object, e As EventArgs) Handles SecondSpinBox.ValueChanged
        ' The value is stored in GlobalState as an integer before results are recomputed.
        GlobalState.VariablePctShowLevel = Convert.ToInt32(SecondSpinBox.Value)
        UpdateResults()
    End Sub

    Private Sub FirstSpinBox_ValueChanged(sender As Object, e As EventArgs) Handles FirstSpinBox.ValueChanged
        GlobalState.VariableSigDig = Convert.ToInt32(FirstSpinBox.Value)
        UpdateResults()
    End Sub

    Private Sub ColumnWidthSpinBox_ValueChanged(sender As Object, e As EventArgs) Handles ColumnWidthSpinBox.ValueChanged
        Dim i As Integer
        ' Each non-empty column gets a fixed width. The spin box value then applies only through
        ' the default width, which covers columns without their own width.
        For i = 0 To SecondarySheet.NonEmptyColumnCount - 1
            SecondarySheet.Columns(i).Width = ConstantTable2.ConstantSingleValue(13)
        Next i
        SecondarySheet.Columns.Default.Width = Convert.ToSingle(ColumnWidthSpinBox.Value)
    End Sub

End Class
