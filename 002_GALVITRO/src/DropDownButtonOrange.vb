''' <summary>
''' A DropDownButton in the flat orange look of ButtonOrange. A pick on its custom button gives
''' SelectedIndex -1.
''' </summary>
Public Class DropDownButtonOrange
    Inherits DropDownButton

    Public Sub New()
        MyBase.New()
        Me.FlatStyle = FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        Me.BackColor = Color.FromArgb(237, 125, 49)
        Me.ForeColor = Color.White
    End Sub

End Class

''' <summary>
''' A DropDownButtonOrange placed where a form shows its own popup.
''' </summary>
Public Class DropDownButtonOrangeCustomPopup
    Inherits DropDownButtonOrange
End Class
