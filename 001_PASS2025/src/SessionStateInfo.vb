''' <summary>
''' Session switches (GlobalState.SessionState). SkipStatusCheck is fixed False, so the licence
''' status check of every Calculate (PanelFrm.RunProcedure) always runs.
''' </summary>
Friend Class SessionStateInfo
    Public ReadOnly SkipStatusCheck As Boolean = False
End Class
