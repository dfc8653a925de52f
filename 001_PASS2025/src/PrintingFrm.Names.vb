Imports TXTextControl

''' <summary>
''' The print window's handlers that its constructor attaches (Load, the menu and the three
''' buttons) and the two helpers its Closing and SetThePanelActive call.
''' </summary>
Partial Public Class PrintingFrm

    ''' <summary>
    ''' Loads FileName (a document written by the output window) into the control, takes the
    ''' divisors of the zoom fit from the page size (twips, 15 to a pixel, per 100 % zoom) and
    ''' lets ZoomTOFit act.
    ''' </summary>
    Private Sub PrintingFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Not String.IsNullOrEmpty(FileName) AndAlso System.IO.File.Exists(FileName) Then
            textControl1.Load(FileName, StreamType.RichTextFormat)
        End If
        Dim pageWidth As Double = If(textControl1.Landscape, textControl1.PageSize.Height, textControl1.PageSize.Width)
        Dim pageHeight As Double = If(textControl1.Landscape, textControl1.PageSize.Width, textControl1.PageSize.Height)
        WidthDivide = Math.Max(pageWidth / 15.0 / 100.0, 0.01)
        HeightDivide = Math.Max(pageHeight / 15.0 / 100.0, 0.01)
        IsMaximized = True
        textControl1.ViewMode = TXTextControl.ViewMode.PageView
    End Sub

    ''' <summary>The File menu: print, preview, save as PDF or export (also PDF), close.</summary>
    Private Sub MenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is mnuPrint Then
            DoPrint()
        ElseIf sender Is mnuPrintPreview Then
            DoPrintPreview()
        ElseIf sender Is mnuPDF OrElse sender Is ExportMenuItem Then
            DoSavePDF()
        ElseIf sender Is mnuClose Then
            Close()
        End If
    End Sub

    ''' <summary>The three buttons do what the menu entries of the same names do.</summary>
    Private Sub ButtonOrange_Click(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is PrintButton Then
            DoPrint()
        ElseIf sender Is PrintPreviewButton Then
            DoPrintPreview()
        ElseIf sender Is SaveButton Then
            DoSavePDF()
        End If
    End Sub

    ''' <summary>
    ''' Before the window closes the temporary document it showed is removed, unless a PDF save
    ''' is still busy with it.
    ''' </summary>
    Private Sub CloseForm(ByVal form As PrintingFrm)
        If form.PDFIsBusy Then Return
        If Not String.IsNullOrEmpty(form.FileName) AndAlso Not String.IsNullOrEmpty(GlobalState.TempPath) Then
            Try
                If System.IO.File.Exists(form.FileName) AndAlso form.FileName.StartsWith(GlobalState.TempPath, StringComparison.OrdinalIgnoreCase) Then
                    System.IO.File.Delete(form.FileName)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>Puts panel above its siblings and gives it the focus.</summary>
    Private Sub BringButtonToFront(ByVal panel As Panel)
        If panel Is Nothing Then Return
        panel.BringToFront()
        panel.Focus()
    End Sub

End Class
