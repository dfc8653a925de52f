' Small working replacement of the TX Text Control library for this project (PASS 2025).
' Pagination and printing: reads the RichTextBox's RTF into paragraphs of styled runs (a small RTF reader),
' lays them out on pages (word wrap, tabs, indents, shading, images) in points, and draws a page and the
' header/footer with its page number. TextControl.Pages and Print/PrintPreview use it.

Imports System.Text

Namespace TXTextControl

    Friend Class PrintLayout

        Friend Class ParaRecord
            Public Position As Integer
            Public LeftIndent As Integer
            Public HangingIndent As Integer
            Public Tabs As Integer()
            Public Back As Color
        End Class

        Friend Class Run
            Public Text As New StringBuilder()
            Public Offset As Integer
            Public FontName As String
            Public HalfPoints As Integer
            Public Style As FontStyle
            Public ForeColor As Color
            Public Back As Color
        End Class

        Friend Class Para
            Public Start As Integer
            Public Runs As New List(Of Run)
            Public LeftIndent, FirstIndent As Integer
            Public Tabs As New List(Of Integer)
        End Class

        Friend Class Item
            Public Text As String
            Public Font As Font
            Public ForeColor As Color
            Public Back As Color
            Public Picture As System.Drawing.Image
            Public X, Width, Height, Ascent As Single
        End Class

        Friend Class LayoutLine
            Public Items As New List(Of Item)
            Public Y, Height, Ascent As Single
            Public Back As Color = Color.Empty
            Public BackLeft As Single
        End Class

        Friend Class Page
            Public Lines As New List(Of LayoutLine)
        End Class

        Private Class RtfState
            Public FontIndex As Integer
            Public HalfPoints As Integer = 24
            Public Style As FontStyle
            Public ColorIndex As Integer
            Public BackIndex As Integer
            Public Dest As String = ""
            Public UC As Integer = 1
            Public Function Clone() As RtfState
                Return CType(MemberwiseClone(), RtfState)
            End Function
        End Class

        Private Shared ReadOnly Ansi As Encoding = GetAnsi()
        Private Shared Function GetAnsi() As Encoding
            Try
                Return Encoding.GetEncoding(1252)
            Catch ex As Exception
                Return Encoding.GetEncoding(28591)
            End Try
        End Function

        ''' <summary>Reads RTF into paragraphs; text offsets count one character per paragraph break, as RichTextBox.Text does.</summary>
        Friend Shared Function ReadParagraphs(ByVal rtf As String) As List(Of Para)
            Dim paras As New List(Of Para)
            Dim fonts As New Dictionary(Of Integer, String)
            Dim colors As New List(Of Color)
            Dim st As New RtfState()
            Dim stack As New Stack(Of RtfState)
            Dim para As New Para()
            paras.Add(para)
            Dim offset As Integer = 0
            Dim fontName As New StringBuilder()
            Dim fontDef As Integer = 0
            Dim r, gr, b As Integer
            Dim colorSet As Boolean = False
            Dim skipChars As Integer = 0
            Dim li, fi As Integer
            Dim tabs As New List(Of Integer)

            Dim emit = Sub(c As Char)
                           If skipChars > 0 Then
                               skipChars -= 1
                               Return
                           End If
                           Select Case st.Dest
                               Case ""
                                   If c = vbLf(0) Then
                                       para.LeftIndent = li : para.FirstIndent = fi : para.Tabs = New List(Of Integer)(tabs)
                                       offset += 1
                                       para = New Para() With {.Start = offset}
                                       paras.Add(para)
                                       Return
                                   End If
                                   Dim fn As String = If(fonts.ContainsKey(st.FontIndex), fonts(st.FontIndex), "Arial")
                                   Dim fc As Color = If(st.ColorIndex >= 0 AndAlso st.ColorIndex < colors.Count AndAlso Not colors(st.ColorIndex).IsEmpty, colors(st.ColorIndex), Color.Black)
                                   Dim bc As Color = If(st.BackIndex > 0 AndAlso st.BackIndex < colors.Count, colors(st.BackIndex), Color.Empty)
                                   Dim last As Run = If(para.Runs.Count > 0, para.Runs(para.Runs.Count - 1), Nothing)
                                   If last Is Nothing OrElse last.FontName <> fn OrElse last.HalfPoints <> st.HalfPoints OrElse last.Style <> st.Style OrElse last.ForeColor <> fc OrElse last.Back <> bc Then
                                       last = New Run() With {.Offset = offset, .FontName = fn, .HalfPoints = st.HalfPoints, .Style = st.Style, .ForeColor = fc, .Back = bc}
                                       para.Runs.Add(last)
                                   End If
                                   last.Text.Append(c)
                                   offset += 1
                               Case "fonttbl"
                                   If c = ";"c Then
                                       fonts(fontDef) = fontName.ToString().Trim()
                                       fontName.Clear()
                                   Else
                                       fontName.Append(c)
                                   End If
                               Case "colortbl"
                                   If c = ";"c Then
                                       colors.Add(If(colorSet, Color.FromArgb(r, gr, b), Color.Empty))
                                       r = 0 : gr = 0 : b = 0 : colorSet = False
                                   End If
                           End Select
                       End Sub

            Dim i As Integer = 0
            Dim n As Integer = rtf.Length
            While i < n
                Dim c As Char = rtf(i)
                Select Case c
                    Case "{"c
                        stack.Push(st.Clone())
                        i += 1
                    Case "}"c
                        If stack.Count > 0 Then st = stack.Pop()
                        i += 1
                    Case vbCr(0), vbLf(0)
                        i += 1
                    Case "\"c
                        If i + 1 >= n Then Exit While
                        Dim c1 As Char = rtf(i + 1)
                        If Char.IsLetter(c1) Then
                            Dim j As Integer = i + 1
                            While j < n AndAlso Char.IsLetter(rtf(j))
                                j += 1
                            End While
                            Dim word As String = rtf.Substring(i + 1, j - i - 1)
                            Dim k As Integer = j
                            If k < n AndAlso (rtf(k) = "-"c OrElse Char.IsDigit(rtf(k))) Then
                                k += 1
                                While k < n AndAlso Char.IsDigit(rtf(k))
                                    k += 1
                                End While
                            End If
                            Dim hasParam As Boolean = k > j
                            Dim param As Integer = 0
                            If hasParam Then Integer.TryParse(rtf.Substring(j, k - j), param)
                            If k < n AndAlso rtf(k) = " "c Then k += 1
                            i = k
                            If st.Dest = "skip" Then Continue While
                            ' Table keywords such as cell and row are not handled, so table text
                            ' runs on as ordinary paragraph text. TX Text Control lays out and
                            ' prints tables as real table structures.
                            Select Case word
                                Case "fonttbl", "colortbl"
                                    st.Dest = word
                                ' Picture, field-instruction, object, list-table and header/footer
                                ' groups in the RTF are skipped here, so printed pages carry only
                                ' the plain text around them. Images come back only through the
                                ' control's own image list. TX Text Control lays out fields, lists
                                ' and headers as part of the document itself.
                                Case "stylesheet", "info", "pict", "header", "footer", "headerl", "headerr", "headerf", "footerl", "footerr", "footerf", "fldinst", "object", "listtable", "listoverridetable", "themedata", "latentstyles"
                                    st.Dest = "skip"
                                Case "f"
                                    If st.Dest = "fonttbl" Then fontDef = param Else st.FontIndex = param
                                Case "red" : r = param : colorSet = True
                                Case "green" : gr = param : colorSet = True
                                Case "blue" : b = param : colorSet = True
                                Case "fs" : st.HalfPoints = If(hasParam, param, 24)
                                Case "b" : st.Style = If(hasParam AndAlso param = 0, st.Style And Not FontStyle.Bold, st.Style Or FontStyle.Bold)
                                Case "i" : st.Style = If(hasParam AndAlso param = 0, st.Style And Not FontStyle.Italic, st.Style Or FontStyle.Italic)
                                Case "ul" : st.Style = If(hasParam AndAlso param = 0, st.Style And Not FontStyle.Underline, st.Style Or FontStyle.Underline)
                                Case "ulnone" : st.Style = st.Style And Not FontStyle.Underline
                                Case "strike" : st.Style = If(hasParam AndAlso param = 0, st.Style And Not FontStyle.Strikeout, st.Style Or FontStyle.Strikeout)
                                Case "cf" : st.ColorIndex = param
                                Case "highlight", "cb", "chcbpat" : st.BackIndex = param
                                Case "plain"
                                    st.FontIndex = 0 : st.HalfPoints = 24 : st.Style = FontStyle.Regular : st.ColorIndex = 0 : st.BackIndex = 0
                                Case "pard"
                                    li = 0 : fi = 0 : tabs.Clear()
                                Case "li" : li = param
                                Case "fi" : fi = param
                                Case "tx" : tabs.Add(param)
                                Case "uc" : st.UC = param
                                Case "u"
                                    emit(ChrW(If(param < 0, param + 65536, param)))
                                    skipChars = st.UC
                                Case "par", "line" : emit(vbLf(0))
                                Case "tab" : emit(vbTab(0))
                                Case "emdash" : emit(ChrW(&H2014))
                                Case "endash" : emit(ChrW(&H2013))
                                Case "bullet" : emit(ChrW(&H2022))
                                Case "lquote" : emit(ChrW(&H2018))
                                Case "rquote" : emit(ChrW(&H2019))
                                Case "ldblquote" : emit(ChrW(&H201C))
                                Case "rdblquote" : emit(ChrW(&H201D))
                            End Select
                        Else
                            Select Case c1
                                Case "'"c
                                    If st.Dest <> "skip" AndAlso i + 3 < n + 1 Then
                                        Dim code As Integer
                                        If Integer.TryParse(rtf.Substring(i + 2, Math.Min(2, n - i - 2)), Globalization.NumberStyles.HexNumber, Nothing, code) Then
                                            emit(Ansi.GetString(New Byte() {CByte(code)})(0))
                                        End If
                                    End If
                                    i += 4
                                    Continue While
                                Case "*"c
                                    st.Dest = "skip"
                                Case "~"c
                                    If st.Dest <> "skip" Then emit(ChrW(160))
                                Case "_"c
                                    If st.Dest <> "skip" Then emit("-"c)
                                Case "\"c, "{"c, "}"c
                                    If st.Dest <> "skip" Then emit(c1)
                            End Select
                            i += 2
                        End If
                    Case Else
                        If st.Dest <> "skip" Then emit(c)
                        i += 1
                End Select
            End While
            para.LeftIndent = li : para.FirstIndent = fi : para.Tabs = New List(Of Integer)(tabs)
            ' The writer closes the last paragraph with \par; the text has no break there.
            If paras.Count > 1 AndAlso paras(paras.Count - 1).Runs.Count = 0 Then paras.RemoveAt(paras.Count - 1)
            Return paras
        End Function

        ''' <summary>Lays the document out on pages of the control's page size and margins, in points.</summary>
        Friend Shared Function Paginate(ByVal tc As TextControl, ByVal g As Graphics) As List(Of Page)
            Dim pageW As Single = If(tc.Landscape, tc.PageSize.Height, tc.PageSize.Width) / 20.0F
            Dim pageH As Single = If(tc.Landscape, tc.PageSize.Width, tc.PageSize.Height) / 20.0F
            Dim contentW As Single = Math.Max(36.0F, pageW - (tc.PageMargins.Left + tc.PageMargins.Right) / 20.0F)
            Dim contentH As Single = Math.Max(36.0F, pageH - (tc.PageMargins.Top + tc.PageMargins.Bottom) / 20.0F)
            Dim fmt As StringFormat = MeasureFormat()
            Dim fonts As New Dictionary(Of String, Font)
            Dim getFont = Function(name As String, halfPts As Integer, style As FontStyle) As Font
                              Dim key As String = name & "|" & halfPts & "|" & CInt(style)
                              Dim f As Font = Nothing
                              If Not fonts.TryGetValue(key, f) Then
                                  f = New Font(name, Math.Max(1, halfPts) / 2.0F, style, GraphicsUnit.Pixel)
                                  fonts(key) = f
                              End If
                              Return f
                          End Function
            Dim images = tc.Images.List.ToDictionary(Function(m) m.Position)
            Dim records = tc.ParaRecords.OrderBy(Function(rr) rr.Position).ToList()

            Dim pages As New List(Of Page)
            Dim page As New Page()
            pages.Add(page)
            Dim y As Single = 0

            For Each p In ReadParagraphs(tc.Box.Rtf)
                Dim rec As ParaRecord = records.LastOrDefault(Function(rr) rr.Position <= p.Start)
                Dim leftTw As Integer = If(rec IsNot Nothing, rec.LeftIndent, p.LeftIndent)
                Dim firstTw As Integer = If(rec IsNot Nothing, rec.LeftIndent + rec.HangingIndent, p.LeftIndent + p.FirstIndent)
                Dim stops As List(Of Single) = If(rec IsNot Nothing AndAlso rec.Tabs IsNot Nothing, rec.Tabs.Select(Function(t) t / 20.0F).ToList(), p.Tabs.Select(Function(t) t / 20.0F).ToList())
                Dim shade As Color = If(rec IsNot Nothing AndAlso rec.Back.A > 0 AndAlso rec.Back <> Color.White, rec.Back, Color.Empty)
                Dim left As Single = Math.Min(contentW - 18, leftTw / 20.0F)
                Dim x As Single = Math.Max(0, Math.Min(contentW - 18, firstTw / 20.0F))
                Dim line As New LayoutLine() With {.Back = shade, .BackLeft = Math.Min(left, x)}
                Dim defaultFont As Font = If(p.Runs.Count > 0, getFont(p.Runs(0).FontName, p.Runs(0).HalfPoints, p.Runs(0).Style), getFont("Arial", 20, FontStyle.Regular))

                Dim finishLine = Sub()
                                     Dim asc As Single = 0, desc As Single = 0
                                     For Each it In line.Items
                                         asc = Math.Max(asc, it.Ascent)
                                         desc = Math.Max(desc, it.Height - it.Ascent)
                                     Next
                                     If line.Items.Count = 0 Then
                                         asc = Ascent(defaultFont)
                                         desc = defaultFont.GetHeight(g) - asc
                                     End If
                                     line.Ascent = asc
                                     line.Height = asc + desc
                                     If y + line.Height > contentH AndAlso page.Lines.Count > 0 Then
                                         page = New Page()
                                         pages.Add(page)
                                         y = 0
                                     End If
                                     line.Y = y
                                     y += line.Height
                                     page.Lines.Add(line)
                                     line = New LayoutLine() With {.Back = shade, .BackLeft = left}
                                     x = left
                                 End Sub

                For Each run In p.Runs
                    Dim font As Font = getFont(run.FontName, run.HalfPoints, run.Style)
                    Dim text As String = run.Text.ToString()
                    Dim k As Integer = 0
                    While k < text.Length
                        Dim ch As Char = text(k)
                        If ch = TextControl.ImageChar Then
                            Dim img As Image = Nothing
                            If images.TryGetValue(run.Offset + k, img) AndAlso img.Picture IsNot Nothing Then
                                Dim sz = img.ScaledTwips
                                Dim iw As Single = Math.Min(contentW, sz.Width / 20.0F), ih As Single = Math.Min(contentH, sz.Height / 20.0F)
                                If x + iw > contentW AndAlso line.Items.Count > 0 Then finishLine()
                                line.Items.Add(New Item With {.Picture = img.Picture, .X = x, .Width = iw, .Height = ih, .Ascent = ih})
                                x += iw
                            End If
                            k += 1
                            Continue While
                        End If
                        If ch = vbTab(0) Then
                            Dim nextStop As Single = stops.Where(Function(s) s > x + 0.5F).DefaultIfEmpty(CSng(Math.Floor((x + 0.5F) / 36.0F) + 1) * 36.0F).First()
                            If nextStop > contentW Then
                                finishLine()
                            Else
                                line.Items.Add(New Item With {.Text = "", .Font = font, .ForeColor = run.ForeColor, .Back = run.Back, .X = x, .Width = nextStop - x, .Height = font.GetHeight(g), .Ascent = Ascent(font)})
                                x = nextStop
                            End If
                            k += 1
                            Continue While
                        End If
                        ' A word with its trailing spaces.
                        Dim e As Integer = k
                        While e < text.Length AndAlso text(e) <> " "c AndAlso text(e) <> vbTab(0) AndAlso text(e) <> TextControl.ImageChar
                            e += 1
                        End While
                        While e < text.Length AndAlso text(e) = " "c
                            e += 1
                        End While
                        Dim word As String = text.Substring(k, e - k)
                        Dim w As Single = g.MeasureString(word, font, PointF.Empty, fmt).Width
                        Dim wTrim As Single = If(word.EndsWith(" "), g.MeasureString(word.TrimEnd(" "c), font, PointF.Empty, fmt).Width, w)
                        If x + wTrim > contentW AndAlso line.Items.Count > 0 Then finishLine()
                        line.Items.Add(New Item With {.Text = word, .Font = font, .ForeColor = run.ForeColor, .Back = run.Back, .X = x, .Width = w, .Height = font.GetHeight(g), .Ascent = Ascent(font)})
                        x += w
                        k = e
                    End While
                Next
                finishLine()
            Next
            Return pages
        End Function

        ''' <summary>Makes one world unit one point: pixel page unit scaled by dpi/72 (text and images then agree on
        ''' every GDI+, including libgdiplus). Fonts are created in GraphicsUnit.Pixel with their size in points.</summary>
        Friend Shared Sub PrepareGraphics(ByVal g As Graphics)
            g.PageUnit = GraphicsUnit.Pixel
            g.ResetTransform()
            g.ScaleTransform(g.DpiX / 72.0F, g.DpiY / 72.0F)
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        End Sub

        Private Shared Function Ascent(ByVal f As Font) As Single
            Dim fam = f.FontFamily
            Return f.Size * fam.GetCellAscent(f.Style) / CSng(Math.Max(1, fam.GetEmHeight(f.Style)))
        End Function

        Private Shared Function MeasureFormat() As StringFormat
            Dim fmt As StringFormat = CType(StringFormat.GenericTypographic.Clone(), StringFormat)
            fmt.FormatFlags = fmt.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces Or StringFormatFlags.NoWrap
            Return fmt
        End Function

        ''' <summary>Draws one page on a Graphics prepared by PrepareGraphics.</summary>
        Friend Shared Function DrawPage(ByVal tc As TextControl, ByVal g As Graphics, ByVal page As Page, ByVal number As Integer) As Boolean
            Dim pageW As Single = If(tc.Landscape, tc.PageSize.Height, tc.PageSize.Width) / 20.0F
            Dim W As Single = pageW - (tc.PageMargins.Left + tc.PageMargins.Right) / 20.0F
            Dim ox As Single = tc.PageMargins.Left / 20.0F, oy As Single = tc.PageMargins.Top / 20.0F
            Dim fmt As StringFormat = MeasureFormat()
            For Each line In page.Lines
                If Not line.Back.IsEmpty Then
                    Using br As New SolidBrush(line.Back)
                        g.FillRectangle(br, ox + line.BackLeft, oy + line.Y, W - line.BackLeft, line.Height)
                    End Using
                End If
                For Each it In line.Items
                    Dim top As Single = oy + line.Y + line.Ascent - it.Ascent
                    If it.Picture IsNot Nothing Then
                        g.DrawImage(it.Picture, ox + it.X, top, it.Width, it.Height)
                        Continue For
                    End If
                    If Not it.Back.IsEmpty AndAlso it.Back.A > 0 AndAlso it.Back <> Color.White Then
                        Using br As New SolidBrush(it.Back)
                            g.FillRectangle(br, ox + it.X, top, it.Width, it.Height)
                        End Using
                    End If
                    If it.Text.Length > 0 Then
                        Using br As New SolidBrush(it.ForeColor)
                            g.DrawString(it.Text, it.Font, br, ox + it.X, top, fmt)
                        End Using
                    End If
                Next
            Next
            Return True
        End Function

        ''' <summary>Draws the headers and footers of a page: tab-separated parts left / right (or left / centre / right).</summary>
        Friend Shared Sub DrawHeaders(ByVal tc As TextControl, ByVal g As Graphics, ByVal number As Integer)
            Dim pageW As Single = If(tc.Landscape, tc.PageSize.Height, tc.PageSize.Width) / 20.0F
            Dim pageH As Single = If(tc.Landscape, tc.PageSize.Width, tc.PageSize.Height) / 20.0F
            Dim ox As Single = tc.PageMargins.Left / 20.0F
            Dim W As Single = pageW - (tc.PageMargins.Left + tc.PageMargins.Right) / 20.0F
            ' Every header and footer is drawn in one fixed Arial font in black, with its text
            ' split at tabs into left/right or left/centre/right parts. Any formatting of its own
            ' is ignored. In TX Text Control, headers and footers are formatted text parts laid
            ' out like the main text.
            Using f As New Font("Arial", 9.0F, FontStyle.Regular, GraphicsUnit.Pixel)
                For Each h In tc.HeadersAndFooters.List
                    Dim text As String = h.TextForPage(number)
                    If text.Trim().Length = 0 Then Continue For
                    Dim y As Single = If(h.Type = HeaderFooterType.Footer, pageH - tc.PageMargins.Bottom / 20.0F / 2, tc.PageMargins.Top / 20.0F / 2 - f.GetHeight(g))
                    Dim parts() As String = text.Split(vbTab(0))
                    Dim aligns() As StringAlignment
                    If parts.Length >= 3 Then
                        aligns = {StringAlignment.Near, StringAlignment.Center, StringAlignment.Far}
                    Else
                        aligns = {StringAlignment.Near, StringAlignment.Far}
                    End If
                    For k As Integer = 0 To Math.Min(parts.Length, aligns.Length) - 1
                        Using sf As New StringFormat() With {.Alignment = aligns(k)}
                            g.DrawString(parts(k), f, Brushes.Black, New RectangleF(ox, y, W, f.GetHeight(g) * 1.5F), sf)
                        End Using
                    Next
                Next
            End Using
        End Sub
    End Class

End Namespace
