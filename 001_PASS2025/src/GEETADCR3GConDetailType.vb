' Holds inputs and results for one calculation: scalar settings, an error flag and message, Mu and
' Ki vectors, and nested GeeContrastType and GeeRiType records; N, K and M are Double here,
' whereas GEEContDetailType declares them Integer.
Partial Friend Module SampleSizeCalc
    ''' <summary>
    ''' Serializing this structure also serializes Con and Ri, whose types are marked Serializable.
    ''' </summary>
    <Serializable()> _
    Public Structure GEETADCR3GConDetailType
        Dim Alpha As Double
        Dim Power As Double
        Dim ActualPower As Double
        Dim CB As Double
        Dim ErrMsg As String
        Dim ErrFlag As Integer
        Dim N As Double
        Dim K As Double
        Dim G As Integer
        Dim Miss As Double
        Dim Mu() As Double
        Dim Con As GeeContrastType
        Dim Ki() As Double
        Dim Ri As GeeRiType
        Dim M As Double
        Dim NuWNu As Double
        Dim Rho As Double
        Dim SolveFor As Integer
        Dim Sigma As Double
        Dim SigmaM As Double
        Dim Delta As Double
    End Structure
End Module
