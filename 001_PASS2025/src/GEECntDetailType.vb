' Same field layout as GEEBinDetailType except that U10, U20, U11, U21 and the U1 and U2 vectors
' take the place of its P fields; every other field has the same name and type.
Partial Friend Module SampleSizeCalc
    ''' <summary>
    ''' Binary serialization of this structure also serializes the nested GeeQType, GeeRhoType and
    ''' GeeTimeType fields, which therefore carry the Serializable mark too.
    ''' </summary>
    <Serializable()> _
    Public Structure GEECntDetailType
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

        Dim U10 As Double
        Dim U20 As Double

        Dim U11 As Double
        Dim U21 As Double


        Dim U1() As Double
        Dim U2() As Double


        Dim QijType As Integer
        Dim Qi() As Double
        Dim QiIM() As Double
        Dim QiMM() As Double
        ''' <summary>
        ''' Qij and Qij0 are two-dimensional; like every array here they are Nothing until assigned
        ''' and are shared, not duplicated, when the structure is copied by assignment.
        ''' </summary>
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
