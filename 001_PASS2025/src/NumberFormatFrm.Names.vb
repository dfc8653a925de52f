Partial Class NumberFormatFrm

    ''' <summary>
    ''' The check boxes of the number tab switch the options of the format being edited.
    ''' </summary>
    Private Sub FormatCheck_CheckedChanged(sender As Object, e As EventArgs)
        If InitializingFlag Then Exit Sub
        With _numberFormat
            If sender Is AutoDecimalsCheck Then .DecimalsAuto = AutoDecimalsCheck.Checked
            If sender Is ThousandsCheck Then .UseThousandsSep = ThousandsCheck.Checked
            If sender Is ParenthesesCheck Then .NegParenth = ParenthesesCheck.Checked
        End With
        DecimalsSpin.Enabled = Not _numberFormat.DecimalsAuto
        _isDirty = True
        RefreshPreview(0)
    End Sub

    ''' <summary>
    ''' Radio choices (currency symbol or code, sign, 12 or 24 hours) redraw the preview of the
    ''' tab they stand on.
    ''' </summary>
    Private Sub FormatOption_CheckedChanged(sender As Object, e As EventArgs)
        If InitializingFlag Then Exit Sub
        Dim radio As RadioButton = TryCast(sender, RadioButton)
        ' Each change raises the event on the radio that is cleared as well; only the new choice counts.
        If radio IsNot Nothing AndAlso Not radio.Checked Then Exit Sub
        If sender Is CodeRadio Then _numberFormat.CurrencySymAfter = True
        If sender Is CurrencyRadio Then _numberFormat.CurrencySymAfter = False
        _isDirty = True
        If sender Is Hour12Radio OrElse sender Is Hour24Radio Then
            RefreshPreview(1)
        Else
            RefreshPreview(0)
        End If
    End Sub

    Private Sub CategoryList_SelectedIndexChanged(sender As Object, e As EventArgs)
        If InitializingFlag Then Exit Sub
        If CategoryList.SelectedIndex < 0 Then Exit Sub
        _numberFormat.NumFormatCategory = CategoryList.SelectedIndex
        _isDirty = True
        RefreshPreview(0)
    End Sub

    ''' <summary>
    ''' The date categories list: the first row is the custom format, then year, month, day and
    ''' numeric; the year, month and day rows are categories 0, 1 and 2 of the time list.
    ''' </summary>
    Private Sub TimeFormatList_SelectedIndexChanged(sender As Object, e As EventArgs)
        If InitializingFlag Then Exit Sub
        If TimeFormatList.SelectedIndex < 0 Then Exit Sub
        If DateListSelectionIndices Is Nothing OrElse DateListSelectionIndices.Length < TimeFormatList.Items.Count Then
            ReDim Preserve DateListSelectionIndices(Math.Max(TimeFormatList.Items.Count, 5) - 1)
        End If
        _numberFormat.DateFormatCategory = Math.Max(TimeFormatList.SelectedIndex - 1, 0)
        CustomDateFormatBox.Enabled = (TimeFormatList.SelectedIndex = 0)
        _isDirty = True
        RefreshPreview(1)
    End Sub

    ''' <summary>
    ''' Apply: the format goes to the plot and the dialog closes with OK.
    ''' </summary>
    Private Sub ApplyButton_Click(sender As Object, e As EventArgs)
        _isDirty = True
        RefreshPreview(If(FormatTabs.SelectedTab Is DateTab, 1, 0))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the ready-made custom formats: the list of presets is shown and takes the focus.
    ''' </summary>
    Private Sub BrowseButton_Click(sender As Object, e As EventArgs)
        If FormatTabs.SelectedTab Is DateTab Then
            DateFormatList.Visible = True
            DateFormatList.Focus()
        Else
            CategoryList.SelectedIndex = 0
            PresetList.Visible = True
            PresetList.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the current date format on a fixed sample date, as ShowNumFormat does for numbers.
    ''' A format the Format function refuses leaves the labels as they were.
    ''' </summary>
    Private Sub ShowDateFormat()
        Dim sample As New Date(2000, 12, 31, 13, 45, 30)
        Dim fmt As String
        With _numberFormat
            fmt = .OutDateFormatString
            If String.IsNullOrEmpty(fmt) Then fmt = If(TimeFormatList.SelectedIndex = 0, .CustomDateFormatString, .DateFormatString)
        End With
        If String.IsNullOrEmpty(fmt) Then Exit Sub
        Try
            DateFormatLabel.Text = fmt
            PreviewDateLabel.Text = Format(sample, fmt)
            PreviewTimeLabel.Text = Format(sample, If(Hour24Radio.Checked, "HH:mm", "hh:mm tt"))
        Catch ex As Exception
        End Try
    End Sub

End Class
