' Event handlers for a shape-picker form. Its buttons, combo boxes, spin box and text box write
' the chosen shape value, font name, text and line size into SNDX, then refresh through SelFont,
' SelTextWork or PlotDrawingHelpers.ApplyShapeSettings. FormLoaded gates the spin-box and list
' handlers, and _pageIndex decides which SNDX fields a shape click updates.
Imports GALVITRO

Partial Public Class ShapeFrm
    Inherits System.Windows.Forms.Form


    Friend WithEvents ShapePanel2 As PanelNC
    Friend WithEvents PreviewPanel As PanelNC
    Friend WithEvents LeftBorderPanel As PanelBlueBorder
    Friend WithEvents RightBorderPanel As PanelBlueBorder
    Dim ButtonOrange1 As ButtonOrange
    Dim LineBorder As Integer

    Friend SNDX As ChartModel.SymbolStructure
    Friend LineSize As Integer
    Friend Lay1 As Integer

    Dim PreviewMode As Boolean
    Dim FormLoaded As Boolean

    Private Sub BttnOpen_Click(sender As Object, e As EventArgs)
        Dim selectedButton As Button = DirectCast(sender, Button)

        ' The tooltip is set only when Tag is numeric text and not negative. Any other tag leaves
        ' the existing tooltip unchanged.
        If NumericHelpers.IsNumericText(selectedButton.Tag) AndAlso CInt(selectedButton.Tag) >= 0 Then
            toolTip.SetToolTip(selectedButton, StringTable.GetString(3600377) & selectedButton.Tag)
        End If

    End Sub

    Private Sub ShapeButton_Click(sender As Object, e As EventArgs)
        Dim clickedButton As Button = DirectCast(sender, Button)

        pictureBox2.Image = clickedButton.Image
        ' Page 0 sets only Value. Page 1 also picks a font name from the FontListCBox index: index
        ' 10 falls in the 9 To 12 range and gets string 3600363, while index 13 falls to Case Else
        ' and uses ShapeComboBox.Text. Page 3 sets font and text but leaves Value as it was. Any
        ' other page changes only the picture box before the settings are applied.
        Select Case _pageIndex
            Case 0
                SNDX.Shape.Value = CInt(clickedButton.Tag)
            Case 1
                SNDX.Shape.Value = CInt(clickedButton.Tag)
                Select Case FontListCBox.SelectedIndex
                    Case 0 To 6, 9 To 12, 25
                        SNDX.Shape.FontName = StringTable.GetString(3600363)
                    Case 7
                        SNDX.Shape.FontName = StringTable.GetString(3600353)
                    Case 15
                        SNDX.Shape.FontName = StringTable.GetString(3600347)
                    Case 8
                        SNDX.Shape.FontName = StringTable.GetString(3600343)
                    Case Else
                        SNDX.Shape.FontName = ShapeComboBox.Text
                End Select
            Case 2
                SNDX.Shape.Value = CInt(clickedButton.Tag)
                SNDX.Shape.FontName = cobFont.Text
            Case 3
                SNDX.Shape.FontName = cobTextWork.Text
                SNDX.Shape.Text = ShapeTextBox.Text
        End Select
        PlotDrawingHelpers.ApplyShapeSettings(PreviewMode, Lay1, SNDX.Shape)
    End Sub

    Private Sub ShapeComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ShapeComboBox.SelectedIndexChanged
        ' Errors from SelFont are swallowed, and in that case _saveState keeps its old value.
        Try
            SelFont()
            _saveState = 0
        Catch

        End Try


    End Sub

    Private Sub cobTextWork_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cobTextWork.SelectedIndexChanged
        Try
            ' Text-work selection is redrawn only while page 12 is shown.
            If _pageIndex = 12 Then
                SelTextWork()
            End If
        Catch

        End Try
    End Sub

    Private Sub cobFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cobFont.SelectedIndexChanged
        Try
            SelFont()
            _saveState = 0
        Catch

        End Try
    End Sub

    Private Sub SizeMenuItem_Click(sender As Object, e As EventArgs) Handles SizeMenuItem1.Click, SizeMenuItem2.Click, SizeMenuItem3.Click, SizeMenuItem4.Click, SizeMenuItem5.Click, SizeMenuItem6.Click, SizeMenuItem7.Click, SizeMenuItem8.Click, SizeMenuItem9.Click, SizeMenuItem10.Click, SizeMenuItem11.Click, SizeMenuItem12.Click
        ' The menu item text must convert to an integer. Setting the spin box raises its
        ' ValueChanged handler, which does the refresh.
        ShapeSpinBox.Value = CInt(DirectCast(sender, ToolStripMenuItem).Text)
    End Sub

    Private Sub ShapeSpinBox_ValueChanged(sender As Object, e As EventArgs) Handles ShapeSpinBox.ValueChanged
        ' Changes made before FormLoaded is set are ignored, so setting values during
        ' initialisation triggers no redraw.
        If FormLoaded Then
            LineBorder = Convert.ToInt32(ShapeSpinBox.Value)
            LineSize = Convert.ToInt32(ShapeSpinBox.Value)
            SelFont()
            _saveState = 0
        End If




    End Sub

    Private Sub DuplicateCBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DuplicateCBox.SelectedIndexChanged
        If FormLoaded Then
            ' _z is cleared after FormRef and before SelFont, so SelFont always runs with it at
            ' zero.
            FormRef()
            _z = 0
            SelFont()
            _saveState = 0
        End If
    End Sub

    Private Sub FontListCBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FontListCBox.SelectedIndexChanged
        If FormLoaded Then
            FormRef()
            _z = 0
            SelFont()
            _saveState = 0
        End If
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    Private Sub ShapeTextBox_TextChanged(sender As Object, e As EventArgs) Handles ShapeTextBox.TextChanged
        ' This runs on every text change with no FormLoaded check, updating SNDX and redrawing
        ' immediately.
        SNDX.Shape.Text = ShapeTextBox.Text
        SelTextWork()
    End Sub

    Private Sub ButtonOrangeOD1_Click(sender As Object, e As EventArgs)
        ButtonOrange1.Focus()

    End Sub
    Private Sub ShapeTools_FormClosing(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim CheckBool As String = ""
        ' On closing, an empty string is sent with 0 through WindowMessenger.
        WindowMessenger.SendText(CheckBool, 0)

    End Sub
End Class
