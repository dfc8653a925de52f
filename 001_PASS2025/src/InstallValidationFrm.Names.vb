Imports System.IO

''' <summary>The installation check that NextButton_Click runs, which no piece wrote.</summary>
Partial Public Class InstallValidationFrm

    ''' <summary>
    ''' The folder in PathTextBox must exist and hold files; each file is read and hashed as
    ''' CollectFiles lists them, the bar showing the progress. True when the folder passed.
    ''' </summary>
    Private Function ValidateIt() As Boolean
        strInstituteFolderPath = Trim(PathTextBox.Text)
        If Len(strInstituteFolderPath) = 0 OrElse Not Directory.Exists(strInstituteFolderPath) Then Return False
        Dim files() As String = Directory.GetFiles(strInstituteFolderPath)
        ProgressBar.Minimum = 0
        ProgressBar.Maximum = Math.Max(files.Length, 1)
        For i As Integer = 0 To files.Length - 1
            ReportHelpers.ComputeFileHash(files(i))
            UpdateProgress(i + 1)
        Next
        _isComplete = files.Length > 0
        Return _isComplete
    End Function

End Class
