''' <summary>
''' Defines one private integer enumeration whose members carry explicit values, leaving gaps such
''' as 4, 6 and 14.
''' </summary>
Module BaDetailAdjust

    Private Enum BaField As Integer
        ''' <summary>
        ''' Zero is Unset, an unassigned variable's value.
        ''' </summary>
        Unset = 0
        Step1 = 1
        Step2 = 2
        Step3 = 3
        Step5 = 5
        N1 = 7
        Step8 = 8
        Step9 = 9
        M1 = 10
        M2 = 11
        Step16 = 16
        SD = 17
        Step15 = 15
        Step12 = 12
        Step13 = 13
        Step21 = 21
        Step22 = 22
        Step23 = 23
        Step24 = 24
    End Enum

End Module
