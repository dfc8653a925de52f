Partial Module NumericHelpers

    ''' <summary>
    ''' Sum a + b. The kappa search uses it as a bound test: SumOfTwo(kappa, -1) >= 0 once kappa has
    ''' reached 1, SumOfTwo(kappa, 1) <= 0 once it has reached -1.
    ''' </summary>
    Public Function SumOfTwo(ByVal a As Double, ByVal b As Double) As Double
        Return a + b
    End Function

End Module
