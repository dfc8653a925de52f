' Gives module-private codes the same values as ControlItem member for member, plus N1 as 14 and
' N2 as 15.
Imports System.Math

Module TestItems
#Region "Procedures"

    Private Enum TestItem
        Means = 1
        StdDev = 2
        Ratio = 3
        Beta = 22
        M1 = 12
        M2 = 13
        N1 = 14
        N2 = 15
        Rho = 16
        Power = 4
        Alpha = 5
        N = 11
        D0 = 6
        D1 = 10
        Sigma = 7
        Delta = 8
    End Enum

#End Region
End Module
