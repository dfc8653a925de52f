''' <summary>
''' Records used by the 2x2-table limit routines.
''' </summary>
Module LimitTypes

    ''' <summary>
    ''' A 2x2 table rebuilt from its margins and an odds ratio (ModelCalculations.
    ''' ComputeBoundaryTerms): Margin1..Margin4 are the inputs, X and Y the terms of the quadratic
    ''' and Cell1..Cell4 the resulting cells.
    ''' </summary>
    <Serializable()>
    Public Structure LimitHolder
        Public OddsRatio As Double
        Public Margin1 As Double
        Public Margin2 As Double
        Public Margin3 As Double
        Public Margin4 As Double
        Public X As Double
        Public Y As Double
        Public Cell1 As Double
        Public Cell2 As Double
        Public Cell3 As Double
        Public Cell4 As Double
    End Structure

End Module
