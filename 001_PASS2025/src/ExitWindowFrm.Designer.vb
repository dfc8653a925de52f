<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ExitWindowFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ConfirmButton As GALVITRO2.ButtonNC
    Friend WithEvents NoButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents MessageLabel As GALVITRO2.LabelNC
    Friend WithEvents DontAskCheckBox As GALVITRO2.CheckBoxNC
End Class
