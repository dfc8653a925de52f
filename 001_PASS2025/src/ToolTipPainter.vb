''' <summary>
''' Owner-draws tooltips from one shared layout, CurrentFormat. ApplyToolTips walks a control tree,
''' and for each control that has tooltip text it sets that text again and calls PrepareToolTipText,
''' which splits it into one run per line. DrawToolTip then paints a vertical gradient, a gray
''' border and each run at its stored position. Because CurrentFormat is shared, it holds the layout
''' of whichever text was prepared last.
''' </summary>
Module ToolTipPainter
    Private CurrentFormat As RichTextFormatter.FormatState
    Private TopColor As Color = Color.White
    Private BottomColor As Color = Color.FromArgb(169, 169, 169)
    Private BorderColor As Color = Color.Gray
    Private MaxWidth As Integer = MeasureHelper.ScaleLength(735, 0)
    ''' <summary>
    ''' The width taken off here becomes the margin on both sides, so each side gets half of the
    ''' scaled 107.
    ''' </summary>
    Private ContentWidth As Integer = MaxWidth - MeasureHelper.ScaleLength(107, 0)
    Public IsDrawing As Boolean
    Friend Sub DrawToolTip(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs)
        ' The gradient is disposed in Finally so it is released even if filling throws.
        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(e.Bounds, TopColor, BottomColor, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        Try
            e.Graphics.FillRectangle(brush, e.Bounds)
        Finally
            If Not brush Is Nothing Then brush.Dispose()
        End Try
        Dim bounds As Rectangle = e.Bounds
        Dim index As Integer
        Using borderPen As New Pen(BorderColor)
            ' Width and height are reduced by 1 because DrawRectangle draws its right and bottom
            ' edges one pixel past the rectangle, which would fall outside the bounds.
            e.Graphics.DrawRectangle(borderPen, New Rectangle(bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1))
        End Using
        With CurrentFormat
            ' Runs are read from index 1, matching the empty slot 0 that ResetFormat leaves.
            For index = 1 To .RunCount
                With .Runs(index)
                    Using runBrush As New SolidBrush(.ForeColor)
                        e.Graphics.DrawString(.Text, .RunFont, runBrush, .X, .Y)
                    End Using
                End With
            Next
        End With
    End Sub


    Private Sub ApplyToolTips(ByRef tips As ToolTip, ByRef parent As Control)
        Dim tipText As String
        ' Containers are searched recursively, so tooltips on nested controls are also visited.
        For Each child As Control In parent.Controls
            If RichTextFormatter.IsContainer(child) Then
                ApplyToolTips(tips, child)
            Else
                tipText = tips.GetToolTip(child)
                If Len(tipText) > 0 Then
                    ' The text is set again to the same value, and then its layout replaces the
                    ' current contents of CurrentFormat.
                    tips.SetToolTip(child, tipText)
                    PrepareToolTipText(tipText)
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Lays a tooltip's text out into CurrentFormat, which DrawToolTip draws: one run per line of
    ''' the text in the tooltip font, left-aligned at the margin the content width leaves, each
    ''' line below the last. TextSize holds the size the runs need with the margin around them.
    ''' </summary>
    Private Sub PrepareToolTipText(ByVal text As String)
        Dim margin As Integer = (MaxWidth - ContentWidth) \ 2
        Dim y As Integer = margin
        Dim widest As Integer = 0
        RichTextFormatter.ResetFormat(CurrentFormat)
        CurrentFormat.Text = text
        ' Converting CRLF to LF first keeps stray carriage returns out of the lines when splitting
        ' on LF alone.
        For Each line As String In text.Replace(vbCrLf, vbLf).Split(CChar(vbLf))
            ' Measuring with WordBreak within ContentWidth makes a long line's height cover its
            ' wrapped rows, so the next line starts below all of them.
            Dim size As Size = TextRenderer.MeasureText(line, SystemFonts.DefaultFont, New Size(ContentWidth, 0), TextFormatFlags.WordBreak)
            CurrentFormat.RunCount += 1
            ReDim Preserve CurrentFormat.Runs(CurrentFormat.RunCount)
            With CurrentFormat.Runs(CurrentFormat.RunCount)
                .Text = line
                .RunFont = SystemFonts.DefaultFont
                .ForeColor = Color.Black
                .X = margin
                .Y = y
            End With
            y += size.Height
            widest = Math.Max(widest, size.Width)
        Next
        ' The height adds the bottom margin to the running y; with a margin of 10 and two 15-pixel
        ' lines, y goes 10, 25, 40, which gives a height of 50.
        CurrentFormat.TextSize = New Size(widest + 2 * margin, y + margin)
    End Sub

End Module
