<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TickmarksFrm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewBox As GALVITRO2.PictureBoxNC
    Friend WithEvents ThumbnailBox As GALVITRO2.PictureBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents TitleBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents ShapePanel As GALVITRO2.PanelNC
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents ColorPreviewBox As GALVITRO2.PictureBoxNC
    Friend WithEvents TransparencyPanel As GALVITRO2.PanelNC
    Friend WithEvents FillSplitButton As GALVITRO2.SplitButton
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents FirstRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents SecondRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents OffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetLabel As GALVITRO2.LabelNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents AngleLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents EndRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents StartRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents CenterRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents ButtonsPanel As GALVITRO2.PanelNC
    Friend WithEvents TitleUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents FirstSectionPanel As GALVITRO2.PanelNC
    Friend WithEvents FirstSectionUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SecondSectionPanel As GALVITRO2.PanelNC
    Friend WithEvents SecondSectionUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents ThirdSectionPanel As GALVITRO2.PanelNC
    Friend WithEvents ThirdRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents IconBox As GALVITRO2.PictureBoxNC
    Friend WithEvents FirstBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SecondBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ThirdBorderPanel As GALVITRO2.PanelBlueBorder
End Class
