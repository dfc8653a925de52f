''' <summary>
''' The window a DropDownButton opens: optional labels above button rows, the buttons in a grid of
''' ColumnCount columns (rows when LayoutOrientation is Vertical), and an optional custom button
''' below a separator. A click stores the choice in the owner (SelectedIndex, SelectedImage,
''' SelectedText; -1 for the custom button) and closes the window; Escape closes it without a
''' choice. The owner's PopupWindowHelper then reports the close.
''' </summary>
Public Class DropDownButtonWindow
    Inherits Form

    Public EscapePressed As Boolean = False
    Public ButtonWasClicked As Boolean = False

    Private DDWT As DDWindowType
    Private OwnerButton As DropDownButton
    Private ButtonTexts() As String
    Private SeparatorRect As Rectangle = Rectangle.Empty

    Public Sub New(ByVal DDWT As DDWindowType, ByVal OwnerButton As DropDownButton)
        MyBase.New()
        Me.DDWT = DDWT
        Me.OwnerButton = OwnerButton
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.Manual
        Me.ShowInTaskbar = False
        Me.ControlBox = False
        Me.AutoScaleMode = AutoScaleMode.None
        Me.BackColor = DDWT.BackColor
        Me.Font = If(DDWT.ButtonTextFont, DefaultFonts.myFont)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        BuildWindow()
    End Sub

    ''' <summary>
    ''' Splits a semicolon-separated list; an empty or missing string gives no items.
    ''' </summary>
    Private Shared Function SplitList(ByVal s As String) As String()
        If String.IsNullOrEmpty(s) Then
            Return New String() {}
        End If
        Return s.Split(";"c)
    End Function

    Private Sub BuildWindow()
        Dim count As Integer = Math.Max(DDWT.ButtonCount, 0)
        If DDWT.B IsNot Nothing Then
            count = Math.Min(count, DDWT.B.GetUpperBound(0))
        End If
        ButtonTexts = SplitList(DDWT.ButtonTextString)
        Dim layout() As String = SplitList(DDWT.ButtonLayoutString)
        Dim lines As Integer = Math.Max(DDWT.ColumnCount, 1)
        Dim border As Integer = Math.Max(DDWT.BorderWidth, 0)
        Dim bh As Integer = If(DDWT.ButtonHeight > 0, DDWT.ButtonHeight, 26)
        Dim bw As Integer = DDWT.ButtonWidth
        If bw <= 0 Then
            bw = 40
            For i As Integer = 0 To count - 1
                bw = Math.Max(bw, ContentWidth(ButtonText(i), ButtonImage(i), Me.Font))
            Next
        End If

        ' A "0" in the layout string leaves its cell empty; the buttons fill the remaining cells in order.
        Dim cells(Math.Max(count - 1, 0)) As Integer
        Dim cell As Integer = 0
        For i As Integer = 0 To count - 1
            While cell < layout.Length AndAlso layout(cell).Trim() = "0"
                cell += 1
            End While
            cells(i) = cell
            cell += 1
        Next
        Dim cellCount As Integer = cell
        Dim rows, cols As Integer
        If DDWT.LayoutOrientation = ButtonLayoutOrientation.Vertical Then
            rows = Math.Min(lines, Math.Max(cellCount, 1))
            cols = CInt(Math.Ceiling(cellCount / lines))
        Else
            cols = Math.Min(lines, Math.Max(cellCount, 1))
            rows = CInt(Math.Ceiling(cellCount / lines))
        End If

        ' Labels go above the 1-based rows listed in LabelLayoutString, with the texts of
        ' LabelTextString in the same order. Without a layout, a label text goes above row 1.
        Dim labelTexts() As String = SplitList(DDWT.LabelTextString)
        Dim labelRows() As String = SplitList(DDWT.LabelLayoutString)
        If labelRows.Length = 0 AndAlso labelTexts.Length > 0 Then
            labelRows = New String() {"1"}
        End If
        Dim rowLabel(rows) As String
        For k As Integer = 0 To labelRows.Length - 1
            Dim r As Integer
            If Integer.TryParse(labelRows(k).Trim(), r) AndAlso r >= 1 AndAlso r <= rows Then
                rowLabel(r - 1) = If(k < labelTexts.Length, labelTexts(k), "")
            End If
        Next

        Dim innerWidth As Integer = Math.Max(cols, 1) * bw
        Dim rowTop(rows) As Integer
        Dim y As Integer = border
        For r As Integer = 0 To rows - 1
            If rowLabel(r) IsNot Nothing Then
                Dim lbl As New Label
                lbl.AutoSize = False
                lbl.Text = rowLabel(r)
                lbl.Font = If(DDWT.LabelFont, DefaultFonts.mySmallLabelFont)
                lbl.ForeColor = DDWT.LabelForeColor
                lbl.BackColor = DDWT.LabelBackgroundColor
                lbl.BackgroundImage = DDWT.LabelBackgroundImage
                lbl.TextAlign = DDWT.LabelTextAlign
                lbl.Padding = DDWT.LabelPadding
                lbl.SetBounds(border, y, innerWidth, If(DDWT.LabelHeight > 0, DDWT.LabelHeight, 26))
                Me.Controls.Add(lbl)
                y += lbl.Height
            End If
            rowTop(r) = y
            y += bh
        Next

        For i As Integer = 0 To count - 1
            Dim r, c As Integer
            If DDWT.LayoutOrientation = ButtonLayoutOrientation.Vertical Then
                r = cells(i) Mod lines
                c = cells(i) \ lines
            Else
                r = cells(i) \ lines
                c = cells(i) Mod lines
            End If
            Dim btn As Button = NewWindowButton(ButtonText(i), ButtonImage(i), DDWT.ButtonImageAlign, DDWT.ButtonTextAlign, DDWT.ButtonTextImageRelation)
            btn.Tag = i
            btn.SetBounds(border + c * bw, rowTop(r), bw, bh)
            Me.Controls.Add(btn)
        Next

        If DDWT.CustomButtonShow Then
            SeparatorRect = New Rectangle(border, y, innerWidth, Math.Max(DDWT.SeparatorHeight, 0))
            y += SeparatorRect.Height
            Dim custom As Button = NewWindowButton(DDWT.CustomButtonText, DDWT.CustomButtonImage, DDWT.CustomButtonImageAlign, DDWT.CustomButtonTextAlign, DDWT.CustomButtonTextImageRelation)
            custom.Tag = -1
            custom.Padding = DDWT.CustomButtonPadding
            custom.SetBounds(border, y, innerWidth, If(DDWT.CustomButtonHeight > 0, DDWT.CustomButtonHeight, bh))
            Me.Controls.Add(custom)
            y += custom.Height
        End If

        Me.ClientSize = New Size(innerWidth + 2 * border, y + border)
    End Sub

    Private Function ButtonText(ByVal i As Integer) As String
        Return If(i < ButtonTexts.Length, ButtonTexts(i), "")
    End Function

    Private Function ButtonImage(ByVal i As Integer) As Image
        If DDWT.B Is Nothing OrElse i + 1 > DDWT.B.GetUpperBound(0) Then
            Return Nothing
        End If
        Return DDWT.B(i + 1).Image
    End Function

    Private Shared Function ContentWidth(ByVal text As String, ByVal img As Image, ByVal f As Font) As Integer
        Dim w As Integer = TextRenderer.MeasureText(text, f).Width + 12
        If img IsNot Nothing Then
            w += img.Width + 4
        End If
        Return w
    End Function

    Private Function NewWindowButton(ByVal text As String, ByVal img As Image, ByVal imageAlign As ContentAlignment, ByVal textAlign As ContentAlignment, ByVal relation As TextImageRelation) As Button
        Dim btn As New Button
        btn.FlatStyle = FlatStyle.Flat
        btn.FlatAppearance.BorderSize = 0
        btn.BackColor = DDWT.BackColor
        btn.Text = text
        btn.Image = img
        btn.ImageAlign = imageAlign
        btn.TextAlign = textAlign
        btn.TextImageRelation = relation
        btn.Font = Me.Font
        btn.ForeColor = DDWT.ButtonTextColor
        btn.UseCompatibleTextRendering = DDWT.ButtonUseCompatibleTextRendering
        btn.BackgroundImageLayout = DDWT.ButtonBackgroundImageLayout
        btn.TabStop = True
        AddHandler btn.Click, AddressOf WindowButton_Click
        Return btn
    End Function

    ''' <summary>
    ''' Stores the choice in the owner and closes the window. Closing makes the PopupWindowHelper
    ''' report PopupClosed, on which the owner raises ButtonClicked or CustomButtonClicked.
    ''' </summary>
    Private Sub WindowButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim index As Integer = CInt(DirectCast(sender, Button).Tag)
        If OwnerButton IsNot Nothing Then
            OwnerButton.SelectedIndex = index
            If index = -1 Then
                OwnerButton.SelectedImage = DDWT.CustomButtonImage
                OwnerButton.SelectedText = DDWT.CustomButtonText
            Else
                OwnerButton.SelectedImage = ButtonImage(index)
                OwnerButton.SelectedText = ButtonText(index)
            End If
        End If
        ButtonWasClicked = True
        Me.Close()
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            EscapePressed = True
            Me.Close()
            Return True
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Not SeparatorRect.IsEmpty Then
            Using b As New SolidBrush(DDWT.SeparatorColor)
                e.Graphics.FillRectangle(b, SeparatorRect)
            End Using
        End If
        If DDWT.BorderWidth > 0 Then
            Using p As New Pen(DDWT.BorderColor, DDWT.BorderWidth)
                p.Alignment = Drawing2D.PenAlignment.Inset
                e.Graphics.DrawRectangle(p, 0, 0, Me.ClientSize.Width - 1, Me.ClientSize.Height - 1)
            End Using
        End If
    End Sub

End Class
