' Carries one calculation's inputs and results as public fields: Alpha, power and hypothesis
' settings, error state, P1 and P2, Ratio and OddsRatio, Rho, RhoB and RhoW, the Mu and Ni
' vectors, nested GeeRiType and GeeContrastType records, type selectors, and the FactorSplit and
' NSquaredSplit terms.
Partial Friend Module SampleSizeCalc
    ''' <summary>
    ''' Binary serialization of this structure reaches the nested GeeRiType and GeeContrastType,
    ''' which are marked Serializable too.
    ''' </summary>
    <Serializable()> _
    Public Structure SplitMouthConDetailType
        Dim Alpha As Double
        Dim Power As Double
        Dim ActualPower As Double
        Dim AltHypo As Integer
        Dim ErrMsg As String
        Dim ErrFlag As Integer
        Dim N As Double
        Dim M As Double
        Dim P1 As Double
        Dim P2 As Double
        Dim H1 As Double
        Dim H1Out As Double
        Dim Ratio As Double
        Dim OddsRatio As Double
        Dim Delta As Double
        Dim Sigma As Double
        Dim ES As Double
        Dim Rho As Double
        Dim RhoB As Double
        Dim RhoW As Double
        Dim RhoType As Integer
        Dim PowerTrial As Double
        Dim BetaTrial As Double
        Dim K As Double
        Dim G As Integer
        ''' <summary>
        ''' Mu and Ni start as Nothing, and assigning the structure shares them and the arrays
        ''' inside Ri and Con; the Clone methods of GeeRiType and GeeContrastType give independent
        ''' copies of the nested arrays.
        ''' </summary>
        Dim Mu() As Double
        Dim Ni() As Double
        Dim NBase As Double
        Dim Ri As GeeRiType
        Dim Con As GeeContrastType
        Dim NuWNu As Double
        Dim MuInType As Integer
        Dim EsType As Integer
        Dim ParmType As Integer
        Dim TestType As Integer
        Dim CB As Double
        Dim SolveFor As Integer
        Dim FactorSplit As Double
        Dim NSquaredSplit As Double
    End Structure
End Module
