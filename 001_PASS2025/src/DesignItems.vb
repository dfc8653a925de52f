' Numbers eight module-private codes from 1 through 8 in order, with no gaps.
Imports System.Math
Module DesignItems

#Region "Procedures"

    Private Enum DesignItem
        Power = 1
        Alpha = 2
        N = 3
        Means = 4
        D = 5
        StdDev = 6
        Ratio = 7
        Beta = 8
    End Enum

#End Region
End Module
