''' <summary>
''' The small whole numbers SolverParams and PowerSolver10 use by name. A module's Friend
''' constants are reached without the module name anywhere in the program.
''' </summary>
Partial Module SolverParams

    Friend Const NUM0 As Double = 0.0
    Friend Const NUM1 As Double = 1.0
    Friend Const NUM2 As Double = 2.0

End Module
