' Carries one calculation's inputs, working arrays and results as public fields: power and trial
' values, error state, count settings, Mu, Mu0, Mu1 and Ni vectors, Q and correlation matrices,
' and nested GeeRiType, GeeContrastType, GeeQType, GeeRhoType and GeeTimeType records.
Partial Friend Module SampleSizeCalc
    ''' <summary>
    ''' Binary serialization reaches all five nested record types, and each of them is marked
    ''' Serializable as well.
    ''' </summary>
    <Serializable()> _
    Public Structure GEEContDetailType
        Dim Alpha As Double
        Dim AltHypo As Integer
        Dim Power As Double
        Dim Beta As Double
        Dim BetaTrial As Double
        Dim ActualPower As Double
        Dim CB As Double
        Dim NumSides As Integer
        Dim ErrMsg As String
        Dim ErrFlag As Integer
        Dim N As Integer
        Dim N1 As Integer
        Dim N2 As Integer
        Dim K As Integer
        Dim K1 As Integer
        Dim K2 As Integer
        Dim KK2 As Integer
        Dim G As Integer
        Dim i5 As Integer
        Dim i6 As Integer

        Dim i7 As Integer
        Dim i8 As Integer
        Dim i9 As Integer

        Dim i10 As Integer
        Dim Miss As Double
        Dim Mu() As Double
        Dim Mu0() As Double
        Dim Mu1() As Double
        Dim Ni() As Double
        ''' <summary>
        ''' Assigning this structure copies Ri, Con, Qs, Rhoo and Tm field by field but leaves their
        ''' inner arrays shared; each of those types has a Clone method that duplicates its arrays,
        ''' which is the way to get an independent copy.
        ''' </summary>
        Dim Ri As GeeRiType
        Dim Con As GeeContrastType
        Dim NExact As Double
        Dim M As Integer
        Dim Mdbl As Double
        Dim MM2 As Integer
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
        Dim SolveFor As Integer
        Dim Sigma As Double
        Dim SigmaM As Double
        Dim Delta As Double
        Dim TimesType As Integer
        Dim Tm As GeeTimeType
        Dim W As Double
    End Structure

End Module
