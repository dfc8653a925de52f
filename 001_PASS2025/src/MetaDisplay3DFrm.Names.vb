Partial Class MetaDisplay3DFrm

    ''' <summary>
    ''' Where the mouse was on the chart at the last move while a button was held.
    ''' </summary>
    Private _lastMousePoint As Point

    ''' <summary>
    ''' True while any of the three turning motions (rotation, elevation, viewer) is switched on.
    ''' </summary>
    Private Function IsRotationActive() As Boolean
        Return RotationEnabledCheck.Checked OrElse ElevationEnabledCheck.Checked OrElse ViewerRotationEnabledCheck.Checked
    End Function

    ''' <summary>
    ''' Copies the orientation spin boxes into the layout and redraws. Values written back by
    ''' UpdateOrientationControls come here too; _isUpdating stops that from looping.
    ''' </summary>
    Private Sub SpinBox_ValueChanged(sender As Object, e As EventArgs)
        If _isUpdating Then Exit Sub
        _isUpdating = True
        Try
            With _layout3D
                If sender Is RotationSpin Then .Rotation = CDbl(RotationSpin.Value)
                If sender Is ElevationSpin Then .Elevation = CDbl(ElevationSpin.Value)
                If sender Is ViewerRotationSpin Then .ViewerRotation = CDbl(ViewerRotationSpin.Value)
                If sender Is ZoomSpin Then .Zoom = CDbl(ZoomSpin.Value)
            End With
            If sender Is TimerIntervalSpin AndAlso TimerIntervalSpin.Value > 0 Then RefreshTimer.Interval = CInt(TimerIntervalSpin.Value)
        Finally
            _isUpdating = False
        End Try
        Update_SliderDisplay(True)
    End Sub

    ''' <summary>
    ''' The zoom and timer scroll bars drive their spin boxes; the step bars are read by the
    ''' timer on each tick.
    ''' </summary>
    Private Sub ScrollBar_Scroll(sender As Object, e As ScrollEventArgs)
        If sender Is ZoomScrollBar Then
            ZoomSpin.Value = Math.Max(ZoomSpin.Minimum, Math.Min(ZoomSpin.Maximum, CDec(ZoomScrollBar.Value)))
        ElseIf sender Is TimerScrollBar Then
            TimerIntervalSpin.Value = Math.Max(TimerIntervalSpin.Minimum, Math.Min(TimerIntervalSpin.Maximum, CDec(TimerScrollBar.Value)))
        End If
        Timer_Enable()
    End Sub

    ''' <summary>
    ''' Apply draws the chart with the layout; Reset stops the turning; Default turns the view back
    ''' to straight ahead.
    ''' </summary>
    Private Sub Button_Click(sender As Object, e As EventArgs)
        If sender Is ResetButton Then
            RotationEnabledCheck.Checked = False
            ElevationEnabledCheck.Checked = False
            ViewerRotationEnabledCheck.Checked = False
            Timer_Enable()
        ElseIf sender Is DefaultButton Then
            _layout3D.Rotation = 0
            _layout3D.Elevation = 0
            _layout3D.ViewerRotation = 0
            _isUpdating = True
            Try
                UpdateOrientationControls()
            Finally
                _isUpdating = False
            End Try
        End If
        Timer_Enable()
        Update_SliderDisplay(True)
    End Sub

    Private Sub ApplyCheckBox_CheckedChanged(sender As Object, e As EventArgs)
        Timer_Enable()
        If ApplyCheckBox.Checked Then Update_SliderDisplay(True)
    End Sub

    ''' <summary>
    ''' Dragging on the chart turns it: across changes the rotation, up and down the elevation.
    ''' </summary>
    Private Sub ChartControl_MouseMove(sender As Object, e As MouseEventArgs)
        If e.Button <> MouseButtons.Left Then
            _isDragging = False
            Exit Sub
        End If
        If Not _isDragging Then
            _isDragging = True
            _lastMousePoint = e.Location
            Exit Sub
        End If
        Dim dx As Integer = e.X - _lastMousePoint.X
        Dim dy As Integer = e.Y - _lastMousePoint.Y
        _lastMousePoint = e.Location
        If dx = 0 AndAlso dy = 0 Then Exit Sub
        _layout3D.Rotation += dx
        _layout3D.Elevation += dy
        _isUpdating = True
        Try
            UpdateOrientationControls()
        Finally
            _isUpdating = False
        End Try
        Update_SliderDisplay(True)
    End Sub

    Private Sub ChartControl_MouseUp(sender As Object, e As MouseEventArgs)
        If _isDragging Then
            _isDragging = False
            Update_SliderDisplay(True)
        End If
    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs)
        WindowMessenger.SendText("", 0)
    End Sub

    Private Sub MainSplitContainer_SplitterMoved(sender As Object, e As SplitterEventArgs)
        _splitterMoved = True
    End Sub

End Class
