<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MacroFrm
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
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend Shadows WithEvents HelpButton As GALVITRO2.ButtonOrange
    Friend WithEvents SaveButton As GALVITRO2.ButtonNC
    Friend WithEvents InsertButton As GALVITRO2.ButtonNC
    Friend WithEvents DeleteButton As GALVITRO2.ButtonNC
    Friend WithEvents RunButton As GALVITRO2.ButtonNC
    Friend WithEvents ListBlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ListPanel As GALVITRO2.PanelNC
    Friend WithEvents ListHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ClearButton As GALVITRO2.ButtonNC
    Friend WithEvents TitleUnderlinePanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ToolbarPanel As GALVITRO2.PanelNC
    Friend WithEvents StatusPanel As GALVITRO2.PanelNC
    Friend WithEvents PageListBox As GALVITRO2.ListBoxNC
    Friend WithEvents NameTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents DescriptionLabel As GALVITRO2.LabelNC
    Friend WithEvents CountLabel As GALVITRO2.LabelNC
    Friend WithEvents SearchTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents HintLabel As GALVITRO2.LabelNC
    Friend WithEvents OpenButton As GALVITRO2.ButtonNC
    Friend WithEvents ExportButton As GALVITRO2.ButtonNC
    Friend WithEvents HelpToolTip As GALVITRO2.ToolTipNC
End Class
