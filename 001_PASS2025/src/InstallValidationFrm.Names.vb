Imports System.IO

''' <summary>The installation check that NextButton_Click runs, which no piece wrote.</summary>
Partial Public Class InstallValidationFrm

    ''' <summary>The list of the last check: one line a file (name, SHA-1 in Base64, size in bytes).</summary>
    Friend ListFileName As String

    ''' <summary>
    ''' Lists the files of the folder in PathTextBox (the program's folder when it is empty) with
    ''' CollectFiles into ListFileName, the bar showing the progress, and writes the list into the
    ''' report window. True when the folder exists and holds files.
    ''' </summary>
    Private Function ValidateIt() As Boolean
        If Len(Trim(PathTextBox.Text)) = 0 Then PathTextBox.Text = GlobalState.ProgramFolder
        strInstituteFolderPath = Trim(PathTextBox.Text)
        strSearchOffenderFirstName = strInstituteFolderPath
        _isComplete = False
        If Not Directory.Exists(strInstituteFolderPath) Then Return False
        Dim count As Integer = Directory.GetFiles(strInstituteFolderPath).Length
        If count = 0 Then Return False
        ProgressBar.Minimum = 0
        ProgressBar.Maximum = count
        UpdateProgress(0)
        ListFileName = Path.Combine(GlobalState.TempPath, "InstallValidation.txt")
        Dim list As New DataStreamWrapper(ListFileName)
        Try
            CollectFiles(True, strInstituteFolderPath.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar, list)
        Finally
            list.Close()
        End Try
        UpdateProgress(count)
        Dim report As TXTextControl.TextControl = GlobalState.DocumentView.textControl1
        report.Selection.Start = report.Text.Length
        report.Selection.Length = 0
        report.Selection.Text = strInstituteFolderPath & vbCrLf & File.ReadAllText(ListFileName)
        GlobalState.DocumentView.ShowOutputFrm()
        _isComplete = True
        Return True
    End Function

End Class
