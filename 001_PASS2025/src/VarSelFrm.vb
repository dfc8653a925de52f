' A dialog for picking variables from a list, opened through the two shared Show methods, which
' differ only in the data sheet handed to the constructor. Each one builds the form, places it
' next to the calling PanelFrm and returns at once if CodeFlag is zero or less. Otherwise it shows
' the form modally and, on OK, copies TextBox_SelVars back into the caller's string. While the
' form is open, the radio buttons set the list's column layout. List, checkbox and text events are
' passed to update routines, and several of them are ignored while LoadFlag is set.
Partial Public Class VarSelFrm

#Region "Parameters"
    Public MultiVarsFlag As Boolean  'Decides whether to allow Multiple variables to be selected
#End Region

#Region "Form Variables"
    Dim n As Integer
    Public RB() As RadioButton
    Friend _sourceNames() As String
    Friend _targetNames() As String
    Friend _unitNames() As String
    Friend _formatNames() As String
    Friend _defaultNames() As String
    Friend _headerNames() As String
    ''' <summary>
    ''' While True, the list-selection, OptionCheckBox and text-changed handlers return at once, so
    ''' filling the controls does not start updates.
    ''' </summary>
    Private LoadFlag As Boolean
    ''' <summary>
    ''' Read by both Show methods; zero or below means the dialog is disposed without being shown.
    ''' </summary>
    Private CodeFlag As Integer
    Private _stateFlag As Boolean
#End Region

#Region "Form Sub: FrmresponseAdjust"
    ''' <summary>
    ''' Sends an empty string with a zero argument through WindowMessenger each time it runs.
    ''' </summary>
    Private Sub FrmresponseAdjust(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim strText As String = ""
        WindowMessenger.SendText(strText, 0)
    End Sub
#End Region

#Region "Form Sub: RB_CheckedChanged: FRWF_List"
    Private Sub FRWF_List(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstRadio.CheckedChanged, SecondRadio.CheckedChanged, ThirdRadio.CheckedChanged, FourthRadio.CheckedChanged, FifthRadio.CheckedChanged, SixthRadio.CheckedChanged, SeventhRadio.CheckedChanged, EighthRadio.CheckedChanged, NinthRadio.CheckedChanged
        ' Unchecking the previous button also raises CheckedChanged, so only the button that
        ' became checked is acted on.
        If CBool(sender.Checked) Then
            ' The column count is the button's position in RB; with RB(3) checked, columns is 3
            ' and each column gets a third of the list's client width.
            Dim columns As Integer = Array.IndexOf(RB, sender)
            GlobalState.VariableListColumns = columns
            VariableList.ColumnWidth = CInt(VariableList.ClientSize.Width / columns)
            ' Counts outside 1 to 25 are stored as 7, but ColumnWidth has already been set from
            ' the unadjusted count.
            If GlobalState.VariableListColumns < 1 Or GlobalState.VariableListColumns > 25 Then
                GlobalState.VariableListColumns = 7
            End If
        End If
    End Sub
#End Region

#Region "Form Sub: FRWF_DoubleClick, FRWF_IndexChanged"
    Private Sub FRWF_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles VariableList.DoubleClick
        ' Double-clicking an item acts like pressing Select, so the dialog closes with OK.
        SelectButton.PerformClick()
    End Sub

    Private Sub FRWF_IndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VariableList.SelectedIndexChanged
        If LoadFlag Then Exit Sub
        SelectedVariableChanged()
    End Sub
#End Region

#Region "Form Sub: btnCANCEL_Click, btnOK_Click"
    Private Sub btnCANCEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectButton.Click
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub
#End Region

#Region "Form Sub: cbAllVar_CheckedChanged, cbUse_CheckedChanged"

    Private Sub cbAllVar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionCheckBox.CheckedChanged
        If LoadFlag Then Exit Sub
        Select_All_Variables()
    End Sub

    Private Sub cbUse_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectAllCheckBox.CheckedChanged
        SelectedVariableChanged()
    End Sub
#End Region

#Region "Form Sub: TextBox_SelVars_TextChanged"
    Private Sub TextBox_SelVars_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_SelVars.TextChanged
        If LoadFlag Then Exit Sub
        UpdateSelectiveVars()
    End Sub
#End Region

#Region "Form Shared Subs: ShowVarSelection, ShowVarSelectionWithSheet"
    Friend Shared Sub ShowVarSelection(ByRef SelectiveVars As String, ByVal MultiVarsFlag As Boolean, ByVal DefaultVars As String, ByVal DefaultColor As String, ByRef objPanelFrm As PanelFrm)

        ' Lists the variables from the panel's own ColumnDataSheet.
        Dim mDiaSD As New VarSelFrm(SelectiveVars, MultiVarsFlag, DefaultVars, DefaultColor, objPanelFrm.ColumnDataSheet)
        WindowHelpers.PositionFormRelativeTo(1, objPanelFrm, mDiaSD)
        If mDiaSD.CodeFlag <= 0 Then
            mDiaSD.Dispose()
            Exit Sub
        End If

        If mDiaSD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The ByRef string changes only on OK, so Cancel or an unshown dialog leaves the
            ' caller's value as it was.
            SelectiveVars = mDiaSD.TextBox_SelVars.Text
        End If
        mDiaSD.Dispose()
    End Sub

    Friend Shared Sub ShowVarSelectionWithSheet(ByRef SelectiveVars As String, ByVal MultiVarsFlag As Boolean, ByVal DefaultVars As String, ByVal DefaultColor As String, ByRef objPanelFrm As PanelFrm)

        ' Same flow as ShowVarSelection, except that the variables come from the application's
        ' registered spreadsheet form.
        Dim mDiaSD As New VarSelFrm(SelectiveVars, MultiVarsFlag, DefaultVars, DefaultColor, FormRegistry.AppState.SpreadsheetForm)
        WindowHelpers.PositionFormRelativeTo(1, objPanelFrm, mDiaSD)
        If mDiaSD.CodeFlag <= 0 Then
            mDiaSD.Dispose()
            Exit Sub
        End If

        If mDiaSD.ShowDialog = Windows.Forms.DialogResult.OK Then
            SelectiveVars = mDiaSD.TextBox_SelVars.Text
        End If
        mDiaSD.Dispose()
    End Sub
#End Region

End Class
