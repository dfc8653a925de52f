#Region "APS USING"

Imports GALVITRO

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class PASSFrm
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer
    Friend WithEvents _toolsMenuItemOne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsMenuItemTwo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsSeparatorThree As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuToolsSimulator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _chiSquareMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuToolsORProp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuToolsProbCalculator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _macrosPlayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsSeparatorFour As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuWindowLast3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuWindowLast4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuWindowFavorites As System.Windows.Forms.ToolStripMenuItem


    Friend WithEvents _contextMenuItemOne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextMenuItemTwo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextPanel As GALVITRO2.PanelNC
    Friend WithEvents _contextLabelOne As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelTwo As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelThree As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelFour As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelFive As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelSix As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelSeven As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelEight As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelNine As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelTen As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelEleven As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelTwelve As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelThirteen As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelFourteen As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelFifteen As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelSixteen As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelSeventeen As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelEighteen As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelNineteen As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelTwenty As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelTwentyOne As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelTwentyTwo As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelTwentyThree As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelTwentyFour As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelTwentyFive As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelTwentySix As GALVITRO2.LabelNC
    Friend WithEvents _contextLabelTwentySeven As GALVITRO2.LabelNC
    Friend WithEvents _contextMenuItemThree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contextSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _contextMenuItemFour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents _buttonThree As GALVITRO2.ButtonOrange
    Friend WithEvents _curvedPanelOne As GALVITRO2.PanelCurvedNC
    Friend WithEvents _panelSix As GALVITRO2.PanelNC
    Friend WithEvents _panelSeven As GALVITRO2.PanelNC
    Friend WithEvents _buttonFour As GALVITRO2.ButtonOrange
    Friend WithEvents _panelEight As GALVITRO2.PanelNC
    Friend WithEvents _panelNine As GALVITRO2.PanelNC
    Friend WithEvents _panelTen As GALVITRO2.PanelNC
    Friend WithEvents _panelEleven As GALVITRO2.PanelNC
    Friend WithEvents _menuItemThree As ToolStripMenuItem
    Friend WithEvents _panelTwelve As PanelNC
    Friend WithEvents _panelThirteen As PanelNC
    Friend WithEvents _splitContainer As SplitContainer
    Friend WithEvents _treeView As TreeView
    Friend WithEvents _panelFourteen As PanelNC
    Friend WithEvents _buttonFive As ButtonOrange
    Friend WithEvents _buttonSix As ButtonOrange
    Friend WithEvents _separatorOne As ToolStripSeparator
    Friend WithEvents _menuItemFour As ToolStripMenuItem
    Friend WithEvents _procPanelOne As PanelNC
    Friend WithEvents _procLabelOne As LabelNC
    Friend WithEvents _proceduresMenuItem As ToolStripMenuItem
    Friend WithEvents _procButtonOne As ButtonOrange
    Friend WithEvents _procButtonTwo As ButtonOrange
    Friend WithEvents _procPanelTwo As PanelNC
    Friend WithEvents _procButtonThree As ButtonOrange
    Friend WithEvents _procPanelThree As PanelNC
    Friend WithEvents _procCurvedPanelTwo As PanelCurvedNC
    Friend WithEvents _procButtonNine As ButtonOrange
    Friend WithEvents _procButtonTen As ButtonOrange
    Friend WithEvents _meansTwoPoissonRatioMenuItem As ToolStripMenuItem
    Friend WithEvents _diffMenuItem As ToolStripMenuItem
    Friend WithEvents _windowMenuItemOne As ToolStripMenuItem
    Friend WithEvents _windowSeparatorOne As ToolStripSeparator
    Friend WithEvents _toolsMenuItem As ToolStripMenuItem
    Friend WithEvents _passHomeHelpMenuItem As ToolStripMenuItem
    Friend WithEvents _aboutMenuItem As ToolStripMenuItem
    Friend WithEvents _supportMenuItem As ToolStripMenuItem
    Friend WithEvents _helpSeparatorOne As ToolStripSeparator
    Friend WithEvents _purchaseInfoMenuItem As ToolStripMenuItem
    Friend WithEvents _moreHelpMenuItem As ToolStripMenuItem
    Friend WithEvents _quickStartMenuItem As ToolStripMenuItem
    Friend WithEvents _referencesMenuItem As ToolStripMenuItem
    Friend WithEvents _updatesMenuItem As ToolStripMenuItem
    Friend WithEvents _windowOutputMenuItem As ToolStripMenuItem
    Friend WithEvents _outputSpreadsheetMenuItem As ToolStripMenuItem
    Friend WithEvents _windowSeparatorFour As ToolStripSeparator
    Friend WithEvents _outputSaved3MenuItem As ToolStripMenuItem
    Friend WithEvents _outputSaved5MenuItem As ToolStripMenuItem
    Friend WithEvents _windowSeparatorFive As ToolStripSeparator
    Friend WithEvents _windowMenuItemTwo As ToolStripMenuItem
    Friend WithEvents _windowSeparatorTwo As ToolStripSeparator
    Friend WithEvents _windowSeparatorThree As ToolStripSeparator
    Friend WithEvents _windowMenuItemThree As ToolStripMenuItem
    Friend WithEvents _windowMenuItemFour As ToolStripMenuItem
    Friend WithEvents _toolsPanel As PanelNC
    Friend WithEvents _toolsButtonOne As ButtonOrange
    Friend WithEvents _toolsButtonTwo As ButtonOrange
    Friend WithEvents _toolsTextBox As TextBoxNC
    Friend WithEvents _toolsSeparatorSix As ToolStripSeparator
    Friend WithEvents _toolsSeparatorFive As ToolStripSeparator
    Friend WithEvents _toolsMenuItemFour As ToolStripMenuItem
    Friend WithEvents _toolsMenuItemFive As ToolStripMenuItem
    Friend WithEvents _toolsSeparatorSeven As ToolStripSeparator
    Friend WithEvents _toolsMenuItemSix As ToolStripMenuItem
    Friend WithEvents _toolsMenuItemSeven As ToolStripMenuItem
    Friend WithEvents _toolsMenuItemEight As ToolStripMenuItem
    Friend WithEvents _toolsSeparatorEight As ToolStripSeparator
    Friend WithEvents _toolsMenuItemNine As ToolStripMenuItem
    Friend WithEvents _toolsButtonThree As ButtonOrange
    Friend WithEvents _toolsMenuItemTen As ToolStripMenuItem
    Friend WithEvents _toolsSeparatorTen As ToolStripSeparator
    Friend WithEvents _helpPanel As PanelNC
    Friend WithEvents _helpLabel As LabelNC
    Friend WithEvents _helpPanelTwo As PanelNC
    Friend WithEvents _helpButtonTwo As ButtonOrange
    Friend WithEvents _helpComboBox As ComboBoxNC
    Friend WithEvents _helpMenuItemOne As ToolStripMenuItem
    Friend WithEvents _helpMenuItemTwo As ToolStripMenuItem
    Friend WithEvents _helpSeparatorTwo As ToolStripSeparator
    Friend WithEvents _helpSeparatorThree As ToolStripSeparator
    Friend WithEvents _installValidationToolMenuItem As ToolStripMenuItem
    Friend WithEvents _validationMenuItem As ToolStripMenuItem
    Friend WithEvents _actionPanelTwo As PanelNC
    Friend WithEvents _timer As Timer
    Friend WithEvents _sdEstimatorMenuItem As ToolStripMenuItem
    Friend WithEvents _means2SmMenuItem As ToolStripMenuItem
    Friend WithEvents _toolsSeparatorNine As ToolStripSeparator
    Friend WithEvents _randomizationListsMenuItem As ToolStripMenuItem
    Friend WithEvents _randomizationSeparator As ToolStripSeparator
    Friend WithEvents _appZoomMenuItem As ToolStripMenuItem
    Public MnuWindow() As ToolStripMenuItem

    Friend PageIndex As Integer
    Private _isLoaded As Boolean
    Public ButtonCats() As Integer
    Private SelectedButtonText As String
    Private SelectedButton As GALVITRO2.ButtonOrange
    Private _isDirty As Boolean
    Private _buttonCategories() As ReportModels.LevelSpec
    Private _buttonOptions() As ReportModels.LineSet
    Private _lastOpenedFile As String
    Private _lastSavedFile As String
    Private _isExpanded As Boolean
    Private _isBusy As Boolean
    Private ProcedureNames() As String
    Private _currentFileName As String
    Friend IsInitialized As Boolean
    Private _isModified As Boolean
    Private _statusText As String
    Private _zoomFactor As Single
    Private _selectedIndex As Integer

End Class
