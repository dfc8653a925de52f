Partial Module SolverStepsAlternate

    ''' <summary>
    ''' SolverStepsPrimary.AllocateUnits (largest-remainder split of unitCount over the groups)
    ''' with this module's BalanceCounts.
    ''' </summary>
    Private Sub AllocateUnits(ByRef groups As Integer, ByRef unitCount As Integer, ByRef proportions As Double(), ByRef allocation As Double())
        SolverStepsPrimary.AllocateUnits(groups, unitCount, proportions, allocation, AddressOf BalanceCounts)
    End Sub

End Module
