Partial Module Main

    ''' <summary>
    ''' Managed stand-in for kernel32 GetPrivateProfileStringW (not present off Windows), with its
    ''' results: section and key match without regard to case, a missing key gives lpDefault, and the
    ''' return value is the count of characters placed in lpReturnedString (at most nSize - 1).
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim Value As String = RTrim(lpDefault)
        Dim Section As String = ""
        For Each Line As String In ReadIniLines(lpFileName)
            Line = Trim(Line)
            If Line.StartsWith("[") AndAlso InStr(Line, "]") > 0 Then
                Section = Trim(Mid(Line, 2, InStr(Line, "]") - 2))
            ElseIf StrComp(Section, lpApplicationName, CompareMethod.Text) = 0 AndAlso InStr(Line, "=") > 1 AndAlso StrComp(Trim(Left(Line, InStr(Line, "=") - 1)), lpKeyName, CompareMethod.Text) = 0 Then
                Value = Trim(Mid(Line, InStr(Line, "=") + 1))
                If Len(Value) > 1 AndAlso Left(Value, 1) = DoubleQuote AndAlso Right(Value, 1) = DoubleQuote Then Value = Mid(Value, 2, Len(Value) - 2)
                Exit For
            End If
        Next
        If nSize < 1 Then Return 0
        If Len(Value) > nSize - 1 Then Value = Left(Value, nSize - 1)
        lpReturnedString = Value
        Return Len(Value)
    End Function

    Private Function ReadIniLines(FileName As String) As String()
        If Not System.IO.File.Exists(FileName) Then Return New String() {}
        Return System.IO.File.ReadAllLines(FileName, System.Text.Encoding.Default)
    End Function

    Public Declare Function ShellExecute _
          Lib "Shell32.dll" Alias "ShellExecuteA" _
                           (ByVal hwnd As Integer,
                            ByVal lpOperation As String,
                            ByVal lpFile As String,
                            ByVal lpParameters As String,
                            ByVal lpDirectory As String,
                            ByVal nShowCmd As Integer _
                            ) As Integer

    ''' <summary>
    ''' Managed stand-in for kernel32 WritePrivateProfileStringW: replaces the key's line, or adds it
    ''' at the end of its section, or adds the section at the end of the file. Returns 0 when the
    ''' file cannot be written (for instance when its folder does not exist), else non-zero.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim Lines As New List(Of String)(ReadIniLines(lpFileName))
        Dim Entry As String = lpKeyName & "=" & lpString
        Dim InSection As Boolean = False
        Dim SectionEnd As Integer = -1
        Dim i As Integer
        For i = 0 To Lines.Count - 1
            Dim Line As String = Trim(Lines(i))
            If Line.StartsWith("[") AndAlso InStr(Line, "]") > 0 Then
                If InSection Then Exit For
                InSection = StrComp(Trim(Mid(Line, 2, InStr(Line, "]") - 2)), lpApplicationName, CompareMethod.Text) = 0
                If InSection Then SectionEnd = i + 1
            ElseIf InSection AndAlso InStr(Line, "=") > 1 AndAlso StrComp(Trim(Left(Line, InStr(Line, "=") - 1)), lpKeyName, CompareMethod.Text) = 0 Then
                Lines(i) = Entry
                SectionEnd = -2
                Exit For
            ElseIf InSection AndAlso Line <> "" Then
                SectionEnd = i + 1
            End If
        Next i
        If SectionEnd = -1 Then
            Lines.Add("[" & lpApplicationName & "]")
            Lines.Add(Entry)
        ElseIf SectionEnd >= 0 Then
            Lines.Insert(SectionEnd, Entry)
        End If
        Try
            System.IO.File.WriteAllLines(lpFileName, Lines, System.Text.Encoding.Default)
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Sub InitializeApp()

        Try
            Cursor.Current = Cursors.WaitCursor

            GloNumPDF = 1000
            GloHelpPath = My.Application.Info.DirectoryPath
            GloIndexPath = GloHelpPath & "\HelpIndex"
            GloPDFPath = GloHelpPath & "\PDF"
            GloRegistryPath = "Software\RENLEVO\PASS 2025"
            GloRegistryKey = "AppDataFolder"
            ' KType 0 reads HKEY_CURRENT_USER; a missing key gives "", making the settings path
            ' "\Settings".
            GloMyAppDataPath = GetRegString(0, "Folders", GloRegistryKey, "")

            ' Strip one trailing separator so appending "\Settings" does not double it; only one
            ' character is removed.
            If Right(GloMyAppDataPath, 1) = "\" Or Right(GloMyAppDataPath, 1) = "/" Then
                GloMyAppDataPath = Left(GloMyAppDataPath, Len(GloMyAppDataPath) - 1)
            End If

            GloSettingsPath = GloMyAppDataPath & "\Settings"
            GloWindowIniFile = GloSettingsPath & "\PASS2025Windows.ini"
            GloOptionsIniFile = GloSettingsPath & "\PASS2025Options.ini"
            SetAppScaling()

            'see if started by RENLEVO
            GloMessage = Command()
            ' Any command-line text, not only a bookmark, marks the program as started from
            ' RENLEVO.
            If GloMessage = "" Then
                GloMessage = ""
            Else
                GloStartedFromRENLEVO = True
            End If

            InvisibleFrm.Visible = False
            ' Both forms are placed off-screen so they are not seen while loading.
            InvisibleFrm.Left = 5000
            InvisibleFrm.Top = 5000
            Application.DoEvents()
            InvisibleFrm.Show() 'not needed just for loading
            HelpDisplayFrm.Left = -5000
            HelpDisplayFrm.Top = -5000
            BringFormToFront(HelpDisplayFrm)

        Catch ex As Exception
            ' Any exception during startup goes to AcroError.
            HelpDisplayFrm.AcroError()
        End Try
    End Sub

End Module
