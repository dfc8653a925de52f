<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OptionsFrm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents PanelBlueBorder1 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelSettings As GALVITRO2.PanelNC
    Friend WithEvents PanelFooter As GALVITRO2.PanelNC
    Friend WithEvents TabControlOptions As GALVITRO2.TabControlNC
    Friend WithEvents TapPageGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TabPageRider As System.Windows.Forms.TabPage
    Friend WithEvents PanelBlueBorder2 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelFooterOptions As GALVITRO2.PanelNC
    Friend WithEvents ContextMenuStripToolTip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveToolTipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnableToolTipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisableToolTipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTipOptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItemSixth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripNotes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddNoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditNoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteNoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveNoteUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveNoteDownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveNotesAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReloadNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBoxToolTips As GALVITRO2.CheckBoxNC
    Friend WithEvents TextBoxToolTip As GALVITRO2.TextBoxNC
    Friend WithEvents CheckBoxShowAllToolTips As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxGeneralOption1 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxGeneralOption2 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxGeneralOption3 As GALVITRO2.CheckBoxNC
    Friend WithEvents LabelNoteDelay As GALVITRO2.LabelNC
    Friend WithEvents LabelNoteDelay2 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNoteDelay As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelToolTipDelay As GALVITRO2.LabelNC
    Friend WithEvents LabelToolTipDelay2 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxToolTipDelay As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelCursorSpeed As GALVITRO2.LabelNC
    Friend WithEvents LabelCursorSpeed2 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxCursorSpeed As GALVITRO2.SpinBoxNC
    Friend WithEvents TabPageTools As System.Windows.Forms.TabPage
    Friend WithEvents LabelFileTypes As GALVITRO2.LabelNC
    Friend WithEvents LabelReportColor As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxReportFont As GALVITRO2.SpinBoxNC
    Friend WithEvents TabPageOther As System.Windows.Forms.TabPage
    Friend WithEvents LabelOther1 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxOther1 As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBoxOther1 As GALVITRO2.ComboBoxNC
    Friend WithEvents SpinBoxOther1 As GALVITRO2.SpinBoxNC
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents _labelTenth As GALVITRO2.LabelNC
    Friend WithEvents PanelNotes2 As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents PanelNotes As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNoteHeight As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNoteHeight As GALVITRO2.LabelNC
    Friend WithEvents PanelHeadingUnderlineTop1 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents PanelHeadingUnderlineTop5 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _headingPanelFourth As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents LabelAppearance As GALVITRO2.LabelNC
    Friend WithEvents _headingPanelFifth As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents PanelHeadingUnderlineTop4 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents PanelHeadingUnderlineTop7 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents PanelHeadingUnderlineTop8 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents PanelHeadingUnderlineTop9 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _checkBoxSeventh As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelHeadingUnderlineTop11 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents PanelHeadingUnderlineTop12 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents CheckBox01 As GALVITRO2.CheckBoxNC
    Friend WithEvents LabelVersion As GALVITRO2.LabelNC
    Friend WithEvents SpinBox03 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBox04 As GALVITRO2.CheckBoxNC
    Friend WithEvents LayoutPanel05 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ButtonEditFont As GALVITRO2.ButtonNC
    Friend WithEvents Label07 As GALVITRO2.LabelNC
    Friend WithEvents LabelReportFontDescrip As GALVITRO2.LabelNC
    Friend WithEvents LabelReportFontSize As GALVITRO2.LabelNC
    Friend WithEvents LabelReportFontColor As GALVITRO2.LabelNC
    Friend WithEvents Label11 As GALVITRO2.LabelNC
    Friend WithEvents Label12 As GALVITRO2.LabelNC
    Friend WithEvents ButtonEditFillColor As GALVITRO2.ButtonNC
    Friend WithEvents Button14 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonEditOtherColor As GALVITRO2.ButtonNC
    Friend WithEvents ButtonEditWarningColors As GALVITRO2.ButtonNC
    Friend WithEvents Button17 As GALVITRO2.ButtonNC
    Friend WithEvents Label18 As GALVITRO2.LabelNC
    Friend WithEvents LabelOtherColor As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxReportFontBold As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox21 As GALVITRO2.CheckBoxNC
    Friend WithEvents Label22 As GALVITRO2.LabelNC
    Friend WithEvents Button23 As GALVITRO2.ButtonNC
    Friend WithEvents Button24 As GALVITRO2.ButtonNC
    Friend WithEvents Label25 As GALVITRO2.LabelNC
    Friend WithEvents TabPageReports As System.Windows.Forms.TabPage
    Friend WithEvents HeadingPanel27 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents CheckBoxReportsIncludeDescription As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitButton29 As GALVITRO2.SplitButton
    Friend WithEvents Label30 As GALVITRO2.LabelNC
    Friend WithEvents PanelHeadingUnderlineTop16 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents SplitButtonReportsSubtitle As GALVITRO2.SplitButton
    Friend WithEvents Label33 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton34 As GALVITRO2.SplitButton
    Friend WithEvents Label35 As GALVITRO2.LabelNC
    Friend WithEvents SplitButtonReportsOther As GALVITRO2.SplitButton
    Friend WithEvents Label37 As GALVITRO2.LabelNC
    Friend WithEvents TabPage38 As System.Windows.Forms.TabPage
    Friend WithEvents HeadingPanel39 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ComboBox40 As GALVITRO2.ComboBoxNC
    Friend WithEvents Label41 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxWarningsFollowTable As GALVITRO2.CheckBoxNC
    Friend WithEvents Button43 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingPanel44 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents LabeChecksAmount As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxWarningChecksAmount As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelReportsIncludeLevel As GALVITRO2.LabelNC
    Friend WithEvents ComboBox48 As GALVITRO2.ComboBoxNC
    Friend WithEvents Label49 As GALVITRO2.LabelNC
    Friend WithEvents SpinBox50 As GALVITRO2.SpinBoxNC
    Friend WithEvents SplitButton51 As GALVITRO2.SplitButton
    Friend WithEvents LabelReportsOption1 As GALVITRO2.LabelNC
    Friend WithEvents ComboBox53 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelReportsOption2 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxReportsOption As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelReportsOption3 As GALVITRO2.LabelNC
    Friend WithEvents PanelHeadingUnderlineTop17 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ComboBoxReportsOption As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelHeadingUnderlineTop10 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents LabelReportsOption4 As GALVITRO2.LabelNC
    Friend WithEvents SplitButtonReportsOption As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxIncludeReports As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxIncludeChecks As GALVITRO2.CheckBoxNC
    Friend WithEvents TabPageInterface As System.Windows.Forms.TabPage
    Friend WithEvents PanelHeadingUnderlineTop15 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ButtonEditScratchpad As GALVITRO2.ButtonNC
    Friend WithEvents PanelHeadingUnderlineTop22 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ButtonEditInterfaceOption As GALVITRO2.ButtonNC
    Friend WithEvents PanelHeadingUnderlineTop23 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents LabelUseScratchpad As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxScratchpadOption As GALVITRO2.ComboBoxNC
    Friend WithEvents LabINI_Text_Before As GALVITRO2.LabelNC
    Friend WithEvents LabINI_Text_After As GALVITRO2.LabelNC
    Friend WithEvents ComboINI_Text_After As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonInterfaceOption1 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonInterfaceOption2 As GALVITRO2.ButtonNC
    Private _flagSetting As Boolean
    Private _intSettingOne As Integer
    Private _intSettingTwo As Integer
    Private _intSettingThree As Integer
    Private _intSettingFour As Integer
    Private _intSettingFive As Integer
    Private _intSettingSix As Integer
    Private _intSettingSeven As Integer
    Private _intSettingEight As Integer
    Private _colorSettingOne As System.Drawing.Color
    Private _colorSettingTwo As System.Drawing.Color
    Private _colorSettingThree As System.Drawing.Color
    Private _colorSettingFour As System.Drawing.Color
    Private _colorSettingFive As System.Drawing.Color
    Private _colorSettingSix As System.Drawing.Color
    Private _intSettingNine As Integer
    Private _textSettingOne As String
    Private _intSettingTen As Integer
    Private _intSettingEleven As Integer
    Private _intSettingTwelve As Integer
    Private _intSettingThirteen As Integer
    Private _intSettingFourteen As Integer
    Private _intSettingFifteen As Integer
    Private _intSettingSixteen As Integer
    Private _doubleSettingOne As Double
    Private _doubleSettingTwo As Double
    Private _intSettingSeventeen As Integer
    Private _intSettingEighteen As Integer
    Private _intSettingNineteen As Integer
    Private _intSettingTwenty As Integer
    Private _intSettingTwentyOne As Integer
    Private _intSettingTwentyTwo As Integer
    Private _textSettingTwo As String
    Private _intSettingTwentyThree As Integer
    Private _intSettingTwentyFour As Integer
    Private _intSettingTwentyFive As Integer
    Private _intSettingTwentySix As Integer
    Private _textSettingThree As String
    Private _textSettingFour As String
    Private _textSettingFive As String
    Private _textSettingSix As String
    Private _intSettingTwentySeven As Integer
    Private _intSettingTwentyEight As Integer
    Private _intSettingTwentyNine As Integer
    Private _intSettingThirty As Integer
    Friend ShowHintsOption As Boolean
    Friend ExtraOption As Boolean
End Class
