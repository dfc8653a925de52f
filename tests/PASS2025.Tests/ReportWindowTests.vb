Imports System.Drawing.Printing
Imports System.IO
Imports PASS_2025

''' <summary>
''' The document control under the report window (OutputFrm). A report written through
''' the window's own Write* methods (page-number header, coloured heading, tabbed table rows, an
''' image, a bookmark) is saved, loaded into a new TextControl with its text, bookmarks and image,
''' and printed page by page into a print preview without a printer.
''' </summary>
Public Class ReportWindowTests

    Private Shared Function TempFile(ByVal extension As String) As String
        Return Path.Combine(Path.GetTempPath(), "ReportWindowTests_" & Guid.NewGuid().ToString("N") & extension)
    End Function

    ''' <summary>A 40 x 30 picture: red on the left half, blue on the right.</summary>
    Private Shared Function WritePicture() As String
        Dim file As String = TempFile(".png")
        Using bmp As New Bitmap(40, 30)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.Red)
                g.FillRectangle(Brushes.Blue, 20, 0, 20, 30)
            End Using
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ''' <summary>
    ''' A print preview that needs no printer: the document's print events run as PrintDocument.Print
    ''' runs them (BeginPrint, then PrintPage until HasMorePages is False), each page drawn on a
    ''' letter-size bitmap at 100 dpi that is saved to a file. (Mono's PrintDocument.Print asks for an
    ''' installed printer before any print controller runs.)
    ''' </summary>
    Private Shared Function PreviewPages(ByVal tc As TXTextControl.TextControl) As List(Of String)
        Dim pages As New List(Of String)
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Using doc As PrintDocument = tc.CreatePrintDocument("Report")
            GetType(PrintDocument).GetMethod("OnBeginPrint", flags).Invoke(doc, New Object() {New PrintEventArgs()})
            Dim more As Boolean = True
            While more AndAlso pages.Count < 20
                Using page As New Bitmap(850, 1100)
                    page.SetResolution(100, 100)
                    Using g As Graphics = Graphics.FromImage(page)
                        g.Clear(Color.White)
                        Dim e As New PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)
                        GetType(PrintDocument).GetMethod("OnPrintPage", flags).Invoke(doc, New Object() {e})
                        more = e.HasMorePages
                    End Using
                    Dim file As String = TempFile(".png")
                    page.Save(file, Imaging.ImageFormat.Png)
                    pages.Add(file)
                End Using
            End While
            GetType(PrintDocument).GetMethod("OnEndPrint", flags).Invoke(doc, New Object() {New PrintEventArgs()})
        End Using
        Return pages
    End Function

    <Fact>
    Public Sub ReportIsSavedLoadedAndPrinted()
        Dim picture As String = WritePicture()
        Dim saved As String = TempFile(".rtf")
        Try
            Using frm As New OutputFrm()
                frm.Show()
                Application.DoEvents()
                frm.WriteHeaderPage()
                frm.WriteNewLineColor(1, "Power Analysis Report", Color.DarkBlue, True)
                frm.WritePageBreak()
                For row As Integer = 1 To 70
                    frm.WriteNewLineColor(1, "Row " & row & vbTab & "0.05" & vbTab & "0.80", Color.Black, False)
                    frm.WritePageBreak()
                Next
                frm.WriteNewEMFImage(picture, -1, 1.0)
                frm.WritePageBreak()

                Dim tc As TXTextControl.TextControl = frm.textControl1
                ' One bookmark per written line, named after it; the heading's points into the heading.
                Assert.Equal(71, tc.DocumentTargets.Count)
                Dim heading As TXTextControl.DocumentTarget = tc.DocumentTargets.First()
                Assert.Contains("Power Analysis Report", heading.TargetName)
                Assert.Equal(2, heading.ID)
                Assert.Equal("Power Analysis Report".Length - 1, heading.Start)
                Assert.Equal(1, tc.Images.Count)
                Assert.Equal(1, tc.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header).PageNumberFields.Count)
                Assert.Equal(2, tc.Pages)

                tc.Save(saved, TXTextControl.StreamType.RichTextFormat)
            End Using

            Using host As New Form()
                Dim loaded As New TXTextControl.TextControl()
                host.Controls.Add(loaded)
                host.Show()
                loaded.Load(saved, TXTextControl.StreamType.RichTextFormat)

                Dim text As String = loaded.Text
                Assert.StartsWith("Power Analysis Report", text)
                Assert.Contains("Row 70" & vbTab & "0.05" & vbTab & "0.80", text)
                Dim target As TXTextControl.DocumentTarget = loaded.DocumentTargets.First()
                Assert.Contains("Power Analysis Report", target.TargetName)
                Assert.Equal("Power Analysis Report".Length - 1, target.Start)
                Assert.Equal(71, loaded.DocumentTargets.Count)
                Assert.Equal(1, loaded.Images.Count)
                Dim image As TXTextControl.Image = loaded.Images.First()
                Dim at As Integer = text.IndexOf(TXTextControl.TextControl.ImageChar)
                Assert.True(text.IndexOf("Row 70") < at)
                ' The picture keeps its 40 x 30 shape.
                Assert.Equal(40 * image.Size.Height, 30 * image.Size.Width)
                Assert.Equal(1, loaded.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header).PageNumberFields.Count)

                ' 72 lines of 10-point text do not fit on one letter page: two printed pages.
                Dim pages As List(Of String) = PreviewPages(loaded)
                Try
                    Assert.Equal(2, pages.Count)
                    Assert.Equal(loaded.Pages, pages.Count)
                    ' The image is printed on the last page: its red and blue halves are there.
                    Using last As New Bitmap(pages(1))
                        Dim colours As New HashSet(Of Integer)
                        For x As Integer = 0 To last.Width - 1 Step 2
                            For y As Integer = 0 To last.Height - 1 Step 2
                                colours.Add(last.GetPixel(x, y).ToArgb())
                            Next
                        Next
                        Assert.Contains(Color.Red.ToArgb(), colours)
                        Assert.Contains(Color.Blue.ToArgb(), colours)
                    End Using
                Finally
                    For Each page As String In pages
                        File.Delete(page)
                    Next
                End Try
            End Using
        Finally
            File.Delete(picture)
            File.Delete(saved)
        End Try
    End Sub

End Class
