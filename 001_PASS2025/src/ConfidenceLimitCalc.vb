''' <summary>
''' Confidence-limit records shared by the interval and precision routines.
''' </summary>
Module ConfidenceLimitCalc

    ''' <summary>
    ''' One confidence interval: its lower and upper limits and the standard error they were built
    ''' from. UpperCL and LowerCL hold the upper and lower limits in the routines that keep the reported
    ''' interval apart from Upper and Lower (KappaStatistics sets UpperCL = estimate + z SE and
    ''' LowerCL = estimate - z SE).
    ''' </summary>
    <Serializable()>
    Public Structure ConfidenceResult
        Public Lower As Double
        Public Upper As Double
        Public StdError As Double
        Public UpperCL As Double
        Public LowerCL As Double
    End Structure

End Module
