' Gathers data records and no procedures. ContingencyResult embeds one ContingencyData and
' thirteen TestEntry records, and EstimateBlock embeds a whole ContingencyResult in M, so copying
' one EstimateBlock copies all of that nested data field by field. FitResult keeps its
' per-coefficient and per-observation results in arrays that copies share. SampleStats holds most
' of its statistics as Object.
Imports System.Math
Imports System.Windows.Forms
Module PanelModels

#Region "Data Structures"

    ''' <summary>
    ''' All three fields are scalars, so a copy is independent of its source.
    ''' </summary>
    Structure IndexedValue
        Dim Index As Integer
        Dim Value As Double
        Dim Group As Integer
    End Structure

    ''' <summary>
    ''' Coefs, SEs, Lower, Upper, ZValues and PValues are separate arrays, with NumParms stored
    ''' beside them as a count. Nothing here keeps their lengths equal to NumParms or to each other.
    ''' </summary>
    Structure FitResult
        Dim AIC As Double
        Dim Coefs() As Double
        Dim C As Double
        Dim Deviance As Double
        Dim Message As String
        Dim Iterations As Integer
        Dim Fitted() As Double
        Dim Residuals() As Double
        Dim SEs() As Double
        Dim NumParms As Integer
        Dim LogLik As Double
        Dim Scale As Double
        Dim Lower() As Double
        Dim Upper() As Double
        Dim ZValues() As Double
        Dim PValues() As Double
        Dim Weights() As Double
        ''' <summary>
        ''' Converged is an Integer rather than a Boolean, so its default is 0 and any Integer can
        ''' be stored.
        ''' </summary>
        Dim Converged As Integer
        Dim Tolerance As Double
    End Structure

    ''' <summary>
    ''' Name is the only reference field, and strings are immutable, so a copied TestEntry cannot
    ''' affect its source.
    ''' </summary>
    Structure TestEntry
        Dim Alpha As Double
        Dim Name As String
        Dim DF As Double
        Dim X As Double
        Dim Prob As Double
        Dim S As Double
        Dim Z As Double
    End Structure

    ''' <summary>
    ''' Every field is a Double except Kind, so copies are independent. The counts N, N1, N2, M1 and
    ''' M2 are Doubles, so fractional values are kept without rounding.
    ''' </summary>
    Structure ContingencyData
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim Kind As Integer
        Dim N As Double
        Dim M1 As Double
        Dim M2 As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim P1 As Double
        Dim P2 As Double
        Dim P11 As Double
        Dim P12 As Double
        Dim P21 As Double
        Dim P22 As Double
        Dim OddsRatio As Double
        Dim RiskRatio As Double
        Dim RiskDiff As Double
        Dim Kappa As Double
        Dim Phi As Double
        Dim Yule As Double
    End Structure

    ''' <summary>
    ''' Holds its own A, B, C, D, N, N1, M1 and M2 beside the same-named fields inside Data. The two
    ''' sets are separate storage, and nothing here keeps them equal.
    ''' </summary>
    Structure ContingencyResult
        Dim Data As PanelModels.ContingencyData
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim Conf1 As StatModels.ConfidenceEntry
        Dim Conf2 As StatModels.ConfidenceEntry
        Dim Test1 As PanelModels.TestEntry
        Dim Test2 As PanelModels.TestEntry
        Dim Test3 As PanelModels.TestEntry
        Dim Test4 As PanelModels.TestEntry
        Dim N As Double
        Dim N1 As Double
        Dim M1 As Double
        Dim Mean1 As Double
        Dim M2 As Double
        Dim Mean2 As Double
        Dim Ratio As Double
        Dim Kind As Integer
        Dim Label As String
        Dim Test5 As PanelModels.TestEntry
        Dim Test6 As PanelModels.TestEntry
        Dim Test7 As PanelModels.TestEntry
        Dim Test8 As PanelModels.TestEntry
        Dim Test9 As PanelModels.TestEntry
        Dim Test10 As PanelModels.TestEntry
        Dim Test11 As PanelModels.TestEntry
        Dim Test12 As PanelModels.TestEntry
        Dim Test13 As PanelModels.TestEntry
        Dim Alpha As Double
        Dim AlphaText As String
        Dim Level As Double
        Dim Title1 As String
        Dim Title2 As String
        Dim Title3 As String
        Dim Title4 As String
        Dim Delta As Double
        Dim DeltaText As String
        Dim Direction As Integer
        Dim Hypo1 As StatModels.HypoType
        Dim Hypo2 As StatModels.HypoType
        Dim Limits1 As StatModels.ConLimType
        Dim Limits2 As StatModels.ConLimType
        Dim Limits3 As StatModels.ConLimType
        Dim Limits4 As StatModels.ConLimType
        Dim Limits5 As StatModels.ConLimType
        Dim Limits6 As StatModels.ConLimType
        Dim Limits7 As StatModels.ConLimType
        Dim Limits8 As StatModels.ConLimType
        Dim Limits9 As StatModels.ConLimType
        Dim Limits10 As StatModels.ConLimType
        Dim Limits11 As StatModels.ConLimType
        Dim Limits12 As StatModels.ConLimType
        Dim Method As Integer
        Dim MethodText As String
        Dim TestType As Integer
        Dim TestText As String
        Dim Lower As Double
        Dim Upper As Double
    End Structure

    Structure EstimateBlock
        Dim Kind As Integer
        Dim Estimate As Double
        Dim SE As Double
        Dim Lower As Double
        Dim Upper As Double
        Dim Z As Double
        Dim Prob As Double
        Dim ChiSq As Double
        Dim DF As Double
        Dim Ratio As Double
        Dim LogRatio As Double
        Dim Difference As Double
        Dim DiffSE As Double
        Dim DiffZ As Double
        Dim Method As Integer
        Dim Est1 As Double
        Dim Est2 As Double
        Dim SE1 As Double
        Dim SE2 As Double
        Dim Var1 As Double
        Dim Var2 As Double
        Dim Cov As Double
        Dim Corr As Double
        Dim Limits1 As StatModels.ConLimType
        Dim Limits2 As StatModels.ConLimType
        Dim Limits3 As StatModels.ConLimType
        Dim Limits4 As StatModels.ConLimType
        Dim Limits5 As StatModels.ConLimType
        Dim Limits6 As StatModels.ConLimType
        Dim Value1 As Double
        Dim Value2 As Double
        Dim Value3 As Double
        Dim Value4 As Double
        Dim Value5 As Double
        Dim Value6 As Double
        Dim Value7 As Double
        Dim Value8 As Double
        Dim Value9 As Double
        Dim Value10 As Double
        Dim Value11 As Double
        Dim Alpha As Double
        Dim Beta As Double
        ''' <summary>
        ''' M embeds a full ContingencyResult, which itself holds a ContingencyData and thirteen
        ''' TestEntry records, so every assignment or ByVal pass of an EstimateBlock copies all of
        ''' them.
        ''' </summary>
        Dim M As PanelModels.ContingencyResult
        Dim Power As Double
        Dim Delta As Double
        Dim Sigma As Double
    End Structure

    ''' <summary>
    ''' N is a Double and Count an Integer. Mean through Upper are Object, so each starts as Nothing
    ''' and a stored number is boxed, while Sum stays a Double that starts at 0.
    ''' </summary>
    Structure SampleStats
        Dim N As Double
        Dim Count As Integer
        Dim Mean As Object
        Dim Median As Object
        Dim Mode As Object
        Dim SD As Object
        Dim Variance As Object
        Dim Min As Object
        Dim Max As Object
        Dim Range As Object
        Dim Skewness As Object
        Dim Kurtosis As Object
        Dim Lower As Object
        Dim Upper As Object
        Dim Sum As Double
    End Structure

#End Region

End Module
