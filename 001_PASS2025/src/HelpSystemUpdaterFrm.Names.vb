''' <summary>
''' The help-maintenance window's handlers, which its constructor attaches, and the three jobs its
''' buttons start. The help viewer (003) reads its chapter index and keyword index from the
''' HelpIndex folder beside the program; these jobs check and show that folder's contents.
''' </summary>
Partial Public Class HelpSystemUpdaterFrm

    ''' <summary>The help viewer's index folder: HelpIndex beside the program.</summary>
    Private ReadOnly Property HelpIndexFolder() As String
        Get
            Return System.IO.Path.Combine(Application.StartupPath, "HelpIndex")
        End Get
    End Property

    Private Sub HelpSystemUpdaterFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        VersionLabel.Text = My.Application.Info.Version.ToString()
        StatusLabel.Text = ""
        ' The maintenance jobs need the index folder; without it only Help and Close are offered.
        Dim present As Boolean = System.IO.Directory.Exists(HelpIndexFolder)
        SecondButton.Enabled = present
        ThirdButton.Enabled = present
    End Sub

    Private Sub HelpButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowHelpSystemDocument()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Close()
    End Sub

    ''' <summary>Opens the help viewer at its start page.</summary>
    Private Sub ShowHelpSystemDocument()
        Dim topic As String = CStr(CInt(HelpTopic.Overview))
        WindowMessenger.SendText(topic, 0)
    End Sub

    ''' <summary>
    ''' Checks the table of contents: the chapter index file must be in the index folder and
    ''' readable. The result is shown in the status line (the file's date, or the error).
    ''' </summary>
    Private Sub UpdateTableOfContents()
        Dim fileName As String = System.IO.Path.Combine(HelpIndexFolder, "HelpNumIndex.dat")
        Try
            Using stream As System.IO.FileStream = System.IO.File.OpenRead(fileName)
                StatusLabel.Text = System.IO.File.GetLastWriteTime(fileName).ToString()
            End Using
        Catch ex As Exception
            StatusLabel.Text = ex.Message
            DisplayIndexError()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the keyword index the same way and reports success or failure in the index
    ''' message boxes.
    ''' </summary>
    Private Sub UpdateWorkingIndex()
        Dim fileName As String = System.IO.Path.Combine(HelpIndexFolder, "HelpIndex.dat")
        Try
            Using stream As System.IO.FileStream = System.IO.File.OpenRead(fileName)
                StatusLabel.Text = System.IO.File.GetLastWriteTime(fileName).ToString()
            End Using
            DisplayIndexSuccess()
        Catch ex As Exception
            StatusLabel.Text = ex.Message
            DisplayIndexError()
        End Try
    End Sub

End Class
