' Assigns each value from 1 through 9 to exactly one module-private code, though not in
' declaration order.
Imports System.Math

Module SpreadItems


#Region "Procedures"

    Private Enum SpreadItem
        Means = 1
        StdDev = 5
        Ratio = 7
        Alpha = 8
        N = 6
        Beta = 4
        D = 2
        Effect = 3
        Power = 9
    End Enum


#End Region
End Module
