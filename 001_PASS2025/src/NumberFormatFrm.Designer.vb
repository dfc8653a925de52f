<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumberFormatFrm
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

    Friend WithEvents ToolTip As GALVITRO2.ToolTipNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents PresetList As GALVITRO2.ListBoxNC
    Friend WithEvents PresetLabel As GALVITRO2.LabelNC
    Friend WithEvents AutoDecimalsCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents CategoryList As GALVITRO2.ListBoxNC
    Friend WithEvents CategoryLabel As GALVITRO2.LabelNC
    Friend WithEvents CurrencyRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents CodeRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents CategoryPanel As GALVITRO2.PanelNC
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents CurrencyCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents CurrencyLabel As GALVITRO2.LabelNC
    Friend WithEvents NegativeRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents PositiveRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents ThousandsCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents PreviewNumberLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewDecimalLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewCurrencyLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewPercentLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewScientificLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewDateLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewTimeLabel As GALVITRO2.LabelNC
    Friend WithEvents NegativeRedCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ParenthesesCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents SampleLabel As GALVITRO2.LabelNC
    Friend WithEvents SamplePanel As GALVITRO2.PanelNC
    Friend WithEvents SampleFramePanel As GALVITRO2.PanelNC
    Friend WithEvents CustomNumFormatBox As GALVITRO2.TextBoxNC
    Friend WithEvents CustomNumLabel As GALVITRO2.LabelNC
    Friend WithEvents FormatLabel As GALVITRO2.LabelNC
    Friend WithEvents DateFormatLabel As GALVITRO2.LabelNC
    Friend WithEvents DateSampleLabel As GALVITRO2.LabelNC
    Friend WithEvents TimeSampleLabel As GALVITRO2.LabelNC
    Friend WithEvents CustomDateLabel As GALVITRO2.LabelNC
    Friend WithEvents DatePanel As GALVITRO2.PanelNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents BrowseButton As GALVITRO2.ButtonNC
    Friend WithEvents TitleUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SectionLine As GALVITRO2.HeadingLine
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents FormatTabs As GALVITRO2.TabControlNC
    Friend WithEvents NumberTab As System.Windows.Forms.TabPage
    Friend WithEvents DateTab As System.Windows.Forms.TabPage
    Friend WithEvents NumberPanel As GALVITRO2.PanelNC
    Friend WithEvents DecimalPanel As GALVITRO2.PanelNC
    Friend WithEvents CurrencyPanel As GALVITRO2.PanelNC
    Friend WithEvents ScientificPanel As GALVITRO2.PanelNC
    Friend WithEvents ScientificLabel As GALVITRO2.LabelNC
    Friend WithEvents PercentPanel As GALVITRO2.PanelNC
    Friend WithEvents TimePanel As GALVITRO2.PanelNC
    Friend WithEvents DateFormatPanel As GALVITRO2.PanelNC
    Friend WithEvents DateLine As GALVITRO2.HeadingLine
    Friend WithEvents DateHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents TimeHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents PercentHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents ScientificHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents CurrencyHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents NumberHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents CategoryHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents DecimalHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents LongDatePanel As GALVITRO2.PanelNC
    Friend WithEvents TimeFormatPanel As GALVITRO2.PanelNC
    Friend WithEvents LongDateLabel As GALVITRO2.LabelNC
    Friend WithEvents ShortDateLabel As GALVITRO2.LabelNC
    Friend WithEvents ShortDatePanel As GALVITRO2.PanelNC
    Friend WithEvents CustomDateFormatBox As GALVITRO2.TextBoxNC
    Friend WithEvents CustomDateHintLabel As GALVITRO2.LabelNC
    Friend WithEvents DateFormatList As GALVITRO2.ListBoxNC
    Friend WithEvents DateListLabel As GALVITRO2.LabelNC
    Friend WithEvents TimeFormatList As GALVITRO2.ListBoxNC
    Friend WithEvents TimeUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents TimeListPanel As GALVITRO2.PanelNC
    Friend WithEvents TimeListLabel As GALVITRO2.LabelNC
    Friend WithEvents TimeSamplePanel As GALVITRO2.PanelNC
    Friend WithEvents Hour12Radio As GALVITRO2.RadioButtonNC
    Friend WithEvents Hour24Radio As GALVITRO2.RadioButtonNC
    Friend WithEvents DecimalsSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents DecimalsLabel As GALVITRO2.LabelNC
    Friend WithEvents DecimalsHintLabel As GALVITRO2.LabelNC
    Friend WithEvents NegativeLabel As GALVITRO2.LabelNC
    Friend WithEvents NegativeHintLabel As GALVITRO2.LabelNC
    Friend WithEvents ZeroAsDashCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents DateListView As System.Windows.Forms.ListView
    Friend WithEvents TimeListView As System.Windows.Forms.ListView
End Class
