<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GettingStartedValidationFrm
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FirstButton As GALVITRO2.ButtonOrange
    Friend WithEvents SecondButton As GALVITRO2.ButtonOrange
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
End Class
