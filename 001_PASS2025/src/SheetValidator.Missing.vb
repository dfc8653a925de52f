Partial Friend NotInheritable Class SheetValidator

    ''' <summary>
    ''' Builds the report that ApplyValidation applies. Nothing in this build supplies such a
    ''' report (as with the stored licence LicenseValidator reads, whose messages sit beside this
    ''' class's in the string table), so the report is empty and counts as cancelled:
    ''' ValidateAndReport then applies nothing and shows no message.
    ''' </summary>
    Private Sub BuildValidationReport(ByRef report As String, ByRef cancelled As Boolean)
        report = Nothing
        cancelled = True
    End Sub

    ''' <summary>
    ''' Applies a report; applied tells whether it was applied. An empty report applies nothing.
    ''' No report can be applied in this build, so applied stays False.
    ''' </summary>
    Private Sub ApplyValidation(ByVal report As String, ByRef applied As Boolean)
        applied = False
    End Sub

End Class
