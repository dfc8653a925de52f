Option Explicit On
Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ColorChooserFrm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private Components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Reassigning a WithEvents field moves its Handles-clause handlers: they are detached from the
    ''' old control and attached to the new one. Setting the field to Nothing detaches them.
    ''' </summary>
    Friend WithEvents PreviewPictureBox01 As GALVITRO2.PictureBoxNC
    Friend WithEvents InfoLabel01 As GALVITRO2.LabelNC
    Friend WithEvents PreviewPictureBox02 As GALVITRO2.PictureBoxNC
    Friend WithEvents InfoLabel02 As GALVITRO2.LabelNC
    Friend WithEvents InfoLabel03 As GALVITRO2.LabelNC
    ''' <summary>
    ''' A Handles clause can name events of several of these buttons at once. The sender argument
    ''' then tells which button raised the event, so a shared handler must check sender before it
    ''' acts on one particular button.
    ''' </summary>
    Friend WithEvents ActionButton01 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton02 As GALVITRO2.ButtonNC
    Friend WithEvents InfoLabel04 As GALVITRO2.LabelNC
    Friend WithEvents PreviewPictureBox03 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox04 As GALVITRO2.PictureBoxNC
    ''' <summary>
    ''' Under Option Strict On, putting a value from these spin boxes into an Integer or a Color
    ''' component needs an explicit conversion if the control exposes its value as another numeric
    ''' type, such as Decimal.
    ''' </summary>
    Friend WithEvents ValueSpinBox01 As GALVITRO2.SpinBoxNC
    Friend WithEvents ValueSpinBox02 As GALVITRO2.SpinBoxNC
    Friend WithEvents ValueSpinBox03 As GALVITRO2.SpinBoxNC
    Friend WithEvents InfoLabel05 As GALVITRO2.LabelNC
    Friend WithEvents InfoLabel06 As GALVITRO2.LabelNC
    Friend WithEvents InfoLabel07 As GALVITRO2.LabelNC
    Friend WithEvents ModeRadioButton01 As GALVITRO2.RadioButtonNC
    Friend WithEvents ModeRadioButton02 As GALVITRO2.RadioButtonNC
    Friend WithEvents ActionButton03 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' If PanelNC is a container like Panel, controls placed in it belong to its Controls
    ''' collection rather than the form's. A search through Me.Controls alone then misses them and
    ''' has to recurse into each panel.
    ''' </summary>
    Friend WithEvents PanelA As GALVITRO2.PanelNC
    Friend WithEvents PreviewPictureBox05 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox06 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox07 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox08 As GALVITRO2.PictureBoxNC
    Friend WithEvents PanelB As GALVITRO2.PanelNC
    Friend WithEvents ActionButton04 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' The PreviewPictureBox fields run from 01 to 137 with no gaps, and each is its own field.
    ''' Code that treats them alike cannot loop over them by name and needs them gathered into a
    ''' collection, such as the arrays declared below.
    ''' </summary>
    Friend WithEvents PreviewPictureBox09 As GALVITRO2.PictureBoxNC
    Friend WithEvents ActionButton05 As GALVITRO2.ButtonNC
    Friend WithEvents ValueSpinBox04 As GALVITRO2.SpinBoxNC
    Friend WithEvents InfoLabel08 As GALVITRO2.LabelNC
    Friend WithEvents ActionButton06 As GALVITRO2.ButtonNC
    Friend WithEvents PreviewPictureBox10 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox11 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox12 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox13 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox14 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox15 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox16 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox17 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox18 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox19 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox20 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox21 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox22 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox23 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox24 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox25 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox26 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox27 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox28 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox29 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox30 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox31 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox32 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox33 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox34 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox35 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox36 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox37 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox38 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox39 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox40 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox41 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox42 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox43 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox44 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox45 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox46 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox47 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox48 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox49 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox50 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox51 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox52 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox53 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox54 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox55 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox56 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox57 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox58 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox59 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox60 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox61 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox62 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox63 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox64 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox65 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox66 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox67 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox68 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox69 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox70 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox71 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox72 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox73 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox74 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox75 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox76 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox77 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox78 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox79 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox80 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox81 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox82 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox83 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox84 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox85 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox86 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox87 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox88 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox89 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox90 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox91 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox92 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox93 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox94 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox95 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox96 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox97 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox98 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox99 As GALVITRO2.PictureBoxNC
    ''' <summary>
    ''' Storing these controls in the PictureBox arrays below compiles only if PictureBoxNC derives
    ''' from System.Windows.Forms.PictureBox. Reading one back as a PictureBoxNC then needs
    ''' DirectCast or CType under Option Strict On.
    ''' </summary>
    Friend WithEvents PreviewPictureBox100 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox101 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox102 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox103 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox104 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox105 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox106 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox107 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox108 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox109 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox110 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox111 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox112 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox113 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox114 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox115 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox116 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox117 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox118 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox119 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox120 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox121 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox122 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox123 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox124 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox125 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox126 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox127 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox128 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox129 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox130 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox131 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox132 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox133 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox134 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox135 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox136 As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPictureBox137 As GALVITRO2.PictureBoxNC
    Friend WithEvents InfoLabel09 As GALVITRO2.LabelNC
    Friend WithEvents InfoLabel10 As GALVITRO2.LabelNC
    Friend WithEvents InfoLabel11 As GALVITRO2.LabelNC
    ''' <summary>
    ''' The TabControlNC and the TabPage fields below are separate references. A page field keeps
    ''' pointing at its page even after that page is removed from the control's TabPages collection,
    ''' so holding the field does not mean the page is shown.
    ''' </summary>
    Friend WithEvents MainTabControl As GALVITRO2.TabControlNC
    ''' <summary>
    ''' Controls on a TabPage that has not yet been displayed may not have window handles yet. Code
    ''' that needs a handle, for example to draw on a control or to call Invoke on it, should not
    ''' assume one exists before the page is selected.
    ''' </summary>
    Friend WithEvents BasicColorsTab As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' CustomColorsTab and CustomColorsTabPage are two distinct fields of the same type, and
    ''' assigning one does not change the other. Code must use whichever field actually refers to
    ''' the page it means to change.
    ''' </summary>
    Friend WithEvents CustomColorsTab As System.Windows.Forms.TabPage
    Friend WithEvents InfoLabel12 As GALVITRO2.LabelNC
    Friend WithEvents InfoLabel13 As GALVITRO2.LabelNC
    Friend WithEvents InfoLabel14 As GALVITRO2.LabelNC
    ''' <summary>
    ''' ValueSpinBox05 to 07 form a second set of three alongside ValueSpinBox01 to 03. A value
    ''' entered in one set does not reach the other unless code copies it across.
    ''' </summary>
    Friend WithEvents ValueSpinBox05 As GALVITRO2.SpinBoxNC
    Friend WithEvents ValueSpinBox06 As GALVITRO2.SpinBoxNC
    Friend WithEvents ValueSpinBox07 As GALVITRO2.SpinBoxNC
    Friend WithEvents InfoLabel15 As GALVITRO2.LabelNC
    ''' <summary>
    ''' ToolTip is a component, not a control, so it never appears in any Controls collection. Its
    ''' text is attached to each control with SetToolTip, and one ToolTip can serve every control on
    ''' the form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' A nested control's Location is measured from its parent's client area, not from the form.
    ''' Moving a control between these panels without adjusting Location therefore shifts where it
    ''' appears.
    ''' </summary>
    Friend WithEvents PanelC As GALVITRO2.PanelNC
    ''' <summary>
    ''' PanelBlueBorder and PanelFormBack are declared as types separate from PanelNC. These fields
    ''' therefore accept only objects of their own declared type or of a type derived from it.
    ''' </summary>
    Friend WithEvents BlueBorderPanelA As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelD As GALVITRO2.PanelNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents PanelE As GALVITRO2.PanelNC
    Friend WithEvents BlueBorderPanelB As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelF As GALVITRO2.PanelNC
    Friend WithEvents PanelG As GALVITRO2.PanelNC
    Friend WithEvents CustomColorsTabPage As System.Windows.Forms.TabPage
    Friend WithEvents InfoLabel16 As GALVITRO2.LabelNC
    ''' <summary>
    ''' Changing this field's type from GALVITRO2.ListBoxColors changes which events Handles clauses
    ''' in this class can name. Any handler that names an event the new type lacks stops compiling.
    ''' </summary>
    Friend WithEvents ColorListBox As GALVITRO2.ListBoxColors

    ''' <summary>
    ''' These arrays are not declared WithEvents, so Handles clauses cannot bind to their elements
    ''' and events of controls held here need AddHandler. Declared without bounds, each is Nothing
    ''' until an array is assigned, and indexing it before then throws NullReferenceException.
    ''' </summary>
    Public BasicColorsPB() As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Its elements are typed as the base PictureBox. Members that only a derived control type
    ''' offers need a cast before use, and Option Strict On rejects an implicit one.
    ''' </summary>
    Public RecentColorsPB() As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' ReDim without Preserve discards an array's contents and leaves every element Nothing. ReDim
    ''' Preserve keeps the existing elements but can change only the last dimension.
    ''' </summary>
    Public PicBox() As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Color is a structure, so a newly sized array holds Color.Empty in every element until
    ''' filled. Color.Empty reports IsEmpty True, which a color built from ARGB values never does,
    ''' so unfilled entries can be told apart from real colors.
    ''' </summary>
    Public BasicColors() As System.Drawing.Color


    ''' <summary>
    ''' As a structure this starts as Color.Empty, so IsEmpty shows whether a color was ever stored
    ''' here. Read it together with Cancelled.
    ''' </summary>
    Public MyColor As System.Drawing.Color 'The chosen color

    ''' <summary>
    ''' Being Private, this flag can be set and read only by code in ColorChooserFrm, across all of
    ''' its partial parts. It starts False.
    ''' </summary>
    Private _isLoading As Boolean
    ''' <summary>
    ''' These are plain public fields with no property behind them. Any code holding the form can
    ''' change them, and no validation or notification runs when it does. The Integer fields start
    ''' at 0 and the Boolean fields start False.
    ''' </summary>
    Public MouseIsDown As Boolean
    ''' <summary>
    ''' MouseIsDown and MouseIsDownQuad are independent. Nothing in these declarations stops both
    ''' from being True at once, so code that reads one cannot infer the other.
    ''' </summary>
    Public MouseIsDownQuad As Boolean
    ''' <summary>
    ''' Because 0 is a valid coordinate and also the starting value, a 0 here does not show whether
    ''' a position was ever recorded. Under Option Strict On, storing a Single or Double coordinate
    ''' here needs an explicit conversion.
    ''' </summary>
    Public CursorY As Integer

    ''' <summary>
    ''' Unlike a Point, CursorXYX and CursorXYY can be set one at a time. Code that needs them as a
    ''' pair must assign both before anything reads them.
    ''' </summary>
    Public CursorXYX As Integer
    Public CursorXYY As Integer


    ''' <summary>
    ''' Being Public and starting False, this flag can be set by any code that holds the form, even
    ''' before the form is shown.
    ''' </summary>
    Public ColorWheelLoadFlag As Boolean

    ''' <summary>
    ''' ColorConverter here names a type with a nested ColorComponents member.
    ''' System.Drawing.ColorConverter has no such member, so a change of imports that makes the name
    ''' ambiguous stops this line from compiling.
    ''' </summary>
    Private _currentColor As ColorConverter.ColorComponents
    ''' <summary>
    ''' Assigning one of these fields to the other copies the data only if ColorComponents is a
    ''' structure. If it is a class, both fields then refer to the same object, and a change made
    ''' through one shows through the other.
    ''' </summary>
    Private _numericColor As ColorConverter.ColorComponents

    ''' <summary>
    ''' Setting this flag raises no event, so code that depends on a change must read it again
    ''' rather than wait to be told.
    ''' </summary>
    Public bHandled As Boolean

    ''' <summary>
    ''' Incrementing past Integer.MaxValue throws OverflowException. If the project disables integer
    ''' overflow checks, the value instead wraps to Integer.MinValue.
    ''' </summary>
    Private _animationStep As Integer

    ''' <summary>
    ''' These slot fields are Private Integers that start at 0, so only code in this class can
    ''' change them. A 0 cannot be told apart from a value stored on purpose.
    ''' </summary>
    Private _colorSlot2 As Integer
    Private _colorSlot3 As Integer
    Private _colorSlot4 As Integer
    Private _colorSlot5 As Integer


    ''' <summary>
    ''' A Boolean field starts False, and a caller sees only the last value assigned before it reads
    ''' the field.
    ''' </summary>
    Public Cancelled As Boolean

    ''' <summary>
    ''' This is Friend, unlike the other slot fields, so code elsewhere in the same assembly can
    ''' read and change it. Renaming it or changing its type affects those callers too.
    ''' </summary>
    Friend ColorSlot6 As Integer
    ''' <summary>
    ''' Unlike ColorSlot6 just above, this field is Private, so code elsewhere in the assembly
    ''' cannot read or set it.
    ''' </summary>
    Private _colorSlot7 As Integer

End Class
