Imports System.Drawing.Drawing2D

''' <summary>The gradient window's stop buttons and preview, which its pieces call but no piece wrote.</summary>
Partial Public Class GradientFrm

    ''' <summary>
    ''' Adds one stop button after the last one: its colour is the stop's colour and its Left is the
    ''' position times MaxLeft, as SortGradientPositions places it. The buttons sit on the track
    ''' (ShapeContainer1, where Circle and the lines are), and the stop list gets the stop's number.
    ''' </summary>
    Private Sub AddGradientButton(ByVal position As Single, ByVal color As Color)
        Dim B As New GALVITRO2.ButtonNC()
        Dim I As Integer = Buttons.Length

        ReDim Preserve Buttons(I)
        B.BackColor = color
        B.Size = New Size(Circle.Width \ 2, Circle.Height)
        B.Top = Circle.Top
        B.Left = CInt(position * MaxLeft)
        B.Cursor = Cursors.Hand
        AddHandler B.MouseDown, AddressOf ButtonGradClick
        AddHandler B.KeyUp, AddressOf GetPicture_KeyUp
        ShapeContainer1.Controls.Add(B)
        Buttons(I) = B
        InterpolationComboBox.Items.Add(CStr(I))
    End Sub

    ''' <summary>
    ''' Marks the stop CurrentPos: the circle moves over its button and takes its colour, the
    ''' button comes to the front and the stop list shows it. Without stops nothing is marked.
    ''' </summary>
    Private Sub SelectCurrentButton()
        If CurrentPos < 1 OrElse CurrentPos >= Buttons.Length Then Exit Sub
        Circle.Left = Buttons(CurrentPos).Left + CircleOffset
        Circle.FillColor = _gradient.Color(CurrentPos)
        BringButtonsToFront()
        InterpolationComboBox.SelectedIndex = CurrentPos - 1
        Buttons(CurrentPos).Focus()
    End Sub

    ''' <summary>
    ''' Shows the selected stop in the controls: its position in PositionSpinBox (scaled as in
    ''' CreateGradientButtons) and its colour on the colour button. UpdatingSpin keeps this from
    ''' counting as a user edit.
    ''' </summary>
    Private Sub UpdateFillControls()
        If CurrentPos < 1 OrElse CurrentPos > _gradient.N Then Exit Sub
        UpdatingSpin = True
        PositionSpinBox.Value = CDec(_gradient.Position(CurrentPos) * ScaleFactor)
        ColorSplitButton.BackColor = _gradient.Color(CurrentPos)
        UpdatingSpin = False
    End Sub

    ''' <summary>Paints the gradient's stops from left to right into GradientPreview.</summary>
    Private Sub DrawGradientPreview()
        If GradientPreview.Width < 1 OrElse GradientPreview.Height < 1 OrElse _gradient.N < 1 Then Exit Sub
        Dim Bmp As New Bitmap(GradientPreview.Width, GradientPreview.Height)
        Dim R As New Rectangle(0, 0, Bmp.Width, Bmp.Height)
        ' The blend holds the N stops plus one slot at each end, as ChartStyler.SampleGradientColor sizes it.
        Dim Blend As New ColorBlend(_gradient.N + 2)
        ChartStyler.BuildColorBlend(Blend, _gradient)
        Using G As Graphics = Graphics.FromImage(Bmp), Br As New LinearGradientBrush(R, Color.Black, Color.White, LinearGradientMode.Horizontal)
            Br.InterpolationColors = Blend
            G.FillRectangle(Br, R)
        End Using
        GradientPreview.Image = Bmp
    End Sub

    ''' <summary>
    ''' Removes the selected stop (the Delete key on a stop button): the later stops move down one
    ''' slot, the buttons are rebuilt and the preview redrawn. The last stop stays.
    ''' </summary>
    Private Sub RemoveGradientPosition()
        Dim A As Integer
        If _gradient.N <= 1 OrElse CurrentPos < 1 OrElse CurrentPos > _gradient.N Then Exit Sub
        For A = CurrentPos To _gradient.N - 1
            _gradient.Position(A) = _gradient.Position(A + 1)
            _gradient.Color(A) = _gradient.Color(A + 1)
        Next
        _gradient.N = _gradient.N - 1
        ReDim Preserve _gradient.Position(_gradient.N)
        ReDim Preserve _gradient.Color(_gradient.N)
        For A = 1 To Buttons.Length - 1
            ShapeContainer1.Controls.Remove(Buttons(A))
            Buttons(A).Dispose()
        Next
        _isModified = True
        LoadGradient()
    End Sub

End Class
