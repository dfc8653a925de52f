''' <summary>
''' Names sixteen consecutive integer positions, 0 through 15, in an enum that only this module's
''' code can reference.
''' </summary>
Module SegmentSolverA

    Private Enum SegmentField As Integer
        Lower = 0
        Upper = 1
        Middle = 2
        Scale = 3
        N = 4
        Alpha = 5
        Power = 6
        Shift = 7
        Offset = 8
        Count = 9
        Weight = 10
        Ratio = 11
        Threshold = 12
        BR = 13
        BL = 14
        Limit = 15
    End Enum

End Module
