<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextLayoutFrm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderTop As GALVITRO2.PanelBlueBorder
    Friend WithEvents BlueBorderBottom As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents HeaderLabel As GALVITRO2.LabelNC
    Friend WithEvents HeaderSubPanel As GALVITRO2.PanelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents ShiftVerticalSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents ShiftHorizontalSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents ShiftPanel As GALVITRO2.PanelNC
    Friend WithEvents ShiftVerticalPanel As GALVITRO2.PanelNC
    Friend WithEvents ShiftHorizontalPanel As GALVITRO2.PanelNC
    Friend WithEvents RotationPanel As GALVITRO2.PanelNC
    Friend WithEvents MarginAboveLabel As GALVITRO2.PanelNC
    Friend WithEvents MarginAboveSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents MarginBelowPanel As GALVITRO2.PanelNC
    Friend WithEvents ShiftHeadingLine As GALVITRO2.HeadingUnderline
    Friend WithEvents MarginHeadingLine As GALVITRO2.HeadingUnderline
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents HortAlignCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents HortAlignPanel As GALVITRO2.PanelNC
    Friend WithEvents HortAlignLabel As GALVITRO2.LabelNC
    Friend WithEvents HortAlignHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents LocationHPanel As GALVITRO2.PanelNC
    Friend WithEvents LocationVPanel As GALVITRO2.PanelNC
    Friend WithEvents RotationSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents RotationSpinPanel As GALVITRO2.PanelNC
    Friend WithEvents RotationLabel As GALVITRO2.LabelNC
    Friend WithEvents RotationHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents MarginPanel As GALVITRO2.PanelNC
    Friend WithEvents MarginAbovePanel As GALVITRO2.PanelNC
    Friend WithEvents RotationCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents RotationComboPanel As GALVITRO2.PanelNC
    Friend WithEvents RotationComboLabel As GALVITRO2.LabelNC
    Friend WithEvents RotationComboHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents MarginBelowPanelB As GALVITRO2.PanelNC
    Friend WithEvents LocationPanel As GALVITRO2.PanelNC
    Friend WithEvents LocationSubPanel As GALVITRO2.PanelNC
    Friend WithEvents LocationHLabel As GALVITRO2.LabelNC
    Friend WithEvents LocationVLabel As GALVITRO2.LabelNC
    Friend WithEvents LocationHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents LocationHText As GALVITRO2.TextBoxNC
    Friend WithEvents LocationVText As GALVITRO2.TextBoxNC
    Friend WithEvents LocationTextLabel As GALVITRO2.LabelNC
    Friend WithEvents MarginBelowSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents MarginBelowLabel As GALVITRO2.LabelNC
End Class
