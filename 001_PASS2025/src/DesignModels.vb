' Holds data records only, with no procedures. MixedModelIndex, the largest, nests SampleDesign,
' SampleArrays and LinearTerms from this module next to records from other modules, so one
' assignment copies all of their scalar fields at once. Fields typed Object in LgLinType and
' LinearTerms box whatever is stored in them. Every array field stays Nothing until allocated and
' is shared, not cloned, when its record is copied.
Imports System.Windows.Forms

Module DesignModels

#Region "Common Data Structures"

    ''' <summary>
    ''' Each field is Object, so a stored Double is boxed and must be converted back, for example
    ''' with CDbl. An unset field is Nothing, which CDbl turns into 0, so after conversion it cannot
    ''' be told apart from a stored 0.
    ''' </summary>
    Structure LgLinType
        Dim L As Object
        Dim U As Object
        Dim gk As Object
    End Structure

    ''' <summary>
    ''' InterceptLimits and SlopeLimits are nested LgLinType structures and are copied with the
    ''' record. Any reference object held in one of the Object fields is shared between copies.
    ''' </summary>
    Structure LinearTerms
        Dim Intercept As Object
        Dim Slope As Object
        Dim InterceptSE As Object
        Dim SlopeSE As Object
        Dim InterceptLimits As DesignModels.LgLinType
        Dim SlopeLimits As DesignModels.LgLinType
        Dim R2 As Object
        Dim MSE As Object
        Dim DF As Object
        Dim F As Object
        Dim Prob As Object
        Dim Y As Object
        Dim X As Object
    End Structure

    ''' <summary>
    ''' Eleven arrays sit beside the scalar counts Count, NumGroups and NumLevels, and nothing in
    ''' the structure keeps those counts equal to any array's length.
    ''' </summary>
    Structure SampleArrays
        Dim Count As Integer
        Dim Means() As Double
        Dim Probs As PassStructures.ProbabilityPair
        Dim NumGroups As Integer
        Dim Weights() As Double
        Dim Total As Double
        Dim NumLevels As Integer
        Dim Lower() As Double
        Dim Upper() As Double
        Dim Props() As Double
        Dim Rates() As Double
        Dim Sum As Double
        Dim Ns() As Double
        Dim Mean As Double
        Dim Kind As Integer
        Dim Start As Integer
        Dim Finish As Integer
        Dim Xs() As Double
        Dim Ys() As Double
        Dim Scale As Double
        Dim SD() As Double
        Dim Vars() As Double
    End Structure

    ''' <summary>
    ''' Alpha and Betas are arrays while Beta and Power are single Doubles. N is an Integer here,
    ''' whereas LimitHolder stores N as a Double.
    ''' </summary>
    Structure SampleDesign
        Dim Adjust As Double
        Dim Alpha() As Double
        Dim Beta As Double
        Dim Betas() As Double
        Dim NumBlocks As Integer
        Dim NumCells As Integer
        Dim Blocks As StatModels.BlockSet
        Dim NumCols As Integer
        Dim NumFactors As Integer
        Dim NumGroups As Integer
        Dim Groups As StatModels.BlockGroup
        Dim N As Integer
        Dim NumRows As Integer
        Dim NumSims As Integer
        Dim Power As Double
        Dim Seed As Integer
        Dim Results As StatModels.ResultBlock
        Dim Start As Integer
        Dim Finish As Integer
        ''' <summary>
        ''' The brackets let the reserved word Step serve as the field name.
        ''' </summary>
        Dim [Step] As Integer
        Dim Kind As Integer
        Dim Triples As StatModels.TripleBlock
        Dim Weights() As Double
    End Structure

    ''' <summary>
    ''' Nests this module's SampleDesign, SampleArrays and LinearTerms, plus PanelModels.SampleStats
    ''' and PanelModels.FitResult. One copy of MixedModelIndex therefore duplicates all of their
    ''' scalars, while their arrays, and its own arrays such as Levels and Order, stay shared.
    ''' </summary>
    Structure MixedModelIndex
        Dim A As LinearModelTypes.MRArrayType
        Dim Adjust As Double
        Dim AdjustR2 As Double
        Dim AIC As Double
        Dim AltHypo As Integer
        Dim Alpha As Double
        Dim AlphaText As String
        Dim Beta As Double
        Dim BetaText As String
        Dim BIC As Double
        Dim Chi2 As Double
        Dim Coef As Double
        Dim Design As DesignModels.SampleDesign
        Dim Count As Integer
        Dim CV As Double
        Dim DataName As String
        Dim Arrays As DesignModels.SampleArrays
        Dim DesignType As Integer
        Dim DF As Double
        Dim Factors() As PassStructures.FactorType
        Dim Delta As Double
        Dim Finish As Integer
        Dim F As Double
        Dim Probs As PassStructures.ProbabilityPair
        Dim HighMeans As Integer
        Dim HoldInputPower As Double
        Dim Label1 As String
        Dim Label2 As String
        Dim Label3 As String
        Dim Label4 As String
        Dim Label5 As String
        Dim Label6 As String
        Dim Label7 As String
        Dim Label8 As String
        Dim Iter As Integer
        Dim Lambda As Double
        Dim Level As Integer
        Dim MaxIters As Integer
        Dim FixedFactors() As PassStructures.FactorType
        Dim NumFixed As Integer
        Dim Levels() As Integer
        ''' <summary>
        ''' LevelMatrix and TermMatrix are two-dimensional Integer arrays with no stored bounds.
        ''' Their sizes are known only through GetUpperBound on each dimension, separately from
        ''' NumLevels and NumTerms.
        ''' </summary>
        Dim LevelMatrix(,) As Integer
        Dim NumRandom As Integer
        Dim TermMatrix(,) As Integer
        Dim NumTerms As Integer
        Dim Matrix As LinearModelTypes.MRMatType
        Dim Method As Integer
        Dim NumCovs As Integer
        Dim NumCells As Integer
        Dim NumCols As Integer
        Dim NumGroups As Integer
        Dim NumRows As Integer
        Dim Model As LinearModelTypes.MdlModelType
        Dim MSE As Double
        Dim MSB As Double
        Dim MSW As Double
        Dim MST As Double
        Dim Mu As Double
        Dim N As Integer
        Dim NumSubjects As Integer
        Dim NumSims As Integer
        Dim NumPeriods As Integer
        Dim NumSeqs As Integer
        Dim NumLevels As Integer
        Dim NumVars As Integer
        Dim NCP As Double
        Dim NRatio As Double
        Dim Stats As PanelModels.SampleStats
        Dim OutputType As Integer
        Dim Counts As LinearModelTypes.MLCountType
        Dim PlotType As Integer
        Dim PrintType As Integer
        Dim PrecType As Integer
        Dim ReportType As Integer
        Dim RowType As Integer
        Dim SolveType As Integer
        Dim Order() As Integer
        Dim Index() As Integer
        Dim P As Double
        Dim Power As Double
        Dim Ranks() As StatModels.RankInfo
        Dim RankCount As Integer
        Dim R2 As Double
        Dim RMSE As Double
        Dim Rho As Double
        Dim Sets() As StatModels.IndexSet
        Dim Scale As Double
        Dim SE As Double
        Dim Fit As PanelModels.FitResult
        Dim Shape As Double
        Dim Sigma As Double
        Dim Terms As DesignModels.LinearTerms
        Dim SigmaB As Double
        Dim S As ModelTypes.GroupRecord
        Dim SType As Integer
        Dim SigmaW As Double
        Dim [Step] As Integer
        Dim SumSq As Double
        Dim TestType As Integer
        Dim T As Double
        Dim Tau As Double
        Dim Theta As Double
        Dim Total As Double
        Dim TestStatistic As Integer
        Dim Types() As Integer
        Dim U As Double
        Dim V As Double
        Dim W As Double
        Dim X As Double
        Dim UseR As Integer
        Dim Y As Double
        Dim Values() As SpreadFormats.ValueType
        Dim Title As String
        Dim Items() As Object
        Dim RandomFactors() As PassStructures.FactorType
        Dim NumItems As Integer
        Dim NumRandomTerms As Integer
        Dim CovFactors() As PassStructures.FactorType
        Dim NumCovFactors As Integer
    End Structure

    ''' <summary>
    ''' Every field is a Double, so copies are fully independent and a default LimitHolder has
    ''' Lower, Upper and all other fields at 0.
    ''' </summary>
    Structure LimitHolder
        Dim Lower As Double
        Dim Upper As Double
        Dim Center As Double
        Dim Width As Double
        Dim Alpha As Double
        Dim Beta As Double
        Dim Power As Double
        Dim Delta As Double
        Dim Sigma As Double
        Dim N As Double
        Dim W As Double
        Dim X As Double
        Dim Y As Double
        Dim T As Double
        Dim U As Double
        Dim V As Double
        Dim F As Double
    End Structure

#End Region

End Module
