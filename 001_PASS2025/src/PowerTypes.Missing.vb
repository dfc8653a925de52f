Partial Friend Module PowerTypes

    ''' <summary>
    ''' Bonferroni option of the multiple-comparison routines (PowerCalculator20): no adjustment,
    ''' alpha over the number of comparisons with the control, or alpha over a user value.
    ''' Same codes as BonferroniType.
    ''' </summary>
    Public Enum xBonOption
        bfNone = 0
        bfComp = 1
        bfTot = 2
    End Enum

    ''' <summary>
    ''' Alternative-hypothesis codes read by PowerCalculator20. Its branches match, in order, those
    ''' of PowerCalculations12 (AlternativeHypothesis): the first takes alpha, the second 1 - alpha
    ''' and the third alpha over the sides, so the codes are 1, 2 and 0 as there.
    ''' </summary>
    Public Enum PopAltHypoEnum
        LessThan = 0
        Equality = 1
        MoreThan = 2
    End Enum

End Module
