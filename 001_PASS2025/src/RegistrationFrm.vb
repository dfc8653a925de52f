' Runs the registration dialog: ShowActivation loads the shared option set from GlobalState into
' PlServer, shows this form modally, then disposes it. DoActivation opens an ActivateLicenseFrm
' placed relative to this form and, once it closes, keeps its _licenseClient as PlServer.
Imports GALVITRO2

Public Class RegistrationFrm
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler Load, AddressOf RegistrationFrm_Load
        AddHandler Shown, AddressOf RegistrationFrm_Shown
        AddHandler FormClosed, AddressOf RegistrationFrm_FormClosed
        AddHandler FormClosing, AddressOf RegistrationFrm_FormClosing
        AddHandler ActionButton.Click, AddressOf ActionButton_Click
        AddHandler LicenseKeyBox2.TextChanged, AddressOf LicenseKeyBox2_TextChanged
        AddHandler SupportLinkLabel.LinkClicked, AddressOf SupportLinkLabel_LinkClicked
        ' Cancel, Activate and ActionButton share one Click handler, so only the sender tells
        ' which button was pressed.
        AddHandler CancelButton.Click, AddressOf ActionButton_Click
        AddHandler ActivateButton.Click, AddressOf ActionButton_Click
    End Sub

#End Region
    Private Sub RichTextBox_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles TermsTextBox.LinkClicked
        Process.Start(e.LinkText)
    End Sub

    Friend Sub ShowActivation()
        PlServer = GlobalState.PlServer

        Me.ShowDialog()

        ' ShowDialog does not dispose a modal form when it closes, so the form is released here
        ' after the dialog returns.
        MyBase.Dispose()
    End Sub
    Dim IsClosing As Boolean
    Dim IsActivating As Boolean
    Dim Activating As Boolean
    Dim PlServer As ReportModels.OptionSet
    Public Sub DoActivation(Activating As Boolean)
        Dim p As ActivateLicenseFrm = New ActivateLicenseFrm(Activating, PlServer)
        Dim Position As Integer

        Position = NumericConstants.ConstantHashValue(1)
        WindowHelpers.PositionFormRelativeTo(Position, Me, p)

        p.ShowDialog()

        ' This is read before Dispose, so the activation dialog's option set replaces the one
        ' passed into it.
        PlServer = p._licenseClient
        p.Dispose()
    End Sub

    Private Sub SecondaryButton2_Click(sender As Object, e As EventArgs) Handles SecondaryButton2.Click
        MenuActions.RunCommand(NumericConstants.ConstantHashValue(12))
    End Sub

End Class
