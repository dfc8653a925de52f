' Carries one calculation's inputs and results as public fields: Alpha and power values, error
' state, F0 and F1, count and group settings, the Mu, Ni, Ei, Si and Ci vectors, nested GeeRiType
' and GeeContrastType records, input-type selectors, sigma and range values, and Double results
' such as ES, FactorF and NSquaredOneWay.
Partial Friend Module SampleSizeCalc
    ''' <summary>
    ''' Binary serialization of this structure reaches the nested GeeRiType and GeeContrastType,
    ''' which are marked Serializable as well.
    ''' </summary>
    <Serializable()> _
    Public Structure OneWayDetailType
        Dim Alpha As Double
        Dim Power As Double
        Dim AltHypo As Integer
        Dim ActualPower As Double
        Dim ErrMsg As String
        Dim ErrFlag As Integer
        Dim F0 As Double
        Dim F1 As Double
        Dim N As Double
        Dim K As Double
        Dim K1 As Double
        Dim K0 As Double
        Dim Ks As Double
        Dim G As Integer
        ''' <summary>
        ''' These five vectors start as Nothing, and nothing here ties their lengths to each other
        ''' or to G, so each must be sized before it is indexed.
        ''' </summary>
        Dim Mu() As Double
        Dim Ni() As Double
        Dim Ei() As Double
        Dim Si() As Double
        Dim Ci() As Double
        Dim NBase As Double
        Dim Phi0 As Double
        Dim Phi1 As Double
        Dim Ri As GeeRiType
        Dim Con As GeeContrastType
        Dim M As Double
        Dim NuWNu As Double
        Dim NumCovars As Integer
        Dim NumIntNormal As Integer
        Dim NumIntChi2 As Integer
        Dim AlphaLimit As Double
        Dim MuInType As Integer
        Dim EInType As Integer
        Dim SDInType As Integer
        Dim EsType As Integer
        Dim SDType As Integer
        Dim SolveType As Integer
        Dim CB As Double
        Dim Rho As Double
        Dim R2 As Double
        Dim SolveFor As Integer
        Dim Sigma As Double
        Dim SigmaM As Double
        Dim Se As Double
        Dim SD As Double
        Dim SigmaE As Double
        Dim Range0 As Double
        Dim Range1 As Double
        Dim Range0Max As Double
        Dim Range1Max As Double
        Dim Delta As Double
        Dim ContrastValue As Double
        Dim ES As Double
        Dim FactorF As Double
        Dim NSquaredOneWay As Double
    End Structure
End Module
