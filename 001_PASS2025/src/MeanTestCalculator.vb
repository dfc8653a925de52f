''' <summary>
''' Declares a private enum that gives named mean-test parameters integer keys, each of 0 through 18
''' used once and not in declaration order.
''' </summary>
Module MeanTestCalculator
    Private Enum MeanParameterKey As Integer
        Zero = 0
        Rho = 1
        Beta = 2
        Alpha = 3
        Power = 4
        Sigma = 5
        Delta = 9
        M1 = 6
        M2 = 10
        Cov = 7
        Kk = 8
        N2 = 11
        Sd = 12
        Ki = 13
        N1 = 14
        Ratio = 15
        N = 16
        K = 17
        Mm = 18
    End Enum
End Module
