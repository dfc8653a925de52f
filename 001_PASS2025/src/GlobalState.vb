''' <summary>
''' Holds the program's shared state as public module fields: chart styling collections, solver
''' results, report and result buffers, open panel and output forms, layout and plot scratch values,
''' and cached label strings. Visual Basic module members are shared and visible to the whole
''' project without qualification, so any code can read or overwrite any of them, and nothing here
''' enforces who owns a value. The initializers run once, in declaration order, when any member is
''' first touched. Many sizes and defaults come from ConstantTable2 lookups and many texts from
''' StringTable.GetString; if any of these throws, every later access to the module fails with a
''' TypeInitializationException. Fields without initializers start at the .NET defaults: 0, False,
''' Nothing or Color.Empty.
''' </summary>
Module GlobalState

    ''' <summary>
    ''' DefaultSingleValue and DefaultDoubleValue come from different table accessors,
    ''' ConstantSingleValue and ConstantKeyValue, so they need not hold the same number; each is a
    ''' copy taken once at type initialization.
    ''' </summary>
    Public DefaultSingleValue As Single = ConstantTable2.ConstantSingleValue(41)
    Public DefaultDoubleValue As Double = ConstantTable2.ConstantKeyValue(681)
    Public SymbolSetA As ArrayHelpers.SymbolSet
    Public SymbolSetB As ArrayHelpers.SymbolSet
    Public ValueBufferA As ChartModel.ValueBuffer
    Public ValueBufferB As ChartModel.ValueBuffer
    Public ButtonLayout As ArrayHelpers.FillSet
    Public ColorSetting As ArrayHelpers.ColorSettings
    Public GradientCatalog As ArrayHelpers.GradientSet
    Public LineFormatsA As ArrayHelpers.LineFormatSet
    Public LineFormatsB As ArrayHelpers.LineFormatSet
    Public Series As ArrayHelpers.SeriesCollection
    Public SeriesIndex As Integer
    Public TextSymbol As ChartModel.TextSymbolStructure
    Public TextValueA As String
    Public TextValueB As String
    Public TextValueC As String
    Public FontType As ChartModel.FontType
    Public SolveResultValue As PassStructures.SolveResult
    Public SolveIndex As Integer
    Public SolveValue As Double
    Public SolveText As String
    ''' <summary>
    ''' A Visual Basic array declaration gives the upper bound, so PaletteColors(N - 1) has N slots
    ''' indexed 0 to N - 1. Every bounded array below follows the same pattern, and its elements
    ''' start at the type's default.
    ''' </summary>
    Public PaletteColors(ConstantTable2.ConstantHashValue(72) - 1) As Integer
    Public TileMap As PassStructures.MatrixIndex
    Public Colors As ChartRenderer.ColorList
    Public FillStructures As ChartRenderer.FillStructureList
    Public LineStructures As ChartRenderer.LineStructureList
    ''' <summary>
    ''' BaseCount and MeasuredCount start from the same lookup. MeasuredCount passes that value with
    ''' a second lookup through MeasureHelper.ScaleX only once, so assigning BaseCount later does
    ''' not update MeasuredCount.
    ''' </summary>
    Public BaseCount As Integer = ConstantTable2.ConstantHashValue(149)
    ''' <summary>
    ''' MinimumCount, ColumnCount and the length of ComponentBlocks all use the same lookup, so they
    ''' agree at startup but are independent afterwards.
    ''' </summary>
    Public MinimumCount As Integer = ConstantTable2.ConstantHashValue(2)
    Public MeasuredCount As Integer = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(0))
    ''' <summary>
    ''' MaximumCount uses the same lookup as the length of EnabledFlags, so at startup MaximumCount
    ''' - 1 is the last valid flag index; assigning a larger MaximumCount later does not grow that
    ''' array.
    ''' </summary>
    Public MaximumCount As Integer = ConstantTable2.ConstantHashValue(76)
    Public LineSetValue As ChartRenderer.LineSet
    Public ShapeResources As ChartRenderer.FillLayout
    Public Buttons As ChartRenderer.ButtonTable
    Public Gradients As ChartRenderer.GradientBank
    Public GradientSetValue As ChartRenderer.GradientSet
    Public Symbols As ArrayHelpers.SymbolSet
    Public ChartChanged As Boolean
    Public LineChangeAll As ChartRenderer.LineChangeAllStructure
    Public ChartRow As Integer
    Public ChartColumn As Integer
    Public ChartTextA As String
    Public ChartTextB As String
    Public ChartTextC As String
    Public ChartFlag As Boolean
    Public ChartTextD As String
    Public ChartTextE As String
    Public ChartTextF As String
    Public ChartTextG As String
    Public ChartOption As Integer
    Public OptionFlagA As Boolean
    Public OptionFlagB As Boolean
    Public OptionTextA As String
    Public OptionTextB As String
    Public OptionTextC As String
    Public OptionTextD As String
    Public OptionTextE As String
    Public OptionTextF As String
    Public OptionTextG As String
    Public OptionFlagC As Boolean
    ''' <summary>
    ''' The five step fields share one lookup, so they start equal; each can then be reassigned on
    ''' its own.
    ''' </summary>
    Public StepA As Integer = ConstantTable2.ConstantHashValue(1)
    Public StepB As Integer = ConstantTable2.ConstantHashValue(1)
    Public StepC As Integer = ConstantTable2.ConstantHashValue(1)
    Public StepD As Integer = ConstantTable2.ConstantHashValue(1)
    Public StepE As Integer = ConstantTable2.ConstantHashValue(1)
    ''' <summary>
    ''' LogValue and SqrtValue are computed once from the same table entry. Math.Log gives the
    ''' natural logarithm; both it and Math.Sqrt return NaN for a negative input instead of
    ''' throwing, and Math.Log of zero gives negative infinity.
    ''' </summary>
    Public LogValue As Double = Math.Log(ConstantTable2.ConstantKeyValue(8))
    ''' <summary>
    ''' MissingValue holds the DBNull singleton, which is not Nothing, so tests against it must use
    ''' Is or IsDBNull.
    ''' </summary>
    Public MissingValue As Object = DBNull.Value
    Public SqrtValue As Double = Math.Sqrt(ConstantTable2.ConstantKeyValue(8))
    Public ValueCount As Integer
    Public LowerValue As Double
    Public UpperValue As Double
    ''' <summary>
    ''' MatrixA, MatrixB and PowerTable have no bounds and stay Nothing until some code assigns or
    ''' ReDims them; indexing them before that throws a NullReferenceException.
    ''' </summary>
    Public MatrixA(,) As Double
    Public MatrixB(,) As Double
    Public CacheLimit As Integer
    Public PowerTable() As Double
    ''' <summary>
    ''' DecimalPlaces and ComponentCount start from the same lookup but are independent afterwards.
    ''' </summary>
    Public DecimalPlaces As Integer = ConstantTable2.ConstantHashValue(8)
    Public ColumnCount As Integer = ConstantTable2.ConstantHashValue(2)
    ''' <summary>
    ''' ColumnNames and ColumnLabels are sized by the same lookup, so any index valid in one is
    ''' valid in the other; their elements start as Nothing, not as empty strings.
    ''' </summary>
    Public ColumnNames(ConstantTable2.ConstantHashValue(68) - 1) As String
    Public ColumnLabels(ConstantTable2.ConstantHashValue(68) - 1) As String
    Public HeaderLines(ConstantTable2.ConstantHashValue(3) - 1) As String
    Public UseDefaults As Boolean
    ''' <summary>
    ''' DefaultName, DefaultText, RangeText and the label texts each keep the string StringTable
    ''' returned during type initialization. Code that needs a fresh lookup must call GetString
    ''' itself.
    ''' </summary>
    Public DefaultName As String = StringTable.GetString(2524331)
    Public DefaultFlag As Boolean
    Public DefaultText As String = StringTable.GetString(2527548)
    Public SettingsLoaded As Boolean
    Public AppSettings As PanelDataHelper.PanelState
    Public SettingsIndex As Integer
    Public SettingsText As String
    Public SettingsWidth As Integer
    Public SettingsHeight As Integer
    Public SettingsTextA As String
    Public SettingsTextB As String
    Public Options As ReportModels.OptionSet
    Public Activation As LicenseGate.ActivationCheck
    Public StateA As Integer
    Public StateB As Integer
    Public StateTextA As String
    Public StateTextB As String
    Public StateTextC As String
    Public StateTextD As String
    Public StateTextE As String
    Public StateTextF As String
    Public StateC As Integer
    Public StateD As Integer
    Public StateE As Integer
    Public StateFlag As Boolean
    Public StateF As Integer
    Public WindowPlacement As PassStructures.WindowPlacementType
    Public Caption As PassStructures.CaptionEntry
    Public CaptionVisible As Boolean
    Public CaptionIndex As Integer
    Public CaptionTextA As String
    Public CaptionTextB As String
    Public CaptionTextC As String
    Public CaptionTextD As String
    Public CaptionTextE As String
    Public FloatParameters As PassStructures.FloatParams
    Public ResultMatrix As ReportModels.Matrix2D
    ''' <summary>
    ''' Each of LabelText01 to LabelText81 has its own StringTable key. The keys are not in
    ''' sequence, so a field's number says nothing about its key.
    ''' </summary>
    Public LabelText01 As String = StringTable.GetString(2527611)
    Public LabelText02 As String = StringTable.GetString(2527604)
    Public LabelText03 As String = StringTable.GetString(2527599)
    Public LabelText04 As String = StringTable.GetString(2527578)
    Public LabelText05 As String = StringTable.GetString(2527569)
    Public LabelText06 As String = StringTable.GetString(2527566)
    Public LabelText07 As String = StringTable.GetString(2550728)
    Public LabelText08 As String = StringTable.GetString(2548799)
    Public LabelText09 As String = StringTable.GetString(2548778)
    Public LabelText10 As String = StringTable.GetString(2543326)
    Public LabelText11 As String = StringTable.GetString(2541840)
    Public LabelText12 As String = StringTable.GetString(2541839)
    Public LabelText13 As String = StringTable.GetString(2542038)
    Public LabelText14 As String = StringTable.GetString(2542031)
    Public LabelText15 As String = StringTable.GetString(2541043)
    Public LabelText16 As String = StringTable.GetString(2541038)
    Public LabelText17 As String = StringTable.GetString(2541003)
    Public LabelText18 As String = StringTable.GetString(2541112)
    Public LabelText19 As String = StringTable.GetString(2541119)
    Public LabelText20 As String = StringTable.GetString(2548769)
    Public LabelText21 As String = StringTable.GetString(2548744)
    Public LabelText22 As String = StringTable.GetString(2552036)
    Public LabelText23 As String = StringTable.GetString(2552318)
    Public LabelText24 As String = StringTable.GetString(2552309)
    Public LabelText25 As String = StringTable.GetString(2541183)
    Public LabelText26 As String = StringTable.GetString(2541160)
    Public LabelText27 As String = StringTable.GetString(2541155)
    Public LabelText28 As String = StringTable.GetString(2541148)
    Public LabelText29 As String = StringTable.GetString(2541141)
    Public LabelText30 As String = StringTable.GetString(2525968)
    Public LabelText31 As String = StringTable.GetString(2526071)
    Public LabelText32 As String = StringTable.GetString(2526048)
    Public LabelText33 As String = StringTable.GetString(2526055)
    Public LabelText34 As String = StringTable.GetString(2526034)
    Public LabelText35 As String = StringTable.GetString(2541098)
    Public LabelText36 As String = StringTable.GetString(2541091)
    Public LabelText37 As String = StringTable.GetString(2541072)
    Public LabelText38 As String = StringTable.GetString(2541069)
    Public LabelText39 As String = StringTable.GetString(2541176)
    Public LabelText40 As String = StringTable.GetString(2546129)
    Public LabelText41 As String = StringTable.GetString(2546298)
    Public LabelText42 As String = StringTable.GetString(2572236)
    Public LabelText43 As String = StringTable.GetString(2570255)
    Public LabelText44 As String = StringTable.GetString(2570353)
    Public LabelText45 As String = StringTable.GetString(2541242)
    Public LabelText46 As String = StringTable.GetString(2541235)
    Public LabelText47 As String = StringTable.GetString(2541269)
    Public LabelText48 As String = StringTable.GetString(2541322)
    Public LabelText49 As String = StringTable.GetString(2541319)
    Public LabelText50 As String = StringTable.GetString(2552270)
    Public LabelText51 As String = StringTable.GetString(2552509)
    Public LabelText52 As String = StringTable.GetString(2552464)
    Public LabelText53 As String = StringTable.GetString(2543053)
    Public LabelText54 As String = StringTable.GetString(2543167)
    Public LabelText55 As String = StringTable.GetString(2530975)
    Public LabelText56 As String = StringTable.GetString(2530945)
    Public LabelText57 As String = StringTable.GetString(2531068)
    Public LabelText58 As String = StringTable.GetString(2531059)
    Public LabelText59 As String = StringTable.GetString(2531038)
    Public LabelText60 As String = StringTable.GetString(2538956)
    Public LabelText61 As String = StringTable.GetString(2539069)
    Public LabelText62 As String = StringTable.GetString(2539039)
    Public LabelText63 As String = StringTable.GetString(2535957)
    Public LabelText64 As String = StringTable.GetString(2526006)
    Public LabelText65 As String = StringTable.GetString(2541403)
    Public LabelText66 As String = StringTable.GetString(2541387)
    Public LabelText67 As String = StringTable.GetString(2541382)
    Public LabelText68 As String = StringTable.GetString(2539821)
    Public LabelText69 As String = StringTable.GetString(2546059)
    Public LabelText70 As String = StringTable.GetString(2531017)
    Public LabelText71 As String = StringTable.GetString(2531008)
    Public LabelText72 As String = StringTable.GetString(2531129)
    Public LabelText73 As String = StringTable.GetString(2527362)
    Public LabelText74 As String = StringTable.GetString(2527429)
    Public LabelText75 As String = StringTable.GetString(2570346)
    Public LabelText76 As String = StringTable.GetString(2570337)
    Public LabelText77 As String = StringTable.GetString(2570315)
    Public LabelText78 As String = StringTable.GetString(2570409)
    Public LabelText79 As String = StringTable.GetString(2570394)
    Public LabelText80 As String = StringTable.GetString(2530886)
    Public LabelText81 As String = StringTable.GetString(2530995)
    ''' <summary>
    ''' LabelText82 has no initializer and stays Nothing until assigned, unlike the labels above it.
    ''' </summary>
    Public LabelText82 As String
    ''' <summary>
    ''' Panels is an unsized array of form references; it is Nothing until allocated, so check it
    ''' before reading its length.
    ''' </summary>
    Public Panels() As PASS_2025.PanelFrm
    ''' <summary>
    ''' ItemCapacity must stay declared above ReportItems. Initializers run in textual order and
    ''' ReportItems reads this field; if it were moved below, ReportItems would be sized while
    ''' ItemCapacity was still 0.
    ''' </summary>
    Public ItemCapacity As Integer = ConstantTable2.ConstantHashValue(4721)
    Public Groups As ReportModels.GroupHolder
    Public ItemValue As Double
    Public ItemIndexA As Integer
    Public ItemIndexB As Integer
    Public ItemIndexC As Integer
    Public ItemIndexD As Integer
    Public ItemScale As Double
    Public ItemTextA As String
    Public ItemTextB As String
    Public TextLine As ChartModel.TextLineStructure
    Public LayoutValue01 As Integer
    Public LayoutValue02 As Integer
    Public LayoutValue03 As Integer
    Public LayoutValue04 As Integer
    Public LayoutValue05 As Integer
    Public LayoutValue06 As Integer
    Public LayoutValue07 As Integer
    Public LayoutValue08 As Integer
    Public LayoutValue09 As Integer
    Public LayoutValue10 As Integer
    Public LayoutValue11 As Integer
    Public LayoutValue12 As Integer
    Public LayoutValue13 As Integer
    Public LayoutValue14 As Integer
    Public LayoutValue15 As Integer
    Public LayoutValue16 As Integer
    Public LayoutValue17 As Integer
    Public LayoutValue18 As Integer
    Public LayoutValue19 As Integer
    Public LayoutScaleA As Double
    Public LayoutScaleB As Double
    Public LayoutValue20 As Integer
    Public LayoutValue21 As Integer
    Public LayoutValue22 As Integer
    ''' <summary>
    ''' ComponentBlocks gets its length from the lookup shared with MinimumCount and ColumnCount.
    ''' </summary>
    Public ComponentBlocks(ConstantTable2.ConstantHashValue(2) - 1) As PassStructures.IndexPair
    Public ComponentText As String
    Public ComponentCount As Integer = ConstantTable2.ConstantHashValue(8)
    Public ComponentWidth As Double
    Public ComponentHeight As Double
    Public ComponentValueA As Integer
    Public ComponentValueB As Integer
    Public ComponentValueC As Integer
    Public ComponentValueD As Integer
    Public ComponentValueE As Integer
    Public ThumbnailFlagA As Boolean
    Public ThumbnailFlagB As Boolean
    ''' <summary>
    ''' PictureSizeMode and ThumbnailSizeMode start as the enum's zero value,
    ''' PictureBoxSizeMode.Normal, until assigned.
    ''' </summary>
    Public PictureSizeMode As PictureBoxSizeMode
    Public ThumbnailSizeMode As PictureBoxSizeMode
    Public ZoomFactor As Double
    Public ZoomIndex As Integer
    Public PlotValueA As Double
    Public PlotValueB As Double
    Public PlotValueC As Double
    Public PlotValueD As Double
    Public PlotValueE As Double
    Public PlotValueF As Double
    Public PlotValueG As Double
    ''' <summary>
    ''' PlotTicks and OutputTicks are Long fields that start at 0.
    ''' </summary>
    Public PlotTicks As Long
    Public PlotFlagA As Boolean
    Public PlotIndexA As Integer
    Public PlotFlagB As Boolean
    Public PlotIndexB As Integer
    Public PlotFlagC As Boolean
    Public PlotIndexC As Integer
    Public PlotIndexD As Integer
    Public PlotText As String
    Public PlotIndexE As Integer
    Public PlotIndexF As Integer
    Public PlotIndexG As Integer
    Public PlotIndexH As Integer
    Public PlotIndexI As Integer
    Public PlotIndexJ As Integer
    Public PlotFlagD As Boolean
    Public Fonts As ArgumentPacker.FontSlots
    Public FontSizeA As Double
    Public FontSizeB As Double
    Public FontSizeC As Double
    Public FontIndexA As Integer
    Public FontIndexB As Integer
    Public FontIndexC As Integer
    Public ViewState As PassStructures.ScaleSettings
    Public ViewIndexA As Integer
    Public ViewIndexB As Integer
    Public ViewIndexC As Integer
    ''' <summary>
    ''' HighlightColor starts as Color.Empty, so IsEmpty can tell an unset highlight from any
    ''' assigned color, including black.
    ''' </summary>
    Public HighlightColor As Color
    Public ViewText As String
    Public ViewIndexD As Integer
    Public ViewFlag As Boolean
    ''' <summary>
    ''' OutputCount is initialized from the table rather than left at the default. It is a separate
    ''' integer, and nothing here ties it to the length of OutputForms, which stays Nothing until
    ''' allocated.
    ''' </summary>
    Public OutputCount As Integer = ConstantTable2.ConstantHashValue(0)
    Public OutputForms() As PASS_2025.OutputFrm
    Public OutputForm As PASS_2025.OutputFrm
    Public DocumentView As PASS_2025.OutputFrm
    ''' <summary>
    ''' TextCollection is Nothing until a StringCollection is created and assigned, so calling Add
    ''' before that throws.
    ''' </summary>
    Public TextCollection As System.Collections.Specialized.StringCollection
    Public OutputIndexA As Integer
    Public OutputIndexB As Integer
    Public OutputFlagA As Boolean
    Public OutputFlagB As Boolean
    Public OutputFlagC As Boolean
    ''' <summary>
    ''' EnabledFlags starts with every element False and holds one flag per slot up to the initial
    ''' MaximumCount.
    ''' </summary>
    Public EnabledFlags(ConstantTable2.ConstantHashValue(76) - 1) As Boolean
    Public OutputIndexC As Integer
    Public OutputTicks As Long
    Public ReportIndex As Integer
    ''' <summary>
    ''' ReportItems has as many slots as ItemCapacity plus two more lookups, because its upper bound
    ''' is that sum minus 1. If the three values were 100, 10 and 1, the valid indices would be 0 to
    ''' 110, which is 111 slots. Changing ItemCapacity later does not resize the array.
    ''' </summary>
    Public ReportItems(ItemCapacity + ConstantTable2.ConstantHashValue(32) + ConstantTable2.ConstantHashValue(1) - 1) As ReportModels.ReportItem
    Public Results As ReportHelpers.ResultBuffer
    Public ResultIndex As Integer
    Public ResultText As String
    Public ResultIndexA As Integer
    Public ResultIndexB As Integer
    Public ResultIndexC As Integer
    ''' <summary>
    ''' ResultNamesA to ResultNamesF start as Nothing. The count fields declared near them are
    ''' separate integers starting at 0, and nothing here keeps a count in step with any array's
    ''' length.
    ''' </summary>
    Public ResultNamesA() As String
    Public ResultCount As Integer
    Public ResultNamesB() As String
    Public ResultNamesC() As String
    Public ResultCountB As Integer
    Public ResultNamesD() As String
    Public ResultNamesE() As String
    Public ResultNamesF() As String
    Public ResultCountC As Integer
    Public ResultCountD As Integer
    ''' <summary>
    ''' IndexListA, IndexListB and IndexListD share one size lookup, so an index valid in one is
    ''' valid in the others. IndexListE uses a different lookup. All of them start filled with
    ''' zeros.
    ''' </summary>
    Public IndexListA(ConstantTable2.ConstantHashValue(25) - 1) As Integer
    Public IndexListB(ConstantTable2.ConstantHashValue(25) - 1) As Integer
    ''' <summary>
    ''' IndexListC is sized by the same lookup that gives the step fields their starting value.
    ''' </summary>
    Public IndexListC(ConstantTable2.ConstantHashValue(1) - 1) As Integer
    Public IndexListD(ConstantTable2.ConstantHashValue(25) - 1) As Integer
    Public IndexListE(ConstantTable2.ConstantHashValue(41) - 1) As Integer
    Public TestCount As Integer
    ''' <summary>
    ''' States, SampleValuesA, SampleValuesB and ProbabilityCalcTypes are unsized and remain Nothing
    ''' until assigned. SampleCount and TestCount are plain integers that do not track their
    ''' lengths.
    ''' </summary>
    Public States() As PowerTypes.NormalityTestType
    Public SampleValuesA() As Double
    Public SampleValuesB() As Double
    Public SampleCount As Integer
    Public ProbabilityCalcTypes() As PASS_2025.ProbCalcType
    Public CalcIndexA As Integer
    Public CalcIndexB As Integer
    Public CalcIndexC As Integer
    Public CalcFlagA As Boolean
    Public CalcFlagB As Boolean
    Public CalcFlagC As Boolean
    Public CalcFlagD As Boolean
    Public CalcIndexD As Integer
    Public CalcTextA As String
    Public CalcTextB As String
    Public CalcIndexE As Integer
    Public CalcIndexF As Integer
    ''' <summary>
    ''' RangeType starts as the zero value of its enum until assigned.
    ''' </summary>
    Public RangeType As PASS_2025.Enums._RangeType
    Public RangeValue As Double
    Public RangeFlagA As Boolean
    Public RangeFlagB As Boolean
    Public RangeText As String = StringTable.GetString(2570787)
    Public RangeIndexA As Integer
    Public RangeIndexB As Integer
    Public RangeIndexC As Integer
    Public RangeIndexD As Integer
    Public RangeIndexE As Integer
    Public RangeIndexF As Integer
    Public RangeIndexG As Integer
    Public RangeIndexH As Integer
    Public RangeTextA As String
    Public RangeTextB As String

End Module
