''' <summary>
''' Gives eleven named quantities fixed, consecutive integer slot numbers from 0 to 10.
''' </summary>
Module ElementSolver

    ''' <summary>
    ''' Private, so only code inside this module can use these slot numbers.
    ''' </summary>
    Private Enum StateSlot As Integer
        Stress = 0
        Strain = 1
        Modulus = 2
        Curvature = 3
        N = 4
        Alpha = 5
        Power = 6
        Moment = 7
        Tangent = 8
        Residual = 9
        Damage = 10
    End Enum

End Module
