' Shows twenty saved colour swatches beside a preview of the main form's first swatch colour, and
' lets the user choose a slot to overwrite with that colour. InitSwatches loads each swatch's
' colour from GlobalState.Settings.SavedColors slots 1 to 20 and wires the mouse handlers. Hover,
' leave, click and PicA_CursorFocus redraw swatch borders through PicB, using the shared
' _selectedIndex, Sels and LastPaint to tell the selected swatch from the hovered one. Apply
' writes the preview colour into the chosen slot, both in settings and on the main form, then
' saves the settings.
Imports PASS_2025
Namespace Global.FillColor
Public Class SaveColorFrm
    Friend _colorSwatches() As GALVITRO2.PictureBoxNC
    Friend _selectedIndex As Integer
    Private Sels As Integer = 1
    Private LastPaint As Integer = -1
    Private DoubleClik As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf SaveColorFrm_Load
    End Sub

    Private Sub InitSwatches()
        ' ReDim (20) gives 21 elements and slot 0 stays Nothing, so indices 1 to 20 line up with
        ' SavedColors. The controls are stored in reverse order, so slot 1 holds ColorSwatch20.
        ReDim _colorSwatches(20)

        _colorSwatches(1) = ColorSwatch20
        _colorSwatches(2) = ColorSwatch19
        _colorSwatches(3) = ColorSwatch18
        _colorSwatches(4) = ColorSwatch17
        _colorSwatches(5) = ColorSwatch16
        _colorSwatches(6) = ColorSwatch15
        _colorSwatches(7) = ColorSwatch14
        _colorSwatches(8) = ColorSwatch13
        _colorSwatches(9) = ColorSwatch12
        _colorSwatches(10) = ColorSwatch11
        _colorSwatches(11) = ColorSwatch10
        _colorSwatches(12) = ColorSwatch9
        _colorSwatches(13) = ColorSwatch8
        _colorSwatches(14) = ColorSwatch7
        _colorSwatches(15) = ColorSwatch6
        _colorSwatches(16) = ColorSwatch5
        _colorSwatches(17) = ColorSwatch4
        _colorSwatches(18) = ColorSwatch3
        _colorSwatches(19) = ColorSwatch2
        _colorSwatches(20) = ColorSwatch1

        For I = 1 To 20
            _colorSwatches(I).BackColor = Color.FromArgb(GlobalState.Settings.SavedColors(I))
            PicB(0, _colorSwatches(I))
        Next

        ' Slot 1 starts with the 3px black selected border, although _selectedIndex is not set
        ' here.
        PicB(2, _colorSwatches(1))
        PreviewBox.BackColor = FormRegistry.AppState.frmPass.FirstSwatch.BackColor
        PicB(0, PreviewBox)

        ' Each AddHandler adds another subscription, so running this twice with DoubleClik False
        ' would fire every handler twice.
        If Not DoubleClik Then
            For I = 1 To 20
                AddHandler _colorSwatches(I).Click, AddressOf PicAClick
                AddHandler _colorSwatches(I).MouseEnter, AddressOf PicA_MouseEnter
                AddHandler _colorSwatches(I).MouseLeave, AddressOf PicA_MouseLeave
                AddHandler _colorSwatches(I).DoubleClick, AddressOf PicA_DoubleClick
            Next
        End If

    End Sub
    Private Sub PicA_MouseEnter(sender As Object, e As EventArgs)
        ' IndexOf returns -1 for a control not in the array, and never 0 because slot 0 is
        ' Nothing, so the guard rejects only unknown senders.
        Dim Ind As Integer = Array.IndexOf(_colorSwatches, sender)
        If Ind < 1 Then Exit Sub
        ' On hover the selected swatch gets a 5px border, black when Sels is 1 and dark grey
        ' otherwise, while any other swatch gets 3px grey. LastPaint records the hovered slot.
        If Ind = _selectedIndex Then
            If Sels = 1 Then
                PicB(3, _colorSwatches(Ind))
            Else
                PicB(5, _colorSwatches(Ind))
            End If
        Else
            PicB(1, _colorSwatches(Ind))
        End If
        LastPaint = Ind
    End Sub

    Private Sub PicA_MouseLeave(sender As Object, e As EventArgs)
        Dim Ind As Integer = Array.IndexOf(_colorSwatches, sender)
        If Ind < 1 Then Exit Sub
        ' On leave the swatch gets its resting border back, 3px for the selected one and 1px light
        ' grey for the rest, and the hover mark is cleared.
        If Ind = _selectedIndex Then
            If Sels = 1 Then
                PicB(2, _colorSwatches(Ind))
            Else
                PicB(4, _colorSwatches(Ind))
            End If
        Else
            PicB(0, _colorSwatches(Ind))
        End If
        LastPaint = -1
    End Sub

    Private Sub PicAClick(sender As Object, e As EventArgs)


        Dim Ind As Integer = Array.IndexOf(_colorSwatches, sender)

        If Ind < 1 Then Exit Sub
        PicA_Selected(Ind)
    End Sub

    Private Sub PicA_DoubleClick(sender As Object, e As EventArgs)
        Dim Ind As Integer = Array.IndexOf(_colorSwatches, sender)

        If Ind < 1 Then Exit Sub
        ' A double-click applies at once; the click that comes before it has already made this
        ' swatch the selection.
        ApplyButton.PerformClick()

    End Sub

    ''' <summary>
    ''' Clears every border to the resting state, then marks only the chosen swatch with the thick
    ''' black border and gives it focus.
    ''' </summary>
    Private Sub PicA_Selected(ind As Integer)

        _selectedIndex = ind

        Sels = 1
        For I = 1 To 20
            PicB(0, _colorSwatches(I))
        Next
        PicB(3, _colorSwatches(_selectedIndex))
        _colorSwatches(_selectedIndex).Focus()

    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click

        Me.Close()
    End Sub

    Private Sub ApplyButton_Click(sender As Object, e As EventArgs) Handles ApplyButton.Click

        ' The same index is used for the main form's PicBox and for SavedColors, so the two stay
        ' matched; settings are saved before the form closes.
        FormRegistry.AppState.frmPass.PicBox(_selectedIndex).BackColor = PreviewBox.BackColor
        GlobalState.Settings.SavedColors(_selectedIndex) = PreviewBox.BackColor.ToArgb()
        ShapeDataIo.SaveSettings(2)

        Me.Close()

    End Sub


    Private Sub SaveColorFrm_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        Dim len_ As String = ""
        WindowMessenger.SendText(len_, 0)

    End Sub

    ''' <summary>
    ''' Redraws all twenty borders from _selectedIndex and LastPaint with the same mapping as the
    ''' hover handlers. For example, with selected 4 and hovered 7, swatch 4 gets state 2, swatch 7
    ''' gets state 1 and the rest get state 0.
    ''' </summary>
    Private Sub PicA_CursorFocus()

        For I = 1 To 20

            If I = _selectedIndex Then
                If I = LastPaint Then
                    If Sels = 1 Then

                        PicB(3, _colorSwatches(I))
                    Else

                        PicB(5, _colorSwatches(I))
                    End If
                Else
                    PicB(2, _colorSwatches(I))
                End If
            ElseIf I = LastPaint Then

                PicB(1, _colorSwatches(I))
            Else
                PicB(0, _colorSwatches(I))
            End If

        Next
        _colorSwatches(_selectedIndex).Focus()
    End Sub

    ''' <summary>
    ''' Maps a state code to a border: 0 is light grey 1px, 1 is grey 3px, 2 and 3 are black 3px and
    ''' 5px, 4 and 5 are dark grey 3px and 5px. Any other code draws nothing.
    ''' </summary>
    Private Sub PicB(state As Integer, ByRef pic As PictureBox)
        Select Case state
            Case 0
                ButtonImages.DrawBorderedSquareImage(Color.LightGray, 1, pic)
            Case 1
                ButtonImages.DrawBorderedSquareImage(Color.Gray, 3, pic)
            Case 2
                ButtonImages.DrawBorderedSquareImage(Color.Black, 3, pic)
            Case 3
                ButtonImages.DrawBorderedSquareImage(Color.Black, 5, pic)
            Case 4
                ButtonImages.DrawBorderedSquareImage(Color.DarkGray, 3, pic)
            Case 5
                ButtonImages.DrawBorderedSquareImage(Color.DarkGray, 5, pic)
        End Select
    End Sub

End Class
End Namespace
