Option Strict Off
Option Explicit On

Imports System.IO

''' <summary>
''' Saving, exporting and the recent-files list of an output (report) window. The window creates
''' one for itself (New OutputFileHandler(Me)) and keeps it in OutputFrm.documentHandler.
''' FileSaveAs and Export let their exceptions through; OutputFrm shows them in a message box.
''' </summary>
Friend Class OutputFileHandler

    ''' <summary>The longest recent-files list kept.</summary>
    Private Const MaxRecentFiles As Integer = 10

    Private ReadOnly _form As OutputFrm
    ''' <summary>The document text as it was last saved or opened; "" before that.</summary>
    Private _savedText As String = ""

    ''' <summary>The file the document was last saved to or opened from; Nothing before that.</summary>
    Public Property FileName As String

    ''' <summary>
    ''' The File-menu item whose drop-down lists the recent files. OutputFrm sets it each time the
    ''' File menu opens, just before InitRecentFiles.
    ''' </summary>
    Public Property RecentFilesMenuItem As ToolStripMenuItem

    Public Sub New(ByVal form As OutputFrm)
        _form = form
    End Sub

    ''' <summary>
    ''' True when the document differs from what was last saved (or opened). A new, non-empty
    ''' document counts as changed.
    ''' </summary>
    Public ReadOnly Property DocumentDirty As Boolean
        Get
            If _form Is Nothing OrElse _form.textControl1 Is Nothing Then Return False
            Return Not String.Equals(_form.textControl1.Text, _savedText, StringComparison.Ordinal)
        End Get
    End Property

    ''' <summary>
    ''' Asks for a file name and saves the report as rich text (.rtf) or plain text (.txt), by the
    ''' chosen extension. Cancelling the dialog saves nothing. The file joins the recent-files list.
    ''' </summary>
    Public Sub FileSaveAs()
        Using dialog As New SaveFileDialog()
            dialog.Filter = "Rich Text Format (*.rtf)|*.rtf|Text (*.txt)|*.txt"
            dialog.DefaultExt = "rtf"
            dialog.AddExtension = True
            dialog.OverwritePrompt = True
            If Not String.IsNullOrEmpty(FileName) Then
                dialog.InitialDirectory = Path.GetDirectoryName(FileName)
                dialog.FileName = Path.GetFileName(FileName)
            End If
            If dialog.ShowDialog(_form) <> DialogResult.OK Then Return
            SaveTo(dialog.FileName)
        End Using
    End Sub

    ''' <summary>
    ''' Writes the report to another file (rich text or plain text) without making it the report's
    ''' file: the document keeps its name and its changed state.
    ''' </summary>
    Public Sub Export()
        Using dialog As New SaveFileDialog()
            dialog.Filter = "Text (*.txt)|*.txt|Rich Text Format (*.rtf)|*.rtf"
            dialog.DefaultExt = "txt"
            dialog.AddExtension = True
            dialog.OverwritePrompt = True
            If dialog.ShowDialog(_form) <> DialogResult.OK Then Return
            _form.textControl1.Save(dialog.FileName, StreamTypeFor(dialog.FileName))
        End Using
    End Sub

    ''' <summary>
    ''' Fills the drop-down of RecentFilesMenuItem with the recent files, newest first. Choosing an
    ''' entry opens that file in this window. Files that no longer exist are left out. The item is
    ''' disabled when the list is empty.
    ''' </summary>
    Public Sub InitRecentFiles()
        If RecentFilesMenuItem Is Nothing Then Return
        RecentFilesMenuItem.DropDownItems.Clear()
        Dim number As Integer = 0
        For Each recent As String In ReadRecentFiles()
            If Not File.Exists(recent) Then Continue For
            number += 1
            Dim item As New ToolStripMenuItem("&" & number.ToString() & " " & recent)
            item.Tag = recent
            AddHandler item.Click, AddressOf OpenRecentFile
            RecentFilesMenuItem.DropDownItems.Add(item)
        Next
        RecentFilesMenuItem.Enabled = number > 0
    End Sub

    Private Sub OpenRecentFile(ByVal sender As Object, ByVal e As EventArgs)
        LoadFrom(CStr(CType(sender, ToolStripMenuItem).Tag))
    End Sub

    ''' <summary>
    ''' Asks for a report file (.rtf or .txt) and opens it in the window in place of the document;
    ''' cancelling the dialog changes nothing. The file joins the recent-files list.
    ''' </summary>
    Public Sub FileOpen()
        Using dialog As New OpenFileDialog()
            dialog.Filter = "Rich Text Format (*.rtf)|*.rtf|Text (*.txt)|*.txt"
            dialog.CheckFileExists = True
            If Not String.IsNullOrEmpty(FileName) Then dialog.InitialDirectory = Path.GetDirectoryName(FileName)
            If dialog.ShowDialog(_form) <> DialogResult.OK Then Return
            LoadFrom(dialog.FileName)
        End Using
    End Sub

    ''' <summary>Empties the document; it has no file until it is saved.</summary>
    Public Sub NewDocument()
        _form.textControl1.Text = ""
        _savedText = ""
        FileName = Nothing
    End Sub

    Private Sub LoadFrom(ByVal path As String)
        _form.textControl1.Load(path, StreamTypeFor(path))
        _savedText = _form.textControl1.Text
        FileName = path
        AddRecentFile(path)
    End Sub

    Private Sub SaveTo(ByVal path As String)
        _form.textControl1.Save(path, StreamTypeFor(path))
        _savedText = _form.textControl1.Text
        FileName = path
        AddRecentFile(path)
    End Sub

    ''' <summary>Plain text for a .txt file, rich text for anything else.</summary>
    Private Shared Function StreamTypeFor(ByVal path As String) As TXTextControl.StreamType
        If String.Equals(IO.Path.GetExtension(path), ".txt", StringComparison.OrdinalIgnoreCase) Then
            Return TXTextControl.StreamType.PlainText
        End If
        Return TXTextControl.StreamType.RichTextFormat
    End Function

#Region "Recent-files list"

    ''' <summary>The list is kept in a text file, one path per line, in the user's application data.</summary>
    Private Shared ReadOnly Property RecentFilesPath As String
        Get
            Return Path.Combine(Application.UserAppDataPath, "RecentReports.txt")
        End Get
    End Property

    Private Shared Function ReadRecentFiles() As List(Of String)
        Dim list As New List(Of String)
        Try
            If File.Exists(RecentFilesPath) Then
                For Each line As String In File.ReadAllLines(RecentFilesPath)
                    If line.Trim().Length > 0 Then list.Add(line.Trim())
                Next
            End If
        Catch ex As IOException
        Catch ex As UnauthorizedAccessException
        End Try
        Return list
    End Function

    ''' <summary>Puts path at the top of the list, without repeats, and keeps MaxRecentFiles entries.</summary>
    Private Shared Sub AddRecentFile(ByVal path As String)
        Dim list As List(Of String) = ReadRecentFiles()
        list.RemoveAll(Function(p) String.Equals(p, path, StringComparison.OrdinalIgnoreCase))
        list.Insert(0, path)
        If list.Count > MaxRecentFiles Then list.RemoveRange(MaxRecentFiles, list.Count - MaxRecentFiles)
        Try
            File.WriteAllLines(RecentFilesPath, list.ToArray())
        Catch ex As IOException
        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

#End Region

End Class
