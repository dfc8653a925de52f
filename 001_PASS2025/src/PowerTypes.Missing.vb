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

    Partial Public Structure WorkspaceState
        ' SolverHelpers calls the two per-stratum arrays M (sizes, slot 0 their total) and P (proportions); its
        ' twin SolverSteps calls them MatrixM and MatrixP.
        ' Note: state.Counts in both files resolves to CountS (names are not case-sensitive in Visual Basic),
        ' an Integer, where the callee wants an array (CountValues is the array field).
        Public Property M As Double()
            Get
                Return MatrixM
            End Get
            Set(value As Double())
                MatrixM = value
            End Set
        End Property

        Public Property P As Double()
            Get
                Return MatrixP
            End Get
            Set(value As Double())
                MatrixP = value
            End Set
        End Property

    End Structure

End Module
