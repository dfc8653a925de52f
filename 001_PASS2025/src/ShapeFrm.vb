' Declares the controls of a Windows Forms form and the private state that goes with them. The
' controls are custom buttons numbered 1 through 233, a combo box, several panels, five labels, a
' text box and a context menu strip. Each control is held in a WithEvents field. After the
' controls come fields that track an orange button and its position in an array of such buttons,
' undo and redo position, a shape index and count, a symbol value, a page index, and ready and
' busy flags. The Integer and Boolean fields start at 0 or False. The WithEvents control fields,
' the two arrays and the container start as Nothing until code assigns them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ShapeFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing until assigned. When an IContainer is disposed, it disposes every component
    ''' added to it, so a component placed in this container is released with it rather than on its
    ''' own.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every WithEvents field lets a method in this class bind to the control with a Handles
    ''' clause. Assigning a new control to a field moves that binding to the new instance, and
    ''' assigning Nothing drops it. Renaming or removing a field breaks, at compile time, every
    ''' Handles clause that names it.
    ''' </summary>
    ''' <summary>
    ''' The buttons are told apart only by their number. Any handler, lookup or array entry keyed to
    ''' a button must be updated if a button is renumbered or removed.
    ''' </summary>
    Friend WithEvents _ncButton1 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton2 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' The combo box sits between the second and third buttons only in declaration order. The order
    ''' of field declarations has no effect on layout, tab order or which handlers run.
    ''' </summary>
    Friend WithEvents _comboBox1 As GALVITRO2.ComboBoxNC
    Friend WithEvents _ncButton3 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton4 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton5 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton6 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton7 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton8 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton9 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton10 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton11 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton12 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton13 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton14 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton15 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton16 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton17 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton18 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton19 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton20 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton21 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton22 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton23 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton24 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton25 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton26 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton27 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton28 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton29 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton30 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton31 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton32 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton33 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton34 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton35 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton36 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton37 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton38 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton39 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton40 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton41 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton42 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton43 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton44 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton45 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton46 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton47 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton48 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton49 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton50 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton51 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton52 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton53 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton54 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton55 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton56 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton57 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton58 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton59 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton60 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton61 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton62 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton63 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton64 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton65 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton66 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton67 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton68 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton69 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton70 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton71 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton72 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton73 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton74 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton75 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton76 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton77 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton78 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton79 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton80 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton81 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton82 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton83 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton84 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton85 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton86 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton87 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton88 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton89 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton90 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton91 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton92 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton93 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton94 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton95 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton96 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton97 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton98 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton99 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton100 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton101 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton102 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' A panel type declared among the buttons. As with the combo box, its position in this list is
    ''' only declaration order and does not place the buttons inside it.
    ''' </summary>
    Friend WithEvents _ncPanel2 As GALVITRO2.PanelNC
    Friend WithEvents _ncButton103 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton104 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton105 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton106 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton107 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton108 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton109 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton110 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton111 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton112 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton113 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton114 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton115 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton116 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton117 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton118 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton119 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton120 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton121 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton122 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton123 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton124 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton125 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton126 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton127 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton128 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton129 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton130 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton131 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton132 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton133 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton134 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton135 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton136 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton137 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton138 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton139 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton140 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton141 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton142 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton143 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton144 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton145 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton146 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton147 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton148 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton149 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton150 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton151 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton152 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton153 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton154 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton155 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton156 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton157 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton158 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton159 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton160 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton161 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton162 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton163 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton164 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton165 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton166 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton167 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton168 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton169 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton170 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton171 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton172 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton173 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton174 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton175 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton176 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton177 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton178 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton179 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton180 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton181 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton182 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton183 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton184 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton185 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton186 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton187 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton188 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton189 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton190 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton191 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton192 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton193 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton194 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton195 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton196 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton197 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton198 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton199 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton200 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton201 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton202 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton203 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton204 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton205 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton206 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton207 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton208 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton209 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton210 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton211 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton212 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton213 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton214 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton215 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton216 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton217 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton218 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton219 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton220 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton221 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton222 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton223 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton224 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton225 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton226 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton227 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton228 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton229 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton230 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton231 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton232 As GALVITRO2.ButtonNC
    Friend WithEvents _ncButton233 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' The five labels are told apart only by number, like the buttons. Any code that looks one up
    ''' by its field name breaks if a label is renumbered.
    ''' </summary>
    Friend WithEvents _ncLabel1 As GALVITRO2.LabelNC
    Friend WithEvents _ncLabel2 As GALVITRO2.LabelNC
    Friend WithEvents _ncLabel3 As GALVITRO2.LabelNC
    Friend WithEvents _ncLabel4 As GALVITRO2.LabelNC
    Friend WithEvents _ncLabel5 As GALVITRO2.LabelNC
    ''' <summary>
    ''' A ContextMenuStrip does nothing on its own. It appears only when it is assigned to a
    ''' control's ContextMenuStrip property or shown explicitly. Until then, its items can exist
    ''' without ever being reachable by the user.
    ''' </summary>
    Friend WithEvents _contextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _ncTextBox1 As GALVITRO2.TextBoxNC
    Friend WithEvents _ncPanel6 As GALVITRO2.PanelNC
    Friend WithEvents _ncPanel7 As GALVITRO2.PanelNC
    ''' <summary>
    ''' The two blue-border panels are a separate control type from the other panels. A handler
    ''' written for one panel type cannot be attached to the other through a Handles clause unless
    ''' the event signatures match.
    ''' </summary>
    Friend WithEvents _blueBorderPanel4 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _blueBorderPanel5 As GALVITRO2.PanelBlueBorder

#Region "Private Fields"

    ''' <summary>
    ''' This field is not WithEvents, so no Handles clause can bind to the button it refers to. Any
    ''' event of that button must be wired with AddHandler and unwired with RemoveHandler when the
    ''' reference changes; otherwise the old button keeps calling the handler.
    ''' </summary>
    Private _currentOrangeButton As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' Starts at 0, which is also the first valid index of a zero-based array. So the default value
    ''' alone cannot tell "not yet set" apart from "first orange button". With a 3-element array,
    ''' valid values are 0 to 2, and using 3 as an index throws IndexOutOfRangeException.
    ''' </summary>
    Private _orangeIndex As Integer
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until an array is created and assigned. Reading
    ''' Length or indexing it before then throws NullReferenceException.
    ''' </summary>
    Private _orangeButtons As GALVITRO2.ButtonOrange()
    ''' <summary>
    ''' Friend, so any code in the same assembly can read or set it. It starts False.
    ''' </summary>
    Friend _isReady As Boolean
    Private _mode As Integer
    ''' <summary>
    ''' Friend, so code elsewhere in the assembly can read or replace it directly. Its type is
    ''' declared outside this form.
    ''' </summary>
    Friend _symbol As ChartModel.SymbolStructure
    ''' <summary>
    ''' Both start at 0. Nothing in these declarations ties the index to the count, so code that
    ''' changes one must keep the other consistent itself. For example, with a count of 0, an index
    ''' of 0 points at no element of a zero-based collection.
    ''' </summary>
    Friend _shapeIndex As Integer
    Friend _shapeCount As Integer
    ''' <summary>
    ''' The undo index and redo depth both start at 0, and the redo flag starts False. As with the
    ''' shape fields, nothing here keeps the three in step, so code that updates one has to update
    ''' the others.
    ''' </summary>
    Private _undoIndex As Integer
    Private _redoActive As Boolean
    Private _redoDepth As Integer
    ''' <summary>
    ''' An array of a different button type from the numbered ButtonNC fields. Placing a control in
    ''' this array adds no WithEvents binding, and the array is Nothing until it is created.
    ''' </summary>
    Private _buttons As Button()
    ''' <summary>
    ''' Starts at 0 and is stored per form instance, so two open instances of this form keep
    ''' separate counts.
    ''' </summary>
    Private _lastClickCount As Integer
    ''' <summary>
    ''' Starts at 0. Because it is an Integer rather than an Enum, any Integer value can be
    ''' assigned. Code that branches on it must handle values it does not expect.
    ''' </summary>
    Private _saveState As Integer
    Private _z As Integer
    ''' <summary>
    ''' Starts at 0. It is private to this form, so any other form that needs the current page must
    ''' be given it through a member of this class.
    ''' </summary>
    Private _pageIndex As Integer
    ''' <summary>
    ''' Starts False. Windows Forms raises control events on the thread that owns the form, so a
    ''' handler that sets this flag and later clears it keeps it set for the whole time that handler
    ''' runs.
    ''' </summary>
    Private _isBusy As Boolean

#End Region

End Class
