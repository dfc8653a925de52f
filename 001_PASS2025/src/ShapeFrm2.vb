' Declares the field half of a Windows Forms form that is split across partial class files. It
' holds one Friend WithEvents field per control, then a block of Private and Friend state fields.
' The attribute marks the class as maintained by the Windows Forms designer. Every part of the
' partial class reads and writes the same per-instance fields, so state set in one file is seen by
' all others. Each field starts at its type's default value until some code assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ShapeFrm2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Each Friend WithEvents field lets any method in any part of this partial class bind to its
    ''' events with a Handles clause. Renaming a field, or dropping WithEvents, makes every Handles
    ''' clause that names it fail to compile. Friend scope also exposes the control to other code in
    ''' the same assembly, so a rename can break files outside this form too.
    ''' </summary>
    ''' <summary>
    ''' The _button001 to _button074 series is separate from the two-digit _button01 to _button08
    ''' series. A Handles clause or reference must use the exact spelling, so _button001 and
    ''' _button01 are never the same control.
    ''' </summary>
    Friend WithEvents _button001 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' Each WithEvents field is compiled as a property, so assigning a different ButtonNC to
    ''' _button002, or to any later WithEvents field, unhooks Handles-bound handlers from the old
    ''' control and hooks them to the new one. Assigning Nothing only unhooks them.
    ''' </summary>
    Friend WithEvents _button002 As GALVITRO2.ButtonNC
    Friend WithEvents _button003 As GALVITRO2.ButtonNC
    Friend WithEvents _button004 As GALVITRO2.ButtonNC
    Friend WithEvents _button005 As GALVITRO2.ButtonNC
    Friend WithEvents _button006 As GALVITRO2.ButtonNC
    Friend WithEvents _button007 As GALVITRO2.ButtonNC
    Friend WithEvents _button008 As GALVITRO2.ButtonNC
    Friend WithEvents _button009 As GALVITRO2.ButtonNC
    Friend WithEvents _button010 As GALVITRO2.ButtonNC
    Friend WithEvents _button011 As GALVITRO2.ButtonNC
    Friend WithEvents _button012 As GALVITRO2.ButtonNC
    Friend WithEvents _button013 As GALVITRO2.ButtonNC
    Friend WithEvents _button014 As GALVITRO2.ButtonNC
    Friend WithEvents _button015 As GALVITRO2.ButtonNC
    Friend WithEvents _button016 As GALVITRO2.ButtonNC
    Friend WithEvents _button017 As GALVITRO2.ButtonNC
    Friend WithEvents _button018 As GALVITRO2.ButtonNC
    Friend WithEvents _button019 As GALVITRO2.ButtonNC
    Friend WithEvents _button020 As GALVITRO2.ButtonNC
    Friend WithEvents _button021 As GALVITRO2.ButtonNC
    Friend WithEvents _button022 As GALVITRO2.ButtonNC
    Friend WithEvents _button023 As GALVITRO2.ButtonNC
    Friend WithEvents _button024 As GALVITRO2.ButtonNC
    Friend WithEvents _button025 As GALVITRO2.ButtonNC
    Friend WithEvents _button026 As GALVITRO2.ButtonNC
    Friend WithEvents _button027 As GALVITRO2.ButtonNC
    Friend WithEvents _button028 As GALVITRO2.ButtonNC
    Friend WithEvents _button029 As GALVITRO2.ButtonNC
    Friend WithEvents _button030 As GALVITRO2.ButtonNC
    Friend WithEvents _button031 As GALVITRO2.ButtonNC
    Friend WithEvents _button032 As GALVITRO2.ButtonNC
    Friend WithEvents _button033 As GALVITRO2.ButtonNC
    Friend WithEvents _button034 As GALVITRO2.ButtonNC
    Friend WithEvents _button035 As GALVITRO2.ButtonNC
    Friend WithEvents _button036 As GALVITRO2.ButtonNC
    Friend WithEvents _button037 As GALVITRO2.ButtonNC
    Friend WithEvents _button038 As GALVITRO2.ButtonNC
    Friend WithEvents _button039 As GALVITRO2.ButtonNC
    Friend WithEvents _button040 As GALVITRO2.ButtonNC
    Friend WithEvents _button041 As GALVITRO2.ButtonNC
    Friend WithEvents _button042 As GALVITRO2.ButtonNC
    Friend WithEvents _button043 As GALVITRO2.ButtonNC
    Friend WithEvents _button044 As GALVITRO2.ButtonNC
    Friend WithEvents _button045 As GALVITRO2.ButtonNC
    Friend WithEvents _button046 As GALVITRO2.ButtonNC
    Friend WithEvents _button047 As GALVITRO2.ButtonNC
    Friend WithEvents _button048 As GALVITRO2.ButtonNC
    Friend WithEvents _button049 As GALVITRO2.ButtonNC
    Friend WithEvents _button050 As GALVITRO2.ButtonNC
    Friend WithEvents _button051 As GALVITRO2.ButtonNC
    Friend WithEvents _button052 As GALVITRO2.ButtonNC
    Friend WithEvents _button053 As GALVITRO2.ButtonNC
    Friend WithEvents _button054 As GALVITRO2.ButtonNC
    Friend WithEvents _button055 As GALVITRO2.ButtonNC
    Friend WithEvents _button056 As GALVITRO2.ButtonNC
    Friend WithEvents _button057 As GALVITRO2.ButtonNC
    Friend WithEvents _button058 As GALVITRO2.ButtonNC
    Friend WithEvents _button059 As GALVITRO2.ButtonNC
    Friend WithEvents _button060 As GALVITRO2.ButtonNC
    Friend WithEvents _button061 As GALVITRO2.ButtonNC
    Friend WithEvents _button062 As GALVITRO2.ButtonNC
    Friend WithEvents _button063 As GALVITRO2.ButtonNC
    Friend WithEvents _button064 As GALVITRO2.ButtonNC
    Friend WithEvents _button065 As GALVITRO2.ButtonNC
    Friend WithEvents _button066 As GALVITRO2.ButtonNC
    Friend WithEvents _button067 As GALVITRO2.ButtonNC
    Friend WithEvents _button068 As GALVITRO2.ButtonNC
    Friend WithEvents _button069 As GALVITRO2.ButtonNC
    Friend WithEvents _button070 As GALVITRO2.ButtonNC
    Friend WithEvents _button071 As GALVITRO2.ButtonNC
    Friend WithEvents _button072 As GALVITRO2.ButtonNC
    Friend WithEvents _button073 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' _button074 ends the three-digit run that starts at _button001. The declarations then switch
    ''' to the two-digit _button01 series, and no fields named _button075 through _button082 are
    ''' declared.
    ''' </summary>
    Friend WithEvents _button074 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' Where a field sits in this list has no effect on layout, tab order or z-order. Those come
    ''' from property values and from the order controls are added to their containers, not from
    ''' declaration order.
    ''' </summary>
    Friend WithEvents _button01 As GALVITRO2.ButtonNC
    Friend WithEvents _button02 As GALVITRO2.ButtonNC
    Friend WithEvents _button03 As GALVITRO2.ButtonNC
    Friend WithEvents _button04 As GALVITRO2.ButtonNC
    Friend WithEvents _button05 As GALVITRO2.ButtonNC
    Friend WithEvents _button06 As GALVITRO2.ButtonNC
    Friend WithEvents _button07 As GALVITRO2.ButtonNC
    Friend WithEvents _button08 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' _button083 resumes the three-digit numbering after the two-digit block. Code that looks
    ''' fields up by a generated name, for example through reflection, finds nothing for 075 to 082.
    ''' </summary>
    Friend WithEvents _button083 As GALVITRO2.ButtonNC
    Friend WithEvents _button084 As GALVITRO2.ButtonNC
    Friend WithEvents _button085 As GALVITRO2.ButtonNC
    Friend WithEvents _button086 As GALVITRO2.ButtonNC
    Friend WithEvents _button087 As GALVITRO2.ButtonNC
    Friend WithEvents _button088 As GALVITRO2.ButtonNC
    Friend WithEvents _button089 As GALVITRO2.ButtonNC
    Friend WithEvents _button090 As GALVITRO2.ButtonNC
    Friend WithEvents _button091 As GALVITRO2.ButtonNC
    Friend WithEvents _button092 As GALVITRO2.ButtonNC
    Friend WithEvents _button093 As GALVITRO2.ButtonNC
    Friend WithEvents _button094 As GALVITRO2.ButtonNC
    Friend WithEvents _button095 As GALVITRO2.ButtonNC
    Friend WithEvents _button096 As GALVITRO2.ButtonNC
    Friend WithEvents _button097 As GALVITRO2.ButtonNC
    Friend WithEvents _button098 As GALVITRO2.ButtonNC
    Friend WithEvents _button099 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' From here on names have three digits and no leading zero, so a zero-padded width-3 format
    ''' matches every three-digit field in this file. For example, 83 formatted with "000" gives
    ''' "083" and 100 gives "100".
    ''' </summary>
    Friend WithEvents _button100 As GALVITRO2.ButtonNC
    Friend WithEvents _button101 As GALVITRO2.ButtonNC
    Friend WithEvents _button102 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' _spinBox is the only SpinBoxNC field in the class. Like the buttons, it can be named in
    ''' Handles clauses because it is declared WithEvents.
    ''' </summary>
    Friend WithEvents _spinBox As GALVITRO2.SpinBoxNC
    ''' <summary>
    ''' _panel and _panel07 are both PanelNC. The class declares no _panel01 to _panel06, so the 07
    ''' suffix does not index a series here.
    ''' </summary>
    Friend WithEvents _panel As GALVITRO2.PanelNC
    ''' <summary>
    ''' The run from _button103 to _button234 is unbroken: 234 - 103 + 1 = 132 fields, each of type
    ''' ButtonNC.
    ''' </summary>
    Friend WithEvents _button103 As GALVITRO2.ButtonNC
    Friend WithEvents _button104 As GALVITRO2.ButtonNC
    Friend WithEvents _button105 As GALVITRO2.ButtonNC
    Friend WithEvents _button106 As GALVITRO2.ButtonNC
    Friend WithEvents _button107 As GALVITRO2.ButtonNC
    Friend WithEvents _button108 As GALVITRO2.ButtonNC
    Friend WithEvents _button109 As GALVITRO2.ButtonNC
    Friend WithEvents _button110 As GALVITRO2.ButtonNC
    Friend WithEvents _button111 As GALVITRO2.ButtonNC
    Friend WithEvents _button112 As GALVITRO2.ButtonNC
    Friend WithEvents _button113 As GALVITRO2.ButtonNC
    Friend WithEvents _button114 As GALVITRO2.ButtonNC
    Friend WithEvents _button115 As GALVITRO2.ButtonNC
    Friend WithEvents _button116 As GALVITRO2.ButtonNC
    Friend WithEvents _button117 As GALVITRO2.ButtonNC
    Friend WithEvents _button118 As GALVITRO2.ButtonNC
    Friend WithEvents _button119 As GALVITRO2.ButtonNC
    Friend WithEvents _button120 As GALVITRO2.ButtonNC
    Friend WithEvents _button121 As GALVITRO2.ButtonNC
    Friend WithEvents _button122 As GALVITRO2.ButtonNC
    Friend WithEvents _button123 As GALVITRO2.ButtonNC
    Friend WithEvents _button124 As GALVITRO2.ButtonNC
    Friend WithEvents _button125 As GALVITRO2.ButtonNC
    Friend WithEvents _button126 As GALVITRO2.ButtonNC
    Friend WithEvents _button127 As GALVITRO2.ButtonNC
    Friend WithEvents _button128 As GALVITRO2.ButtonNC
    Friend WithEvents _button129 As GALVITRO2.ButtonNC
    Friend WithEvents _button130 As GALVITRO2.ButtonNC
    Friend WithEvents _button131 As GALVITRO2.ButtonNC
    Friend WithEvents _button132 As GALVITRO2.ButtonNC
    Friend WithEvents _button133 As GALVITRO2.ButtonNC
    Friend WithEvents _button134 As GALVITRO2.ButtonNC
    Friend WithEvents _button135 As GALVITRO2.ButtonNC
    Friend WithEvents _button136 As GALVITRO2.ButtonNC
    Friend WithEvents _button137 As GALVITRO2.ButtonNC
    Friend WithEvents _button138 As GALVITRO2.ButtonNC
    Friend WithEvents _button139 As GALVITRO2.ButtonNC
    Friend WithEvents _button140 As GALVITRO2.ButtonNC
    Friend WithEvents _button141 As GALVITRO2.ButtonNC
    Friend WithEvents _button142 As GALVITRO2.ButtonNC
    Friend WithEvents _button143 As GALVITRO2.ButtonNC
    Friend WithEvents _button144 As GALVITRO2.ButtonNC
    Friend WithEvents _button145 As GALVITRO2.ButtonNC
    Friend WithEvents _button146 As GALVITRO2.ButtonNC
    Friend WithEvents _button147 As GALVITRO2.ButtonNC
    Friend WithEvents _button148 As GALVITRO2.ButtonNC
    Friend WithEvents _button149 As GALVITRO2.ButtonNC
    Friend WithEvents _button150 As GALVITRO2.ButtonNC
    Friend WithEvents _button151 As GALVITRO2.ButtonNC
    Friend WithEvents _button152 As GALVITRO2.ButtonNC
    Friend WithEvents _button153 As GALVITRO2.ButtonNC
    Friend WithEvents _button154 As GALVITRO2.ButtonNC
    Friend WithEvents _button155 As GALVITRO2.ButtonNC
    Friend WithEvents _button156 As GALVITRO2.ButtonNC
    Friend WithEvents _button157 As GALVITRO2.ButtonNC
    Friend WithEvents _button158 As GALVITRO2.ButtonNC
    Friend WithEvents _button159 As GALVITRO2.ButtonNC
    Friend WithEvents _button160 As GALVITRO2.ButtonNC
    Friend WithEvents _button161 As GALVITRO2.ButtonNC
    Friend WithEvents _button162 As GALVITRO2.ButtonNC
    Friend WithEvents _button163 As GALVITRO2.ButtonNC
    Friend WithEvents _button164 As GALVITRO2.ButtonNC
    Friend WithEvents _button165 As GALVITRO2.ButtonNC
    Friend WithEvents _button166 As GALVITRO2.ButtonNC
    Friend WithEvents _button167 As GALVITRO2.ButtonNC
    Friend WithEvents _button168 As GALVITRO2.ButtonNC
    Friend WithEvents _button169 As GALVITRO2.ButtonNC
    Friend WithEvents _button170 As GALVITRO2.ButtonNC
    Friend WithEvents _button171 As GALVITRO2.ButtonNC
    Friend WithEvents _button172 As GALVITRO2.ButtonNC
    Friend WithEvents _button173 As GALVITRO2.ButtonNC
    Friend WithEvents _button174 As GALVITRO2.ButtonNC
    Friend WithEvents _button175 As GALVITRO2.ButtonNC
    Friend WithEvents _button176 As GALVITRO2.ButtonNC
    Friend WithEvents _button177 As GALVITRO2.ButtonNC
    Friend WithEvents _button178 As GALVITRO2.ButtonNC
    Friend WithEvents _button179 As GALVITRO2.ButtonNC
    Friend WithEvents _button180 As GALVITRO2.ButtonNC
    Friend WithEvents _button181 As GALVITRO2.ButtonNC
    Friend WithEvents _button182 As GALVITRO2.ButtonNC
    Friend WithEvents _button183 As GALVITRO2.ButtonNC
    Friend WithEvents _button184 As GALVITRO2.ButtonNC
    Friend WithEvents _button185 As GALVITRO2.ButtonNC
    Friend WithEvents _button186 As GALVITRO2.ButtonNC
    Friend WithEvents _button187 As GALVITRO2.ButtonNC
    Friend WithEvents _button188 As GALVITRO2.ButtonNC
    Friend WithEvents _button189 As GALVITRO2.ButtonNC
    Friend WithEvents _button190 As GALVITRO2.ButtonNC
    Friend WithEvents _button191 As GALVITRO2.ButtonNC
    Friend WithEvents _button192 As GALVITRO2.ButtonNC
    Friend WithEvents _button193 As GALVITRO2.ButtonNC
    Friend WithEvents _button194 As GALVITRO2.ButtonNC
    Friend WithEvents _button195 As GALVITRO2.ButtonNC
    Friend WithEvents _button196 As GALVITRO2.ButtonNC
    Friend WithEvents _button197 As GALVITRO2.ButtonNC
    Friend WithEvents _button198 As GALVITRO2.ButtonNC
    Friend WithEvents _button199 As GALVITRO2.ButtonNC
    Friend WithEvents _button200 As GALVITRO2.ButtonNC
    Friend WithEvents _button201 As GALVITRO2.ButtonNC
    Friend WithEvents _button202 As GALVITRO2.ButtonNC
    Friend WithEvents _button203 As GALVITRO2.ButtonNC
    Friend WithEvents _button204 As GALVITRO2.ButtonNC
    Friend WithEvents _button205 As GALVITRO2.ButtonNC
    Friend WithEvents _button206 As GALVITRO2.ButtonNC
    Friend WithEvents _button207 As GALVITRO2.ButtonNC
    Friend WithEvents _button208 As GALVITRO2.ButtonNC
    Friend WithEvents _button209 As GALVITRO2.ButtonNC
    Friend WithEvents _button210 As GALVITRO2.ButtonNC
    Friend WithEvents _button211 As GALVITRO2.ButtonNC
    Friend WithEvents _button212 As GALVITRO2.ButtonNC
    Friend WithEvents _button213 As GALVITRO2.ButtonNC
    Friend WithEvents _button214 As GALVITRO2.ButtonNC
    Friend WithEvents _button215 As GALVITRO2.ButtonNC
    Friend WithEvents _button216 As GALVITRO2.ButtonNC
    Friend WithEvents _button217 As GALVITRO2.ButtonNC
    Friend WithEvents _button218 As GALVITRO2.ButtonNC
    Friend WithEvents _button219 As GALVITRO2.ButtonNC
    Friend WithEvents _button220 As GALVITRO2.ButtonNC
    Friend WithEvents _button221 As GALVITRO2.ButtonNC
    Friend WithEvents _button222 As GALVITRO2.ButtonNC
    Friend WithEvents _button223 As GALVITRO2.ButtonNC
    Friend WithEvents _button224 As GALVITRO2.ButtonNC
    Friend WithEvents _button225 As GALVITRO2.ButtonNC
    Friend WithEvents _button226 As GALVITRO2.ButtonNC
    Friend WithEvents _button227 As GALVITRO2.ButtonNC
    Friend WithEvents _button228 As GALVITRO2.ButtonNC
    Friend WithEvents _button229 As GALVITRO2.ButtonNC
    Friend WithEvents _button230 As GALVITRO2.ButtonNC
    Friend WithEvents _button231 As GALVITRO2.ButtonNC
    Friend WithEvents _button232 As GALVITRO2.ButtonNC
    Friend WithEvents _button233 As GALVITRO2.ButtonNC
    Friend WithEvents _button234 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' The PanelBlueBorder fields are numbered 01 to 05 but are declared with _comboBox012 and
    ''' _panel07 between them. Regrouping the declarations changes nothing at run time.
    ''' </summary>
    Friend WithEvents _blueBorderPanel01 As GALVITRO2.PanelBlueBorder
    ''' <summary>
    ''' _comboBox012 is the only ComboBoxNC field. Its three-digit suffix does not mean other combo
    ''' boxes are declared in this class.
    ''' </summary>
    Friend WithEvents _comboBox012 As GALVITRO2.ComboBoxNC
    Friend WithEvents _blueBorderPanel02 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _blueBorderPanel03 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panel07 As GALVITRO2.PanelNC
    Friend WithEvents _blueBorderPanel04 As GALVITRO2.PanelBlueBorder
    ''' <summary>
    ''' This is the last WithEvents field. None of the fields after this line can be named in a
    ''' Handles clause, so their events can only be wired with AddHandler.
    ''' </summary>
    Friend WithEvents _blueBorderPanel05 As GALVITRO2.PanelBlueBorder

    ''' <summary>
    ''' _orangeButton is not WithEvents. Handlers for it must be attached with AddHandler, and
    ''' replacing the reference leaves those handlers on the old object until RemoveHandler is
    ''' called.
    ''' </summary>
    Private _orangeButton As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' _selectedIndex starts at 0, which is the same value as the first index of a zero-based array
    ''' such as _orangeButtons.
    ''' </summary>
    Private _selectedIndex As Integer
    ''' <summary>
    ''' _orangeButtons is Nothing until assigned, so indexing it or reading Length before then
    ''' throws NullReferenceException. ReDim _orangeButtons(4) makes five elements, at indexes 0 to
    ''' 4.
    ''' </summary>
    Private _orangeButtons() As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' _isReady is Friend, so any code in the same assembly can read and set it directly. It starts
    ''' False.
    ''' </summary>
    Friend _isReady As Boolean
    ''' <summary>
    ''' _pageIndex is Private and starts at 0. It is separate storage from _pageIndex2.
    ''' </summary>
    Private _pageIndex As Integer
    ''' <summary>
    ''' _shapeSymbol is Friend, so other code in the assembly can replace it. Its starting value
    ''' depends on the kind of type ChartModel.SymbolStructure is: a structure starts with
    ''' default-initialized members, while a class reference starts as Nothing.
    ''' </summary>
    Friend _shapeSymbol As ChartModel.SymbolStructure
    ''' <summary>
    ''' _offsetX and _offsetY are Friend Integers that start at 0. Arithmetic that goes past the
    ''' Integer range of -2,147,483,648 to 2,147,483,647 throws OverflowException unless integer
    ''' overflow checks are turned off for the project.
    ''' </summary>
    Friend _offsetX As Integer
    Friend _offsetY As Integer
    ''' <summary>
    ''' _pageCount starts at 0. Integer division by it with the \ operator throws
    ''' DivideByZeroException until it is set to a nonzero value.
    ''' </summary>
    Private _pageCount As Integer
    ''' <summary>
    ''' _isEditing is Private, so only members of this partial class can change it, though they may
    ''' live in any of its files.
    ''' </summary>
    Private _isEditing As Boolean
    ''' <summary>
    ''' _rowCount starts at 0. At that value a loop such as For i = 0 To _rowCount - 1 runs zero
    ''' times, because its end value of -1 is below its start.
    ''' </summary>
    Private _rowCount As Integer
    ''' <summary>
    ''' The elements are typed as Button, not GALVITRO2.ButtonNC, so members found only on ButtonNC
    ''' need a cast when read through this array. The array itself is Nothing until assigned.
    ''' </summary>
    Private _buttons() As Button
    ''' <summary>
    ''' _spinStep is a plain Integer with no link to the _spinBox control. Changing one does not
    ''' update the other.
    ''' </summary>
    Private _spinStep As Integer
    ''' <summary>
    ''' _phase and _loadState are Private Integers that start at 0. Code that branches on either of
    ''' them sees the 0 case before any assignment.
    ''' </summary>
    Private _phase As Integer
    Private _loadState As Integer
    ''' <summary>
    ''' _pageIndex2 is separate storage from _pageIndex, so writing one leaves the other unchanged.
    ''' </summary>
    Private _pageIndex2 As Integer
    ''' <summary>
    ''' _isDirty starts False. Like every field here, it belongs to one form instance, so two open
    ''' ShapeFrm2 windows keep separate values.
    ''' </summary>
    Private _isDirty As Boolean
End Class
