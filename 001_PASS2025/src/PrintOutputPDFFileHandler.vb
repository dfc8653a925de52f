Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection

''' <summary>
''' Saves the document of a print window (PrintingFrm) as a PDF file. Each page is drawn by the
''' text control's own print document (TextControl.CreatePrintDocument) onto a bitmap, and the
''' pages go into the PDF as JPEG images at the page size of the document. No printer is needed.
''' </summary>
Friend Class PrintOutputPDFFileHandler

    ''' <summary>Resolution of the page images.</summary>
    Private Const PageDpi As Integer = 150
    ''' <summary>Twips (1/1440 inch) per PDF point (1/72 inch).</summary>
    Private Const TwipsPerPoint As Double = 20.0

    Private ReadOnly _form As PrintingFrm

    Public Sub New(ByVal form As PrintingFrm)
        _form = form
    End Sub

    ''' <summary>
    ''' Asks for a file name (starting from the window's FileName with the extension .pdf) and
    ''' writes the PDF. Cancelling the dialog writes nothing. Errors are shown in a message box.
    ''' </summary>
    Public Sub FileSaveAs()
        Using dialog As New SaveFileDialog()
            dialog.Filter = "PDF (*.pdf)|*.pdf"
            dialog.DefaultExt = "pdf"
            dialog.AddExtension = True
            dialog.OverwritePrompt = True
            If Not String.IsNullOrEmpty(_form.FileName) Then
                dialog.FileName = Path.GetFileNameWithoutExtension(_form.FileName) & ".pdf"
            End If
            If dialog.ShowDialog(_form) <> DialogResult.OK Then Return
            Try
                Cursor.Current = Cursors.WaitCursor
                SaveAs(dialog.FileName)
            Catch ex As Exception
                MessageBox.Show(_form, ex.Message, _form.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Cursor.Current = Cursors.Default
            End Try
        End Using
    End Sub

    ''' <summary>Writes the document to path as a PDF.</summary>
    Public Sub SaveAs(ByVal path As String)
        Dim control As TXTextControl.TextControl = _form.textControl1
        Dim widthTwips As Integer = control.PageSize.Width
        Dim heightTwips As Integer = control.PageSize.Height
        If control.Landscape Then
            Dim t As Integer = widthTwips
            widthTwips = heightTwips
            heightTwips = t
        End If
        Dim pages As List(Of Byte()) = RenderPages(control, widthTwips, heightTwips)
        WritePdf(path, pages, CInt(Math.Round(PageDpi * widthTwips / 1440.0)), CInt(Math.Round(PageDpi * heightTwips / 1440.0)),
                 widthTwips / TwipsPerPoint, heightTwips / TwipsPerPoint)
    End Sub

    ''' <summary>
    ''' Runs the print document page by page onto white bitmaps and returns each page as JPEG
    ''' data. The protected OnBeginPrint/OnPrintPage/OnEndPrint are called directly, so no print
    ''' controller and no printer take part.
    ''' </summary>
    Private Shared Function RenderPages(ByVal control As TXTextControl.TextControl, ByVal widthTwips As Integer, ByVal heightTwips As Integer) As List(Of Byte())
        Dim result As New List(Of Byte())
        Dim pixelWidth As Integer = Math.Max(1, CInt(Math.Round(PageDpi * widthTwips / 1440.0)))
        Dim pixelHeight As Integer = Math.Max(1, CInt(Math.Round(PageDpi * heightTwips / 1440.0)))
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim onBegin As MethodInfo = GetType(PrintDocument).GetMethod("OnBeginPrint", flags)
        Dim onPage As MethodInfo = GetType(PrintDocument).GetMethod("OnPrintPage", flags)
        Dim onEnd As MethodInfo = GetType(PrintDocument).GetMethod("OnEndPrint", flags)
        ' Bounds in hundredths of an inch, as a printer would give them.
        Dim pageBounds As New Rectangle(0, 0, CInt(widthTwips / 14.4), CInt(heightTwips / 14.4))
        Using doc As PrintDocument = control.CreatePrintDocument(control.FindForm()?.Text)
            onBegin.Invoke(doc, New Object() {New PrintEventArgs()})
            Dim more As Boolean = True
            ' A document that never ends its pages stops after 10,000.
            Do While more AndAlso result.Count < 10000
                Using bmp As New Bitmap(pixelWidth, pixelHeight)
                    bmp.SetResolution(PageDpi, PageDpi)
                    Using g As Graphics = Graphics.FromImage(bmp)
                        g.Clear(Color.White)
                        g.PageUnit = GraphicsUnit.Display
                        Dim e As New PrintPageEventArgs(g, pageBounds, pageBounds, Nothing)
                        onPage.Invoke(doc, New Object() {e})
                        more = e.HasMorePages AndAlso Not e.Cancel
                    End Using
                    Using ms As New MemoryStream()
                        bmp.Save(ms, ImageFormat.Jpeg)
                        result.Add(ms.ToArray())
                    End Using
                End Using
            Loop
            onEnd.Invoke(doc, New Object() {New PrintEventArgs()})
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Writes a PDF 1.4 file with one page per image; each image (JPEG, DCTDecode) fills its page
    ''' of pointsWide by pointsHigh points.
    ''' </summary>
    Private Shared Sub WritePdf(ByVal path As String, ByVal pages As List(Of Byte()), ByVal pixelWidth As Integer, ByVal pixelHeight As Integer,
                                ByVal pointsWide As Double, ByVal pointsHigh As Double)
        Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Dim offsets As New List(Of Long)
        Using fs As New FileStream(path, FileMode.Create, FileAccess.Write)
            Dim write = Sub(s As String)
                            Dim b As Byte() = Text.Encoding.ASCII.GetBytes(s)
                            fs.Write(b, 0, b.Length)
                        End Sub
            Dim beginObject = Sub(number As Integer)
                                  While offsets.Count < number
                                      offsets.Add(0)
                                  End While
                                  offsets(number - 1) = fs.Position
                                  write(number.ToString(inv) & " 0 obj" & vbLf)
                              End Sub
            write("%PDF-1.4" & vbLf)
            ' Objects: 1 catalog, 2 page tree, then per page: page, content stream, image.
            Dim kids As New Text.StringBuilder()
            For i As Integer = 0 To pages.Count - 1
                kids.Append((3 + 3 * i).ToString(inv) & " 0 R ")
            Next
            beginObject(1)
            write("<< /Type /Catalog /Pages 2 0 R >>" & vbLf & "endobj" & vbLf)
            beginObject(2)
            write("<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & pages.Count.ToString(inv) & " >>" & vbLf & "endobj" & vbLf)
            Dim w As String = pointsWide.ToString("0.###", inv)
            Dim h As String = pointsHigh.ToString("0.###", inv)
            For i As Integer = 0 To pages.Count - 1
                Dim pageObj As Integer = 3 + 3 * i
                beginObject(pageObj)
                write("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & w & " " & h & "] /Resources << /XObject << /Im0 " &
                      (pageObj + 2).ToString(inv) & " 0 R >> >> /Contents " & (pageObj + 1).ToString(inv) & " 0 R >>" & vbLf & "endobj" & vbLf)
                Dim content As String = "q " & w & " 0 0 " & h & " 0 0 cm /Im0 Do Q"
                beginObject(pageObj + 1)
                write("<< /Length " & content.Length.ToString(inv) & " >>" & vbLf & "stream" & vbLf & content & vbLf & "endstream" & vbLf & "endobj" & vbLf)
                beginObject(pageObj + 2)
                write("<< /Type /XObject /Subtype /Image /Width " & pixelWidth.ToString(inv) & " /Height " & pixelHeight.ToString(inv) &
                      " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " & pages(i).Length.ToString(inv) & " >>" & vbLf & "stream" & vbLf)
                fs.Write(pages(i), 0, pages(i).Length)
                write(vbLf & "endstream" & vbLf & "endobj" & vbLf)
            Next
            Dim xref As Long = fs.Position
            write("xref" & vbLf & "0 " & (offsets.Count + 1).ToString(inv) & vbLf & "0000000000 65535 f " & vbLf)
            For Each offset As Long In offsets
                write(offset.ToString("0000000000", inv) & " 00000 n " & vbLf)
            Next
            write("trailer" & vbLf & "<< /Size " & (offsets.Count + 1).ToString(inv) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref.ToString(inv) & vbLf & "%%EOF" & vbLf)
        End Using
    End Sub

End Class
