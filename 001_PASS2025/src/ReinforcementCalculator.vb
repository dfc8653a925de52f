' Defines a module-private enum of four ordered steps plus a Count member.
Option Strict On
Option Explicit On

Module ReinforcementCalculator

    Private Enum LoadStep
        First = 0

        Second

        Third

        Fourth

        ''' <summary>
        ''' Count evaluates to 4, the number of steps before it.
        ''' </summary>
        Count
    End Enum

End Module
