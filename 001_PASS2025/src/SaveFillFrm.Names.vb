Imports GALVITRO

Partial Class SaveFillFrm

    Private Sub SaveFillFrm_Load(sender As Object, e As EventArgs)
        ' The grid, the preview and the cell handlers are set up once, when the form first shows.
        InitPictureArray()
        _selectedIndex = NumericConstants.ConstantHashValue(1)
    End Sub

    ''' <summary>
    ''' Stores the fill being edited in the selected slot of the saved fills and closes.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs)

        If _selectedIndex < NumericConstants.ConstantHashValue(1) Then Return

        GlobalState.ButtonLayout.Fills(_selectedIndex) = _fillData.Clone()
        Me.SetImageStateEventImageProperty(NumericConstants.ConstantHashValue(2), PictureArray(_selectedIndex), GlobalState.ButtonLayout.Fills(_selectedIndex))

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Paints a fill into the box and frames it by state: 0 plain, 1 hovered, 2 selected,
    ''' 3 selected and hovered, 4 and 5 the second pair of the selected cell.
    ''' </summary>
    Friend Sub SetImageStateEventImageProperty(state As Integer, box As PictureBox, fill As ChartModel.FillStructure)

        If box Is Nothing OrElse box.Width < 1 OrElse box.Height < 1 Then Return

        Dim bmp As Bitmap = TryCast(box.Image, Bitmap)
        If bmp Is Nothing OrElse bmp.Width <> box.Width OrElse bmp.Height <> box.Height Then
            bmp = New Bitmap(box.Width, box.Height)
            box.Image = bmp
        End If

        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(box.BackColor)
            Dim brush As Brush = Nothing
            Try
                ButtonImages.CreateFillBrush(255, Math.Max(box.Width, box.Height), fill, brush)
            Catch
                brush = Nothing
            End Try
            If brush IsNot Nothing Then
                g.FillRectangle(brush, 0, 0, box.Width, box.Height)
                brush.Dispose()
            End If
            SaveDialogFrames.DrawFrame(g, state, box.Width, box.Height)
        End Using

        box.Invalidate()

    End Sub

End Class

''' <summary>
''' The frame the save dialogs draw round a slot for each of its six states.
''' </summary>
Friend Module SaveDialogFrames

    Friend Sub DrawFrame(g As Graphics, state As Integer, width As Integer, height As Integer)
        Dim c As Color
        Dim w As Integer
        Select Case state
            Case 0 : c = Color.LightGray : w = 1
            Case 1 : c = Color.Gray : w = 3
            Case 2 : c = Color.Black : w = 3
            Case 3 : c = Color.Black : w = 5
            Case 4 : c = Color.DarkGray : w = 3
            Case 5 : c = Color.DarkGray : w = 5
            Case Else : Return
        End Select
        Using p As New Pen(c, w)
            g.DrawRectangle(p, 0, 0, width - 1, height - 1)
        End Using
    End Sub

    ''' <summary>
    ''' Makes sure the box holds a bitmap of its own size and returns it.
    ''' </summary>
    Friend Function EnsureBitmap(box As PictureBox) As Bitmap
        Dim bmp As Bitmap = TryCast(box.Image, Bitmap)
        If bmp Is Nothing OrElse bmp.Width <> box.Width OrElse bmp.Height <> box.Height Then
            bmp = New Bitmap(Math.Max(1, box.Width), Math.Max(1, box.Height))
            box.Image = bmp
        End If
        Return bmp
    End Function

End Module
