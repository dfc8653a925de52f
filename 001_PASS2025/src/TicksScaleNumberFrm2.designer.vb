<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TicksScaleNumberFrm2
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
    Friend WithEvents TopPanel As GALVITRO2.PanelNC
    Friend WithEvents MiddlePanel As GALVITRO2.PanelNC
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents FirstButton As GALVITRO2.ButtonNC
    Friend WithEvents SecondButton As GALVITRO2.ButtonNC
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents EnableCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ScaleSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents TitleTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents TitleUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents LinearRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents LogRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents CustomRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents RangePanel As GALVITRO2.PanelNC
    Friend WithEvents StepPanel As GALVITRO2.PanelNC
    Friend WithEvents MinLabel As GALVITRO2.LabelNC
    Friend WithEvents MaxLabel As GALVITRO2.LabelNC
    Friend WithEvents MinTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents MaxTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents UnitComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents DecimalSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FormatComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents SectionUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents ShowGridRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents ShowLabelsRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents AutoRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents ManualRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents FooterBlueBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
