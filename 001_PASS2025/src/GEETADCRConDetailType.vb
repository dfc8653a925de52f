' Holds inputs and results for one calculation: power and trial values, error state, the fields N,
' N1, N2, K, K1, K2, KK2, M and MM2 held as Double rather than Integer, an Ni vector, a nested
' GeeRiType and rho settings.
Partial Friend Module SampleSizeCalc
    ''' <summary>
    ''' Binary serialization of this structure includes the nested GeeRiType, which is marked
    ''' Serializable too.
    ''' </summary>
    <Serializable()> _
    Public Structure GEETADCRConDetailType
        Dim Alpha As Double
        Dim AltHypo As Integer
        Dim Power As Double
        Dim Beta As Double
        Dim BetaTrial As Double
        Dim ActualPower As Double
        Dim NumSides As Integer
        Dim ErrMsg As String
        Dim ErrFlag As Integer
        Dim N As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim K As Double
        Dim K1 As Double
        Dim K2 As Double
        Dim KK2 As Double
        Dim G As Integer
        Dim Miss As Double
        ''' <summary>
        ''' Ni and the arrays inside Ri start as Nothing and are shared, not duplicated, when the
        ''' structure is copied by assignment.
        ''' </summary>
        Dim Ni() As Double
        Dim Ri As GeeRiType
        Dim NExact As Double
        Dim M As Double
        Dim MM2 As Double
        Dim MissProp As Double
        Dim Rbar As Double
        Dim RhoType As Integer
        Dim Rho As Double
        Dim SolveFor As Integer
        Dim Sigma As Double
        Dim Delta As Double
        Dim PowerTrial As Double
        Dim W As Double
    End Structure
End Module
