Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Imports TXTextControl

Imports GALVITRO2

Imports GrapeCity.Spreadsheet

Partial Public Class PASSFrm
    Inherits System.Windows.Forms.Form

    Public WithEvents Menu_Tools As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_PASSHomeHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_About As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_Support As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_LicenseKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Help_Separator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Menu_Help_PurchaseInfo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_MoreHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_MoreHelp_QuickStart As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_MoreHelp_References As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_Updates As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_Citation As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Window_Output As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Window_OutputGallery As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Window_OutputSpreadsheet As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Window_Separator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Menu_Window_OutputSaved1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Window_OutputSaved2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Window_OutputSaved3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Window_OutputSaved4 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Window_OutputSaved5 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Window_PASSHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Window_Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu_Window_Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Window_Separator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu_Window_Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu_Window_Arrange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Window_CloseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolPanel2 As GALVITRO2.PanelNC
    Friend WithEvents ActionButton As GALVITRO2.ButtonOrange
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonOrange
    Friend WithEvents InputTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ToolbarSeparator As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Menu_Tools_KappaEst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Tools_Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu_Tools_Settings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Tools_Run As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Tools_Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu_Tools_Reset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Tools_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Tools_Import As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Tools_Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu_Tools_Preferences As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OkButton As GALVITRO2.ButtonOrange
    Friend WithEvents Menu_Tools_Update As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Tools_Separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FooterPanel2 As GALVITRO2.PanelNC
    Friend WithEvents StatusLabel As GALVITRO2.LabelNC
    Friend WithEvents StatusPanel2 As GALVITRO2.PanelNC
    Friend WithEvents HelpButton2 As GALVITRO2.ButtonOrange
    Friend WithEvents ModeComboBox As GALVITRO2.ComboBoxNC
    Public WithEvents Menu_Help_DemoVideo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_FeaturesVideo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Alpha_Settings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Alpha_PurchaseInfo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Alpha As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Alpha_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Alpha_Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu_Alpha_Separator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Menu_Tools_InstallValidationTool As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Tools_ProcValidationTool As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Tools_Validation As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_ProcValidationTool As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Help_InstallValidationTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsButton As GALVITRO2.ButtonOrange
    Friend WithEvents FirstSlotButton As GALVITRO2.ButtonOrange
    Friend WithEvents SecondSlotButton As GALVITRO2.ButtonOrange
    Friend WithEvents ThirdSlotButton As GALVITRO2.ButtonOrange
    Friend WithEvents ExpandButton As GALVITRO2.ButtonOrange
    Friend WithEvents CollapseButton As GALVITRO2.ButtonOrange
    Friend WithEvents ReloadButton As GALVITRO2.ButtonOrange
    Friend WithEvents ClearSelectionButton As GALVITRO2.ButtonOrange
    Friend WithEvents StatusButton As GALVITRO2.ButtonOrange
    Friend WithEvents AlternateStatusButton As GALVITRO2.ButtonOrange
End Class
