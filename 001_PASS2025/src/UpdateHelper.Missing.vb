Partial Module UpdateHelper

    Private updateCheckStarted As Boolean
    ' The window the result goes to, read on its own thread: My.Forms gives every thread its own forms.
    Private reportWindow As Form

    ''' <summary>
    ''' Starts the update check of the program start on a background thread, once per session.
    ''' This build has no update host to ask, so the check always ends as a failed check: the
    ''' result is kept in GlobalState.UpdateInfo and in the licence record's Status, and it is
    ''' reported on the main window's thread through ShowResult, as any failed check is.
    ''' </summary>
    Public Sub RunUpdateAsync()
        If updateCheckStarted Then Exit Sub
        updateCheckStarted = True
        reportWindow = FormRegistry.AppState.MainForm
        Dim worker As New Threading.Thread(AddressOf CheckForUpdate)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Private Sub CheckForUpdate()
        Dim info As StatusInfo = GlobalState.UpdateInfo
        info.IsBusy = False
        Try
            ' The address of the update host would come with the licence record; no outside host
            ' is reached from here, so the request fails as an unreachable host does.
            Throw New Net.WebException(Nothing, Net.WebExceptionStatus.NameResolutionFailure)
        Catch ex As Net.WebException
            ' The first code of the reported range marks a check that could not be made.
            info.Code = ConstantTable2.ConstantHashValue(2)
            info.Message = ex.Status.ToString()
        End Try
        GlobalState.UpdateInfo = info
        GlobalState.ajvy.Status = info
        ReportOnMainThread()
    End Sub

    Private Sub ReportOnMainThread()
        Try
            Dim main As Form = reportWindow
            If main Is Nothing OrElse main.IsDisposed OrElse Not main.IsHandleCreated Then Exit Sub
            main.BeginInvoke(New MethodInvoker(Sub() ShowResult(GlobalState.ajvy)))
        Catch
            ' A window that closes while the check runs simply gets no report.
        End Try
    End Sub

    ''' <summary>
    ''' Runs a downloaded update before the program shuts down. The installer is the file the
    ''' update status points at (LoadLocation takes the licence record's location for the codes
    ''' that carry one); when no such file exists, nothing is started.
    ''' </summary>
    Public Sub ApplyUpdate(ByVal info As StatusInfo)
        Dim location As String = info.Location
        LoadLocation(location)
        If ArgumentPacker.IsBlank(location) OrElse Not IO.File.Exists(location) Then Exit Sub
        Dim arguments As String = ""
        WindowNative.StartProcess(location, arguments)
    End Sub

    ''' <summary>
    ''' Finishes the two expiry lines that ExpiryStatus.FormatExpiryMessage has built: the
    ''' placeholders in them are replaced as in every status message (SanitizeMessage). The
    ''' caller copies Separator to Template afterwards.
    ''' </summary>
    Public Sub emj(ByRef options As ReportModels.OptionSet)
        options.atdo = SanitizeMessage(options.atdo)
        options.Separator = SanitizeMessage(options.Separator)
    End Sub

    ''' <summary>
    ''' Ends a running status request: the status takes the given code and is no longer busy.
    ''' </summary>
    Private Sub ema(ByVal code As Integer, ByRef options As ReportModels.OptionSet)
        options.Status.Code = code
        options.Status.IsBusy = False
    End Sub

    ''' <summary>
    ''' Keeps the status of the licence record as the session's update status and, when asked to
    ''' refresh, reports it as ShowResult does.
    ''' </summary>
    Private Sub emc(ByVal refresh As Boolean, ByRef options As ReportModels.OptionSet)
        GlobalState.UpdateInfo = options.Status
        If refresh Then ShowResult(options)
    End Sub

End Module
