<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TicksHistoFrm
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

    Friend WithEvents FormBackPanel2 As GALVITRO2.PanelFormBack
    Friend WithEvents ContentSplitter2 As System.Windows.Forms.SplitContainer
    Friend WithEvents AccentBorderPanel2 As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel2 As GALVITRO2.PanelNC
    Friend WithEvents SummaryPanel2 As GALVITRO2.PanelNC
    Friend WithEvents DetailPanel2 As GALVITRO2.PanelNC
    Friend WithEvents IncludeCheckBox2 As GALVITRO2.CheckBoxNC
    Friend WithEvents TickCountSpinBox2 As GALVITRO2.SpinBoxNC
    Friend WithEvents TitleTextBox2 As GALVITRO2.TextBoxNC
    Friend WithEvents SectionUnderline2 As GALVITRO2.HeadingUnderline
    Friend WithEvents ModeRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents ScaleRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents RangeRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents OptionsPanel2 As GALVITRO2.PanelNC
    Friend WithEvents ButtonsPanel2 As GALVITRO2.PanelNC
    Friend WithEvents MinLabel2 As GALVITRO2.LabelNC
    Friend WithEvents MaxLabel2 As GALVITRO2.LabelNC
    Friend WithEvents MinTextBox2 As GALVITRO2.TextBoxNC
    Friend WithEvents MaxTextBox2 As GALVITRO2.TextBoxNC
    Friend WithEvents UnitComboBox2 As GALVITRO2.ComboBoxNC
    Friend WithEvents BinSpinBox2 As GALVITRO2.SpinBoxNC
    Friend WithEvents ColorComboBox2 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelTextBox2 As GALVITRO2.TextBoxNC
    Friend WithEvents SecondUnderline2 As GALVITRO2.HeadingUnderline
    Friend WithEvents LinearRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents LogRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents AutoRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents ManualRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents AccentFramePanel2 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PreviewPanel2 As GALVITRO2.PanelNC
    Friend WithEvents ApplyButton2 As GALVITRO2.ButtonNC
    Friend WithEvents ResetButton2 As GALVITRO2.ButtonNC
    Friend WithEvents ShowRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents LegendPanel2 As GALVITRO2.PanelNC
    Friend WithEvents StepSpinBox2 As GALVITRO2.SpinBoxNC
    Friend WithEvents FirstRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents SecondRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents StepLabel2 As GALVITRO2.LabelNC
    Friend WithEvents FooterPanel2 As GALVITRO2.PanelNC
    Friend WithEvents OffsetSpinBox2 As GALVITRO2.SpinBoxNC
    Friend WithEvents HistogramRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents CurveRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents OffsetLabel2 As GALVITRO2.LabelNC
    Friend WithEvents CumulativeRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents NotesPanel2 As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
