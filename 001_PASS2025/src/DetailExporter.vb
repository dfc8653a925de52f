''' <summary>
''' Holds one private enum of named integer codes from 0 to 24, with 4, 6, 14 and 18–20 unused and
''' members not in numeric order.
''' </summary>
Module DetailExporter
    Private Enum DetailSlot
        Slot0 = 0
        Slot1 = 1
        Slot2 = 2
        Slot3 = 3
        Slot5 = 5
        N1 = 7
        Slot8 = 8
        Slot9 = 9
        M1 = 10
        M2 = 11
        Slot16 = 16
        SD = 17
        Slot15 = 15
        Slot12 = 12
        Slot13 = 13
        Slot21 = 21
        Slot22 = 22
        Slot23 = 23
        Slot24 = 24
    End Enum
End Module
