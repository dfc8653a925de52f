''' <summary>
''' List of the procedures of the catalogue, opened by the main window's reload button
''' (PASSFrm ReloadButton). ReloadProcedures fills it again from GlobalState.Procedures and shows it
''' beside the main window; a double-click or Enter opens the chosen procedure.
''' </summary>
Public Class ProcedureListFrm
    Inherits System.Windows.Forms.Form

    Private WithEvents ProcedureList As New ListBox

    Public Sub New()
        Text = "Procedures"
        StartPosition = FormStartPosition.CenterScreen
        Size = New Size(420, 520)
        ProcedureList.Dock = DockStyle.Fill
        ProcedureList.IntegralHeight = False
        Controls.Add(ProcedureList)
    End Sub

    ''' <summary>
    ''' One line per catalogue entry with a name (Procedures(i).DisplayName, else Procedures(i).Title), in id
    ''' order; entries without a name are left out.
    ''' </summary>
    Public Shared Sub ReloadProcedures()
        Dim list As New ProcedureListFrm
        list.FillList()
        list.Show()
    End Sub

    Private Structure ListEntry
        Public Id As Integer
        Public Name As String
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Structure

    Private Sub FillList()
        ProcedureList.BeginUpdate()
        ProcedureList.Items.Clear()
        If GlobalState.Procedures IsNot Nothing Then
            For i As Integer = 0 To GlobalState.Procedures.GetUpperBound(0)
                Dim name As String = GlobalState.Procedures(i).DisplayName
                If String.IsNullOrEmpty(name) AndAlso GlobalState.Procedures IsNot Nothing AndAlso i <= GlobalState.Procedures.GetUpperBound(0) Then
                    name = GlobalState.Procedures(i).Title
                End If
                If Not String.IsNullOrEmpty(name) Then
                    Dim entry As ListEntry
                    entry.Id = i
                    entry.Name = name
                    ProcedureList.Items.Add(entry)
                End If
            Next
        End If
        ProcedureList.EndUpdate()
    End Sub

    Private Sub OpenSelected()
        If ProcedureList.SelectedItem Is Nothing Then Return
        Dim procId As Integer = DirectCast(ProcedureList.SelectedItem, ListEntry).Id
        FormNavigator.ShowWaitCursor()
        FormNavigator.OpenPanelForm(procId)
    End Sub

    Private Sub ProcedureList_DoubleClick(sender As Object, e As EventArgs) Handles ProcedureList.DoubleClick
        OpenSelected()
    End Sub

    Private Sub ProcedureList_KeyDown(sender As Object, e As KeyEventArgs) Handles ProcedureList.KeyDown
        If e.KeyCode = Keys.Enter Then OpenSelected()
    End Sub

End Class
