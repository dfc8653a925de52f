''' <summary>
''' Holds a three-way choice from a closing prompt: each button stores its own NumericConstants
''' value in _result and closes the form.
''' </summary>
Public Class ExitWindowFrm

    Private _flag As Boolean
    ''' <summary>
    ''' _result is Friend so that code in the same assembly can read the choice after the form
    ''' closes.
    ''' </summary>
    Friend _result As Integer

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf ExitWindowFrm_Load
        AddHandler DontAskCheckBox.CheckedChanged, AddressOf DontAskCheckBox_CheckedChanged
    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        _result = NumericConstants.IntValue(0)
        Close()
    End Sub

    Private Sub NoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoButton.Click
        _result = NumericConstants.IntValue(1)
        Close()
    End Sub

    Private Sub ConfirmButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfirmButton.Click
        _result = NumericConstants.IntValue(2)
        Close()
    End Sub

End Class
