''' <summary>The About window's handlers that its constructor attaches but no piece wrote.</summary>
Partial Public Class AboutFrm

    Private Sub AboutFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' The designer gives the buttons no text; each is captioned by its name.
        ContactButton.Text = "Contact"
        CheckUpdateButton.Text = "Check for Updates"
        WebsiteButton.Text = "Website"
        ChangelogButton.Text = "Changelog"
        ManualButton.Text = "Manual"
        UpdateButton.Text = "Update"
        PurchaseButton.Text = "Purchase"
        CloseButton.Text = "Close"
        RefreshInfo()
        loaded = True
    End Sub

    ''' <summary>
    ''' Fills the details from the program's own assembly: product, version, company, copyright and
    ''' description, and the date the program file was written.
    ''' </summary>
    Private Sub RefreshInfo()
        With My.Application.Info
            ProductLabel.Text = .ProductName
            VersionLabel.Text = .Version.ToString()
            CompanyLabel.Text = .CompanyName
            CopyrightLabel.Text = .Copyright
            DescriptionTextBox.Text = .Description
        End With
        Try
            DateLabel.Text = System.IO.File.GetLastWriteTime(Application.ExecutablePath).ToShortDateString()
        Catch ex As Exception
            DateLabel.Text = ""
        End Try
    End Sub

    ''' <summary>The change log is the manual's topic next to the one ManualButton opens.</summary>
    Private Sub ChangelogButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        MenuActions.OpenTopic(NumericConstants.ConstantHashValue(8))
    End Sub

End Class
