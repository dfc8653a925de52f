''' <summary>The axis extension window's check setup and handlers, which A11_WaveExtendInitialize attaches but no piece wrote.</summary>
Partial Public Class AxisExtendFrm

    ''' <summary>
    ''' Sets a check box from an active flag (nonzero is on), attaching A63_WaveExtendUIInitialize
    ''' first as SetExtendSpin does, so the assignment can already raise it.
    ''' </summary>
    Private Sub SetExtendCheck(ByRef WorkCheck As CheckBoxNC, ByVal isActive As Integer)
        If Not tpGhost Then
            AddHandler WorkCheck.CheckedChanged, AddressOf A63_WaveExtendUIInitialize
        End If
        WorkCheck.Checked = isActive <> 0
    End Sub

    ''' <summary>
    ''' Writes the changed control back into _metaType, redraws that side's guide lines and applies
    ''' the settings to the chart.
    ''' </summary>
    Private Sub A63_WaveExtendUIInitialize(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is ExtendXLeftSpin Then _metaType.ExtendXLeft = CInt(ExtendXLeftSpin.Value)
        If sender Is ExtendXRightSpin Then _metaType.ExtendXRight = CInt(ExtendXRightSpin.Value)
        If sender Is ExtendYBottomSpin Then _metaType.ExtendYBottom = CInt(ExtendYBottomSpin.Value)
        If sender Is ExtendYTopSpin Then _metaType.ExtendYTop = CInt(ExtendYTopSpin.Value)
        If sender Is ExtendXLeftCheck Then _metaType.ExtendXLeftActive = If(ExtendXLeftCheck.Checked, 1, 0)
        If sender Is ExtendXRightCheck Then _metaType.ExtendXRightActive = If(ExtendXRightCheck.Checked, 1, 0)
        If sender Is ExtendYBottomCheck Then _metaType.ExtendYBottomActive = If(ExtendYBottomCheck.Checked, 1, 0)
        If sender Is ExtendYTopCheck Then _metaType.ExtendYTopActive = If(ExtendYTopCheck.Checked, 1, 0)
        SetExtendLineStyle(DiagramLine64, DiagramLine62, _metaType.ExtendXLeftActive)
        SetExtendLineStyle(DiagramLine53, DiagramLine63, _metaType.ExtendXRightActive)
        SetExtendLineStyle(DiagramLine61, DiagramLine65, _metaType.ExtendYTopActive)
        SetExtendLineStyle(DiagramLine60, DiagramLine72, _metaType.ExtendYBottomActive)
        A10_ExtendReset()
    End Sub

    ''' <summary>
    ''' OK and Cancel share this handler: Cancel sets _isDirty (as AxisExtendFrm2's Close sets
    ''' _isReady, which tells its caller to keep the old settings), OK clears it; the window closes.
    ''' </summary>
    Private Sub A64_ExtendReflection(ByVal sender As Object, ByVal e As EventArgs)
        _isDirty = sender Is CancelButton
        Me.Close()
    End Sub

End Class
