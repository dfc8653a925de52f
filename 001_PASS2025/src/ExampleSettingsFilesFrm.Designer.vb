<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExampleSettingsFilesFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

  Private components As System.ComponentModel.IContainer
  Friend WithEvents PanelFormBack As GALVITRO2.PanelFormBack
  Friend WithEvents PanelBlueBorder As GALVITRO2.PanelBlueBorder
  Friend WithEvents PanelNC As GALVITRO2.PanelNC
  Friend WithEvents LabelNC As GALVITRO2.LabelNC
  Friend WithEvents ContentPanel As System.Windows.Forms.Panel
  Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
  Friend WithEvents OkButton As GALVITRO2.ButtonNC
  Friend WithEvents ItemList As GALVITRO2.ListBoxNC
End Class
