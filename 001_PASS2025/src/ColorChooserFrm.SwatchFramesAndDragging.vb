' Keeps the colour picker's current colour in step with three swatch grids and two drag areas.
' Each swatch painter finds the sending box in BasicColorsPB, PicBox or RecentColorsPB and draws
' an outline bitmap into its Image. It then either records the slot in _colorSlot4 or clears it to
' -1, and adds a second rectangle when the slot matches _colorSlot3. Custom and recent slots are
' shifted by separate constant offsets, so one integer names both the grid and the slot. The drag
' and step routines write H, S or L into _currentColor, rebuild R, G and B through
' ColorConverter.HslToColor, then refresh the numeric fields and call SaveCustomColor, in that
' order.
Partial Public Class ColorChooserFrm
    Inherits Form

    ''' <summary>
    ''' Loads the swatch at the given index of RecentColorsPB as the current colour: RGB comes
    ''' straight from its BackColor, and HSL comes from ColorConverter.ColorToHsl applied to the
    ''' same three bytes.
    ''' </summary>
    Private Sub ApplyRecentColor(index As Integer)

        Dim HSLTemp As ColorConverter.HslColor = ColorConverter.ColorToHsl(RecentColorsPB(index).BackColor.R, RecentColorsPB(index).BackColor.G, RecentColorsPB(index).BackColor.B)

        ' All six components are stored before any refresh call, so the calls that follow find RGB
        ' and HSL agreeing.
        _currentColor.R = RecentColorsPB(index).BackColor.R
        _currentColor.G = RecentColorsPB(index).BackColor.G
        _currentColor.B = RecentColorsPB(index).BackColor.B

        _currentColor.H = HSLTemp.H
        _currentColor.S = HSLTemp.S
        _currentColor.L = HSLTemp.L

        ' Unlike the drag routines, this path also repositions both the spectrum selectors and the
        ' lightness slider, since every component may have changed; SaveCustomColor still runs
        ' last.
        UpdateNumericFields()
        PositionSelectors()
        PositionLightnessSlider()
        SaveCustomColor()

    End Sub

    ''' <summary>
    ''' Draws the outline overlay for one basic-colour box and marks it in _colorSlot4.
    ''' Array.IndexOf finds the sender's slot, giving -1 for a sender not in BasicColorsPB, and the
    ''' guard compares that index with a constant bound before any drawing.
    ''' </summary>
    Private Sub PaintBasicColor(sender As Object, e As EventArgs)

        Dim index As Integer = Array.IndexOf(BasicColorsPB, sender)

        If index >= NumericConstants.ConstantHashValue(1) Then

            ' The bitmap is sized from one fixed box of the array, so every basic box is treated
            ' as sharing that size.
            Dim BasicColorBM As New Bitmap(BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width, BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height)

            Using g As Graphics = Graphics.FromImage(BasicColorBM)

                Dim WhitePen As New Pen(Color.White, NumericConstants.ConstantFloatValue(3))
                Dim LightGrayPen As New Pen(Color.LightGray, NumericConstants.ConstantFloatValue(3))
                Dim BlackPen As New Pen(Color.Black, NumericConstants.ConstantFloatValue(3))
                Dim SelectedPen As New Pen(Color.Black, NumericConstants.ConstantFloatValue(29))

                ' Records which basic slot was last painted this way; RefreshBasicColor resets it
                ' to -1.
                _colorSlot4 = index

                ' The outline colour is chosen by slot: one range of slots gets light gray, a
                ' listed set of slots and ranges gets black, and every other slot gets white. The
                ' rectangle is inset by one constant and shrunk by another so its stroke stays
                ' inside the bitmap.
                Select Case index
                    Case NumericConstants.ConstantHashValue(356) To NumericConstants.ConstantHashValue(141)
                        g.DrawRectangle(LightGrayPen, NumericConstants.ConstantHashValue(1), NumericConstants.ConstantHashValue(1), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(2), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(2))
                    Case NumericConstants.ConstantHashValue(1), NumericConstants.ConstantHashValue(25), NumericConstants.ConstantHashValue(68) To NumericConstants.ConstantHashValue(65), NumericConstants.ConstantHashValue(88) To NumericConstants.ConstantHashValue(30), NumericConstants.ConstantHashValue(10) To NumericConstants.ConstantHashValue(20), NumericConstants.ConstantHashValue(110), NumericConstants.ConstantHashValue(119), NumericConstants.ConstantHashValue(170), NumericConstants.ConstantHashValue(146)
                        g.DrawRectangle(BlackPen, NumericConstants.ConstantHashValue(1), NumericConstants.ConstantHashValue(1), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(2), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(2))
                    Case Else
                        g.DrawRectangle(WhitePen, NumericConstants.ConstantHashValue(1), NumericConstants.ConstantHashValue(1), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(2), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(2))
                End Select

                ' When this slot is the selected one held in _colorSlot3, a second rectangle with
                ' the selection pen is drawn further in, on top of the outline.
                If index = _colorSlot3 Then

                    g.DrawRectangle(SelectedPen, NumericConstants.ConstantHashValue(2), NumericConstants.ConstantHashValue(2), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(7), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(7))

                End If

                ' Pens are created for each paint and disposed before the Using block releases the
                ' Graphics.
                WhitePen.Dispose()
                LightGrayPen.Dispose()
                BlackPen.Dispose()
                SelectedPen.Dispose()

            End Using

            ' Assigning the finished bitmap replaces whatever image the box showed before.
            BasicColorsPB(index).Image = BasicColorBM

        End If

    End Sub

    ''' <summary>
    ''' Returns a basic-colour box to its resting look and clears _colorSlot4 to -1. Only the
    ''' light-gray slot range keeps a drawn border; every other slot loses its image unless it is
    ''' the selected slot.
    ''' </summary>
    Private Sub RefreshBasicColor(sender As Object, e As EventArgs)

        Dim index As Integer = Array.IndexOf(BasicColorsPB, sender)

        If index >= NumericConstants.ConstantHashValue(1) Then

            Dim BasicColorBM As New Bitmap(BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width, BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height)

            Using g As Graphics = Graphics.FromImage(BasicColorBM)

                Dim BlackPen As New Pen(Color.Black, NumericConstants.ConstantFloatValue(0))
                Dim SelectedPen As New Pen(Color.Black, NumericConstants.ConstantFloatValue(20))

                _colorSlot4 = -1

                Select Case index
                    Case NumericConstants.ConstantHashValue(356) To NumericConstants.ConstantHashValue(141)
                        g.DrawRectangle(BlackPen, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))
                        BasicColorsPB(index).Image = BasicColorBM
                    ' The bitmap is not attached here; it becomes the image only if the selection
                    ' test below draws into it.
                    Case Else
                        BasicColorsPB(index).Image = Nothing
                End Select

                ' For the selected slot, the selection rectangle is added and the bitmap becomes
                ' the image, whichever branch ran above.
                If index = _colorSlot3 Then

                    g.DrawRectangle(SelectedPen, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))
                    BasicColorsPB(index).Image = BasicColorBM

                End If

                BlackPen.Dispose()
                SelectedPen.Dispose()

            End Using

            ' A bitmap that ended up unused is disposed here; one attached to the box is kept
            ' because the box paints from it.
            If BasicColorsPB(index).Image IsNot BasicColorBM Then BasicColorBM.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Paints a custom-colour box in PicBox with a black outline and, if it is selected, the
    ''' selection rectangle. _colorSlot4 stores the slot plus the custom offset constant, and the
    ''' selection test subtracts that same offset from _colorSlot3, so custom slots never share a
    ''' number with basic ones. For example, slot 2 is stored as offset + 2 and counts as selected
    ''' when _colorSlot3 equals offset + 2.
    ''' </summary>
    Private Sub PaintCustomColor(sender As Object, e As EventArgs)

        Dim index As Integer = Array.IndexOf(PicBox, sender)

        If index >= NumericConstants.ConstantHashValue(1) Then

            Dim CustomColorBM As New Bitmap(RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width, RecentColorsPB(NumericConstants.ConstantHashValue(1)).Height)

            Using g As Graphics = Graphics.FromImage(CustomColorBM)

                Dim BlackPen As New Pen(Color.Black, NumericConstants.ConstantFloatValue(3))
                Dim SelectedPen As New Pen(Color.Black, NumericConstants.ConstantFloatValue(29))

                _colorSlot4 = index + NumericConstants.ConstantHashValue(164)

                g.DrawRectangle(BlackPen, NumericConstants.ConstantHashValue(1), NumericConstants.ConstantHashValue(1), PicBox(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(2), PicBox(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(2))

                If index = _colorSlot3 - NumericConstants.ConstantHashValue(164) Then

                    g.DrawRectangle(SelectedPen, NumericConstants.ConstantHashValue(2), NumericConstants.ConstantHashValue(2), PicBox(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(7), PicBox(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(7))

                End If

                BlackPen.Dispose()
                SelectedPen.Dispose()

            End Using

            PicBox(index).Image = CustomColorBM

        End If

    End Sub

    ''' <summary>
    ''' Counterpart of PaintCustomColor: it draws a dark-gray border flush with the bitmap edge,
    ''' uses the other pen-width constants, and clears _colorSlot4 to -1 instead of recording the
    ''' slot.
    ''' </summary>
    Private Sub PaintCustomColorHover(sender As Object, e As EventArgs)

        Dim index As Integer = Array.IndexOf(PicBox, sender)

        If index >= NumericConstants.ConstantHashValue(1) Then

            Dim CustomColorBM As New Bitmap(RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width, RecentColorsPB(NumericConstants.ConstantHashValue(1)).Height)

            Using g As Graphics = Graphics.FromImage(CustomColorBM)

                Dim DarkGrayPen As New Pen(Color.DarkGray, NumericConstants.ConstantFloatValue(0))
                Dim SelectedPen As New Pen(Color.Black, NumericConstants.ConstantFloatValue(20))

                _colorSlot4 = -1

                g.DrawRectangle(DarkGrayPen, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), PicBox(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), PicBox(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))

                ' The selection highlight is still drawn while the marker is cleared, so the
                ' selected custom box keeps it.
                If index = _colorSlot3 - NumericConstants.ConstantHashValue(164) Then

                    g.DrawRectangle(SelectedPen, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), PicBox(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), PicBox(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))

                End If

                DarkGrayPen.Dispose()
                SelectedPen.Dispose()

            End Using

            PicBox(index).Image = CustomColorBM

        End If

    End Sub

    ''' <summary>
    ''' Follows the same scheme as PaintCustomColor for RecentColorsPB, with its own offset
    ''' constant, so _colorSlot3 and _colorSlot4 can tell a basic, custom or recent slot apart.
    ''' </summary>
    Private Sub PaintRecentColor(sender As Object, e As EventArgs)

        Dim index As Integer = Array.IndexOf(RecentColorsPB, sender)

        If index >= NumericConstants.ConstantHashValue(1) Then

            Dim RecentColorBM As New Bitmap(RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width, RecentColorsPB(NumericConstants.ConstantHashValue(1)).Height)

            Using g As Graphics = Graphics.FromImage(RecentColorBM)

                Dim BlackPen As New Pen(Color.Black, NumericConstants.ConstantFloatValue(3))
                Dim SelectedPen As New Pen(Color.Black, NumericConstants.ConstantFloatValue(29))

                _colorSlot4 = index + NumericConstants.ConstantHashValue(817)

                g.DrawRectangle(BlackPen, NumericConstants.ConstantHashValue(1), NumericConstants.ConstantHashValue(1), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(2), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(2))

                If index = _colorSlot3 - NumericConstants.ConstantHashValue(817) Then

                    g.DrawRectangle(SelectedPen, NumericConstants.ConstantHashValue(2), NumericConstants.ConstantHashValue(2), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(7), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(7))

                End If

                BlackPen.Dispose()
                SelectedPen.Dispose()

            End Using

            RecentColorsPB(index).Image = RecentColorBM

        End If

    End Sub

    ''' <summary>
    ''' Resting look for a recent-colour box, mirroring PaintCustomColorHover: a dark-gray edge
    ''' border, the selection rectangle for the selected slot, and _colorSlot4 cleared.
    ''' </summary>
    Private Sub PaintRecentColorHover(sender As Object, e As EventArgs)

        Dim index As Integer = Array.IndexOf(RecentColorsPB, sender)

        If index >= NumericConstants.ConstantHashValue(1) Then

            Dim RecentColorBM As New Bitmap(RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width, RecentColorsPB(NumericConstants.ConstantHashValue(1)).Height)

            Using g As Graphics = Graphics.FromImage(RecentColorBM)

                Dim DarkGrayPen As New Pen(Color.DarkGray, NumericConstants.ConstantFloatValue(0))
                Dim SelectedPen As New Pen(Color.Black, NumericConstants.ConstantFloatValue(20))

                _colorSlot4 = -1

                g.DrawRectangle(DarkGrayPen, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))

                If index = _colorSlot3 - NumericConstants.ConstantHashValue(817) Then

                    g.DrawRectangle(SelectedPen, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))

                End If

                DarkGrayPen.Dispose()
                SelectedPen.Dispose()

            End Using

            RecentColorsPB(index).Image = RecentColorBM

        End If

    End Sub

    ''' <summary>
    ''' One handler serves the swatch, the slider button and its track; while MouseIsDown is set,
    ''' each move reads the lightness again from the cursor.
    ''' </summary>
    Private Sub HandleSpectrumMouseMove(sender As Object, e As MouseEventArgs) Handles SecondarySwatch.MouseMove, PickButton.MouseMove, LuminanceTrack.MouseMove

        If MouseIsDown Then

            UpdateLuminanceSlider()

        End If

    End Sub

    Private Sub UpdateLuminanceSlider()

        ' Cursor.Position is converted into SecondarySwatch coordinates instead of using
        ' e.Location, so the result is the same whichever of the three controls raised the move.
        Dim ShadePoint As Point = Cursor.Position
        Dim ShadeColor As Color

        CursorY = SecondarySwatch.PointToClient(ShadePoint).Y

        ' The Y value is clamped between two constants, which also bounds both L and the button's
        ' Top.
        If CursorY < NumericConstants.ConstantHashValue(0) Then

            CursorY = NumericConstants.ConstantHashValue(0)

        End If

        If CursorY > NumericConstants.ConstantHashValue(953) Then

            CursorY = NumericConstants.ConstantHashValue(953)

        End If

        PickButton.Top = CursorY

        ' Lightness is inverted against the upper limit: a cursor Y of 40 gives L equal to that
        ' limit minus 40, so dragging upward raises lightness.
        _currentColor.L = NumericConstants.ConstantHashValue(953) - CursorY

        ' Hue and saturation are kept and only RGB is rebuilt from the new L; PositionSelectors is
        ' not called since H and S are unchanged.
        ShadeColor = ColorConverter.HslToColor(_currentColor.H, _currentColor.S, _currentColor.L)

        _currentColor.R = ShadeColor.R
        _currentColor.G = ShadeColor.G
        _currentColor.B = ShadeColor.B

        UpdateNumericFields()
        SaveCustomColor()

    End Sub

    ''' <summary>
    ''' Raises lightness by one constant step and moves the button up by the same step, keeping Top
    ''' and L in the inverted relation UpdateLuminanceSlider sets; at the upper limit nothing
    ''' happens.
    ''' </summary>
    Private Sub IncreaseLuminance()

        Dim ShadeColor As Color

        If _currentColor.L < NumericConstants.ConstantHashValue(953) Then

            PickButton.Top = PickButton.Top - NumericConstants.ConstantHashValue(1)

            _currentColor.L = _currentColor.L + NumericConstants.ConstantHashValue(1)

            ShadeColor = ColorConverter.HslToColor(_currentColor.H, _currentColor.S, _currentColor.L)

            _currentColor.R = ShadeColor.R
            _currentColor.G = ShadeColor.G
            _currentColor.B = ShadeColor.B

            UpdateNumericFields()
            SaveCustomColor()

        End If

    End Sub

    ''' <summary>
    ''' Mirror of IncreaseLuminance: it stops at the lower constant, and otherwise lowers L and
    ''' moves the button down by the same step.
    ''' </summary>
    Private Sub DecreaseLuminance()

        Dim ShadeColor As Color

        If _currentColor.L > NumericConstants.ConstantHashValue(0) Then

            PickButton.Top = PickButton.Top + NumericConstants.ConstantHashValue(1)

            _currentColor.L = _currentColor.L - NumericConstants.ConstantHashValue(1)

            ShadeColor = ColorConverter.HslToColor(_currentColor.H, _currentColor.S, _currentColor.L)

            _currentColor.R = ShadeColor.R
            _currentColor.G = ShadeColor.G
            _currentColor.B = ShadeColor.B

            UpdateNumericFields()
            SaveCustomColor()

        End If

    End Sub

    ''' <summary>
    ''' While MouseIsDownQuad is set, moves over the swatch or any of the four cursor parts update
    ''' hue and saturation. The four parts share the handler so the drag continues while the pointer
    ''' is over the cursor itself, and focus is then placed on PrimarySwatch.
    ''' </summary>
    Private Sub HandleQuadMouseMove(sender As Object, e As MouseEventArgs) Handles PrimarySwatch.MouseMove, SpectrumCursorPart1.MouseMove, SpectrumCursorPart2.MouseMove, SpectrumCursorPart3.MouseMove, SpectrumCursorPart4.MouseMove

        If MouseIsDownQuad Then

            UpdateSpectrumCursor()
            PrimarySwatch.Focus()

        End If

    End Sub

    Private Sub UpdateSpectrumCursor()

        Dim SpectrumColor As Color
        ' Screen coordinates are converted into PrimarySwatch client space, so moves raised by the
        ' cursor parts map the same way as moves over the swatch.
        Dim XY As Point = Cursor.Position

        CursorXYY = PrimarySwatch.PointToClient(XY).Y
        CursorXYX = PrimarySwatch.PointToClient(XY).X

        ' Both axes are clamped to the same pair of constants used for lightness.
        If CursorXYY < NumericConstants.ConstantHashValue(0) Then

            CursorXYY = NumericConstants.ConstantHashValue(0)

        End If

        If CursorXYY > NumericConstants.ConstantHashValue(953) Then

            CursorXYY = NumericConstants.ConstantHashValue(953)

        End If

        If CursorXYX < NumericConstants.ConstantHashValue(0) Then

            CursorXYX = NumericConstants.ConstantHashValue(0)

        End If

        If CursorXYX > NumericConstants.ConstantHashValue(953) Then

            CursorXYX = NumericConstants.ConstantHashValue(953)

        End If

        ' X maps directly to hue and Y inversely to saturation: a point at X 30, Y 10 gives H 30
        ' and S equal to the upper limit minus 10, so the top edge gives the highest saturation.
        _currentColor.H = CursorXYX
        _currentColor.S = NumericConstants.ConstantHashValue(953) - CursorXYY

        ' L is left as it was, so the lightness slider stays put while RGB is recomputed.
        SpectrumColor = ColorConverter.HslToColor(_currentColor.H, _currentColor.S, _currentColor.L)

        _currentColor.R = SpectrumColor.R
        _currentColor.G = SpectrumColor.G
        _currentColor.B = SpectrumColor.B

        ' Unlike the lightness path, this one also calls PositionSelectors, because H and S
        ' changed.
        UpdateNumericFields()
        PositionSelectors()
        SaveCustomColor()

    End Sub

End Class
