<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LineDefaultStyleFrm2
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

    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PreviewBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents PreviewBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents WidthLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents PatternLabel As GALVITRO2.LabelNC
    Friend WithEvents OptionsBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents FillSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents StartCapDropDown As GALVITRO2.DropDownButton
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
    Friend WithEvents ArrowsLabel As GALVITRO2.LabelNC
    Friend WithEvents AddEndsLabel As GALVITRO2.LabelNC
    Friend WithEvents AddEndsBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SamplePictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents SampleBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents PreviewPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents PatternDropDown As GALVITRO2.DropDownButton
    Friend WithEvents EndArrowDropDown As GALVITRO2.DropDownButton
    Friend WithEvents BeginArrowDropDown As GALVITRO2.DropDownButton
    Friend WithEvents EndArrowLabel As GALVITRO2.LabelNC
    Friend WithEvents BeginArrowLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents AddToStartLabel As GALVITRO2.LabelNC
    Friend WithEvents AddToStartSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents AddToEndLabel As GALVITRO2.LabelNC
    Friend WithEvents AddToEndSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderlinePanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ArrowsPanel As GALVITRO2.PanelNC
    Friend WithEvents AddEndsPanel As GALVITRO2.PanelNC
    Friend WithEvents SectionLabel As GALVITRO2.LabelNC
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents AddEndsCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ArrowsCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents WidthCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents TransparencyCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents FillCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxLabel As GALVITRO2.LabelNC
    Friend WithEvents WidthPanel As GALVITRO2.PanelNC
    Friend WithEvents TransparencyPanel As GALVITRO2.PanelNC
    Friend WithEvents ArrowsSubPanel As GALVITRO2.PanelNC
    Friend WithEvents FillHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents PatternPanel As GALVITRO2.PanelNC
    Friend WithEvents ColorPanel As GALVITRO2.PanelNC
    Friend WithEvents SpacerPanel As GALVITRO2.PanelNC
    Friend WithEvents ArrowsHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents FillRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents GradientRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents FillOptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents PatternRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioLabel As GALVITRO2.LabelNC
End Class
