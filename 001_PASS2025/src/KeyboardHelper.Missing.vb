Partial Module KeyboardHelper

    ''' <summary>Releases one entry of a string list before the list is discarded.</summary>
    Private Sub ReleaseEntry(ByRef entry As String)
        entry = Nothing
    End Sub

End Module
