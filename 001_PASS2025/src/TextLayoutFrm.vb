''' <summary>
''' Edits the layout settings of one text line. Each control's change handler writes its value into
''' _layoutState, in the slot indexed by the state's current LayType, and then calls UpdateLine to
''' apply the change at once. Every handler returns early while ControlsLoaded is False, so filling
''' the controls from code does not write back into the state. Rotation is written by three
''' different controls, so whichever changed last holds. ShowAdvancedSettings sets the form height
''' from CurrentBlockIndex.
''' </summary>
Public Class TextLayoutFrm

    Friend _isReady As Boolean
    Friend _layoutMode As Integer
    Friend _layoutRevision As Integer
    ''' <summary>
    ''' Holds per-layout-type arrays; every array handler below indexes them by the state's LayType.
    ''' </summary>
    Friend _layoutState As ChartModel.TextLineStructure
    Friend _locationText As String
    Friend _heightDelta As Integer
    Friend CurrentTextLayoutExists As Boolean
    Friend CurrentBlockIndex As Integer
    Private LoadFromCode As Integer
    Private ControlsLoaded As Boolean

    Private Sub SpinBoxNCShifV_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftVerticalBox.ValueChanged
        ' Skips the write and redraw while ControlsLoaded is False, as during control setup.
        If Not ControlsLoaded Then Return
        _layoutState.ShiftV(_layoutState.LayType) = ShiftVerticalBox.Value
        UpdateLine()
    End Sub

    Private Sub SpinBoxNC8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftHorizontalBox.ValueChanged
        If Not ControlsLoaded Then Return
        _layoutState.ShiftH(_layoutState.LayType) = ShiftHorizontalBox.Value
        UpdateLine()
    End Sub

    Private Sub SpinBoxNCAngle_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotationSpinBox.ValueChanged
        If Not ControlsLoaded Then Return
        _layoutState.Rotation(_layoutState.LayType) = RotationSpinBox.Value
        UpdateLine()
    End Sub

    Private Sub SpinBoxNCshape_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotationUpDown.ValueChanged
        If Not ControlsLoaded Then Return
        ' Writes the same Rotation slot as RotationSpinBox and RotationComboBox.
        _layoutState.Rotation(_layoutState.LayType) = RotationUpDown.Value
        UpdateLine()
    End Sub

    Private Sub SpinBoxNC10_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarginAboveBox.ValueChanged
        If Not ControlsLoaded Then Return
        _layoutState.MarginAbove(_layoutState.LayType) = MarginAboveBox.Value
        UpdateLine()
    End Sub

    Private Sub SpinBoxNC9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarginBelowBox.ValueChanged
        If Not ControlsLoaded Then Return
        _layoutState.MarginBelow(_layoutState.LayType) = MarginBelowBox.Value
        UpdateLine()
    End Sub

    Private Sub ButtonEsc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub ComboBoxNC4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HortAlignCombo.SelectedIndexChanged
        If Not ControlsLoaded Then Return
        ' Stores the combo's SelectedIndex, so the item order decides the stored value; for
        ' example, the third item stores 2.
        _layoutState.HortAlign(_layoutState.LayType) = HortAlignCombo.SelectedIndex
        UpdateLine()
    End Sub

    Private Sub ComboBoxNC2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotationComboBox.SelectedIndexChanged
        If Not ControlsLoaded Then Return
        ' Stores the selected position rather than the item text, so the first item stores 0.
        _layoutState.Rotation(_layoutState.LayType) = RotationComboBox.SelectedIndex
        UpdateLine()
    End Sub

    Private Sub ComboBoxNC5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LayoutTypeCombo.SelectedIndexChanged
        If Not ControlsLoaded Then Return
        ' Sets the state's LayoutType as a single value rather than writing into a LayType slot.
        _layoutState.LayoutType = LayoutTypeCombo.SelectedIndex
        UpdateLine()
    End Sub

    Private Sub UpdateLine()
        ' Every handler ends here, so each single edit is applied immediately, with the current
        ' flag and mode passed along.
        PlotDrawingHelpers.ApplyTextLineSettings(ControlsLoaded, _layoutMode, _layoutState)
    End Sub

    Private Sub CurrTextLayoutH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocationHBox.TextChanged
        If Not ControlsLoaded Then Return
        ' Stores the raw box text without parsing, so partial input is passed on while the user
        ' types.
        _layoutState.LocationH(_layoutState.LayType) = LocationHBox.Text
        UpdateLine()
    End Sub

    Private Sub CurrTextLayoutV_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocationVBox.TextChanged
        If Not ControlsLoaded Then Return
        _layoutState.LocationV(_layoutState.LayType) = LocationVBox.Text
        UpdateLine()
    End Sub

    Private Sub NCsFormClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim BlockIndex As String = ""
        ' Sends an empty string together with the first entry of ConstantHashValue.
        WindowMessenger.SendText(BlockIndex, ConstantTable2.ConstantHashValue(0))
    End Sub

    Private Sub ShowAdvancedSettings()

        ' Leaves the height unchanged when no current text layout exists.
        If CurrentTextLayoutExists = False Then
            Return
        End If
        ' For example, CurrentBlockIndex 2 gives a height of 347, while an index outside 0 to 7
        ' matches no case and keeps the current height.
        Select Case CurrentBlockIndex

            Case 0
                Height = 463

            Case 1, 2, 3
                Height = 347

            Case 4, 5, 6
                Height = 463

            Case 7
                Height = 101

        End Select

    End Sub

End Class
