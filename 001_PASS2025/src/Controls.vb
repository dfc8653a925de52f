''' <summary>
''' Declare handler signatures for popup shown, closed and cancel events, each pairing the sender
''' with its own event-args type.
''' </summary>
Public Delegate Sub PopupShownEventHandler(ByVal sender As Object, ByVal e As PopupShownEventArgs)
Public Delegate Sub PopupClosedEventHandler(ByVal sender As Object, ByVal e As PopupClosedEventArgs)
Public Delegate Sub PopupCancelEventHandler(ByVal sender As Object, ByVal e As PopupCancelEventArgs)
