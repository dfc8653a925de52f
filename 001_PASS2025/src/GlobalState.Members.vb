''' <summary>
''' GlobalState members that the rest of the program reads and writes: limits and tolerances of
''' the calculations, separators of the settings text, the procedure catalogue and its state
''' arrays, the licence objects, and the shared chart tables.
''' </summary>
Partial Module GlobalState

    ' --- start-up, catalogue and licence
    ''' <summary>
    ''' Procedure catalogue, indexed by procedure id. Sized at start-up (ProgramStart.Initialize) to ProcedureCount + 1.
    ''' </summary>
    Public Procedures() As ProcedureEntry
    ''' <summary>
    ''' Sizing Procedures to ProcedureCount + 1 gives it slots 0 to ProcedureCount, so a procedure
    ''' id above ProcedureCount falls outside the array.
    ''' </summary>
    Public ProcedureCount As Integer
    ''' <summary>
    ''' Per-procedure open state, indexed like Procedures.
    ''' </summary>
    Public ProcedureStates() As ProcedureState
    ''' <summary>
    ''' This array has no bounds, like the other state and form arrays here, so it stays Nothing
    ''' until a ReDim sizes it, and indexing it before then throws a NullReferenceException.
    ''' </summary>
    Public ProcStates() As ProcedureState
    Public FormStates() As ProcedureState
    Public Form_Info() As ProcedureState
    Public ProcedureItems() As ProcedureState
    Public PANEL_INFO() As ProcedureState
    ''' <summary>
    ''' Input-screen window of each procedure, indexed like Procedures; Nothing until FormNavigator.OpenPanelForm creates it.
    ''' </summary>
    Public PanelForms() As PASS_2025.PanelFrm
    Public ProcForms() As PASS_2025.PanelFrm
    Public akac() As PASS_2025.PanelFrm
    Public PanelContainers() As Control
    Public PANEL_FORM() As Form
    Public numpan As Integer
    Public numoutput As Integer
    Public LaunchMode As Integer
    Public LastProcIdNum As Integer
    ''' <summary>
    ''' GlobalState creates this when its fields are first initialized, so it exists from the first
    ''' access to the module without a separate start-up step. The same holds for every field here
    ''' that is declared with New.
    ''' </summary>
    Public Settings As New UserSettings
    ''' <summary>
    ''' SkipStatusCheck is fixed False (the licence status check on Calculate always runs).
    ''' </summary>
    Public SessionState As New SessionStateInfo
    Public Session As New SessionInfo
    Public Services As New AppServices
    Public MainRibbon As RibbonHost
    Public FavoriteItems() As String
    ''' <summary>
    ''' Licence record, created at start-up before LicenseGate.CheckLicense.
    ''' </summary>
    Public ajvy As ReportModels.OptionSet
    ''' <summary>
    ''' Licence client, created at start-up before LicenseGate.CheckLicense.
    ''' </summary>
    Public ajvz As LicenseGate.ActivationCheck
    Public PlServer As ReportModels.OptionSet
    Public License As LicenseRecord
    Public UpdateInfo As UpdateHelper.StatusInfo
    Public IsFullVersion As Boolean
    Public ProgramInfo As ProgramDetails
    Public TheChartvar As Integer
    Public ProductName As String
    Public VersionLabel As String
    Public SupportEmail As String
    Public WorkbookTitle As String
    Public ProgramFolder As String
    Public TempPath As String
    Public ProcessOutputFolder As String
    Public AnalysisResultsFilePath As String
    Public NotesDirectory As String
    Public LibraryDirectory As String
    Public ImagePath As String
    Public AutoSaveFolder As String
    ''' <summary>
    ''' GSPlotFrm's open-file handler starts its .sps dialog in this folder. After a file is chosen,
    ''' it stores that file's folder here, so the next dialog opens where the last file was read.
    ''' </summary>
    Public SpsFileFolder As String
    Public RegistryBaseKey As String
    Public DefaultCaption As String
    Public ProgramFolderWithSeparator As String
    Public OutputWindow As PASS_2025.OutputFrm
    Public WindMenuItems() As ToolStripMenuItem
    Public ClosingState As Integer
    Public ProcessingState As Integer
    Public AutoReportActive As Integer
    Public ChangingPanelManually As Boolean
    Public SwitchingCase As Boolean
    Public FromDefault As Boolean
    Public FromResetRoutine As Boolean
    Public HasChanged As Boolean
    Public RecentFilesOption As Integer
    Public ajwc As Integer
    Public ajwd As Integer
    Public ajwe As Integer
    Public ajwf As Integer
    Public ajwg As Integer
    Public ajwh As Integer

    ' --- resource tables
    Public Table0Entries() As String
    Public Table1Entries() As String
    Public Table2Entries() As String
    Public Table7Entries() As String
    Public Table8Entries() As String
    Public Table15Entries() As String
    Public Table2Count As Integer
    Public Table7Count As Integer
    Public Table8Count As Integer
    Public Table15Count As Integer
    ''' <summary>
    ''' Label arrays filled by ExpiryStatus.InitializeTables: 17 slots each, indexes 0 to 16.
    ''' </summary>
    Public ajvj As String() = New String(16) {}
    Public ajvk As String() = New String(16) {}
    Public ajvl As String() = New String(16) {}
    Public Messages() As String
    Public Values() As String
    Public Labels() As String

    ' --- limits, tolerances and search bounds of the calculations
    Public SampleSizeCeiling As Double
    ''' <summary>
    ''' No limit, tolerance or search bound in this group has an initializer, so each one reads 0.0
    ''' until some code assigns it.
    ''' </summary>
    Public MaxSampleSize As Double
    Public Tolerance As Double
    Public NumericTolerance As Double
    Public Epsilon As Double
    Public akdc As Double
    Public SizeScanLimit As Double
    Public IterationTolerance As Double
    Public DefaultValue As Double
    Public akdb As Double
    Public MaxN As Double
    Public SymbolRadius As Double
    Public SecondProbability As Double
    Public MaxSearchValue As Double
    Public FirstProbability As Double
    Public ZeroTolerance As Double
    Public StepSize As Double
    Public SeriesLimit As Double
    Public SearchLimit As Double
    Public ScaleFactor As Double
    Public OverflowLimit As Double
    Public NMaxLimit As Double
    Public MaxSampSize As Double
    Public LimitUpperN2 As Double
    Public MaxRangeValues As Double
    Public ajux As Double
    Public BaseSymbolRadius As Double
    Public UpperLimit As Double
    Public UpperBound As Double
    Public SmallValue As Double
    Public SmScale As Double
    Public SigmaScale As Double
    Public SampleSizeLimit As Double
    Public PointRadius As Double
    Public MinDifference As Double
    Public MaximumN As Double
    Public Max_Z As Double
    Public MaxTL As Double
    Public MaxSearchN As Double
    Public EpsilonDistant As Double
    Public DefaultStatistic As Double
    Public CriticalLimit As Double
    Public AlphaTolerance As Double
    Public vbLargeNumber As Double
    Public ajuz As Double
    Public ajte As Double
    Public Width_Tolerance As Double
    Public UnitScale As Double
    Public SymHi As Double
    Public SqrtTwo As Double
    Public SearchTolerance As Double
    Public PivotTolerance As Double
    Public NMax As Double
    Public ConvergenceTolerance As Double
    Public BetaTolerance As Double

    ' --- separators of the settings and report text
    Public TextLineDelimiter As String
    Public ignoreS2 As String
    Public akam As String
    Public MetaLabel3 As String
    Public MetaLabel2 As String
    Public MetaLabel1 As String
    Public ignoreS As String
    Public Puffs As String
    Public LineDelimiter As String
    Public Delimiter3 As String
    Public Delimiter2 As String
    Public glsTickmarkDelim As String
    Public glsStdDelim As String
    Public BorderDotPlotDelimiter As String
    Public SymbolGroupsDelimiter As String
    Public Bar0Delimiter As String
    Public BarWidthDelimiter As String
    Public DataTickmarkDelimiter As String
    Public DataLimitsDelimiter As String
    Public SymTypeDelimiter As String
    Public TitlesSeparator As String
    Public SymbolDelimiter As String
    Public StringDelimit As String
    Public LineSeparator As String
    Public LineListDelimiter As String
    Public LineGroupsDelimiter As String
    Public Ichar7 As String
    Public Ichar12 As String
    Public GradientDelimiter As String
    Public FormatFieldSeparator As String
    Public FillListDelimiter As String
    Public FieldSeparator As String
    Public Delim As String
    Public DELIM_CHAR As String
    Public AddEndsDelimiter As String
    Public glsVersionSpace As String
    Public LegendSeparator As String
    Public FieldDelimit As String
    Public EDFDelimChar As String
    Public Delimiter As String
    ''' <summary>
    ''' Separators whose readers and writers share the field. Only the two below have values that their names give; the others stay Nothing until set.
    ''' </summary>
    Public CSV As String = ","
    Public glsCommaSpace As String = ", "

    ' --- id lists, layout and display state
    ''' <summary>
    ''' Id lists below keep their count in slot 0 and the ids in slots 1 and up; they grow with ReDim Preserve.
    ''' </summary>
    Public SavedForms As Integer() = {0}
    ''' <summary>
    ''' Each list starts as {0}, with a count of 0 in slot 0 and no ids. To add a third id to a list
    ''' that holds two, ReDim Preserve it to upper bound 3, store the id in slot 3 and set slot 0 to
    ''' 3.
    ''' </summary>
    Public RegisteredProcIds As Integer() = {0}
    Public Selected_Forms As Integer() = {0}
    Public OpenFormIds As Integer() = {0}
    Public NotesID As Integer() = {0}
    Public SelVar As Integer() = {0}
    Public akew As Integer() = {0}
    Public ReportRuler As RulerScale
    Public akcu As Integer
    Public SplitSymbols As SplitSymbolTable
    Public PlotSettings As SymbolSampleSet
    Public LineSettings As LineSampleSet
    Public GallerySymbols As ChartRenderer.ButtonTable
    Public GalleryLines As ChartRenderer.LineSet
    Public SegmentLayout As SegmentTable
    Public akan As ChartModel.TextLineStructure
    Public VM As ColorMemory
    Public SelectedAnalysis As ChartModel.TextLineStructure
    Public Data_Matrix As DataMatrix
    Public NumberFormats() As String
    Public ClipboardMode As Integer
    Public ShapeIndexTables As IndexTablePair
    Public LineStyles As LineFormatTable
    Public LegendB As ChartRenderer.GradientSet
    Public akcs As Integer
    Public ScreenSettings As New ScreenMetrics
    Public ColorTable() As Integer
    Public gEarlyBinding As Integer
    Public akde As Integer
    Public VariableListColumns As Integer
    Public ajtn As Integer
    ''' <summary>
    ''' This field has no initializer, so it starts at TextRenderingHint.SystemDefault, the enum's
    ''' zero value.
    ''' </summary>
    Public TextRenderingMode As System.Drawing.Text.TextRenderingHint
    Public SymbolCatalog As SymbolCatalogTable
    Public DefaultColors As ChartRenderer.ColorList
    Public AutoSaveStatus As Integer
    Public ActiveProcedureFilter As New ProcedureFilter
    Public akdf As Integer
    Public akct As Integer
    Public akbc As Integer
    Public GalleryGradients As ChartRenderer.GradientSet
    Public TableSize As Integer
    Public SymbolResources As ChartRenderer.ButtonTable
    Public SymbolBorderFlag As Integer
    Public ColorPalette As ChartRenderer.ColorList
    Public ls_items As Integer
    Public AutoSaveFlag As Integer
    Public akey As Integer
    Public akeb As Integer
    Public akcv As Integer
    Public akbd As Integer
    Public DefaultGroupSymbols As ChartRenderer.ButtonTable
    Public LineEntryInfo As LineCountInfo
    Public SymbolButtons As ChartRenderer.ButtonTable
    Public SavedFontSize As Integer
    Public ReportLayoutMode As Integer
    Public MaxIterations As Integer
    Public IconCatalog As IconTable
    Public FillPalette As ChartRenderer.FillLayout
    Public DisplaySettings As DisplayOptions
    Public ColorPSize As Integer
    Public ClipboardImageSize As Integer
    Public ChartColors As New ChartColorTable
    Public BreakLabel As Integer
    Public AutoSelect As Integer
    Public ArrowLayout As SegmentTable
    Public ActiveGroup As Integer
    Public glLineGroupsBorder As ChartRenderer.LineSet
    Public gb_indexes() As ShapeIndexEntry
    Public akee As Integer
    Public akcx As Integer
    Public akbf As Boolean
    Public SectionPrefixMode As Integer
    Public SectionPrefixNumber As Integer
    Public DefaultSymbolGroupCount As Integer
    Public ajsw As Integer
    Public ViewingMode As Integer
    Public VariableSigDig As Integer
    Public VariablePctShowLevel As Integer
    Public UnitMode As Integer
    Public SymbolShapeCodes As IndexBuffer
    Public SwitchCase As Integer
    Public ShowPreview As Integer
    Public SeparatorList() As String
    Public Row_Value As Integer
    Public RowIndexGlobalIsOne As Integer
    Public RoundedIndexMap() As Integer
    Public PlotDisplayMode As Integer
    ''' <summary>
    ''' This field has no initializer, so it starts at PictureBoxSizeMode.Normal, the enum's zero
    ''' value.
    ''' </summary>
    Public PicBoxSizeMode As PictureBoxSizeMode
    Public PaletteSize As Integer
    Public MainSymbols As ArrayHelpers.SymbolSet
    Public MainBuffer As IndexBuffer
    Public LineP As ChartRenderer.GradientBank
    Public LineGraphTickNumbers As Boolean
    Public LegendMode As Integer
    Public InactiveLineGroup As Integer
    Public GraphTickNumbers As Boolean
    Public ExtraSymbols As ArrayHelpers.SymbolSet
    Public DisplayMode As Integer
    Public DefaultLineGroupCount As Integer
    Public DefaultAutoSelect As Integer
    Public Column_Value As Integer
    Public ColorSymbolIndex As Integer
    Public AuxBuffer As IndexBuffer
    Public AutoSelectMode As Integer

End Module
