Partial Module FileAndDialogHelper

    ''' <summary>
    ''' The program's temporary folder (GlobalState.TempPath, set at start-up) without its trailing
    ''' separator, so callers add "\" and the file name themselves.
    ''' </summary>
    Public ReadOnly Property SYSDIR_TEMP As String
        Get
            Dim p As String = If(GlobalState.TempPath, System.IO.Path.GetTempPath())
            Return p.TrimEnd("\"c, "/"c)
        End Get
    End Property

    ''' <summary>The length of the file in bytes; 0 when it does not exist or cannot be read.</summary>
    Public Function GetFileLength(ByVal filespec As String) As Long
        Try
            If String.IsNullOrEmpty(filespec) OrElse Not System.IO.File.Exists(filespec) Then Return 0
            Return New System.IO.FileInfo(filespec).Length
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>The name other modules use for GetFileLength.</summary>
    Public Function GetLength(ByVal filespec As String) As Long
        Return GetFileLength(filespec)
    End Function

    ''' <summary>
    ''' SplitPath's path clean-up: trims the name and makes every separator the system's one, so
    ''' the directory and file parts split the same way on every system. j receives the length of
    ''' the cleaned name.
    ''' </summary>
    Private NotInheritable Class PathHelper
        Public Shared Sub NormalizePath(ByRef j As Integer, ByRef pname As String)
            pname = If(pname, "").Trim().Replace("\"c, System.IO.Path.DirectorySeparatorChar).Replace("/"c, System.IO.Path.DirectorySeparatorChar)
            j = pname.Length
        End Sub
    End Class

    ''' <summary>True when the file exists.</summary>
    Public Function FileExists(ByVal filespec As String) As Boolean
        Return Not String.IsNullOrEmpty(filespec) AndAlso System.IO.File.Exists(filespec)
    End Function

    ''' <summary>The folder part of a file name (no trailing separator); "" when it has none.</summary>
    Public Function GetFolder(ByVal filespec As String) As String
        If String.IsNullOrEmpty(filespec) Then Return ""
        Dim cut As Integer = Math.Max(filespec.LastIndexOf("\"c), filespec.LastIndexOf("/"c))
        Return If(cut < 0, "", filespec.Substring(0, cut))
    End Function

    ''' <summary>The name other modules use for GetFolder.</summary>
    Public Function ExtractDirectory(ByVal filespec As String) As String
        Return GetFolder(filespec)
    End Function

    ''' <summary>The length of a text without its surrounding blanks; 0 for Nothing.</summary>
    Public Function StringLength(ByVal text As String) As Integer
        Return Len(Trim(text))
    End Function

End Module
