' Runs a validation when Next is clicked and reports success or failure in a message box, and
' writes one listing line per file in a folder with its relative name, hash and size. The message
' text and title are form fields that NextButton_Click fills before it calls DisplayIndexError or
' DisplayIndexSuccess, so those methods show whatever was last set. UpdateProgress moves the
' progress bar and pumps pending window messages.
Imports System.IO

Public Class InstallValidationFrm
    Dim boolSearchWithAKAs As Boolean
    Friend _isComplete As Boolean
    Dim strSearchOffenderMiddleName As String
    Dim strInstituteFolderPath As String
    Dim strSearchOffenderLastName As String
    Dim strTempSearchOffenderFirstName As String
    Dim strTempSearchOffenderMiddleName As String
    Dim strSearchOffenderFirstName As String
    Dim strTempSearchOffenderLastName As String
    Dim strCampusID As String
    ''' <summary>
    ''' Read by DisplayIndexError and DisplayIndexSuccess, so it must be set before either of them
    ''' is called.
    ''' </summary>
    Dim strErrorMsgText As String
    Dim strErrorMsgTitle As String


    Friend Sub UpdateProgress(ByVal p As Integer)
        ' When p already equals the maximum, p+1 would be out of range, so the maximum is raised
        ' to p+1 and then restored. Both branches end with Value at p.
        If p = ProgressBar.Maximum Then
            Me.ProgressBar.Maximum = p + 1
            Me.ProgressBar.Value = p + 1
            Me.ProgressBar.Maximum = p
            Me.ProgressBar.Value = p
        Else
            Me.ProgressBar.Value = p + 1
            Me.ProgressBar.Value = p
        End If
        ' Processes queued window messages so the bar can repaint while the caller keeps the UI
        ' thread busy.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub NextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextButton.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        If ValidateIt() = False Then
            strErrorMsgText = strSearchOffenderFirstName & StringTable.GetString(3282041)
            strErrorMsgTitle = StringTable.GetString(3282027)
            DisplayIndexError()
            ' Skips the success message but still reaches the cursor reset below.
            GoTo exitline
        End If
        strErrorMsgText = strSearchOffenderFirstName & " Search"
        strErrorMsgTitle = StringTable.GetString(3281969)
        DisplayIndexSuccess()

Exitline:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Friend Sub CollectFiles(ByVal boolMostRecentFile As Boolean, ByVal strSearchFolder As String, ByRef listAvailableFiles As DataStreamWrapper)

        Dim strAvailableFiles As String
        Dim strTruncateStr As String
        Dim strDateModif As String

        Dim files() As String

        ' Lists only the files directly in the folder, so an empty folder writes nothing.
        files = System.IO.Directory.GetFiles(strSearchFolder)

        'loops thru each file found

        For Each strTruncateStr In files
            ' Replace removes every occurrence of the prefix, so with folder C:\A\ the file
            ' C:\A\x.txt becomes x.txt.
            If boolMostRecentFile = True Then
                strAvailableFiles = Replace(strTruncateStr, strSearchFolder, "")
            Else
                strAvailableFiles = Replace(strTruncateStr, strInstituteFolderPath, "")


            End If

            Dim info As System.IO.FileInfo = _
            New System.IO.FileInfo(strTruncateStr)

            ' strDateModif holds the file hash. A line then reads x.txt, four spaces, the hash,
            ' four spaces, and the length in bytes.
            strDateModif = ReportHelpers.ComputeFileHash(strTruncateStr)
            strAvailableFiles = strAvailableFiles & "    " & strDateModif & "    " & info.Length

            listAvailableFiles.WriteTextLine(strAvailableFiles)
        Next strTruncateStr


    End Sub

    Public Sub DisplayIndexError()

        MessageBoxHelper.ShowMessageWithIcon(strErrorMsgText, _
                               strErrorMsgTitle, _
                               MessageBoxButtons.OK, _
                               MessageBoxIcon.Error)
    End Sub

    Public Sub DisplayIndexSuccess()


        MessageBoxHelper.ShowMessageWithIcon(strErrorMsgText, _
                                   strErrorMsgTitle, _
                               MessageBoxButtons.OK, _
                               MessageBoxIcon.Information)

    End Sub

    Private Sub CmdSearch_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.HeadingPanel.Focus()
    End Sub

    Private Sub ShowHelpIndex(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackButton.Click
        Dim helpIndexText As String
        helpIndexText = "HelpPages\SearchRecord.html"
        ' The Back button sends the relative path of the search-record help page through
        ' WindowMessenger.
        WindowMessenger.SendText(helpIndexText, 0)
    End Sub

End Class
