<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutFrm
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
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents LogoPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents ContactButton As GALVITRO2.ButtonNC
    Friend WithEvents CheckUpdateButton As GALVITRO2.ButtonNC
    Friend WithEvents WebsiteButton As GALVITRO2.ButtonNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents VersionLabel As GALVITRO2.LabelNC
    Friend WithEvents ChangelogButton As GALVITRO2.ButtonNC
    Friend WithEvents ManualButton As GALVITRO2.ButtonNC
    Friend WithEvents UpdateButton As GALVITRO2.ButtonNC
    Friend WithEvents AuthorLabel As GALVITRO2.LabelNC
    Friend WithEvents CopyrightLabel As GALVITRO2.LabelNC
    Friend WithEvents DescriptionTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ProductLabel As GALVITRO2.LabelNC
    Friend WithEvents CompanyLabel As GALVITRO2.LabelNC
    Friend WithEvents SerialLabel As GALVITRO2.LabelNC
    Friend WithEvents PurchaseButton As GALVITRO2.ButtonNC
    Friend WithEvents NoteLabel As GALVITRO2.LabelNC
    Friend WithEvents LicenseLabel As GALVITRO2.LabelNC
    Friend WithEvents ContactLabel As GALVITRO2.LabelNC
    Friend WithEvents WebLabel As GALVITRO2.LabelNC
    Friend WithEvents DateLabel As GALVITRO2.LabelNC
    Friend WithEvents IconPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents ButtonsPanel As System.Windows.Forms.Panel
End Class
