' A Windows Forms window that shows a SheetData grid in SpreadControl and routes its menus,
' context menu and buttons to handlers. Each constructor first runs InitializeComponent, then
' chooses the SheetData behind the form and wires the control events with AddHandler.
' LoadSheetContents pushes the stored cell values, column widths and labels from _sheetData into
' ActiveSheet. The focus handlers and RefreshSheet switch the grid between its focused and
' unfocused renderers. The variable-name and add-rows-or-columns dialogs receive this form in
' their constructors, are shown modally and are disposed afterwards.
Partial Public Class SpreadsheetFrm
    Inherits Form

    ''' <summary>
    ''' Holds the cell values, column ids, widths and labels that LoadSheetContents copies into the
    ''' grid. Whichever constructor runs sets it.
    ''' </summary>
    Friend _sheetData As SheetData
    Private ChartModel As New SheetValidator(Me)
    Private Handler As New LicenseValidator(Me)
    Friend _isLoaded As Boolean
    Friend _isReady As Boolean
    Private WasVisible As Boolean
    Private WasPinned As Boolean
    ''' <summary>
    ''' In the second constructor, Variables gives the form the name SpreadsheetFrmV and a caption.
    ''' The parameterless constructor always uses Variables but leaves Text and Name empty.
    ''' </summary>
    Friend _dataType As SpreadsheetDataType
    ''' <summary>
    ''' Count passed to the second constructor as AddedRowsCols. The parameterless constructor
    ''' leaves it at zero.
    ''' </summary>
    Friend _initialCount As Integer

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        StartPosition = FormStartPosition.Manual

        ' SpreadsheetNative.CurrentSheet is created, sized by ColumnCount and RowCount, only while
        ' it is still Nothing. Otherwise the existing one is taken.
        If SpreadsheetNative.CurrentSheet Is Nothing Then SpreadsheetNative.CurrentSheet = New SheetData(SpreadsheetNative.ColumnCount, SpreadsheetNative.RowCount)

        _sheetData = SpreadsheetNative.CurrentSheet

        _dataType = SpreadsheetDataType.Variables
        Text = ""
        Me.Name = ""

        ' This wiring must follow InitializeComponent, because the controls are created there.
        ' FirstButton, OrangeButton and the grid focus events are bound with Handles clauses
        ' instead.
        AddHandler SecondButton.Click, AddressOf SecondButton_Click
        AddHandler SpreadControl.EditChange, AddressOf SpreadControl_EditChange
        AddHandler SpreadControl.EditModeOn, AddressOf SpreadControl_EditModeOn
        AddHandler SpreadControl.EditModeOff, AddressOf SpreadControl_EditModeOff
        AddHandler SpreadControl.CellDoubleClick, AddressOf SpreadControl_CellDoubleClick
        AddHandler SpreadControl.DragDropBlock, AddressOf SpreadControl_DragDropBlock
        AddHandler ActiveSheet.CellChanged, AddressOf ActiveSheet_CellChanged
        AddHandler GridContextMenu.Opening, AddressOf GridContextMenu_Opening
        AddHandler ContextCopyItem.Click, AddressOf MenuItem_Click
        AddHandler ContextPasteItem.Click, AddressOf MenuItem_Click
        AddHandler ContextClearItem.Click, AddressOf MenuItem_Click
        AddHandler ContextInsertItem.Click, AddressOf MenuItem_Click
        AddHandler ContextDeleteItem.Click, AddressOf MenuItem_Click
        AddHandler ContextFormatItem.Click, AddressOf MenuItem_Click
        AddHandler ContextSortItem.Click, AddressOf MenuItem_Click
        AddHandler FileMenuItem.Click, AddressOf MenuItem_Click
        AddHandler NewFileItem.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_About.Click, AddressOf HelpMenuItem_Click
        AddHandler Menu_Help_Documentation.Click, AddressOf HelpMenuItem_Click
        AddHandler Menu_Help_Support.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Webpage.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Done.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Support_Request.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Support_Subscribe.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Support_Issues.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Support_Bugs.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Support_DevInfo.Click, AddressOf Menu_Help_Support_DevInfo_Click
        AddHandler Menu_Help_Support_Bulletins.Click, AddressOf HelpMenuItem_Click
        AddHandler Menu_Help_Topics.Click, AddressOf HelpMenuItem_Click
        AddHandler SortMenuItem.Click, AddressOf MenuItem_Click
        AddHandler FindMenuItem.Click, AddressOf MenuItem_Click

    End Sub

    Friend Sub New(ByVal SheetDataType As SpreadsheetDataType, ByVal AddedRowsCols As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        StartPosition = FormStartPosition.Manual

        ' Unlike the parameterless constructor, this one builds its own SheetData from
        ' SheetColumnCount and SheetRowCount rather than using SpreadsheetNative.CurrentSheet.
        _sheetData = New SheetData(SpreadsheetNative.SheetColumnCount, SpreadsheetNative.SheetRowCount)

        _dataType = SheetDataType

        If _dataType = SpreadsheetDataType.Variables Then
            Text = "Spreadsheet of Variables"
            Me.Name = "SpreadsheetFrmV"
        Else
            ' Any other data type gets no caption here, so Text keeps whatever InitializeComponent
            ' set.
            Me.Name = "SpreadsheetFrmN"
        End If
        _initialCount = AddedRowsCols

        ' Add any initialization after the InitializeComponent() call.
        AddHandler SecondButton.Click, AddressOf SecondButton_Click
        AddHandler SpreadControl.EditChange, AddressOf SpreadControl_EditChange
        AddHandler SpreadControl.EditModeOn, AddressOf SpreadControl_EditModeOn
        AddHandler SpreadControl.EditModeOff, AddressOf SpreadControl_EditModeOff
        AddHandler SpreadControl.CellDoubleClick, AddressOf SpreadControl_CellDoubleClick
        AddHandler SpreadControl.DragDropBlock, AddressOf SpreadControl_DragDropBlock
        AddHandler ActiveSheet.CellChanged, AddressOf ActiveSheet_CellChanged
        AddHandler GridContextMenu.Opening, AddressOf GridContextMenu_Opening
        AddHandler ContextCopyItem.Click, AddressOf MenuItem_Click
        AddHandler ContextPasteItem.Click, AddressOf MenuItem_Click
        AddHandler ContextClearItem.Click, AddressOf MenuItem_Click
        AddHandler ContextInsertItem.Click, AddressOf MenuItem_Click
        AddHandler ContextDeleteItem.Click, AddressOf MenuItem_Click
        AddHandler ContextFormatItem.Click, AddressOf MenuItem_Click
        AddHandler ContextSortItem.Click, AddressOf MenuItem_Click
        AddHandler FileMenuItem.Click, AddressOf MenuItem_Click
        AddHandler NewFileItem.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_About.Click, AddressOf HelpMenuItem_Click
        AddHandler Menu_Help_Documentation.Click, AddressOf HelpMenuItem_Click
        AddHandler Menu_Help_Support.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Webpage.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Done.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Support_Request.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Support_Subscribe.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Support_Issues.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Support_Bugs.Click, AddressOf MenuItem_Click
        AddHandler Menu_Help_Support_DevInfo.Click, AddressOf Menu_Help_Support_DevInfo_Click
        AddHandler Menu_Help_Support_Bulletins.Click, AddressOf HelpMenuItem_Click
        AddHandler Menu_Help_Topics.Click, AddressOf HelpMenuItem_Click
        AddHandler SortMenuItem.Click, AddressOf MenuItem_Click
        AddHandler FindMenuItem.Click, AddressOf MenuItem_Click

    End Sub

#Region " Control Event Procedures "

    Private Sub SpreadsheetFrm_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked

        Dim PanelToDisplay As String = ""

        ' Sends an empty panel name with 0 through WindowMessenger. e.Cancel is left False, so
        ' WinForms still enters its help-cursor mode.
        WindowMessenger.SendText(PanelToDisplay, 0)

    End Sub
    Private Sub SpreadsheetFrm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Gives keyboard focus to the grid once the form is first displayed, which also raises
        ' GotFocus and so applies the focused renderer.
        SpreadControl.Focus()

    End Sub
    Private Sub FirstButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstButton.Click

        Me.Close()

    End Sub
    Private Sub OrangeButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OrangeButton.Click

        ' Simulates a click on the DevInfo menu item, so this button and the menu share
        ' Menu_Help_Support_DevInfo_Click.
        Menu_Help_Support_DevInfo.PerformClick()

    End Sub

    Private Sub SprshLostFocus(sender As Object, e As EventArgs) Handles SpreadControl.LostFocus

        ' Swapping renderers on focus loss and gain lets the grid draw its focus differently while
        ' another control is active.
        SpreadControl.FocusRenderer = SpreadFormats.UnfocusedRenderer

    End Sub

    Private Sub SprshGotFocus(sender As Object, e As EventArgs) Handles SpreadControl.GotFocus

        SpreadControl.FocusRenderer = SpreadFormats.FocusedRenderer

    End Sub

    ''' <summary>
    ''' Copies _sheetData into ActiveSheet, reading every array from index 1. Cells whose stored
    ''' value is Nothing are skipped, so whatever the grid already holds there stays.
    ''' </summary>
    Friend Sub LoadSheetContents()

        With _sheetData

            For ColIndex As Integer = 1 To .ValueColumns

                For RowIndex As Integer = 1 To .ValueRows

                    If .CellValues(RowIndex, ColIndex) IsNot Nothing Then
                        SpreadsheetNative.SetCellValue(ActiveSheet, RowIndex, ColIndex, .CellValues(RowIndex, ColIndex))
                    End If

                Next RowIndex

            Next ColIndex

            For Cols As Integer = 1 To .MaxCols

                ' Each ColumnIds entry minus 1 is a 0-based grid column. For example, if
                ' ColumnIds(2) is 5, then ColumnWidths(2) sets the width of grid column 4.
                ActiveSheet.Columns(.ColumnIds(Cols) - 1).Width = .ColumnWidths(Cols)

            Next Cols

            ' For n from 1 to MaxRows, label n from ColumnLabels goes to grid column n - 1.
            For Rows As Integer = 1 To .MaxRows

                ActiveSheet.Columns(Rows - 1).Label = .ColumnLabels(Rows)

            Next Rows

        End With

    End Sub
    ''' <summary>
    ''' Sets the unfocused renderer between the start and finish steps, whatever currently has
    ''' focus. SprshGotFocus restores the focused renderer only when the grid next gains focus.
    ''' </summary>
    Private Sub RefreshSheet()

        RefreshSheetStart()

        SpreadControl.FocusRenderer = SpreadFormats.UnfocusedRenderer

        RefreshSheetFinish()

    End Sub
    Private Sub DefineVariableNames()

        'Display the frmVariableNames form.

        ActiveSheet.Models.Selection.ClearSelection()

        ' The selection is cleared before this dialog opens, and the dialog receives this form.
        Dim NewCellPropertiesFormSpreadVariable As New SpreadVarNameFrm(Me)

        WindowHelpers.PositionFormRelativeTo(1, Me, NewCellPropertiesFormSpreadVariable)

        NewCellPropertiesFormSpreadVariable.ShowDialog()

        ' ShowDialog does not dispose a form when it closes, so Dispose is called once the dialog
        ' returns.
        NewCellPropertiesFormSpreadVariable.Dispose()

    End Sub
    Private Sub AddRowsCols()

        ' Follows the same modal pattern as DefineVariableNames: build the dialog with this form,
        ' position it, show it modally, then dispose it.
        Dim NewAddRowsColsForm As New AddRowsColsFrm(Me)

        WindowHelpers.PositionFormRelativeTo(1, Me, NewAddRowsColsForm)

        NewAddRowsColsForm.ShowDialog()

        NewAddRowsColsForm.Dispose()


    End Sub
#End Region
End Class
