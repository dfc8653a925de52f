' Provides a window with a data grid and a read-only grid whose contents move to and from a shared
' matrix held in GlobalState, with spin boxes that store row, column and width settings and
' trigger recalculation. Private_Fill_Matrix reads the data sheet into the matrix, padding it to a
' square, and Private_Fill_Notes_Selected writes the matrix back into the sheet. Closing the form
' resets its entry in GlobalState.Form_Info and calls ReCalc, while Run adds the form's key to the
' shared Selected_Forms list once. Focus changes swap the renderer that highlights the active
' cell.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class KappaFrm

    Dim TF_Formatting As Boolean
    ''' <summary>
    ''' The other sheets are sized two larger than the data sheet in both directions, and the New
    ''' counts start at -1.
    ''' </summary>
    Dim DataSet_Size_Original_Column_Count As Integer = NumericConstants.ConstantHashValue(1514), DataSet_Size_Original_Row_Count As Integer = DataSet_Size_Original_Column_Count + 2, DataSet_Size_New_Column_Count As Integer = -1, DataSet_Size_New_Row_Count As Integer = -1
    '------------------------------------------------------------------------------------------------
    Friend IsReady As Boolean
    '------------------------------------------------------------------------------------------------

    Public Sub New()
        InitializeComponent()
        ' Manual start position makes the form open at whatever Location is assigned to it, not at
        ' a position Windows chooses.
        Me.StartPosition = FormStartPosition.Manual
    End Sub

    Private Sub Private_Fill_FpSpread_Notes_Selected()
        ' The matrix is 1-based while sheet cells are 0-based, so each value is written one row
        ' and one column lower than its matrix index.
        Dim To_Row As Integer = GlobalState.Data_Matrix.Row_Count
        Dim To_Column As Integer
        Dim ValueDisplayed  ' Note do NOT declare as string or it won't fill correctly

        To_Column = GlobalState.Data_Matrix.Column_Count
        If To_Row > 0 Then
            For From_Column = 1 To To_Column
                For From_Row = 1 To To_Row Step 1
                    ValueDisplayed = GlobalState.Data_Matrix.X(From_Row, From_Column).ToString
                    ' Cells whose text is empty stay untouched, so only filled values appear in
                    ' the sheet.
                    If (Len(ValueDisplayed)) > 0 Then ' only show numbers that have been filled
                        SpreadsheetNative.AddTextToCell(Me.DataSheet, From_Row - 1, From_Column - 1, ValueDisplayed)
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Copies the data sheet into the shared matrix as doubles, making it square so that rows and
    ''' columns can be compared pairwise.
    ''' </summary>
    Private Sub Private_Fill_Matrix()
        Dim Row_Count As Integer = DataSheet.NonEmptyRowCount
        Dim Column_Count As Integer
        Dim ValueDisplayed As Object

        Column_Count = DataSheet.NonEmptyColumnCount
        ' Both counts become the larger of the two; for example, 3 used rows and 5 used columns
        ' give a 5 by 5 matrix.
        Column_Count = NumericHelpers.MaxIntValue(Row_Count, Column_Count)
        Row_Count = NumericHelpers.MaxIntValue(Row_Count, Column_Count)
        GlobalState.Data_Matrix.Column_Count = Column_Count
        GlobalState.Data_Matrix.Row_Count = Row_Count
        If Row_Count > 0 Then
            ' Both bounds use Row_Count, which already equals Column_Count, and the array is
            ' re-created, so earlier contents are lost.
            ReDim GlobalState.Data_Matrix.X(Row_Count, Row_Count)
            For Column_Index = 1 To Column_Count
                For Row_Index = 1 To Row_Count Step 1
                    ' The loop indexes are passed to GetCellValue unchanged.
                    ValueDisplayed = SpreadsheetNative.GetCellValue(DataSheet, Row_Index, Column_Index)
                    ' Each cell starts at the fill constant, so empty or non-numeric input keeps
                    ' that value instead of a number.
                    GlobalState.Data_Matrix.X(Row_Index, Column_Index) = NumericConstants.ConstantKeyValue(5)
                    If Len(ValueDisplayed) > 0 Then
                        If (IsNumeric(ValueDisplayed)) = True Then
                            GlobalState.Data_Matrix.X(Row_Index, Column_Index) = CDbl(ValueDisplayed)
                        Else
                            GlobalState.Data_Matrix.X(Row_Index, Column_Index) = NumericConstants.ConstantKeyValue(5)
                        End If
                    Else
                        GlobalState.Data_Matrix.X(Row_Index, Column_Index) = NumericConstants.ConstantKeyValue(5)
                    End If
                Next 'Next Row_Index
            Next ' Next Column_Index
        End If
    End Sub
    '-------------------------------------------------------------------------------------------------------------
    Private Sub KappaFrm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Marks this form's Form_Info entry as no longer open before ReCalc runs, so the
        ' recalculation sees the closed state.
        GlobalState.Form_Info(NumericConstants.ConstantHashValue(141)).State = 0
        FormReferenceHelper.ReCalc()
    End Sub
    Private Sub KappaFrm_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        WindowMessenger.SendText(StringTable.GetString(2028520), 0)
    End Sub
    Private Sub KappaFrm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Giving the grid focus on first display also fires DataSpread_GotFocus, which applies the
        ' active-cell highlight.
        DataSpread.Focus()
    End Sub

    '-------------------------------------------------------------------------------------------------
    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
    Private Sub RunButton_Click(sender As Object, e As EventArgs) Handles RunButton.Click
        Dim Found As Integer = 0

        ' Element 0 of Selected_Forms holds a count, so the search starts at 1.
        For i = 1 To GlobalState.Selected_Forms.Length - 1
            If NumericConstants.ConstantHashValue(141) = GlobalState.Selected_Forms(i) Then
                Found = 1
                Exit For
            End If
        Next
        ' The form's key is added only if it is missing, so repeated clicks never duplicate it.
        ' For example, {2, a, b} grows to four slots with the key last and a count of 3.
        If Found = 0 Then
            ReDim Preserve GlobalState.Selected_Forms(GlobalState.Selected_Forms.Length)
            GlobalState.Selected_Forms(GlobalState.Selected_Forms.Length - 1) = NumericConstants.ConstantHashValue(141)
            GlobalState.Selected_Forms(0) = GlobalState.Selected_Forms(0) + 1
            FormReferenceHelper.Show_Selected_Forms()
        End If
    End Sub
    Private Sub ResetButton_Click(sender As Object, e As EventArgs) Handles ResetButton.Click
        WindowMessenger.SendText(StringTable.GetString(2018550), 0)
    End Sub
    '-------------------------------------------------------------------------------------
    Private Sub DataSpread_GotFocus(sender As Object, e As EventArgs) Handles DataSpread.GotFocus
        ' --- Set a "Got the Focus Indicator" --- 
        DataSpread.FocusRenderer = SpreadFormats.ActiveCellhighLightRenderer

    End Sub
    Private Sub DataSpread_LostFocus(sender As Object, e As EventArgs) Handles DataSpread.LostFocus
        DataSpread.FocusRenderer = SpreadFormats.LostFocusRenderer

    End Sub
    Private Sub DataSheet_CellChanged(sender As Object, e As FarPoint.Win.Spread.SheetViewEventArgs) Handles DataSheet.CellChanged
        ' Cell edits trigger recalculation only while TF_Formatting is True; the flag starts
        ' False.
        If TF_Formatting Then
            Private_Calculate_Sets()
        End If
    End Sub
    '-------------------------------------------------------------------------------------
    ' Right mouse click dialogue code
    '-------------------------------------------------------------------------------------
    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs) Handles CopyMenuItem.Click
        ' While a cell is being edited, only the editor's text selection is copied; otherwise the
        ' selected cells go to the clipboard.
        If EditSpread.EditMode Then
            DirectCast(EditSpread.EditingControl, GeneralEditor).Copy()
        Else
            EditSheet.ClipboardCopy()
        End If
    End Sub

    ''' <summary>
    ''' The data sheet becomes a square of the original column count. Every other sheet becomes
    ''' read-only and is two cells larger, with numbered headers, right-aligned grey cells and the
    ''' spin-box width.
    ''' </summary>
    Private Sub Private_Sheet_Size(ByRef View As SheetView)

        With View
            If View Is DataSheet Then
                .RowCount = DataSet_Size_Original_Column_Count
                .ColumnCount = DataSet_Size_Original_Column_Count
                .ColumnHeader.Rows(0).Height = LayoutMetrics.Scale_Height(22, 0)
                .ColumnHeaderAutoText = HeaderAutoText.Numbers
                .RowHeader.Columns(0).Width = LayoutMetrics.Scale_Width(NumericConstants.ConstantHashValue(206), 0)
            Else
                .RowCount = DataSet_Size_Original_Row_Count
                .ColumnCount = DataSet_Size_Original_Row_Count
                .ColumnHeader.Rows(0).Height = LayoutMetrics.Scale_Height(22, 0)
                .RowHeader.Columns(0).Width = LayoutMetrics.Scale_Width(NumericConstants.ConstantHashValue(206), 0)
                .OperationMode = OperationMode.ReadOnly
                .ColumnHeaderAutoText = HeaderAutoText.Numbers
                .RowHeaderAutoText = HeaderAutoText.Numbers
                .DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Right
                .DefaultStyle.BackColor = Color.FromArgb(NumericConstants.ConstantHashValue(2610), NumericConstants.ConstantHashValue(2610), NumericConstants.ConstantHashValue(2610))
                .Columns.Default.Width = CSng(WidthSpinBox.Value)
            End If
            ' The sheet is cleared only after it has been resized, so the clear covers the new
            ' dimensions.
            SpreadsheetNative.Clear_Worksheet(View)
        End With
    End Sub

    '---------------------------------------------------------------------------------------------
    Private Sub Private_Clear_Input_Boxes()
        HeaderTextBox.Text = vbNullString
        SearchTextBox.Text = vbNullString
        FooterTextBox.Text = vbNullString

        ' Resetting the inputs also removes the edit grid's focus highlight and returns the three
        ' text boxes to style 1.
        EditSpread.FocusRenderer = SpreadFormats.LostFocusRenderer
        WindowHelpers.Apply_Style(HeaderTextBox, 1)
        WindowHelpers.Apply_Style(SearchTextBox, 1)
        WindowHelpers.Apply_Style(FooterTextBox, 1)
    End Sub
    ''' <summary>
    ''' Stores help text in each grid's Tag and routes mouse-enter and focus-enter events to the
    ''' shared handler.
    ''' </summary>
    Private Sub Private_Set_Help_Tags()
        RichTextFormatter.Apply_Format(Me, 0)
        DataSpread.Tag = StringTable.GetString(2017545)
        EditSpread.Tag = StringTable.GetString(2016374)
        AddHandler DataSpread.MouseEnter, AddressOf RichTextFormatter.HandleTitleClick
        AddHandler DataSpread.Enter, AddressOf RichTextFormatter.HandleTitleClick
        AddHandler EditSpread.MouseEnter, AddressOf RichTextFormatter.HandleTitleClick
        AddHandler EditSpread.Enter, AddressOf RichTextFormatter.HandleTitleClick
    End Sub
    Private Sub ColumnSpinBox_ValueChanged(sender As Object, e As EventArgs) Handles ColumnSpinBox.ValueChanged
        ' The spin value is stored in shared state before recalculation runs.
        GlobalState.Column_Value = CInt(ColumnSpinBox.Value)
        Private_Calculate_Sets()
    End Sub
    Private Sub RowSpinBox_ValueChanged(sender As Object, e As EventArgs) Handles RowSpinBox.ValueChanged
        GlobalState.Row_Value = CInt(RowSpinBox.Value)
        Private_Calculate_Sets()
    End Sub
    Private Sub WidthSpinBox_ValueChanged(sender As Object, e As EventArgs) Handles WidthSpinBox.ValueChanged

        ' Columns that hold data are reset to a constant width, while the default width for the
        ' remaining columns follows the spin box.
        For i = 0 To (EditSheet.NonEmptyColumnCount - 1) Step 1
            EditSheet.Columns(i).Width = NumericConstants.ConstantSingleValue(13)

        Next 'i
        EditSheet.Columns.Default.Width = CSng(WidthSpinBox.Value)  ' change width of all columns

    End Sub
    Private Sub MainSplitter_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles MainSplitter.SplitterMoved
    End Sub
End Class
