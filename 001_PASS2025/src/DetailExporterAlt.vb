''' <summary>
''' Defines a private enum with the same integer codes as DetailSlot, under Alt-prefixed names where
''' DetailSlot uses Slot; only this module can reference it.
''' </summary>
Module DetailExporterAlt
    Private Enum DetailSlotAlt
        Alt0 = 0
        Alt1 = 1
        Alt2 = 2
        Alt3 = 3
        Alt5 = 5
        N1 = 7
        Alt8 = 8
        Alt9 = 9
        M1 = 10
        M2 = 11
        Alt16 = 16
        SD = 17
        Alt15 = 15
        Alt12 = 12
        Alt13 = 13
        Alt21 = 21
        Alt22 = 22
        Alt23 = 23
        Alt24 = 24
    End Enum
End Module
