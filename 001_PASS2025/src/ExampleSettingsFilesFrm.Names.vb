''' <summary>
''' The example-settings chooser's members that its code uses but no piece wrote: the path
''' separator, the help folder, the list filling and the Load handler.
''' </summary>
Partial Public Class ExampleSettingsFilesFrm

    ''' <summary>The separator the window puts between folder names.</summary>
    Private ReadOnly Property iSlash() As String
        Get
            Return System.IO.Path.DirectorySeparatorChar
        End Get
    End Property

    ''' <summary>The folder of the help files: the program folder, ending in a separator.</summary>
    Private ReadOnly Property Help_Files_Folder() As String
        Get
            Return GlobalState.ProgramFolder & iSlash
        End Get
    End Property

    ''' <summary>
    ''' Called by the constructor before anything else: builds the window's controls, so the list
    ''' and the buttons exist when the Load handler fills them.
    ''' </summary>
    Private Sub FillListStart()
        InitializeComponent()
        miListID = 0
    End Sub

    ''' <summary>
    ''' Fills the list with the settings files of the program's Settings folder whose names start
    ''' with the problem-set number; maListIdFiles(i + 1) keeps the name of list entry i, as the OK
    ''' handler reads it.
    ''' </summary>
    Private Sub ExampleSettingsFilesFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        Text = msIdTitle
        ItemList.Items.Clear()
        ReDim maListIdFiles(0 To 0)
        Dim folder As String = GlobalState.ProgramFolder & iSlash & "Settings"
        If System.IO.Directory.Exists(folder) Then
            Dim names As New List(Of String)
            For Each path As String In System.IO.Directory.GetFiles(folder)
                Dim name As String = System.IO.Path.GetFileName(path)
                If name.StartsWith(CStr(miIdNum)) Then names.Add(name)
            Next
            names.Sort(StringComparer.OrdinalIgnoreCase)
            ReDim maListIdFiles(0 To names.Count)
            For index As Integer = 0 To names.Count - 1
                maListIdFiles(index + 1) = names(index)
                ItemList.Items.Add(System.IO.Path.GetFileNameWithoutExtension(names(index)))
            Next
        End If
        miListID = ItemList.Items.Count
        If ItemList.Items.Count > 0 Then ItemList.SelectedIndex = 0
        OkButton.Enabled = ItemList.Items.Count > 0
    End Sub

End Class
