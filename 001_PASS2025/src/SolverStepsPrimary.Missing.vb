Partial Module SolverStepsPrimary

    ''' <summary>The module's own BalanceCounts, handed to the shared AllocateUnits.</summary>
    Friend Delegate Sub CountBalancer(ByVal count As Integer, ByRef values As Double())

    Private Sub AllocateUnits(ByRef groups As Integer, ByRef unitCount As Integer, ByRef proportions As Double(), ByRef allocation As Double())
        AllocateUnits(groups, unitCount, proportions, allocation, AddressOf BalanceCounts)
    End Sub

    ''' <summary>
    ''' Splits unitCount units over the groups 1 to groups in the shares given by proportions:
    ''' each group gets the whole part of its share, the units left over go one at a time to the
    ''' largest remainders, and balance (the calling module's BalanceCounts) then moves a unit into
    ''' any group left empty. Slot 0 of allocation and unitCount receive the allocated total.
    ''' SolverStepsAlternate uses it with its own BalanceCounts.
    ''' </summary>
    Friend Sub AllocateUnits(ByRef groups As Integer, ByRef unitCount As Integer, ByRef proportions As Double(), ByRef allocation As Double(), ByVal balance As CountBalancer)
        Dim shares(groups) As Double
        Dim assigned As Double = 0.0
        For index As Integer = 1 To groups
            shares(index) = unitCount * proportions(index)
            allocation(index) = Math.Floor(shares(index))
            assigned += allocation(index)
        Next index
        For extra As Integer = 1 To CInt(unitCount - assigned)
            Dim best As Integer = 1
            For index As Integer = 2 To groups
                If shares(index) - allocation(index) > shares(best) - allocation(best) Then best = index
            Next index
            allocation(best) += 1.0
        Next extra
        balance(groups, allocation)
        allocation(0) = 0.0
        For index As Integer = 1 To groups
            allocation(0) += allocation(index)
        Next index
        unitCount = CInt(allocation(0))
    End Sub

End Module
