Partial Class SaveSymbolFrm

    ''' <summary>
    ''' Stores the symbol being edited in the selected slot and closes.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click

        If _selectedSlot < ConstantTable2.ConstantHashValue(1) Then Exit Sub

        GlobalState.PlotSettings.SymbolAnsiSJIS(_selectedSlot) = _previewSymbol
        GetSymbolPicture(ConstantTable2.ConstantHashValue(2), _symbolSlots(_selectedSlot), GlobalState.PlotSettings.SymbolAnsiSJIS(_selectedSlot))

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

End Class
