Partial Class SigmaFrm

    ''' <summary>
    ''' The group of input boxes last edited (the number each text-changed handler passes).
    ''' </summary>
    Friend LastChangedGroup As Integer

    ''' <summary>
    ''' The text boxes of one input group, as the text-changed handlers group them.
    ''' </summary>
    Private Function GroupBoxes(ByVal group As Integer) As TextBox()
        Select Case group
            Case 1 : Return New TextBox() {TxtSigma, TxtSigmaUL}
            Case 12 : Return New TextBox() {TxtProportion1, TxtProportionUL1, TxtProportion, TxtProportionUL}
            Case 7 : Return New TextBox() {TxtProportion2, TxtProportionUL2}
            Case 15 : Return New TextBox() {TxtCorrelation1, TxtCorrelationUL1, TxtCorrelation}
            Case 8 : Return New TextBox() {TxtSensit, TxtSensitUL, TxtSensit2}
            Case 6 : Return New TextBox() {ThirdTextBox, FourthTextBox}
        End Select
        Return New TextBox() {}
    End Function

    ''' <summary>
    ''' An input of the group changed: entries that are not numbers are shown in red, and the
    ''' procedure windows that use these values are brought up to date.
    ''' </summary>
    Private Sub UpComResultsValues(ByVal group As Integer)
        LastChangedGroup = group
        Dim allValid As Boolean = True
        For Each box As TextBox In GroupBoxes(group)
            If box Is Nothing Then Continue For
            Dim text As String = box.Text.Trim()
            Dim valid As Boolean = text.Length = 0 OrElse IsNumeric(text)
            box.ForeColor = If(valid, SystemColors.WindowText, Color.Red)
            allValid = allValid AndAlso valid
        Next
        If group = 6 Then ShowStandardDeviationLimits(allValid)
        If allValid Then FormReferenceHelper.ComResultsPrepare()
    End Sub

    ''' <summary>
    ''' Ready for edits once loaded: the text handlers and the splitter act only while _isDirty is
    ''' set, and the splitter may not be dragged wider than it opens.
    ''' </summary>
    Private Sub SigmaFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WireSpreadEvents()
        _pageIndex = MainSplitter.SplitterDistance
        _maxSplitterDistance = MainSplitter.SplitterDistance
        _isDirty = True
        _isReady = True
    End Sub

    ''' <summary>
    ''' The plausible range of the standard deviation: from a sample standard deviation s (upper
    ''' box) of a sample of n (lower box), the two-sided 95% limits s * Sqrt((n - 1) / q), q the
    ''' upper and lower 2.5% points of chi-square with n - 1 degrees of freedom; the lower limit
    ''' goes to the upper result box. Entries that give no range leave the results empty.
    ''' </summary>
    Private Sub ShowStandardDeviationLimits(ByVal valid As Boolean)
        SecondTextBox.Text = ""
        FirstTextBox.Text = ""
        If Not valid OrElse Not IsNumeric(FourthTextBox.Text) OrElse Not IsNumeric(ThirdTextBox.Text) Then Exit Sub
        Dim s As Double = CDbl(FourthTextBox.Text)
        Dim df As Double = CDbl(ThirdTextBox.Text) - 1.0
        If s <= 0.0 OrElse df < 1.0 Then Exit Sub
        ' decided: the 95% level; the tab has no box for another.
        Dim alpha As Double = 0.05
        SecondTextBox.Text = Format(s * Math.Sqrt(df / ApproximationMath.ChiSquareInverseCdf(1.0 - alpha / 2.0, df)), GlobalState.NumberFormats(6))
        FirstTextBox.Text = Format(s * Math.Sqrt(df / ApproximationMath.ChiSquareInverseCdf(alpha / 2.0, df)), GlobalState.NumberFormats(6))
    End Sub

End Class
