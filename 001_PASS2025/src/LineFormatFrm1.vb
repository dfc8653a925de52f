' Declares a Windows Forms form made of control fields and a region of state fields, and marks the
' class with the DesignerGenerated attribute. Every control field is Friend WithEvents. Methods
' whose Handles clauses name one of these fields therefore receive that control's events, and any
' code in the same assembly can reach the controls. The state fields fall into two groups. The
' Friend ones can be read or written from anywhere in the assembly, while the Private ones are
' reachable only from code inside this class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class LineFormatFrm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unlike the control fields, this container is Private and not WithEvents. No Handles clause
    ''' can bind to it, and only this class can reach it. It stays Nothing until something assigns
    ''' it.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each control field here is Nothing until assigned. Because it is WithEvents, the compiler
    ''' turns it into a property. Assigning a new instance detaches every Handles-clause handler
    ''' from the old object and attaches it to the new one, so swapping a control at run time keeps
    ''' its event wiring. Setting the field to Nothing leaves the handlers attached to nothing.
    ''' </summary>
    Friend WithEvents formBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents contentPanel As System.Windows.Forms.Panel
    Friend WithEvents button01 As System.Windows.Forms.Button
    Friend WithEvents button02 As System.Windows.Forms.Button
    ''' <summary>
    ''' The GALVITRO2 controls use the same Friend WithEvents pattern as the System.Windows.Forms
    ''' ones. Handles clauses bind to their events in the same way, and code elsewhere in the
    ''' assembly can reach them just as it reaches the standard buttons and labels.
    ''' </summary>
    Friend WithEvents splitButton001 As GALVITRO2.SplitButton
    Friend WithEvents splitButton002 As GALVITRO2.SplitButton
    Friend WithEvents splitButton003 As GALVITRO2.SplitButton
    Friend WithEvents label001 As System.Windows.Forms.Label
    Friend WithEvents splitButton004 As GALVITRO2.SplitButton
    Friend WithEvents label002 As System.Windows.Forms.Label
    Friend WithEvents splitButton005 As GALVITRO2.SplitButton
    Friend WithEvents label003 As System.Windows.Forms.Label
    Friend WithEvents label004 As System.Windows.Forms.Label
    Friend WithEvents label005 As System.Windows.Forms.Label
    Friend WithEvents label006 As System.Windows.Forms.Label
    Friend WithEvents splitButton006 As GALVITRO2.SplitButton
    Friend WithEvents splitButton007 As GALVITRO2.SplitButton
    Friend WithEvents splitButton008 As GALVITRO2.SplitButton
    Friend WithEvents splitButton009 As GALVITRO2.SplitButton
    Friend WithEvents splitButton010 As GALVITRO2.SplitButton
    Friend WithEvents splitButton011 As GALVITRO2.SplitButton
    Friend WithEvents splitButton012 As GALVITRO2.SplitButton
    Friend WithEvents splitButton013 As GALVITRO2.SplitButton
    Friend WithEvents label007 As System.Windows.Forms.Label
    Friend WithEvents splitButton014 As GALVITRO2.SplitButton
    Friend WithEvents label008 As System.Windows.Forms.Label
    Friend WithEvents splitButton015 As GALVITRO2.SplitButton
    Friend WithEvents label009 As System.Windows.Forms.Label
    Friend WithEvents splitButton016 As GALVITRO2.SplitButton
    Friend WithEvents label010 As System.Windows.Forms.Label
    Friend WithEvents label011 As System.Windows.Forms.Label
    Friend WithEvents label012 As System.Windows.Forms.Label
    Friend WithEvents label013 As System.Windows.Forms.Label
    Friend WithEvents label014 As System.Windows.Forms.Label
    Friend WithEvents splitButton017 As GALVITRO2.SplitButton
    Friend WithEvents label015 As System.Windows.Forms.Label
    Friend WithEvents splitButton018 As GALVITRO2.SplitButton
    Friend WithEvents label016 As System.Windows.Forms.Label
    Friend WithEvents splitButton019 As GALVITRO2.SplitButton
    Friend WithEvents splitButton020 As GALVITRO2.SplitButton
    Friend WithEvents label017 As System.Windows.Forms.Label
    Friend WithEvents splitButton021 As GALVITRO2.SplitButton
    Friend WithEvents splitButton022 As GALVITRO2.SplitButton
    Friend WithEvents splitButton023 As GALVITRO2.SplitButton
    Friend WithEvents splitButton024 As GALVITRO2.SplitButton
    Friend WithEvents splitButton025 As GALVITRO2.SplitButton
    Friend WithEvents splitButton026 As GALVITRO2.SplitButton
    Friend WithEvents splitButton027 As GALVITRO2.SplitButton
    Friend WithEvents splitButton028 As GALVITRO2.SplitButton
    Friend WithEvents splitButton029 As GALVITRO2.SplitButton
    Friend WithEvents splitButton030 As GALVITRO2.SplitButton
    Friend WithEvents splitButton031 As GALVITRO2.SplitButton
    Friend WithEvents label018 As System.Windows.Forms.Label
    Friend WithEvents splitButton032 As GALVITRO2.SplitButton
    Friend WithEvents splitButton033 As GALVITRO2.SplitButton
    Friend WithEvents label019 As System.Windows.Forms.Label
    Friend WithEvents label020 As System.Windows.Forms.Label
    Friend WithEvents label021 As System.Windows.Forms.Label
    Friend WithEvents label022 As System.Windows.Forms.Label
    Friend WithEvents label023 As System.Windows.Forms.Label
    Friend WithEvents label024 As System.Windows.Forms.Label
    Friend WithEvents label025 As System.Windows.Forms.Label
    Friend WithEvents label026 As System.Windows.Forms.Label
    Friend WithEvents splitButton034 As GALVITRO2.SplitButton
    Friend WithEvents label027 As System.Windows.Forms.Label
    Friend WithEvents splitButton035 As GALVITRO2.SplitButton
    Friend WithEvents splitButton036 As GALVITRO2.SplitButton
    Friend WithEvents label028 As System.Windows.Forms.Label
    Friend WithEvents label029 As System.Windows.Forms.Label
    Friend WithEvents splitButton037 As GALVITRO2.SplitButton
    Friend WithEvents label030 As System.Windows.Forms.Label
    Friend WithEvents label031 As System.Windows.Forms.Label
    Friend WithEvents label032 As System.Windows.Forms.Label
    Friend WithEvents label033 As System.Windows.Forms.Label
    Friend WithEvents label034 As System.Windows.Forms.Label
    Friend WithEvents label035 As System.Windows.Forms.Label
    Friend WithEvents label036 As System.Windows.Forms.Label
    Friend WithEvents label037 As System.Windows.Forms.Label
    Friend WithEvents label038 As System.Windows.Forms.Label
    Friend WithEvents label039 As System.Windows.Forms.Label
    Friend WithEvents label040 As System.Windows.Forms.Label
    Friend WithEvents label041 As System.Windows.Forms.Label
    Friend WithEvents label042 As System.Windows.Forms.Label
    Friend WithEvents label043 As System.Windows.Forms.Label
    Friend WithEvents label044 As System.Windows.Forms.Label
    Friend WithEvents label045 As System.Windows.Forms.Label
    Friend WithEvents label046 As System.Windows.Forms.Label
    Friend WithEvents label047 As System.Windows.Forms.Label
    Friend WithEvents label048 As System.Windows.Forms.Label
    Friend WithEvents label049 As System.Windows.Forms.Label
    Friend WithEvents label050 As System.Windows.Forms.Label
    Friend WithEvents label051 As System.Windows.Forms.Label
    Friend WithEvents label052 As System.Windows.Forms.Label
    Friend WithEvents label053 As System.Windows.Forms.Label
    Friend WithEvents label054 As System.Windows.Forms.Label
    Friend WithEvents label055 As System.Windows.Forms.Label
    Friend WithEvents label056 As System.Windows.Forms.Label
    Friend WithEvents label057 As System.Windows.Forms.Label
    Friend WithEvents label058 As System.Windows.Forms.Label
    Friend WithEvents label059 As System.Windows.Forms.Label
    Friend WithEvents label060 As System.Windows.Forms.Label
    Friend WithEvents label061 As System.Windows.Forms.Label
    Friend WithEvents label062 As System.Windows.Forms.Label
    Friend WithEvents label063 As System.Windows.Forms.Label
    Friend WithEvents label064 As System.Windows.Forms.Label
    Friend WithEvents label065 As System.Windows.Forms.Label
    Friend WithEvents label066 As System.Windows.Forms.Label
    Friend WithEvents label067 As System.Windows.Forms.Label
    Friend WithEvents label068 As System.Windows.Forms.Label
    Friend WithEvents label069 As System.Windows.Forms.Label
    Friend WithEvents label070 As System.Windows.Forms.Label
    Friend WithEvents label071 As System.Windows.Forms.Label
    Friend WithEvents label072 As System.Windows.Forms.Label
    Friend WithEvents label073 As System.Windows.Forms.Label
    Friend WithEvents label074 As System.Windows.Forms.Label
    Friend WithEvents label075 As System.Windows.Forms.Label
    Friend WithEvents label076 As System.Windows.Forms.Label
    Friend WithEvents splitButton082 As GALVITRO2.SplitButton
    Friend WithEvents splitButton083 As GALVITRO2.SplitButton
    Friend WithEvents splitButton084 As GALVITRO2.SplitButton
    Friend WithEvents splitButton085 As GALVITRO2.SplitButton
    Friend WithEvents label077 As System.Windows.Forms.Label
    Friend WithEvents label078 As System.Windows.Forms.Label
    Friend WithEvents label079 As System.Windows.Forms.Label
    Friend WithEvents label080 As System.Windows.Forms.Label
    Friend WithEvents label081 As System.Windows.Forms.Label
    Friend WithEvents label082 As System.Windows.Forms.Label
    Friend WithEvents label083 As System.Windows.Forms.Label
    Friend WithEvents label084 As System.Windows.Forms.Label
    Friend WithEvents label085 As System.Windows.Forms.Label
    Friend WithEvents label086 As System.Windows.Forms.Label
    Friend WithEvents label087 As System.Windows.Forms.Label
    Friend WithEvents label088 As System.Windows.Forms.Label
    Friend WithEvents label089 As System.Windows.Forms.Label
    Friend WithEvents label090 As System.Windows.Forms.Label
    Friend WithEvents label091 As System.Windows.Forms.Label
    Friend WithEvents label092 As System.Windows.Forms.Label
    Friend WithEvents splitButton086 As GALVITRO2.SplitButton
    Friend WithEvents splitButton087 As GALVITRO2.SplitButton
    Friend WithEvents splitButton088 As GALVITRO2.SplitButton
    Friend WithEvents splitButton089 As GALVITRO2.SplitButton
    Friend WithEvents splitButton090 As GALVITRO2.SplitButton
    Friend WithEvents splitButton091 As GALVITRO2.SplitButton
    Friend WithEvents splitButton092 As GALVITRO2.SplitButton
    Friend WithEvents splitButton093 As GALVITRO2.SplitButton
    Friend WithEvents splitButton094 As GALVITRO2.SplitButton
    Friend WithEvents splitButton095 As GALVITRO2.SplitButton
    Friend WithEvents splitButton096 As GALVITRO2.SplitButton
    Friend WithEvents splitButton097 As GALVITRO2.SplitButton
    Friend WithEvents splitButton098 As GALVITRO2.SplitButton
    Friend WithEvents splitButton099 As GALVITRO2.SplitButton
    Friend WithEvents splitButton100 As GALVITRO2.SplitButton
    Friend WithEvents splitButton101 As GALVITRO2.SplitButton
    Friend WithEvents label093 As System.Windows.Forms.Label
    Friend WithEvents label094 As System.Windows.Forms.Label
    Friend WithEvents label095 As System.Windows.Forms.Label
    Friend WithEvents label096 As System.Windows.Forms.Label
    Friend WithEvents label097 As System.Windows.Forms.Label
    Friend WithEvents label098 As System.Windows.Forms.Label
    Friend WithEvents label099 As System.Windows.Forms.Label
    Friend WithEvents label100 As System.Windows.Forms.Label
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick through the form's message loop on the UI thread. A
    ''' Tick handler can therefore touch the controls above directly without marshalling. If a
    ''' handler runs longer than the interval, the next tick is delayed rather than run alongside
    ''' it.
    ''' </summary>
    Friend WithEvents refreshTimer As System.Windows.Forms.Timer
    Friend WithEvents headingUnderline01 As GALVITRO2.HeadingUnderline
    Friend WithEvents tabPage01 As System.Windows.Forms.TabPage
    Friend WithEvents tabPage02 As System.Windows.Forms.TabPage
    Friend WithEvents panel01 As GALVITRO2.PanelNC
    Friend WithEvents panel02 As GALVITRO2.PanelNC
    Friend WithEvents tabPage03 As System.Windows.Forms.TabPage
    Friend WithEvents tabPage04 As System.Windows.Forms.TabPage
    Friend WithEvents panel04 As GALVITRO2.PanelNC
    Friend WithEvents tabPage05 As System.Windows.Forms.TabPage
    Friend WithEvents panel05 As GALVITRO2.PanelNC
    Friend WithEvents panel06 As GALVITRO2.PanelNC
    Friend WithEvents panel07 As GALVITRO2.PanelNC
    Friend WithEvents panel08 As GALVITRO2.PanelNC
    Friend WithEvents headingUnderline02 As GALVITRO2.HeadingUnderline
    Friend WithEvents panel09 As GALVITRO2.PanelNC
    Friend WithEvents spinBox01 As GALVITRO2.SpinBoxNC
    Friend WithEvents label101 As GALVITRO2.LabelNC
    Friend WithEvents spinBox02 As GALVITRO2.SpinBoxNC
    Friend WithEvents label102 As GALVITRO2.LabelNC
    ''' <summary>
    ''' A SplitContainer exposes two child panels and a movable splitter. Controls placed in it
    ''' belong to Panel1 or Panel2, not to the container itself.
    ''' </summary>
    Friend WithEvents splitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents blueBorderPanel2 As GALVITRO2.PanelBlueBorder
    ''' <summary>
    ''' A RichTextBox holds both plain Text and formatted Rtf. Reading Text drops the formatting,
    ''' and assigning Text replaces any formatting already present.
    ''' </summary>
    Friend WithEvents notesRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents label103 As GALVITRO2.LabelNC
    Friend WithEvents radioButton01 As GALVITRO2.RadioButtonNC
    Friend WithEvents radioButton02 As GALVITRO2.RadioButtonNC
    Friend WithEvents headingUnderline03 As GALVITRO2.HeadingUnderline
    Friend WithEvents radioButton03 As GALVITRO2.RadioButtonNC
    Friend WithEvents panel13 As GALVITRO2.PanelNC
    Friend WithEvents label104 As GALVITRO2.LabelNC
    Friend WithEvents headingUnderline04 As GALVITRO2.HeadingUnderline
    Friend WithEvents panel14 As GALVITRO2.PanelNC
    ''' <summary>
    ''' The ToolStripSeparator fields have no command of their own. They only divide the
    ''' ToolStripMenuItem entries into visual groups, so any click handling belongs on the menu
    ''' items.
    ''' </summary>
    Friend WithEvents menuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents toolStripMenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator01 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripMenuItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator02 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripMenuItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem07 As System.Windows.Forms.ToolStripMenuItem

#Region " Declarations "
    ''' <summary>
    ''' Friend fields can change from any code in the assembly, so their values can differ without
    ''' this class's code running. A Boolean field starts as False, so _isLineModeEnabled reads
    ''' False until something assigns it.
    ''' </summary>
    Friend _isLineModeEnabled As Boolean
    ''' <summary>
    ''' _lineGroupsStructure and _lineGroupsStructure2 are two separate fields of the same
    ''' ChartModel type. Assigning either field leaves the other field unchanged. Both start at that
    ''' type's default value.
    ''' </summary>
    Friend _lineGroupsStructure As ChartModel.LineGroupsStructure
    Friend _lineAddEndsType As ChartModel.LineAddEndsType
    ''' <summary>
    ''' This field's type comes from ChartRenderer, while the neighbouring structure fields use
    ''' ChartModel types. Like them, it holds its type's default until assigned.
    ''' </summary>
    Friend _fillGroupsStructure As ChartRenderer.FillGroupsStructure
    Friend _lineGroupsStructure2 As ChartModel.LineGroupsStructure
    ''' <summary>
    ''' String fields start as Nothing. In Visual Basic, a comparison such as _titleText = "" is
    ''' True for Nothing, but calling a member such as _titleText.Length on Nothing throws.
    ''' String.IsNullOrEmpty handles both cases when reading _fileNameText or _titleText.
    ''' </summary>
    Friend _fileNameText As String
    Friend _titleText As String
    ''' <summary>
    ''' Integer fields start at 0, so an unassigned _leftMargin or _topMargin reads 0, not an error
    ''' or a missing value.
    ''' </summary>
    Friend _leftMargin As Integer
    Friend _topMargin As Integer
    ''' <summary>
    ''' These three Friend Boolean flags each start False. A flag reads True only after some code in
    ''' the assembly sets it.
    ''' </summary>
    Friend _isFillEnabled As Boolean
    Friend _isBorderEnabled As Boolean
    Friend _isShadowEnabled As Boolean
    ''' <summary>
    ''' The Private fields from here down are reachable only from code inside this class, so other
    ''' forms cannot change them directly. _selectedIndex starts at 0.
    ''' </summary>
    Private _selectedIndex As Integer
    ''' <summary>
    ''' _isLoaded starts False and, being Private, can be set True only by code inside this class.
    ''' </summary>
    Private _isLoaded As Boolean
    ''' <summary>
    ''' _lineWidth, _lineStyle and _lineColorIndex are Private Integers that each start at 0. They
    ''' are separate from the Friend fields above, so changing one group has no effect on the other.
    ''' </summary>
    Private _lineWidth As Integer
    Private _lineStyle As Integer
    Private _lineColorIndex As Integer
    ''' <summary>
    ''' The array is declared without a size, so the field is Nothing, not an empty array. Reading
    ''' Length, indexing it, or using it in a For Each loop throws NullReferenceException until an
    ''' array is assigned.
    ''' </summary>
    Private _splitButtons As GALVITRO2.SplitButton()
    ''' <summary>
    ''' _isUpdating is a Private Boolean that starts False. Only code inside this class can switch
    ''' it on or off.
    ''' </summary>
    Private _isUpdating As Boolean
#End Region

End Class
