''' <summary>
''' Dialog whose buttons hand work to shared helpers: update checks and updates go through
''' FormRegistry.AppState services, and the website, manual, contact and purchase buttons open
''' external targets or topics. ShowModal blocks until the dialog closes, then disposes it.
''' </summary>
Public Class AboutFrm

    Private loaded As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf AboutFrm_Load
        AddHandler ChangelogButton.Click, AddressOf ChangelogButton_Click
    End Sub

    Private Sub CheckUpdateButton_Click(sender As Object, e As EventArgs) Handles CheckUpdateButton.Click
        FormRegistry.AppState.LicenseService.CheckForUpdates()
        ' Runs only after CheckForUpdates returns, so whatever RefreshInfo shows reflects the
        ' finished check.
        RefreshInfo()
    End Sub

    Private Sub UpdateButton_Click(sender As Object, e As EventArgs) Handles UpdateButton.Click
        FormRegistry.AppState.UpdateService.StartUpdate()
    End Sub

    Private Sub WebsiteButton_Click(sender As Object, e As EventArgs) Handles WebsiteButton.Click
        WindowNative.StartProcess(StringTable.GetString(3433701), "")
    End Sub

    Private Sub ManualButton_Click(sender As Object, e As EventArgs) Handles ManualButton.Click
        MenuActions.OpenTopic(NumericConstants.ConstantHashValue(8))
    End Sub

    Private Sub ContactButton_Click(sender As Object, e As EventArgs) Handles ContactButton.Click
        MenuActions.OpenTopic(NumericConstants.ConstantHashValue(1))
    End Sub

    Private Sub PurchaseButton_Click(sender As Object, e As EventArgs) Handles PurchaseButton.Click
        MenuActions.OpenTopic(NumericConstants.ConstantHashValue(12))
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    Friend Sub ShowModal()
        ShowDialog()
        ' A form shown with ShowDialog is hidden rather than disposed when closed, so it is
        ' released here; the instance cannot be shown again afterwards.
        MyBase.Dispose()
    End Sub
End Class
