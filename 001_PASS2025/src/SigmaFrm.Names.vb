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
        If allValid Then FormReferenceHelper.ComResultsPrepare()
    End Sub

End Class
