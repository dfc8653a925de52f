''' <summary>
''' Defines a private enum with the same code values as DetailSlot and DetailSlotAlt, using
''' Legacy-prefixed names; being private, it is visible only inside this module.
''' </summary>
Module DetailExporterLegacy
    Private Enum DetailSlotLegacy
        Legacy0 = 0
        Legacy1 = 1
        Legacy2 = 2
        Legacy3 = 3
        Legacy5 = 5
        N1 = 7
        Legacy8 = 8
        Legacy9 = 9
        M1 = 10
        M2 = 11
        Legacy16 = 16
        SD = 17
        Legacy15 = 15
        Legacy12 = 12
        Legacy13 = 13
        Legacy21 = 21
        Legacy22 = 22
        Legacy23 = 23
        Legacy24 = 24
    End Enum
End Module
