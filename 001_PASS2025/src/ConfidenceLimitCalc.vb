''' <summary>
''' Confidence-limit records shared by the interval and precision routines.
''' </summary>
Module ConfidenceLimitCalc

    ''' <summary>
    ''' One confidence interval: its lower and upper limits and the standard error they were built
    ''' from. akss and aksq hold the upper and lower limits in the routines that keep the reported
    ''' interval apart from Upper and Lower (KappaStatistics sets akss = estimate + z SE and
    ''' aksq = estimate - z SE).
    ''' </summary>
    <Serializable()>
    Public Structure ConfidenceResult
        Public Lower As Double
        Public Upper As Double
        Public StdError As Double
        Public akss As Double
        Public aksq As Double
    End Structure

End Module
