''' <summary>
''' Holds only a private enumeration of named integer phase codes, usable solely inside this module.
''' </summary>
Module DetailSolver2

#Region "Declarations"

    ''' <summary>
    ''' Values are explicit and skip some integers (2, 12, 15 to 18), so they cannot serve as
    ''' contiguous indices.
    ''' </summary>
    Private Enum PhaseCode As Integer
        Idle = 0
        Started = 1
        Sampled = 3
        Scaled = 4
        Clamped = 5
        NotApplicable = 6
        FirstPass = 7
        Reset = 8
        Retry = 9
        Converged = 10
        Diverged = 11
        Stalled = 13
        Aborted = 14
        TimedOut = 19
        Cancelled = 20
        Completed = 21
    End Enum

#End Region

End Module
