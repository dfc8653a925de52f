Public Class InputBoxFrm

#Region " Declarations "

    Private InputAccepted As Boolean

#End Region 'Declarations

#Region " Constructors and destructors "

    ''' <summary>
    ''' Private, so the dialog can only be created through ShowInputBox.
    ''' </summary>
    Private Sub New(ByVal inputCaption As String)
        MyBase.New()

        InitializeComponent()

        Me.Text = inputCaption
    End Sub 'New

#End Region 'Constructors and destructors


    ''' <summary>
    ''' Returns True only on OK. On any other result, Input is left unchanged, so callers should
    ''' preset it.
    ''' </summary>
    Public Shared Function ShowInputBox(ByVal Caption As String, ByRef Input As String) As Boolean

        ' Create a modal dialog instance
        Dim form As New InputBoxFrm(Caption)

        ' Display dialog
        Dim result As DialogResult = form.ShowDialog

        ' Return input to the caller through a 'byref' method argument
        If result = DialogResult.OK Then Input = form.TextBoxN.Text
        form.Dispose()

        ' Return result of dialog
        Return (result = DialogResult.OK)

    End Function

#Region " Event Handlers "

    Private Sub ButtonOKClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub 'ButtonOKClick

    Private Sub ButtonCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton2.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub 'ButtonCancelClick

    Private Sub TextBoxNC_TextChanged(sender As Object, e As EventArgs) Handles TextBoxN.TextChanged

        ' Empty text disables OkButton, so OK needs at least one character.
        OkButton.Enabled = TextBoxN.Text.Length > 0
    End Sub

#End Region 'Event Handlers

End Class 'InputBoxFrm
