<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderDotFrm2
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

    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents TopPanel As GALVITRO2.PanelNC
    Friend WithEvents MiddlePanel As GALVITRO2.PanelNC
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents StepSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents DescriptionLabel As GALVITRO2.LabelNC
    Friend WithEvents ValueLabel As GALVITRO2.LabelNC
    Friend WithEvents UnitLabel As GALVITRO2.LabelNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents HeadingLine As GALVITRO2.HeadingUnderline
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents LineWidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents GapSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents SpacingPanel As GALVITRO2.PanelNC
    Friend WithEvents ColorSplitButton As GALVITRO2.SplitButton
    Friend WithEvents ColorLabel As GALVITRO2.LabelNC
    Friend WithEvents DotSizeSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FillCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents PatternSplitButton As GALVITRO2.SplitButton
    Friend WithEvents ShowGridCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents OffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetLabel As GALVITRO2.LabelNC
    Friend WithEvents AngleSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents ScaleSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ScaleLabel As GALVITRO2.LabelNC
    Friend WithEvents ScaleComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents StyleLabel As GALVITRO2.LabelNC
    Friend WithEvents StyleSplitButton As GALVITRO2.SplitButton
    Friend WithEvents StylePanel As GALVITRO2.PanelNC
    Friend WithEvents StyleHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents LegendLabel As GALVITRO2.LabelNC
    Friend WithEvents LegendComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LegendTitleLabel As GALVITRO2.LabelNC
    Friend WithEvents LegendPositionComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LegendPositionLabel As GALVITRO2.LabelNC
    Friend WithEvents LegendCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents MainSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents NotesBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents NotesHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents NotesPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
End Class
