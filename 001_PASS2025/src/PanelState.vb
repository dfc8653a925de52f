' Per-panel record whose Detail field is filled by LoadPanelParams and LoadPanelColumn, and whose
' Flags array chooses which columns ComputeWeights multiplies into PowerProduct.
Partial Friend Module SampleSizeCalc
    Public Structure PanelState
        Dim Scale As Double
        Dim Qij(,) As Double
        Dim M As Integer
        Dim MM2 As Integer
        Dim Qj(,) As Double
        Dim NumQ2 As Integer
        Dim NumQ3 As Integer
        Dim Detail As DetailState
        Dim Qi() As Double
        Dim QiMx() As Double
        ''' <summary>
        ''' Flags is read from index 1 up to the ConstantHashValue(8) or ConstantHashValue(12)
        ''' entry, so it needs at least that many elements plus one.
        ''' </summary>
        Dim Flags() As Integer
        Dim Minu2LogLikeli() As Double
        Dim N As Integer
        Dim ErrMsg As String
        Dim ObjCount As Integer
        Dim Msg As String
    End Structure
End Module
