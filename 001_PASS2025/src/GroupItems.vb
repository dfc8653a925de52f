' Gives module-private integer codes explicit values; Alpha is 11 here, and no member takes 5, 6
' or 9.
Imports System.Math

Module GroupItems

#Region "Procedures"
    Private Enum GroupItem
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
        Alpha = 11
        D1 = 10
        Sigma = 7
        Delta = 8
    End Enum

#End Region
End Module
