''' <summary>
''' Open state of one procedure or tool window (GlobalState.ProcedureStates, which ProcStates,
''' FormStates, Form_Info and ProcedureItems name too): 1 while it is open, 0 when closed, so
''' FormNavigator.OpenPanelForm's cap counts only open windows. The closing code of each window
''' clears it under its own name.
''' </summary>
Friend Structure ProcedureState
    Public Opened As Integer

    Public Property LoadState As Integer
        Get
            Return Opened
        End Get
        Set(ByVal value As Integer)
            Opened = value
        End Set
    End Property

    Public Property IsOpen As Integer
        Get
            Return Opened
        End Get
        Set(ByVal value As Integer)
            Opened = value
        End Set
    End Property

    Public Property State As Integer
        Get
            Return Opened
        End Get
        Set(ByVal value As Integer)
            Opened = value
        End Set
    End Property

    Public Property Status As Integer
        Get
            Return Opened
        End Get
        Set(ByVal value As Integer)
            Opened = value
        End Set
    End Property
End Structure
