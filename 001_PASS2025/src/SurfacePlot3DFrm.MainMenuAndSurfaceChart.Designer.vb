Partial Class SurfacePlot3DFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents InputButton As GALVITRO2.ButtonNC
    Friend WithEvents MainPanel As GALVITRO2.PanelNC
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents PlotWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ComputeButton As GALVITRO2.ButtonNC
    Friend WithEvents TitleLabel2 As GALVITRO2.LabelNC
    Friend WithEvents SurfaceTypeCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents OptionsPanel3 As GALVITRO2.PanelNC

    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC

    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Private WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents FileExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents FileCloseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ViewSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ViewResetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LegendPanel2 As GALVITRO2.PanelNC
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccentButton As GALVITRO2.ButtonOrange

    Friend WithEvents ControlsPanel As GALVITRO2.PanelNC
    Friend WithEvents SectionUnderline2 As GALVITRO2.HeadingUnderline
    Friend WithEvents FirstHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents SecondHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents ThirdHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents FourthHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents StatusPanel As GALVITRO2.PanelNC
    Private WithEvents Menu_Help As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SurfaceChart As Nevron.Chart.WinForm.NChartControl
    Friend WithEvents XRangeLabel As GALVITRO2.LabelNC
    Friend WithEvents YRangeLabel As GALVITRO2.LabelNC
    Friend WithEvents XMinSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents CaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterLabel As GALVITRO2.LabelNC
    Friend WithEvents ZMinSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents ZMaxSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents YMaxSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents AxisLabelOne As GALVITRO2.LabelNC
    Friend WithEvents AxisLabelTwo As GALVITRO2.LabelNC
    Friend WithEvents AxisLabelThree As GALVITRO2.LabelNC
    Friend WithEvents AxisLabelFour As GALVITRO2.LabelNC
    Friend WithEvents AxisLabelFive As GALVITRO2.LabelNC
    Friend WithEvents AxisLabelSix As GALVITRO2.LabelNC
    Friend WithEvents StepSpinOne As GALVITRO2.SpinBoxNC
    Friend WithEvents StepSpinTwo As GALVITRO2.SpinBoxNC
    Friend WithEvents StepSpinThree As GALVITRO2.SpinBoxNC
    Friend WithEvents StepSpinFour As GALVITRO2.SpinBoxNC
    Friend WithEvents StepSpinFive As GALVITRO2.SpinBoxNC
    Friend WithEvents UnitLabel As GALVITRO2.LabelNC
    Friend WithEvents DecimalsSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents HintLabelOne As GALVITRO2.LabelNC
    Friend WithEvents HintLabelTwo As GALVITRO2.LabelNC
    Friend WithEvents HintLabelThree As GALVITRO2.LabelNC
    Friend WithEvents ColorSchemeCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents ApplyButton4 As GALVITRO2.ButtonNC
End Class
