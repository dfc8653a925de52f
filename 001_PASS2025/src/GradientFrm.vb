''' <summary>
''' Edits a chart gradient's colour stops: each stop gets a button whose horizontal offset is its
''' position scaled by MaxLeft, and a circle marker shows the selected stop's colour. _gradient
''' keeps parallel Position and Color arrays indexed from the same first index as Buttons, and
''' CurrentPos selects one entry in all three. Dragging a button starts in ButtonGradClick, and
''' SortGradientPositions then restores position order while keeping the selection on the same stop.
''' Changes are mostly flagged through RefreshFlag and SpinChanged rather than applied at once, and
''' LoadGradient sets up the buttons, the fill controls and the preview, in that order.
''' </summary>
Public Class GradientFrm

#Region "Dim..."

    Friend _isModified As Boolean

    'Chart Gradient handling 
    Dim Buttons() As GALVITRO2.ButtonNC     'Gradient position
    Dim ARPosition() As Integer         'Gradient buttons Left position
    Dim CurrentPos As Integer           'ButtonNC clicked

    Friend _gradient As ChartModel.GradientStructure           'Gradient Item 
    Friend _fill As ChartModel.FillStructure                   'Gradient Fill Item
    Friend _ghostColorArgb As Integer

    Public N As Integer

    '....GRADIENT ...
    Dim StartX As Integer
    Dim Moving As Integer
    Dim LastLeft As Integer
    Dim RefreshFlag As Integer
    Dim zMoveLeft As Integer
    Dim MoveXCount As Integer
    Dim AddGradNo As Integer
    Dim MoveAllPoint As Boolean
    Dim UpdatingSpin As Boolean
    Dim SpinChanged As Integer
    Dim CircleOffset As Integer
    Dim MaxLeft As Single
    Dim ScaleFactor As Single

    Dim NewGradI As Boolean
    Dim SelOrder As Integer
    Dim SX As Single, SY As Single                           'Gradient position

    Dim GradCount As Integer
    Friend _colorCount As Integer
    Dim LastIndex As Integer
#End Region

#Region "Gradient buttons..."

    Private Sub ScaleShapes()
        ' Only a scaled display rescales the shapes; otherwise the designer values stay as they
        ' are.
        If GlobalState.DisplaySettings.IsScaled Then
            LineShape1.X1 = LayoutMetrics.ScaleX(NumericConstants.ConstantHashValue(24), NumericConstants.ConstantHashValue(0))
            LineShape1.X2 = LayoutMetrics.ScaleX(NumericConstants.ConstantHashValue(136), NumericConstants.ConstantHashValue(0))
            LineShape1.Y1 = LayoutMetrics.ScaleY(NumericConstants.ConstantHashValue(25), NumericConstants.ConstantHashValue(0))
            LineShape1.Y2 = LayoutMetrics.ScaleY(NumericConstants.ConstantHashValue(25), NumericConstants.ConstantHashValue(0))
            LineShape2.X1 = LayoutMetrics.ScaleX(NumericConstants.ConstantHashValue(24), NumericConstants.ConstantHashValue(0))
            LineShape2.X2 = LayoutMetrics.ScaleX(NumericConstants.ConstantHashValue(136), NumericConstants.ConstantHashValue(0))
            LineShape2.Y1 = LayoutMetrics.ScaleY(NumericConstants.ConstantHashValue(6), NumericConstants.ConstantHashValue(0))
            LineShape2.Y2 = LayoutMetrics.ScaleY(NumericConstants.ConstantHashValue(6), NumericConstants.ConstantHashValue(0))
            Circle.Location = New Point(LayoutMetrics.ScaleX(NumericConstants.ConstantHashValue(65), NumericConstants.ConstantHashValue(0)), LayoutMetrics.ScaleY(NumericConstants.ConstantHashValue(121), NumericConstants.ConstantHashValue(0)))
            Circle.Size = New Size(LayoutMetrics.ScaleX(NumericConstants.ConstantHashValue(24), NumericConstants.ConstantHashValue(0)), LayoutMetrics.ScaleY(NumericConstants.ConstantHashValue(24), NumericConstants.ConstantHashValue(0)))
            ' MaxLeft is scaled from the same value as the lines' X2, so a stop at the end of the
            ' range sits at the right end of the track.
            MaxLeft = LayoutMetrics.ScaleX(NumericConstants.ConstantHashValue(136), NumericConstants.ConstantHashValue(0))
        End If
    End Sub

    Private Sub GetPicture_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' After the current stop is removed, focus goes back to Buttons(CurrentPos), so removal
        ' must leave CurrentPos at a stop that still exists.
        If e.KeyCode = NumericConstants.ConstantHashValue(109) Then
            RemoveGradientPosition()
            Buttons(CurrentPos).Focus()
        End If
    End Sub

    Private Sub PictureNC_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This only marks that a refresh is needed; nothing is redrawn in this handler.
        RefreshFlag = NumericConstants.ConstantHashValue(1)
    End Sub

    Private Sub ButtonGradClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim I As Integer

        If e.Button = NumericConstants.ConstantHashValue(3205) Then
            ' A press during a drag that is already under way is ignored.
            If Moving = 0 Then
                I = Array.IndexOf(Buttons, sender)
                ' Array.IndexOf gives the button's slot, which is also its stop index in
                ' _gradient, and a sender not found in Buttons returns a value that fails this
                ' test.
                If I >= NumericConstants.ConstantHashValue(1) Then
                    CurrentPos = I
                    CType(sender, Button).Cursor = Cursors.SizeWE
                    CType(sender, Button).BringToFront()
                    Moving = NumericConstants.ConstantHashValue(1)
                    ' StartX is a screen coordinate from MousePosition, while LastLeft is the
                    ' button's client offset, clamped to the lower bound and MaxLeft.
                    StartX = MousePosition.X
                    LastLeft = CType(sender, Button).Left
                    If LastLeft < NumericConstants.ConstantHashValue(0) Then
                        LastLeft = NumericConstants.ConstantHashValue(0)
                    End If
                    If LastLeft > MaxLeft Then
                        LastLeft = CInt(MaxLeft)
                    End If
                    CType(sender, Button).Left = LastLeft
                    ' The circle marker follows the dragged button, shifted by CircleOffset, and
                    ' takes that stop's colour.
                    Circle.Left = LastLeft + CircleOffset
                    Circle.FillColor = _gradient.Color(CurrentPos)
                End If
            End If
        End If
    End Sub

    Private Sub CreateGradientButtons()
        Dim B As Integer

        ' Buttons is cut back to its base size before AddGradientButton adds one button per stop.
        ReDim Buttons(NumericConstants.ConstantHashValue(1) - 1)
        InterpolationComboBox.Items.Clear()
        For B = NumericConstants.ConstantHashValue(1) To _gradient.N
            AddGradientButton(_gradient.Position(B), _gradient.Color(B))
        Next
        CurrentPos = NumericConstants.ConstantHashValue(1)
        SelectCurrentButton()
        ' This guard skips the spin-box sync when the gradient has fewer stops than CurrentPos,
        ' for example when it has none.
        If CurrentPos <= _gradient.N Then
            ' Spin-box value = position × ScaleFactor; for example, a position of 0.25 with a
            ' ScaleFactor of 100 shows 25.
            PositionSpinBox.Value = CDec(_gradient.Position(CurrentPos) * ScaleFactor)
        End If
    End Sub

    Private Sub LoadGradient()
        ' Buttons come first because they set CurrentPos, which the fill controls and the preview
        ' then read.
        CreateGradientButtons()
        UpdateFillControls()
        DrawGradientPreview()
    End Sub

    Public Sub GhostReset()
        ' Restores the selected stop's colour from the ARGB value saved in _ghostColorArgb.
        _gradient.Color(CurrentPos) = Color.FromArgb(_ghostColorArgb)
        RefreshFlag = NumericConstants.ConstantHashValue(1)
    End Sub

    Private Sub SortGradientPositions()
        Dim A As Integer, K As Integer, D As Integer
        Dim Cols() As Color
        Dim Idx() As Integer = Nothing

        ' Sorting runs only when a stop is selected and there is more than one stop.
        If CurrentPos > NumericConstants.ConstantHashValue(0) And _gradient.N > NumericConstants.ConstantHashValue(1) Then
            Dim Pos(_gradient.N + NumericConstants.ConstantHashValue(1) - 1) As Single
            ReDim Cols(_gradient.N + NumericConstants.ConstantHashValue(1) - 1)
            K = NumericConstants.ConstantHashValue(0)
            For A = NumericConstants.ConstantHashValue(1) To _gradient.N
                K = K + NumericConstants.ConstantHashValue(1)
                Pos(K) = _gradient.Position(A)
                Cols(K) = _gradient.Color(A)
            Next
            ' Idx(A) is used as the old slot of the entry that lands at sorted place A.
            GradientSorter.SortIndex(_gradient.N, Pos, Idx)
            ' The arrays are rebuilt from the copies in Pos and Cols, so reading them during the
            ' loop is unaffected by the writes.
            ReDim _gradient.Position(_gradient.N + NumericConstants.ConstantHashValue(1) - 1)
            ReDim _gradient.Color(_gradient.N + NumericConstants.ConstantHashValue(1) - 1)
            For A = NumericConstants.ConstantHashValue(1) To _gradient.N
                ' D records the new place of the selected stop. For example, if Idx(3) equals the
                ' old CurrentPos, the selection moves to slot 3.
                If CurrentPos = Idx(A) Then
                    D = A
                End If
                _gradient.Position(A) = Pos(Idx(A))
                _gradient.Color(A) = Cols(Idx(A))
                Buttons(A).BackColor = _gradient.Color(A)
                ' Left = position × MaxLeft; for example, a position of 0.5 with a MaxLeft of 200
                ' puts the button at 100.
                Buttons(A).Left = CInt(_gradient.Position(A) * MaxLeft)
            Next
            CurrentPos = D
        End If
    End Sub

    Private Sub BringButtonsToFront()
        Dim B As Integer

        For B = NumericConstants.ConstantHashValue(1) To _gradient.N
            Buttons(B).BringToFront()
        Next
        ' The selected button is raised again after the loop so it sits above the other buttons,
        ' and the circle goes above all of them.
        Buttons(CurrentPos).BringToFront()
        Circle.BringToFront()
    End Sub

    Private Sub PositionSpinBox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PositionSpinBox.ValueChanged
        ' UpdatingSpin stops changes made by code from being flagged as user edits; the new value
        ' is only flagged here, not applied.
        If Not UpdatingSpin Then
            SpinChanged = NumericConstants.ConstantHashValue(1)
        End If
    End Sub

    Public Function GetNewPosition(ByVal X As Single) As Single
        ' The value is truncated rather than rounded to the constant number of decimals, then
        ' clamped to the lower bound and then to the upper bound.
        GetNewPosition = CSng(NumericHelpers.TruncateFloatToDecimals(X, NumericConstants.ConstantHashValue(2)))
        If GetNewPosition < NumericConstants.ConstantSingleValue(15) Then GetNewPosition = NumericConstants.ConstantSingleValue(15)
        If GetNewPosition > NumericConstants.ConstantSingleValue(0) Then GetNewPosition = NumericConstants.ConstantSingleValue(0)
    End Function

    Private Sub CursorCross(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GradientPreview.MouseDown
        If e.Button = NumericConstants.ConstantHashValue(3205) Then
            ' The cross cursor shows only while the button is held down on the preview, and
            ' CursorHand puts the hand back on release.
            GradientPreview.Cursor = Cursors.Cross
        End If
    End Sub

    Private Sub CursorHand(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GradientPreview.MouseUp
        If e.Button = NumericConstants.ConstantHashValue(3205) Then
            GradientPreview.Cursor = Cursors.Hand
        End If
    End Sub

#End Region

#Region "Buttons..."

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    Private Sub ValueMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' For a menu item whose caption is a stop position number. The preset menu's items are
        ' commands, not numbers, so none of them is wired here.
        PositionSpinBox.Value = CInt(CType(sender, ToolStripMenuItem).Text)
    End Sub

#End Region

End Class
