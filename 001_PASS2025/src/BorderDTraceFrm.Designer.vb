<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderDTraceFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents ShowBorderCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents TracePanel As GALVITRO2.PanelNC
    Friend WithEvents FirstSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FirstButtonLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondSplitButton As GALVITRO2.SplitButton
    Friend WithEvents SecondButtonLabel As GALVITRO2.LabelNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ShowGridCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents GridSpacingSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetPanel As GALVITRO2.PanelNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents OffsetHeadingRule As GALVITRO2.HeadingUnderline
    Friend WithEvents ScalePanel As GALVITRO2.PanelNC
    Friend WithEvents ScaleSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ScaleLabel As GALVITRO2.LabelNC
    Friend WithEvents ScaleStepSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ScaleStepLabel As GALVITRO2.LabelNC
    Friend WithEvents LayerPanel As GALVITRO2.PanelNC
    Friend WithEvents LayerSplitButton As GALVITRO2.SplitButton
    Friend WithEvents LayerLabel As GALVITRO2.LabelNC
    Friend WithEvents LayerSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents LayerCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents SymbolPanel As GALVITRO2.PanelNC
    Friend WithEvents SymbolSplitButton As GALVITRO2.SplitButton
    Friend WithEvents SymbolCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents SymbolSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents SymbolHeadingRule As GALVITRO2.HeadingUnderline
    Friend WithEvents SymbolLabel As GALVITRO2.LabelNC
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents LineGroupPanel As GALVITRO2.PanelNC
    Friend WithEvents LineGroupDetailPanel As GALVITRO2.PanelNC
    Friend WithEvents LinePanel As GALVITRO2.PanelNC
    Friend WithEvents LineLabel As GALVITRO2.LabelNC
    Friend WithEvents LineHeadingRule As GALVITRO2.HeadingUnderline
    Friend WithEvents FillTypeComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents FillPatternComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents LineStyleComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LineStyleLabel As GALVITRO2.LabelNC
    Friend WithEvents LineVisibleCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LineSmoothCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LineDashedCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LineWidthComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LineWidthLabel As GALVITRO2.LabelNC
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents ContentBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
