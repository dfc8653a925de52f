<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class BarsFrm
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

    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents FillSelector As GALVITRO2.SplitButton
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents SolidFillRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents FillHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents BorderPanel As GALVITRO2.PanelNC
    Friend WithEvents BorderHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents GradientRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents GradientPanel As GALVITRO2.PanelNC
    Friend WithEvents GradientHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents GradientSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents GradientLabel As GALVITRO2.LabelNC
    Friend WithEvents BorderWidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents BorderSplitButton As GALVITRO2.SplitButton
    Friend WithEvents BorderLabel As GALVITRO2.LabelNC
    Friend WithEvents BorderColorLabel As GALVITRO2.LabelNC
    Friend WithEvents SolidBorderRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents NoBorderRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents ColorPanel As GALVITRO2.PanelNC
End Class
