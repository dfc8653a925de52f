' Declares the data structures kept in this module: robust regression settings, per-observation
' regression diagnostics with confidence limits, column storage layouts, and containers for chart
' series, layers, lines, symbols and gradients. Five of the structures implement ICloneable
' through a Clone method that builds a new instance and copies it field by field. Array fields are
' copied with Array.Clone when they are not Nothing. Nested structures are copied through their
' own Clone. This means RegressionType2 depends on ConLimitType2, and StorageType2 depends on
' MLStoreType2. The other structures and both enums have no behavior and are copied only by plain
' assignment.
Partial Module ChartRenderer
    Partial Public Structure RobustType2
        Implements ICloneable
        ''' <summary>
        ''' Scalar fields are assigned directly. Every array field gets its own copy, so changing
        ''' Beta, LastBeta, MAD, MaxChange, the four quantile arrays or RobustLimit on the clone
        ''' leaves the source unchanged. Because the elements are Doubles, the shallow Array.Clone
        ''' is enough to make the copy independent.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim newRobust As New RobustType2
            newRobust.Alpha6 = Alpha6
            newRobust.Lambda = Lambda
            newRobust.Active = Active
            ' The empty branch leaves the field Nothing in the new instance, because arrays in a
            ' fresh structure start as Nothing. Calling Clone on a Nothing array would throw a
            ' NullReferenceException.
            If Beta Is Nothing Then
            Else
                ' Array.Clone returns Object, so the cast back to a two-dimensional Double array
                ' is needed. The copy keeps both dimensions of the source.
                newRobust.Beta = CType(Beta.Clone, Double(,))
            End If
            newRobust.Constant = Constant
            newRobust.TuningCs = TuningCs
            newRobust.iter = iter
            newRobust.FormError = FormError
            If LastBeta Is Nothing Then
            Else
                newRobust.LastBeta = CType(LastBeta.Clone, Double())
            End If
            If MAD Is Nothing Then
            Else
                newRobust.MAD = CType(MAD.Clone, Double())
            End If
            If MaxChange Is Nothing Then
            Else
                newRobust.MaxChange = CType(MaxChange.Clone, Double())
            End If
            newRobust.MaxIters = MaxIters
            newRobust.MaxWeight = MaxWeight
            newRobust.MinBetaChng = MinBetaChng
            If Quantile25 Is Nothing Then
            Else
                newRobust.Quantile25 = CType(Quantile25.Clone, Double())
            End If
            If Quantile50 Is Nothing Then
            Else
                newRobust.Quantile50 = CType(Quantile50.Clone, Double())
            End If
            If Quantile75 Is Nothing Then
            Else
                newRobust.Quantile75 = CType(Quantile75.Clone, Double())
            End If
            If Quantile100 Is Nothing Then
            Else
                newRobust.Quantile100 = CType(Quantile100.Clone, Double())
            End If
            If RobustLimit Is Nothing Then
            Else
                newRobust.RobustLimit = CType(RobustLimit.Clone, Double())
            End If
            newRobust.RType = RType
            newRobust.WeightCutoff = WeightCutoff
            Return newRobust
        End Function
    End Structure

    ''' <summary>
    ''' The Serializable attribute lets a formatter serialize the structure, and with it the two
    ''' ConLimitType2 values it holds, which are Serializable as well.
    ''' </summary>
    <Serializable>
    Public Structure RegressionType2
        Implements ICloneable
        Public CooksD As Double
        Public CovRatio As Double
        Public DfFits As Double
        Public Hat As Double
        Public Ind As ConLimitType2
        Public Mean As ConLimitType2
        Public MSEi As Double
        Public PressResidual As Double
        Public Residual As Double
        Public RStudent As Double
        Public StdResidual As Double
        Public Response As Double
        Public Yhat As Double
        ''' <summary>
        ''' Copies all thirteen fields, in a different order from their declaration. Any new field
        ''' must be added here too, or clones will carry its default value.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim newRegress As New RegressionType2
            newRegress.CooksD = CooksD
            newRegress.DfFits = DfFits
            newRegress.CovRatio = CovRatio
            newRegress.Hat = Hat
            ' ConLimitType2 is a structure with only Double fields, so this Clone call gives the
            ' same result as direct assignment. It is then unboxed back from Object.
            newRegress.Ind = CType(Ind.Clone, ConLimitType2)
            newRegress.Mean = CType(Mean.Clone, ConLimitType2)
            newRegress.PressResidual = PressResidual
            newRegress.Residual = Residual
            newRegress.Response = Response
            newRegress.StdResidual = StdResidual
            newRegress.MSEi = MSEi
            newRegress.Yhat = Yhat
            newRegress.RStudent = RStudent
            Return newRegress
        End Function
    End Structure

    <Serializable>
    Public Structure ConLimitType2
        Implements ICloneable
        Public Upper As Double
        Public Lower As Double
        Public StdError As Double
        ''' <summary>
        ''' Every field is a Double, so this copy has no shared state with its source.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim newcon As New ConLimitType2
            newcon.Upper = Upper
            newcon.Lower = Lower
            newcon.StdError = StdError
            Return newcon
        End Function
    End Structure

    <Serializable>
    Public Structure StorageType2
        Implements ICloneable
        Public DesCol As Integer
        Public ErrStr As String
        Public FirstCol As Integer
        Public IDstr As String
        Public NCols() As Integer
        Public NumSV As Integer
        Public NumSVC As Integer
        Public RtOffset As Integer
        Public SV() As MLStoreType2
        Public Optionn As Integer
        ''' <summary>
        ''' NCols is copied as an array. SV is rebuilt element by element. Strings are assigned by
        ''' reference, and since .NET strings are immutable, a later edit to one instance replaces
        ''' its string rather than changing the one it shares.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim newstorage As New StorageType2
            newstorage.DesCol = DesCol
            If NCols Is Nothing Then
            Else
                newstorage.NCols = CType(NCols.Clone, Integer())
            End If
            newstorage.IDstr = IDstr
            newstorage.FirstCol = FirstCol
            newstorage.ErrStr = ErrStr
            newstorage.NumSV = NumSV
            newstorage.NumSVC = NumSVC
            newstorage.RtOffset = RtOffset
            If SV Is Nothing Then
            Else
                Dim UB As Integer
                ' For a zero-length SV the upper bound is -1. ReDim then creates an empty array
                ' and the loop does not run, so an empty SV stays empty instead of becoming
                ' Nothing.
                UB = SV.GetUpperBound(0)
                ReDim newstorage.SV(UB)
                Dim i As Integer
                For i = 0 To UB
                    ' Each element goes through MLStoreType2.Clone and is unboxed back to the
                    ' structure type.
                    newstorage.SV(i) = CType(SV(i).Clone, MLStoreType2)
                Next
            End If
            newstorage.Optionn = Optionn
            Return newstorage
        End Function
    End Structure

    <Serializable>
    Public Structure MLStoreType2
        Implements ICloneable
        Public Active As Integer
        Public Name As String
        Public NCols As Integer
        Public FCol As Integer
        Public LCol As Integer
        ''' <summary>
        ''' All five fields are copied, and Name is shared by reference like the string fields of
        ''' StorageType2.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim newMLStorage As New MLStoreType2
            newMLStorage.Active = Active
            newMLStorage.Name = Name
            newMLStorage.LCol = LCol
            newMLStorage.NCols = NCols
            newMLStorage.FCol = FCol
            Return newMLStorage
        End Function
    End Structure

    ''' <summary>
    ''' GroupInfo has no Clone. Assigning one GroupInfo to another copies GroupCount, but both
    ''' copies then refer to the same Groups array.
    ''' </summary>
    <Serializable>
    Public Structure GroupInfo
        Public GroupCount As Integer
        Public Groups() As SeriesData
    End Structure

    ''' <summary>
    ''' SeriesData holds only a count, two integers and arrays. Copying it by assignment shares
    ''' every array with the source.
    ''' </summary>
    Public Structure SeriesData
        Public PointCount As Integer
        Public Weights2() As Double
        Public Indices() As Integer
        Public Names() As String
        Public Flags() As Integer
        Public Offsets() As Double
        Public XValues() As Double
        Public Status2 As Integer
        Public Ranks() As Integer
        Public YValues() As Double
        Public Scales() As Double
        Public Codes() As Integer
        Public Mode As Integer
        Public ZValues() As Double
        Public Lower2() As Double
        Public Upper2() As Double
        Public Extent() As Double
        Public Spread() As Double
    End Structure

    Public Structure LayerSet
        Public LayerCount As Integer
        Public Layers() As GroupInfo
        Public LayerIds() As Integer
    End Structure

    Public Structure IterationRecord
        Public Label84 As String
        Public Row2 As Integer
        Public Column As Integer
        Public Width2 As Double
        Public Height2 As Double
        Public Bounds2() As Double
        Public Alignment As Integer
    End Structure

    ''' <summary>
    ''' ItemSet is Friend, so it can be used only within this assembly. Its MinMax field is a type
    ''' from ChartModel.
    ''' </summary>
    Friend Structure ItemSet
        Public ItemCount As Integer
        Public Items() As PointBuffer
        Public MinMax As ChartModel.XYMinMaxType
    End Structure

    Public Structure TextBlock
        Public Index As Integer
        Public Start2 As Integer
        Public Length2 As Integer
        Public RowNumber As Integer
        Public ColumnNumber As Integer
        Public FirstLine As TextLineStructure
        Public LastLine As TextLineStructure
    End Structure

    ''' <summary>
    ''' Several names share one value: Default equals Left2, Inside2 equals Right, Outside equals
    ''' Top2, and Auto equals Bottom2. Converting one of these values back to a name with ToString
    ''' or GetName can return either member, so compare by value, not by name.
    ''' </summary>
    Public Enum Side
        Left2 = 0
        Right = 1
        Top2 = 2
        Bottom2 = 3
        None = 4
        [Default] = 0
        Inside2 = 1
        Outside = 2
        Auto = 3
    End Enum

    Public Structure LineSet
        Public LineCount As Integer
        Public Version2 As Integer
        Public Lines() As LineStructure
        Public [Shadows]() As LineStructure
    End Structure

    Public Structure ButtonTable
        Public Index As Integer
        Public Total2 As Integer
        Public Symbols() As SymbolStructure
        Public Markers() As SymbolStructure
    End Structure

    Public Structure GradientBank
        Public GroupCount As Integer
        Public Groups() As GradientRow
    End Structure

    Public Structure GradientSet
        Public Count4 As Integer
        Public Version3 As Integer
        Public Gradients() As GradientStructure
        Public Highlights() As GradientStructure
        Public Fills() As GradientStructure
    End Structure

    Friend Structure Pair
        Public First As Point2D
        Public Second As Point2D
    End Structure

    ''' <summary>
    ''' The members run from 0 to 7 without gaps, so a value in that range maps to exactly one
    ''' statistic.
    ''' </summary>
    Public Enum Statistic
        StdDev = 0
        Mean3 = 1
        Median2 = 2
        Range = 3
        Mode = 4
        Quartile = 5
        Sum = 6
        Variance3 = 7
    End Enum

    ''' <summary>
    ''' Range here is 0, while Statistic.Range is 3. The two enums must be qualified wherever both
    ''' are in scope.
    ''' </summary>
    Public Enum RangeKind
        Range = 0
        Count6 = 1
    End Enum

End Module
