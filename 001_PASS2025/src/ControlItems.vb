' Defines module-private integer codes whose values do not follow declaration order: Beta is 22
' and N is 11.
Imports System.Math

Module ControlItems
#Region "Procedures"

    Private Enum ControlItem
        Means = 1
        StdDev = 2
        Ratio = 3
        Beta = 22
        M1 = 12
        M2 = 13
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
