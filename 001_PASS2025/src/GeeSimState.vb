' Holds scratch values for one computation: scalar Doubles, the Wi, N0i, N1i, Ni, Mu, VarParP,
' Buffer, Power, Values and Results vectors, integer group indices and a label. It has no methods;
' every array starts as Nothing and must be sized before use, and copying the structure by
' assignment shares those arrays.
Partial Friend Module SampleSizeCalc
    Public Structure GeeSimState
        Dim A As Double
        Dim WN As Double
        Dim Alpha As Double
        Dim B As Double

        Dim WNMu As Double

        Dim Wi() As Double
        Dim N0i() As Double
        Dim N1i() As Double

        Dim W00 As Double
        Dim W11 As Double
        Dim W10 As Double
        Dim W01 As Double

        Dim G0 As Double

        Dim Ni() As Double
        Dim Mu() As Double
        Dim VarParP() As Double
        Dim G As Integer

        Dim N As Double
        Dim Label As String
        Dim Values() As Double
        Dim HP As Double
        Dim Ig As Integer
        Dim Ih As Integer
        Dim WNu As Double
        Dim Ig1 As Integer
        Dim Ig2 As Integer
        Dim Buffer() As Double
        Dim Power() As Double
        Dim S As Double
        Dim SD As Double
        Dim W0 As Double
        Dim W1 As Double
        Dim G1 As Double
        Dim Results() As Double
    End Structure
End Module
