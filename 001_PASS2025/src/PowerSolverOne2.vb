''' <summary>
''' Declares a state enum backed by Integer and private to this module; values span 0–21, with 2, 12
''' and 16–18 unassigned.
''' </summary>
Friend Module PowerSolverOne2

  Private Enum PowerStateOne As Integer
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
