' Defines a module-private enum of four ordered phases plus a Count member.
Option Strict On
Option Explicit On

Module SectionUpdater

    Private Enum UpdatePhase
        First = 0

        Second

        Third

        Fourth

        ''' <summary>
        ''' Count evaluates to 4, the number of phases before it.
        ''' </summary>
        Count
    End Enum

End Module
