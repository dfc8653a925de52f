' Validate fetches a key and flag through LoadLicense, and only when that flag is false passes the
' key to VerifyLicense and reports the outcome in a message box.
Partial Friend NotInheritable Class LicenseValidator

    Private m_form As PASS_2025.SpreadsheetFrm
    Private m_constantValue As Integer

    Public Sub New(ByRef form As PASS_2025.SpreadsheetFrm)

        m_constantValue = ConstantTable2.ConstantHashValue(1)
        m_form = form

    End Sub

    Friend Sub Validate()

        Dim licenseKey As String = Nothing
        Dim isLicensed As Boolean

        LoadLicense(licenseKey, isLicensed)

        Dim isValid As Boolean

        ' When LoadLicense reports the flag as true, verification is skipped and no message is
        ' shown.
        If isLicensed = False Then

            VerifyLicense(licenseKey, isValid)

            If isValid = False Then

                LegacyMessageBox.ShowVisualBasicMessage(StringTable.GetString(2589058), CType(ConstantTable2.ConstantHashValue(0), MsgBoxStyle), StringTable.GetString(2589229))

                ' Leaving here keeps the failure message from being followed by the success
                ' message below.
                Exit Sub

            End If

            LegacyMessageBox.ShowVisualBasicMessage(StringTable.GetString(2589195), CType(ConstantTable2.ConstantHashValue(0), MsgBoxStyle), Nothing)

        End If

    End Sub

End Class
