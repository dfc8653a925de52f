' A Windows Forms form class that here declares only fields, with no methods. Inside the designer
' region it declares named menu items, separators, panels, buttons and inputs as WithEvents
' fields, drawn mostly from GALVITRO2 control types and System.Windows.Forms ToolStrip types.
' After the region come unsized arrays of the same control types, plus counters, flags, strings
' and a few object references that hold per-instance state. Every one of these fields starts at
' its language default, which is 0, False or Nothing, until other code assigns it. The
' DesignerGenerated attribute is the Visual Basic compiler-services marker for designer-maintained
' forms.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class PanelFrm
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls through Handles clauses. When a new
    ''' instance is assigned to one of these fields, the handlers detach from the old control and
    ''' attach to the new one, so swapping a control in code keeps its handlers working.
    ''' </summary>
    Friend WithEvents MenuItemNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemFileOther As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The field type limits what can be stored here to a GALVITRO2.PanelNC or a type derived from
    ''' it, and the same holds for each GALVITRO2-typed field in this region.
    ''' </summary>
    Friend WithEvents PanelToolbar As GALVITRO2.PanelNC
    Friend WithEvents ButtonToolbarOne As GALVITRO2.ButtonOrange
    Friend WithEvents SeparatorEdit1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeparatorEdit2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonToolbarTwo As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonToolbarThree As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonToolbarFour As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonToolbarFive As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonToolbarSix As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonToolbarSeven As GALVITRO2.ButtonOrange
    Friend WithEvents MenuItemView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemToolsSimulator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemToolsSpreadsheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorTools1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemToolsChiSquare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemToolsOrProp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemToolsSdEstimator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemToolsSurvivalConversion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorTools2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemToolsProbCalculator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonToolsOne As GALVITRO2.ButtonOrange
    Friend WithEvents LabelStatus1 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxInput As GALVITRO2.ComboBoxNC
    Friend WithEvents ButtonInput1 As GALVITRO2.ButtonNC
    Friend WithEvents ListBoxInput As GALVITRO2.ListBoxNC
    Friend WithEvents CheckBoxInput As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelCurvedInput As GALVITRO2.PanelCurvedNC
    Friend WithEvents LabelInput2 As GALVITRO2.LabelNC
    ''' <summary>
    ''' This field and StatusStripMain use standard System.Windows.Forms types, while most
    ''' neighbouring controls use GALVITRO2 types.
    ''' </summary>
    Friend WithEvents RichTextBoxNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents PanelCurvedNotes As GALVITRO2.PanelCurvedNC
    Friend WithEvents PanelNotesHost As GALVITRO2.PanelNC
    Friend WithEvents PanelHeader2 As GALVITRO2.PanelNC
    Friend WithEvents PanelHeader3 As GALVITRO2.PanelNC
    Friend WithEvents PanelCurved1 As GALVITRO2.PanelCurvedNC
    Friend WithEvents PanelCurved2 As GALVITRO2.PanelCurvedNC
    Friend WithEvents PanelRun As GALVITRO2.PanelNC
    Friend WithEvents ButtonGreen1 As GALVITRO2.ButtonGreen
    Friend WithEvents ButtonRed1 As GALVITRO2.ButtonRed
    Friend WithEvents MenuItemOther1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemOther2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelCurrent1 As GALVITRO2.PanelNC
    Friend WithEvents PanelCurvedCurrent As GALVITRO2.PanelCurvedNC
    Friend WithEvents LabelCurrent1 As GALVITRO2.LabelNC
    Friend WithEvents LabelCurrent2 As GALVITRO2.LabelNC
    Friend WithEvents StatusStripMain As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuItemWindow1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMacrosHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelStatus2 As GALVITRO2.LabelNC
    Friend WithEvents MenuItemHelp1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemHelp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemHelpSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemHelpLicenseKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemGuideStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemGuideForward As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemGuideBackward As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemHelpLoadExample As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorHelp1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemHelpMore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemHelpProcWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemQuickStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemReferences As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorHelp2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemCitation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorHelp3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemPurchaseInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemWindow2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemPassHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorWindow1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemWindowOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorWindow3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemExtra1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorExtra1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemExtra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorExtra As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RadioButtonExtra1 As GALVITRO2.RadioButtonNC
    Friend WithEvents PanelExtra1 As GALVITRO2.PanelNC
    Friend WithEvents LabelExtra1 As GALVITRO2.LabelNC
    Friend WithEvents PanelExtra2 As GALVITRO2.PanelNC
    Friend WithEvents ButtonExtra1 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonExtra2 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonExtra3 As GALVITRO2.ButtonOrange
    Friend WithEvents PanelCurvedExtra1 As GALVITRO2.PanelCurvedNC
    Friend WithEvents ButtonExtra4 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonExtra5 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonExtra6 As GALVITRO2.ButtonOrange
    Friend WithEvents SeparatorExtra2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemExtra2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonExtra7 As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' SplitContainerExtra has its own GALVITRO2 type, separate from the PanelNC type used for the
    ''' plain panels around it.
    ''' </summary>
    Friend WithEvents SplitContainerExtra As GALVITRO2.SplitContainerNC
    Friend WithEvents PanelExtra3 As GALVITRO2.PanelNC
    Friend WithEvents PanelCurvedExtra2 As GALVITRO2.PanelCurvedNC
    Friend WithEvents ButtonNCExtra As GALVITRO2.ButtonNC
    Friend WithEvents ButtonExtra8 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonOrangeI As GALVITRO2.ButtonOrange
    Friend WithEvents PanelExtra4 As GALVITRO2.PanelNC
    Friend WithEvents ButtonExtra9 As GALVITRO2.ButtonOrange
    Friend WithEvents PanelSecondary3 As GALVITRO2.PanelNC
    Friend WithEvents PanelSecondary4 As GALVITRO2.PanelNC
    Friend WithEvents LabelSecondary1 As GALVITRO2.LabelNC
    Friend WithEvents PanelSecondary5 As GALVITRO2.PanelNC
    Friend WithEvents LabelSecondary2 As GALVITRO2.LabelNC
    Friend WithEvents PanelSecondary6 As GALVITRO2.PanelNC
    Friend WithEvents PanelSecondary7 As GALVITRO2.PanelNC
    Friend WithEvents PanelCurvedSecondary As GALVITRO2.PanelCurvedNC
    Friend WithEvents LabelSecondary3 As GALVITRO2.LabelNC
    Friend WithEvents ButtonSecondary1 As GALVITRO2.ButtonOrange
    Friend WithEvents PanelSecondary8 As GALVITRO2.PanelNC
    Friend WithEvents LabelSecondary4 As GALVITRO2.LabelNC
    Friend WithEvents ButtonSecondary2 As GALVITRO2.ButtonOrange
    Friend WithEvents ButtonSecondary3 As GALVITRO2.ButtonOrange
    Friend WithEvents SeparatorMisc1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemMisc2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorMisc2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemMisc4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorMisc3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemMisc7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorMisc4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemMisc10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonMisc1 As GALVITRO2.ButtonOrange
    Friend WithEvents MenuItemMisc14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonMisc2 As GALVITRO2.ButtonOrange
    Friend WithEvents SeparatorMisc5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemMisc15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorMisc6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeparatorMisc7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeparatorMisc8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeparatorMisc9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeparatorMisc10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeparatorMisc11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeparatorMisc12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PanelMisc1 As GALVITRO2.PanelNC
    Friend WithEvents PanelMisc2 As GALVITRO2.PanelNC
    ''' <summary>
    ''' DropDownButtonMisc has a type distinct from the ButtonOrange buttons, so it cannot be
    ''' swapped for one of them without changing this declaration.
    ''' </summary>
    Friend WithEvents DropDownButtonMisc As GALVITRO2.DropDownButtonOrangeCustomPopup
    Friend WithEvents PanelMisc3 As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxMisc As GALVITRO2.CheckBoxNC
    Friend WithEvents SeparatorMisc13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemMisc17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMisc20 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' MenuItemMisc21 is the last WithEvents declaration in the designer region.
    ''' </summary>
    Friend WithEvents MenuItemMisc21 As System.Windows.Forms.ToolStripMenuItem
#End Region

    ''' <summary>
    ''' Declared with empty bounds, so this stays Nothing until it is sized with ReDim or assigned.
    ''' Because it is Friend, other types in the same assembly can replace it.
    ''' </summary>
    Friend _panelObjects() As PassStructures.PanelObjType  'Panel object array for layout designer

    Public ProcIdNum As Integer  'Applicable procedure ID number  
    ''' <summary>
    ''' Nothing here ties this count to the length of any control array below, so code that changes
    ''' one must keep the other in step.
    ''' </summary>
    Public NumFields As Integer  'Number of data entry boxes on Form
    ''' <summary>
    ''' Both fields start at 0, so they compare equal until one of them is assigned.
    ''' </summary>
    Public PrevTab As Integer
    Public CurrentTab As Integer
    ''' <summary>
    ''' Private, so only members of this class can read or replace the color scheme.
    ''' </summary>
    Private _colorScheme As PassStructures.ColorScheme

    ''' <summary>
    ''' Starts as Nothing, not an empty string, so a caller that needs to handle both cases can use
    ''' String.IsNullOrEmpty.
    ''' </summary>
    Public ITabCaption As String
    ''' <summary>
    ''' Each control array below is Nothing until sized. After ReDim, each element is still Nothing
    ''' and must be created with New before its members are touched. ReDim without Preserve drops
    ''' every control already stored in the array.
    ''' </summary>
    Public Checkbox1() As GALVITRO2.CheckBoxNC
    Public RadioButton1() As GALVITRO2.RadioButtonNC
    Public PanelBlue1() As GALVITRO2.PanelNC
    Public Combobox1() As GALVITRO2.ComboBoxNC
    Public Label1() As GALVITRO2.LabelNC
    Public Label2() As GALVITRO2.LabelNC
    Public Listbox1() As GALVITRO2.ListBoxNC
    Public Picturebox1() As GALVITRO2.PictureBoxNC
    Public TabPage1() As TabPage
    Public Textbox1() As GALVITRO2.TextBoxNC
    Public Button1() As GALVITRO2.ButtonNC
    Public Button2() As GALVITRO2.ButtonNC
    Public ButtonMV1() As GALVITRO2.ButtonOrange
    Public ButtonMV2() As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' A single private button reference, separate from the public TabButton1 array, so assigning
    ''' to one does not change the other.
    ''' </summary>
    Private _tabButton As GALVITRO2.ButtonNC
    Public TabButtonPanel1() As GALVITRO2.PanelCurvedNC    'The Curved Panel Object that Holds the Image 
    Public TabButton1() As GALVITRO2.ButtonNC
    Public TabSpacerSilver1() As GALVITRO2.PanelNC   'Silver spacer before next main tab
    Public TabSpacerSilverInside1() As GALVITRO2.PanelNC   'Silver spacer inside a main tab between subtabs
    Public TabSpacerWhite1() As GALVITRO2.PanelNC   'White spacer between tabs
    ''' <summary>
    ''' Starts False and is Private, so only this class can change it.
    ''' </summary>
    Private _layoutFlag As Boolean

    ''' <summary>
    ''' Like the arrays above, these stay Nothing until sized. HeadingPanel1 and HeadingPanel2 hold
    ''' two different GALVITRO2 heading types, so their elements cannot be mixed.
    ''' </summary>
    Public LayoutPanel1() As GALVITRO2.PanelNC
    Public LayoutPanel2() As GALVITRO2.PanelNC
    Public HeadingPanel1() As GALVITRO2.HeadingUnderline
    Public HeadingPanel2() As GALVITRO2.HeadingLine
    ''' <summary>
    ''' Both fields start at 0. Nothing in this class keeps ActiveTabIndex inside the range that
    ''' NumTabs implies.
    ''' </summary>
    Public NumTabs As Integer
    Public ActiveTabIndex As Integer
    ''' <summary>
    ''' These public strings start as Nothing and can be set by any caller.
    ''' </summary>
    Public tfilename As String
    Public tdesc As String
    Public TempID As String
    ''' <summary>
    ''' MnuWindow is Public and _windowMenuItems is Friend. They are separate arrays of the same
    ''' element type, and writing to one leaves the other unchanged.
    ''' </summary>
    Public MnuWindow() As ToolStripMenuItem
    Friend _windowMenuItems() As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Public, and False until it is set. Any code holding a reference to the form can read or
    ''' change it.
    ''' </summary>
    Public StopFlag As Boolean
    ''' <summary>
    ''' The Friend flags and counters can be reached from other types in this assembly, while the
    ''' Private ones can only be reached from this class. All of them start at False or 0.
    ''' </summary>
    Friend _stateFlag1 As Boolean
    Friend _stateFlag2 As Boolean
    Private _counter1 As Integer
    Private _counter2 As Integer
    Private _stateFlag3 As Boolean
    Private _stateFlag4 As Boolean

    ''' <summary>
    ''' Stays Nothing until a SpreadsheetFrm instance is assigned, so code using it must check for
    ''' Nothing first.
    ''' </summary>
    Friend _spreadsheetForm As SpreadsheetFrm
    Friend _counter3 As Integer
    Friend _stateFlag5 As Boolean
    ''' <summary>
    ''' Starts as Nothing, and _isSelectionChanged starts as False.
    ''' </summary>
    Private _selectedPanel As GALVITRO2.PanelNC
    Private _isSelectionChanged As Boolean
    Private _counter4 As Integer
    Private _counter5 As Integer
    Friend _stateFlag6 As Boolean
    ''' <summary>
    ''' A Friend field typed from PanelLayoutHelper, so other types in this assembly can read or
    ''' replace it.
    ''' </summary>
    Friend _panelState As PanelLayoutHelper.PanelState
    Friend _counter6 As Integer
    ''' <summary>
    ''' These integer arrays are Nothing until sized. After ReDim, every element is 0.
    ''' </summary>
    Friend _indexList() As Integer
    Friend _columnOrder() As Integer
    Friend _counter7 As Integer
    ''' <summary>
    ''' After ReDim, each string element is Nothing, and _textValue likewise starts as Nothing.
    ''' </summary>
    Private _textItems() As String
    Friend _stateFlag7 As Boolean
    Private _textValue As String

End Class
