''' <summary>
''' Flat push button without border in the house orange, with white text.
''' </summary>
Public Class ButtonOrange
    Inherits ButtonNC

    Sub New()
        MyBase.New()
        Me.FlatStyle = FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        Me.BackColor = Color.FromArgb(237, 125, 49)
        Me.ForeColor = Color.White
    End Sub

End Class

''' <summary>
''' Flat push button without border in red, with white text.
''' </summary>
Public Class ButtonRed
    Inherits ButtonNC

    Sub New()
        MyBase.New()
        Me.FlatStyle = FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        Me.BackColor = Color.FromArgb(192, 0, 0)
        Me.ForeColor = Color.White
    End Sub

End Class

''' <summary>
''' Flat push button without border in green, with white text.
''' </summary>
Public Class ButtonGreen
    Inherits ButtonNC

    Sub New()
        MyBase.New()
        Me.FlatStyle = FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        Me.BackColor = Color.FromArgb(0, 150, 70)
        Me.ForeColor = Color.White
    End Sub

End Class
