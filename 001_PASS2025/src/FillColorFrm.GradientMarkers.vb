' Manages the z-order of the gradient's colour buttons and preview shape, limits a proposed
' position to a fixed range, and switches the preview box cursor between cross and hand while one
' mouse button is held.
Partial Class FillColorFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index into _colorButtons of the button that BringButtonsToFront raises above the other
    ''' colour buttons.
    ''' </summary>
    Private _selectedMarker As Integer

    Private Sub BringButtonsToFront()
        ' Every index in this range up to _currentFill.Gradient.N must exist in _colorButtons, or
        ' the indexing throws.
        For I As Integer = NumericConstants.ConstantHashValue(1) To _currentFill.Gradient.N Step NumericConstants.ConstantHashValue(1)
            Me._colorButtons(I).BringToFront()
        Next

        ' BringToFront puts each control above those raised before it, so the _selectedMarker button ends
        ' above the other colour buttons and PreviewShape above all of them.
        Me._colorButtons(_selectedMarker).BringToFront()
        Me.PreviewShape.BringToFront()
    End Sub

    Private Sub SetPreviewVisible(ByVal A_0 As Boolean)
        Me.PreviewArea.Visible = A_0
    End Sub

    Private Sub HandleStateChanged(ByVal A_0 As Object, ByVal A_1 As EventArgs) Handles PositionInput.ValueChanged
        ' The reset happens only outside a hover, so value changes made while hovering keep
        ' _lastX.
        If Me._isHovering <> True Then
            Me._lastX = NumericConstants.ConstantHashValue(1)
        End If
    End Sub

    Public Function GetNewPosition(ByVal X As Single) As Single
        Dim An As Single
        Dim CorrectedMouseX As Single
        Dim decimals As Integer = NumericConstants.ConstantHashValue(2)
        ' Truncates rather than rounds, cutting X to the given number of decimals before clamping.
        CorrectedMouseX = CSng(NumericHelpers.TruncateFloatToDecimals(X, decimals))
        An = CorrectedMouseX
        ' The lower bound is applied first and the upper bound second, so if the two limits
        ' overlapped the upper one would win.
        If An < NumericConstants.ConstantSingleValue(15) Then An = NumericConstants.ConstantSingleValue(15)
        If An > NumericConstants.ConstantSingleValue(0) Then An = NumericConstants.ConstantSingleValue(0)
        Return An
    End Function

    Private Sub HandleClosing(ByVal A_0 As Object, ByVal A_1 As System.ComponentModel.CancelEventArgs)

        Dim sz As String
        sz = ""
        WindowMessenger.SendText(sz, NumericConstants.ConstantHashValue(0))
    End Sub

    Private Sub ShowCrossCursor(ByVal A_0 As Object, ByVal A_1 As System.Windows.Forms.MouseEventArgs) Handles ColorPreviewBox.MouseDown
        ' Only this one button changes the cursor; the MouseUp handler tests the same button, so
        ' cross and hand stay paired.
        If CInt(A_1.Button) = NumericConstants.ConstantHashValue(3205) Then
            ColorPreviewBox.Cursor = Cursors.Cross
        End If
    End Sub

    Private Sub ShowHandCursor(ByVal A_0 As Object, ByVal A_1 As System.Windows.Forms.MouseEventArgs) Handles ColorPreviewBox.MouseUp
        If CInt(A_1.Button) = NumericConstants.ConstantHashValue(3205) Then
            ColorPreviewBox.Cursor = Cursors.Hand
        End If
    End Sub

End Class
