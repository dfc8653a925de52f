Partial Module FormReferenceHelper

    ' The tool windows add their id to one of the GlobalState id lists and then lay the open
    ' windows out again (Means2SmFrm calls RefreshOpenForms itself); when they close they clear
    ' their open flag and lay the remaining windows out again. The form files name that one
    ' routine in their own words, so these names pass on to RefreshOpenForms.
    Public Sub RefreshSavedForms()
        RefreshOpenForms()
    End Sub

    Public Sub Show_Selected_Forms()
        RefreshOpenForms()
    End Sub

    Public Sub NotesDisplay()
        RefreshOpenForms()
    End Sub

    Public Sub WorksheetFormLoad()
        RefreshOpenForms()
    End Sub

    Public Sub ReleaseForm()
        RefreshOpenForms()
    End Sub

    Public Sub ReleaseForms()
        RefreshOpenForms()
    End Sub

    Public Sub ReCalc()
        RefreshOpenForms()
    End Sub

    Public Sub ComResultsPrepare()
        RefreshOpenForms()
    End Sub

    Public Sub ShowLogFrm()
        RefreshOpenForms()
    End Sub

    ''' <summary>
    ''' Called after a procedure window was disposed and its slot in ProcForms cleared: output
    ''' windows that have been disposed are dropped from OutputForms, so the garbage collection
    ''' that follows can reclaim them, and the open windows are laid out again.
    ''' </summary>
    Public Sub ReleaseReferences()
        If GlobalState.OutputForms IsNot Nothing Then
            For iv As Integer = 1 To Math.Min(GlobalState.numoutput, GlobalState.OutputForms.GetUpperBound(0))
                If GlobalState.OutputForms(iv) IsNot Nothing AndAlso GlobalState.OutputForms(iv).IsDisposed Then GlobalState.OutputForms(iv) = Nothing
            Next
        End If
        RefreshOpenForms()
    End Sub

    ''' <summary>
    ''' Records a procedure id in the id list GlobalState.RegisteredProcIds (count in slot 0, ids from slot 1,
    ''' as PanelFrm.EnsureProcIdListed keeps it) when it is not there yet, and then lays the open
    ''' windows out again. An id already listed changes nothing.
    ''' </summary>
    Public Sub RegisterProcedure(ByVal procIdNum As Integer)
        For index As Integer = 1 To GlobalState.RegisteredProcIds.Length - 1
            If procIdNum = GlobalState.RegisteredProcIds(index) Then Exit Sub
        Next
        ReDim Preserve GlobalState.RegisteredProcIds(GlobalState.RegisteredProcIds.Length)
        GlobalState.RegisteredProcIds(GlobalState.RegisteredProcIds.Length - 1) = procIdNum
        GlobalState.RegisteredProcIds(0) = GlobalState.RegisteredProcIds(0) + 1
        RefreshOpenForms()
    End Sub

    ''' <summary>
    ''' Lays one window out again: a window that is open and not minimised is moved, where it
    ''' has to be, so that it lies on the working area of its screen (as far as its size
    ''' allows). A missing or closed window is passed over.
    ''' </summary>
    Public Sub fl_PanelLocation(ByVal window As Form)
        If window Is Nothing OrElse window.IsDisposed OrElse Not window.Visible Then Exit Sub
        If window.WindowState <> FormWindowState.Normal Then Exit Sub
        Dim area As Rectangle = Screen.FromControl(window).WorkingArea
        Dim x As Integer = Math.Max(area.Left, Math.Min(window.Left, area.Right - window.Width))
        Dim y As Integer = Math.Max(area.Top, Math.Min(window.Top, area.Bottom - window.Height))
        If x <> window.Left OrElse y <> window.Top Then window.Location = New Point(x, y)
    End Sub

End Module
