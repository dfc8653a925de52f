''' <summary>
''' Maps eight fixed integer codes to distinct negative constants, with -1 for any other code, and
''' declares a private parameter-key enum.
''' </summary>
Module SampleSizeCalculator2
    ''' <summary>
    ''' Only unlisted codes return -1; each listed code gets its own value, and none of those is -1.
    ''' </summary>
    Friend Function SelectConstant(ByVal code As Integer) As Integer
        Dim key As Integer
        key = code
        Select Case key
            Case 84
                Return -8
            Case 78
                Return -7
            Case 77
                Return -10
            Case 82
                Return -14
            Case 81
                Return -32
            Case 71
                Return -30
            Case 70
                Return -2
            Case 73
                Return -28
            Case Else
                Return -1
        End Select
    End Function
    ''' <summary>
    ''' Ki and Level both hold 13, so the value 13 alone cannot tell those two keys apart.
    ''' </summary>
    Private Enum ParameterKey As Integer
        Zero = 0
        Rho = 1
        Beta = 2
        Alpha = 3
        Power = 4
        C = 5
        K1 = 6
        K2 = 7
        M = 8
        Sd = 9
        Ratio = 10
        N = 11
        Diff = 12
        Ki = 13
        Kk = 14
        Level = 13
        Count = 15
    End Enum
End Module
