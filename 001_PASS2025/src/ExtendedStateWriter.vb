''' <summary>
''' Holds only a private enumeration of seven sweep stages valued one through seven, visible nowhere
''' outside this module.
''' </summary>
Module ExtendedStateWriter

    Private Enum SweepStage As Integer
        First = 1
        Second = 2
        Third = 3
        Fourth = 4
        Fifth = 5
        Sixth = 6
        Seventh = 7
    End Enum

End Module
