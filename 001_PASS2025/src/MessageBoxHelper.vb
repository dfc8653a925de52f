''' <summary>
''' Shows a message through the custom MessageBoxFrm dialog and returns the chosen DialogResult,
''' falling back to the standard MessageBox if that path throws. Every shorter overload funnels into
''' ShowDialogMessage, filling omitted arguments from ConstantTable2 entries and passing Nothing as
''' the owner.
''' </summary>
Friend NotInheritable Class MessageBoxHelper

    ''' <summary>
    ''' The dialog is positioned relative to the owner only when an owner is given; otherwise it
    ''' keeps its own start position.
    ''' </summary>
    Friend Shared Function ShowDialogMessage(ByRef owner As Form, ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
        Dim result As DialogResult
        Dim dialog As PASS_2025.MessageBoxFrm
        Try
            dialog = New PASS_2025.MessageBoxFrm()
            dialog.dhl(text, caption, buttons, icon, defaultButton)
            If owner IsNot Nothing Then
                dialog.StartPosition = CType(ConstantTable2.ConstantHashValue(0), FormStartPosition)
                WindowHelpers.PositionFormRelativeTo(ConstantTable2.ConstantHashValue(1), owner, dialog)
            End If
            dialog.dhr()
            ' The result must be read before Dispose, since it comes from the dialog instance.
            result = dialog.DialogResult
            dialog.Dispose()
        Catch ex As Exception
            ' Any exception in creating, positioning or showing the dialog lands here; this
            ' fallback drops the owner and defaultButton.
            result = MessageBox.Show(text, caption, buttons, icon)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' The default button is taken from table entry 0.
    ''' </summary>
    Friend Shared Function ShowOwnedMessage(ByRef owner As Form, ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
        Return ShowDialogMessage(owner, text, caption, buttons, icon, CType(ConstantTable2.ConstantHashValue(0), MessageBoxDefaultButton))
    End Function

    Friend Shared Function ShowMessageWithDefault(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
        Return ShowDialogMessage(Nothing, text, caption, buttons, icon, defaultButton)
    End Function

    Friend Shared Function ShowMessageWithIcon(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
        Return ShowOwnedMessage(Nothing, text, caption, buttons, icon)
    End Function

    Friend Shared Function ShowMessageWithButtons(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons) As DialogResult
        Return ShowOwnedMessage(Nothing, text, caption, buttons, CType(ConstantTable2.ConstantHashValue(92), MessageBoxIcon))
    End Function

    Friend Shared Function ShowMessage(ByVal text As String, ByVal caption As String) As DialogResult
        ' The button set comes from entry 0, the icon from entry 26.
        Return ShowOwnedMessage(Nothing, text, caption, CType(ConstantTable2.ConstantHashValue(0), MessageBoxButtons), CType(ConstantTable2.ConstantHashValue(26), MessageBoxIcon))
    End Function

End Class
