''' <summary>
''' Reads one string value from the Windows registry. appseq picks the hive and the path: 0 to 3 use
''' GlobalState.RegistryBaseKey with key wrapped in a separator, while 4 and 5 use one fixed path.
''' Any other appseq opens nothing and returns an empty string.
''' </summary>
Module RegistryReader
    Public Function ReadRegistryValue _
        (ByRef appseq As Integer, _
         ByRef key As String, _
         ByRef subKey As String, _
         ByRef def As String) As String
        Dim fld As String
        Dim hkey As String
        Dim regKey As Microsoft.Win32.RegistryKey = Nothing

        Select Case appseq
            Case 0, 2 '// cur_usr
                ' The same StringTable separator goes on both sides of key.
                hkey = GlobalState.RegistryBaseKey + StringTable.GetString(2999326) + key + StringTable.GetString(2999326)
                regKey = FormRegistry.SystemAccess.Registry.CurrentUser.OpenSubKey(hkey)
            Case 1, 3 '// local_mc
                hkey = GlobalState.RegistryBaseKey + StringTable.GetString(2999326) + key + StringTable.GetString(2999326)
                regKey = FormRegistry.SystemAccess.Registry.LocalMachine.OpenSubKey(hkey)
            Case 4 '// local_mc
                hkey = StringTable.GetString(2999305)
                regKey = FormRegistry.SystemAccess.Registry.LocalMachine.OpenSubKey(hkey)
            Case 5 '// cur_usr
                hkey = StringTable.GetString(2999305)
                regKey = FormRegistry.SystemAccess.Registry.CurrentUser.OpenSubKey(hkey)
        End Select

        '// check if registry key opened successfully
        If Not (regKey Is Nothing) Then
            Try
                ' GetValue returns def when subKey is missing. The result is converted to a string
                ' and trimmed either way.
                fld = Trim(CStr(regKey.GetValue(subKey, def)))
            Finally
                regKey.Close()
            End Try
        Else
            fld = ""
        End If

        Return (fld)
    End Function

End Module
