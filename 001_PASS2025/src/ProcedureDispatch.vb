''' <summary>
''' Shared support for the procedure handlers that PanelFrm.RunProcedure dispatches to. A
''' handler whose Run is not yet joined to its calculation calls ReportNotAvailable, so the
''' user is told which procedure could not run instead of the run ending without output.
''' </summary>
Friend Module ProcedureDispatch

    ''' <summary>
    ''' When False, ReportNotAvailable records the notice in LastNotice but shows no message box
    ''' (for tests and other runs without a user).
    ''' </summary>
    Friend ShowNotices As Boolean = True

    ''' <summary>
    ''' The text of the most recent notice, or Nothing when none has been given.
    ''' </summary>
    Friend LastNotice As String

    ''' <summary>
    ''' Tells the user that the calculation of a procedure is not available in this build. The
    ''' message names the handler, the procedure id and the dispatch key (the id less the
    ''' dispatch offset that RunProcedure subtracts). It returns when the user closes the message.
    ''' </summary>
    Friend Sub ReportNotAvailable(ByVal handlerName As String, ByVal procId As Integer)
        Dim offset As Integer = ConstantTable2.ConstantHashValue(15)
        Dim text As String = "The calculation of this procedure is not available in this build." &
            Environment.NewLine & Environment.NewLine &
            "Procedure handler: " & handlerName & Environment.NewLine &
            "Procedure id: " & procId.ToString() & Environment.NewLine &
            "Dispatch key: " & (procId - offset).ToString() & Environment.NewLine & Environment.NewLine &
            "No results were calculated."
        LastNotice = text
        If Not ShowNotices Then
            Return
        End If
        ' RunProcedure sets the wait cursor before dispatching; the message is shown with the
        ' normal cursor.
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MessageBox.Show(text, "Procedure not available", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Module
