Imports System.ComponentModel

''' <summary>
''' A drop-down button under the name the forms use for their colour, line and fill pickers. It
''' is a DropDownButton: the same DDW properties, window, SelectedIndex and events.
''' </summary>
<DefaultEvent("ButtonClicked")>
Public Class SplitButton
    Inherits DropDownButton
End Class
