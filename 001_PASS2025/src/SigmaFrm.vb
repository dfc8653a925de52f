' Declares, as a designer-generated part of the SigmaFrm form, the child controls and a few state
' fields the form holds. Most controls are GALVITRO2 types (blue-bordered panels, PanelNC
' containers, underlined heading panels, labels, text boxes and radio buttons). They sit alongside
' standard Windows Forms tab pages, tool-strip menu items and separators, and one RichTextBox.
' Every control field is Friend WithEvents, so handlers bound with Handles clauses follow
' whichever instance the field currently holds. The trailing Boolean, Integer and String fields
' have no initializers, so each starts at its type's default until other code assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SigmaFrm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each of these fields reachable from any code in the same assembly, not only
    ''' from the form. WithEvents makes Visual Basic wrap the field in a property. Assigning a
    ''' different control detaches the Handles-bound handlers from the old instance and attaches
    ''' them to the new one. Assigning Nothing leaves them attached to no control at all.
    ''' </summary>
    Friend WithEvents _blueBorderPanel6 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panelNc8 As GALVITRO2.PanelNC
    Friend WithEvents _blueBorderPanel9 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _blueBorderPanel13 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _button14 As GALVITRO2.ButtonNC
    Friend WithEvents _label18 As GALVITRO2.LabelNC
    ''' <summary>
    ''' Declaring the menu items and separators in this order does not fix their order on screen. A
    ''' ToolStrip shows items in the order they sit in its Items or DropDownItems collection. A
    ''' ToolStripSeparator only draws a divider between its neighbours in that collection.
    ''' </summary>
    Friend WithEvents _menuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _menuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _panelNc31 As GALVITRO2.PanelNC
    Friend WithEvents _label32 As GALVITRO2.LabelNC
    Friend WithEvents _blueBorderPanel33 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panelNc34 As GALVITRO2.PanelNC
    Friend WithEvents _blueBorderPanel35 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _headingPanel37 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _panelNc38 As GALVITRO2.PanelNC
    ''' <summary>
    ''' A TabPage shows nothing until it is added to a TabControl's TabPages collection. The order
    ''' of the tabs comes from that collection's order, not from the order of these declarations.
    ''' </summary>
    Friend WithEvents _tabPage39 As System.Windows.Forms.TabPage
    Friend WithEvents _tabPage40 As System.Windows.Forms.TabPage
    Friend WithEvents _tabPage41 As System.Windows.Forms.TabPage
    Friend WithEvents _tabPage42 As System.Windows.Forms.TabPage
    Friend WithEvents _label44 As GALVITRO2.LabelNC
    Friend WithEvents _textBox45 As GALVITRO2.TextBoxNC
    Friend WithEvents _blueBorderPanel46 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panelNc47 As GALVITRO2.PanelNC
    Friend WithEvents _headingPanel48 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _radioButton49 As GALVITRO2.RadioButtonNC
    Friend WithEvents _radioButton50 As GALVITRO2.RadioButtonNC
    Friend WithEvents _panelNc51 As GALVITRO2.PanelNC
    Friend WithEvents _blueBorderPanel53 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panelNc54 As GALVITRO2.PanelNC
    Friend WithEvents _headingPanel55 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _label56 As GALVITRO2.LabelNC
    Friend WithEvents _textBox57 As GALVITRO2.TextBoxNC
    Friend WithEvents _panelNc58 As GALVITRO2.PanelNC
    Friend WithEvents _blueBorderPanel59 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panelNc60 As GALVITRO2.PanelNC
    Friend WithEvents _headingPanel61 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _blueBorderPanel63 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panelNc64 As GALVITRO2.PanelNC
    Friend WithEvents _headingPanel65 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _label66 As GALVITRO2.LabelNC
    Friend WithEvents _label67 As GALVITRO2.LabelNC
    Friend WithEvents _textBox68 As GALVITRO2.TextBoxNC
    Friend WithEvents _label69 As GALVITRO2.LabelNC
    Friend WithEvents _blueBorderPanel71 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panelNc72 As GALVITRO2.PanelNC
    Friend WithEvents _headingPanel73 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _textBox75 As GALVITRO2.TextBoxNC
    Friend WithEvents _blueBorderPanel77 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _headingPanel79 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _label83 As GALVITRO2.LabelNC
    Friend WithEvents _blueBorderPanel85 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panelNc86 As GALVITRO2.PanelNC
    Friend WithEvents _headingPanel87 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _blueBorderPanel90 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _blueBorderPanel93 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _label96 As GALVITRO2.LabelNC
    Friend WithEvents _textBox97 As GALVITRO2.TextBoxNC
    Friend WithEvents _textBox98 As GALVITRO2.TextBoxNC
    Friend WithEvents _blueBorderPanel101 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _headingPanel103 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _label105 As GALVITRO2.LabelNC
    Friend WithEvents _textBox106 As GALVITRO2.TextBoxNC
    Friend WithEvents _textBox107 As GALVITRO2.TextBoxNC
    Friend WithEvents _label108 As GALVITRO2.LabelNC
    Friend WithEvents _headingPanel109 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _label110 As GALVITRO2.LabelNC
    Friend WithEvents _textBox111 As GALVITRO2.TextBoxNC
    Friend WithEvents _blueBorderPanel112 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panelNc113 As GALVITRO2.PanelNC
    Friend WithEvents _label115 As GALVITRO2.LabelNC
    Friend WithEvents _textBox116 As GALVITRO2.TextBoxNC
    Friend WithEvents _panelNc117 As GALVITRO2.PanelNC
    Friend WithEvents _blueBorderPanel118 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _headingPanel120 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _textBox122 As GALVITRO2.TextBoxNC
    Friend WithEvents _textBox123 As GALVITRO2.TextBoxNC
    Friend WithEvents _label124 As GALVITRO2.LabelNC
    Friend WithEvents _blueBorderPanel126 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _headingPanel128 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _label129 As GALVITRO2.LabelNC
    Friend WithEvents _blueBorderPanel130 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panelNc131 As GALVITRO2.PanelNC
    Friend WithEvents _headingPanel132 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _panelNc135 As GALVITRO2.PanelNC
    Friend WithEvents _headingPanel138 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _label139 As GALVITRO2.LabelNC
    Friend WithEvents _textBox140 As GALVITRO2.TextBoxNC
    Friend WithEvents _textBox141 As GALVITRO2.TextBoxNC
    Friend WithEvents _label142 As GALVITRO2.LabelNC
    Friend WithEvents _headingPanel146 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _label147 As GALVITRO2.LabelNC
    Friend WithEvents _label148 As GALVITRO2.LabelNC
    Friend WithEvents _textBox149 As GALVITRO2.TextBoxNC
    Friend WithEvents _textBox150 As GALVITRO2.TextBoxNC
    Friend WithEvents _label151 As GALVITRO2.LabelNC
    Friend WithEvents _headingPanel154 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _label155 As GALVITRO2.LabelNC
    Friend WithEvents _textBox156 As GALVITRO2.TextBoxNC
    Friend WithEvents _label157 As GALVITRO2.LabelNC
    Friend WithEvents _textBox158 As GALVITRO2.TextBoxNC
    Friend WithEvents _panelNc161 As GALVITRO2.PanelNC
    Friend WithEvents _headingPanel162 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _textBox163 As GALVITRO2.TextBoxNC
    Friend WithEvents _label164 As GALVITRO2.LabelNC
    Friend WithEvents _textBox166 As GALVITRO2.TextBoxNC
    Friend WithEvents _blueBorderPanel170 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _headingPanel172 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _radioButton174 As GALVITRO2.RadioButtonNC
    Friend WithEvents _label175 As GALVITRO2.LabelNC
    ''' <summary>
    ''' Unlike the controls around it, this is the plain Windows Forms RichTextBox, so code that
    ''' expects members of an GALVITRO2 control cannot treat it as one.
    ''' </summary>
    Friend WithEvents RichTextBox_Notes4 As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' This fifth TabPage is declared apart from the four above, after the RichTextBox. As with
    ''' those, only its position in a TabControl's TabPages collection decides where its tab
    ''' appears.
    ''' </summary>
    Friend WithEvents _tabPage187 As System.Windows.Forms.TabPage
    Friend WithEvents _headingPanel190 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _label193 As GALVITRO2.LabelNC
    Friend WithEvents _blueBorderPanel196 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panelNc197 As GALVITRO2.PanelNC
    Friend WithEvents _headingPanel198 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _label199 As GALVITRO2.LabelNC
    Friend WithEvents _textBox200 As GALVITRO2.TextBoxNC
    Friend WithEvents _textBox201 As GALVITRO2.TextBoxNC
    Friend WithEvents _label202 As GALVITRO2.LabelNC
    Friend WithEvents _panelNc203 As GALVITRO2.PanelNC
    Friend WithEvents _blueBorderPanel204 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _headingPanel206 As GALVITRO2.PanelHeadingUnderlineTop

    ''' <summary>
    ''' Both flags start False because no initializer is given, so code that tests them before they
    ''' are set sees the form as neither ready nor dirty.
    ''' </summary>
    Private _isReady As Boolean
    Private _isDirty As Boolean
    ''' <summary>
    ''' These Integer fields start at 0 until assigned, so code that reads one before its first
    ''' assignment gets 0 rather than an error.
    ''' </summary>
    Private _pageIndex As Integer
    Private _maxSplitterDistance As Integer
    Private _itemCount As Integer
    ''' <summary>
    ''' The String fields start as Nothing, not as an empty string, so reading Length or calling
    ''' Trim on one before it is assigned throws a NullReferenceException.
    ''' </summary>
    Private _sourceText As String
    Private _targetText As String
    Private _titleText As String
    Private _statusText As String

    ''' <summary>
    ''' Unlike the Private state above, this flag is Friend, so other code in the assembly can read
    ''' and set it directly. It is a plain field, not the form's Visible property: setting it
    ''' neither shows nor hides the form and raises no event, and it starts False.
    ''' </summary>
    Friend _isVisible As Boolean

End Class
