Partial Module Main

    ''' <summary>
    ''' The W variants pass Unicode strings; a ByVal String in a Declare has the API's writes copied
    ''' back.
    ''' </summary>
    Public Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer


    Public Declare Function ShellExecute _
          Lib "Shell32.dll" Alias "ShellExecuteA" _
                           (ByVal hwnd As Integer,
                            ByVal lpOperation As String,
                            ByVal lpFile As String,
                            ByVal lpParameters As String,
                            ByVal lpDirectory As String,
                            ByVal nShowCmd As Integer _
                            ) As Integer

    Public Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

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
