Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class RegistrationFrm
    Inherits Form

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

    Friend WithEvents FormBackPanel As PanelFormBack
    Friend WithEvents BlueBorderPanel As PanelBlueBorder
    Friend WithEvents HeaderPanel As PanelNC
    Friend WithEvents ContentPanel As Panel
    Friend WithEvents ActionButton As ButtonNC
    Friend WithEvents FooterPanel As PanelNC
    Friend WithEvents LicenseKeyBox2 As TextBoxNC
    Friend WithEvents TitleLabel As LabelNC
    Friend WithEvents SubtitleLabel As LabelNC
    Friend WithEvents MessageLabel As LabelNC
    Friend WithEvents LogoPictureBox As PictureBoxNC
    Friend WithEvents AccentBorderPanel As PanelBlueBorder
    Friend WithEvents TermsTextBox As RichTextBox
    Friend WithEvents NoteLabel As LabelNC
    Friend WithEvents SupportLinkLabel As LinkLabel
    Friend WithEvents StatusLabel As LabelNC
    Friend WithEvents DetailLabel As LabelNC
    Friend WithEvents HintLabel As LabelNC
    Friend WithEvents CaptionLabel2 As LabelNC
    Friend WithEvents CancelButton As ButtonNC
    Friend WithEvents ActivateButton As ButtonNC
    Friend WithEvents SecondaryButton2 As ButtonNC
    Friend WithEvents ExtraButton2 As ButtonNC
    Friend WithEvents InfoLabel2 As LabelNC
End Class
