' Defines integer codes visible only inside this module, with explicit values that skip 15 and 17
' through 21.
Imports System.Math

Module ColumnItems

#Region "Procedures"
    Private Enum ColumnItem
        Means = 1
        StdDev = 2
        Ratio = 3
        Power = 4
        Alpha = 5
        D0 = 6
        Sigma = 7
        Delta = 8
        Beta = 9
        D1 = 10
        Effect = 11
        M1 = 12
        M2 = 13
        N1 = 14
        Rho = 16
        N = 22
    End Enum

#End Region
End Module
