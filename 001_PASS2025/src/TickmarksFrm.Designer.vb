<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TickmarksFrm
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

    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents TickPanel As GALVITRO2.PanelNC
    Friend WithEvents TickPreviewBox As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorPreviewBox As GALVITRO2.PictureBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents HeaderBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents CaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents IconPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents TickFillButton As GALVITRO2.SplitButton
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents FillRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents SolidRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents SpacingSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetLabel As GALVITRO2.LabelNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents EndRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents CenterRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents StartRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents ModeOptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents TopUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SectionPanelA As GALVITRO2.PanelNC
    Friend WithEvents BottomUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SectionPanelB As GALVITRO2.PanelNC
    Friend WithEvents SideUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SectionPanelC As GALVITRO2.PanelNC
    Friend WithEvents NoneRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents PreviewPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents BorderPanelA As GALVITRO2.PanelBlueBorder
    Friend WithEvents BorderPanelB As GALVITRO2.PanelBlueBorder
    Friend WithEvents BorderPanelC As GALVITRO2.PanelBlueBorder

End Class
