''' <summary>
''' Declares an empty module with no members, so it holds no state and runs nothing.
''' </summary>
Module LogRankPowerPlanner

End Module
