' Keeps the gradient marker buttons in step with the fill settings' gradient stops and handles
' small preview, cursor and click-relay events. ApplyGradientToButtons reorders the stops through
' GradientSorter, moves and recolors each marker button, and updates _selectedIndex to follow the
' selected stop. BringButtonsToFront then layers the markers so the selected one and StopShape sit
' on top. The stop arrays are 1-based and use indices 1 to Gradient.N.
Partial Public Class FillColorFrm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 1-based index of the selected gradient stop. ApplyGradientToButtons rewrites it after
    ''' sorting, and BringButtonsToFront uses it to index _colorButtons.
    ''' </summary>
    Private _selectedIndex As Integer


    Private Sub ApplyGradientToButtons()
        Dim k, i, pos As Integer
        Dim pk() As Single
        Dim pk1() As Integer
        Dim cs() As Color
        Dim r As Integer
        ' Sorting runs only when a stop is selected and there are at least two stops; otherwise r
        ' is 1 and nothing changes.
        If _selectedIndex > 0 And _fillSettings.Gradient.N > 1 Then r = 0 Else r = 1
        If r = 0 Then
            ReDim pk(_fillSettings.Gradient.N)
            ReDim cs(_fillSettings.Gradient.N)
            k = 0
            For i = 1 To _fillSettings.Gradient.N
                k = k + 1
                pk(k) = _fillSettings.Gradient.Position(i)
                cs(k) = _fillSettings.Gradient.Color(i)
            Next
            ' pk1 comes back as an index permutation: pk1(i) is the old slot whose stop belongs at
            ' new slot i.
            Call GradientSorter.SortByPosition(_fillSettings.Gradient.N, pk, pk1)
            ReDim _fillSettings.Gradient.Position(_fillSettings.Gradient.N)
            ReDim _fillSettings.Gradient.Color(_fillSettings.Gradient.N)
            For i = 1 To _fillSettings.Gradient.N
                ' Tracks where the selected stop landed. For example, with pk1 = (2, 1) and
                ' _selectedIndex 1, pos becomes 2. pos stays 0 if no entry matches.
                If _selectedIndex = pk1(i) Then pos = i
                _fillSettings.Gradient.Position(i) = pk(pk1(i))
                _fillSettings.Gradient.Color(i) = cs(pk1(i))
                _colorButtons(i).BackColor = _fillSettings.Gradient.Color(i)
                ' The marker's Left is the stop position scaled by _lightnessFactor and converted
                ' to an integer pixel offset.
                _colorButtons(i).Left = _fillSettings.Gradient.Position(i) * _lightnessFactor
            Next
            _selectedIndex = pos
        End If
    End Sub

    Private Sub HandleLoadEvent(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub HandleUnloadEvent(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub BringButtonsToFront()
        Dim j, i As Integer
        For i = 1 To _fillSettings.Gradient.N
            _colorButtons(i).BringToFront()
        Next
        ' Later calls land on top, so the selected marker sits above the other markers and StopShape
        ' sits above everything.
        For j = 0 To 2
            Select Case j
                Case 0
                    _colorButtons(_selectedIndex).BringToFront()
                Case 1
                    StopShape.BringToFront()
                Case 2
                    Exit For
            End Select
        Next j
    End Sub

    Private Sub SetPreviewVisible(ByVal visible As Boolean)
        PreviewPanel.Visible = visible
    End Sub

    Private Sub HandleStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles avut.ValueChanged
        ' A change of avut resets _hueValue to 1 only while loading has not finished.
        If _isLoaded = False Then _hueValue = 1

    End Sub

    Function GetNewPosition(X As Single) As Single
        ' Truncates X to a number of decimals taken from the constant table, then clamps it
        ' between two table bounds. The lower check runs first, so the upper check has the final
        ' say.
        GetNewPosition = CSng(NumericHelpers.TruncateFloatToDecimals(X, NumericConstants.ConstantHashValue(2)))
        If GetNewPosition < NumericConstants.ConstantSingleValue(15) Then GetNewPosition = NumericConstants.ConstantSingleValue(15)
        If GetNewPosition > NumericConstants.ConstantSingleValue(0) Then GetNewPosition = NumericConstants.ConstantSingleValue(0)
    End Function

    Private Sub ShowCrossCursorOnMouse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ColorPreview.MouseDown
        ' The cross cursor shows only while the matching mouse button is down; the MouseUp handler
        ' below restores the hand cursor.
        If e.Button = NumericConstants.ConstantHashValue(3205) Then ColorPreview.Cursor = Cursors.Cross
    End Sub


    Private Sub ShowHandCursorOnMouse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ColorPreview.MouseUp
        If e.Button = NumericConstants.ConstantHashValue(3205) Then ColorPreview.Cursor = Cursors.Hand

    End Sub

    ''' <summary>
    ''' These handlers forward a click to the matching ImageButton, so that button's own Click
    ''' handler does the work.
    ''' </summary>
    Private Sub RelayClickFirst(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImageButton1.PerformClick()
    End Sub

    Private Sub RelayClickSecond(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImageButton2.PerformClick()
    End Sub

    Private Sub RelayClickThird(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImageButton3.PerformClick()

    End Sub

    Private Sub RelayClickFourth(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImageButton4.PerformClick()
    End Sub
End Class
