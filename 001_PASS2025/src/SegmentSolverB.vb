''' <summary>
''' Names integer positions 0 through 10; Step is bracketed because it is a Visual Basic keyword.
''' </summary>
Module SegmentSolverB

    Private Enum SegmentStage As Integer
        Start = 0
        Mid = 1
        Finish = 2
        [Step] = 3
        N = 4
        Alpha = 5
        Power = 6
        Fraction = 7
        Span = 8
        Slack = 9
        Excess = 10
    End Enum

End Module
