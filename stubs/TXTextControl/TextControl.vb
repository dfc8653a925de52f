' Small working replacement of the TX Text Control library for this project (PASS 2025).
' TextControl: a report editor built on the machine's RichTextBox. The RichTextBox carries the text and its
' character formatting; this class adds what it lacks: images (own list, one placeholder character each,
' shown by PictureBoxes over the text), document targets that follow edits, headers with page-number
' fields, paragraph formats kept for printing, pagination, printing and preview, and Save/Load with the
' images and header embedded in the RTF.

Imports System.IO
Imports System.Drawing.Printing

Namespace TXTextControl

    ''' <summary>
    ''' Wraps a RichTextBox that fills the control and keeps its own lists beside the text: images
    ''' (one placeholder character each, shown by a PictureBox laid over that character), document
    ''' targets, paragraph records and headers. Edits made through its own methods raise _suppress
    ''' so that the box's events ignore them, then call ShiftAnchors to move those anchors. Edits
    ''' typed by the user reach Box_TextChanged instead, which works out the changed range from the
    ''' selection last seen in Box_SelectionChanged. After a change, AfterChange matches the images
    ''' to their placeholders again, drops the cached page layout and moves the overlays. Printing,
    ''' preview and Pages share the pages that PrintLayout.Paginate produces, cached by GetPages
    ''' until InvalidateLayout clears them. Save and Load hand the RTF to RtfFile.
    ''' </summary>
    Public Class TextControl
        Inherits Control

        ''' <summary>The character that stands for an image in the text (U+00A4, written by every RTF writer as \'a4).</summary>
        Public Const ImageChar As Char = ChrW(&HA4)

        Friend WithEvents Box As RichTextBox
        Private ReadOnly _selection As Selection
        Private ReadOnly _paragraphFormat As ParagraphFormat
        Private ReadOnly _lines As LineCollection
        Private ReadOnly _images As ImageCollection
        Private ReadOnly _targets As DocumentTargetCollection
        Private ReadOnly _headers As HeadersAndFootersCollection
        Private _zoom As Integer = 100
        Private _suppress As Integer
        Private _lastLength As Integer
        Private _selStartSeen, _selLengthSeen As Integer
        Private _dpi As Single = 0
        Private _pageCache As List(Of PrintLayout.Page)
        Private _findDialog As Form

        Friend PendingBold As Boolean?
        Friend PendingColor As Color?
        Friend PendingSize As Integer?
        Friend PendingBack As Color?
        Friend PendingFontName As String
        ''' <summary>Paragraph formats set through ParagraphFormat, each in force from its paragraph on (used for printing).</summary>
        Friend ReadOnly ParaRecords As New List(Of PrintLayout.ParaRecord)

        Public Event ImageRightClicked As EventHandler(Of ImageEventArgs)
        Public Event ImageDoubleClicked As EventHandler(Of ImageEventArgs)

        Public Sub New()
            Box = New RichTextBox()
            Box.Dock = DockStyle.Fill
            Box.BorderStyle = BorderStyle.None
            Box.HideSelection = False
            Box.DetectUrls = False
            Box.AcceptsTab = True
            Box.WordWrap = True
            Box.Font = New Font("Arial", 10.0F)
            _selection = New Selection(Me)
            _paragraphFormat = New ParagraphFormat(Me)
            _lines = New LineCollection(Me)
            _images = New ImageCollection(Me)
            _targets = New DocumentTargetCollection(Me)
            _headers = New HeadersAndFootersCollection(Me)
            Controls.Add(Box)
            Size = New Size(400, 300)
            BackColor = Color.White
        End Sub

#Region "Properties"

        Public ReadOnly Property Selection As Selection
            Get
                Return _selection
            End Get
        End Property

        Public ReadOnly Property ParagraphFormat As ParagraphFormat
            Get
                Return _paragraphFormat
            End Get
        End Property

        Public ReadOnly Property Lines As LineCollection
            Get
                Return _lines
            End Get
        End Property

        Public ReadOnly Property Images As ImageCollection
            Get
                Return _images
            End Get
        End Property

        Public ReadOnly Property DocumentTargets As DocumentTargetCollection
            Get
                Return _targets
            End Get
        End Property

        Public ReadOnly Property HeadersAndFooters As HeadersAndFootersCollection
            Get
                Return _headers
            End Get
        End Property

        ''' <summary>All text (paragraph breaks as vbLf, images as ImageChar).</summary>
        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(ByVal value As String)
                ResetDocument()
                Box.SelectAll()
                InsertText(value)
            End Set
        End Property

        ''' <summary>Zoom in percent.</summary>
        Public Property ZoomFactor As Integer
            Get
                Return _zoom
            End Get
            Set(ByVal value As Integer)
                _zoom = Math.Max(2, Math.Min(value, 6400))
                Try
                    Box.ZoomFactor = CSng(_zoom / 100.0)
                Catch ex As ArgumentException
                End Try
                PositionOverlays()
            End Set
        End Property

        ''' <summary>The caret: its text position, 1-based line and location (twips, document coordinates).
        ''' Setting it moves the caret and removes the selection.</summary>
        Public Property InputPosition As InputPosition
            Get
                Dim p As Integer = Box.SelectionStart
                Return New InputPosition(p, Box.GetLineFromCharIndex(p) + 1, DocumentPoint(p))
            End Get
            Set(ByVal value As InputPosition)
                If value Is Nothing Then Return
                ClearPending()
                Box.Select(Math.Max(0, Math.Min(value.TextPosition, Box.TextLength)), 0)
            End Set
        End Property

        ''' <summary>Top-left of the visible part of the document, in twips.</summary>
        Public Property ScrollLocation As Point
            Get
                Dim o = Box.GetPositionFromCharIndex(0)
                Return New Point(PixelsToTwips(Math.Max(0, 1 - o.X)), PixelsToTwips(Math.Max(0, 1 - o.Y)))
            End Get
            Set(ByVal value As Point)
                ScrollToDocumentY(TwipsToPixels(Math.Max(0, value.Y)))
            End Set
        End Property

        ''' <summary>Page size in twips (portrait; Landscape swaps the sides). Default US Letter.</summary>
        Public Property PageSize As Size = New Size(12240, 15840)
        ''' <summary>Page margins in twips (left, top, right, bottom).</summary>
        Friend PageMargins As New Padding(1440, 1440, 1440, 1440)
        Public Property Landscape As Boolean
        ''' <summary>
        ''' ViewMode is only stored in this stub and nothing reads it, so it changes nothing on
        ''' screen, unlike TX Text Control, where it switches how the document is displayed.
        ''' </summary>
        Public Property ViewMode As ViewMode = ViewMode.PageView

        ''' <summary>Number of printed pages of the document.</summary>
        Public ReadOnly Property Pages As Integer
            Get
                Return Math.Max(1, GetPages().Count)
            End Get
        End Property

#End Region

#Region "Editing"

        Public Shadows Function Focus() As Boolean
            Return Box.Focus()
        End Function

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Box.Focus()
        End Sub

        Public Overloads Sub [Select](ByVal start As Integer, ByVal length As Integer)
            ClearPending()
            start = Math.Max(0, Math.Min(start, Box.TextLength))
            Box.Select(start, Math.Max(0, Math.Min(length, Box.TextLength - start)))
        End Sub

        ''' <summary>Deletes the selection.</summary>
        Public Sub Clear()
            If Box.SelectionLength > 0 Then ReplaceSelection("", False)
        End Sub

        Public Sub Copy()
            Dim img = SelectedImage()
            If img IsNot Nothing Then
                Using bmp = img.ToBitmap()
                    Clipboard.SetImage(bmp)
                End Using
                Return
            End If
            If Box.SelectionLength > 0 Then Box.Copy()
        End Sub

        Public Sub Cut()
            Dim img = SelectedImage()
            If img IsNot Nothing Then
                Copy()
                RemoveImage(img)
                Return
            End If
            If Box.SelectionLength = 0 Then Return
            Box.Copy()
            ReplaceSelection("", False)
        End Sub

        Public Sub Paste()
            Dim p As Integer = Box.SelectionStart, l As Integer = Box.SelectionLength
            Dim before As Integer = Box.TextLength
            If Not Clipboard.ContainsText() AndAlso Clipboard.ContainsImage() Then
                ' A picture on the clipboard becomes an image of the document.
                Dim img As New Image()
                Dim ms As New MemoryStream()
                Using pic = Clipboard.GetImage()
                    pic.Save(ms, Imaging.ImageFormat.Png)
                End Using
                img.SetData(ms.ToArray())
                If l > 0 Then ReplaceSelection("", False)
                InsertImage(img, -1)
                Return
            End If
            _suppress += 1
            Try
                Box.Paste()
            Finally
                _suppress -= 1
            End Try
            ShiftAnchors(p, l, Box.TextLength - before + l)
            AfterChange()
        End Sub

        Public Sub Undo()
            Box.Undo()
        End Sub

        Public Sub Redo()
            Box.Redo()
        End Sub

        ''' <summary>Shows a small modeless find dialog working on the text.</summary>
        Public Sub Find()
            If _findDialog IsNot Nothing AndAlso Not _findDialog.IsDisposed Then
                _findDialog.Activate()
                Return
            End If
            Dim f As New Form With {.Text = "Find", .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False, .MinimizeBox = False,
                                    .ShowInTaskbar = False, .ClientSize = New Size(330, 80), .StartPosition = FormStartPosition.CenterParent}
            Dim lbl As New Label With {.Text = "Find what:", .Location = New Point(8, 12), .AutoSize = True}
            Dim tb As New TextBox With {.Location = New Point(80, 9), .Width = 150, .Text = Box.SelectedText}
            Dim mc As New CheckBox With {.Text = "Match case", .Location = New Point(8, 45), .AutoSize = True}
            Dim btn As New Button With {.Text = "Find Next", .Location = New Point(240, 8), .Width = 80}
            Dim cls As New Button With {.Text = "Close", .Location = New Point(240, 42), .Width = 80}
            AddHandler btn.Click, Sub()
                                      If FindNext(tb.Text, mc.Checked) < 0 Then MessageBox.Show(f, "The text was not found.", "Find")
                                  End Sub
            AddHandler cls.Click, Sub() f.Close()
            f.Controls.AddRange(New Control() {lbl, tb, mc, btn, cls})
            f.AcceptButton = btn
            f.CancelButton = cls
            _findDialog = f
            f.Show(FindForm())
        End Sub

        ''' <summary>Selects the next occurrence after the selection (wrapping once to the start); -1 when absent.</summary>
        Friend Function FindNext(ByVal what As String, ByVal matchCase As Boolean) As Integer
            If String.IsNullOrEmpty(what) Then Return -1
            Dim cmp = If(matchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim t As String = Box.Text
            Dim from As Integer = Math.Min(Box.SelectionStart + Math.Max(Box.SelectionLength, 0), t.Length)
            If Box.SelectionLength > 0 Then from = Box.SelectionStart + 1
            Dim i As Integer = t.IndexOf(what, Math.Min(from, t.Length), cmp)
            If i < 0 Then i = t.IndexOf(what, 0, cmp)
            If i >= 0 Then
                Box.Select(i, what.Length)
                Box.ScrollToCaret()
            End If
            Return i
        End Function

        ''' <summary>Shows the font dialog for the selection (or for the text typed next).</summary>
        Public Sub FontDialog()
            Using dlg As New System.Windows.Forms.FontDialog()
                dlg.ShowColor = True
                dlg.Font = If(Box.SelectionFont, Box.Font)
                dlg.Color = Box.SelectionColor
                If dlg.ShowDialog(FindForm()) <> DialogResult.OK Then Return
                PendingFontName = dlg.Font.Name
                PendingSize = CInt(dlg.Font.SizeInPoints * 20)
                PendingBold = dlg.Font.Bold
                PendingColor = dlg.Color
                If Box.SelectionLength > 0 Then
                    _suppress += 1
                    Try
                        Box.SelectionFont = dlg.Font
                        Box.SelectionColor = dlg.Color
                    Finally
                        _suppress -= 1
                    End Try
                    InvalidateLayout()
                End If
            End Using
        End Sub

#End Region

#Region "Save / Load"

        Public Sub Save(ByVal path As String, ByVal streamType As StreamType)
            Save(path, streamType, New SaveSettings())
        End Sub

        ''' <summary>PlainText writes the text; every other type writes RTF with the images as \pict groups and the
        ''' header as a \header group. Images with an ExportFileName are also written to settings.ImageSavePath.</summary>
        Public Sub Save(ByVal path As String, ByVal streamType As StreamType, ByVal settings As SaveSettings)
            If streamType = StreamType.PlainText Then
                File.WriteAllText(path, Box.Text.Replace(CStr(ImageChar), "").Replace(vbLf, vbCrLf))
            Else
                ' This stub writes RTF for every stream type except PlainText, unlike TX Text
                ' Control, which writes each supported format (HTML, Word and others) in that
                ' format.
                File.WriteAllText(path, RtfFile.Compose(Me), RtfFile.FileEncoding)
            End If
            If settings IsNot Nothing AndAlso Not String.IsNullOrEmpty(settings.ImageSavePath) Then
                For Each img In _images.List
                    If String.IsNullOrEmpty(img.ExportFileName) Then Continue For
                    Dim target As String = settings.ImageSavePath
                    If Directory.Exists(target) OrElse target.EndsWith("\") OrElse target.EndsWith("/") Then
                        Directory.CreateDirectory(target)
                        target = IO.Path.Combine(target, IO.Path.GetFileName(img.ExportFileName))
                    End If
                    img.Export(target, img.ExportFilterIndex)
                Next
            End If
        End Sub

        ''' <summary>Replaces the document by the file's content (plain text for PlainText or a file that is not RTF).</summary>
        Public Sub Load(ByVal path As String, ByVal streamType As StreamType)
            Dim content As String = File.ReadAllText(path, RtfFile.FileEncoding)
            ResetDocument()
            ' Any content that does not begin with an RTF header is read as plain text here,
            ' whatever the stream type, unlike TX Text Control, which parses each supported format
            ' it is asked to load.
            If streamType = StreamType.PlainText OrElse Not content.TrimStart().StartsWith("{\rtf") Then
                If streamType = StreamType.PlainText Then content = File.ReadAllText(path)
                _suppress += 1
                Try
                    Box.Text = content.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
                Finally
                    _suppress -= 1
                End Try
            Else
                Dim parsed = RtfFile.Parse(content, Me)
                _suppress += 1
                Try
                    Box.Rtf = parsed.Body
                    ' Some RichTextBoxes read one paragraph break too many at the end: trim back to the saved length.
                    If parsed.TextLength >= 0 AndAlso Box.TextLength > parsed.TextLength AndAlso Box.Text.Substring(parsed.TextLength).Trim(vbLf(0), vbCr(0)).Length = 0 Then
                        Box.Select(parsed.TextLength, Box.TextLength - parsed.TextLength)
                        Box.SelectedText = ""
                    End If
                Finally
                    _suppress -= 1
                End Try
                ParaRecords.AddRange(parsed.ParaRecords)
                _targets.List.AddRange(parsed.Targets)
                For Each h In parsed.Headers
                    _headers.List.Add(h)
                Next
                Dim t As String = Box.Text
                Dim k As Integer = 0
                For i As Integer = 0 To t.Length - 1
                    If t(i) <> ImageChar Then Continue For
                    If k < parsed.Images.Count AndAlso parsed.Images(k) IsNot Nothing Then
                        Dim img = parsed.Images(k)
                        img.Owner = Me
                        img.Position = i
                        _images.List.Add(img)
                        SizePlaceholder(img)
                        CreateOverlay(img)
                    End If
                    k += 1
                Next
            End If
            Box.Select(0, 0)
            AfterChange()
        End Sub

        Private Sub ResetDocument()
            For Each img In _images.List
                DisposeOverlay(img)
            Next
            _images.List.Clear()
            _targets.List.Clear()
            _headers.List.Clear()
            ParaRecords.Clear()
            ClearPending()
            PendingBack = Nothing
            _suppress += 1
            Try
                Box.Clear()
            Finally
                _suppress -= 1
            End Try
            _lastLength = 0
            InvalidateLayout()
        End Sub

#End Region

#Region "Print"

        ''' <summary>Shows the print dialog and prints the document under the given name.</summary>
        Public Sub Print(ByVal documentName As String)
            Try
                Using doc = CreatePrintDocument(documentName)
                    Using dlg As New PrintDialog()
                        dlg.Document = doc
                        dlg.UseEXDialog = True
                        If dlg.ShowDialog(FindForm()) = DialogResult.OK Then doc.Print()
                    End Using
                End Using
            Catch ex As InvalidPrinterException
                MessageBox.Show(FindForm(), ex.Message, documentName)
            End Try
        End Sub

        ''' <summary>Prints the document, after the print dialog when showPrintDialog is True.</summary>
        Public Sub Print(ByVal showPrintDialog As Boolean)
            If showPrintDialog Then
                Print("Document")
                Return
            End If
            Using doc = CreatePrintDocument("Document")
                doc.Print()
            End Using
        End Sub

        Public Sub PrintPreview(ByVal documentName As String)
            If PrinterSettings.InstalledPrinters.Count = 0 Then
                ShowPagePreview(documentName)
                Return
            End If
            Try
                Using doc = CreatePrintDocument(documentName)
                    Using dlg As New PrintPreviewDialog()
                        dlg.Document = doc
                        dlg.Text = documentName
                        dlg.Width = 800
                        dlg.Height = 900
                        dlg.ShowDialog(FindForm())
                    End Using
                End Using
            Catch ex As InvalidPrinterException
                MessageBox.Show(FindForm(), ex.Message, documentName)
            End Try
        End Sub

        ''' <summary>
        ''' The preview without an installed printer (the print preview dialog prints through one): the
        ''' pages drawn as they print, at 100 dpi, one under another in a scrolling window.
        ''' </summary>
        Private Sub ShowPagePreview(ByVal documentName As String)
            Dim pageW As Integer = CInt(If(Landscape, PageSize.Height, PageSize.Width) / 14.4)
            Dim pageH As Integer = CInt(If(Landscape, PageSize.Width, PageSize.Height) / 14.4)
            Dim pages As List(Of PrintLayout.Page) = GetPages()
            Using dlg As New Form()
                dlg.Text = documentName
                dlg.Size = New Size(pageW + 60, 900)
                dlg.StartPosition = FormStartPosition.CenterParent
                dlg.KeyPreview = True
                AddHandler dlg.KeyDown, Sub(sender, e) If e.KeyCode = Keys.Escape Then dlg.Close()
                Dim pagePanel As New FlowLayoutPanel()
                pagePanel.Dock = DockStyle.Fill
                pagePanel.AutoScroll = True
                pagePanel.FlowDirection = FlowDirection.TopDown
                pagePanel.WrapContents = False
                pagePanel.BackColor = Color.Gray
                dlg.Controls.Add(pagePanel)
                For index As Integer = 0 To Math.Max(1, pages.Count) - 1
                    Dim bmp As New Bitmap(pageW, pageH)
                    bmp.SetResolution(100, 100)
                    Using g As Graphics = Graphics.FromImage(bmp)
                        g.Clear(Color.White)
                        PrintLayout.PrepareGraphics(g)
                        If index < pages.Count Then PrintLayout.DrawPage(Me, g, pages(index), index + 1)
                        PrintLayout.DrawHeaders(Me, g, index + 1)
                    End Using
                    Dim pageBox As New PictureBox()
                    pageBox.Size = bmp.Size
                    pageBox.Image = bmp
                    pageBox.Margin = New Padding(10)
                    pagePanel.Controls.Add(pageBox)
                Next
                dlg.ShowDialog(FindForm())
                For Each pageBox As PictureBox In pagePanel.Controls
                    pageBox.Image.Dispose()
                Next
            End Using
        End Sub

        Public Sub PrintPreview(ByVal showPrintButton As Boolean)
            PrintPreview("Print Preview")
        End Sub

        ''' <summary>A PrintDocument that prints this document page by page, with its header and page numbers.</summary>
        Public Function CreatePrintDocument(ByVal documentName As String) As PrintDocument
            Dim doc As New PrintDocument()
            doc.DocumentName = If(documentName, "")
            doc.DefaultPageSettings.Landscape = Landscape
            doc.DefaultPageSettings.PaperSize = New PaperSize("Custom", CInt(PageSize.Width / 14.4), CInt(PageSize.Height / 14.4))
            doc.DefaultPageSettings.Margins = New Margins(CInt(PageMargins.Left / 14.4), CInt(PageMargins.Right / 14.4), CInt(PageMargins.Top / 14.4), CInt(PageMargins.Bottom / 14.4))
            Dim pages As List(Of PrintLayout.Page) = Nothing
            Dim index As Integer = 0
            AddHandler doc.BeginPrint, Sub(s, e)
                                           pages = Nothing
                                           index = 0
                                       End Sub
            AddHandler doc.PrintPage, Sub(s, e)
                                          PrintLayout.PrepareGraphics(e.Graphics)
                                          If pages Is Nothing Then pages = PrintLayout.Paginate(Me, e.Graphics)
                                          If pages.Count > 0 Then PrintLayout.DrawPage(Me, e.Graphics, pages(index), index + 1)
                                          PrintLayout.DrawHeaders(Me, e.Graphics, index + 1)
                                          index += 1
                                          e.HasMorePages = index < pages.Count
                                      End Sub
            Return doc
        End Function

        ''' <summary>The laid-out pages (cached until the document changes).</summary>
        Friend Function GetPages() As List(Of PrintLayout.Page)
            If _pageCache Is Nothing Then
                Using bmp As New Bitmap(1, 1)
                    bmp.SetResolution(600, 600)
                    Using g = Graphics.FromImage(bmp)
                        PrintLayout.PrepareGraphics(g)
                        _pageCache = PrintLayout.Paginate(Me, g)
                    End Using
                End Using
            End If
            Return _pageCache
        End Function

        Friend Sub InvalidateLayout()
            _pageCache = Nothing
        End Sub

#End Region

#Region "Text changes and anchors"

        Friend Sub ClearPending()
            PendingBold = Nothing
            PendingColor = Nothing
            PendingSize = Nothing
            PendingFontName = Nothing
        End Sub

        ''' <summary>Replaces the selection by text (line breaks become vbLf) and formats it with the pending format.</summary>
        Friend Sub InsertText(ByVal value As String)
            ReplaceSelection(If(value, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf), True)
        End Sub

        Private Sub ReplaceSelection(ByVal s As String, ByVal format As Boolean)
            Dim p As Integer = Box.SelectionStart, l As Integer = Box.SelectionLength
            ' Text typed after an image would take the placeholder's format: take the format before the image.
            Dim baseFont As Font = Nothing, baseColor As Color = Box.ForeColor
            If format AndAlso p > 0 AndAlso Box.Text(p - 1) = ImageChar AndAlso _images.List.Any(Function(m) m.Position = p - 1) Then
                Dim q As Integer = p - 1
                While q > 0 AndAlso Box.Text(q - 1) = ImageChar
                    q -= 1
                End While
                baseFont = Box.Font
                If q > 0 Then
                    _suppress += 1
                    Try
                        Box.Select(q - 1, 1)
                        baseFont = If(Box.SelectionFont, Box.Font)
                        baseColor = Box.SelectionColor
                        Box.Select(p, l)
                    Finally
                        _suppress -= 1
                    End Try
                End If
            End If
            _suppress += 1
            Try
                Box.SelectedText = s
            Finally
                _suppress -= 1
            End Try
            ShiftAnchors(p, l, s.Length)
            If baseFont IsNot Nothing AndAlso s.Length > 0 Then
                _suppress += 1
                Try
                    Box.Select(p, s.Length)
                    Box.SelectionFont = baseFont
                    Box.SelectionColor = baseColor
                Finally
                    _suppress -= 1
                End Try
            End If
            If format AndAlso s.Length > 0 Then ApplyCharFormat(p, s.Length)
            Box.Select(p + s.Length, 0)
            AfterChange()
        End Sub

        ''' <summary>Applies the pending font attributes, colour and paragraph shading to a range.</summary>
        Friend Sub ApplyCharFormat(ByVal start As Integer, ByVal length As Integer)
            If length <= 0 Then Return
            Dim os As Integer = Box.SelectionStart, ol As Integer = Box.SelectionLength
            _suppress += 1
            Try
                Box.Select(start, length)
                If PendingBold.HasValue OrElse PendingSize.HasValue OrElse PendingFontName IsNot Nothing Then
                    Dim f As Font = If(Box.SelectionFont, Box.Font)
                    Dim style As FontStyle = f.Style
                    If PendingBold.HasValue Then style = If(PendingBold.Value, style Or FontStyle.Bold, style And Not FontStyle.Bold)
                    Dim size As Single = If(PendingSize.HasValue, Math.Max(1.0F, PendingSize.Value / 20.0F), f.SizeInPoints)
                    Box.SelectionFont = New Font(If(PendingFontName, f.FontFamily.Name), size, style, GraphicsUnit.Point)
                End If
                If PendingColor.HasValue Then Box.SelectionColor = PendingColor.Value
                If PendingBack.HasValue Then Box.SelectionBackColor = PendingBack.Value
            Finally
                Box.Select(os, ol)
                _suppress -= 1
            End Try
            InvalidateLayout()
        End Sub

        Friend Sub ApplyBackColor(ByVal start As Integer, ByVal length As Integer, ByVal c As Color)
            Dim os As Integer = Box.SelectionStart, ol As Integer = Box.SelectionLength
            _suppress += 1
            Try
                Box.Select(start, length)
                Box.SelectionBackColor = c
            Finally
                Box.Select(os, ol)
                _suppress -= 1
            End Try
            InvalidateLayout()
        End Sub

        ''' <summary>Keeps the paragraph format in force from the current paragraph on (for printing).</summary>
        Friend Sub RecordParagraph(ByVal pf As ParagraphFormat)
            Dim p As Integer = ParagraphStart(Box.SelectionStart)
            ParaRecords.RemoveAll(Function(r) r.Position >= p)
            ParaRecords.Add(New PrintLayout.ParaRecord With {.Position = p, .LeftIndent = pf.LeftIndent, .HangingIndent = pf.HangingIndent,
                                                             .Tabs = pf.TabPositions.Where(Function(t) t > 0).Distinct().OrderBy(Function(t) t).ToArray(),
                                                             .Back = pf.BackColor})
            InvalidateLayout()
        End Sub

        Friend Function ParagraphStart(ByVal pos As Integer) As Integer
            Dim t As String = Box.Text
            pos = Math.Max(0, Math.Min(pos, t.Length))
            If pos = 0 Then Return 0
            Dim i As Integer = t.LastIndexOf(vbLf(0), pos - 1)
            Return i + 1
        End Function

        Friend Function ParagraphEnd(ByVal pos As Integer) As Integer
            Dim t As String = Box.Text
            pos = Math.Max(0, Math.Min(pos, t.Length))
            Dim i As Integer = t.IndexOf(vbLf(0), pos)
            Return If(i < 0, t.Length, i)
        End Function

        ''' <summary>Moves targets, images and paragraph records after a change at p that removed `removed`
        ''' characters and inserted `inserted`. Images inside the removed range are dropped.</summary>
        Friend Sub ShiftAnchors(ByVal p As Integer, ByVal removed As Integer, ByVal inserted As Integer)
            Dim delta As Integer = inserted - removed
            For Each t In _targets.List
                If t.Start >= p + removed Then
                    t.Start += delta
                ElseIf t.Start > p Then
                    t.Start = p
                End If
            Next
            For Each r In ParaRecords
                ' A record stays at its paragraph start when text is inserted right there.
                If r.Position >= p + removed AndAlso r.Position > p Then
                    r.Position += delta
                ElseIf r.Position > p Then
                    r.Position = p
                End If
            Next
            For Each img In _images.List.ToList()
                If img.Position >= p + removed Then
                    img.Position += delta
                ElseIf img.Position >= p AndAlso removed > 0 Then
                    DisposeOverlay(img)
                    img.Owner = Nothing
                    _images.List.Remove(img)
                End If
            Next
            _lastLength = Box.TextLength
        End Sub

        ''' <summary>Checks the images against their placeholders, then refreshes layout and overlays.</summary>
        Private Sub AfterChange()
            Dim t As String = Box.Text
            If _images.List.Any(Function(i) i.Position < 0 OrElse i.Position >= t.Length OrElse t(i.Position) <> ImageChar) Then
                Dim slots As New List(Of Integer)
                For i As Integer = 0 To t.Length - 1
                    If t(i) = ImageChar Then slots.Add(i)
                Next
                If slots.Count = _images.List.Count Then
                    _images.List.Sort(Function(a, b) a.Position.CompareTo(b.Position))
                    For k As Integer = 0 To slots.Count - 1
                        _images.List(k).Position = slots(k)
                    Next
                Else
                    For Each img In _images.List.ToList()
                        If img.Position < 0 OrElse img.Position >= t.Length OrElse t(img.Position) <> ImageChar Then
                            DisposeOverlay(img)
                            img.Owner = Nothing
                            _images.List.Remove(img)
                        End If
                    Next
                End If
            End If
            _images.List.Sort(Function(a, b) a.Position.CompareTo(b.Position))
            _lastLength = Box.TextLength
            InvalidateLayout()
            PositionOverlays()
        End Sub

        Private Sub Box_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Box.SelectionChanged
            If _suppress > 0 Then Return
            _selStartSeen = Box.SelectionStart
            _selLengthSeen = Box.SelectionLength
        End Sub

        ''' <summary>Edits made by the user in the box: the change is taken to be at the selection seen before it.</summary>
        Private Sub Box_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Box.TextChanged
            If _suppress > 0 Then Return
            Dim delta As Integer = Box.TextLength - _lastLength
            If delta <> 0 Then
                Dim p As Integer = Math.Min(_selStartSeen, Box.TextLength)
                Dim removed As Integer = _selLengthSeen
                If delta < 0 AndAlso removed = 0 Then
                    ' Backspace or Delete: the removed text ends at or starts at the old caret.
                    If Box.SelectionStart < p Then p = Box.SelectionStart
                    removed = -delta
                End If
                ShiftAnchors(p, removed, removed + delta)
            End If
            _selStartSeen = Box.SelectionStart
            _selLengthSeen = Box.SelectionLength
            AfterChange()
        End Sub

#End Region

#Region "Images"

        Friend Sub InsertImage(ByVal img As Image, ByVal textPosition As Integer)
            Dim os As Integer = Box.SelectionStart, ol As Integer = Box.SelectionLength
            Dim p As Integer = If(textPosition < 0, os, Math.Min(textPosition, Box.TextLength))
            _suppress += 1
            Try
                Box.Select(p, 0)
                Box.SelectedText = CStr(ImageChar)
            Finally
                _suppress -= 1
            End Try
            ShiftAnchors(p, 0, 1)
            img.Owner = Me
            img.Position = p
            _images.List.Add(img)
            SizePlaceholder(img)
            CreateOverlay(img)
            If os >= p Then os += 1
            Box.Select(os, ol)
            AfterChange()
        End Sub

        Friend Function RemoveImage(ByVal img As Image) As Boolean
            If img Is Nothing OrElse Not _images.List.Contains(img) Then Return False
            Dim p As Integer = img.Position
            Dim os As Integer = Box.SelectionStart, ol As Integer = Box.SelectionLength
            If p >= 0 AndAlso p < Box.TextLength AndAlso Box.Text(p) = ImageChar Then
                _suppress += 1
                Try
                    Box.Select(p, 1)
                    Box.SelectedText = ""
                Finally
                    _suppress -= 1
                End Try
                ShiftAnchors(p, 1, 0)
                If os > p Then os -= 1 : If ol > 0 AndAlso os < p Then ol -= 1
                Box.Select(Math.Min(os, Box.TextLength), Math.Max(0, Math.Min(ol, Box.TextLength - Math.Min(os, Box.TextLength))))
            End If
            DisposeOverlay(img)
            img.Owner = Nothing
            _images.List.Remove(img)
            AfterChange()
            Return True
        End Function

        Friend Function SelectedImage() As Image
            If Box.SelectionLength <> 1 Then Return Nothing
            Dim p As Integer = Box.SelectionStart
            Return _images.List.FirstOrDefault(Function(i) i.Position = p)
        End Function

        Friend Sub ImageChanged(ByVal img As Image)
            SizePlaceholder(img)
            AfterChange()
        End Sub

        ''' <summary>Gives the placeholder a font whose line height is the image's height, so the text makes room for it.</summary>
        Private Sub SizePlaceholder(ByVal img As Image)
            If img.Position < 0 OrElse img.Position >= Box.TextLength Then Return
            Dim fam As FontFamily = Box.Font.FontFamily
            Dim ratio As Double = fam.GetEmHeight(FontStyle.Regular) / CDbl(Math.Max(1, fam.GetLineSpacing(FontStyle.Regular)))
            Dim pt As Single = CSng(Math.Max(1.0, Math.Min(1600.0, img.ScaledTwips.Height / 20.0 * ratio)))
            Dim os As Integer = Box.SelectionStart, ol As Integer = Box.SelectionLength
            _suppress += 1
            Try
                Box.Select(img.Position, 1)
                Box.SelectionFont = New Font(fam, pt, FontStyle.Regular, GraphicsUnit.Point)
                Box.SelectionColor = Box.BackColor
            Finally
                Box.Select(os, ol)
                _suppress -= 1
            End Try
        End Sub

        Private Sub CreateOverlay(ByVal img As Image)
            DisposeOverlay(img)
            Dim pb As New PictureBox With {.SizeMode = PictureBoxSizeMode.StretchImage, .Image = img.Picture, .BackColor = Color.White, .Cursor = Cursors.Hand}
            AddHandler pb.MouseDown, Sub(s, e)
                                         If img.Owner Is Nothing Then Return
                                         Box.Focus()
                                         Box.Select(img.Position, 1)
                                         If e.Button = MouseButtons.Right Then RaiseEvent ImageRightClicked(Me, New ImageEventArgs(img))
                                     End Sub
            AddHandler pb.DoubleClick, Sub(s, e)
                                           If img.Owner IsNot Nothing Then RaiseEvent ImageDoubleClicked(Me, New ImageEventArgs(img))
                                       End Sub
            img.Overlay = pb
            Box.Controls.Add(pb)
        End Sub

        Private Sub DisposeOverlay(ByVal img As Image)
            If img.Overlay Is Nothing Then Return
            Box.Controls.Remove(img.Overlay)
            img.Overlay.Image = Nothing
            img.Overlay.Dispose()
            img.Overlay = Nothing
        End Sub

        ''' <summary>Moves each image's PictureBox onto its placeholder.</summary>
        Friend Sub PositionOverlays()
            If Not Box.IsHandleCreated Then Return
            For Each img In _images.List
                If img.Overlay Is Nothing Then Continue For
                Dim sz = img.ScaledTwips
                Dim w As Integer = Math.Max(1, CInt(TwipsToPixels(sz.Width) * _zoom / 100.0))
                Dim h As Integer = Math.Max(1, CInt(TwipsToPixels(sz.Height) * _zoom / 100.0))
                Dim pt As Point = Box.GetPositionFromCharIndex(Math.Min(img.Position, Math.Max(0, Box.TextLength - 1)))
                img.Overlay.Bounds = New Rectangle(pt.X, pt.Y, w, h)
            Next
        End Sub

        Private Sub Box_Scrolled(ByVal sender As Object, ByVal e As EventArgs) Handles Box.VScroll, Box.HScroll, Box.Resize
            PositionOverlays()
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            PositionOverlays()
        End Sub

#End Region

#Region "Geometry"

        Friend ReadOnly Property Dpi As Single
            Get
                If _dpi <= 0 Then
                    Try
                        Using g = Box.CreateGraphics()
                            _dpi = g.DpiX
                        End Using
                    Catch ex As Exception
                        _dpi = 96.0F
                    End Try
                    If _dpi <= 0 Then _dpi = 96.0F
                End If
                Return _dpi
            End Get
        End Property

        Friend Function TwipsToPixels(ByVal twips As Integer) As Integer
            Return CInt(Math.Round(twips * Dpi / 1440.0))
        End Function

        Friend Function PixelsToTwips(ByVal px As Integer) As Integer
            Return CInt(Math.Round(px * 1440.0 / Dpi))
        End Function

        ''' <summary>Position of a character in document pixels (independent of scrolling).</summary>
        Private Function DocumentPixel(ByVal p As Integer, ByVal origin As Point) As Point
            Dim n As Integer = Box.TextLength
            If n = 0 Then Return Point.Empty
            Dim q As Integer = Math.Min(p, n - 1)
            Dim pt = Box.GetPositionFromCharIndex(q)
            If p >= n Then
                Dim c As Char = Box.Text(n - 1)
                If c = vbLf(0) Then
                    pt = New Point(origin.X, pt.Y + CInt(Box.Font.GetHeight(Dpi)))
                Else
                    pt.X += TextRenderer.MeasureText(CStr(c), Box.Font, Size.Empty, TextFormatFlags.NoPadding).Width
                End If
            End If
            Return New Point(pt.X - origin.X, pt.Y - origin.Y)
        End Function

        Friend Function DocumentPoint(ByVal p As Integer) As Point
            Dim px = DocumentPixel(p, Box.GetPositionFromCharIndex(0))
            Return New Point(PixelsToTwips(px.X), PixelsToTwips(px.Y))
        End Function

        ''' <summary>Bounds (twips, document coordinates) of the text from s to e, without the line break.</summary>
        Friend Function LineBounds(ByVal s As Integer, ByVal e As Integer) As Rectangle
            Dim o = Box.GetPositionFromCharIndex(0)
            Dim t As String = Box.Text
            Dim last As Integer = e
            While last > s AndAlso (t(last - 1) = vbLf(0) OrElse t(last - 1) = vbCr(0))
                last -= 1
            End While
            Dim a = DocumentPixel(s, o)
            Dim b As Point
            If last >= t.Length Then
                b = DocumentPixel(t.Length, o)
            ElseIf last > s Then
                b = DocumentPixel(last, o)
                If b.Y > a.Y Then
                    ' The end sits on the next display line: measure the last character instead.
                    b = DocumentPixel(last - 1, o)
                    b.X += TextRenderer.MeasureText(CStr(t(last - 1)), If(Box.SelectionFont, Box.Font), Size.Empty, TextFormatFlags.NoPadding).Width
                    b.Y = a.Y
                End If
            Else
                b = a
            End If
            Dim h As Integer = CInt(Box.Font.GetHeight(Dpi))
            Return New Rectangle(PixelsToTwips(a.X), PixelsToTwips(a.Y), PixelsToTwips(Math.Max(0, b.X - a.X)), PixelsToTwips(h))
        End Function

        ''' <summary>Scrolls so that the line at document pixel y is at the top. The RichTextBox scrolls only to its
        ''' caret: a caret that would lie outside the new view moves to its first line.</summary>
        Private Sub ScrollToDocumentY(ByVal y As Integer)
            Dim n As Integer = Box.TextLength
            If n = 0 Then Return
            Dim o = Box.GetPositionFromCharIndex(0)
            Dim lo As Integer = 0, hi As Integer = n - 1
            While lo < hi
                Dim m As Integer = (lo + hi) \ 2
                If Box.GetPositionFromCharIndex(m).Y - o.Y < y Then lo = m + 1 Else hi = m
            End While
            Dim os As Integer = Box.SelectionStart, ol As Integer = Box.SelectionLength
            Dim caretY As Integer = Box.GetPositionFromCharIndex(os).Y - o.Y
            _suppress += 1
            Try
                Box.Select(n, 0)
                Box.ScrollToCaret()
                Box.Select(lo, 0)
                Box.ScrollToCaret()
                If caretY >= y AndAlso caretY < y + Box.ClientSize.Height Then Box.Select(os, ol)
            Finally
                _suppress -= 1
            End Try
            PositionOverlays()
        End Sub

#End Region

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                For Each img In _images.List
                    DisposeOverlay(img)
                Next
                If _findDialog IsNot Nothing AndAlso Not _findDialog.IsDisposed Then _findDialog.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
