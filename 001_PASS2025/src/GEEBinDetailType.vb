' Carries one calculation's inputs, working arrays and results as public fields: scalar settings,
' an error flag and message, P1 and P2 vectors, Qij and RhoMat matrices with their 0-suffixed
' partners, and nested GeeQType, GeeRhoType and GeeTimeType records.
Partial Friend Module SampleSizeCalc
    ''' <summary>
    ''' Binary serialization needs every field type to be serializable, so the nested GeeQType,
    ''' GeeRhoType and GeeTimeType must keep their own Serializable marks, as they do.
    ''' </summary>
    <Serializable()> _
    Public Structure GEEBinDetailType
        Dim Alpha As Double
        Dim AltHypo As Integer
        Dim Power As Double
        Dim ActualPower As Double
        Dim NumSides As Integer
        Dim ErrMsg As String
        Dim ErrFlag As Integer
        Dim H1Val As Double
        Dim i5 As Integer
        Dim i9 As Integer
        Dim i10 As Integer
        Dim Intercept1 As Double
        Dim Intercept2 As Double
        Dim NExact As Double
        Dim N As Integer
        Dim DiffSlope As Double
        Dim P10 As Double
        Dim P20 As Double
        Dim P11 As Double
        Dim P21 As Double
        ''' <summary>
        ''' Array fields start as Nothing; assigning this structure to another variable copies the
        ''' array references, so both variables then share the same elements.
        ''' </summary>
        Dim P1() As Double
        Dim P2() As Double
        Dim QijType As Integer
        Dim Qi() As Double
        Dim QiIM() As Double
        Dim QiMM() As Double
        Dim Qij(,) As Double
        Dim Qij0(,) As Double
        Dim Qs As GeeQType
        Dim Rbar As Double
        Dim RhoType As Integer
        Dim RhoMat(,) As Double
        Dim RhoMat0(,) As Double
        Dim Rhoo As GeeRhoType
        Dim Rho As Double
        Dim Theta As Double
        Dim Slope1 As Double
        Dim Slope2 As Double
        Dim SolveFor As Integer
        Dim TimesType As Integer
        Dim Tm As GeeTimeType
        Dim W As Double
    End Structure
End Module
