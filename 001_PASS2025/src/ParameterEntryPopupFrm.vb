''' <summary>
''' Popup form that collects a parameter value and writes it into a target control held in _Control.
''' Each way out ends by closing the form: the OK, Select and quick-list handlers write into
''' _Control.Text first, while the two spreadsheet buttons only record a choice in
''' _SpreadsheetReturn. Multi-value edits in OptionList and the range boxes rebuild the text through
''' Update_Multivalue_ControlText, unless _DoNotProcess is True. The default button moves with
''' focus, so Enter triggers the action for the box being edited.
''' </summary>
Public Class ParameterEntryPopupFrm
    ''' <summary>
    ''' Records which spreadsheet route closed the form; it stays at None unless one of the two
    ''' spreadsheet buttons was clicked.
    ''' </summary>
    Enum _SpreadsheetReturnType
        None
        InputSpreadsheet
        ColumnSelector
    End Enum

    Enum _PopupType
        QuickList
        MultiValue
    End Enum

    ''' <summary>
    ''' While True, the list and range-box change handlers skip rebuilding the multi-value text.
    ''' </summary>
    Dim _DoNotProcess As Boolean
    Dim _OriginalControlText As String
    Dim _ControlText As String
    Dim _ParameterEntryType As PassStructures.PanelObjType
    Dim _ParmType As Enums._ParmEntryType
    Dim _Control As Control
    Dim _AppliedBTNEasyList As GALVITRO2.ButtonOrange
    Dim _SpreadSheetToggle As GALVITRO2.ButtonOrange
    Dim _UpdateTextControlButton As Button
    Dim _TxtMultiSelectValues() As String

    Dim _TxtMultiSelectIndex As Integer
    Dim _WorkBookMultiSelectValues() As String
    Dim _WorkbookMultiSelectIndex As Integer
    Dim _ButtonArray() As GALVITRO2.ButtonOrange

    Private WithEvents PopupHelper As GALVITRO2.PopupWindowHelper = Nothing

    Dim _timer As New Timer
    Dim _FunctionText As String
    Dim _SpreadsheetReturn As _SpreadsheetReturnType
    Dim _FormIntialized As Boolean

    Dim _QuickListSelectedIndex As Integer
    Dim _ListItemsClicked As Boolean
    Dim _listItemBypass As Boolean
    Dim _FinalListItemIndex As Integer
    Dim _popType As _PopupType

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When the popup helper cancels, the reference to it is dropped before the form is disposed.
    ''' </summary>
    Private Sub PopupHelper_PopupCancel(sender As Object, e As GALVITRO2.PopupCancelEventArgs) Handles PopupHelper.PopupCancel
        Me.PopupHelper = Nothing
        MyBase.Dispose()
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        ' _ControlText is copied only after ApplyEntryAndClose returns, so whatever that call
        ' leaves in the field is what the target receives.
        ApplyEntryAndClose()
        _Control.Text = _ControlText
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            ' The base parameters are passed to WindowShadowHelper so its settings apply when the
            ' window handle is created.
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            WindowShadowHelper.GetAllWindowsCreateParams(cp)
            Return cp
        End Get
    End Property

    Private Sub LstBoxEasyList_Click(sender As Object, e As EventArgs)
        ' The sender must be a Button, or CType throws; the clicked button's caption becomes the
        ' value.
        _Control.Text = CType(sender, Button).Text
        Me.Close()
    End Sub

    Private Sub List_Enter(sender As Object, e As EventArgs)

        ' Array.IndexOf returns -1 when the sender is not in _ButtonArray, so
        ' _QuickListSelectedIndex can be -1.
        _QuickListSelectedIndex = Array.IndexOf(_ButtonArray, sender)

    End Sub

    Private Sub EditBox_TextChanged(sender As Object, e As EventArgs) Handles EditBox.TextChanged
        ' Validation runs on every keystroke and uses _FinalListItemIndex together with an empty
        ' final argument.
        PanelLayoutHelper.ValidateTextBox(EditBox, _ParameterEntryType, _FinalListItemIndex, "")
    End Sub

    Private Sub EditBox_Enter(sender As Object, e As EventArgs) Handles EditBox.Enter
        ' While EditBox has focus, pressing Enter clicks SelectButton; on leave the default is
        ' cleared, so Enter does nothing.
        Me.AcceptButton = Me.SelectButton
    End Sub

    Private Sub EditBox_Leave(sender As Object, e As EventArgs) Handles EditBox.Leave
        Me.AcceptButton = Nothing
    End Sub


    Private Sub HelpButton_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
        MenuActions.OpenFAQ(41)
    End Sub

    Private Sub OptionList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OptionList.SelectedIndexChanged
        ' Changes rebuild the multi-value text only while _DoNotProcess is False; while it is True
        ' they are ignored.
        If Not _DoNotProcess Then
            Update_Multivalue_ControlText()
        End If
    End Sub

    Private Sub SelectButton_Click(sender As Object, e As EventArgs) Handles SelectButton.Click
        _Control.Text = EditBox.Text
        Me.Close()
    End Sub

    Private Sub CheckAllButton_Click(sender As Object, e As EventArgs) Handles CheckAllButton.Click
        ' Checking items from code does not change the selection, so the text is rebuilt once
        ' after the loop.
        For i As Integer = 0 To OptionList.Items.Count - 1
            OptionList.SetItemCheckState(i, CheckState.Checked)
        Next
        Update_Multivalue_ControlText()
    End Sub

    Private Sub ClearAllButton_Click(sender As Object, e As EventArgs) Handles ClearAllButton.Click
        For i As Integer = 0 To OptionList.Items.Count - 1
            OptionList.SetItemCheckState(i, CheckState.Unchecked)
        Next
        Update_Multivalue_ControlText()
    End Sub

    Private Sub ValueBox_Enter(sender As Object, e As EventArgs) Handles ValueBox.Enter
        ' While ValueBox has focus, Enter triggers Apply; leaving it makes OK the default again.
        Me.AcceptButton = Me.ApplyButton
    End Sub

    Private Sub ValueBox_Leave(sender As Object, e As EventArgs) Handles ValueBox.Leave
        Me.AcceptButton = Me.OkButton
    End Sub

    ''' <summary>
    ''' A single handler covers the min, max and step boxes.
    ''' </summary>
    Private Sub RangeBox_TextChanged(sender As Object, e As EventArgs) Handles MinValueBox.TextChanged, MaxValueBox.TextChanged, StepBox.TextChanged
        ' Same rule as the list: range edits update the text only while _DoNotProcess is False.
        If Not _DoNotProcess Then
            Update_Multivalue_ControlText()
        End If
    End Sub

    Private Sub InputSpreadsheetButton_Click(sender As Object, e As EventArgs) Handles InputSpreadsheetButton.Click
        ' The choice is stored before Close, so it can be read after the form has closed.
        _SpreadsheetReturn = _SpreadsheetReturnType.InputSpreadsheet
        Me.Close()
    End Sub

    Private Sub ColumnSelectorButton_Click(sender As Object, e As EventArgs) Handles ColumnSelectorButton.Click
        _SpreadsheetReturn = _SpreadsheetReturnType.ColumnSelector
        Me.Close()
    End Sub

End Class
