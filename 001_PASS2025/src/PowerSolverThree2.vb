''' <summary>
''' A private, Integer-backed state enum visible only within this module; numbering runs 0 to 21 and
''' leaves out 2, 12 and 16–18.
''' </summary>
Friend Module PowerSolverThree2

  Private Enum PowerStateThree As Integer
    Idle = 0
    Ready = 1
    Running = 3
    Paused = 4
    Stopped = 5
    NA = 6
    N1 = 7
    Waiting = 8
    Failed = 9
    Retry = 10
    Cancelled = 11
    Timeout = 13
    Done = 14
    R1 = 15
    Finalizing = 19
    Closing = 20
    Disposed = 21
  End Enum

End Module
