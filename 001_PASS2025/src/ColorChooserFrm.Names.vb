''' <summary>The colour chooser's accept step, which its apply button and double-clicks call but no piece wrote.</summary>
Partial Public Class ColorChooserFrm

    ''' <summary>
    ''' Accepts the colour shown in FirstSwatch (SaveCustomColor keeps it there): MyColor takes it,
    ''' Cancelled is cleared and the dialog closes, so PickColor and PickColorInto read the pick.
    ''' </summary>
    Private Sub ApplyColor()
        MyColor = FirstSwatch.BackColor
        Cancelled = False
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
