' Lets the user choose where a run of consecutive slice colours lands among twenty slots, then
' writes those colours into the shape form and the saved settings. The twenty picture boxes are
' held 1-based in _sliceBoxes. Their hover, click and double-click handlers share _selectedIndex,
' _rangeEnd, _columnCount and Stencils_Loop to redraw a window of _columnCount boxes through
' Slices_2_Slices. Clicking fixes that window through Select_Slice, and a double-click or Apply
' copies colours from _sourceBoxes into the chosen slots. The handlers are only attached inside
' Set_Vars, so no box reacts until it has run.
Imports System.ComponentModel
Imports GALVITRO

Public Class SaveSlicesFrm

    ''' <summary>
    ''' Slot boxes indexed 1 to 20, with element 0 left empty so an index equals a slice number.
    ''' </summary>
    Friend _sliceBoxes() As PictureBoxNC
    ''' <summary>
    ''' Colour sources read from index 1 upward by ApplyButton_Click, so they need at least
    ''' _rangeEnd - _selectedIndex + 1 entries past index 0.
    ''' </summary>
    Friend _sourceBoxes() As PictureBoxNC

    ''' <summary>
    ''' Width of the window of slots that one selection covers.
    ''' </summary>
    Friend _columnCount As Integer
    Friend _selectedIndex As Integer = 1
    ''' <summary>
    ''' Last slot of the selection, capped at 20. Its default of 0 is below _selectedIndex, so Apply
    ''' writes nothing until a slot has been picked.
    ''' </summary>
    Friend _rangeEnd As Integer
    Dim Stencils_Loop As Integer = 1
    ''' <summary>
    ''' Slot currently under the mouse, or -1 when none is.
    ''' </summary>
    Dim Layers_One_Slice As Integer = -1
    Dim Double_Selection As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf SaveSlicesFrm_Load
    End Sub

    Private Sub Set_Vars()
        ' Twenty-one elements are allocated so that indices 1 to 20 can be used directly. The
        ' loops below assume that every one of them is filled by the assignments that follow.
        ReDim _sliceBoxes(20)

        _sliceBoxes(ConstantTable2.ConstantHashValue(31)) = IconBox02
        _sliceBoxes(ConstantTable2.ConstantHashValue(2)) = IconBox07
        _sliceBoxes(ConstantTable2.ConstantHashValue(25)) = IconBox06
        _sliceBoxes(ConstantTable2.ConstantHashValue(12)) = IconBox11
        _sliceBoxes(ConstantTable2.ConstantHashValue(7)) = IconBox15
        _sliceBoxes(ConstantTable2.ConstantHashValue(6)) = IconBox14
        _sliceBoxes(ConstantTable2.ConstantHashValue(68)) = IconBox20
        _sliceBoxes(ConstantTable2.ConstantHashValue(8)) = IconBox18
        _sliceBoxes(20) = IconBox09
        _sliceBoxes(ConstantTable2.ConstantHashValue(15)) = IconBox19
        _sliceBoxes(ConstantTable2.ConstantHashValue(64)) = IconBox17
        _sliceBoxes(ConstantTable2.ConstantHashValue(3)) = IconBox01
        _sliceBoxes(ConstantTable2.ConstantHashValue(48)) = IconBox05
        _sliceBoxes(ConstantTable2.ConstantHashValue(4)) = IconBox04
        _sliceBoxes(ConstantTable2.ConstantHashValue(67)) = IconBox12
        _sliceBoxes(1) = IconBox03
        _sliceBoxes(ConstantTable2.ConstantHashValue(24)) = IconBox10
        _sliceBoxes(ConstantTable2.ConstantHashValue(26)) = IconBox16
        _sliceBoxes(ConstantTable2.ConstantHashValue(121)) = IconBox13
        _sliceBoxes(ConstantTable2.ConstantHashValue(18)) = IconBox08

        For ii = 1 To 20 Step 1
            ' Each box starts with the ARGB colour stored in the settings for the same slot.
            _sliceBoxes(ii).BackColor = Color.FromArgb(GlobalState.Settings.SliceColors(ii))
            Slices_2_Slices(0, _sliceBoxes(ii))
        Next

        ' Marks the first _columnCount slots as the initial window.
        For ii = 1 To _columnCount Step 1
            Slices_2_Slices(ConstantTable2.ConstantHashValue(2), _sliceBoxes(ii))
        Next

        ' When Double_Selection is True, no mouse handlers are attached here.
        If Not Double_Selection Then
            For ii = 1 To 20 Step 1
                AddHandler _sliceBoxes(ii).Click, AddressOf Slices_Click
                AddHandler _sliceBoxes(ii).MouseEnter, AddressOf Slices_MouseEnter
                AddHandler _sliceBoxes(ii).MouseLeave, AddressOf Slices_MouseLeave
                AddHandler _sliceBoxes(ii).DoubleClick, AddressOf Slices_DoubleClick
            Next
        End If

    End Sub

    Private Sub Slices_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        Dim aux As Integer
        Dim aux2 As Integer

        ' IndexOf returns -1 for an unknown sender, and that is rejected together with the empty
        ' index 0.
        Dim ii As Integer = Array.IndexOf(_sliceBoxes, sender)

        aux = ii + _columnCount - 1

        If ii < 1 Then
            Exit Sub
        End If

        ' Clamps the window to the last slot. For example, hovering slot 18 with _columnCount 5
        ' gives aux 22, which becomes 20, so only slots 18 to 20 are redrawn.
        aux2 = CInt(NumericHelpers.MinAsObject(aux, 20))

        For i = ii To aux2 Step 1
            ' Slots already inside the committed selection get a different state from the plain
            ' hover state, and the choice also depends on Stencils_Loop.
            If (i >= _selectedIndex) And (i <= _rangeEnd) Then
                If Stencils_Loop = 1 Then
                    Slices_2_Slices(ConstantTable2.ConstantHashValue(12), _sliceBoxes(i))
                Else
                    Slices_2_Slices(ConstantTable2.ConstantHashValue(15), _sliceBoxes(i))
                End If
            Else
                Slices_2_Slices(1, _sliceBoxes(i))
            End If
        Next

        Layers_One_Slice = ii

    End Sub

    Private Sub Slices_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Dim aux As Integer
        Dim aux2 As Integer

        Dim ii As Integer = Array.IndexOf(_sliceBoxes, sender)

        aux = ii + _columnCount - 1

        If ii < 1 Then
            Exit Sub
        End If

        aux2 = CInt(NumericHelpers.MinAsObject(aux, 20))

        ' Undoes the drawing from Slices_MouseEnter over the same clamped window, putting selected
        ' slots back to their selected state and all other slots back to state 0.
        For i = ii To aux2 Step 1
            If (i >= _selectedIndex) And (i <= _rangeEnd) Then
                If Stencils_Loop = 1 Then
                    Slices_2_Slices(ConstantTable2.ConstantHashValue(2), _sliceBoxes(i))
                Else
                    Slices_2_Slices(ConstantTable2.ConstantHashValue(7), _sliceBoxes(i))
                End If
            Else
                Slices_2_Slices(0, _sliceBoxes(i))
            End If
        Next

        Layers_One_Slice = -1

    End Sub

    Private Sub Slices_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim ii As Integer = Array.IndexOf(_sliceBoxes, sender)

        If (ii >= 1) Then
            Select_Slice(ii)
        End If

    End Sub

    Private Sub Slices_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        If Array.IndexOf(_sliceBoxes, sender) >= 1 Then
            ApplyButton.PerformClick()
        End If
    End Sub

    Private Sub Select_Slice(ByVal index As Integer)
        _selectedIndex = index

        ' For example, index 17 with _columnCount 6 gives min(22, 20) = 20, so the selection is 17
        ' to 20.
        _rangeEnd = CInt(NumericHelpers.MinAsObject(_selectedIndex + _columnCount - 1, 20))

        Stencils_Loop = 1

        ' Every slot is cleared first so that no highlight is left over from an earlier selection.
        For i = 1 To 20 Step 1
            Slices_2_Slices(0, _sliceBoxes(i))
        Next

        For i = _selectedIndex To _rangeEnd Step 1
            Slices_2_Slices(ConstantTable2.ConstantHashValue(12), _sliceBoxes(i))
        Next

        _sliceBoxes(_selectedIndex).Focus()

    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    Private Sub ApplyButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ApplyButton.Click
        Dim Count_Aux As Integer

        ' Count_Aux walks _sourceBoxes from 1 while i walks the target slots. Each colour is
        ' applied to the shape form's box and stored as ARGB in the settings.
        For i = _selectedIndex To _rangeEnd Step 1
            Count_Aux = Count_Aux + 1

            FormRegistry.AppState.ShapeForm.PicBox(i).BackColor = _sourceBoxes(Count_Aux).BackColor
            GlobalState.Settings.SliceColors(i) = _sourceBoxes(Count_Aux).BackColor.ToArgb()
        Next

        ShapeDataIo.Close_Form(ConstantTable2.ConstantHashValue(2))
        Me.Close()
    End Sub

    Private Sub SaveSlicesFrm_HelpButtonClicked(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.HelpButtonClicked
        Dim HelpStr As String = "Save_Slices"
        ' Passes the help topic string and 0 to WindowMessenger.SendText.
        WindowMessenger.SendText(HelpStr, 0)
    End Sub

    Private Sub Show_Slices()
        Dim Count_Aux As Integer = CInt(NumericHelpers.MinAsObject(Layers_One_Slice + _columnCount - 1, 20))

        For i = 1 To 20 Step 1
            ' Redraws all twenty slots. Inside the selection, the hovered slot gets a hover
            ' variant and the others get the selected state; slots outside it are reset.
            If (i >= _selectedIndex) And (i <= _rangeEnd) Then
                If i = Layers_One_Slice Then
                    If Stencils_Loop = 1 Then
                        Slices_2_Slices(ConstantTable2.ConstantHashValue(12), _sliceBoxes(i))
                    Else
                        Slices_2_Slices(ConstantTable2.ConstantHashValue(15), _sliceBoxes(i))
                    End If
                Else
                    Slices_2_Slices(ConstantTable2.ConstantHashValue(2), _sliceBoxes(i))
                End If
            Else
                Slices_2_Slices(0, _sliceBoxes(i))
            End If
        Next

        _sliceBoxes(_selectedIndex).Focus()

    End Sub

    Private Sub Draw_Slice_Number(ByRef slice As PictureBox, ByVal number As Integer, ByVal large As Boolean)

        ' The box image must be a Bitmap, because the number is drawn directly onto that image.
        Dim B As Bitmap = CType(slice.Image, Bitmap)
        Dim font As Font

        Dim Numbers As String = CStr(number)
        ' Brightness value that decides the text colour. A value above the threshold gets black
        ' text, otherwise white, so the digits stay readable on the box colour.
        Dim BrightCol As Double = CInt(slice.BackColor.R) + slice.BackColor.G + slice.BackColor.B / ConstantTable2.ConstantKeyValue(51)

        ' Create a Font object
        If large Then
            font = New Font(BackgroundPanel.Font.FontFamily, ConstantTable2.ConstantFloatValue(42), FontStyle.Regular)
        Else
            font = New Font(BackgroundPanel.Font.FontFamily, ConstantTable2.ConstantFloatValue(23), FontStyle.Regular)
        End If

        ' Create a Graphics object for the PicturesBox's image
        Using g As Graphics = Graphics.FromImage(B)

            g.TextRenderingHint = CType(ConstantTable2.ConstantHashValue(7), Drawing.Text.TextRenderingHint)

            ' Draw a text on top of the PicturesBox's image
            If BrightCol > ConstantTable2.ConstantKeyValue(219) Then
                g.DrawString(Numbers, font, Brushes.Black, ConstantTable2.ConstantFloatValue(0), ConstantTable2.ConstantFloatValue(0))
            Else
                g.DrawString(Numbers, font, Brushes.White, ConstantTable2.ConstantFloatValue(0), ConstantTable2.ConstantFloatValue(0))
            End If
        End Using
        ' The font is created fresh on each call, so it is released here after drawing.
        font.Dispose()

    End Sub
End Class
