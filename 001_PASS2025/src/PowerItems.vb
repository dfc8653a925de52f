''' <summary>
''' Numbers module-private codes 0 through 9, with None at 0, the default of any unset enum
''' variable.
''' </summary>
Module PowerItems
#Region "Procedures"
    Private Enum PowerItem
        None = 0
        Power = 1
        Alpha = 2
        N = 3
        Means = 4
        StdDev = 5
        D = 6
        Ratio = 7
        Beta = 8
        Label = 9
    End Enum

#End Region

End Module
