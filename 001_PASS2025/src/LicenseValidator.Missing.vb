Partial Friend NotInheritable Class LicenseValidator

    ''' <summary>
    ''' Reads the stored licence. No licence store can be reached from this build, so there is
    ''' never a key and the program is never reported as licensed.
    ''' </summary>
    Private Sub LoadLicense(ByRef licenseKey As String, ByRef isLicensed As Boolean)
        licenseKey = Nothing
        isLicensed = False
    End Sub

    ''' <summary>
    ''' Verifies a licence key. No key can be verified in this build, so every key is refused and
    ''' Validate shows its rejection message.
    ''' </summary>
    Private Sub VerifyLicense(ByVal licenseKey As String, ByRef isValid As Boolean)
        isValid = False
    End Sub

End Class
