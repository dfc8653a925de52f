Partial Public Class ScatterPlotFrm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that methods can attach to these controls' events through Handles
    ''' clauses. Assigning a new instance to one of these fields moves those handlers onto it and
    ''' detaches them from the old control. Assigning Nothing unhooks them.
    ''' </summary>
    Friend WithEvents Button1 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' Each field below follows the rule stated for Button1 and holds Nothing until a control is
    ''' assigned to it, so reading a property through one of them before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Friend WithEvents Button2 As GALVITRO2.ButtonNC
    Friend WithEvents CheckBox1 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox2 As GALVITRO2.CheckBoxNC
    Friend WithEvents Button3 As GALVITRO2.ButtonNC
    Friend WithEvents Button4 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' Being Friend, these fields can be read or replaced by any code in the same assembly, not
    ''' only by this form; replacing one also moves its Handles-based handlers as described above.
    ''' </summary>
    Friend WithEvents ComboBox1 As GALVITRO2.ComboBoxNC
    Friend WithEvents CheckBox3 As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBox2 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBox3 As GALVITRO2.ComboBoxNC
    Friend WithEvents CheckBox4 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox5 As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBox4 As GALVITRO2.ComboBoxNC
    Friend WithEvents Button5 As GALVITRO2.ButtonNC
    ''' <summary>
    ''' These are instance fields, so each ScatterPlotFrm1 instance holds its own separate set of
    ''' controls, and handlers fire only for the controls of the form that raised the event.
    ''' </summary>
    Friend WithEvents CheckBox6 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox7 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox8 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox9 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox10 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox11 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox12 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox13 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox14 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox15 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox16 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox17 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox18 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox19 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox20 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox21 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox22 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox23 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox24 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox25 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox26 As GALVITRO2.CheckBoxNC
    ''' <summary>
    ''' The SplitButton fields have a different type from the ButtonNC fields, so a Handles clause
    ''' that names one of them must use an event that GALVITRO2.SplitButton itself declares.
    ''' </summary>
    Friend WithEvents SplitButton710 As GALVITRO2.SplitButton
    Friend WithEvents Label1 As GALVITRO2.LabelNC
    Friend WithEvents Label215 As GALVITRO2.LabelNC
    Friend WithEvents Label3 As GALVITRO2.LabelNC
    Friend WithEvents Label4 As GALVITRO2.LabelNC
    Friend WithEvents Label5 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton122 As GALVITRO2.SplitButton
    Friend WithEvents Label6 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton132 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton142 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton152 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton162 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton172 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton182 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton192 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton202 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton212 As GALVITRO2.SplitButton
    Friend WithEvents SplitButton222 As GALVITRO2.SplitButton
    ''' <summary>
    ''' The order of these declarations does not decide layout or tab order; each control's own
    ''' properties and the container it is added to decide both.
    ''' </summary>
    Friend WithEvents Panel1 As GALVITRO2.PanelNC
    Friend WithEvents Panel2 As GALVITRO2.PanelNC
    Friend WithEvents Panel3 As GALVITRO2.PanelNC
    Friend WithEvents Panel4 As GALVITRO2.PanelNC
    Friend WithEvents Panel5 As GALVITRO2.PanelNC
    Friend WithEvents Panel6 As GALVITRO2.PanelNC
    Friend WithEvents Panel7 As GALVITRO2.PanelNC
    Friend WithEvents Panel8 As GALVITRO2.PanelNC
    Friend WithEvents Panel9 As GALVITRO2.PanelNC
    Friend WithEvents Panel10 As GALVITRO2.PanelNC
    Friend WithEvents Panel11 As GALVITRO2.PanelNC
    Friend WithEvents CheckBox27 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox28 As GALVITRO2.CheckBoxNC
    ''' <summary>
    ''' Whether a control sits inside one of these panels depends on that panel's Controls
    ''' collection, not on where the control's field is declared in this list.
    ''' </summary>
    Friend WithEvents Panel12 As GALVITRO2.PanelNC
    Friend WithEvents Button6 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBox5 As GALVITRO2.ComboBoxNC
    Friend WithEvents Button7 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBox6 As GALVITRO2.ComboBoxNC
    ''' <summary>
    ''' CheckBox29 ends this part of the class; a new control field added here needs the same
    ''' WithEvents keyword if any method is to handle its events through a Handles clause.
    ''' </summary>
    Friend WithEvents CheckBox29 As GALVITRO2.CheckBoxNC
End Class
