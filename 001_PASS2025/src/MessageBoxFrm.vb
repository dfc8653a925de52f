' A dialog form whose three click handlers turn the configured _buttons set into a DialogResult
' and then close the form. It also keeps the notes box's latest content height.
Imports System.Windows.Forms

Public Class MessageBoxFrm

    Friend _buttons As MessageBoxButtons
    Private TxtMainInstruction As String
    Private MessageBoxIcon As MessageBoxIcon
    Friend _defaultButton As MessageBoxDefaultButton
    Private AllButtons As Single

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the new content height from the event's rectangle as a Single each time the rich text
    ''' box reports a resize.
    ''' </summary>
    Private Sub RichTextBox_Notes_ContentsResized(sender As Object, e As ContentsResizedEventArgs) Handles RichTextBox_Notes.ContentsResized
        AllButtons = e.NewRectangle.Height
    End Sub
    ''' <summary>
    ''' Handles OkButton. It reports Yes when _buttons is YesNo or YesNoCancel, and OK for every
    ''' other button set.
    ''' </summary>
    Private Sub ButtonNCYes_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        Select Case _buttons
            Case MessageBoxButtons.YesNoCancel, MessageBoxButtons.YesNo
                DialogResult = Windows.Forms.DialogResult.Yes
            Case Else
                DialogResult = Windows.Forms.DialogResult.OK
        End Select
        ' DialogResult is set before Close, so a caller using ShowDialog receives the chosen
        ' value.
        Close()
    End Sub
    ''' <summary>
    ''' Handles YesButton. It reports No in the YesNo and YesNoCancel modes and OK otherwise, so in
    ''' those two modes it is the negative answer.
    ''' </summary>
    Private Sub ButtonNCNo_Click(sender As Object, e As EventArgs) Handles YesButton.Click
        Select Case _buttons
            Case MessageBoxButtons.YesNoCancel, MessageBoxButtons.YesNo
                DialogResult = Windows.Forms.DialogResult.No
            Case Else
                DialogResult = Windows.Forms.DialogResult.OK
        End Select
        Close()
    End Sub

    Private Sub ButtonNCCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
