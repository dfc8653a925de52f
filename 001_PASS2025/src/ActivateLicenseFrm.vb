Imports GALVITRO2

Public Class ActivateLicenseFrm


    Private WasLicenseUpgraded As Boolean

    Private IsWorking As Boolean

    Private ActivationFinished As Boolean

    Friend _licenseClient As ReportModels.OptionSet

    Dim Bkgrnd As System.ComponentModel.BackgroundWorker


    Friend Sub New(ByVal LicenseUpgraded As Boolean, ByRef License As ReportModels.OptionSet)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        WasLicenseUpgraded = LicenseUpgraded

        ' Save this link for easier and more consistent use
        _licenseClient = License

        ' Load is wired here, after InitializeComponent, so every form built by this constructor
        ' runs the handler when first shown.
        AddHandler Load, AddressOf ActivateLicenseFrm_Load

    End Sub


End Class
