Namespace My

    ''' <summary>
    ''' Start-up of the program. The application framework raises Startup before it creates the
    ''' main form (PASSFrm); PASSFrm's Shown handler (RunStartupSequence) then shows the start page
    ''' or tips, applies the layout and starts the update check and the background tasks.
    ''' </summary>
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ProgramStart.Initialize()
            ProgramStart.CheckLicence()
            ProgramStart.CreateWindows()
        End Sub

    End Class

End Namespace

''' <summary>
''' The start sequence, in order: tables and resources, settings, procedure catalogue, licence
''' objects (Initialize); the licence gate (CheckLicence); the two output windows and the ribbon
''' (CreateWindows). Initialize shows no window, so a test can run it alone.
''' </summary>
Public Module ProgramStart

    ''' <summary>
    ''' Highest dispatch key of PanelFrm.RunProcedure; procedure ids are the key plus
    ''' ConstantHashValue(15).
    ''' </summary>
    Private Const HighestDispatchKey As Integer = 938

    Public Sub Initialize()
        ' Embedded string tables into GlobalState.Table*, then the label, power and palette
        ' tables, in the GUI layout.
        ResourceBootstrap.InitializeResources()
        ExpiryStatus.InitializeTables()
        ExpiryStatus.SetLayoutMode(False)

        ' Folders and settings: their defaults where nothing is stored.
        GlobalState.ProgramFolder = My.Application.Info.DirectoryPath
        ' The help viewer is started from the program's folder (the build places it there).
        GlobalState.ProgramFolderWithSeparator = GlobalState.ProgramFolder & System.IO.Path.DirectorySeparatorChar
        GlobalState.TempPath = System.IO.Path.GetTempPath()
        GlobalState.Options = New ReportModels.OptionSet
        GlobalState.AppSettings = New PanelDataHelper.PanelState
        ' The macro window's files (MacroFrm.MacroPath): a folder beside the program.
        GlobalState.AppSettings.MacroFolder = System.IO.Path.Combine(GlobalState.ProgramFolder, "Macros")
        ' Colours of the panel rows' captions (FormNavigator.GetLabelStyle's ColorIndex, the rows'
        ' LblColor): 0, the only index the screens give, is the normal text colour.
        GlobalState.ColorTable = New Integer() {SystemColors.ControlText.ToArgb()}
        ' The shared convergence tolerance of the calculations' series and searches (ApproximationMath
        ' .5.vb's incomplete and noncentral beta series and bisections, the inverse normal's Newton
        ' steps ApproximationMath.vb:353,392, PassMath.vb:119). decided: 1E-12; no stored setting
        ' gives it in this build, and at 0 the incomplete beta series can stall on the smallest
        ' denormal term and never end (the t quantile StudentTQuantile(0.975, 18) did).
        GlobalState.IterationTolerance = 0.000000000001
        ' The colour chooser's recent and custom colours: one slot per swatch of its rows
        ' (ColorChooserFrm.InitRecentColorBoxes sizes them alike); none is in use before a pick.
        ReDim GlobalState.VM.RecentColorValues(ConstantTable2.ConstantHashValue(41) - 1)
        ReDim GlobalState.VM.CustomColorValues(ConstantTable2.ConstantHashValue(41) - 1)

        ' Procedure catalogue and the arrays indexed by procedure id.
        GlobalState.ProcedureCount = HighestDispatchKey + ConstantTable2.ConstantHashValue(15)
        ReDim GlobalState.Procedures(GlobalState.ProcedureCount)
        FillCatalogue()
        ReDim GlobalState.ProcedureStates(GlobalState.ProcedureCount)
        ReDim GlobalState.PanelForms(GlobalState.ProcedureCount)
        ' The windows' closing code names the same open states and procedure windows otherwise.
        GlobalState.ProcStates = GlobalState.ProcedureStates
        GlobalState.FormStates = GlobalState.ProcedureStates
        GlobalState.Form_Info = GlobalState.ProcedureStates
        GlobalState.ProcedureItems = GlobalState.ProcedureStates
        GlobalState.ProcForms = GlobalState.PanelForms
        ReDim GlobalState.PanelContainers(GlobalState.ProcedureCount)

        ' Licence client and licence record, before the licence gate reads them.
        GlobalState.ajvz = New LicenseGate.ActivationCheck
        GlobalState.ajvy = New ReportModels.OptionSet
    End Sub

    ''' <summary>
    ''' The catalogue as the program's screen definitions give it, worked out at the first start
    ''' and copied at every later one (the definitions do not change while the program runs).
    ''' </summary>
    Private Catalogue() As ProcedureEntry

    ''' <summary>
    ''' Fills GlobalState.Procedures: every procedure id that a screen definition answers gets the title
    ''' that definition returns; the other fields stay empty (the start-up data that would give
    ''' them is not in this build).
    ''' </summary>
    Private Sub FillCatalogue()
        If Catalogue Is Nothing OrElse Catalogue.Length <> GlobalState.Procedures.Length Then
            ReDim Catalogue(GlobalState.ProcedureCount)
            For id As Integer = 1 To GlobalState.ProcedureCount
                Catalogue(id).Title = ScreenTitle(id)
            Next
        End If
        Array.Copy(Catalogue, GlobalState.Procedures, Catalogue.Length)
    End Sub

    ''' <summary>
    ''' The title of procedure id's screen, asking the screen definitions in turn as
    ''' PanelFrm.Panel_Init does; Nothing when none answers the id.
    ''' </summary>
    Private Function ScreenTitle(ByVal id As Integer) As String
        For Each definition As PanelFrm.ScreenDefinition In PanelFrm.ScreenDefinitions
            Dim asked As Integer = id, title As String = Nothing, upperBound As Integer, items() As String = Nothing
            Try
                definition(asked, title, upperBound, items, New PanelLayoutHelper.PanelState)
            Catch ex As KeyNotFoundException
                ' The screen answered the id and gave its title, then stopped on a number not yet
                ' held while laying out its rows; its window stops the same way when opened.
                Return title
            Catch ex As IndexOutOfRangeException
                ' Likewise for a screen whose rows overrun its item array.
                Return title
            End Try
            If items IsNot Nothing Then Return title
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The licence gate of the start: the licence check, the status text, and the activation
    ''' dialog when the product is not activated.
    ''' </summary>
    Public Sub CheckLicence()
        LicenseGate.CheckLicense()
        ExpiryStatus.FormatExpiryMessage(GlobalState.ajvy)
        If Not GlobalState.ajvz.State.IsActivated Then
            Dim registration As New RegistrationFrm
            registration.ShowActivation()
        End If
    End Sub

    ''' <summary>
    ''' The report windows that every Calculate writes to, and the ribbon.
    ''' </summary>
    Public Sub CreateWindows()
        GlobalState.OutputForm = New OutputFrm
        GlobalState.DocumentView = New OutputFrm
        GlobalState.MainRibbon = New RibbonHost
    End Sub

End Module
