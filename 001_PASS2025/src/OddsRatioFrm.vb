''' <summary>
''' Proportions - 2 Sample, the Tools window FormNavigator.OpenPanelForm shows under id
''' ConstantHashValue(28): two proportions P1 and P2 converted to the difference P2 - P1, the ratio
''' P2 / P1, the odds ratio [P2 / (1 - P2)] / [P1 / (1 - P1)] and its log, both from the program's
''' conversion (PowerCalculator2.ConvertOddsRatio); an odds ratio typed for P1 gives P2 through the
''' same routine's other direction. An entry that is not a proportion strictly between 0 and 1, or
''' an odds ratio that is not positive, is shown in red and leaves the results empty.
''' </summary>
Public Class OddsRatioFrm

    Private _updating As Boolean

    Public Sub New()
        InitializeComponent()
        StartPosition = FormStartPosition.Manual
    End Sub

    Private Sub OddsRatioFrm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The id OpenPanelForm opens this window under counts open no more.
        GlobalState.ProcedureStates(ConstantTable2.ConstantHashValue(28)).Opened = 0
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    Private Sub Proportion_TextChanged(sender As Object, e As EventArgs) Handles P1TextBox.TextChanged, P2TextBox.TextChanged
        If _updating Then Exit Sub
        ShowResults(False)
    End Sub

    Private Sub OddsRatio_TextChanged(sender As Object, e As EventArgs) Handles OddsRatioBox.TextChanged
        If _updating Then Exit Sub
        ShowResults(True)
    End Sub

    ''' <summary>
    ''' From P1 and P2 (fromOddsRatio False) or from P1 and the odds ratio (True, P2 is then
    ''' written): the difference, the ratio, and the odds ratio and its log from ConvertOddsRatio.
    ''' </summary>
    Private Sub ShowResults(ByVal fromOddsRatio As Boolean)
        _updating = True
        DifferenceBox.Text = ""
        RatioBox.Text = ""
        LogOddsRatioBox.Text = ""
        If fromOddsRatio Then P2TextBox.Text = "" Else OddsRatioBox.Text = ""
        Dim p1 As Double, p2 As Double, oddsRatio As Double, logOddsRatio As Double
        Dim ok As Boolean = ReadProportion(P1TextBox, p1)
        If fromOddsRatio Then
            Dim text As String = OddsRatioBox.Text.Trim()
            Dim orOk As Boolean = IsNumeric(text) AndAlso CDbl(text) > 0.0
            OddsRatioBox.ForeColor = If(orOk OrElse text.Length = 0, SystemColors.WindowText, Color.Red)
            If orOk Then oddsRatio = CDbl(text)
            ok = ok AndAlso orOk
        Else
            ok = ReadProportion(P2TextBox, p2) AndAlso ok
        End If
        If ok Then
            PowerCalculator2.ConvertOddsRatio(p1, p2, oddsRatio, logOddsRatio, If(fromOddsRatio, 1, 0))
            If fromOddsRatio Then P2TextBox.Text = Format(p2, GlobalState.NumberFormats(6)) Else OddsRatioBox.Text = Format(oddsRatio, GlobalState.NumberFormats(6))
            DifferenceBox.Text = Format(p2 - p1, GlobalState.NumberFormats(6))
            RatioBox.Text = Format(p2 / p1, GlobalState.NumberFormats(6))
            LogOddsRatioBox.Text = Format(logOddsRatio, GlobalState.NumberFormats(6))
        End If
        _updating = False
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
