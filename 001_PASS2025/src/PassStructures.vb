''' <summary>
''' Declares the value-type records used across the program: large bundles of text, Integer and
''' Double fields, plot and chart settings, heading and page-title layout, panel-control
''' descriptions, color indexes and window bounds. Apart from the Clone methods and PassPlotType's
''' two loaders, no member runs code. Every member is a public field with no checks, so any count
''' and the array it describes agree only if callers keep them that way. Structure assignment copies
''' scalar fields but leaves arrays and Object fields shared. That is why several records implement
''' ICloneable, building nested copies by calling their inner records' Clone.
''' </summary>
Module PassStructures

    ''' <summary>
    ''' One entry of a CovItemType list: an Integer code and two Doubles. All three fields are value
    ''' types, so plain assignment already yields a copy that shares nothing with the source. Clone
    ''' lets the record be copied through ICloneable the same way its container is.
    ''' </summary>
    <Serializable()>
    Public Structure CovItem1Type
        Implements ICloneable

        ''' <summary>
        ''' The brackets let Type, a reserved word in Visual Basic, serve as a field name; code
        ''' still reads it as item.Type.
        ''' </summary>
        Public [Type] As Integer
        Public Value As Double
        Public Percentile As Double

        ''' <summary>
        ''' Returns the copy boxed as Object, so callers unbox it with CType, as CovItemType.Clone
        ''' does for each element.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            ' result starts with every field at its default. Any field added to the structure but
            ' not assigned here would silently come back as zero in each clone.
            Dim result As CovItem1Type
            result.Type = Me.Type
            result.Value = Value
            result.Percentile = Percentile
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' A count paired with an array of CovItem1Type entries. NumCovItems is stored separately, and
    ''' no code here makes it equal the array's length. Clone copies both exactly as found, without
    ''' comparing them.
    ''' </summary>
    <Serializable()>
    Public Structure CovItemType
        Implements ICloneable

        Public NumCovItems As Integer
        ''' <summary>
        ''' Nothing in a freshly declared record, so it must be allocated before any element is read
        ''' or written; indexing it while Nothing raises NullReferenceException.
        ''' </summary>
        Public CovItem() As CovItem1Type

        ''' <summary>
        ''' Produces a copy whose CovItem array is new storage, so later writes such as
        ''' copy.CovItem(0).Value = 5 leave the source's entries as they were.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As CovItemType
            result.NumCovItems = NumCovItems
            ' When the source has no array, the copy keeps the default Nothing instead of getting
            ' an empty array.
            If CovItem IsNot Nothing Then
                ' The upper bound sizes the new array because VB's New T(n) {} takes an upper
                ' bound, not a length. With three items upper is 2 and indices 0 to 2 are filled.
                ' An empty array gives -1, New CovItem1Type(-1) {} builds an empty array, and the
                ' loop runs zero times.
                Dim upper As Integer = CovItem.GetUpperBound(0)
                result.CovItem = New CovItem1Type(upper) {}
                For index As Integer = 0 To upper
                    ' Copies each element through its own Clone, so any deeper copying later added
                    ' to CovItem1Type.Clone applies here as well. Today the outcome equals a plain
                    ' element copy, since the entries hold only value fields.
                    result.CovItem(index) = CType(CovItem(index).Clone(), CovItem1Type)
                Next
            End If
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' Groups an Integer id, a name string, a list of category strings, an Integer type code, two
    ''' Double arrays and three Integer counts. Clone gives each of the three arrays fresh storage.
    ''' Strings are immutable, so sharing Base and the category strings cannot let an edit in one
    ''' copy show up in the other.
    ''' </summary>
    <Serializable()>
    Public Structure ClassItemType
        Implements ICloneable

        Public BaseId As Integer
        Public Base As String
        Public CategoryNames() As String
        Public C_Type As Integer
        Public Cust1() As Double
        Public Cust2() As Double
        ''' <summary>
        ''' NCust1, NCust2 and NumCat are plain integers. Clone copies them as they are and never
        ''' checks them against Cust1, Cust2 or CategoryNames.
        ''' </summary>
        Public NCust1 As Integer
        Public NCust2 As Integer
        Public NumCat As Integer

        ''' <summary>
        ''' The copy's arrays are new, but each string element still refers to the same String
        ''' instance as the source, which is enough because strings cannot be changed in place.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As ClassItemType
            result.BaseId = BaseId
            result.Base = Base
            If CategoryNames IsNot Nothing Then
                ' Array.Clone returns Object holding a new one-dimensional array with the same
                ' element references; CType restores the String() type.
                result.CategoryNames = CType(CategoryNames.Clone(), String())
            End If
            result.C_Type = C_Type
            If Cust1 IsNot Nothing Then
                ' For a Double array the clone copies the numbers themselves, so setting
                ' result.Cust1(0) = 1.5 later leaves this record's Cust1(0) unchanged.
                result.Cust1 = CType(Cust1.Clone(), Double())
            End If
            If Cust2 IsNot Nothing Then
                result.Cust2 = CType(Cust2.Clone(), Double())
            End If
            result.NCust1 = NCust1
            result.NCust2 = NCust2
            result.NumCat = NumCat
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' Bundles one CovItemType and one ClassItemType so FactorType can carry both as its MxM field.
    ''' Clone calls each part's Clone, so the copy shares no array with the source.
    ''' </summary>
    <Serializable()>
    Public Structure MxM_InVarType
        Implements ICloneable

        Public CovInput As CovItemType
        Public Class_Item As ClassItemType

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_InVarType
            ' Assigning CovInput directly would copy the structure but leave its CovItem field
            ' pointing at the source's array; calling Clone gives the copy its own.
            result.CovInput = CType(CovInput.Clone(), CovItemType)
            result.Class_Item = CType(Class_Item.Clone(), ClassItemType)
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' Gathers the settings kept for one factor: contrast matrices, level and value lists, interval
    ''' limits, a reference selection, the nested MxM record, a ValueType descriptor and name and
    ''' label strings. Clone gives each array field a new array and copies nested records through
    ''' their Clone. Ref, Varin and the elements of C are copied as references, so any mutable
    ''' object they point to stays shared between source and copy.
    ''' </summary>
    <Serializable()>
    Public Structure FactorType
        Implements ICloneable

        Public CatVarIdUsed As Integer
        ''' <summary>
        ''' Contrast and MixedContrast are two-dimensional, read as Contrast(row, column). Both
        ''' dimensions are fixed at allocation, and ReDim Preserve can resize only the last one.
        ''' </summary>
        Public Contrast(,) As Double
        Public C_Type As Integer
        Public CTypeDef As Integer
        Public DecimalPlaces As Integer
        Public Fixed As Integer
        ''' <summary>
        ''' An Object array, so its elements may be boxed numbers, strings or any other object;
        ''' reading them needs a cast or late binding.
        ''' </summary>
        Public C() As Object
        Public CI() As Integer
        Public CIS() As Integer
        ''' <summary>
        ''' Held inline as a structure, so copying a FactorType by assignment copies MxM too, but
        ''' its CovItem, CategoryNames, Cust1 and Cust2 arrays stay shared unless Clone is used.
        ''' </summary>
        Public MxM As MxM_InVarType
        Public HasMissing As Integer
        Public inputtype As Integer
        Public IntervalIndex As Integer
        Public IntervalMin As Double
        Public IntervalWidth As Double
        Public Levels() As Integer
        Public MixedContrast(,) As Double
        Public NumValues As Integer
        Public Mean As Double
        Public MeanCnt As Double
        Public NumCs As Integer
        Public NumIntervals As Integer
        Public NumVariableLevels As Integer
        Public NumLevels As Integer
        Public NumMixedContrasts As Integer
        Public NumContrasts As Integer
        Public RefIndex As Integer
        Public RefFlag As Integer
        Public RefDef As Integer
        ''' <summary>
        ''' Late-bound Object field; a value type stored here is boxed, and Clone passes the same
        ''' reference on to the copy.
        ''' </summary>
        Public Ref As Object
        Public SubjectType As Integer
        Public UpperLimits As String
        ''' <summary>
        ''' Copied in Clone through SpreadFormats.ValueType's own Clone, so that method alone
        ''' decides how deep the copy of this field goes.
        ''' </summary>
        Public Var As SpreadFormats.ValueType
        Public VarName As String
        Public VarLabel As String
        Public Varin As Object
        Public Values() As Double

        ''' <summary>
        ''' Fields are assigned in declaration order, which makes it easy to see when a newly added
        ''' field is missing from the list; a missing field would come back as zero or Nothing in
        ''' every clone.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As FactorType
            result.CatVarIdUsed = CatVarIdUsed
            ' Each array is copied only when present, so a Nothing array stays Nothing in the
            ' result instead of becoming empty.
            If Contrast IsNot Nothing Then
                ' Array.Clone on a two-dimensional array keeps both dimensions and bounds, so
                ' result.Contrast(i, j) equals Contrast(i, j) for every valid i and j.
                result.Contrast = CType(Contrast.Clone(), Double(,))
            End If
            result.C_Type = C_Type
            result.CTypeDef = CTypeDef
            result.DecimalPlaces = DecimalPlaces
            result.Fixed = Fixed
            If C IsNot Nothing Then
                ' The new Object array holds the same element references as C; a mutable object
                ' inside is shared by both records, while replacing result.C(0) with another
                ' object leaves the source untouched.
                result.C = CType(C.Clone(), Object())
            End If
            If CI IsNot Nothing Then
                result.CI = CType(CI.Clone(), Integer())
            End If
            If CIS IsNot Nothing Then
                result.CIS = CType(CIS.Clone(), Integer())
            End If
            ' MxM is itself a structure holding arrays, so only its Clone, not assignment, gives
            ' the copy separate CovItem, CategoryNames, Cust1 and Cust2 storage.
            result.MxM = CType(MxM.Clone(), MxM_InVarType)
            result.HasMissing = HasMissing
            result.inputtype = inputtype
            result.IntervalIndex = IntervalIndex
            result.IntervalMin = IntervalMin
            result.IntervalWidth = IntervalWidth
            If Levels IsNot Nothing Then
                result.Levels = CType(Levels.Clone(), Integer())
            End If
            If MixedContrast IsNot Nothing Then
                result.MixedContrast = CType(MixedContrast.Clone(), Double(,))
            End If
            result.NumValues = NumValues
            result.Mean = Mean
            result.MeanCnt = MeanCnt
            result.NumCs = NumCs
            result.NumIntervals = NumIntervals
            result.NumVariableLevels = NumVariableLevels
            result.NumLevels = NumLevels
            result.NumMixedContrasts = NumMixedContrasts
            result.NumContrasts = NumContrasts
            result.RefIndex = RefIndex
            result.RefFlag = RefFlag
            result.RefDef = RefDef
            ' Only the reference is copied, so both records point at the same object and a change
            ' made through one is seen through the other.
            result.Ref = Ref
            result.SubjectType = SubjectType
            result.UpperLimits = UpperLimits
            ' Unboxed back to SpreadFormats.ValueType with CType, because its Clone also returns
            ' Object.
            result.Var = CType(Var.Clone(), SpreadFormats.ValueType)
            result.VarName = VarName
            result.VarLabel = VarLabel
            ' Like Ref, copied by reference only.
            result.Varin = Varin
            If Values IsNot Nothing Then
                result.Values = CType(Values.Clone(), Double())
            End If
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' A flat record of 26 Integer and Double fields. Since every field is a value type, a plain
    ''' assignment already gives an independent copy, and Clone returns the same thing boxed. Unlike
    ''' the records above, it has no Serializable attribute, so serializers that demand that
    ''' attribute will not accept it.
    ''' </summary>
    Public Structure SampleStats
        Implements ICloneable

        Public StatCount As Integer
        Public StatMeanA As Double
        Public StatMeanB As Double
        Public StatVarA As Double
        Public StatVarB As Double
        Public StatSpread As Double
        Public StatSpreadTrial As Double
        Public StatLowerBound As Double
        Public StatUpperBound As Double
        Public StatWeight As Double
        Public StatWeightCount As Integer
        Public H As Double
        Public M1 As Double
        Public M2 As Double
        Public N1 As Double
        Public StatValue1 As Double
        Public N As Double
        Public StatScale As Double
        Public StatShift As Double
        Public P As Double
        Public StatValue2 As Double
        Public StatValue3 As Double
        Public StatValue4 As Double
        Public StatValue5 As Double
        Public StatFlag1 As Integer
        Public StatTail As Double

        ''' <summary>
        ''' Assigns each of the 26 fields by hand. A field added later must be added here too, or
        ''' the clone will carry zero for it while assignment would have copied it.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As SampleStats
            result.StatCount = StatCount
            result.StatMeanA = StatMeanA
            result.StatMeanB = StatMeanB
            result.StatVarA = StatVarA
            result.StatVarB = StatVarB
            result.StatSpread = StatSpread
            result.StatSpreadTrial = StatSpreadTrial
            result.StatLowerBound = StatLowerBound
            result.StatUpperBound = StatUpperBound
            result.StatWeight = StatWeight
            result.StatWeightCount = StatWeightCount
            result.H = H
            result.M1 = M1
            result.M2 = M2
            result.N1 = N1
            result.StatValue1 = StatValue1
            result.N = N
            result.StatScale = StatScale
            result.StatShift = StatShift
            result.P = P
            result.StatValue2 = StatValue2
            result.StatValue3 = StatValue3
            result.StatValue4 = StatValue4
            result.StatValue5 = StatValue5
            result.StatFlag1 = StatFlag1
            result.StatTail = StatTail
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' Holds the formatting state for one heading or picture block: font switches, size and color,
    ''' spacing, picture dimensions, a tab ruler, page-title lines, width limits and the positions
    ''' of horizontal lines. Clone copies scalars and makes separate copies of TitleRuler and
    ''' PageTitleSettings through their Clone methods. It passes AutoReport to ArgumentPacker's
    ''' Clone and gives HorizontalLinePosition a new array.
    ''' </summary>
    <Serializable()>
    Public Structure HeType
        Implements ICloneable

        Public HeaderId As Integer
        Public Arg1 As Integer
        Public Bold As Integer
        Public Italics As Integer
        Public Underline As Integer
        Public Size As Integer
        ''' <summary>
        ''' System.Drawing.Color is a structure, so copying HeType by any means copies the color
        ''' value rather than sharing it.
        ''' </summary>
        Public Color As System.Drawing.Color
        Public WmfName As String
        Public BeforeTab As Integer
        Public AfterLF As Integer
        Public PictureHeight As Double
        Public PictureWidth As Double
        Public DisplayRatio As Double
        Public PictureSizeFlag As Integer
        Public NumPicturesAcross As Integer
        ''' <summary>
        ''' A nested structure holding two arrays, which plain assignment of HeType would share with
        ''' the source.
        ''' </summary>
        Public TitleRuler As RulerType
        Public SkipBlankLine As Integer
        Public PageTitleSettings As PageTitleType
        Public FirstTopTitle As Integer
        Public FirstSectionTitle As Integer
        Public IsMinorSectionTitle As Integer
        Public AutoReport As ArgumentPacker.AutoReportType
        Public MaxReportTableWidthInches As Double
        Public MaxThickLineWidthInches As Double
        ''' <summary>
        ''' Stored apart from HorizontalLinePosition; nothing here keeps this count equal to the
        ''' array's length.
        ''' </summary>
        Public NumHorizontalLinesToReplace As Integer
        Public HorizontalLinePosition() As Integer
        Public PageHeadingHasBeenWritten As Boolean
        Public ReportTitleLineMaxWidth As Double

        ''' <summary>
        ''' Declared Friend, so code outside the assembly can reach this copy only through an
        ''' ICloneable reference. Inside the assembly callers may call Clone directly and unbox the
        ''' result with CType.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim result As HeType
            result.HeaderId = HeaderId
            result.Arg1 = Arg1
            result.Bold = Bold
            result.Italics = Italics
            result.Underline = Underline
            result.Size = Size
            result.Color = Color
            result.WmfName = WmfName
            result.BeforeTab = BeforeTab
            result.AfterLF = AfterLF
            result.PictureHeight = PictureHeight
            result.PictureWidth = PictureWidth
            result.DisplayRatio = DisplayRatio
            result.PictureSizeFlag = PictureSizeFlag
            result.NumPicturesAcross = NumPicturesAcross
            ' Without Clone, result.TitleRuler would share TabPositions and Style with the source,
            ' so editing a tab stop in one heading would change the other.
            result.TitleRuler = CType(TitleRuler.Clone(), RulerType)
            result.SkipBlankLine = SkipBlankLine
            ' PageTitleType holds only strings and integers, so its Clone yields the same result
            ' as assignment; the call keeps the pattern uniform.
            result.PageTitleSettings = CType(PageTitleSettings.Clone(), PageTitleType)
            result.FirstTopTitle = FirstTopTitle
            result.FirstSectionTitle = FirstSectionTitle
            result.IsMinorSectionTitle = IsMinorSectionTitle
            ' Copy depth for AutoReport is decided by ArgumentPacker.AutoReportType's own Clone.
            result.AutoReport = CType(AutoReport.Clone(), ArgumentPacker.AutoReportType)
            result.MaxReportTableWidthInches = MaxReportTableWidthInches
            result.MaxThickLineWidthInches = MaxThickLineWidthInches
            result.NumHorizontalLinesToReplace = NumHorizontalLinesToReplace
            ' A missing array stays Nothing in the copy rather than becoming an empty array.
            If HorizontalLinePosition IsNot Nothing Then
                result.HorizontalLinePosition = CType(HorizontalLinePosition.Clone(), Integer())
            End If
            result.PageHeadingHasBeenWritten = PageHeadingHasBeenWritten
            result.ReportTitleLineMaxWidth = ReportTitleLineMaxWidth
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' A count and two arrays. NumItems is stored separately, and nothing here keeps it equal to
    ''' either array's length or keeps TabPositions and Style the same length. Clone copies each
    ''' array only when present.
    ''' </summary>
    <Serializable()>
    Public Structure RulerType
        Implements ICloneable

        Public NumItems As Integer
        ''' <summary>
        ''' Single precision holds about seven significant digits, so a Double position assigned
        ''' here can lose its trailing digits.
        ''' </summary>
        Public TabPositions() As Single
        Public Style() As Integer

        ''' <summary>
        ''' Friend for the same reason as HeType.Clone: external code reaches it only through
        ''' ICloneable.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim result As RulerType
            result.NumItems = NumItems
            If TabPositions IsNot Nothing Then
                result.TabPositions = CType(TabPositions.Clone(), Single())
            End If
            If Style IsNot Nothing Then
                result.Style = CType(Style.Clone(), Integer())
            End If
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' A title plus five lines, each split into an a and a b string, and five Integers named Bold1
    ''' to Bold5. Every field is a string or Integer, so plain assignment already gives a copy that
    ''' shares nothing changeable.
    ''' </summary>
    <Serializable()>
    Public Structure PageTitleType
        Implements ICloneable

        Public Title As String
        Public Line1a As String
        Public Line1b As String
        Public Line2a As String
        Public Line2b As String
        Public Line3a As String
        Public Line3b As String
        Public Line4a As String
        Public Line4b As String
        Public Line5a As String
        Public Line5b As String
        Public Bold1 As Integer
        Public Bold2 As Integer
        Public Bold3 As Integer
        Public Bold4 As Integer
        Public Bold5 As Integer

        ''' <summary>
        ''' Assigns all 16 fields; a field added to the structure but not here would come back as
        ''' Nothing or zero.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim result As PageTitleType
            result.Title = Title
            result.Line1a = Line1a
            result.Line1b = Line1b
            result.Line2a = Line2a
            result.Line2b = Line2b
            result.Line3a = Line3a
            result.Line3b = Line3b
            result.Line4a = Line4a
            result.Line4b = Line4b
            result.Line5a = Line5a
            result.Line5b = Line5b
            result.Bold1 = Bold1
            result.Bold2 = Bold2
            result.Bold3 = Bold3
            result.Bold4 = Bold4
            result.Bold5 = Bold5
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' Gathers plot settings: decimal-place counts per plotted quantity, axis and legend parameter
    ''' indices, display switches, solve-mode enums and the data arrays that SetPlotData loads. It
    ''' has no Clone. Assigning one PassPlotType to another, or copying any record that contains
    ''' one, shares every array field, including those inside ChartTitles.
    ''' </summary>
    <Serializable()>
    Public Structure PassPlotType
        Public ShowPlots As Integer
        ''' <summary>
        ''' Each DecimalPlt field is a separate Integer with no range check here; whatever callers
        ''' store is kept as is.
        ''' </summary>
        Public DecimalPltCL As Integer
        Public DecimalPltD As Integer
        Public DecimalPltPev As Integer
        Public DecimalPltProbs As Integer
        Public DecimalPltPower As Integer
        Public DecimalPltAlpha As Integer
        Public DecimalPltC As Integer
        Public DecimalPltCorr As Integer
        Public DecimalPltParm As Integer
        Public DecimalPltRho As Integer
        Public DecimalPltrT As Integer
        Public DecimalPltSigma As Integer
        Public DecimalPltTheta As Integer
        Public DecimalPltDelta As Integer
        Public DecimalPltLambda As Integer
        Public DecimalPltProps As Integer
        Public DecimalPltDiff As Integer
        Public DecimalPltRatio As Integer
        Public DecimalPltOR As Integer
        Public DecimalPltCOV As Integer
        Public DecimalPltHR As Integer
        Public DecimalPltS1S2 As Integer
        Public DecimalPltSP As Integer
        Public DecimalPltMS As Integer
        Public DecimalPltTime As Integer
        Public DecimalPltK As Integer
        Public DecimalPltM As Integer
        Public DecimalPltRa As Integer
        Public DecimalPltN As Integer
        Public DecimalPltH As Integer
        Public DecimalPltPct As Integer
        Public DecimalPltEvent As Integer
        Public Interactive As Integer
        Public NumParameters As Integer
        Public PowerId As Integer
        Public PowerDisplay As Integer
        Public Show3VarPlots As Integer
        Public Show4VarPlots As Integer
        Public DisplayEvents As Integer
        Public DisplayTotalN As Integer
        Public PlotSubType As Integer
        Public iYAxisParm As Integer
        Public iXAxisParm As Integer
        Public iZAxisParm As Integer
        Public iLegendParm As Integer
        Public ShowWhen As Integer
        ''' <summary>
        ''' Typed as Enums.EstimateMethod. An enum field accepts any value of its underlying type
        ''' through a cast, so values outside the declared members are not rejected here.
        ''' </summary>
        Public ProcIDNum As PASS_2025.Enums.EstimateMethod
        Public IgnoreXAxis As Integer
        Public IgnoreZAxis As Integer
        Public jStartAxes As Integer
        ''' <summary>
        ''' UseR is enum-typed in this record and in several others, but a plain Integer in
        ''' LogRankFreedmanStructure and OrderCategoryStructure.
        ''' </summary>
        Public UseR As PASS_2025.Enums._UseRType
        Public UseTargetBetaPower As Boolean
        Public TitleType As Integer
        Public PlotDataInputType As PASS_2025.Enums._PlotDataInputType
        Public SampleSizeType As PASS_2025.Enums._SampleSizeType
        Public GroupSequentialSolveForAdjustIndex As Integer
        Public InVal1 As Double
        Public InVal2 As Double
        Public iN1 As Integer
        Public iN2_R_Perc As Integer
        Public N1_is_TotalN_if_Using_Percent As Boolean
        Public iN2_alt_if_Using_Percent As Integer
        Public TitleAddText As String
        Public TotalNTitle As String
        Public ShowPlots2 As Integer
        Public Show3VarPlots2 As Integer
        Public Show4VarPlots2 As Integer
        ''' <summary>
        ''' Set by SetPlotData from a Double through CInt, so it always holds a whole number even
        ''' when the caller passes a fraction.
        ''' </summary>
        Public NumJs As Integer
        ''' <summary>
        ''' The arrays from here to TargetBetaPower are stored by SetPlotData as the caller's own
        ''' array objects, not copies.
        ''' </summary>
        Public Num() As Integer
        Public iFmt() As Integer
        Public Indx(,) As Integer
        Public DataMatrix(,) As Double
        ''' <summary>
        ''' Two-dimensional string table; after SetPlotDataWithMatrix it is a one-by-one array whose
        ''' only cell is Nothing.
        ''' </summary>
        Public GroupMatrix(,) As String
        Public ParmIdStr() As String
        Public LabelIdStr() As String
        Public TargetBetaPower() As Double
        ''' <summary>
        ''' A structure stored inline; its scalar fields are copied on assignment, but its
        ''' PercentFlags array stays shared.
        ''' </summary>
        Public ChartTitles As PassChartTitlesType
        ''' <summary>
        ''' NumPlots and FileNames are not set by either loader, so they keep whatever values they
        ''' held before a load.
        ''' </summary>
        Public NumPlots As Integer
        Public FileNames() As String

        ''' <summary>
        ''' Stores each argument directly, so the record and the caller share the same arrays
        ''' afterwards, and later edits through either side are seen by both. PassPlotType is a
        ''' structure, so call this on a variable, field or array element. On a temporary copy, such
        ''' as a value returned by a function, the assignments land in that copy and are lost.
        ''' </summary>
        Public Sub SetPlotData(numJsValue As Double, numList As Integer(), fmtList As Integer(), indxList As Integer(,), dataMatrixIn As Double(,), groupMatrixIn As String(,), parmIds As String(), labelIds As String(), titles As PassChartTitlesType, targets As Double(), useTargets As Boolean)
            ' CInt rounds to the nearest integer, with ties going to the even number: 2.4 gives 2,
            ' 2.5 gives 2 and 3.5 gives 4. A value beyond the Integer range raises
            ' OverflowException here, before any other field has been changed.
            NumJs = CInt(numJsValue)
            Num = numList
            iFmt = fmtList
            Indx = indxList
            DataMatrix = dataMatrixIn
            GroupMatrix = groupMatrixIn
            ParmIdStr = parmIds
            LabelIdStr = labelIds
            ' Copies the title structure's scalars but shares its PercentFlags array with the
            ' caller's value.
            ChartTitles = titles
            TargetBetaPower = targets
            UseTargetBetaPower = useTargets
        End Sub

        ''' <summary>
        ''' For callers without group labels: supplies a one-by-one GroupMatrix and a one-element
        ''' LabelIdStr, both holding Nothing, and forwards everything else to SetPlotData. Code that
        ''' later reads GroupMatrix(0, 0) or LabelIdStr(0) after this call gets Nothing, not an
        ''' empty string.
        ''' </summary>
        Public Sub SetPlotDataWithMatrix(numJsValue As Double, numList As Integer(), fmtList As Integer(), indxList As Integer(,), dataMatrixIn As Double(,), parmIds As String(), titles As PassChartTitlesType, targets As Double(), useTargets As Boolean)
            Dim labelIds As String()
            ' The bounds in groups(0, 0) are upper bounds, so this is a 1 x 1 array rather than an
            ' empty one, and its single cell starts as Nothing.
            Dim groups(0, 0) As String
            ' Likewise one element, index 0, left as Nothing.
            labelIds = New String(0) {}
            ' Arguments keep SetPlotData's order, with the two built arrays placed where the group
            ' matrix and label list belong.
            SetPlotData(numJsValue, numList, fmtList, indxList, dataMatrixIn, groups, parmIds, labelIds, titles, targets, useTargets)
        End Sub
    End Structure

    ''' <summary>
    ''' Index is a Short, so it holds -32768 to 32767, and converting a larger Integer with CShort
    ''' raises OverflowException. Enabled is a separate Integer, so a copy of the record is fully
    ''' independent.
    ''' </summary>
    <Serializable()>
    Public Structure ChildDetailType
        Public Index As Short
        Public Enabled As Integer
    End Structure

    ''' <summary>
    ''' NItem is stored separately from Item, and nothing here keeps it equal to the array's length;
    ''' copying the record shares the Item array.
    ''' </summary>
    <Serializable()>
    Public Structure ChildIndexType
        Public Item() As ChildDetailType
        Public NItem As Integer
    End Structure

    ''' <summary>
    ''' Three strings and an Integer; all copy by value in effect, since strings cannot be changed
    ''' in place.
    ''' </summary>
    <Serializable()>
    Public Structure DistTitleType
        Public Label As String
        Public Word1 As String
        Public Word2 As String
        Public DistSampleSize As Integer
    End Structure

    ''' <summary>
    ''' Three Doubles; plain assignment produces an independent copy.
    ''' </summary>
    <Serializable()>
    Public Structure Hypo2Type
        Public Upper As Double
        Public Lower As Double
        Public Both As Double
    End Structure

    ''' <summary>
    ''' Integer fields only, so the whole record copies by value. Many names come in pairs such as
    ''' iPh and iPhLb, but no code here links the members of a pair.
    ''' </summary>
    <Serializable()>
    Public Structure InStraClusType
        Public Indent As Integer
        Public Linc As Integer
        Public Linc0 As Integer
        Public L0 As Integer
        Public L1 As Integer
        Public L2 As Integer
        Public L3 As Integer
        Public L4 As Integer
        Public L5 As Integer
        Public L6 As Integer
        Public W1 As Integer
        Public W2 As Integer
        Public iSetLb As Integer
        Public iSN As Integer
        Public iRh As Integer
        Public iPh As Integer
        Public iPhLb As Integer
        Public iKh As Integer
        Public iKhLb As Integer
        Public iMh As Integer
        Public iMhLb As Integer
        Public iRhLb As Integer
        Public iCh As Integer
        Public iChLb As Integer
        Public iSs As Integer
        Public iSsLb As Integer
        Public iG1Lb As Integer
        Public iG2 As Integer
        Public iG2Lb As Integer
    End Structure

    ''' <summary>
    ''' Its first twelve fields, Indent through W2, have the same names and types as
    ''' InStraClusType's. The two are still separate types, so one cannot be assigned to the other;
    ''' moving values between them means copying field by field.
    ''' </summary>
    <Serializable()>
    Public Structure InStraMWType
        Public Indent As Integer
        Public Linc As Integer
        Public Linc0 As Integer
        Public L0 As Integer
        Public L1 As Integer
        Public L2 As Integer
        Public L3 As Integer
        Public L4 As Integer
        Public L5 As Integer
        Public L6 As Integer
        Public W1 As Integer
        Public W2 As Integer
        Public iSt As Integer
        Public iNS As Integer
        Public iAPp As Integer
        Public iAPs As Integer
        Public iP1 As Integer
        Public iP1Lb As Integer
        Public iSC As Integer
        Public iSCLb As Integer
        Public iGPp As Integer
        Public iGPs As Integer
        Public iGPpLb As Integer
        Public iGPsLb As Integer
        Public iAPpLb As Integer
        Public iAPsLb As Integer
        Public iG1 As Integer
        Public iG1Lb As Integer
        Public iG2 As Integer
        Public iG2Lb As Integer
    End Structure

    ''' <summary>
    ''' Doubles and Integers only, so each copy is independent. UseR and AltHypo are plain Integers
    ''' here. Copying them into the enum-typed fields of records such as NegBin2Structure needs an
    ''' explicit CType under Option Strict On.
    ''' </summary>
    <Serializable()>
    Public Structure LogRankFreedmanStructure
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public MeansEqual As Integer
        Public Mu1 As Double
        Public I As Double
        Public ORInputType As Integer
        Public HRInputType As Integer
        Public Theta As Double
        Public N1 As Double
        Public N2 As Double
        Public Power As Double
        Public PowerTrial As Double
        Public BetaTrial As Double
        Public UseR As Integer
        ''' <summary>
        ''' iter and j are ordinary Integers kept in the record, so they travel with every copy of
        ''' it.
        ''' </summary>
        Public iter As Integer
        Public j As Integer
        Public Old1 As Double
        Public Old2 As Double
        Public S1 As Double
        Public S2 As Double
        Public P1 As Double
        Public P2 As Double
        Public Loss1 As Double
        Public N As Double
        Public Prop1 As Double
        Public E As Double
        Public E1 As Double
        Public E2 As Double
        Public Delta As Double
        Public HR As Double
        Public Phi As Double
    End Structure

    ''' <summary>
    ''' Doubles only, so assignment gives an independent copy. Visual Basic names are
    ''' case-insensitive, so median here cannot sit beside another member spelled Median in the same
    ''' structure.
    ''' </summary>
    <Serializable()>
    Public Structure MeanType
        Public Alpha As Double
        Public LowerConfidenceLimit As Double
        Public LCLMedian As Double
        Public Mean As Double
        Public median As Double
        Public N As Double
        Public StandardError As Double
        Public StdDev As Double
        Public SumSquares As Double
        Public TAlpha As Double
        Public UpperConfidenceLimit As Double
        Public UCLMedian As Double
    End Structure

    ''' <summary>
    ''' Doubles plus enum-typed fields. An enum accepts any underlying Integer through a cast, so
    ''' AltHypo, UseR and RatioSearchDirection may hold values outside their declared members.
    ''' </summary>
    <Serializable()>
    Public Structure NegBin2Structure
        Public Alpha As Double
        Public Power As Double
        Public MuT As Double
        Public N1 As Double
        Public N2 As Double
        Public UseR As PASS_2025.Enums._UseRType
        Public L1 As Double
        Public L2 As Double
        Public Ratio As Double
        Public k As Double
        Public AltHypo As PASS_2025.Enums._AltHypo2
        Public NullVarianceType As Integer
        Public L2EntryType As Integer
        Public RatioSearchDirection As PASS_2025.Enums._Search
    End Structure

    ''' <summary>
    ''' Six Double arrays next to scalar settings and NumCats. Assignment shares all six arrays, and
    ''' there is no Clone, so a caller needing a separate working copy must copy each array itself.
    ''' Nothing here ties NumCats to any array's length.
    ''' </summary>
    <Serializable()>
    Public Structure OrderCategoryStructure
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public PC0() As Double
        Public PC1() As Double
        Public P1() As Double
        Public P2() As Double
        Public Qc() As Double
        Public Qe() As Double
        Public MeansEqual As Integer
        Public Mu1 As Double
        Public I As Double
        Public ORInputType As Integer
        Public LogOR As Double
        Public ORR As Double
        Public Theta As Double
        Public N1 As Double
        Public N2 As Double
        Public NumCats As Integer
        Public Power As Double
        Public UseR As Integer
        Public ScoreDiff As Double
        Public Score1 As Double
        Public Score2 As Double
    End Structure

    ''' <summary>
    ''' Describes one entry of a panel: stored values and data, child and parent links, range
    ''' limits, list values, control types, hide lists, position and size, label and spin settings.
    ''' Copying the record shares ValueArray, DataArray, ChildIndex, Parent, the three list arrays,
    ''' ControlType and XHide. The counts NChild, NParent, NumControls and NumXHide are stored
    ''' apart, and nothing here keeps them equal to those lengths.
    ''' </summary>
    <Serializable()>
    Public Structure PanelObjType
        Public NumDefinitions As Integer
        ''' <summary>
        ''' Object elements, so values are boxed and must be cast or late-bound when read.
        ''' </summary>
        Public ValueArray() As Object
        Public DataArray() As Object
        Public NChild As Integer
        ''' <summary>
        ''' Two levels of arrays: each ChildIndexType element carries its own Item array. Copying
        ''' the panel record shares the outer array and, through it, every inner one.
        ''' </summary>
        Public ChildIndex() As ChildIndexType
        Public ChildType As Integer
        Public Active As Short
        Public LblActive As Short
        Public BtnActive As Short
        Public Btn1Active As Short
        Public NParent As Integer
        Public MParent As Integer
        Public Parent() As ChildDetailType
        Public [Type] As Integer
        ''' <summary>
        ''' RangeType is enum-typed; RangeMin and RangeMax are independent Doubles with no ordering
        ''' enforced here.
        ''' </summary>
        Public RangeType As PASS_2025.Enums._RangeType
        Public RangeMin As Double
        Public RangeMax As Double
        Public RangeString As String
        Public CommonListVals() As Object
        Public MultiListVals() As Object
        Public QuickListVals() As Object
        Public KMBaseLetter As String
        Public KMtype As Integer
        Public NumControls As Integer
        Public ControlType() As Integer
        Public XHide() As Integer
        Public NumXHide As Integer
        ''' <summary>
        ''' XHideFlag is a Boolean, while most other switches in this record are Integer or Short,
        ''' so they cannot be swapped with one another without conversion.
        ''' </summary>
        Public XHideFlag As Boolean
        Public Disabled As Integer
        Public Enabled As Integer
        Public CurrentOption As Integer
        Public Page As Integer
        Public Top As Integer
        Public LeftEdge As Integer
        Public Height As Integer
        Public Width As Integer
        Public Tag As String
        Public TabIndex As Integer
        Public ComboList As Integer
        ''' <summary>
        ''' A Short like the Active fields, holding -32768 to 32767.
        ''' </summary>
        Public LblFlag As Short
        Public LblWidth As Integer
        Public LblCaption As String
        Public LblColor As Integer
        Public SpinInc As Integer
        Public SpinMax As Integer
        Public SpinMin As Integer
        Public NewVersion As Integer
        Public LeftEdge2 As Integer
        Public InvisibleAllowed As Integer
        Public PlotSubType As Integer
        Public LblCaptionOut As String
        Public TrialDisable As Boolean
        Public ShowNoInt As Integer
        Public ShowRadiusPct As Integer
        Public EditPlotDuringRunIndex As Integer
    End Structure

    ''' <summary>
    ''' Integer switches, strings and one array, PercentFlags. The array is shared whenever the
    ''' record is copied, including when SetPlotData stores a titles value into
    ''' PassPlotType.ChartTitles. NumParmIdStrs is a plain Integer with no check against any array.
    ''' </summary>
    <Serializable()>
    Public Structure PassChartTitlesType
        Public ARatio As Integer
        Public Fmt As Integer
        Public IdSkip As Integer
        Public IdBeta As Integer
        Public IdPower As Integer
        Public IdUniform As Integer
        Public KFlag As Integer
        Public K23Flag As Integer
        Public K2Flag As Integer
        Public K3Flag As Integer
        Public KFmt As Integer
        Public Kjt As Integer
        Public K2jt As Integer
        Public K3jt As Integer
        Public KStr As String
        Public LeadFlag As Integer
        Public LeadStr As String
        Public MFlag As Integer
        Public ManovaPlot2Flag As Integer
        Public MStr As String
        Public MFmt As Integer
        Public Mjt As Integer
        Public NumTails As Integer
        Public NumParmIdStrs As Integer
        Public PercentFlags() As Integer
        Public PctFlag As Integer
        Public S1 As String
        Public Special As Integer
        Public TailID As Integer
        Public TailStr As String
        Public TestName As String
        Public WithFlag As Integer
        Public LimitFlag As Integer
    End Structure

    ''' <summary>
    ''' Two Integers; embedded by value in the input-set records as their C field, so each holds its
    ''' own copy.
    ''' </summary>
    <Serializable()>
    Public Structure PassChartType
        Public Interactive As Integer
        Public PowerDisplay As Integer
    End Structure

    ''' <summary>
    ''' Doubles plus enum-typed fields; the whole record copies by value.
    ''' </summary>
    <Serializable()>
    Public Structure PoisDif2Structure
        Public Alpha As Double
        Public Power As Double
        Public PowerTrial As Double
        Public L1 As Double
        Public L2 As Double
        Public Diff As Double
        Public Ratio As Double
        Public MuT As Double
        Public k As Double
        Public N1 As Double
        Public N2 As Double
        Public UseR As PASS_2025.Enums._UseRType
        Public AltHypo As PASS_2025.Enums._AltHypo2
        Public TestType As Integer
        Public L2EntryType As Integer
        Public RatioSearchDirection As PASS_2025.Enums._Search
    End Structure

    ''' <summary>
    ''' Doubles and Integers only, so the record copies by value.
    ''' </summary>
    <Serializable()>
    Public Structure Poisson1Structure
        Public AlphaActual As Double
        Public AlphaTarget As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public I As Double
        Public Mean0 As Double
        Public Mean1 As Double
        Public N As Integer
        Public Power As Double
    End Structure

    ''' <summary>
    ''' Doubles only; assignment gives an independent copy.
    ''' </summary>
    <Serializable()>
    Public Structure Poisson2DiffStructure
        Public Alpha As Double
        Public Diff As Double
        Public L1 As Double
        Public L2 As Double
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public Power As Double
        Public RatioNi As Double
        Public RatioLm As Double
        Public PctG1 As Double
        Public PowerTrial As Double
    End Structure

    ''' <summary>
    ''' Doubles and Integers plus four enum fields. AltHypo and AltHypoDirectionNI use two different
    ''' enum types, so a value cannot move between them without conversion.
    ''' </summary>
    <Serializable()>
    Public Structure Poisson2Structure
        Public Alpha As Double
        Public Power As Double
        Public T1 As Double
        Public T2 As Double
        Public N1 As Double
        Public N2 As Double
        Public UseR As PASS_2025.Enums._UseRType
        Public L1 As Double
        Public L20 As Double
        Public L21 As Double
        Public VE0 As Double
        Public VE1 As Double
        Public L2a As Double
        Public RRa As Double
        Public RR0 As Double
        Public RL As Double
        Public RU As Double
        Public Disp As Double
        Public AltHypo As PASS_2025.Enums._AltHypo2
        Public AltHypoDirectionNI As PASS_2025.Enums._AltHypoDirection3
        Public TestType As Integer
        Public L2EntryType As Integer
        Public RatioSearchDirection As PASS_2025.Enums._Search
        Public LimitsEqual As Integer
    End Structure

    ''' <summary>
    ''' A title and two string arrays. NumSettings is stored separately, and nothing here keeps
    ''' Label and Value the same length or matches either to the count.
    ''' </summary>
    <Serializable()>
    Public Structure ProcSettingsPageType
        Public Title As String
        Public NumSettings As Integer
        Public Label() As String
        Public Value() As String
    End Structure

    ''' <summary>
    ''' Copying the report shares the Page array and, through each page, its Label and Value arrays.
    ''' </summary>
    <Serializable()>
    Public Structure ProcSettingsReportType
        Public NumPages As Integer
        Public Page() As ProcSettingsPageType
    End Structure

    ''' <summary>
    ''' Holds its own iFmt, NumJs, Num, Indx, D and ParmIdStr, and also a nested PassPlotType P with
    ''' fields of the same names. These are separate storage, so loading P through SetPlotData does
    ''' not fill the outer fields, and setting the outer fields does not touch P.
    ''' </summary>
    <Serializable()>
    Public Structure ScatterPlotCreateType
        Public PlotSubType As Integer
        Public InPlotString As String
        Public EditInteractive As Integer
        Public NumVaryingParms As Integer
        Public iYAxisParm As Integer
        Public iXAxisParm As Integer
        Public iZAxisParm As Integer
        Public iLegendParm As Integer
        Public iFmt() As Integer
        Public NumJs As Integer
        Public Num() As Integer
        Public Indx(,) As Integer
        Public D(,) As Double
        Public ParmIdStr() As String
        Public Ct As PassChartTitlesType
        ''' <summary>
        ''' P is stored inline; copying this record copies P's scalars but shares all of P's arrays.
        ''' </summary>
        Public P As PassPlotType
        Public Num2DPlots As Integer
        Public Num3DPlots As Integer
        ''' <summary>
        ''' FileNames2D and FileNames3D are separate from Num2DPlots and Num3DPlots; nothing here
        ''' ties the counts to the array lengths.
        ''' </summary>
        Public FileNames2D() As String
        Public FileNames3D() As String
    End Structure

    ''' <summary>
    ''' Two Integers; copies by value.
    ''' </summary>
    <Serializable()>
    Public Structure SectionListType
        Public SectionId As Integer
        Public ItemId As Integer
    End Structure

    ''' <summary>
    ''' Doubles plus one message string, so assignment gives a copy in which no field change reaches
    ''' the source.
    ''' </summary>
    <Serializable()>
    Public Structure TolIntType
        Public A As Double
        Public Ap As Double
        Public AltHypo As Integer
        Public AlfPrm As Double
        Public AlfPrmTrial As Double
        Public Atom As Double
        Public B As Double
        Public Bp As Double
        Public C As Double
        Public CapK1 As Double
        Public CapK2 As Double
        Public CL As Double
        Public CovDelta As Double
        Public CovDelta1 As Double
        Public CovDeltaTrial As Double
        Public CovProb As Double
        Public CovProbTrial As Double
        Public Delta As Double
        Public DF As Double
        Public eMessage As String
        Public K As Double
        Public K0 As Double
        Public K1 As Double
        Public K1p As Double
        Public K1Lower As Double
        Public K1pLower As Double
        Public K1Upper As Double
        Public K1pUpper As Double
        Public K2 As Double
        Public K2p As Double
        Public LastCovDelta As Double
        Public Lower As Double
        Public N As Double
        Public R As Double
        Public R0 As Double
        Public Rk1 As Double
        Public Rk2 As Double
        Public Rk1p As Double
        Public Rk2p As Double
        Public Rk2pLower As Double
        Public Rk2pUpper As Double
        Public Rp As Double
        Public Tol As Double
        Public Upper As Double
    End Structure

    ''' <summary>
    ''' Doubles and Integers only; copies by value.
    ''' </summary>
    <Serializable()>
    Public Structure WilliamsStructure
        Public Alpha As Double
        Public AlphaType As Integer
        Public Beta As Double
        Public Delta As Double
        Public GroupCount As Integer
        Public N As Double
        Public Power As Double
        Public Sigma As Double
    End Structure

    ''' <summary>
    ''' One WindowBounds per named window plus an Integer. WindowBounds holds five Integers inline,
    ''' so copying the placement record copies every bound. WindowBounds also carries Serializable,
    ''' matching the attribute on this record.
    ''' </summary>
    <Serializable()>
    Public Structure WindowPlacementType
        Public Force00 As Integer
        Public PASSHome As WindowBounds
        Public Output As WindowBounds
        Public PanelFrm As WindowBounds
        Public Spreadsheet_Input As WindowBounds
        Public Spreadsheet_Output As WindowBounds
        Public SigmaFrm As WindowBounds
        Public OddsRatioFrm As WindowBounds
        Public ProbCalcFrm As WindowBounds
        Public ChiSquareFrm As WindowBounds
        Public SurviveFrm As WindowBounds
        Public Means2SmFrm As WindowBounds
    End Structure

    ''' <summary>
    ''' Two Doubles and an Integer; copies by value and has no Serializable attribute.
    ''' </summary>
    Public Structure SolveResult
        Public Value1 As Double
        Public Value2 As Double
        Public Flag1 As Integer
    End Structure

    ''' <summary>
    ''' Integers, Doubles and four strings; assignment gives a copy where changing one field never
    ''' affects the other.
    ''' </summary>
    Public Structure PlotOptions
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Value1 As Double
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Value2 As Double
        Public Value3 As Double
        Public Flag15 As Integer
        Public Text1 As String
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public Flag24 As Integer
        Public Flag25 As Integer
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
    End Structure

    ''' <summary>
    ''' FontStyleInfo is a ChartModel.FontType stored inline; how much of it is copied on assignment
    ''' depends on that type's own fields. Color1 is a Color structure and is copied by value.
    ''' </summary>
    Public Structure FontFormat
        Public FontStyleInfo As ChartModel.FontType
        Public Color1 As Color
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
    End Structure

    ''' <summary>
    ''' Doubles and one Integer; copies by value.
    ''' </summary>
    Public Structure ProbabilityPair
        Public Value1 As Double
        Public Value2 As Double
        Public Value3 As Double
        Public Value4 As Double
        Public P As Double
        Public Value5 As Double
        Public Q As Double
        Public Value6 As Double
        Public Flag1 As Integer
    End Structure

    ''' <summary>
    ''' Value and Extra are Object fields, so copying a cell copies references and leaves any
    ''' mutable object they hold shared. ValueKind is copied by plain assignment here; FactorType,
    ''' by contrast, copies its ValueType field through Clone.
    ''' </summary>
    Public Structure ValueCell
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Value As Object
        Public ValueKind As SpreadFormats.ValueType
        Public Extra As Object
    End Structure

    ''' <summary>
    ''' V is one cell held inline, while L is an array of cells that copies of the table share.
    ''' </summary>
    Public Structure ValueTable
        Public Flag1 As Integer
        Public V As ValueCell
        Public L() As ValueCell
    End Structure

    ''' <summary>
    ''' Six strings; copies of the record are independent in effect.
    ''' </summary>
    Public Structure LabelSet
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Text6 As String
    End Structure

    ''' <summary>
    ''' Integers, a Double and a string; copies by value.
    ''' </summary>
    Public Structure ChildSlot
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Value1 As Double
        Public Text1 As String
        Public X As Integer
    End Structure

    ''' <summary>
    ''' C is an array of ChildSlot shared between copies; the remaining fields copy by value.
    ''' </summary>
    Public Structure ChildGroup
        Public C() As ChildSlot
        Public F As String
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Value As Integer
    End Structure

    ''' <summary>
    ''' Five Color values, Integer fields and D, an array of ChildGroup, each element carrying its
    ''' own ChildSlot array. Copying the scheme shares D and every inner array. Nothing in this
    ''' module ties any of the Integer fields to D's length.
    ''' </summary>
    Public Structure ColorScheme
        Public Color1 As Color
        Public Color2 As Color
        Public Color3 As Color
        Public Color4 As Color
        Public Color5 As Color
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public D() As ChildGroup
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public N As Integer
        Public Flag7 As Integer
    End Structure

    Public Structure IndexPair
        Public Index1 As Integer
        Public Index2 As Integer
    End Structure

    Public Structure NamedRange
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Text1 As String
    End Structure

    Public Structure CaptionInfo
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Text1 As String
    End Structure

    Public Structure CaptionEntry
        Public Text1 As String
        Public Caption As CaptionInfo
        Public Flag1 As Integer
    End Structure

    Public Structure ScaleSettings
        Public Value1 As Double
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public IsSet1 As Boolean
        Public Flag8 As Integer
    End Structure

    ''' <summary>
    ''' Every array here, including the two-dimensional FamilyShadeTable and the ColorEntries array, is shared when
    ''' the record is assigned. None of the Flag fields is tied to an array length by code in this
    ''' module.
    ''' </summary>
    Public Structure MatrixIndex
        Public aqza() As Integer
        Public Begin() As Integer
        Public aqzb() As Integer
        Public aqzc As Integer
        ''' <summary>
        ''' Elements are IndexTriple structures, so reading ColorEntries(i) into a local copies its
        ''' three Integers. To change one in place, write through the array index, as in
        ''' ColorEntries(i).ColorShade = 2.
        ''' </summary>
        Public ColorEntries() As IndexTriple
        Public MaxShade As Integer
        Public aqzf As Integer
        Public aqzg As Integer
        Public TopColorIndex As Integer
        Public FamilyCounts() As Integer
        Public aqzj As Integer
        Public aqzk As Integer
        Public MaxFamily As Integer
        ''' <summary>
        ''' Read as FamilyShadeTable(i, j). Both dimensions are fixed together at allocation, and
        ''' ReDim Preserve can resize only the second.
        ''' </summary>
        Public FamilyShadeTable(,) As Integer
        Public aqzn() As Integer
    End Structure

    ''' <summary>
    ''' Three Integers; copies by value and is stored inline in each ColorEntries element.
    ''' </summary>
    Public Structure IndexTriple
        Public ColorGroup As Integer
        Public ColorFamily As Integer
        Public ColorShade As Integer
    End Structure

    ''' <summary>
    ''' Doubles and Integers only; copies by value.
    ''' </summary>
    Public Structure MomentStats
        Public Value1 As Double
        Public Value2 As Double
        Public Value3 As Double
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public A As Double
        Public B As Double
        Public M0 As Double
        Public M1 As Double
        Public S1 As Double
        Public Value4 As Double
        Public Value5 As Double
        Public Value6 As Double
        Public K As Double
        Public Value7 As Double
        Public Value8 As Double
    End Structure

    ''' <summary>
    ''' Five Integers; embedded by value in WindowPlacementType for each window.
    ''' </summary>
    <Serializable()>
    Public Structure WindowBounds
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
    End Structure

    ''' <summary>
    ''' Mixes Single and Double. A Double written into a Size field keeps only about seven
    ''' significant digits: 0.1 stored as Single reads back as 0.100000001490116 when widened to
    ''' Double.
    ''' </summary>
    Public Structure FloatParams
        Public Size1 As Single
        Public Size2 As Single
        Public Size3 As Single
        Public Size4 As Single
        Public Size5 As Single
        Public Size6 As Single
        Public Value1 As Double
        Public Value2 As Double
        Public IsSet1 As Boolean
        Public Size7 As Single
        Public Value3 As Double
        Public Value4 As Double
    End Structure

    ''' <summary>
    ''' A large bundle of strings, Integers, a Dropout record, two hypothesis enums, nested C and P
    ''' records, a five-dimensional J array and List1. Assignment copies the scalars and string
    ''' references but shares J, List1 and every array reachable through P.
    ''' </summary>
    Public Structure PassInputSet
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Flag1 As Integer
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Text11 As String
        Public Text12 As String
        Public Text13 As String
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        ''' <summary>
        ''' ArrayHelpers.DropoutType is stored inline; what a copy shares depends on that type's own
        ''' fields.
        ''' </summary>
        Public Dropout As ArrayHelpers.DropoutType
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public AltHypo As PASS_2025.Enums._AltHypo2
        Public AltHypoDirection As PASS_2025.Enums._AltHypoDirection2
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public Flag24 As Integer
        Public Flag25 As Integer
        Public Flag26 As Integer
        Public Flag27 As Integer
        Public Flag28 As Integer
        Public Flag29 As Integer
        Public Flag30 As Integer
        Public Flag31 As Integer
        Public Flag32 As Integer
        Public Flag33 As Integer
        Public Flag34 As Integer
        Public Flag35 As Integer
        Public Flag36 As Integer
        Public Flag37 As Integer
        Public Flag38 As Integer
        Public Flag39 As Integer
        Public Flag40 As Integer
        Public Flag41 As Integer
        Public C As PassChartType
        Public P As PassPlotType
        ''' <summary>
        ''' Indexed as J(a, b, c, d, e). Its element count is the product of the five lengths, for
        ''' example 3 x 4 x 2 x 5 x 10 = 1200 slots, and ReDim Preserve can resize only the last
        ''' dimension.
        ''' </summary>
        Public J(,,,,) As SampleSizeCalc.IndexHolder
        Public List1() As Integer
        Public Flag42 As Integer
    End Structure

    Public Structure PowerInputs
        Public Alpha As Double
        Public Value1 As Double
        Public Power As Double
        Public Value2 As Double
        Public Value3 As Double
        Public Value4 As Double
        Public N1 As Double
        Public Value5 As Double
        Public N As Double
        Public Value6 As Double
        Public R As Double
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Value7 As Double
        Public Value8 As Double
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
    End Structure

    ''' <summary>
    ''' Strings, Integers, a Dropout record and nested C and P; apart from Dropout's own fields,
    ''' only arrays reached through P are shared on copy.
    ''' </summary>
    Public Structure PlotInputSet
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Text1 As String
        Public Flag3 As Integer
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public Flag24 As Integer
        Public Flag25 As Integer
        Public Flag26 As Integer
        Public Flag27 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Besides the usual strings and Integers it holds PC, MuList1, MuList2, List1 and J as arrays,
    ''' which are all shared when the record is assigned, along with P's arrays. The two MuList
    ''' arrays hold SampleSizeCalc.GeeMuiType elements and are separate from each other.
    ''' </summary>
    Public Structure GeeInputSet
        Public Flag1 As Integer
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Flag2 As Integer
        Public PC() As Double
        Public Text4 As String
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public MuList1() As SampleSizeCalc.GeeMuiType
        Public MuList2() As SampleSizeCalc.GeeMuiType
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public Text8 As String
        Public G As Integer
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public Flag24 As Integer
        Public Flag25 As Integer
        Public Flag26 As Integer
        Public Flag27 As Integer
        Public Flag28 As Integer
        Public Flag29 As Integer
        Public Flag30 As Integer
        Public Flag31 As Integer
        Public Flag32 As Integer
        Public Flag33 As Integer
        Public Flag34 As Integer
        Public Flag35 As Integer
        Public Flag36 As Integer
        Public Flag37 As Integer
        Public Flag38 As Integer
        Public Flag39 As Integer
        Public Flag40 As Integer
        Public Flag41 As Integer
        Public Flag42 As Integer
        ''' <summary>
        ''' List1 and J sit apart from the Integer fields, and nothing here ties their sizes to any
        ''' of them.
        ''' </summary>
        Public List1() As Integer
        Public J(,,,,) As SampleSizeCalc.IndexHolder
        Public Flag43 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Strings, Integers and nested C and P; only the arrays inside P are shared when the record is
    ''' copied.
    ''' </summary>
    Public Structure TextInputSet
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Flag1 As Integer
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Text11 As String
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Same layout pattern as TextInputSet with fewer fields; copying shares only P's arrays.
    ''' </summary>
    Public Structure ReportInputSet
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Flag1 As Integer
        Public Text4 As String
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Strings, Integers, C and P; copying shares only P's arrays.
    ''' </summary>
    Public Structure SampleInputSet
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Text11 As String
        Public Text12 As String
        Public Text13 As String
        Public Text14 As String
        Public Text15 As String
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Strings, Integers, C and P; copying shares only P's arrays.
    ''' </summary>
    Public Structure SurvivalInputSet
        Public Flag1 As Integer
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Flag2 As Integer
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Text9 As String
        Public Text10 As String
        Public Text11 As String
        Public Text12 As String
        Public Text13 As String
        Public Text14 As String
        Public Text15 As String
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Strings, Integers, C and P; copying shares only P's arrays.
    ''' </summary>
    Public Structure TrialInputSet
        Public Text1 As String
        Public Text2 As String
        Public Flag1 As Integer
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Text11 As String
        Public Text12 As String
        Public Text13 As String
        Public Text14 As String
        Public Text15 As String
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public Flag24 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Strings, Integers, C and P; copying shares only P's arrays.
    ''' </summary>
    Public Structure DoseInputSet
        Public Flag1 As Integer
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Flag2 As Integer
        Public Text4 As String
        Public Text5 As String
        Public Text6 As String
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Doubles and Integers only; copies by value.
    ''' </summary>
    Public Structure CurveInputs
        Public Value1 As Double
        Public Value2 As Double
        Public Value3 As Double
        Public Value4 As Double
        Public Value5 As Double
        Public Alpha As Double
        Public Power As Double
        Public Value6 As Double
        Public N1 As Double
        Public Value7 As Double
        Public N As Double
        Public R As Double
        Public Value8 As Double
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Value9 As Double
        Public Flag5 As Integer
    End Structure

    ''' <summary>
    ''' Carries three direction-related enums of different types; values cannot be assigned from one
    ''' to another without conversion, and each accepts out-of-range values through a cast.
    ''' </summary>
    Public Structure ClusterInputSet
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public UseR As PASS_2025.Enums._UseRType
        Public Flag1 As Integer
        Public AltHypo As PASS_2025.Enums._AltHypo2
        Public AltHypoDirection As PASS_2025.Enums._AltHypoDirection2
        Public AltHypoDirectionNI As PASS_2025.Enums._AltHypoDirection3
        Public Text9 As String
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Adds a SearchDirection enum to the usual hypothesis enums; copying shares only the arrays
    ''' inside P and any inside Dropout.
    ''' </summary>
    Public Structure AnovaInputSet
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Text6 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public UseR As PASS_2025.Enums._UseRType
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Text11 As String
        Public Text12 As String
        Public Text13 As String
        Public Text14 As String
        Public Text15 As String
        Public Text16 As String
        Public Flag1 As Integer
        Public Text17 As String
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public SearchDirection As PASS_2025.Enums._Search
        Public AltHypo As PASS_2025.Enums._AltHypo2
        Public AltHypoDirection As PASS_2025.Enums._AltHypoDirection2
        Public AltHypoDirectionNI As PASS_2025.Enums._AltHypoDirection3
        Public Text18 As String
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public Flag24 As Integer
        Public Flag25 As Integer
        Public Flag26 As Integer
        Public Flag27 As Integer
        Public Flag28 As Integer
        Public Flag29 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Same pattern as AnovaInputSet with fewer text fields; copying shares only P's arrays and any
    ''' inside Dropout.
    ''' </summary>
    Public Structure LinearInputSet
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public UseR As PASS_2025.Enums._UseRType
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public SearchDirection As PASS_2025.Enums._Search
        Public AltHypo As PASS_2025.Enums._AltHypo2
        Public AltHypoDirection As PASS_2025.Enums._AltHypoDirection2
        Public Text10 As String
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public Flag24 As Integer
        Public Flag25 As Integer
        Public Flag26 As Integer
        Public Flag27 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Same pattern again: strings, enums, Integers, C and P; assignment shares only the arrays
    ''' inside P and Dropout.
    ''' </summary>
    Public Structure ProportionInputSet
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public UseR As PASS_2025.Enums._UseRType
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public SearchDirection As PASS_2025.Enums._Search
        Public AltHypo As PASS_2025.Enums._AltHypo2
        Public AltHypoDirection As PASS_2025.Enums._AltHypoDirection2
        Public Text9 As String
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public Flag24 As Integer
        Public Flag25 As Integer
        Public Flag26 As Integer
        Public Flag27 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Strings, Integers, a Dropout record, C and P; assignment shares only arrays inside P and
    ''' Dropout.
    ''' </summary>
    Public Structure ReferenceInputSet
        Public Flag1 As Integer
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Flag2 As Integer
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Flag3 As Integer
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Text11 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public Flag24 As Integer
        Public Flag25 As Integer
        Public Flag26 As Integer
        Public Flag27 As Integer
        Public Flag28 As Integer
        Public Flag29 As Integer
        Public Flag30 As Integer
        Public Flag31 As Integer
        Public Flag32 As Integer
        Public Flag33 As Integer
        Public Flag34 As Integer
        Public Flag35 As Integer
        Public Flag36 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Doubles and one Integer; copies by value.
    ''' </summary>
    Public Structure ConfidenceInputs
        Public Value1 As Double
        Public Value2 As Double
        Public BR As Double
        Public BL As Double
        Public Value3 As Double
        Public Value4 As Double
        Public N As Double
        Public Value5 As Double
        Public Value6 As Double
        Public Value7 As Double
        Public Value8 As Double
        Public Value9 As Double
        Public Alpha As Double
        Public Value10 As Double
        Public Power As Double
        Public Value11 As Double
        Public Value12 As Double
        Public Flag1 As Integer
    End Structure

    ''' <summary>
    ''' Doubles and Integers only; copies by value.
    ''' </summary>
    Public Structure PrecisionInputs
        Public A As Double
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Value1 As Double
        Public Value2 As Double
        Public Value3 As Double
        Public Value4 As Double
        Public Value5 As Double
        Public Value6 As Double
        Public Alpha As Double
        Public Value7 As Double
        Public Value8 As Double
        Public Value9 As Double
        Public N1 As Double
        Public Value10 As Double
        Public Value11 As Double
        Public Power As Double
        Public Value12 As Double
        Public Value13 As Double
        Public Value14 As Double
        Public Value15 As Double
        Public Value16 As Double
        Public Flag6 As Integer
        Public Value17 As Double
        Public Value18 As Double
        Public Value19 As Double
        Public Value20 As Double
        Public Value21 As Double
    End Structure

    ''' <summary>
    ''' The largest bundle. It opens with a ChildCount record stored inline and ends with J and
    ''' List1 arrays that copies share. ChildCount is declared at the end of the module; declaration
    ''' order does not matter in Visual Basic.
    ''' </summary>
    Public Structure EquivalenceInputSet
        Public Children As ChildCount
        Public Flag1 As Integer
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Text11 As String
        Public Text12 As String
        Public Text13 As String
        Public Text14 As String
        Public Value1 As Double
        Public Value2 As Double
        Public Text15 As String
        Public Text16 As String
        Public Text17 As String
        Public Text18 As String
        Public Text19 As String
        Public Text20 As String
        Public Text21 As String
        Public Text22 As String
        Public Text23 As String
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Text24 As String
        Public Text25 As String
        Public Text26 As String
        Public Text27 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public AltHypo As PASS_2025.Enums._AltHypo2
        Public AltHypoDirection As PASS_2025.Enums._AltHypoDirection2
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public Flag24 As Integer
        Public Flag25 As Integer
        Public Flag26 As Integer
        Public Flag27 As Integer
        Public Flag28 As Integer
        Public Flag29 As Integer
        Public Flag30 As Integer
        Public Flag31 As Integer
        Public Flag32 As Integer
        Public Flag33 As Integer
        Public Flag34 As Integer
        Public Flag35 As Integer
        Public Flag36 As Integer
        Public Flag37 As Integer
        Public Flag38 As Integer
        Public Flag39 As Integer
        Public Flag40 As Integer
        Public Flag41 As Integer
        Public Flag42 As Integer
        Public Flag43 As Integer
        Public Flag44 As Integer
        Public Flag45 As Integer
        Public Flag46 As Integer
        Public Flag47 As Integer
        Public Flag48 As Integer
        Public Flag49 As Integer
        Public Flag50 As Integer
        Public Flag51 As Integer
        Public Flag52 As Integer
        Public Flag53 As Integer
        Public Flag54 As Integer
        Public Flag55 As Integer
        Public Flag56 As Integer
        Public Flag57 As Integer
        Public Flag58 As Integer
        Public Flag59 As Integer
        Public Flag60 As Integer
        Public Flag61 As Integer
        Public Flag62 As Integer
        Public Flag63 As Integer
        Public Flag64 As Integer
        Public Flag65 As Integer
        Public Flag66 As Integer
        Public Flag67 As Integer
        Public Flag68 As Integer
        Public Flag69 As Integer
        Public Flag70 As Integer
        Public Flag71 As Integer
        Public Flag72 As Integer
        Public Flag73 As Integer
        Public C As PassChartType
        Public P As PassPlotType
        ''' <summary>
        ''' Five-dimensional like the J in PassInputSet, with the same rule that ReDim Preserve may
        ''' resize only the last dimension.
        ''' </summary>
        Public J(,,,,) As SampleSizeCalc.IndexHolder
        Public List1() As Integer
        Public Flag74 As Integer
    End Structure

    ''' <summary>
    ''' Many strings, Doubles and Integers with a Dropout record, C, P and List1. Assignment shares
    ''' List1 and P's arrays; the rest copies by value.
    ''' </summary>
    Public Structure NoninferiorityInputs
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Text11 As String
        Public Text12 As String
        Public Text13 As String
        Public Flag1 As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Text14 As String
        Public Text15 As String
        Public Text16 As String
        Public Text17 As String
        Public Text18 As String
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Text19 As String
        Public Text20 As String
        Public Text21 As String
        Public Flag6 As Integer
        Public Value1 As Double
        Public Text22 As String
        Public Text23 As String
        Public Value2 As Double
        Public Value3 As Double
        Public T As Double
        Public Value4 As Double
        Public Value5 As Double
        Public Value6 As Double
        Public Value7 As Double
        Public Value8 As Double
        Public Value9 As Double
        Public S1 As Double
        Public M0 As Double
        Public M1 As Double
        Public Value10 As Double
        Public Value11 As Double
        Public Value12 As Double
        Public Dropout As ArrayHelpers.DropoutType
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public AltHypoDirection As PASS_2025.Enums._AltHypoDirection2
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public Flag17 As Integer
        Public A As Double
        Public Alpha As Double
        Public Flag18 As Integer
        Public Flag19 As Integer
        Public Flag20 As Integer
        Public Flag21 As Integer
        Public Value13 As Double
        Public Value14 As Double
        Public Value15 As Double
        Public Value16 As Double
        Public Value17 As Double
        Public Value18 As Double
        Public Value19 As Double
        Public Value20 As Double
        Public Value21 As Double
        Public Value22 As Double
        Public Value23 As Double
        Public Value24 As Double
        Public N1 As Double
        Public Value25 As Double
        Public Value26 As Double
        Public Power As Double
        Public Value27 As Double
        Public Value28 As Double
        Public Value29 As Double
        Public Value30 As Double
        Public Value31 As Double
        Public Value32 As Double
        Public Flag22 As Integer
        Public Flag23 As Integer
        Public Flag24 As Integer
        Public Flag25 As Integer
        Public Flag26 As Integer
        Public Flag27 As Integer
        Public Flag28 As Integer
        Public Flag29 As Integer
        Public Flag30 As Integer
        Public Flag31 As Integer
        Public Flag32 As Integer
        Public Flag33 As Integer
        Public Flag34 As Integer
        Public Flag35 As Integer
        Public Flag36 As Integer
        Public Flag37 As Integer
        Public Flag38 As Integer
        Public Flag39 As Integer
        Public Flag40 As Integer
        Public Flag41 As Integer
        Public Flag42 As Integer
        Public Flag43 As Integer
        Public Flag44 As Integer
        Public Flag45 As Integer
        Public Flag46 As Integer
        Public Flag47 As Integer
        Public Flag48 As Integer
        Public Flag49 As Integer
        Public Flag50 As Integer
        Public Flag51 As Integer
        Public Flag52 As Integer
        Public C As PassChartType
        Public P As PassPlotType
        Public List1() As Integer
        Public Flag53 As Integer
    End Structure

    ''' <summary>
    ''' Doubles and Integers only; copies by value. Allocation is a plain Integer, as it is in the
    ''' related input and result records.
    ''' </summary>
    Public Structure AllocationInputs
        Public Value1 As Double
        Public Value2 As Double
        Public Value3 As Double
        Public Value4 As Double
        Public Value5 As Double
        Public Value6 As Double
        Public Value7 As Double
        Public Alpha As Double
        Public Value8 As Double
        Public Value9 As Double
        Public N1 As Double
        Public Value10 As Double
        Public N As Double
        Public Value11 As Double
        Public Value12 As Double
        Public Value13 As Double
        Public Value14 As Double
        Public Flag1 As Integer
        Public Allocation As Integer
    End Structure

    ''' <summary>
    ''' Strings, Integers, Dropout, C and P; copying shares only arrays inside P and Dropout.
    ''' </summary>
    Public Structure AllocationInputSet
        Public Text1 As String
        Public Flag1 As Integer
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Text11 As String
        Public Text12 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public Allocation As Integer
        Public Flag2 As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Doubles and Integers only; copies by value and can be filled from an AllocationInputs only
    ''' field by field, since the two types differ.
    ''' </summary>
    Public Structure AllocationResults
        Public Flag1 As Integer
        Public Value1 As Double
        Public Value2 As Double
        Public Value3 As Double
        Public Value4 As Double
        Public Value5 As Double
        Public Value6 As Double
        Public D0 As Double
        Public D1 As Double
        Public Alpha As Double
        Public Value7 As Double
        Public Value8 As Double
        Public M As Double
        Public N1 As Double
        Public Value9 As Double
        Public N As Double
        Public Value10 As Double
        Public Value11 As Double
        Public Value12 As Double
        Public Value13 As Double
        Public Flag2 As Integer
        Public Allocation As Integer
    End Structure

    ''' <summary>
    ''' Same shape as AllocationInputSet with one more Integer and text field; copying shares only
    ''' arrays inside P and Dropout.
    ''' </summary>
    Public Structure CrossoverInputSet
        Public Flag1 As Integer
        Public Text1 As String
        Public Flag2 As Integer
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Text11 As String
        Public Text12 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public Allocation As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Doubles and Integers only; copies by value.
    ''' </summary>
    Public Structure RiskInputs
        Public RU As Double
        Public Value1 As Double
        Public Value2 As Double
        Public R1 As Double
        Public Value3 As Double
        Public Value4 As Double
        Public Value5 As Double
        Public Value6 As Double
        Public Value7 As Double
        Public Alpha As Double
        Public Value8 As Double
        Public Value9 As Double
        Public Flag1 As Integer
        Public M As Double
        Public N1 As Double
        Public Value10 As Double
        Public N As Double
        Public Value11 As Double
        Public Value12 As Double
        Public Value13 As Double
        Public Value14 As Double
        Public Flag2 As Integer
        Public Allocation As Integer
    End Structure

    ''' <summary>
    ''' Strings, Integers, Dropout, C and P; copying shares only arrays inside P and Dropout.
    ''' </summary>
    Public Structure BinaryInputSet
        Public Text1 As String
        Public Flag1 As Integer
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Text5 As String
        Public Text6 As String
        Public Text7 As String
        Public Text8 As String
        Public Text9 As String
        Public Text10 As String
        Public Text11 As String
        Public Text12 As String
        Public Text13 As String
        Public Text14 As String
        Public Text15 As String
        Public Text16 As String
        Public Flag2 As Integer
        Public Text17 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public Allocation As Integer
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Holds Alpha as a Double among its text and Integer fields; copying shares only arrays inside
    ''' P and Dropout.
    ''' </summary>
    Public Structure CorrelationInputSet
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public Text4 As String
        Public Flag1 As Integer
        Public Alpha As Double
        Public Flag2 As Integer
        Public Text5 As String
        Public Text6 As String
        Public Dropout As ArrayHelpers.DropoutType
        Public Flag3 As Integer
        Public Flag4 As Integer
        Public Flag5 As Integer
        Public Flag6 As Integer
        Public Flag7 As Integer
        Public Flag8 As Integer
        Public Flag9 As Integer
        Public Flag10 As Integer
        Public Flag11 As Integer
        Public Flag12 As Integer
        Public Flag13 As Integer
        Public Flag14 As Integer
        Public Flag15 As Integer
        Public Flag16 As Integer
        Public C As PassChartType
        Public P As PassPlotType
    End Structure

    ''' <summary>
    ''' Two Integers stored inline in EquivalenceInputSet as its Children field, so each input set
    ''' keeps its own pair.
    ''' </summary>
    Public Structure ChildCount
        Public Flag1 As Integer
        Public Flag2 As Integer
    End Structure

End Module
