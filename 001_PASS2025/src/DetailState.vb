' Scratch record kept as PanelState.Detail and filled in steps: LoadPanelParams and
' LoadPanelColumn set Mode, Direction, Sign, Bucket and the parsed magnitudes from panel objects,
' ComputeWeights writes PowerSum and PowerProduct, and AllocateArrays sizes the Buffer and Power
' arrays together.
Partial Friend Module SampleSizeCalc
    Public Structure DetailState
        Dim A As Double
        Dim Beta As Double
        ''' <summary>
        ''' Both loaders set this to 1; LoadPanelParams then replaces it with the
        ''' ConstantHashValue(0) entry when ObsCount is not above that entry, and reads panel
        ''' objects only while it still equals 1.
        ''' </summary>
        Dim Mode As Integer
        Dim Alpha As Double
        Dim B As Double
        Dim Delta As Double
        Dim Buffer4() As Double
        Dim Buffer5() As Double
        Dim Buffer6() As Double
        Dim PowerSum As Double
        Dim PowerProduct As Double
        Dim Mean As Double
        Dim Variance As Double
        Dim Total As Double
        Dim Buffer7() As Double
        Dim Buffer2() As Double
        Dim Index As Integer
        Dim Buffer() As Double
        Dim Count As Integer
        Dim Magnitude As Double
        Dim Bucket As Integer
        Dim N As Double
        Dim Label As String
        Dim Buffer9() As Double
        Dim Ratio As Double
        Dim Flag As Integer
        ''' <summary>
        ''' ComputeWeights branches on this: zero selects the pass over ConstantHashValue(8)
        ''' columns, and any other value selects the pass over the first ConstantHashValue(12)
        ''' columns.
        ''' </summary>
        Dim IsSet As Integer
        Dim Rho As Double
        Dim Status As Integer
        Dim ObsCount As Integer
        Dim Buffer8() As Double
        Dim Power() As Double
        Dim Sigma As Double
        Dim S As Double
        Dim SD As Double
        Dim StepSize As Double
        Dim AbsValue As Double
        Dim Direction As Integer
        Dim Sign As Integer
        Dim Lower As Double
        Dim Upper As Double
        Dim Buffer3() As Double
    End Structure
End Module
