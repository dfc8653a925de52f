' Holds Qi, QiMM, QiIM and QiMx vectors with a Qij matrix and integer fields; unlike GeeQType it
' has no Clone method, so copies made by assignment share these arrays.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure GeeQijType
        Dim Num As Integer


        Dim M As Integer


        Dim QType As Integer
        Dim Qi() As Double
        Dim QiMM() As Double
        Dim QiIM() As Double
        Dim QiMx() As Double
        Dim Qij(,) As Double
    End Structure
End Module
