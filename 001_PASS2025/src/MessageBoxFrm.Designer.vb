<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MessageBoxFrm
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

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BodyPanel As GALVITRO2.PanelNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents IconPicture As GALVITRO2.PictureBoxNC
    Friend WithEvents RichTextBox_Notes As RichTextBox
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents YesButton As GALVITRO2.ButtonNC
End Class
