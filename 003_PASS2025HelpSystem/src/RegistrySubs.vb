''' <summary>
''' GetRegString opens a registry key picked by KType and returns the item's trimmed value, or
''' Default when the item is absent: 0 and 2 read GloRegistryPath\Section under the current user, 1
''' and 3 read it under the local machine, 4 and 5 read the Explorer Shell Folders key under the
''' local machine and current user, and Section is ignored there. Any other KType, or a key that
''' cannot be opened, gives "". GetIniString and WriteIniString work through the INI helpers on
''' GloOptionsIniFile or GloWindowIniFile, so InitializeApp must set these paths and GloRegistryPath
''' first. A zero-length read comes back as "".
''' </summary>
Module RegistrySubs

    Public Function GetRegString(ByRef KType As Integer, ByRef Section As String, ByRef ItemName As String, ByRef [Default] As String) As String
        Dim KeyPath As String
        Dim RegKey As Microsoft.Win32.RegistryKey = Nothing

        Select Case KType
            Case 0, 2
                KeyPath = GloRegistryPath & "\" & Section & "\"
                RegKey = My.Computer.Registry.CurrentUser.OpenSubKey(KeyPath)
            Case 1, 3
                KeyPath = GloRegistryPath & "\" & Section & "\"
                RegKey = My.Computer.Registry.LocalMachine.OpenSubKey(KeyPath)
            Case 4
                KeyPath = "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders\"
                RegKey = My.Computer.Registry.LocalMachine.OpenSubKey(KeyPath)
            Case 5
                KeyPath = "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders\"
                RegKey = My.Computer.Registry.CurrentUser.OpenSubKey(KeyPath)
        End Select

        If RegKey IsNot Nothing Then
            Using RegKey
                Return Trim(CStr(RegKey.GetValue(ItemName, [Default])))
            End Using
        Else
            Return ""
        End If
    End Function

    Public Function GetIniString(FileType As IniFileType, ByRef Section As String, ByRef ItemName As String, ByRef [Default] As String, Optional ValueLength As Integer = 500) As String
        Dim Length As Integer
        Dim FileName As String = ""
        Dim Value As String = Space(ValueLength)

        Select Case FileType
            Case IniFileType.Options
                FileName = GloOptionsIniFile
            Case IniFileType.Window
                FileName = GloWindowIniFile
        End Select

        Length = GetPrivateProfileString(Section, ItemName, [Default], Value, ValueLength - 1, FileName)
        If Length = 0 Then Value = [Default]
        Value = Left(Value, Length)
        Return Value
    End Function

    Public Sub WriteIniString(FileType As IniFileType, Section As String, ItemName As String, Value As String)
        Dim FileName As String = GloWindowIniFile
        If FileType = IniFileType.Options Then FileName = GloOptionsIniFile
        Dim Result As Integer = WritePrivateProfileString(Section, ItemName, Value, FileName)
    End Sub

End Module
