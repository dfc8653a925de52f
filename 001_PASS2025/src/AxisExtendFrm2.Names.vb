''' <summary>The axis extension window's check setup and handlers, which LoadValues attaches but no piece wrote.</summary>
Partial Public Class AxisExtendFrm2

    ''' <summary>
    ''' Sets a check box from an active flag (nonzero is on), attaching Spin_ValueChanged first as
    ''' SetSpinValue does, so the assignment can already raise it.
    ''' </summary>
    Private Sub SetCheckValue(ByRef A As GALVITRO2.CheckBoxNC, B As Integer)
        If Not _suppressEvents Then
            AddHandler A.CheckedChanged, AddressOf Spin_ValueChanged
        End If
        A.Checked = B <> 0
    End Sub

    ''' <summary>
    ''' Writes the changed control back into _settings with the index map LoadValues reads it by,
    ''' redraws the guide lines and applies the settings to the chart.
    ''' </summary>
    Private Sub Spin_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is ExtendSpinTwo Then _settings.iExtend(0) = CInt(ExtendSpinTwo.Value)
        If sender Is ExtendSpinOne Then _settings.iExtend(1) = CInt(ExtendSpinOne.Value)
        If sender Is ExtendSpinThree Then _settings.iExtend(2) = CInt(ExtendSpinThree.Value)
        If sender Is ExtendSpinFour Then _settings.iExtend(3) = CInt(ExtendSpinFour.Value)
        If sender Is ExtendCheckTwo Then _settings.iExtendActive(0) = If(ExtendCheckTwo.Checked, 1, 0)
        If sender Is ExtendCheckOne Then _settings.iExtendActive(1) = If(ExtendCheckOne.Checked, 1, 0)
        If sender Is ExtendCheckFour Then _settings.iExtendActive(2) = If(ExtendCheckFour.Checked, 1, 0)
        If sender Is ExtendCheckThree Then _settings.iExtendActive(3) = If(ExtendCheckThree.Checked, 1, 0)
        SetBorderPair(ChartLine64, ChartLine62, _settings.iExtendActive(0))
        SetBorderPair(ChartLine53, ChartLine63, _settings.iExtendActive(1))
        SetBorderPair(ChartLine61, ChartLine65, _settings.iExtendActive(2))
        SetBorderPair(ChartLine60, ChartLine72, _settings.iExtendActive(3))
        ApplySettings()
    End Sub

    ''' <summary>
    ''' Apply and Close share this handler. ChartRenderer.EditMetaSettings keeps the edited
    ''' settings unless _isReady is True, so Close sets it and Apply clears it; the window closes.
    ''' </summary>
    Private Sub NavButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        _isReady = sender Is CloseButton
        Me.Close()
    End Sub

End Class
