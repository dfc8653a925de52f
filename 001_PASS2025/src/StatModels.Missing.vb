Partial Module StatModels

    Partial Public Structure BinInfo
        ' The search routines keep their bisection state here, each family under its own names: the lower and
        ' upper end of the bracket (Lower/Upper, LowerN/UpperN, Low/High, LowSize/HighSize, BracketLow/BracketHigh ...), the
        ' trial value, the tolerance handed to FormNavigator.ClampToRange (ByRef Double), and the step counter
        ' and stop flag. PreviousTrial keeps the trial value of the step before (LogWriter).
        Public Lower As Double
        Public LowerN As Double
        Public Upper As Double
        Public UpperN As Double
        Public BracketLow As Double
        Public BracketHigh As Double
        Public TrialValue As Double
        Public PreviousTrial As Double
        Public Low As Double
        Public High As Double
        Public LowN As Double
        Public HighN As Double
        Public LowSize As Double
        Public HighSize As Double
        Public StartNumLev As Double
        Public LastNumLev As Double
        Public StepNumLev As Double
        Public TrialN As Double
        Public SampleSize As Double
        Public CurrentSize As Double
        Public TrialSize As Double
        Public Result As Double
        Public Limit As Double
        Public Precision As Double
        Public RangeSetting As Double
        Public StepLimit As Double
        Public Target As Double
        Public Specimen As Double
        Public Increment As Double
        Public SearchValue As Double
        Public RangeValue As Double
        Public Tolerance As Double
        Public LimitValue As Double
        Public CurrentN As Double
        Public Iteration As Integer
        Public IterationCount As Integer
        Public SearchPass As Integer
        Public Pass As Integer
        Public TrialNo As Integer
        Public StopFlag As Integer
        Public SearchDone As Integer
        Public Done As Integer
        Public Finished As Integer
        Public StopCode As Integer
        Public Converged As Integer
    End Structure

End Module
