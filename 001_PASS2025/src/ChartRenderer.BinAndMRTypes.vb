' Builds a table of 77 plot symbol styles and declares the value types that hold histogram bins,
' plotted points and regression results. RenderSymbols resets Mode and sizes Symbols to indices 0
' to Count5. It then gives each entry a style code, a line colour and a fill taken from the shared
' global palette at the same index. BinDataType2 and MRType2 are serializable structures whose
' Clone methods build a new instance field by field, and their explicit ICloneable implementations
' forward to those methods. MRType2 nests BootType2 and other structures, and each one is copied
' through its own Clone, so a copy's arrays are separate from the source's wherever each Clone
' duplicates them.
Partial Module ChartRenderer
#Region "Types"
    Partial Public Structure SymbolList : Implements ICloneable
        ''' <summary>
        ''' Rebuilds the whole symbol table in one pass. Because ReDim runs without Preserve, any
        ''' styles already stored in Symbols are dropped, so per-symbol changes made earlier do not
        ''' survive a call.
        ''' </summary>
        Friend Sub RenderSymbols()
            Mode = 0

            Dim j As Integer

            Dim FS2 As FillStructure

            ' Count5 is used as an upper bound, not a count: ReDim Symbols(76) creates 77
            ' elements, indices 0 through 76, and the inclusive loop below visits each one once.
            Count5 = 76
            ' Allocate Space
            ReDim Symbols(Count5)
            For j = 0 To Count5
                ' FS2 is a single variable reused on every pass, and its colour is overwritten
                ' before each call. Each symbol's fill therefore comes from the palette entry with
                ' the same index. The palette must hold at least 77 colours, or indexing Colors(j)
                ' fails once j passes its last entry.
                FS2.SetColor(GlobalState.ColorPalette.Colors(j))

                ' Select Case checks its cases in the order written and takes the first match, so
                ' a single value listed above a range wins. For example, j = 48 hits Case 48 (code
                ' 8545, black) even though 41 To 147 also covers it. j = 50 falls through to 41 To
                ' 147 (code 40704, black), and j = 10 reaches Case Else (code 10651, black).
                Select Case j
                    Case 0
                        ' The line colours are RGB values; alpha 255 makes them opaque (the
                        ' one-argument Color.FromArgb alone would leave alpha 0, an unseen line).
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(215)), FS2)
                    ' Indices 0 and 1 receive identical styles, so the two symbols differ only in
                    ' the palette fill set on FS2.
                    Case 1
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(215)), FS2)
                    Case 2
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(219)), FS2)
                    Case 12
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(218)), FS2)
                    Case 7
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(220)), FS2)
                    Case 15
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(216)), FS2)
                    Case 8
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(217)), FS2)
                    Case 6
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(226)), FS2)
                    Case 24
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(227)), FS2)
                    Case 25
                        ' Color.Black is already fully opaque, so it needs no FromArgb alpha
                        ' wrapper, unlike the numeric colours above.
                        Symbols(j).ApplyStyleWithFill(8545, Color.Black, FS2)
                    Case 4
                        Symbols(j).ApplyStyleWithFill(8545, Color.Black, FS2)
                    Case 3
                        Symbols(j).ApplyStyleWithFill(8545, Color.Black, FS2)
                    Case 31
                        Symbols(j).ApplyStyleWithFill(8545, Color.Black, FS2)
                    Case 48
                        Symbols(j).ApplyStyleWithFill(8545, Color.Black, FS2)
                    Case 18
                        Symbols(j).ApplyStyleWithFill(8545, Color.Black, FS2)
                    Case 67
                        Symbols(j).ApplyStyleWithFill(8545, Color.Black, FS2)
                    Case 26
                        Symbols(j).ApplyStyleWithFill(8545, Color.Black, FS2)
                    Case 68
                        ' The same 255-alpha wrapping as the upper cases applies here, so each
                        ' line colour is visible rather than transparent.
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(199)), FS2)
                    Case 64
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(204)), FS2)
                    Case 121
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(202)), FS2)
                    Case 65
                        Symbols(j).ApplyStyleWithFill(8545, Color.FromArgb(255, Color.FromArgb(205)), FS2)
                    Case 76
                        Symbols(j).ApplyStyleWithFill(8545, Color.Black, FS2)
                    ' Within this loop's 0 to 76 range, this case takes indices 41 to 76, except
                    ' those claimed earlier by their own cases: 48, 64, 65, 67, 68 and 76.
                    Case 41 To 147
                        Symbols(j).ApplyStyleWithFill(40704, Color.Black, FS2)
                    Case 110 To 206
                        Symbols(j).ApplyStyleWithFill(40304, Color.Black, FS2)
                    Case 648 To 141
                        Symbols(j).ApplyStyleWithFill(15012, Color.Black, FS2)
                    Case Else
                        ' Reached by every index from 0 to 40 that has no case of its own, such as
                        ' 5, 9 to 11, 13, 14, 16, 17, 19 to 23, 27 to 30 and 32 to 40. All of
                        ' these get code 10651 and a black line.
                        Symbols(j).ApplyStyleWithFill(10651, Color.Black, FS2)
                End Select
            Next j
        End Sub
    End Structure

    ''' <summary>
    ''' A pair of Double coordinates. Fields declared with Dim inside a structure are Public, so X
    ''' and Y are readable and writable by callers.
    ''' </summary>
    Friend Structure Point2D
        Dim X As Double
        Dim Y As Double
        ''' <summary>
        ''' Sets both coordinates in one step. The parameterless form that every structure has still
        ''' exists and leaves both values at 0.
        ''' </summary>
        Public Sub New(ByVal X_i As Double, ByVal Y_i As Double)
            X = X_i
            Y = Y_i
        End Sub
    End Structure

    <Serializable>
    Public Structure BinDataType2 : Implements ICloneable
        Public Count As Double
        Public Cum As Double
        Public Lower As Double
        Public Midpoint As Double
        Public Upper As Double
        Public GroupCum As Double
        Public GroupCumBefore As Double
        ''' <summary>
        ''' Copies all seven Double fields into a new instance and returns it boxed as Object, so
        ''' callers must CType the result back to BinDataType2 to use its fields.
        ''' </summary>
        Friend Function Clone() As Object
            Dim NewOne As New BinDataType2

            NewOne.Count = Count
            NewOne.Cum = Cum
            NewOne.Lower = Lower
            NewOne.Midpoint = Midpoint
            NewOne.Upper = Upper
            NewOne.GroupCum = GroupCum
            NewOne.GroupCumBefore = GroupCumBefore
            Return NewOne
        End Function

        ''' <summary>
        ''' As an explicit, private interface implementation, this is reached only through an
        ''' ICloneable reference. It delegates to Clone so both routes return the same copy.
        ''' </summary>
        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return Clone()
        End Function

    End Structure

    ''' <summary>
    ''' Includes the more commonly used items needed for regression analysis
    ''' </summary>
    <Serializable>
    Public Structure MRType2 : Implements ICloneable
        Public ArrayData As MRArrayType2
        Public AD As Double
        Public ADProb As Double
        Public Al As Double
        Public AllRows As Integer
        Public AlphaTests As Double
        Public AlphaTestsStr As String
        Public AlphaAssumptions As Double
        Public AlphaAssumptionsStr As String
        Public AmatYY As Double
        Public AAPError As Double
        Public AAPErrorN As Double
        Public BootSettings As BootType2
        Public BuiltFlag As Integer
        Public C00 As Double
        Public ConfLevel As Double
        Public ConfLevelStr As String
        Public CochraneOrcutt As CochraneOrcuttType2
        Public C_Type As Integer
        Public CV As Double
        Public CVars() As FactorType2
        Public DegreesOfFreedom As Double
        Public DfBetasFlag As Integer
        Public ErrorDegreesOfFreedom As Double
        Public DW As DWType2
        Public ErrorSpec As Integer
        Public FFProb As Double
        Public NumFmt As Integer
        Public Fmt() As String
        Public FmtV() As Integer
        Public FmtBeta As String
        Public FmtCorr As String
        Public FmtEVal As String
        Public FmtEVec As String
        Public FmtMean As String
        Public FmtMS As String
        Public FmtPct As String
        Public FmtPr As String
        Public FmtSD As String
        Public FmtSEb As String
        Public FmtSEY As String
        Public FmtT As String
        Public FmtXXI As String
        Public FmtY As String
        Public FormError As String
        Public FreqPos As Integer
        Public FRatio As Double
        Public FreqColumn As Integer
        Public FrmFlag As Integer
        Public FVars() As FactorType2
        Public Hierarchical As Integer
        Public Indices() As Integer
        Public ColumnMap(,) As Integer
        Public PDIndex As Integer
        Public RowMap(,) As Integer
        Public Iterations As Integer
        Public Matrix As MRMatType2
        Public MaxCIndex As Integer
        Public MaxColumns As Integer
        Public MaxColUsed As Integer
        Public MaxRIndex As Integer
        Public MC As Integer
        Public MCY As Integer
        Public Model3 As MdlModelType2
        Public ModelMS As Double
        Public MSE As Double
        Public MSError As Double
        Public MSModel As Double
        Public MSTotal As Double
        Public N As Integer
        Public NAX As Integer
        Public NAX1 As Integer
        Public NNr As Integer
        Public NNc As Integer
        Public NOh As Integer
        Public Nobs As Integer
        Public NP As Double
        Public NP1 As Double
        Public NormalityResult As NormTestType2
        Public NumNoMissResid As Integer
        Public NumRows As MLCountType2
        Public NumCXVars As Integer
        Public NumFVars As Integer
        Public NumNXVars As Integer
        Public NumVars As Integer
        Public NX As Integer
        Public NumYVars As Integer
        Public Oh As Integer()
        Public Order As Integer()
        Public P As Double
        Public PartialRSquare As Double
        Public PoissonDetails() As PoisSSDetType2
        Public PictureSizeFlag As Integer
        Public Press As Double
        Public PressAbs As Double
        Public PressR2 As Double
        Public PoissonSummaries() As PoisSSSumType2
        Public R2 As Double
        Public R20 As Double
        Public RobustResult As RobustType2
        Public RBar As Double
        Public RootMSE As Double
        Public Row As RegressionType2
        Public RSquare As Double
        Public Storage As StorageType2
        Public ShowAOVD As Integer
        Public Si As Double
        Public SkipChars As Integer
        Public SSError As Double
        Public SSMaxVars As Integer
        Public SSMean As Double
        Public SSModel As Double
        Public SST As Double
        Public SSTotal As Double
        Public SSType As Integer
        Public Status As Integer()
        Public SumAbsResid As Double
        Public SumWeights As Double
        Public SWilk As Double
        Public SWilkProb As Double
        Public TTValue As Double
        Public ValueInfos() As ValueType2
        Public Warning As String
        Public XObs() As Object
        Public XVars() As FactorType2
        Public YNum As Integer
        Public YPos As Integer
        Public YVars() As FactorType2
        Public ZWarn As Integer

        ''' <summary>
        ''' Builds an independent copy by hand, because assigning this structure would copy only its
        ''' top level. Arrays and any reference fields inside nested structures would stay shared
        ''' between the original and the copy.
        ''' </summary>
        Friend Function Clone() As Object
            Dim NewOne As New MRType2
            Dim i0 As Integer
            Dim j0 As Integer

            ' Each nested structure is copied through its own Clone and cast back from Object. How
            ' deep that copy goes depends on that structure's Clone.
            NewOne.ArrayData = CType(ArrayData.Clone, MRArrayType2)
            NewOne.AD = AD
            NewOne.ADProb = ADProb
            NewOne.Al = Al
            NewOne.AllRows = AllRows
            NewOne.AlphaTests = AlphaTests
            NewOne.AlphaTestsStr = AlphaTestsStr
            NewOne.AlphaAssumptions = AlphaAssumptions
            NewOne.AlphaAssumptionsStr = AlphaAssumptionsStr
            NewOne.AmatYY = AmatYY
            NewOne.AAPError = AAPError
            NewOne.AAPErrorN = AAPErrorN
            ' BootSettings holds arrays such as Alpha, Beta and XVals, so it goes through
            ' BootType2's Clone rather than plain assignment.
            NewOne.BootSettings = CType(BootSettings.Clone, BootType2)
            NewOne.BuiltFlag = BuiltFlag
            NewOne.C00 = C00
            NewOne.ConfLevel = ConfLevel
            NewOne.ConfLevelStr = ConfLevelStr
            NewOne.CochraneOrcutt = CType(CochraneOrcutt.Clone, CochraneOrcuttType2)
            NewOne.C_Type = C_Type
            NewOne.CV = CV
            ' An array that is Nothing stays Nothing in the copy, because New MRType2 leaves every
            ' array field unset. An empty array has an upper bound of -1, so ReDim gives a
            ' zero-length copy and the loop does not run.
            If CVars IsNot Nothing Then
                i0 = CVars.GetUpperBound(0)
                ReDim NewOne.CVars(i0)
                For j0 = 0 To i0
                    ' Each FactorType2 element is cloned on its own. Cloning only the array would
                    ' copy the elements as values but keep any arrays inside them shared.
                    NewOne.CVars(j0) = CType(CVars(j0).Clone, FactorType2)
                Next j0
            End If
            NewOne.DegreesOfFreedom = DegreesOfFreedom
            NewOne.DfBetasFlag = DfBetasFlag
            NewOne.ErrorDegreesOfFreedom = ErrorDegreesOfFreedom
            NewOne.DW = CType(DW.Clone, DWType2)
            NewOne.ErrorSpec = ErrorSpec
            NewOne.FFProb = FFProb
            NewOne.NumFmt = NumFmt
            ' Strings are immutable, so copying their references lets the two format lists change
            ' independently once either array slot is reassigned.
            If Fmt IsNot Nothing Then
                i0 = Fmt.GetUpperBound(0)
                ReDim NewOne.Fmt(i0)
                For j0 = 0 To i0
                    NewOne.Fmt(j0) = Fmt(j0)
                Next j0
            End If
            If FmtV IsNot Nothing Then
                i0 = FmtV.GetUpperBound(0)
                ReDim NewOne.FmtV(i0)
                For j0 = 0 To i0
                    NewOne.FmtV(j0) = FmtV(j0)
                Next j0
            End If
            NewOne.FmtBeta = FmtBeta
            NewOne.FmtCorr = FmtCorr
            NewOne.FmtEVal = FmtEVal
            NewOne.FmtEVec = FmtEVec
            NewOne.FmtMean = FmtMean
            NewOne.FmtMS = FmtMS
            NewOne.FmtPct = FmtPct
            NewOne.FmtPr = FmtPr
            NewOne.FmtSD = FmtSD
            NewOne.FmtSEb = FmtSEb
            NewOne.FmtSEY = FmtSEY
            NewOne.FmtT = FmtT
            NewOne.FmtXXI = FmtXXI
            NewOne.FmtY = FmtY
            NewOne.FormError = FormError
            NewOne.FreqColumn = FreqColumn
            NewOne.FreqPos = FreqPos
            NewOne.FRatio = FRatio
            NewOne.FrmFlag = FrmFlag
            If FVars IsNot Nothing Then
                i0 = FVars.GetUpperBound(0)
                ReDim NewOne.FVars(i0)
                For j0 = 0 To i0
                    NewOne.FVars(j0) = CType(FVars(j0).Clone, FactorType2)
                Next j0
            End If
            NewOne.Hierarchical = Hierarchical
            If Indices IsNot Nothing Then
                ' Array.Clone is a shallow copy, but the elements are Integers, so the new array
                ' is fully independent of the source.
                NewOne.Indices = CType(Indices.Clone, Integer())
            End If
            If ColumnMap IsNot Nothing Then
                ' Array.Clone keeps both dimensions and bounds of a two-dimensional array, which a
                ' ReDim and element loop would have to rebuild by hand.
                NewOne.ColumnMap = CType(ColumnMap.Clone, Integer(,))
            End If
            NewOne.PDIndex = PDIndex
            If RowMap IsNot Nothing Then
                NewOne.RowMap = CType(RowMap.Clone, Integer(,))
            End If
            NewOne.Iterations = Iterations
            ' Matrix, Model3, NormalityResult and NumRows below follow the same pattern: each is
            ' cloned through its own type and cast back.
            NewOne.Matrix = CType(Matrix.Clone, MRMatType2)
            NewOne.MaxCIndex = MaxCIndex
            NewOne.MaxColumns = MaxColumns
            NewOne.MaxColUsed = MaxColUsed
            NewOne.MaxRIndex = MaxRIndex
            NewOne.MC = MC
            NewOne.MCY = MCY
            NewOne.Model3 = CType(Model3.Clone, MdlModelType2)
            NewOne.NAX1 = NAX1
            NewOne.NOh = NOh
            NewOne.ModelMS = ModelMS
            NewOne.MSError = MSError
            NewOne.NP1 = NP1
            NewOne.MSTotal = MSTotal
            NewOne.MSE = MSE
            NewOne.NAX = NAX
            NewOne.N = N
            NewOne.Nobs = Nobs
            NewOne.NP = NP
            NewOne.NNc = NNc
            NewOne.MSModel = MSModel
            NewOne.NNr = NNr
            NewOne.NormalityResult = CType(NormalityResult.Clone, NormTestType2)
            NewOne.NumNoMissResid = NumNoMissResid
            NewOne.NumRows = CType(NumRows.Clone, MLCountType2)
            NewOne.NumCXVars = NumCXVars
            NewOne.NumFVars = NumFVars
            NewOne.NumNXVars = NumNXVars
            NewOne.NumVars = NumVars
            NewOne.NX = NX
            NewOne.NumYVars = NumYVars
            If Oh IsNot Nothing Then
                NewOne.Oh = CType(Oh.Clone, Integer())
            End If
            If Order IsNot Nothing Then
                NewOne.Order = CType(Order.Clone, Integer())
            End If
            NewOne.P = P
            NewOne.PartialRSquare = PartialRSquare
            ' Poisson detail and summary rows are copied element by element, like the factor
            ' lists, so each row in the copy comes from its own Clone.
            If PoissonDetails IsNot Nothing Then
                i0 = PoissonDetails.GetUpperBound(0)
                ReDim NewOne.PoissonDetails(i0)
                For j0 = 0 To i0
                    NewOne.PoissonDetails(j0) = CType(PoissonDetails(j0).Clone, PoisSSDetType2)
                Next j0
            End If
            NewOne.PictureSizeFlag = PictureSizeFlag
            NewOne.Press = Press
            NewOne.PressAbs = PressAbs
            NewOne.PressR2 = PressR2
            If PoissonSummaries IsNot Nothing Then
                i0 = PoissonSummaries.GetUpperBound(0)
                ReDim NewOne.PoissonSummaries(i0)
                For j0 = 0 To i0
                    NewOne.PoissonSummaries(j0) = CType(PoissonSummaries(j0).Clone, PoisSSSumType2)
                Next j0
            End If
            NewOne.R2 = R2
            ' RobustResult, Row and Storage are copied through their own Clone methods, so the
            ' copy does not share whatever those structures hold by reference.
            NewOne.RobustResult = CType(RobustResult.Clone, RobustType2)
            NewOne.R20 = R20
            NewOne.RBar = RBar
            NewOne.RootMSE = RootMSE
            NewOne.Row = CType(Row.Clone, RegressionType2)
            NewOne.RSquare = RSquare
            NewOne.Storage = CType(Storage.Clone, StorageType2)
            NewOne.ShowAOVD = ShowAOVD
            NewOne.Si = Si
            NewOne.SkipChars = SkipChars
            NewOne.SSError = SSError
            NewOne.SSMaxVars = SSMaxVars
            NewOne.SSMean = SSMean
            NewOne.SSModel = SSModel
            NewOne.SST = SST
            NewOne.SSTotal = SSTotal
            NewOne.SSType = SSType
            If Status IsNot Nothing Then
                NewOne.Status = CType(Status.Clone, Integer())
            End If
            NewOne.SumAbsResid = SumAbsResid
            NewOne.SumWeights = SumWeights
            NewOne.SWilk = SWilk
            NewOne.SWilkProb = SWilkProb
            NewOne.TTValue = TTValue
            ' ValueInfos uses the same null check, ReDim and per-element Clone pattern as CVars.
            If ValueInfos IsNot Nothing Then
                i0 = ValueInfos.GetUpperBound(0)
                ReDim NewOne.ValueInfos(i0)
                For j0 = 0 To i0
                    NewOne.ValueInfos(j0) = CType(ValueInfos(j0).Clone, ValueType2)
                Next j0
            End If
            NewOne.Warning = Warning
            If XObs IsNot Nothing Then
                ' This is a shallow copy of an Object array. The copy gets its own slots, but any
                ' mutable object held in a slot is the same instance in both copies.
                NewOne.XObs = CType(XObs.Clone, Object())
            End If
            If XVars IsNot Nothing Then
                i0 = XVars.GetUpperBound(0)
                ReDim NewOne.XVars(i0)
                For j0 = 0 To i0
                    NewOne.XVars(j0) = CType(XVars(j0).Clone, FactorType2)
                Next j0
            End If
            NewOne.YNum = YNum
            NewOne.YPos = YPos
            ' YVars is the last factor list copied this way. Scalars such as YNum and YPos beside
            ' it are plain value copies.
            If YVars IsNot Nothing Then
                i0 = YVars.GetUpperBound(0)
                ReDim NewOne.YVars(i0)
                For j0 = 0 To i0
                    NewOne.YVars(j0) = CType(YVars(j0).Clone, FactorType2)
                Next j0
            End If
            NewOne.ZWarn = ZWarn

            Return NewOne
        End Function

        ''' <summary>
        ''' Explicit interface route into Clone, matching BinDataType2, so code holding only an
        ''' ICloneable reference gets the same deep copy.
        ''' </summary>
        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return Clone()
        End Function

    End Structure
    <Serializable>
    Partial Public Structure BootType2 : Implements ICloneable
        Public Active As Double
        ''' <summary>
        ''' Alpha, Beta and XVals are arrays, so assigning this structure shares them. That is why
        ''' MRType2.Clone copies BootSettings through BootType2's Clone instead of assigning it.
        ''' </summary>
        Public Alpha() As Double
        Public Azero As Double
        Public Beta() As Double
        Public CL_Type As Integer
        Public Cursor As Integer
        ''' <summary>
        ''' LRB, MRB, P2B and T2B are nested structures whose own fields are copied along with this
        ''' structure whenever it is assigned.
        ''' </summary>
        Public LRB As LRBootType2
        Public Method As Integer
        Public MCActive As Integer
        Public MCIters As Integer
        Public MRB As MRBootType2
        Public SampleCount As Integer
        Public NAlphas As Integer
        Public BootCount As Integer
        Public NoInt As Double
        Public NXVals As Integer
        Public P2B As P2BootType2
        Public Percentiles As Integer
        Public Redos As Integer
        Public Seed As Integer
        Public Trouble As Integer
        Public T2B As TTestBootType2
        ''' <summary>
        ''' A plain copy of this structure shares XVals by reference until one side assigns a new
        ''' array to it.
        ''' </summary>
        Public XVals() As Double
    End Structure


#End Region
End Module
