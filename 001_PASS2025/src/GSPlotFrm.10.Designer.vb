Partial Class GSPlotFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrimaryButton2 As GALVITRO2.ButtonNC
    Friend WithEvents TitleLabel4 As GALVITRO2.LabelNC
    Friend WithEvents PlotTypeCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents OptionsPanel4 As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents ContentPanel2 As GALVITRO2.PanelNC
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Private WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents SaveMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents PrintMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents PrintSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents CloseMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FooterPanel4 As GALVITRO2.PanelNC
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunButton2 As GALVITRO2.ButtonOrange
    Friend WithEvents HeadingLineOne As GALVITRO2.HeadingLine
    Friend WithEvents HeadingLineTwo As GALVITRO2.HeadingLine
    Friend WithEvents HeadingLineThree As GALVITRO2.HeadingLine
    Friend WithEvents HeadingLineFour As GALVITRO2.HeadingLine
    Friend WithEvents HeadingLineFive As GALVITRO2.HeadingLine
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents ResetButton2 As GALVITRO2.ButtonNC
    Friend WithEvents BrowseButton As GALVITRO2.ButtonNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ButtonsPanel2 As GALVITRO2.PanelNC
    Friend Shadows WithEvents HelpButton As GALVITRO2.ButtonNC

    Private WithEvents Menu_Help As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LegendCheckBox2 As GALVITRO2.CheckBoxNC
    Private WithEvents FrameShape As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents ShapeHost As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ZoomInButton As GALVITRO2.ButtonNC
    Friend WithEvents ZoomOutButton As GALVITRO2.ButtonNC
    Friend WithEvents AxisPanel As GALVITRO2.PanelNC
    Friend WithEvents MinValueSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents MinValueLabel As GALVITRO2.LabelNC
    Friend WithEvents GridCheckBox2 As GALVITRO2.CheckBoxNC
    Friend WithEvents XAxisLabel3 As GALVITRO2.LabelNC
    Friend WithEvents YAxisLabel2 As GALVITRO2.LabelNC
    Friend WithEvents MaxValueSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents SeriesPanel As GALVITRO2.PanelNC
    Friend WithEvents LegendPanel As GALVITRO2.PanelNC
    Friend WithEvents SeriesLabel2 As GALVITRO2.LabelNC
    Friend WithEvents ScaleLabel2 As GALVITRO2.LabelNC
    Friend WithEvents ExportSplitButton2 As GALVITRO2.SplitButton
    Friend WithEvents PreviewButton As GALVITRO2.ButtonNC
    Friend WithEvents PrintSplitButton2 As GALVITRO2.SplitButton
    Friend WithEvents TitleCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents UnitsLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorSplitButton As GALVITRO2.SplitButton
    Friend WithEvents ColorSchemeCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents UnderlineHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents SmoothCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LabelsCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LineSplitButton As GALVITRO2.SplitButton
    Friend WithEvents MarkersCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents BarSplitButton As GALVITRO2.SplitButton
    Friend WithEvents BorderCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents PreviewPanel2 As GALVITRO2.PanelNC
    Friend WithEvents SettingsPanel2 As GALVITRO2.PanelNC
    Friend WithEvents DataPanel As GALVITRO2.PanelNC
    Friend WithEvents StatusPanel2 As GALVITRO2.PanelNC
    Friend WithEvents AutoScaleCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents DecimalsSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents DecimalsLabel2 As GALVITRO2.LabelNC
    Friend WithEvents ThemeSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FooterStripPanel As GALVITRO2.PanelNC
End Class
