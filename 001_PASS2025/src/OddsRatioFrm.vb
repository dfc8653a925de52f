''' <summary>
''' Proportions - 2 Sample, the Tools window FormNavigator.OpenPanelForm shows under id
''' ConstantHashValue(28): two proportions P1 and P2 converted to the difference P2 - P1, the ratio
''' P2 / P1 and the odds ratio [P2 / (1 - P2)] / [P1 / (1 - P1)]. An entry that is not a proportion
''' strictly between 0 and 1 is shown in red and leaves the results empty.
''' </summary>
Public Class OddsRatioFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents P1TextBox As New TextBox
    Friend WithEvents P2TextBox As New TextBox
    Friend DifferenceBox As New TextBox
    Friend RatioBox As New TextBox
    Friend OddsRatioBox As New TextBox
    Friend WithEvents CloseButton As New Button

    Public Sub New()
        Text = "Proportions - 2 Sample"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.Manual
        ClientSize = New Size(300, 190)
        Dim captions() As String = {"P1", "P2", "P2 - P1", "P2 / P1", "Odds Ratio"}
        Dim boxes() As TextBox = {P1TextBox, P2TextBox, DifferenceBox, RatioBox, OddsRatioBox}
        For i As Integer = 0 To boxes.Length - 1
            Controls.Add(New Label With {.Text = captions(i), .Location = New Point(12, 15 + 30 * i), .AutoSize = True})
            boxes(i).Location = New Point(120, 12 + 30 * i)
            boxes(i).Width = 160
            boxes(i).ReadOnly = i >= 2
            Controls.Add(boxes(i))
        Next
        CloseButton.Text = "Close"
        CloseButton.Location = New Point(205, 158)
        Controls.Add(CloseButton)
    End Sub

    Private Sub OddsRatioFrm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The id OpenPanelForm opens this window under counts open no more.
        GlobalState.ProcedureStates(ConstantTable2.ConstantHashValue(28)).Opened = 0
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    Private Sub Proportion_TextChanged(sender As Object, e As EventArgs) Handles P1TextBox.TextChanged, P2TextBox.TextChanged
        DifferenceBox.Text = ""
        RatioBox.Text = ""
        OddsRatioBox.Text = ""
        Dim p1 As Double, p2 As Double
        Dim ok1 As Boolean = ReadProportion(P1TextBox, p1)
        Dim ok2 As Boolean = ReadProportion(P2TextBox, p2)
        If Not (ok1 AndAlso ok2) Then Exit Sub
        DifferenceBox.Text = Format(p2 - p1, GlobalState.NumberFormats(6))
        RatioBox.Text = Format(p2 / p1, GlobalState.NumberFormats(6))
        OddsRatioBox.Text = Format(p2 / (1.0 - p2) / (p1 / (1.0 - p1)), GlobalState.NumberFormats(6))
    End Sub

    ''' <summary>True for a proportion strictly between 0 and 1; any other non-empty entry turns red.</summary>
    Private Function ReadProportion(ByVal box As TextBox, ByRef p As Double) As Boolean
        Dim text As String = box.Text.Trim()
        Dim ok As Boolean = IsNumeric(text) AndAlso CDbl(text) > 0.0 AndAlso CDbl(text) < 1.0
        box.ForeColor = If(ok OrElse text.Length = 0, SystemColors.WindowText, Color.Red)
        If ok Then p = CDbl(text)
        Return ok
    End Function

End Class
