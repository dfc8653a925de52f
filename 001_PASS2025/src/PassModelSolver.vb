''' <summary>
''' Names integer positions 0 through 7, usable only inside this module.
''' </summary>
Module PassModelSolver

    Private Enum ParamIndex As Integer
        Test = 0
        Beta = 1
        N = 2
        Alpha = 3
        Gamma = 4
        Delta = 5
        K = 6
        L = 7
    End Enum

End Module
