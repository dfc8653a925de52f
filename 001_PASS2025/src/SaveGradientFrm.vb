' Shows twenty gradient swatches from GlobalState.GradientCatalog and a preview of the current
' fill, and lets the user pick a swatch by clicking it or confirm it by double-clicking.
' PopulateSelectedGradientArray maps the designer's swatch controls into _swatches, paints them
' and wires their mouse handlers. Every repaint goes through FillStructureChange, which turns a
' style code into a color and number for ButtonImages.ApplyFill. _selectedIndex (the clicked
' swatch), SelectedGrad (the swatch under the pointer) and FirstGrad decide which style code each
' swatch gets, and the hover, click and cancel routines all read and update them.
Imports GALVITRO

Public Class SaveGradientFrm
    Inherits Form

    Friend _fillSettings As ChartModel.FillStructure
    ''' <summary>
    ''' Indexed 1 to 20 to line up with GradientCatalog.Gradients; slot 0 stays Nothing.
    ''' </summary>
    Friend _swatches() As PictureBoxNC
    Friend _selectedIndex As Integer
    Private FirstGrad As Integer = 1
    ''' <summary>
    ''' Index of the swatch under the mouse pointer, or -1 when the pointer is over none.
    ''' </summary>
    Private SelectedGrad As Integer = -1
    Private Adding As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf SaveGradientFrm_Load
        AddHandler ConfirmButton.Click, AddressOf ConfirmButton_Click
    End Sub

    Private Sub PopulateSelectedGradientArray()

        ' Gives indexes 0 to 20, so the loops below can run from 1 to 20 with no offset.
        ReDim _swatches(20)

        ' Slots are filled in reverse: slot 1 holds Swatch20 and slot 20 holds Swatch01.
        _swatches(1) = Swatch20
        _swatches(2) = Swatch19
        _swatches(3) = Swatch18
        _swatches(4) = Swatch17
        _swatches(5) = Swatch16
        _swatches(6) = Swatch15
        _swatches(7) = Swatch14
        _swatches(8) = Swatch13
        _swatches(9) = Swatch12
        _swatches(10) = Swatch11
        _swatches(11) = Swatch10
        _swatches(12) = Swatch09
        _swatches(13) = Swatch08
        _swatches(14) = Swatch07
        _swatches(15) = Swatch06
        _swatches(16) = Swatch05
        _swatches(17) = Swatch04
        _swatches(18) = Swatch03
        _swatches(19) = Swatch02
        _swatches(20) = Swatch01

        For I As Integer = 1 To 20
            FillStructureChange(0, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
        Next I
        ' Slot 1 is repainted with style 2, the same style MouseLeave gives the selected swatch.
        FillStructureChange(2, _swatches(1), GlobalState.GradientCatalog.Gradients(1))

        FillStructureChange(0, GradientPreview, _fillSettings.Gradient)

        ' Handlers are attached only while Adding is False; attaching them a second time would run
        ' each handler twice per event.
        If Not Adding Then
            For I As Integer = 1 To 20
                AddHandler _swatches(I).Click, AddressOf GradientPicture_Click
                AddHandler _swatches(I).MouseEnter, AddressOf GradientPicture_MouseEnter
                AddHandler _swatches(I).MouseLeave, AddressOf GradientPicture_MouseLeave
                AddHandler _swatches(I).DoubleClick, AddressOf GradientPicture_DoubleClick
            Next I
        End If

    End Sub

    Private Sub GradientPicture_MouseEnter(sender As Object, e As EventArgs)
        ' IndexOf returns -1 for an unknown sender, and slot 0 never matches, so the check below
        ' accepts only 1 to 20.
        Dim I As Integer = Array.IndexOf(_swatches, sender)
        If I >= 1 Then
            ' The selected swatch gets hover style 3 or 5, depending on FirstGrad; any other
            ' swatch gets style 1.
            If I = _selectedIndex Then
                If FirstGrad = 1 Then
                    FillStructureChange(3, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
                Else
                    FillStructureChange(5, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
                End If
            Else
                FillStructureChange(1, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
            End If
            SelectedGrad = I
        End If
    End Sub

    Private Sub GradientPicture_MouseLeave(sender As Object, e As EventArgs)
        Dim I As Integer = Array.IndexOf(_swatches, sender)
        If I >= 1 Then
            ' Leaving undoes MouseEnter: the selected swatch goes back to style 2 or 4, and any
            ' other swatch goes back to 0.
            If I = _selectedIndex Then
                If FirstGrad = 1 Then
                    FillStructureChange(2, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
                Else
                    FillStructureChange(4, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
                End If
            Else
                FillStructureChange(0, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
            End If
            SelectedGrad = -1
        End If
    End Sub

    Private Sub GradientPicture_Click(sender As Object, e As EventArgs)
        Dim I As Integer = Array.IndexOf(_swatches, sender)
        If I >= 1 Then SelectColor(I)
    End Sub

    Private Sub GradientPicture_DoubleClick(sender As Object, e As EventArgs)
        Dim I As Integer = Array.IndexOf(_swatches, sender)
        ' Click is raised before DoubleClick, so by now SelectColor has already set _selectedIndex
        ' to this swatch.
        If I >= 1 Then ConfirmButton.PerformClick()
    End Sub

    Private Sub SelectColor(I As Integer)
        _selectedIndex = I
        FirstGrad = 1
        ' Resets every swatch to style 0 first, so that no earlier selection mark is left.
        Dim J As Integer = 1
        While J <= 20
            FillStructureChange(0, _swatches(J), GlobalState.GradientCatalog.Gradients(J))
            J += 1
        End While
        ' Style 3 is the hovered selected look, because the pointer is still on the swatch that
        ' was just clicked.
        FillStructureChange(3, _swatches(_selectedIndex), GlobalState.GradientCatalog.Gradients(_selectedIndex))
        _swatches(_selectedIndex).Focus()
    End Sub

    Private Sub Close_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    Private Sub HelpButton_Click(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        WindowMessenger.SendText("", 0)
    End Sub

    Private Sub FillStructureChange_Cancel()

        ' Repaints all swatches from the saved state. For example, with _selectedIndex 4,
        ' SelectedGrad 7 and FirstGrad 1, swatch 4 gets style 2, swatch 7 gets style 1 and the
        ' rest get 0.
        Dim I As Integer = 1
        While I <= 20
            If I = _selectedIndex Then
                If I = SelectedGrad Then
                    If FirstGrad = 1 Then
                        FillStructureChange(3, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
                    Else
                        FillStructureChange(5, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
                    End If
                Else
                    FillStructureChange(2, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
                End If
            ElseIf I = SelectedGrad Then
                FillStructureChange(1, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
            Else
                FillStructureChange(0, _swatches(I), GlobalState.GradientCatalog.Gradients(I))
            End If
            I += 1
        End While
        ' Expects _selectedIndex to be between 1 and 20, because slot 0 holds no control.
        _swatches(_selectedIndex).Focus()

    End Sub

    Private Sub FillStructureChange(ByVal I As Integer, ByRef PictureBox As PictureBox, ByVal Gradient As ChartModel.GradientStructure)

        ' Codes 0 and 1 use LightGray 1 and DarkGray 2; codes 2 and 3 use Black with 3 and 4;
        ' codes 4 and 5 use DarkGray with 3 and 4.
        Select Case I
            Case 0 : ButtonImages.ApplyFill(Color.LightGray, 1, PictureBox, Gradient)
            Case 2 : ButtonImages.ApplyFill(Color.Black, 3, PictureBox, Gradient)
            Case 1 : ButtonImages.ApplyFill(Color.DarkGray, 2, PictureBox, Gradient)
            Case 3 : ButtonImages.ApplyFill(Color.Black, 4, PictureBox, Gradient)
            Case 4 : ButtonImages.ApplyFill(Color.DarkGray, 3, PictureBox, Gradient)
            Case 5 : ButtonImages.ApplyFill(Color.DarkGray, 4, PictureBox, Gradient)

        End Select

    End Sub

End Class
