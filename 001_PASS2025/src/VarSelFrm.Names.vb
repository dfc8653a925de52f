''' <summary>
''' The variable selection dialog's constructor and list routines, which its handlers and
''' ShowVarSelection call but no piece wrote. The list holds the spreadsheet's column names; the
''' text box holds the chosen names, separated by blanks.
''' </summary>
Partial Public Class VarSelFrm

    ''' <summary>
    ''' Fills the list from the sheet's column labels and starts from SelectiveVars. CodeFlag is the
    ''' number of columns listed, so an empty sheet leaves the dialog unshown.
    ''' </summary>
    Friend Sub New(ByVal SelectiveVars As String, ByVal MultiVarsFlag As Boolean, ByVal DefaultVars As String, ByVal DefaultColor As String, ByVal sheet As SpreadsheetFrm)
        InitializeComponent()
        LoadFlag = True
        Me.MultiVarsFlag = MultiVarsFlag
        ' RB(k) stands for k columns, so index 0 is left empty.
        RB = New RadioButton() {Nothing, FirstRadio, SecondRadio, ThirdRadio, FourthRadio, FifthRadio, SixthRadio, SeventhRadio, EighthRadio, NinthRadio}
        VariableList.SelectionMode = If(MultiVarsFlag, SelectionMode.MultiExtended, SelectionMode.One)
        If sheet IsNot Nothing AndAlso sheet._sheetData IsNot Nothing AndAlso sheet._sheetData.ColumnNames IsNot Nothing Then
            _sourceNames = sheet._sheetData.ColumnNames
            For i As Integer = 1 To Math.Min(sheet._sheetData.ColumnCount, UBound(_sourceNames))
                VariableList.Items.Add(_sourceNames(i))
            Next
        End If
        CodeFlag = VariableList.Items.Count
        TextBox_SelVars.Text = If(Len(SelectiveVars) > 0, SelectiveVars, DefaultVars)
        If GlobalState.VariableListColumns >= 1 AndAlso GlobalState.VariableListColumns < RB.Length Then RB(GlobalState.VariableListColumns).Checked = True
        LoadFlag = False
        UpdateSelectiveVars()
    End Sub

    ''' <summary>The chosen list entries are written to the text box.</summary>
    Private Sub SelectedVariableChanged()
        Dim names As New List(Of String)
        For Each item As Object In VariableList.SelectedItems
            names.Add(CStr(item))
        Next
        LoadFlag = True
        TextBox_SelVars.Text = String.Join(" ", names)
        LoadFlag = False
    End Sub

    ''' <summary>The all-variables box chooses every entry (or none) and writes the text box.</summary>
    Private Sub Select_All_Variables()
        LoadFlag = True
        If OptionCheckBox.Checked AndAlso MultiVarsFlag Then
            For i As Integer = 0 To VariableList.Items.Count - 1
                VariableList.SetSelected(i, True)
            Next
        Else
            VariableList.ClearSelected()
        End If
        LoadFlag = False
        SelectedVariableChanged()
    End Sub

    ''' <summary>The names typed in the text box are chosen in the list.</summary>
    Private Sub UpdateSelectiveVars()
        Dim typed() As String = Trim(TextBox_SelVars.Text).Split(" "c)
        LoadFlag = True
        VariableList.ClearSelected()
        For i As Integer = 0 To VariableList.Items.Count - 1
            If Array.IndexOf(typed, CStr(VariableList.Items(i))) >= 0 Then VariableList.SetSelected(i, True)
        Next
        LoadFlag = False
    End Sub

End Class
