Imports GALVITRO

Partial Class SaveSlicesFrm

    Private Sub SaveSlicesFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        Set_Vars()
    End Sub

    ''' <summary>
    ''' Repaints one slice swatch: its colour, the frame for the state (0 plain, 1 hovered,
    ''' 2 selected, 3 selected and hovered, 4 and 5 the second pair) and its slot number.
    ''' </summary>
    Private Sub Slices_2_Slices(ByVal state As Integer, ByVal slice As PictureBox)

        If slice Is Nothing OrElse slice.Width < 1 OrElse slice.Height < 1 Then Exit Sub

        Dim bmp As Bitmap = SaveDialogFrames.EnsureBitmap(slice)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(slice.BackColor)
            SaveDialogFrames.DrawFrame(g, state, slice.Width, slice.Height)
        End Using

        Dim number As Integer = Array.IndexOf(_sliceBoxes, slice)
        If number >= 1 Then
            ' Selected swatches carry the larger number.
            Draw_Slice_Number(slice, number, state >= ConstantTable2.ConstantHashValue(2))
        End If

        slice.Invalidate()

    End Sub

End Class
