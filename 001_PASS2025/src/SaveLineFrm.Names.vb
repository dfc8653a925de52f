Partial Class SaveLineFrm

    Private Sub SaveLineFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' The selection starts at the same lower bound that the confirm guard checks, so
        ' confirming without picking a slot stores into that first slot.
        _selectedIndex = NumericConstants.ConstantHashValue(1)
        BuildSampleArray()
    End Sub

    ''' <summary>
    ''' Stores the line being edited in the selected sample slot and closes.
    ''' </summary>
    Private Sub ConfirmButton_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' An index below that bound means no slot is chosen, so nothing is stored and the dialog
        ' stays open.
        If _selectedIndex < NumericConstants.ConstantHashValue(1) Then Exit Sub

        GlobalState.LineSettings.LinesSample(_selectedIndex) = _lineFormat
        PaintLine(NumericConstants.ConstantHashValue(2), _linePictures(_selectedIndex), GlobalState.LineSettings.LinesSample(_selectedIndex))

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

End Class
