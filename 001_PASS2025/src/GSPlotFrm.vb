' Declares the fields of the GSPlotFrm form: GALVITRO2 panels, labels, buttons, check boxes, radio
' buttons, spin boxes, combo boxes and text boxes, a few standard WinForms list, text and menu
' controls, and the chart settings and private layout, size and loading values the form keeps. The
' controls are Friend WithEvents fields, so Handles clauses can bind their events and code in the
' same assembly can reach them directly. The chart settings use ChartModel, ChartRenderer and
' BoundaryCalculator types, and most are Friend so callers can read or set them on a form
' instance. No methods are declared, so no order of calls is set here, and every field starts at
' its type's default value.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class GSPlotFrm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Friend WithEvents extraCheckBox As GALVITRO2.CheckBoxNC
    ''' <summary>
    ''' Each WithEvents field holds a control whose events a Handles clause can bind to. Assigning a
    ''' different control to the field moves those handlers from the old instance to the new one,
    ''' and setting it to Nothing leaves them unbound.
    ''' </summary>
    Friend WithEvents splitButtonsPanel As GALVITRO2.PanelNC
    Friend WithEvents extraButton As GALVITRO2.ButtonNC
    Friend WithEvents label232 As GALVITRO2.LabelNC
    Friend WithEvents optionComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents tabContentPanel As GALVITRO2.PanelNC
    Friend WithEvents spinBox12 As GALVITRO2.SpinBoxNC
    Friend WithEvents panel110 As GALVITRO2.PanelNC
    Friend WithEvents button111 As GALVITRO2.ButtonNC
    Friend WithEvents panel210 As GALVITRO2.PanelNC
    Friend WithEvents button23 As GALVITRO2.ButtonNC
    Friend WithEvents label14 As GALVITRO2.LabelNC
    Friend WithEvents checkBox111 As GALVITRO2.CheckBoxNC
    Friend WithEvents checkBox211 As GALVITRO2.CheckBoxNC
    Friend WithEvents checkBox34 As GALVITRO2.CheckBoxNC
    Friend WithEvents checkBox44 As GALVITRO2.CheckBoxNC
    Friend WithEvents headingUnderline13 As GALVITRO2.HeadingUnderline
    Friend WithEvents panel34 As GALVITRO2.PanelNC
    Friend WithEvents panel43 As GALVITRO2.PanelNC
    Friend WithEvents spinBox22 As GALVITRO2.SpinBoxNC
    Friend WithEvents label24 As GALVITRO2.LabelNC
    Friend WithEvents spinBox32 As GALVITRO2.SpinBoxNC
    Friend WithEvents label35 As GALVITRO2.LabelNC
    Friend WithEvents label42 As GALVITRO2.LabelNC
    Friend WithEvents comboBox14 As GALVITRO2.ComboBoxNC
    Friend WithEvents headingUnderline22 As GALVITRO2.HeadingUnderline
    Friend WithEvents panel53 As GALVITRO2.PanelNC
    Friend WithEvents panel67 As GALVITRO2.PanelNC
    Friend WithEvents panel73 As GALVITRO2.PanelNC
    Friend WithEvents button33 As GALVITRO2.ButtonNC
    Friend WithEvents panel83 As GALVITRO2.PanelNC
    Friend WithEvents button44 As GALVITRO2.ButtonNC
    Friend WithEvents label53 As GALVITRO2.LabelNC
    Friend WithEvents checkBox53 As GALVITRO2.CheckBoxNC
    Friend WithEvents checkBox63 As GALVITRO2.CheckBoxNC
    Friend WithEvents headingUnderline32 As GALVITRO2.HeadingUnderline
    Friend WithEvents panel92 As GALVITRO2.PanelNC
    Friend WithEvents headingUnderline4 As GALVITRO2.HeadingUnderline
    Friend WithEvents textBox1 As GALVITRO2.TextBoxNC
    Friend WithEvents textBox22 As GALVITRO2.TextBoxNC
    Friend WithEvents checkBox73 As GALVITRO2.CheckBoxNC
    Friend WithEvents radioButton1 As GALVITRO2.RadioButtonNC
    Friend WithEvents radioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents radioButton3 As GALVITRO2.RadioButtonNC
    Friend WithEvents radioButton4 As GALVITRO2.RadioButtonNC
    Friend WithEvents spinBox42 As GALVITRO2.SpinBoxNC
    Friend WithEvents label63 As GALVITRO2.LabelNC
    Friend WithEvents spinBox5 As GALVITRO2.SpinBoxNC
    Friend WithEvents label74 As GALVITRO2.LabelNC
    Friend WithEvents panel102 As GALVITRO2.PanelNC
    Friend WithEvents headingUnderline5 As GALVITRO2.HeadingUnderline
    Friend WithEvents panel112 As GALVITRO2.PanelNC
    Friend WithEvents headingUnderline6 As GALVITRO2.HeadingUnderline
    Friend WithEvents label82 As GALVITRO2.LabelNC
    Friend WithEvents spinBox6 As GALVITRO2.SpinBoxNC
    Friend WithEvents label92 As GALVITRO2.LabelNC
    Friend WithEvents label102 As GALVITRO2.LabelNC
    Friend WithEvents spinBox7 As GALVITRO2.SpinBoxNC
    Friend WithEvents headingUnderline7 As GALVITRO2.HeadingUnderline
    Friend WithEvents spinBox8 As GALVITRO2.SpinBoxNC
    Friend WithEvents label11 As GALVITRO2.LabelNC
    Friend WithEvents spinBox9 As GALVITRO2.SpinBoxNC
    Friend WithEvents spinBox10 As GALVITRO2.SpinBoxNC
    Friend WithEvents spinBox11 As GALVITRO2.SpinBoxNC
    Friend WithEvents spinBox122 As GALVITRO2.SpinBoxNC
    Friend WithEvents spinBox13 As GALVITRO2.SpinBoxNC
    Friend WithEvents comboBox25 As GALVITRO2.ComboBoxNC
    Friend WithEvents label122 As GALVITRO2.LabelNC
    Friend WithEvents comboBox34 As GALVITRO2.ComboBoxNC
    Friend WithEvents label132 As GALVITRO2.LabelNC
    Friend WithEvents comboBox43 As GALVITRO2.ComboBoxNC
    Friend WithEvents label142 As GALVITRO2.LabelNC
    Friend WithEvents checkBox83 As GALVITRO2.CheckBoxNC
    Friend WithEvents panel132 As GALVITRO2.PanelNC
    Friend WithEvents checkBox102 As GALVITRO2.CheckBoxNC
    Friend WithEvents checkBox112 As GALVITRO2.CheckBoxNC
    Friend WithEvents panel142 As GALVITRO2.PanelNC
    Friend WithEvents panel153 As GALVITRO2.PanelNC
    Friend WithEvents spinBox14 As GALVITRO2.SpinBoxNC
    Friend WithEvents label15 As GALVITRO2.LabelNC
    Friend WithEvents checkBox123 As GALVITRO2.CheckBoxNC
    Friend WithEvents comboBox53 As GALVITRO2.ComboBoxNC
    Friend WithEvents label16 As GALVITRO2.LabelNC
    Friend WithEvents comboBox62 As GALVITRO2.ComboBoxNC
    Friend WithEvents label17 As GALVITRO2.LabelNC
    Friend WithEvents label18 As GALVITRO2.LabelNC
    Friend WithEvents label01 As GALVITRO2.LabelNC
    Friend WithEvents spinBox02 As GALVITRO2.SpinBoxNC
    Friend WithEvents label03 As GALVITRO2.LabelNC
    Friend WithEvents spinBox04 As GALVITRO2.SpinBoxNC
    Friend WithEvents comboBox05 As GALVITRO2.ComboBoxNC
    Friend WithEvents label06 As GALVITRO2.LabelNC
    Friend WithEvents panel07 As GALVITRO2.PanelNC
    Friend WithEvents comboBox08 As GALVITRO2.ComboBoxNC
    Friend WithEvents textBox09 As GALVITRO2.TextBoxNC
    Friend WithEvents label103 As GALVITRO2.LabelNC
    Friend WithEvents comboBox11 As GALVITRO2.ComboBoxNC
    Friend WithEvents label123 As GALVITRO2.LabelNC
    Friend WithEvents label133 As GALVITRO2.LabelNC
    Friend WithEvents comboBox142 As GALVITRO2.ComboBoxNC
    Friend WithEvents checkBox152 As GALVITRO2.CheckBoxNC
    Friend WithEvents label162 As GALVITRO2.LabelNC
    Friend WithEvents panel172 As GALVITRO2.PanelNC
    Friend WithEvents checkBox183 As GALVITRO2.CheckBoxNC
    Friend WithEvents panel192 As GALVITRO2.PanelNC
    Friend WithEvents button202 As GALVITRO2.ButtonNC
    Friend WithEvents comboBox21 As GALVITRO2.ComboBoxNC
    Friend WithEvents button222 As GALVITRO2.ButtonNC
    Friend WithEvents checkBox232 As GALVITRO2.CheckBoxNC
    Friend WithEvents checkBox242 As GALVITRO2.CheckBoxNC
    Friend WithEvents panel253 As GALVITRO2.PanelNC
    Friend WithEvents spinBox26 As GALVITRO2.SpinBoxNC
    Friend WithEvents checkBox273 As GALVITRO2.CheckBoxNC
    Friend WithEvents panel282 As GALVITRO2.PanelNC
    Friend WithEvents spinBox29 As GALVITRO2.SpinBoxNC
    Friend WithEvents checkBox302 As GALVITRO2.CheckBoxNC
    Friend WithEvents panel312 As GALVITRO2.PanelNC
    Friend WithEvents spinBox322 As GALVITRO2.SpinBoxNC
    Friend WithEvents checkBox332 As GALVITRO2.CheckBoxNC
    Friend WithEvents panel342 As GALVITRO2.PanelNC
    Friend WithEvents spinBox35 As GALVITRO2.SpinBoxNC
    Friend WithEvents checkBox36 As GALVITRO2.CheckBoxNC
    Friend WithEvents label37 As GALVITRO2.LabelNC
    Friend WithEvents spinBox38 As GALVITRO2.SpinBoxNC
    Friend WithEvents checkedListLabel As GALVITRO2.LabelNC
    ''' <summary>
    ''' checkedList40 through checkedList43, and checkedList46 and checkedList47 further down, are
    ''' plain WinForms CheckedListBox controls rather than GALVITRO2 types. They raise ItemCheck
    ''' before an item's check state changes, so a handler still sees the old state in CheckedItems.
    ''' </summary>
    Friend WithEvents checkedList40 As System.Windows.Forms.CheckedListBox
    Friend WithEvents checkedList41 As System.Windows.Forms.CheckedListBox
    Friend WithEvents checkedList42 As System.Windows.Forms.CheckedListBox
    Friend WithEvents checkedList43 As System.Windows.Forms.CheckedListBox
    Friend WithEvents panel44 As GALVITRO2.PanelNC
    Friend WithEvents label45 As GALVITRO2.LabelNC
    Friend WithEvents checkedList46 As System.Windows.Forms.CheckedListBox
    Friend WithEvents checkedList47 As System.Windows.Forms.CheckedListBox
    Friend WithEvents panel48 As GALVITRO2.PanelNC
    Friend WithEvents panel49 As GALVITRO2.PanelNC
    Friend WithEvents textBox50 As GALVITRO2.TextBoxNC
    Friend WithEvents checkBox51 As GALVITRO2.CheckBoxNC
    Friend WithEvents button522 As GALVITRO2.ButtonNC
    Friend WithEvents button53 As GALVITRO2.ButtonNC
    Friend WithEvents panel542 As GALVITRO2.PanelNC
    Friend WithEvents button55 As GALVITRO2.ButtonNC
    Friend WithEvents button56 As GALVITRO2.ButtonNC
    Friend WithEvents textBox57 As GALVITRO2.TextBoxNC
    Friend WithEvents checkBox58 As GALVITRO2.CheckBoxNC
    Friend WithEvents panel592 As GALVITRO2.PanelNC
    Friend WithEvents button60 As GALVITRO2.ButtonNC
    Friend WithEvents button61 As GALVITRO2.ButtonNC
    Friend WithEvents textBox62 As GALVITRO2.TextBoxNC
    Friend WithEvents checkBox632 As GALVITRO2.CheckBoxNC
    Friend WithEvents panel642 As GALVITRO2.PanelNC
    Friend WithEvents button65 As GALVITRO2.ButtonNC
    Friend WithEvents button66 As GALVITRO2.ButtonNC
    Friend WithEvents textBox67 As GALVITRO2.TextBoxNC
    Friend WithEvents checkBox68 As GALVITRO2.CheckBoxNC
    Friend WithEvents button692 As GALVITRO2.ButtonNC
    Friend WithEvents button702 As GALVITRO2.ButtonNC
    Friend WithEvents button71 As GALVITRO2.ButtonNC
    Friend WithEvents button722 As GALVITRO2.ButtonNC
    Friend WithEvents panel732 As GALVITRO2.PanelNC
    Friend WithEvents headingUnderline74 As GALVITRO2.HeadingUnderline
    Friend WithEvents button752 As GALVITRO2.ButtonNC
    Friend WithEvents checkBox76 As GALVITRO2.CheckBoxNC
    Friend WithEvents checkBox77 As GALVITRO2.CheckBoxNC
    Friend WithEvents button78 As GALVITRO2.ButtonNC
    Friend WithEvents panel792 As GALVITRO2.PanelNC
    Friend WithEvents panel802 As GALVITRO2.PanelNC
    Friend WithEvents panel81 As GALVITRO2.PanelNC
    Friend WithEvents panel823 As GALVITRO2.PanelNC
    ''' <summary>
    ''' notesTextBox is a standard RichTextBox, so its content can be read as plain Text or as
    ''' formatted Rtf.
    ''' </summary>
    Friend WithEvents notesTextBox As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' A ToolStripMenuItem appears only after it is added to a MenuStrip, a ContextMenuStrip or
    ''' another item's DropDownItems.
    ''' </summary>
    Friend WithEvents helpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents groupPanel As GALVITRO2.PanelNC
    Friend WithEvents label39 As GALVITRO2.LabelNC
    Friend WithEvents okButton As GALVITRO2.ButtonNC
    Friend WithEvents okLabel As GALVITRO2.LabelNC
    Friend WithEvents okSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents actionButton As GALVITRO2.ButtonNC
    Friend WithEvents plotPanel2 As GALVITRO2.PanelNC
    ''' <summary>
    ''' _focusButton is Private and not WithEvents, so no Handles clause can bind to its events. It
    ''' stays Nothing until assigned, and using a member before then throws NullReferenceException.
    ''' </summary>
    Private _focusButton As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' _selectedIndex starts at 0, which is also a valid first index, so a value of 0 alone does
    ''' not show whether a selection was ever made.
    ''' </summary>
    Private _selectedIndex As Integer
    ''' <summary>
    ''' One line declares two String arrays, and both stay Nothing until assigned. LabelCount and
    ''' _buttonCount are separate Integers that start at 0, so an array's Length and its count can
    ''' disagree until both are set.
    ''' </summary>
    Private LabelTexts() As String, ButtonTexts() As String
    Private LabelCount As Integer
    Private _buttonCount As Integer
    Private _itemCount As Integer
    ''' <summary>
    ''' These ChartModel settings are Friend, so code anywhere in the assembly can read or replace
    ''' them directly on a GSPlotFrm instance, without going through its controls.
    ''' </summary>
    Friend AxisParams As ChartModel.AxisParmsType
    Friend AxisParamsSecondary As ChartModel.AxisParmsType
    Friend SymbolGroups As ChartModel.SymbolGroupsStructure
    Friend SymbolStyle As ChartModel.SymbolStructure
    Friend TextLineStyle As ChartModel.TextLineStructure
    Friend TickmarkStyle As ChartModel.TickmarkStructure
    Friend FillStyle As ChartModel.FillStructure
    Friend LineGroups As ChartModel.LineGroupsStructure
    Friend LineEndStyle As ChartModel.LineAddEndsType
    Friend PlotOption As Integer
    Friend BoxPlotBorder As ChartModel.BorderBoxPlotType
    Friend DotPlotBorder As ChartModel.BorderDotPlotType
    Friend DTraceBorder As ChartModel.BorderDTraceType
    Friend HistogramBorder As ChartModel.BorderHistoType
    Friend MetaStyle As ChartModel.MetaType
    Friend NumberFormat As ChartRenderer.NumberFormatStructure
    ''' <summary>
    ''' IsModified starts False, and being Friend, any caller in the assembly can read or reset it.
    ''' </summary>
    Friend IsModified As Boolean
    ''' <summary>
    ''' _plotInput is Friend despite its leading underscore, so it is reachable from the assembly
    ''' like the chart settings above. PlotSettings, of the BoundaryCalculator GSPlotType, stays
    ''' Private.
    ''' </summary>
    Friend _plotInput As BoundaryCalculator.GSPlotInType
    ''' <summary>
    ''' _layoutValue1 to _layoutValue5 and _sizeValue1 to _sizeValue4 are separate Integer fields
    ''' rather than arrays, and each starts at 0.
    ''' </summary>
    Private _layoutValue1 As Integer
    Private _layoutValue2 As Integer
    Private _layoutValue3 As Integer
    Private _layoutValue4 As Integer
    Private _layoutValue5 As Integer
    ''' <summary>
    ''' _borderLabels is Nothing until an array is assigned, so reading its Length first throws
    ''' NullReferenceException.
    ''' </summary>
    Private _borderLabels() As String
    Private _sizeValue1 As Integer
    Private _sizeValue2 As Integer
    Private _sizeValue3 As Integer
    Private _sizeValue4 As Integer
    ''' <summary>
    ''' _isFirstLoad starts False like any Boolean field, so it reads True only after code sets it
    ''' explicitly.
    ''' </summary>
    Private _isFirstLoad As Boolean
    Private PlotSettings As BoundaryCalculator.GSPlotType
    Private _pendingStep As Integer
    Private IsPictureEnabled As Boolean
    ''' <summary>
    ''' As an Integer, _refreshCount can reach 2,147,483,647. One more increment raises
    ''' OverflowException under Visual Basic's default integer overflow checking.
    ''' </summary>
    Private _refreshCount As Integer
    ''' <summary>
    ''' _columnWidths and _rowHeights are Nothing until allocated. An array declared with upper
    ''' bound 3 holds four elements, indexed 0 to 3.
    ''' </summary>
    Private _columnWidths() As Integer
    Private _rowHeights() As Integer
    Private _optionFlag1 As Boolean
    Private _optionFlag2 As Boolean
    Private _splitterPosition As Integer
    Private _splitterMaxDistance As Integer
    ''' <summary>
    ''' _isLoading and _needsRefresh are Integers, not Booleans, so they can hold more than two
    ''' values; for example, two nested increments leave 2 rather than True. Both start at 0.
    ''' </summary>
    Private _isLoading As Integer
    Private _pendingHeight As Integer
    Private _needsRefresh As Integer
    ''' <summary>
    ''' _title, _xAxisTitle and _yAxisTitle start as Nothing. Calling an instance member such as
    ''' Length on them before assignment throws NullReferenceException, while Len() returns 0 for
    ''' them.
    ''' </summary>
    Private _title As String
    Private _xAxisTitle As String
    Private _yAxisTitle As String
    ''' <summary>
    ''' _xMin and _xMax both start at 0.0, so until one is set, _xMax minus _xMin is 0. Dividing a
    ''' Double by that gives Infinity or NaN instead of raising an exception.
    ''' </summary>
    Private _xMin As Double
    Private _xMax As Double
End Class
