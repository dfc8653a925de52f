Partial Module ExpiryStatus

    ''' <summary>
    ''' Checks a status code from GetStatusCode before RunProcedure acts on it. The codes that
    ''' RunProcedure knows stay as they are: 0 runs normally, 1 runs with the restricted ranges,
    ''' 2 refuses the run and 3 applies the update and closes. Any other value is taken as 2, so a
    ''' code outside these never lets a procedure run.
    ''' </summary>
    Public Sub ValidateStatusCode(ByRef code As Integer)
        Select Case code
            Case 0, 1, 2, 3
            Case Else
                code = 2
        End Select
    End Sub

End Module
