''' <summary>The citation window's Load handler, which its constructor attaches.</summary>
Partial Public Class CitationFrm

    ''' <summary>
    ''' Fills the citation from the program's own assembly: company, year of the version, product
    ''' and version. The box is read-only and selected, ready to be copied.
    ''' </summary>
    Private Sub CitationFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        Dim year As Integer
        Try
            year = System.IO.File.GetLastWriteTime(Application.ExecutablePath).Year
        Catch ex As Exception
            year = Date.Today.Year
        End Try
        With My.Application.Info
            CitationBox.Text = .CompanyName & " (" & year & "). " & .ProductName & " " & .Version.ToString() & "."
        End With
        CitationBox.ReadOnly = True
        CitationBox.SelectAll()
        formFlag = True
    End Sub

End Class
