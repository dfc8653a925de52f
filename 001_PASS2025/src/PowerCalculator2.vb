''' <summary>
''' Converts between two proportions and their odds ratio, in the direction a flag picks, then sets
''' the ratio's log; results return through the ByRef arguments, with bounds and fallbacks read from
''' ConstantTable2.ConstantKeyValue.
''' </summary>
Module PowerCalculator2
    ''' <summary>
    ''' A useOddsRatio of 0 computes oddsRatio from both proportions; any other value computes altP
    ''' from baseP and oddsRatio.
    ''' </summary>
    Friend Sub ConvertOddsRatio(ByRef baseP As Double, ByRef altP As Double, ByRef oddsRatio As Double, ByRef logOddsRatio As Double, _
    ByRef useOddsRatio As Integer)

        ' Find the odds ratio from the two proportions,
        ' or the second proportion from the odds ratio.

        If useOddsRatio = 0 Then
            If ConstantTable2.ConstantKeyValue(5) < altP And altP < ConstantTable2.ConstantKeyValue(0) And _
               ConstantTable2.ConstantKeyValue(5) < baseP And baseP < ConstantTable2.ConstantKeyValue(0) Then
                ' Odds of altP divided by odds of baseP, each odds being p over
                ' ConstantKeyValue(0) minus p.
                oddsRatio = altP / (ConstantTable2.ConstantKeyValue(0) - altP) / (baseP / (ConstantTable2.ConstantKeyValue(0) - baseP))
            Else
                oddsRatio = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            If ConstantTable2.ConstantKeyValue(5) < baseP And baseP < ConstantTable2.ConstantKeyValue(0) And _
               oddsRatio > ConstantTable2.ConstantKeyValue(5) Then
                altP = oddsRatio * baseP / (ConstantTable2.ConstantKeyValue(0) - baseP * (ConstantTable2.ConstantKeyValue(0) - oddsRatio))
            Else
                altP = ConstantTable2.ConstantKeyValue(9)
            End If
        End If

        ' The log is taken only for a ratio above ConstantKeyValue(5); otherwise the value at
        ' index 90 is stored.
        If oddsRatio > ConstantTable2.ConstantKeyValue(5) Then
            logOddsRatio = Math.Log(oddsRatio)
        Else
            logOddsRatio = ConstantTable2.ConstantKeyValue(90)
        End If

    End Sub
End Module
