''' <summary>
''' Defines two private integer enumerations with the same names and values as BridgeMatrixAdjust's
''' pair, so numbers carry over between the pairs but not between plain and Ext.
''' </summary>
Module BridgeMatrixAltAdjust

    Private Enum BridgeFieldAlt As Integer
        Unset = 0
        Step1 = 1
        Step2 = 2
        Step3 = 3
        F = 4
        Step5 = 5
        Step6 = 6
        Step7 = 7
        M1 = 8
        M2 = 9
        D = 10
        S1 = 11
        S2 = 12
        Step13 = 13
    End Enum

    Private Enum BridgeFieldAltExt As Integer
        Unset = 0
        Step1 = 1
        Step2 = 2
        Step3 = 3
        Step4 = 4
        Step5 = 5
        ''' <summary>
        ''' Here 6 is NA and 4 is Step4, while the plain enum uses Step6 and F.
        ''' </summary>
        NA = 6
        N1 = 7
        Step8 = 8
        Step9 = 9
        M2 = 10
        S1 = 11
        S2 = 12
        Step13 = 13
        M1 = 14
        Step15 = 15
        Step16 = 16
        Step17 = 17
        Step18 = 18
        Step19 = 19
    End Enum

End Module
