Partial Module ReportHelpers

    Partial Public Structure ReportState

        ''' <summary>
        ''' Readies the data viewer (the output document, GlobalState.DocumentView). Mode 0 starts
        ''' a new table: the caret goes to the end of the document and the line count starts again.
        ''' Mode 1 removes the table and all text in it. Without a viewer only the line count is
        ''' reset.
        ''' </summary>
        Private Sub ClearViewer(ByVal mode As Integer)
            GlobalState.ViewState.CurrentLine = 0
            If GlobalState.DocumentView Is Nothing Then Exit Sub
            Dim tc As TXTextControl.TextControl = GlobalState.DocumentView.textControl1
            If mode = 1 Then
                tc.Clear()
            Else
                tc.Selection.Start = tc.Text.Length
                tc.Selection.Length = 0
            End If
        End Sub

        ''' <summary>
        ''' Writes the table's column labels (Headers) as one tab-separated line under the title,
        ''' in the current header format, followed by lineFeeds line feeds.
        ''' </summary>
        Private Sub SetupLabels(ByVal lineFeeds As Integer)
            If Headers Is Nothing Then Exit Sub
            ArgumentPacker.WriteConcatenatedText(String.Join(vbTab, Headers), "", lineFeeds, Header)
        End Sub

    End Structure

End Module
