Partial Module PowerModels

    ''' <summary>
    ''' The optimisation solver (OptimizationSolver.Solve) is the five-slot form of ModelSolver3.ComputePower
    ''' and fills D under these names; the arrays besides Power are the eight ChartCalculations.AllocateShapeArrays
    ''' sizes (DF1, DF2 and Beta are declared as arrays in PowerModels.vb for the same reason).
    ''' </summary>
    Partial Structure ElementData
        Dim Status As Integer
        Dim ErrorDf As Double           ' N minus the group count
        Dim GroupSizes() As Double      ' 1 .. GroupCount
        Dim Options As Integer
        Dim HypothesisTrace As Double
        Dim ErrorTrace As Double
        Dim ASquared As Double
        Dim BSquared As Double
        Dim ContrastDf As Double
        Dim SampleDf As Double
        Dim TestStatistic() As Double
        Dim InitialStatistic() As Double
        Dim Noncentrality() As Double
        Dim EffectSize() As Double
        Dim CriticalValue() As Double
    End Structure

    ''' <summary>The contrast (ContrastRows by groups) and the response transform (means by ResponseCols).</summary>
    Partial Structure ModelElement
        Dim ContrastRows As Integer
        Dim ResponseCols As Integer
        Dim ContrastMatrix(,) As Double
        Dim TransformMatrix(,) As Double
    End Structure

End Module
