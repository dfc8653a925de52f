Partial Class GSPlotFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If _components IsNot Nothing Then
                    _components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.extraCheckBox = New GALVITRO2.CheckBoxNC()
        Me.splitButtonsPanel = New GALVITRO2.PanelNC()
        Me.extraButton = New GALVITRO2.ButtonNC()
        Me.label232 = New GALVITRO2.LabelNC()
        Me.optionComboBox = New GALVITRO2.ComboBoxNC()
        Me.tabContentPanel = New GALVITRO2.PanelNC()
        Me.spinBox12 = New GALVITRO2.SpinBoxNC()
        Me.panel110 = New GALVITRO2.PanelNC()
        Me.button111 = New GALVITRO2.ButtonNC()
        Me.panel210 = New GALVITRO2.PanelNC()
        Me.button23 = New GALVITRO2.ButtonNC()
        Me.label14 = New GALVITRO2.LabelNC()
        Me.checkBox111 = New GALVITRO2.CheckBoxNC()
        Me.checkBox211 = New GALVITRO2.CheckBoxNC()
        Me.checkBox34 = New GALVITRO2.CheckBoxNC()
        Me.checkBox44 = New GALVITRO2.CheckBoxNC()
        Me.headingUnderline13 = New GALVITRO2.HeadingUnderline()
        Me.panel34 = New GALVITRO2.PanelNC()
        Me.panel43 = New GALVITRO2.PanelNC()
        Me.spinBox22 = New GALVITRO2.SpinBoxNC()
        Me.label24 = New GALVITRO2.LabelNC()
        Me.spinBox32 = New GALVITRO2.SpinBoxNC()
        Me.label35 = New GALVITRO2.LabelNC()
        Me.label42 = New GALVITRO2.LabelNC()
        Me.comboBox14 = New GALVITRO2.ComboBoxNC()
        Me.headingUnderline22 = New GALVITRO2.HeadingUnderline()
        Me.panel53 = New GALVITRO2.PanelNC()
        Me.panel67 = New GALVITRO2.PanelNC()
        Me.panel73 = New GALVITRO2.PanelNC()
        Me.button33 = New GALVITRO2.ButtonNC()
        Me.panel83 = New GALVITRO2.PanelNC()
        Me.button44 = New GALVITRO2.ButtonNC()
        Me.label53 = New GALVITRO2.LabelNC()
        Me.checkBox53 = New GALVITRO2.CheckBoxNC()
        Me.checkBox63 = New GALVITRO2.CheckBoxNC()
        Me.headingUnderline32 = New GALVITRO2.HeadingUnderline()
        Me.panel92 = New GALVITRO2.PanelNC()
        Me.headingUnderline4 = New GALVITRO2.HeadingUnderline()
        Me.textBox1 = New GALVITRO2.TextBoxNC()
        Me.textBox22 = New GALVITRO2.TextBoxNC()
        Me.checkBox73 = New GALVITRO2.CheckBoxNC()
        Me.radioButton1 = New GALVITRO2.RadioButtonNC()
        Me.radioButton2 = New GALVITRO2.RadioButtonNC()
        Me.radioButton3 = New GALVITRO2.RadioButtonNC()
        Me.radioButton4 = New GALVITRO2.RadioButtonNC()
        Me.spinBox42 = New GALVITRO2.SpinBoxNC()
        Me.label63 = New GALVITRO2.LabelNC()
        Me.spinBox5 = New GALVITRO2.SpinBoxNC()
        Me.label74 = New GALVITRO2.LabelNC()
        Me.panel102 = New GALVITRO2.PanelNC()
        Me.headingUnderline5 = New GALVITRO2.HeadingUnderline()
        Me.panel112 = New GALVITRO2.PanelNC()
        Me.headingUnderline6 = New GALVITRO2.HeadingUnderline()
        Me.label82 = New GALVITRO2.LabelNC()
        Me.spinBox6 = New GALVITRO2.SpinBoxNC()
        Me.label92 = New GALVITRO2.LabelNC()
        Me.label102 = New GALVITRO2.LabelNC()
        Me.spinBox7 = New GALVITRO2.SpinBoxNC()
        Me.headingUnderline7 = New GALVITRO2.HeadingUnderline()
        Me.spinBox8 = New GALVITRO2.SpinBoxNC()
        Me.label11 = New GALVITRO2.LabelNC()
        Me.spinBox9 = New GALVITRO2.SpinBoxNC()
        Me.spinBox10 = New GALVITRO2.SpinBoxNC()
        Me.spinBox11 = New GALVITRO2.SpinBoxNC()
        Me.spinBox122 = New GALVITRO2.SpinBoxNC()
        Me.spinBox13 = New GALVITRO2.SpinBoxNC()
        Me.comboBox25 = New GALVITRO2.ComboBoxNC()
        Me.label122 = New GALVITRO2.LabelNC()
        Me.comboBox34 = New GALVITRO2.ComboBoxNC()
        Me.label132 = New GALVITRO2.LabelNC()
        Me.comboBox43 = New GALVITRO2.ComboBoxNC()
        Me.label142 = New GALVITRO2.LabelNC()
        Me.checkBox83 = New GALVITRO2.CheckBoxNC()
        Me.panel132 = New GALVITRO2.PanelNC()
        Me.checkBox102 = New GALVITRO2.CheckBoxNC()
        Me.checkBox112 = New GALVITRO2.CheckBoxNC()
        Me.panel142 = New GALVITRO2.PanelNC()
        Me.panel153 = New GALVITRO2.PanelNC()
        Me.spinBox14 = New GALVITRO2.SpinBoxNC()
        Me.label15 = New GALVITRO2.LabelNC()
        Me.checkBox123 = New GALVITRO2.CheckBoxNC()
        Me.comboBox53 = New GALVITRO2.ComboBoxNC()
        Me.label16 = New GALVITRO2.LabelNC()
        Me.comboBox62 = New GALVITRO2.ComboBoxNC()
        Me.label17 = New GALVITRO2.LabelNC()
        Me.label18 = New GALVITRO2.LabelNC()
        Me.label01 = New GALVITRO2.LabelNC()
        Me.spinBox02 = New GALVITRO2.SpinBoxNC()
        Me.label03 = New GALVITRO2.LabelNC()
        Me.spinBox04 = New GALVITRO2.SpinBoxNC()
        Me.comboBox05 = New GALVITRO2.ComboBoxNC()
        Me.label06 = New GALVITRO2.LabelNC()
        Me.panel07 = New GALVITRO2.PanelNC()
        Me.comboBox08 = New GALVITRO2.ComboBoxNC()
        Me.textBox09 = New GALVITRO2.TextBoxNC()
        Me.label103 = New GALVITRO2.LabelNC()
        Me.comboBox11 = New GALVITRO2.ComboBoxNC()
        Me.label123 = New GALVITRO2.LabelNC()
        Me.label133 = New GALVITRO2.LabelNC()
        Me.comboBox142 = New GALVITRO2.ComboBoxNC()
        Me.checkBox152 = New GALVITRO2.CheckBoxNC()
        Me.label162 = New GALVITRO2.LabelNC()
        Me.panel172 = New GALVITRO2.PanelNC()
        Me.checkBox183 = New GALVITRO2.CheckBoxNC()
        Me.panel192 = New GALVITRO2.PanelNC()
        Me.button202 = New GALVITRO2.ButtonNC()
        Me.comboBox21 = New GALVITRO2.ComboBoxNC()
        Me.button222 = New GALVITRO2.ButtonNC()
        Me.checkBox232 = New GALVITRO2.CheckBoxNC()
        Me.checkBox242 = New GALVITRO2.CheckBoxNC()
        Me.panel253 = New GALVITRO2.PanelNC()
        Me.spinBox26 = New GALVITRO2.SpinBoxNC()
        Me.checkBox273 = New GALVITRO2.CheckBoxNC()
        Me.panel282 = New GALVITRO2.PanelNC()
        Me.spinBox29 = New GALVITRO2.SpinBoxNC()
        Me.checkBox302 = New GALVITRO2.CheckBoxNC()
        Me.panel312 = New GALVITRO2.PanelNC()
        Me.spinBox322 = New GALVITRO2.SpinBoxNC()
        Me.checkBox332 = New GALVITRO2.CheckBoxNC()
        Me.panel342 = New GALVITRO2.PanelNC()
        Me.spinBox35 = New GALVITRO2.SpinBoxNC()
        Me.checkBox36 = New GALVITRO2.CheckBoxNC()
        Me.label37 = New GALVITRO2.LabelNC()
        Me.spinBox38 = New GALVITRO2.SpinBoxNC()
        Me.checkedListLabel = New GALVITRO2.LabelNC()
        Me.checkedList40 = New System.Windows.Forms.CheckedListBox()
        Me.checkedList41 = New System.Windows.Forms.CheckedListBox()
        Me.checkedList42 = New System.Windows.Forms.CheckedListBox()
        Me.checkedList43 = New System.Windows.Forms.CheckedListBox()
        Me.panel44 = New GALVITRO2.PanelNC()
        Me.label45 = New GALVITRO2.LabelNC()
        Me.checkedList46 = New System.Windows.Forms.CheckedListBox()
        Me.checkedList47 = New System.Windows.Forms.CheckedListBox()
        Me.panel48 = New GALVITRO2.PanelNC()
        Me.panel49 = New GALVITRO2.PanelNC()
        Me.textBox50 = New GALVITRO2.TextBoxNC()
        Me.checkBox51 = New GALVITRO2.CheckBoxNC()
        Me.button522 = New GALVITRO2.ButtonNC()
        Me.button53 = New GALVITRO2.ButtonNC()
        Me.panel542 = New GALVITRO2.PanelNC()
        Me.button55 = New GALVITRO2.ButtonNC()
        Me.button56 = New GALVITRO2.ButtonNC()
        Me.textBox57 = New GALVITRO2.TextBoxNC()
        Me.checkBox58 = New GALVITRO2.CheckBoxNC()
        Me.panel592 = New GALVITRO2.PanelNC()
        Me.button60 = New GALVITRO2.ButtonNC()
        Me.button61 = New GALVITRO2.ButtonNC()
        Me.textBox62 = New GALVITRO2.TextBoxNC()
        Me.checkBox632 = New GALVITRO2.CheckBoxNC()
        Me.panel642 = New GALVITRO2.PanelNC()
        Me.button65 = New GALVITRO2.ButtonNC()
        Me.button66 = New GALVITRO2.ButtonNC()
        Me.textBox67 = New GALVITRO2.TextBoxNC()
        Me.checkBox68 = New GALVITRO2.CheckBoxNC()
        Me.button692 = New GALVITRO2.ButtonNC()
        Me.button702 = New GALVITRO2.ButtonNC()
        Me.button71 = New GALVITRO2.ButtonNC()
        Me.button722 = New GALVITRO2.ButtonNC()
        Me.panel732 = New GALVITRO2.PanelNC()
        Me.headingUnderline74 = New GALVITRO2.HeadingUnderline()
        Me.button752 = New GALVITRO2.ButtonNC()
        Me.checkBox76 = New GALVITRO2.CheckBoxNC()
        Me.checkBox77 = New GALVITRO2.CheckBoxNC()
        Me.button78 = New GALVITRO2.ButtonNC()
        Me.panel792 = New GALVITRO2.PanelNC()
        Me.panel802 = New GALVITRO2.PanelNC()
        Me.panel81 = New GALVITRO2.PanelNC()
        Me.panel823 = New GALVITRO2.PanelNC()
        Me.notesTextBox = New System.Windows.Forms.RichTextBox()
        Me.helpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.groupPanel = New GALVITRO2.PanelNC()
        Me.label39 = New GALVITRO2.LabelNC()
        Me.okButton = New GALVITRO2.ButtonNC()
        Me.okLabel = New GALVITRO2.LabelNC()
        Me.okSpinBox = New GALVITRO2.SpinBoxNC()
        Me.actionButton = New GALVITRO2.ButtonNC()
        Me.plotPanel2 = New GALVITRO2.PanelNC()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.DetailSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.HeaderBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.FooterBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.PrimaryActionButton = New GALVITRO2.ButtonNC()
        Me.SecondaryActionButton = New GALVITRO2.ButtonNC()
        Me.OrangeButton1 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton2 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton3 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton4 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton5 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton6 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton7 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton8 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton9 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton10 = New GALVITRO2.ButtonOrange()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabLabelPanel1 = New GALVITRO2.PanelLabelTop()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabLabelPanel2 = New GALVITRO2.PanelLabelTop()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabLabelPanel3 = New GALVITRO2.PanelLabelTop()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabLabelPanel4 = New GALVITRO2.PanelLabelTop()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabLabelPanel5 = New GALVITRO2.PanelLabelTop()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabLabelPanel6 = New GALVITRO2.PanelLabelTop()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabLabelPanel7 = New GALVITRO2.PanelLabelTop()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabLabelPanel8 = New GALVITRO2.PanelLabelTop()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabLabelPanel9 = New GALVITRO2.PanelLabelTop()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.TitleBarPanel = New GALVITRO2.PanelBlueTop()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.TopHeadingLine = New GALVITRO2.HeadingLine()
        Me.PrimaryHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.SecondaryHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.FirstLabel = New GALVITRO2.LabelNC()
        Me.SecondLabel = New GALVITRO2.LabelNC()
        Me.ComboBox1 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox2 = New GALVITRO2.ComboBoxNC()
        Me.ThirdLabel = New GALVITRO2.LabelNC()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.CheckBox1 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.ComboBox3 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton1 = New GALVITRO2.ButtonNC()
        Me.SettingsPanel = New GALVITRO2.PanelNC()
        Me.CheckBox3 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox4 = New GALVITRO2.CheckBoxNC()
        Me.ComboBox4 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton2 = New GALVITRO2.ButtonNC()
        Me.ComboBox5 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton3 = New GALVITRO2.ButtonNC()
        Me.ActionButton4 = New GALVITRO2.ButtonNC()
        Me.CheckBox5 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox6 = New GALVITRO2.CheckBoxNC()
        Me.ActionButton5 = New GALVITRO2.ButtonNC()
        Me.ActionButton6 = New GALVITRO2.ButtonNC()
        Me.ComboBox6 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox7 = New GALVITRO2.CheckBoxNC()
        Me.ComboBox7 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox8 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox8 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox9 = New GALVITRO2.CheckBoxNC()
        Me.ComboBox9 = New GALVITRO2.ComboBoxNC()
        Me.ActionButton7 = New GALVITRO2.ButtonNC()
        Me.SplitButton1 = New GALVITRO2.SplitButton()
        Me.SplitButton2 = New GALVITRO2.SplitButton()
        Me.Panel123 = New GALVITRO2.PanelNC()
        Me.CheckBox93 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox12 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox22 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox32 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox42 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox52 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox62 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox72 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox82 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox92 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox10 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox11 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox122 = New GALVITRO2.CheckBoxNC()
        Me.Panel1 = New GALVITRO2.PanelNC()
        Me.Button1 = New GALVITRO2.ButtonNC()
        Me.ComboBox12 = New GALVITRO2.ComboBoxNC()
        Me.Button2 = New GALVITRO2.ButtonNC()
        Me.ComboBox22 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox13 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox14 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox15 = New GALVITRO2.CheckBoxNC()
        Me.Panel2 = New GALVITRO2.PanelNC()
        Me.CheckBox16 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox17 = New GALVITRO2.CheckBoxNC()
        Me.Button3 = New GALVITRO2.ButtonNC()
        Me.Button4 = New GALVITRO2.ButtonNC()
        Me.Button5 = New GALVITRO2.ButtonNC()
        Me.Button6 = New GALVITRO2.ButtonNC()
        Me.Button7 = New GALVITRO2.ButtonNC()
        Me.Button8 = New GALVITRO2.ButtonNC()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.ButtonOrange1 = New GALVITRO2.ButtonOrange()
        Me.PanelLabelTop1 = New GALVITRO2.PanelLabelTop()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop2 = New GALVITRO2.PanelLabelTop()
        Me.CheckBox18 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox19 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox20 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox21 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox222 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox23 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox24 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox25 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox26 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox27 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox28 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox29 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox30 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox31 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox322 = New GALVITRO2.CheckBoxNC()
        Me.Panel3 = New GALVITRO2.PanelNC()
        Me.SplitButton12 = New GALVITRO2.SplitButton()
        Me.SplitButton22 = New GALVITRO2.SplitButton()
        Me.SplitButton3 = New GALVITRO2.SplitButton()
        Me.SplitButton4 = New GALVITRO2.SplitButton()
        Me.SplitButton5 = New GALVITRO2.SplitButton()
        Me.SplitButton6 = New GALVITRO2.SplitButton()
        Me.SplitButton7 = New GALVITRO2.SplitButton()
        Me.SplitButton8 = New GALVITRO2.SplitButton()
        Me.SplitButton9 = New GALVITRO2.SplitButton()
        Me.SplitButton10 = New GALVITRO2.SplitButton()
        Me.Panel4 = New GALVITRO2.PanelNC()
        Me.Panel5 = New GALVITRO2.PanelNC()
        Me.Button9 = New GALVITRO2.ButtonNC()
        Me.Button10 = New GALVITRO2.ButtonNC()
        Me.Button11 = New GALVITRO2.ButtonNC()
        Me.Button12 = New GALVITRO2.ButtonNC()
        Me.Button13 = New GALVITRO2.ButtonNC()
        Me.Button14 = New GALVITRO2.ButtonNC()
        Me.Button15 = New GALVITRO2.ButtonNC()
        Me.Button16 = New GALVITRO2.ButtonNC()
        Me.Button17 = New GALVITRO2.ButtonNC()
        Me.Panel6 = New GALVITRO2.PanelNC()
        Me.Label1 = New GALVITRO2.LabelNC()
        Me.Label213 = New GALVITRO2.LabelNC()
        Me.Label3 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline1 = New GALVITRO2.HeadingUnderline()
        Me.Panel7 = New GALVITRO2.PanelNC()
        Me.Button18 = New GALVITRO2.ButtonNC()
        Me.ComboBox32 = New GALVITRO2.ComboBoxNC()
        Me.Button19 = New GALVITRO2.ButtonNC()
        Me.Panel8 = New GALVITRO2.PanelNC()
        Me.Button20 = New GALVITRO2.ButtonNC()
        Me.ComboBox13 = New GALVITRO2.ComboBoxNC()
        Me.Button110 = New GALVITRO2.ButtonNC()
        Me.Panel12 = New GALVITRO2.PanelNC()
        Me.SplitButton13 = New GALVITRO2.SplitButton()
        Me.SplitButton23 = New GALVITRO2.SplitButton()
        Me.Panel22 = New GALVITRO2.PanelNC()
        Me.Button22 = New GALVITRO2.ButtonNC()
        Me.Button32 = New GALVITRO2.ButtonNC()
        Me.Panel32 = New GALVITRO2.PanelNC()
        Me.Button42 = New GALVITRO2.ButtonNC()
        Me.Button52 = New GALVITRO2.ButtonNC()
        Me.Button62 = New GALVITRO2.ButtonNC()
        Me.Button72 = New GALVITRO2.ButtonNC()
        Me.Button82 = New GALVITRO2.ButtonNC()
        Me.Button92 = New GALVITRO2.ButtonNC()
        Me.Button102 = New GALVITRO2.ButtonNC()
        Me.ComboBox23 = New GALVITRO2.ComboBoxNC()
        Me.Button112 = New GALVITRO2.ButtonNC()
        Me.Button122 = New GALVITRO2.ButtonNC()
        Me.ComboBox33 = New GALVITRO2.ComboBoxNC()
        Me.Button132 = New GALVITRO2.ButtonNC()
        Me.CheckBox110 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox210 = New GALVITRO2.CheckBoxNC()
        Me.Button142 = New GALVITRO2.ButtonNC()
        Me.ComboBox42 = New GALVITRO2.ComboBoxNC()
        Me.Button152 = New GALVITRO2.ButtonNC()
        Me.Button162 = New GALVITRO2.ButtonNC()
        Me.ComboBox52 = New GALVITRO2.ComboBoxNC()
        Me.Button172 = New GALVITRO2.ButtonNC()
        Me.CheckBox33 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox43 = New GALVITRO2.CheckBoxNC()
        Me.Panel42 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline12 = New GALVITRO2.HeadingUnderline()
        Me.Label12 = New GALVITRO2.LabelNC()
        Me.Label22 = New GALVITRO2.LabelNC()
        Me.Label32 = New GALVITRO2.LabelNC()
        Me.Label4 = New GALVITRO2.LabelNC()
        Me.SpinBox1 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox2 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox3 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox4 = New GALVITRO2.SpinBoxNC()
        Me.ButtonOrange12 = New GALVITRO2.ButtonOrange()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop12 = New GALVITRO2.PanelLabelTop()
        Me.PanelBlueBorder1 = New GALVITRO2.PanelBlueBorder()
        Me.Panel52 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.Label5 = New GALVITRO2.LabelNC()
        Me.Label6 = New GALVITRO2.LabelNC()
        Me.Label7 = New GALVITRO2.LabelNC()
        Me.Label8 = New GALVITRO2.LabelNC()
        Me.Panel62 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline3 = New GALVITRO2.HeadingUnderline()
        Me.Label9 = New GALVITRO2.LabelNC()
        Me.Panel72 = New GALVITRO2.PanelNC()
        Me.Panel82 = New GALVITRO2.PanelNC()
        Me.Panel9 = New GALVITRO2.PanelNC()
        Me.Panel10 = New GALVITRO2.PanelNC()
        Me.Panel11 = New GALVITRO2.PanelNC()
        Me.Panel122 = New GALVITRO2.PanelNC()
        Me.Panel13 = New GALVITRO2.PanelNC()
        Me.Panel14 = New GALVITRO2.PanelNC()
        Me.Panel15 = New GALVITRO2.PanelNC()
        Me.Panel16 = New GALVITRO2.PanelNC()
        Me.Panel17 = New GALVITRO2.PanelNC()
        Me.Panel18 = New GALVITRO2.PanelNC()
        Me.Panel19 = New GALVITRO2.PanelNC()
        Me.Panel20 = New GALVITRO2.PanelNC()
        Me.Panel21 = New GALVITRO2.PanelNC()
        Me.Panel222 = New GALVITRO2.PanelNC()
        Me.Panel23 = New GALVITRO2.PanelNC()
        Me.Panel24 = New GALVITRO2.PanelNC()
        Me.Panel25 = New GALVITRO2.PanelNC()
        Me.Panel26 = New GALVITRO2.PanelNC()
        Me.Panel27 = New GALVITRO2.PanelNC()
        Me.Panel28 = New GALVITRO2.PanelNC()
        Me.Panel29 = New GALVITRO2.PanelNC()
        Me.Panel30 = New GALVITRO2.PanelNC()
        Me.Panel31 = New GALVITRO2.PanelNC()
        Me.Panel322 = New GALVITRO2.PanelNC()
        Me.Panel33 = New GALVITRO2.PanelNC()
        Me.ButtonOrange2 = New GALVITRO2.ButtonOrange()
        Me.PrimaryButton = New GALVITRO2.ButtonOrange()
        Me.SecondaryButton = New GALVITRO2.ButtonOrange()
        Me.FirstTab = New System.Windows.Forms.TabPage()
        Me.SecondTab = New System.Windows.Forms.TabPage()
        Me.ThirdTab = New System.Windows.Forms.TabPage()
        Me.FirstHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.SecondHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.ThirdHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.Section1Panel = New GALVITRO2.PanelNC()
        Me.Section1Underline = New GALVITRO2.HeadingUnderline()
        Me.Section2Panel = New GALVITRO2.PanelNC()
        Me.Section2Underline = New GALVITRO2.HeadingUnderline()
        Me.Section3Panel = New GALVITRO2.PanelNC()
        Me.Section3Underline = New GALVITRO2.HeadingUnderline()
        Me.Section4Panel = New GALVITRO2.PanelNC()
        Me.Section4Underline = New GALVITRO2.HeadingUnderline()
        Me.Section5Panel = New GALVITRO2.PanelNC()
        Me.Section5Underline = New GALVITRO2.HeadingUnderline()
        Me.Section6Panel = New GALVITRO2.PanelNC()
        Me.Section6Underline = New GALVITRO2.HeadingUnderline()
        Me.Section7Panel = New GALVITRO2.PanelNC()
        Me.Section7Underline = New GALVITRO2.HeadingUnderline()
        Me.Section8Panel = New GALVITRO2.PanelNC()
        Me.Section8Underline = New GALVITRO2.HeadingUnderline()
        Me.RunButton = New GALVITRO2.ButtonOrange()
        Me.FourthTab = New System.Windows.Forms.TabPage()
        Me.FourthHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.TitleLabel2 = New GALVITRO2.LabelNC()
        Me.SummaryPanel = New GALVITRO2.PanelNC()
        Me.SummaryUnderline = New GALVITRO2.HeadingUnderline()
        Me.MinimumLabel = New GALVITRO2.LabelNC()
        Me.MaximumLabel = New GALVITRO2.LabelNC()
        Me.RangeUnderline = New GALVITRO2.HeadingUnderline()
        Me.MinimumSpinBox = New GALVITRO2.SpinBoxNC()
        Me.MaximumSpinBox = New GALVITRO2.SpinBoxNC()
        Me.XAxisLabel = New GALVITRO2.LabelNC()
        Me.AxisUnderline = New GALVITRO2.HeadingUnderline()
        Me.YAxisLabel = New GALVITRO2.LabelNC()
        Me.LegendLabel = New GALVITRO2.LabelNC()
        Me.LegendUnderline = New GALVITRO2.HeadingUnderline()
        Me.GridCheckBox = New GALVITRO2.CheckBoxNC()
        Me.OptionsPanel2 = New GALVITRO2.PanelNC()
        Me.ExportSplitButton = New GALVITRO2.SplitButton()
        Me.StepSpinBox = New GALVITRO2.SpinBoxNC()
        Me.StepLabel = New GALVITRO2.LabelNC()
        Me.PrintSplitButton = New GALVITRO2.SplitButton()
        Me.LegendCheckBox = New GALVITRO2.CheckBoxNC()
        Me.FooterPanel2 = New GALVITRO2.PanelNC()
        Me.PlotContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ZoomInMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomOutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetZoomMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportPngMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportPdfMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XMinSpinBox = New GALVITRO2.SpinBoxNC()
        Me.XMaxSpinBox = New GALVITRO2.SpinBoxNC()
        Me.YMinSpinBox = New GALVITRO2.SpinBoxNC()
        Me.YMaxSpinBox = New GALVITRO2.SpinBoxNC()
        Me.SeriesContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.SeriesColorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeriesRemoveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemOne = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemThree = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFour = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFive = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSix = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSeven = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemEight = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemNine = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinBoxFirst = New GALVITRO2.SpinBoxNC()
        Me.LabelFirst = New GALVITRO2.LabelNC()
        Me.PanelFirst = New GALVITRO2.PanelNC()
        Me.SpinBoxSecond = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderlineFirst = New GALVITRO2.HeadingUnderline()
        Me.LabelSecond = New GALVITRO2.LabelNC()
        Me.PanelSecond = New GALVITRO2.PanelNC()
        Me.HeadingUnderlineSecond = New GALVITRO2.HeadingUnderline()
        Me.TabControl = New GALVITRO2.TabControlNC()
        Me.TabPageFirst = New System.Windows.Forms.TabPage()
        Me.TabPageSecond = New System.Windows.Forms.TabPage()
        Me.PanelThird = New GALVITRO2.PanelNC()
        Me.PanelFourth = New GALVITRO2.PanelNC()
        Me.TabPageThird = New System.Windows.Forms.TabPage()
        Me.RadioButtonOne = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonTwo = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonThree = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonFour = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonFive = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonSix = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonSeven = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonEight = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNine = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonTen = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonEleven = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonTwelve = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonThirteen = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonFourteen = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonFifteen = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonSixteen = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonSeventeen = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonEighteen = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNineteen = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonTwenty = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonTwentyOne = New GALVITRO2.RadioButtonNC()
        Me.PanelFifth = New GALVITRO2.PanelNC()
        Me.SpinBoxThird = New GALVITRO2.SpinBoxNC()
        Me.ButtonFirst = New GALVITRO2.ButtonNC()
        Me.PanelSixth = New GALVITRO2.PanelNC()
        Me.PanelSeventh = New GALVITRO2.PanelNC()
        Me.HeadingUnderlineThird = New GALVITRO2.HeadingUnderline()
        Me.PanelEighth = New GALVITRO2.PanelNC()
        Me.TextBoxFirst = New GALVITRO2.TextBoxNC()
        Me.LabelThird = New GALVITRO2.LabelNC()
        Me.TextBoxSecond = New GALVITRO2.TextBoxNC()
        Me.LabelFourth = New GALVITRO2.LabelNC()
        Me.TextBoxThird = New GALVITRO2.TextBoxNC()
        Me.LabelFifth = New GALVITRO2.LabelNC()
        Me.TextBoxFourth = New GALVITRO2.TextBoxNC()
        Me.SplitButton = New GALVITRO2.SplitButton()
        Me.ButtonSecond = New GALVITRO2.ButtonNC()
        Me.LabelSixth = New GALVITRO2.LabelNC()
        Me.LabelSeventh = New GALVITRO2.LabelNC()
        Me.LabelEighth = New GALVITRO2.LabelNC()
        Me.LabelNinth = New GALVITRO2.LabelNC()
        Me.LabelTenth = New GALVITRO2.LabelNC()
        Me.LabelEleventh = New GALVITRO2.LabelNC()
        Me.LabelTwelfth = New GALVITRO2.LabelNC()
        Me.PanelNinth = New GALVITRO2.PanelNC()
        Me.ButtonThird = New GALVITRO2.ButtonNC()
        Me.PanelTenth = New GALVITRO2.PanelNC()
        Me.LabelThirteenth = New GALVITRO2.LabelNC()
        Me.Label13 = New GALVITRO2.LabelNC()
        Me.TextBox2 = New GALVITRO2.TextBoxNC()
        Me.Label33 = New GALVITRO2.LabelNC()
        Me.TextBox4 = New GALVITRO2.TextBoxNC()
        Me.Label52 = New GALVITRO2.LabelNC()
        Me.Label62 = New GALVITRO2.LabelNC()
        Me.Label72 = New GALVITRO2.LabelNC()
        Me.SplitButton82 = New GALVITRO2.SplitButton()
        Me.Heading9 = New GALVITRO2.HeadingUnderline()
        Me.Label10 = New GALVITRO2.LabelNC()
        Me.TextBox11 = New GALVITRO2.TextBoxNC()
        Me.Button123 = New GALVITRO2.ButtonNC()
        Me.Button133 = New GALVITRO2.ButtonNC()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Panel152 = New GALVITRO2.PanelNC()
        Me.Heading16 = New GALVITRO2.HeadingUnderline()
        Me.Button173 = New GALVITRO2.ButtonNC()
        Me.CheckBox182 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox192 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox202 = New GALVITRO2.CheckBoxNC()
        Me.Panel212 = New GALVITRO2.PanelNC()
        Me.Heading22 = New GALVITRO2.HeadingUnderline()
        Me.Label23 = New GALVITRO2.LabelNC()
        Me.ComboBox24 = New GALVITRO2.ComboBoxNC()
        Me.Panel252 = New GALVITRO2.PanelNC()
        Me.Panel262 = New GALVITRO2.PanelNC()
        Me.CheckBox272 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox282 = New GALVITRO2.CheckBoxNC()
        Me.Heading29 = New GALVITRO2.HeadingUnderline()
        Me.Panel302 = New GALVITRO2.PanelNC()
        Me.Label31 = New GALVITRO2.LabelNC()
        Me.Heading32 = New GALVITRO2.HeadingUnderline()
        Me.Panel332 = New GALVITRO2.PanelNC()
        Me.Label34 = New GALVITRO2.LabelNC()
        Me.ComboBox35 = New GALVITRO2.ComboBoxNC()
        Me.Label36 = New GALVITRO2.LabelNC()
        Me.ComboBox37 = New GALVITRO2.ComboBoxNC()
        Me.Button38 = New GALVITRO2.ButtonNC()
        Me.Button39 = New GALVITRO2.ButtonNC()
        Me.Heading40 = New GALVITRO2.HeadingUnderline()
        Me.SpinBox41 = New GALVITRO2.SpinBoxNC()
        Me.Button422 = New GALVITRO2.ButtonNC()
        Me.Button43 = New GALVITRO2.ButtonNC()
        Me.SpinBox44 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox45 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox46 = New GALVITRO2.CheckBoxNC()
        Me.SpinBox47 = New GALVITRO2.SpinBoxNC()
        Me.Label48 = New GALVITRO2.LabelNC()
        Me.SpinBox49 = New GALVITRO2.SpinBoxNC()
        Me.Panel50 = New GALVITRO2.PanelNC()
        Me.ComboBox51 = New GALVITRO2.ComboBoxNC()
        Me.Label522 = New GALVITRO2.LabelNC()
        Me.TabPage53 = New System.Windows.Forms.TabPage()
        Me.Panel54 = New GALVITRO2.PanelNC()
        Me.TabPage55 = New System.Windows.Forms.TabPage()
        Me.Panel56 = New GALVITRO2.PanelNC()
        Me.Panel57 = New GALVITRO2.PanelNC()
        Me.Panel58 = New GALVITRO2.PanelNC()
        Me.Panel59 = New GALVITRO2.PanelNC()
        Me.Panel60 = New GALVITRO2.PanelNC()
        Me.Panel61 = New GALVITRO2.PanelNC()
        Me.Panel622 = New GALVITRO2.PanelNC()
        Me.Panel63 = New GALVITRO2.PanelNC()
        Me.Panel64 = New GALVITRO2.PanelNC()
        Me.Panel65 = New GALVITRO2.PanelNC()
        Me.Panel66 = New GALVITRO2.PanelNC()
        Me.Label67 = New GALVITRO2.LabelNC()
        Me.ComboBox68 = New GALVITRO2.ComboBoxNC()
        Me.Button69 = New GALVITRO2.ButtonNC()
        Me.Button70 = New GALVITRO2.ButtonNC()
        Me.Heading71 = New GALVITRO2.HeadingUnderline()
        Me.Panel722 = New GALVITRO2.PanelNC()
        Me.Label73 = New GALVITRO2.LabelNC()
        Me.ComboBox74 = New GALVITRO2.ComboBoxNC()
        Me.Button75 = New GALVITRO2.ButtonNC()
        Me.Button76 = New GALVITRO2.ButtonNC()
        Me.Heading77 = New GALVITRO2.HeadingUnderline()
        Me.Panel78 = New GALVITRO2.PanelNC()
        Me.Panel79 = New GALVITRO2.PanelNC()
        Me.Panel80 = New GALVITRO2.PanelNC()
        Me.SpinBox81 = New GALVITRO2.SpinBoxNC()
        Me.Panel822 = New GALVITRO2.PanelNC()
        Me.Panel01 = New GALVITRO2.PanelNC()
        Me.Panel02 = New GALVITRO2.PanelNC()
        Me.Panel03 = New GALVITRO2.PanelNC()
        Me.Button04 = New GALVITRO2.ButtonNC()
        Me.Panel05 = New GALVITRO2.PanelNC()
        Me.Button06 = New GALVITRO2.ButtonNC()
        Me.CheckBox07 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox08 = New GALVITRO2.CheckBoxNC()
        Me.Panel09 = New GALVITRO2.PanelNC()
        Me.Heading10 = New GALVITRO2.HeadingUnderline()
        Me.Button113 = New GALVITRO2.ButtonNC()
        Me.Button124 = New GALVITRO2.ButtonNC()
        Me.ListBox13 = New GALVITRO2.ListBoxNC()
        Me.Label143 = New GALVITRO2.LabelNC()
        Me.Label152 = New GALVITRO2.LabelNC()
        Me.Button163 = New GALVITRO2.ButtonNC()
        Me.Button174 = New GALVITRO2.ButtonNC()
        Me.ListBox18 = New GALVITRO2.ListBoxNC()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me._components)
        Me.Panel202 = New GALVITRO2.PanelNC()
        Me.Heading21 = New GALVITRO2.HeadingUnderline()
        Me.Panel223 = New GALVITRO2.PanelNC()
        Me.Tabs23 = New GALVITRO2.TabControlNC()
        Me.Tab24 = New System.Windows.Forms.TabPage()
        Me.Panel254 = New GALVITRO2.PanelNC()
        Me.Heading26 = New GALVITRO2.HeadingUnderline()
        Me.Tab27 = New System.Windows.Forms.TabPage()
        Me.Label28 = New GALVITRO2.LabelNC()
        Me.Label29 = New GALVITRO2.LabelNC()
        Me.Label30 = New GALVITRO2.LabelNC()
        Me.Label312 = New GALVITRO2.LabelNC()
        Me.Label322 = New GALVITRO2.LabelNC()
        Me.Tab33 = New System.Windows.Forms.TabPage()
        Me.Label342 = New GALVITRO2.LabelNC()
        Me.Button35 = New GALVITRO2.ButtonNC()
        Me.Button36 = New GALVITRO2.ButtonNC()
        Me.Button37 = New GALVITRO2.ButtonNC()
        Me.Button382 = New GALVITRO2.ButtonNC()
        Me.Panel39 = New GALVITRO2.PanelNC()
        Me.Heading402 = New GALVITRO2.HeadingUnderline()
        Me.Label41 = New GALVITRO2.LabelNC()
        Me.Label422 = New GALVITRO2.LabelNC()
        Me.Label43 = New GALVITRO2.LabelNC()
        Me.Panel442 = New GALVITRO2.PanelNC()
        Me.Heading45 = New GALVITRO2.HeadingUnderline()
        Me.Label46 = New GALVITRO2.LabelNC()
        Me.Button47 = New GALVITRO2.ButtonNC()
        Me.ComboBox48 = New GALVITRO2.ComboBoxNC()
        Me.Panel492 = New GALVITRO2.PanelNC()
        Me.Label50 = New GALVITRO2.LabelNC()
        Me.ComboBox512 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox522 = New GALVITRO2.ComboBoxNC()
        Me.Label532 = New GALVITRO2.LabelNC()
        Me.Label54 = New GALVITRO2.LabelNC()
        Me.Panel55 = New GALVITRO2.PanelNC()
        Me.Heading56 = New GALVITRO2.HeadingUnderline()
        Me.Panel572 = New GALVITRO2.PanelNC()
        Me.Heading58 = New GALVITRO2.HeadingUnderline()
        Me.Label59 = New GALVITRO2.LabelNC()
        Me.ComboBox60 = New GALVITRO2.ComboBoxNC()
        Me.Panel612 = New GALVITRO2.PanelNC()
        Me.Label622 = New GALVITRO2.LabelNC()
        Me.ComboBox63 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox64 = New GALVITRO2.ComboBoxNC()
        Me.Label65 = New GALVITRO2.LabelNC()
        Me.Label66 = New GALVITRO2.LabelNC()
        Me.Label672 = New GALVITRO2.LabelNC()
        Me.Label68 = New GALVITRO2.LabelNC()
        Me.Panel69 = New GALVITRO2.PanelNC()
        Me.Button703 = New GALVITRO2.ButtonNC()
        Me.Heading712 = New GALVITRO2.HeadingUnderline()
        Me.Line72 = New GALVITRO2.HeadingLine()
        Me.Button73 = New GALVITRO2.ButtonNC()
        Me.Button74 = New GALVITRO2.ButtonNC()
        Me.Label75 = New GALVITRO2.LabelNC()
        Me.Button762 = New GALVITRO2.ButtonNC()
        Me.Button77 = New GALVITRO2.ButtonNC()
        Me.ListBox78 = New GALVITRO2.ListBoxNC()
        Me.Button79 = New GALVITRO2.ButtonNC()
        Me.Button80 = New GALVITRO2.ButtonNC()
        Me.Panel812 = New GALVITRO2.PanelNC()
        Me.Button822 = New GALVITRO2.ButtonNC()
        Me.SelectButton = New GALVITRO2.ButtonNC()
        Me.SeriesListBox = New GALVITRO2.ListBoxNC()
        Me.SeriesLabel = New GALVITRO2.LabelNC()
        Me.SeriesHeading = New GALVITRO2.HeadingLine()
        Me.AddButton = New GALVITRO2.ButtonNC()
        Me.RemoveButton = New GALVITRO2.ButtonNC()
        Me.XAxisLabel2 = New GALVITRO2.LabelNC()
        Me.XAxisTypeCombo = New GALVITRO2.ComboBoxNC()
        Me.XAxisUnitCombo = New GALVITRO2.ComboBoxNC()
        Me.XAxisScaleCombo = New GALVITRO2.ComboBoxNC()
        Me.XAxisGridCombo = New GALVITRO2.ComboBoxNC()
        Me.YAxisTypeCombo = New GALVITRO2.ComboBoxNC()
        Me.YAxisUnitCombo = New GALVITRO2.ComboBoxNC()
        Me.YAxisScaleCombo = New GALVITRO2.ComboBoxNC()
        Me.YAxisGridCombo = New GALVITRO2.ComboBoxNC()
        Me.YAxisStyleCombo = New GALVITRO2.ComboBoxNC()
        Me.LineStyleCombo = New GALVITRO2.ComboBoxNC()
        Me.LineColorCombo = New GALVITRO2.ComboBoxNC()
        Me.LineWidthCombo = New GALVITRO2.ComboBoxNC()
        Me.MarkerStyleCombo = New GALVITRO2.ComboBoxNC()
        Me.MarkerColorCombo = New GALVITRO2.ComboBoxNC()
        Me.MarkerSizeCombo = New GALVITRO2.ComboBoxNC()
        Me.FontCombo = New GALVITRO2.ComboBoxNC()
        Me.TitleLabel3 = New GALVITRO2.LabelNC()
        Me.SubtitleLabel = New GALVITRO2.LabelNC()
        Me.FooterLabel = New GALVITRO2.LabelNC()
        Me.ShowGridCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowLegendCheck = New GALVITRO2.CheckBoxNC()
        Me.ScaleLabel = New GALVITRO2.LabelNC()
        Me.ScaleSpinBox = New GALVITRO2.SpinBoxNC()
        Me.DecimalsLabel = New GALVITRO2.LabelNC()
        Me.DecimalsCombo = New GALVITRO2.ComboBoxNC()
        Me.PrecisionLabel = New GALVITRO2.LabelNC()
        Me.PrecisionCombo = New GALVITRO2.ComboBoxNC()
        Me.PaletteLabel = New GALVITRO2.LabelNC()
        Me.PaletteCombo = New GALVITRO2.ComboBoxNC()
        Me.OpacityLabel = New GALVITRO2.LabelNC()
        Me.OpacityCombo = New GALVITRO2.ComboBoxNC()
        Me.OptionsPanel3 = New GALVITRO2.PanelNC()
        Me.OptionsHeading = New GALVITRO2.HeadingUnderline()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.ButtonsPanel = New GALVITRO2.PanelNC()
        Me.ButtonsHeading = New GALVITRO2.HeadingUnderline()
        Me.ExportCheck = New GALVITRO2.CheckBoxNC()
        Me.ExportPanel = New GALVITRO2.PanelNC()
        Me.PreviewSplitButton = New GALVITRO2.SplitButton()
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        Me.PreviewHeading = New GALVITRO2.HeadingUnderline()
        Me.PreviewCheck = New GALVITRO2.CheckBoxNC()
        Me.PreviewHostPanel = New GALVITRO2.PanelNC()
        Me.PreviewLabel = New GALVITRO2.LabelNC()
        Me.GridCheck = New GALVITRO2.CheckBoxNC()
        Me.GridPanel = New GALVITRO2.PanelNC()
        Me.MainSplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.PlotBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.PlotPanel = New GALVITRO2.PanelNC()
        Me.PlotPictureBox = New GALVITRO2.PictureBoxNC()
        Me.PlotHostPanel = New GALVITRO2.PanelNC()
        Me.AutoScaleCheck = New GALVITRO2.CheckBoxNC()
        Me.CurvedPanel = New GALVITRO2.PanelCurvedNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.FooterPanel3 = New GALVITRO2.PanelNC()
        Me.FooterBorderPanel2 = New GALVITRO2.PanelBlueBorder()
        Me.StatusPanel = New GALVITRO2.PanelNC()
        Me.Worker = New System.ComponentModel.BackgroundWorker()
        Me.PrimaryButton2 = New GALVITRO2.ButtonNC()
        Me.TitleLabel4 = New GALVITRO2.LabelNC()
        Me.PlotTypeCombo = New GALVITRO2.ComboBoxNC()
        Me.OptionsPanel4 = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.ContentPanel2 = New GALVITRO2.PanelNC()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FooterPanel4 = New GALVITRO2.PanelNC()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunButton2 = New GALVITRO2.ButtonOrange()
        Me.HeadingLineOne = New GALVITRO2.HeadingLine()
        Me.HeadingLineTwo = New GALVITRO2.HeadingLine()
        Me.HeadingLineThree = New GALVITRO2.HeadingLine()
        Me.HeadingLineFour = New GALVITRO2.HeadingLine()
        Me.HeadingLineFive = New GALVITRO2.HeadingLine()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.ResetButton2 = New GALVITRO2.ButtonNC()
        Me.BrowseButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.ButtonsPanel2 = New GALVITRO2.PanelNC()
        Me.HelpButton = New GALVITRO2.ButtonNC()
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LegendCheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.FrameShape = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeHost = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ZoomInButton = New GALVITRO2.ButtonNC()
        Me.ZoomOutButton = New GALVITRO2.ButtonNC()
        Me.AxisPanel = New GALVITRO2.PanelNC()
        Me.MinValueSpin = New GALVITRO2.SpinBoxNC()
        Me.MinValueLabel = New GALVITRO2.LabelNC()
        Me.GridCheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.XAxisLabel3 = New GALVITRO2.LabelNC()
        Me.YAxisLabel2 = New GALVITRO2.LabelNC()
        Me.MaxValueSpin = New GALVITRO2.SpinBoxNC()
        Me.SeriesPanel = New GALVITRO2.PanelNC()
        Me.LegendPanel = New GALVITRO2.PanelNC()
        Me.SeriesLabel2 = New GALVITRO2.LabelNC()
        Me.ScaleLabel2 = New GALVITRO2.LabelNC()
        Me.ExportSplitButton2 = New GALVITRO2.SplitButton()
        Me.PreviewButton = New GALVITRO2.ButtonNC()
        Me.PrintSplitButton2 = New GALVITRO2.SplitButton()
        Me.TitleCheckBox = New GALVITRO2.CheckBoxNC()
        Me.UnitsLabel = New GALVITRO2.LabelNC()
        Me.ColorSplitButton = New GALVITRO2.SplitButton()
        Me.ColorSchemeCombo = New GALVITRO2.ComboBoxNC()
        Me.UnderlineHeading = New GALVITRO2.HeadingUnderline()
        Me.SmoothCheckBox = New GALVITRO2.CheckBoxNC()
        Me.LabelsCheckBox = New GALVITRO2.CheckBoxNC()
        Me.LineSplitButton = New GALVITRO2.SplitButton()
        Me.MarkersCheckBox = New GALVITRO2.CheckBoxNC()
        Me.BarSplitButton = New GALVITRO2.SplitButton()
        Me.BorderCheckBox = New GALVITRO2.CheckBoxNC()
        Me.PreviewPanel2 = New GALVITRO2.PanelNC()
        Me.SettingsPanel2 = New GALVITRO2.PanelNC()
        Me.DataPanel = New GALVITRO2.PanelNC()
        Me.StatusPanel2 = New GALVITRO2.PanelNC()
        Me.AutoScaleCheckBox = New GALVITRO2.CheckBoxNC()
        Me.DecimalsSpin = New GALVITRO2.SpinBoxNC()
        Me.DecimalsLabel2 = New GALVITRO2.LabelNC()
        Me.ThemeSplitButton = New GALVITRO2.SplitButton()
        Me.FooterStripPanel = New GALVITRO2.PanelNC()
        Me.SpinValueMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinValueMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinValueMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinValueMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinValueMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinValueMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinValueMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinValueMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinValueMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinValueMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinValueMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinCountMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinCountMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinCountMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinCountMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinCountMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinCountMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinCountMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinCountMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinCountMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinCountMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinCountMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualButton = New GALVITRO2.ButtonNC()
        Me.ManualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutorialMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckBox01 = New GALVITRO2.CheckBoxNC()
        Me.SpinBox022 = New GALVITRO2.SpinBoxNC()
        Me.Label032 = New GALVITRO2.LabelNC()
        Me.SplitButton04 = New GALVITRO2.SplitButton()
        Me.Panel052 = New GALVITRO2.PanelNC()
        Me.SplitButton06 = New GALVITRO2.SplitButton()
        Me.CheckBox072 = New GALVITRO2.CheckBoxNC()
        Me.SpinBox08 = New GALVITRO2.SpinBoxNC()
        Me.Label09 = New GALVITRO2.LabelNC()
        Me.Panel103 = New GALVITRO2.PanelNC()
        Me.SplitButton11 = New GALVITRO2.SplitButton()
        Me.Label124 = New GALVITRO2.LabelNC()
        Me.SpinBox132 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox142 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline15 = New GALVITRO2.HeadingUnderline()
        Me.Panel162 = New GALVITRO2.PanelNC()
        Me.SplitButton17 = New GALVITRO2.SplitButton()
        Me.Button182 = New GALVITRO2.ButtonNC()
        Me.Label19 = New GALVITRO2.LabelNC()
        Me.CheckBox203 = New GALVITRO2.CheckBoxNC()
        Me.Label21 = New GALVITRO2.LabelNC()
        Me.SpinBox222 = New GALVITRO2.SpinBoxNC()
        Me.ComboBox232 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox242 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox252 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton26 = New GALVITRO2.SplitButton()
        Me.CheckBox274 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton28 = New GALVITRO2.SplitButton()
        Me.HeadingUnderline29 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox303 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton31 = New GALVITRO2.SplitButton()
        Me.CheckBox323 = New GALVITRO2.CheckBoxNC()
        Me.Panel333 = New GALVITRO2.PanelNC()
        Me.Label343 = New GALVITRO2.LabelNC()
        Me.Button352 = New GALVITRO2.ButtonNC()
        Me.ComboBox36 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox37 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton38 = New GALVITRO2.SplitButton()
        Me.Label392 = New GALVITRO2.LabelNC()
        Me.SpinBox40 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox41 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton42 = New GALVITRO2.SplitButton()
        Me.ComboBox432 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox442 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton45 = New GALVITRO2.SplitButton()
        Me.HeadingUnderline46 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox47 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton48 = New GALVITRO2.SplitButton()
        Me.CheckBox49 = New GALVITRO2.CheckBoxNC()
        Me.Panel502 = New GALVITRO2.PanelNC()
        Me.Label51 = New GALVITRO2.LabelNC()
        Me.Button523 = New GALVITRO2.ButtonNC()
        Me.ComboBox532 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox54 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton55 = New GALVITRO2.SplitButton()
        Me.Label56 = New GALVITRO2.LabelNC()
        Me.SpinBox57 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox582 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton59 = New GALVITRO2.SplitButton()
        Me.ComboBox602 = New GALVITRO2.ComboBoxNC()
        Me.SplitButton61 = New GALVITRO2.SplitButton()
        Me.CheckBox622 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline63 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox64 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox65 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton66 = New GALVITRO2.SplitButton()
        Me.Panel672 = New GALVITRO2.PanelNC()
        Me.Label682 = New GALVITRO2.LabelNC()
        Me.Button693 = New GALVITRO2.ButtonNC()
        Me.ComboBox70 = New GALVITRO2.ComboBoxNC()
        Me.SplitButton71 = New GALVITRO2.SplitButton()
        Me.CheckBox722 = New GALVITRO2.CheckBoxNC()
        Me.Label732 = New GALVITRO2.LabelNC()
        Me.CheckBox74 = New GALVITRO2.CheckBoxNC()
        Me.SpinBox75 = New GALVITRO2.SpinBoxNC()
        Me.ComboBox76 = New GALVITRO2.ComboBoxNC()
        Me.SplitButton77 = New GALVITRO2.SplitButton()
        Me.HeadingUnderline78 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox79 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox80 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton81 = New GALVITRO2.SplitButton()
        Me.CheckBox822 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton14 = New GALVITRO2.SplitButton()
        Me.Label25 = New GALVITRO2.LabelNC()
        Me.Label38 = New GALVITRO2.LabelNC()
        Me.ComboBox44 = New GALVITRO2.ComboBoxNC()
        Me.Button54 = New GALVITRO2.ButtonNC()
        Me.Label64 = New GALVITRO2.LabelNC()
        Me.ComboBox72 = New GALVITRO2.ComboBoxNC()
        Me.Button83 = New GALVITRO2.ButtonNC()
        Me.Label93 = New GALVITRO2.LabelNC()
        Me.ComboBox10 = New GALVITRO2.ComboBoxNC()
        Me.Button114 = New GALVITRO2.ButtonNC()
        Me.Label125 = New GALVITRO2.LabelNC()
        Me.ComboBox132 = New GALVITRO2.ComboBoxNC()
        Me.Button143 = New GALVITRO2.ButtonNC()
        Me.Label153 = New GALVITRO2.LabelNC()
        Me.ComboBox16 = New GALVITRO2.ComboBoxNC()
        Me.Button175 = New GALVITRO2.ButtonNC()
        Me.Label182 = New GALVITRO2.LabelNC()
        Me.ComboBox19 = New GALVITRO2.ComboBoxNC()
        Me.Label20 = New GALVITRO2.LabelNC()
        Me.ComboBox212 = New GALVITRO2.ComboBoxNC()
        Me.Label222 = New GALVITRO2.LabelNC()
        Me.ComboBox233 = New GALVITRO2.ComboBoxNC()
        Me.Label242 = New GALVITRO2.LabelNC()
        Me.ComboBox252 = New GALVITRO2.ComboBoxNC()
        Me.Label26 = New GALVITRO2.LabelNC()
        Me.ComboBox27 = New GALVITRO2.ComboBoxNC()
        Me.Button28 = New GALVITRO2.ButtonNC()
        Me.Button29 = New GALVITRO2.ButtonNC()
        Me.Button30 = New GALVITRO2.ButtonNC()
        Me.Button31 = New GALVITRO2.ButtonNC()
        Me.Button322 = New GALVITRO2.ButtonNC()
        Me.Button332 = New GALVITRO2.ButtonNC()
        Me.CheckedListBox34 = New System.Windows.Forms.CheckedListBox()
        Me.Button353 = New GALVITRO2.ButtonNC()
        Me.Panel36 = New GALVITRO2.PanelNC()
        Me.Label372 = New GALVITRO2.LabelNC()
        Me.ComboBox38 = New GALVITRO2.ComboBoxNC()
        Me.Button392 = New GALVITRO2.ButtonNC()
        Me.Button40 = New GALVITRO2.ButtonNC()
        Me.CheckBox412 = New GALVITRO2.CheckBoxNC()
        Me.Panel422 = New GALVITRO2.PanelNC()
        Me.Label432 = New GALVITRO2.LabelNC()
        Me.SpinBox442 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox45 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline462 = New GALVITRO2.HeadingUnderline()
        Me.Panel47 = New GALVITRO2.PanelNC()
        Me.Label482 = New GALVITRO2.LabelNC()
        Me.SpinBox492 = New GALVITRO2.SpinBoxNC()
        Me.TextBox502 = New GALVITRO2.TextBoxNC()
        Me.Label512 = New GALVITRO2.LabelNC()
        Me.Label523 = New GALVITRO2.LabelNC()
        Me.Label533 = New GALVITRO2.LabelNC()
        Me.Label542 = New GALVITRO2.LabelNC()
        Me.SpinBox55 = New GALVITRO2.SpinBoxNC()
        Me.Label562 = New GALVITRO2.LabelNC()
        Me.TextBox572 = New GALVITRO2.TextBoxNC()
        Me.Label58 = New GALVITRO2.LabelNC()
        Me.SpinBox59 = New GALVITRO2.SpinBoxNC()
        Me.Button602 = New GALVITRO2.ButtonNC()
        Me.TextBox61 = New GALVITRO2.TextBoxNC()
        Me.Label623 = New GALVITRO2.LabelNC()
        Me.Label632 = New GALVITRO2.LabelNC()
        Me.Label642 = New GALVITRO2.LabelNC()
        Me.Label652 = New GALVITRO2.LabelNC()
        Me.Label662 = New GALVITRO2.LabelNC()
        Me.Label673 = New GALVITRO2.LabelNC()
        Me.Label683 = New GALVITRO2.LabelNC()
        Me.Panel692 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline70 = New GALVITRO2.HeadingUnderline()
        Me.Label71 = New GALVITRO2.LabelNC()
        Me.Label722 = New GALVITRO2.LabelNC()
        Me.SpinBox73 = New GALVITRO2.SpinBoxNC()
        Me.Label742 = New GALVITRO2.LabelNC()
        Me.SpinBox752 = New GALVITRO2.SpinBoxNC()
        Me.Label76 = New GALVITRO2.LabelNC()
        Me.Label77 = New GALVITRO2.LabelNC()
        Me.CheckBox78 = New GALVITRO2.CheckBoxNC()
        Me.Panel793 = New GALVITRO2.PanelNC()
        Me.Label80 = New GALVITRO2.LabelNC()
        Me.Label81 = New GALVITRO2.LabelNC()
        Me.splitButtonsPanel.SuspendLayout()
        Me.tabContentPanel.SuspendLayout()
        CType(Me.spinBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel110.SuspendLayout()
        Me.panel210.SuspendLayout()
        Me.panel34.SuspendLayout()
        Me.panel43.SuspendLayout()
        CType(Me.spinBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel53.SuspendLayout()
        Me.panel67.SuspendLayout()
        Me.panel73.SuspendLayout()
        Me.panel83.SuspendLayout()
        Me.panel92.SuspendLayout()
        CType(Me.spinBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel102.SuspendLayout()
        Me.panel112.SuspendLayout()
        CType(Me.spinBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox122, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel132.SuspendLayout()
        Me.panel142.SuspendLayout()
        Me.panel153.SuspendLayout()
        CType(Me.spinBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel07.SuspendLayout()
        Me.panel172.SuspendLayout()
        Me.panel192.SuspendLayout()
        Me.panel253.SuspendLayout()
        CType(Me.spinBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel312.SuspendLayout()
        CType(Me.spinBox322, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel342.SuspendLayout()
        CType(Me.spinBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel44.SuspendLayout()
        Me.panel48.SuspendLayout()
        Me.panel49.SuspendLayout()
        Me.panel542.SuspendLayout()
        Me.panel592.SuspendLayout()
        Me.panel642.SuspendLayout()
        Me.panel732.SuspendLayout()
        Me.panel792.SuspendLayout()
        Me.panel802.SuspendLayout()
        Me.panel823.SuspendLayout()
        Me.groupPanel.SuspendLayout()
        CType(Me.okSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.plotPanel2.SuspendLayout()
        Me.FormBackPanel.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        CType(Me.DetailSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailSplitContainer.Panel1.SuspendLayout()
        Me.DetailSplitContainer.Panel2.SuspendLayout()
        Me.HeaderBorderPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabLabelPanel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabLabelPanel2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabLabelPanel4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabLabelPanel5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabLabelPanel7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabLabelPanel8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TitleBarPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.SettingsPanel.SuspendLayout()
        Me.Panel123.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.PanelLabelTop1.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.PanelLabelTop2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel42.SuspendLayout()
        CType(Me.SpinBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        Me.PanelLabelTop12.SuspendLayout()
        Me.PanelBlueBorder1.SuspendLayout()
        Me.Panel52.SuspendLayout()
        Me.Panel62.SuspendLayout()
        Me.Panel72.SuspendLayout()
        Me.Panel82.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel222.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel322.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.FirstTab.SuspendLayout()
        Me.SecondTab.SuspendLayout()
        Me.ThirdTab.SuspendLayout()
        Me.FirstHeaderPanel.SuspendLayout()
        Me.SecondHeaderPanel.SuspendLayout()
        Me.Section1Panel.SuspendLayout()
        Me.Section2Panel.SuspendLayout()
        Me.Section3Panel.SuspendLayout()
        Me.Section4Panel.SuspendLayout()
        Me.Section5Panel.SuspendLayout()
        Me.Section6Panel.SuspendLayout()
        Me.Section7Panel.SuspendLayout()
        Me.Section8Panel.SuspendLayout()
        Me.FourthTab.SuspendLayout()
        Me.FourthHeaderPanel.SuspendLayout()
        Me.SummaryPanel.SuspendLayout()
        CType(Me.MinimumSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaximumSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsPanel2.SuspendLayout()
        CType(Me.StepSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel2.SuspendLayout()
        Me.PlotContextMenu.SuspendLayout()
        CType(Me.XMinSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XMaxSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YMinSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YMaxSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SeriesContextMenu.SuspendLayout()
        CType(Me.SpinBoxFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFirst.SuspendLayout()
        CType(Me.SpinBoxSecond, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSecond.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPageFirst.SuspendLayout()
        Me.TabPageSecond.SuspendLayout()
        Me.PanelThird.SuspendLayout()
        Me.PanelFourth.SuspendLayout()
        Me.TabPageThird.SuspendLayout()
        Me.PanelFifth.SuspendLayout()
        CType(Me.SpinBoxThird, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSixth.SuspendLayout()
        Me.PanelSeventh.SuspendLayout()
        Me.PanelEighth.SuspendLayout()
        Me.PanelNinth.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.Panel152.SuspendLayout()
        Me.Panel212.SuspendLayout()
        Me.Panel252.SuspendLayout()
        Me.Panel262.SuspendLayout()
        Me.Panel302.SuspendLayout()
        Me.Panel332.SuspendLayout()
        CType(Me.SpinBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel50.SuspendLayout()
        Me.TabPage53.SuspendLayout()
        Me.Panel54.SuspendLayout()
        Me.TabPage55.SuspendLayout()
        Me.Panel56.SuspendLayout()
        Me.Panel58.SuspendLayout()
        Me.Panel59.SuspendLayout()
        Me.Panel61.SuspendLayout()
        Me.Panel622.SuspendLayout()
        Me.Panel64.SuspendLayout()
        Me.Panel65.SuspendLayout()
        Me.Panel66.SuspendLayout()
        Me.Panel722.SuspendLayout()
        Me.Panel79.SuspendLayout()
        Me.Panel80.SuspendLayout()
        CType(Me.SpinBox81, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel822.SuspendLayout()
        Me.Panel01.SuspendLayout()
        Me.Panel03.SuspendLayout()
        Me.Panel05.SuspendLayout()
        Me.Panel09.SuspendLayout()
        Me.Panel202.SuspendLayout()
        Me.Panel223.SuspendLayout()
        Me.Tabs23.SuspendLayout()
        Me.Tab24.SuspendLayout()
        Me.Panel254.SuspendLayout()
        Me.Tab27.SuspendLayout()
        Me.Tab33.SuspendLayout()
        Me.Panel442.SuspendLayout()
        Me.Panel492.SuspendLayout()
        Me.Panel55.SuspendLayout()
        Me.Panel572.SuspendLayout()
        Me.Panel612.SuspendLayout()
        Me.Panel69.SuspendLayout()
        Me.Panel812.SuspendLayout()
        CType(Me.ScaleSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsPanel3.SuspendLayout()
        Me.ButtonsPanel.SuspendLayout()
        Me.ExportPanel.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.PreviewHostPanel.SuspendLayout()
        CType(Me.MainSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer2.Panel1.SuspendLayout()
        Me.MainSplitContainer2.Panel2.SuspendLayout()
        Me.PlotBorderPanel.SuspendLayout()
        Me.PlotPanel.SuspendLayout()
        CType(Me.PlotPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlotHostPanel.SuspendLayout()
        Me.CurvedPanel.SuspendLayout()
        Me.FooterPanel3.SuspendLayout()
        Me.FooterBorderPanel2.SuspendLayout()
        Me.StatusPanel.SuspendLayout()
        Me.OptionsPanel4.SuspendLayout()
        Me.ContentPanel2.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.FooterPanel4.SuspendLayout()
        Me.ButtonsPanel2.SuspendLayout()
        Me.AxisPanel.SuspendLayout()
        CType(Me.MinValueSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxValueSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SeriesPanel.SuspendLayout()
        Me.LegendPanel.SuspendLayout()
        Me.PreviewPanel2.SuspendLayout()
        Me.SettingsPanel2.SuspendLayout()
        Me.StatusPanel2.SuspendLayout()
        CType(Me.DecimalsSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterStripPanel.SuspendLayout()
        CType(Me.SpinBox022, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel052.SuspendLayout()
        CType(Me.SpinBox08, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel103.SuspendLayout()
        CType(Me.SpinBox132, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel162.SuspendLayout()
        CType(Me.SpinBox222, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel333.SuspendLayout()
        CType(Me.SpinBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel502.SuspendLayout()
        CType(Me.SpinBox57, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel672.SuspendLayout()
        CType(Me.SpinBox75, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel36.SuspendLayout()
        Me.Panel422.SuspendLayout()
        CType(Me.SpinBox442, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel47.SuspendLayout()
        CType(Me.SpinBox492, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox59, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel692.SuspendLayout()
        CType(Me.SpinBox73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox752, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel793.SuspendLayout()
        Me.SuspendLayout()
        '
        'extraCheckBox
        '
        Me.extraCheckBox.Location = New System.Drawing.Point(8, 8)
        Me.extraCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.extraCheckBox.TabIndex = 0
        Me.extraCheckBox.Name = "extraCheckBox"
        '
        'splitButtonsPanel
        '
        Me.splitButtonsPanel.Controls.Add(Me.extraButton)
        Me.splitButtonsPanel.Controls.Add(Me.label232)
        Me.splitButtonsPanel.Controls.Add(Me.optionComboBox)
        Me.splitButtonsPanel.Location = New System.Drawing.Point(8, 36)
        Me.splitButtonsPanel.Size = New System.Drawing.Size(376, 74)
        Me.splitButtonsPanel.TabIndex = 1
        Me.splitButtonsPanel.Name = "splitButtonsPanel"
        '
        'extraButton
        '
        Me.extraButton.Location = New System.Drawing.Point(8, 6)
        Me.extraButton.Size = New System.Drawing.Size(90, 26)
        Me.extraButton.TabIndex = 0
        Me.extraButton.Name = "extraButton"
        '
        'label232
        '
        Me.label232.Location = New System.Drawing.Point(196, 6)
        Me.label232.Size = New System.Drawing.Size(180, 20)
        Me.label232.TabIndex = 1
        Me.label232.Name = "label232"
        '
        'optionComboBox
        '
        Me.optionComboBox.Location = New System.Drawing.Point(8, 38)
        Me.optionComboBox.Size = New System.Drawing.Size(180, 22)
        Me.optionComboBox.TabIndex = 2
        Me.optionComboBox.Name = "optionComboBox"
        '
        'tabContentPanel
        '
        Me.tabContentPanel.Controls.Add(Me.spinBox12)
        Me.tabContentPanel.Location = New System.Drawing.Point(8, 116)
        Me.tabContentPanel.Size = New System.Drawing.Size(376, 42)
        Me.tabContentPanel.TabIndex = 2
        Me.tabContentPanel.Name = "tabContentPanel"
        '
        'spinBox12
        '
        Me.spinBox12.Location = New System.Drawing.Point(8, 6)
        Me.spinBox12.Size = New System.Drawing.Size(80, 22)
        Me.spinBox12.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox12.TabIndex = 0
        Me.spinBox12.Name = "spinBox12"
        '
        'panel110
        '
        Me.panel110.Controls.Add(Me.button111)
        Me.panel110.Location = New System.Drawing.Point(8, 164)
        Me.panel110.Size = New System.Drawing.Size(376, 46)
        Me.panel110.TabIndex = 3
        Me.panel110.Name = "panel110"
        '
        'button111
        '
        Me.button111.Location = New System.Drawing.Point(8, 6)
        Me.button111.Size = New System.Drawing.Size(90, 26)
        Me.button111.TabIndex = 0
        Me.button111.Name = "button111"
        '
        'panel210
        '
        Me.panel210.Controls.Add(Me.button23)
        Me.panel210.Controls.Add(Me.label14)
        Me.panel210.Controls.Add(Me.checkBox111)
        Me.panel210.Controls.Add(Me.checkBox211)
        Me.panel210.Controls.Add(Me.checkBox34)
        Me.panel210.Controls.Add(Me.checkBox44)
        Me.panel210.Controls.Add(Me.headingUnderline13)
        Me.panel210.Location = New System.Drawing.Point(8, 216)
        Me.panel210.Size = New System.Drawing.Size(376, 116)
        Me.panel210.TabIndex = 4
        Me.panel210.Name = "panel210"
        '
        'button23
        '
        Me.button23.Location = New System.Drawing.Point(8, 6)
        Me.button23.Size = New System.Drawing.Size(90, 26)
        Me.button23.TabIndex = 0
        Me.button23.Name = "button23"
        '
        'label14
        '
        Me.label14.Location = New System.Drawing.Point(196, 6)
        Me.label14.Size = New System.Drawing.Size(180, 20)
        Me.label14.TabIndex = 1
        Me.label14.Name = "label14"
        '
        'checkBox111
        '
        Me.checkBox111.Location = New System.Drawing.Point(8, 38)
        Me.checkBox111.Size = New System.Drawing.Size(180, 22)
        Me.checkBox111.TabIndex = 2
        Me.checkBox111.Name = "checkBox111"
        '
        'checkBox211
        '
        Me.checkBox211.Location = New System.Drawing.Point(196, 38)
        Me.checkBox211.Size = New System.Drawing.Size(180, 22)
        Me.checkBox211.TabIndex = 3
        Me.checkBox211.Name = "checkBox211"
        '
        'checkBox34
        '
        Me.checkBox34.Location = New System.Drawing.Point(8, 66)
        Me.checkBox34.Size = New System.Drawing.Size(180, 22)
        Me.checkBox34.TabIndex = 4
        Me.checkBox34.Name = "checkBox34"
        '
        'checkBox44
        '
        Me.checkBox44.Location = New System.Drawing.Point(196, 66)
        Me.checkBox44.Size = New System.Drawing.Size(180, 22)
        Me.checkBox44.TabIndex = 5
        Me.checkBox44.Name = "checkBox44"
        '
        'headingUnderline13
        '
        Me.headingUnderline13.Location = New System.Drawing.Point(8, 94)
        Me.headingUnderline13.Size = New System.Drawing.Size(364, 8)
        Me.headingUnderline13.TabIndex = 6
        Me.headingUnderline13.Name = "headingUnderline13"
        '
        'panel34
        '
        Me.panel34.Controls.Add(Me.panel43)
        Me.panel34.Location = New System.Drawing.Point(8, 338)
        Me.panel34.Size = New System.Drawing.Size(376, 112)
        Me.panel34.TabIndex = 5
        Me.panel34.Name = "panel34"
        '
        'panel43
        '
        Me.panel43.Controls.Add(Me.spinBox22)
        Me.panel43.Controls.Add(Me.label24)
        Me.panel43.Controls.Add(Me.spinBox32)
        Me.panel43.Controls.Add(Me.label35)
        Me.panel43.Controls.Add(Me.label42)
        Me.panel43.Controls.Add(Me.comboBox14)
        Me.panel43.Controls.Add(Me.headingUnderline22)
        Me.panel43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel43.TabIndex = 0
        Me.panel43.Name = "panel43"
        '
        'spinBox22
        '
        Me.spinBox22.Location = New System.Drawing.Point(8, 6)
        Me.spinBox22.Size = New System.Drawing.Size(80, 22)
        Me.spinBox22.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox22.TabIndex = 0
        Me.spinBox22.Name = "spinBox22"
        '
        'label24
        '
        Me.label24.Location = New System.Drawing.Point(196, 6)
        Me.label24.Size = New System.Drawing.Size(180, 20)
        Me.label24.TabIndex = 1
        Me.label24.Name = "label24"
        '
        'spinBox32
        '
        Me.spinBox32.Location = New System.Drawing.Point(8, 34)
        Me.spinBox32.Size = New System.Drawing.Size(80, 22)
        Me.spinBox32.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox32.TabIndex = 2
        Me.spinBox32.Name = "spinBox32"
        '
        'label35
        '
        Me.label35.Location = New System.Drawing.Point(196, 34)
        Me.label35.Size = New System.Drawing.Size(180, 20)
        Me.label35.TabIndex = 3
        Me.label35.Name = "label35"
        '
        'label42
        '
        Me.label42.Location = New System.Drawing.Point(8, 62)
        Me.label42.Size = New System.Drawing.Size(180, 20)
        Me.label42.TabIndex = 4
        Me.label42.Name = "label42"
        '
        'comboBox14
        '
        Me.comboBox14.Location = New System.Drawing.Point(196, 62)
        Me.comboBox14.Size = New System.Drawing.Size(180, 22)
        Me.comboBox14.TabIndex = 5
        Me.comboBox14.Name = "comboBox14"
        '
        'headingUnderline22
        '
        Me.headingUnderline22.Location = New System.Drawing.Point(8, 90)
        Me.headingUnderline22.Size = New System.Drawing.Size(364, 8)
        Me.headingUnderline22.TabIndex = 6
        Me.headingUnderline22.Name = "headingUnderline22"
        '
        'panel53
        '
        Me.panel53.Controls.Add(Me.panel67)
        Me.panel53.Location = New System.Drawing.Point(8, 456)
        Me.panel53.Size = New System.Drawing.Size(376, 46)
        Me.panel53.TabIndex = 6
        Me.panel53.Name = "panel53"
        '
        'panel67
        '
        Me.panel67.Controls.Add(Me.panel73)
        Me.panel67.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel67.TabIndex = 0
        Me.panel67.Name = "panel67"
        '
        'panel73
        '
        Me.panel73.Controls.Add(Me.button33)
        Me.panel73.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel73.TabIndex = 0
        Me.panel73.Name = "panel73"
        '
        'button33
        '
        Me.button33.Location = New System.Drawing.Point(8, 6)
        Me.button33.Size = New System.Drawing.Size(90, 26)
        Me.button33.TabIndex = 0
        Me.button33.Name = "button33"
        '
        'panel83
        '
        Me.panel83.Controls.Add(Me.button44)
        Me.panel83.Controls.Add(Me.label53)
        Me.panel83.Controls.Add(Me.checkBox53)
        Me.panel83.Controls.Add(Me.checkBox63)
        Me.panel83.Controls.Add(Me.headingUnderline32)
        Me.panel83.Location = New System.Drawing.Point(8, 508)
        Me.panel83.Size = New System.Drawing.Size(376, 88)
        Me.panel83.TabIndex = 7
        Me.panel83.Name = "panel83"
        '
        'button44
        '
        Me.button44.Location = New System.Drawing.Point(8, 6)
        Me.button44.Size = New System.Drawing.Size(90, 26)
        Me.button44.TabIndex = 0
        Me.button44.Name = "button44"
        '
        'label53
        '
        Me.label53.Location = New System.Drawing.Point(196, 6)
        Me.label53.Size = New System.Drawing.Size(180, 20)
        Me.label53.TabIndex = 1
        Me.label53.Name = "label53"
        '
        'checkBox53
        '
        Me.checkBox53.Location = New System.Drawing.Point(8, 38)
        Me.checkBox53.Size = New System.Drawing.Size(180, 22)
        Me.checkBox53.TabIndex = 2
        Me.checkBox53.Name = "checkBox53"
        '
        'checkBox63
        '
        Me.checkBox63.Location = New System.Drawing.Point(196, 38)
        Me.checkBox63.Size = New System.Drawing.Size(180, 22)
        Me.checkBox63.TabIndex = 3
        Me.checkBox63.Name = "checkBox63"
        '
        'headingUnderline32
        '
        Me.headingUnderline32.Location = New System.Drawing.Point(8, 66)
        Me.headingUnderline32.Size = New System.Drawing.Size(364, 8)
        Me.headingUnderline32.TabIndex = 4
        Me.headingUnderline32.Name = "headingUnderline32"
        '
        'panel92
        '
        Me.panel92.Controls.Add(Me.headingUnderline4)
        Me.panel92.Location = New System.Drawing.Point(8, 602)
        Me.panel92.Size = New System.Drawing.Size(376, 40)
        Me.panel92.TabIndex = 8
        Me.panel92.Name = "panel92"
        '
        'headingUnderline4
        '
        Me.headingUnderline4.Location = New System.Drawing.Point(8, 6)
        Me.headingUnderline4.Size = New System.Drawing.Size(364, 8)
        Me.headingUnderline4.TabIndex = 0
        Me.headingUnderline4.Name = "headingUnderline4"
        '
        'textBox1
        '
        Me.textBox1.Location = New System.Drawing.Point(8, 8)
        Me.textBox1.Size = New System.Drawing.Size(180, 22)
        Me.textBox1.TabIndex = 0
        Me.textBox1.Name = "textBox1"
        '
        'textBox22
        '
        Me.textBox22.Location = New System.Drawing.Point(196, 8)
        Me.textBox22.Size = New System.Drawing.Size(180, 22)
        Me.textBox22.TabIndex = 1
        Me.textBox22.Name = "textBox22"
        '
        'checkBox73
        '
        Me.checkBox73.Location = New System.Drawing.Point(8, 36)
        Me.checkBox73.Size = New System.Drawing.Size(180, 22)
        Me.checkBox73.TabIndex = 2
        Me.checkBox73.Name = "checkBox73"
        '
        'radioButton1
        '
        Me.radioButton1.Location = New System.Drawing.Point(196, 36)
        Me.radioButton1.Size = New System.Drawing.Size(180, 22)
        Me.radioButton1.TabIndex = 3
        Me.radioButton1.Name = "radioButton1"
        '
        'radioButton2
        '
        Me.radioButton2.Location = New System.Drawing.Point(8, 64)
        Me.radioButton2.Size = New System.Drawing.Size(180, 22)
        Me.radioButton2.TabIndex = 4
        Me.radioButton2.Name = "radioButton2"
        '
        'radioButton3
        '
        Me.radioButton3.Location = New System.Drawing.Point(196, 64)
        Me.radioButton3.Size = New System.Drawing.Size(180, 22)
        Me.radioButton3.TabIndex = 5
        Me.radioButton3.Name = "radioButton3"
        '
        'radioButton4
        '
        Me.radioButton4.Location = New System.Drawing.Point(8, 92)
        Me.radioButton4.Size = New System.Drawing.Size(180, 22)
        Me.radioButton4.TabIndex = 6
        Me.radioButton4.Name = "radioButton4"
        '
        'spinBox42
        '
        Me.spinBox42.Location = New System.Drawing.Point(196, 92)
        Me.spinBox42.Size = New System.Drawing.Size(80, 22)
        Me.spinBox42.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox42.TabIndex = 7
        Me.spinBox42.Name = "spinBox42"
        '
        'label63
        '
        Me.label63.Location = New System.Drawing.Point(8, 120)
        Me.label63.Size = New System.Drawing.Size(180, 20)
        Me.label63.TabIndex = 8
        Me.label63.Name = "label63"
        '
        'spinBox5
        '
        Me.spinBox5.Location = New System.Drawing.Point(196, 120)
        Me.spinBox5.Size = New System.Drawing.Size(80, 22)
        Me.spinBox5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox5.TabIndex = 9
        Me.spinBox5.Name = "spinBox5"
        '
        'label74
        '
        Me.label74.Location = New System.Drawing.Point(8, 148)
        Me.label74.Size = New System.Drawing.Size(180, 20)
        Me.label74.TabIndex = 10
        Me.label74.Name = "label74"
        '
        'panel102
        '
        Me.panel102.Controls.Add(Me.headingUnderline5)
        Me.panel102.Location = New System.Drawing.Point(8, 174)
        Me.panel102.Size = New System.Drawing.Size(376, 40)
        Me.panel102.TabIndex = 11
        Me.panel102.Name = "panel102"
        '
        'headingUnderline5
        '
        Me.headingUnderline5.Location = New System.Drawing.Point(8, 6)
        Me.headingUnderline5.Size = New System.Drawing.Size(364, 8)
        Me.headingUnderline5.TabIndex = 0
        Me.headingUnderline5.Name = "headingUnderline5"
        '
        'panel112
        '
        Me.panel112.Controls.Add(Me.headingUnderline6)
        Me.panel112.Controls.Add(Me.label82)
        Me.panel112.Controls.Add(Me.spinBox6)
        Me.panel112.Controls.Add(Me.label92)
        Me.panel112.Controls.Add(Me.label102)
        Me.panel112.Controls.Add(Me.spinBox7)
        Me.panel112.Controls.Add(Me.headingUnderline7)
        Me.panel112.Controls.Add(Me.spinBox8)
        Me.panel112.Controls.Add(Me.label11)
        Me.panel112.Controls.Add(Me.spinBox9)
        Me.panel112.Location = New System.Drawing.Point(8, 220)
        Me.panel112.Size = New System.Drawing.Size(376, 180)
        Me.panel112.TabIndex = 12
        Me.panel112.Name = "panel112"
        '
        'headingUnderline6
        '
        Me.headingUnderline6.Location = New System.Drawing.Point(8, 6)
        Me.headingUnderline6.Size = New System.Drawing.Size(364, 8)
        Me.headingUnderline6.TabIndex = 0
        Me.headingUnderline6.Name = "headingUnderline6"
        '
        'label82
        '
        Me.label82.Location = New System.Drawing.Point(8, 20)
        Me.label82.Size = New System.Drawing.Size(180, 20)
        Me.label82.TabIndex = 1
        Me.label82.Name = "label82"
        '
        'spinBox6
        '
        Me.spinBox6.Location = New System.Drawing.Point(196, 20)
        Me.spinBox6.Size = New System.Drawing.Size(80, 22)
        Me.spinBox6.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox6.TabIndex = 2
        Me.spinBox6.Name = "spinBox6"
        '
        'label92
        '
        Me.label92.Location = New System.Drawing.Point(8, 48)
        Me.label92.Size = New System.Drawing.Size(180, 20)
        Me.label92.TabIndex = 3
        Me.label92.Name = "label92"
        '
        'label102
        '
        Me.label102.Location = New System.Drawing.Point(196, 48)
        Me.label102.Size = New System.Drawing.Size(180, 20)
        Me.label102.TabIndex = 4
        Me.label102.Name = "label102"
        '
        'spinBox7
        '
        Me.spinBox7.Location = New System.Drawing.Point(8, 74)
        Me.spinBox7.Size = New System.Drawing.Size(80, 22)
        Me.spinBox7.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox7.TabIndex = 5
        Me.spinBox7.Name = "spinBox7"
        '
        'headingUnderline7
        '
        Me.headingUnderline7.Location = New System.Drawing.Point(8, 102)
        Me.headingUnderline7.Size = New System.Drawing.Size(364, 8)
        Me.headingUnderline7.TabIndex = 6
        Me.headingUnderline7.Name = "headingUnderline7"
        '
        'spinBox8
        '
        Me.spinBox8.Location = New System.Drawing.Point(8, 116)
        Me.spinBox8.Size = New System.Drawing.Size(80, 22)
        Me.spinBox8.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox8.TabIndex = 7
        Me.spinBox8.Name = "spinBox8"
        '
        'label11
        '
        Me.label11.Location = New System.Drawing.Point(196, 116)
        Me.label11.Size = New System.Drawing.Size(180, 20)
        Me.label11.TabIndex = 8
        Me.label11.Name = "label11"
        '
        'spinBox9
        '
        Me.spinBox9.Location = New System.Drawing.Point(8, 144)
        Me.spinBox9.Size = New System.Drawing.Size(80, 22)
        Me.spinBox9.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox9.TabIndex = 9
        Me.spinBox9.Name = "spinBox9"
        '
        'spinBox10
        '
        Me.spinBox10.Location = New System.Drawing.Point(8, 406)
        Me.spinBox10.Size = New System.Drawing.Size(80, 22)
        Me.spinBox10.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox10.TabIndex = 13
        Me.spinBox10.Name = "spinBox10"
        '
        'spinBox11
        '
        Me.spinBox11.Location = New System.Drawing.Point(196, 406)
        Me.spinBox11.Size = New System.Drawing.Size(80, 22)
        Me.spinBox11.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox11.TabIndex = 14
        Me.spinBox11.Name = "spinBox11"
        '
        'spinBox122
        '
        Me.spinBox122.Location = New System.Drawing.Point(8, 434)
        Me.spinBox122.Size = New System.Drawing.Size(80, 22)
        Me.spinBox122.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox122.TabIndex = 15
        Me.spinBox122.Name = "spinBox122"
        '
        'spinBox13
        '
        Me.spinBox13.Location = New System.Drawing.Point(196, 434)
        Me.spinBox13.Size = New System.Drawing.Size(80, 22)
        Me.spinBox13.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox13.TabIndex = 16
        Me.spinBox13.Name = "spinBox13"
        '
        'comboBox25
        '
        Me.comboBox25.Location = New System.Drawing.Point(8, 462)
        Me.comboBox25.Size = New System.Drawing.Size(180, 22)
        Me.comboBox25.TabIndex = 17
        Me.comboBox25.Name = "comboBox25"
        '
        'label122
        '
        Me.label122.Location = New System.Drawing.Point(196, 462)
        Me.label122.Size = New System.Drawing.Size(180, 20)
        Me.label122.TabIndex = 18
        Me.label122.Name = "label122"
        '
        'comboBox34
        '
        Me.comboBox34.Location = New System.Drawing.Point(8, 490)
        Me.comboBox34.Size = New System.Drawing.Size(180, 22)
        Me.comboBox34.TabIndex = 19
        Me.comboBox34.Name = "comboBox34"
        '
        'label132
        '
        Me.label132.Location = New System.Drawing.Point(196, 490)
        Me.label132.Size = New System.Drawing.Size(180, 20)
        Me.label132.TabIndex = 20
        Me.label132.Name = "label132"
        '
        'comboBox43
        '
        Me.comboBox43.Location = New System.Drawing.Point(8, 518)
        Me.comboBox43.Size = New System.Drawing.Size(180, 22)
        Me.comboBox43.TabIndex = 21
        Me.comboBox43.Name = "comboBox43"
        '
        'label142
        '
        Me.label142.Location = New System.Drawing.Point(196, 518)
        Me.label142.Size = New System.Drawing.Size(180, 20)
        Me.label142.TabIndex = 22
        Me.label142.Name = "label142"
        '
        'checkBox83
        '
        Me.checkBox83.Location = New System.Drawing.Point(8, 546)
        Me.checkBox83.Size = New System.Drawing.Size(180, 22)
        Me.checkBox83.TabIndex = 23
        Me.checkBox83.Name = "checkBox83"
        '
        'panel132
        '
        Me.panel132.Controls.Add(Me.checkBox102)
        Me.panel132.Controls.Add(Me.checkBox112)
        Me.panel132.Location = New System.Drawing.Point(8, 574)
        Me.panel132.Size = New System.Drawing.Size(376, 42)
        Me.panel132.TabIndex = 24
        Me.panel132.Name = "panel132"
        '
        'checkBox102
        '
        Me.checkBox102.Location = New System.Drawing.Point(8, 6)
        Me.checkBox102.Size = New System.Drawing.Size(180, 22)
        Me.checkBox102.TabIndex = 0
        Me.checkBox102.Name = "checkBox102"
        '
        'checkBox112
        '
        Me.checkBox112.Location = New System.Drawing.Point(196, 6)
        Me.checkBox112.Size = New System.Drawing.Size(180, 22)
        Me.checkBox112.TabIndex = 1
        Me.checkBox112.Name = "checkBox112"
        '
        'panel142
        '
        Me.panel142.Controls.Add(Me.panel153)
        Me.panel142.Location = New System.Drawing.Point(8, 8)
        Me.panel142.Size = New System.Drawing.Size(376, 152)
        Me.panel142.TabIndex = 0
        Me.panel142.Name = "panel142"
        '
        'panel153
        '
        Me.panel153.Controls.Add(Me.spinBox14)
        Me.panel153.Controls.Add(Me.label15)
        Me.panel153.Controls.Add(Me.checkBox123)
        Me.panel153.Controls.Add(Me.comboBox53)
        Me.panel153.Controls.Add(Me.label16)
        Me.panel153.Controls.Add(Me.comboBox62)
        Me.panel153.Controls.Add(Me.label17)
        Me.panel153.Controls.Add(Me.label18)
        Me.panel153.Controls.Add(Me.label01)
        Me.panel153.Controls.Add(Me.spinBox02)
        Me.panel153.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel153.TabIndex = 0
        Me.panel153.Name = "panel153"
        '
        'spinBox14
        '
        Me.spinBox14.Location = New System.Drawing.Point(8, 6)
        Me.spinBox14.Size = New System.Drawing.Size(80, 22)
        Me.spinBox14.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox14.TabIndex = 0
        Me.spinBox14.Name = "spinBox14"
        '
        'label15
        '
        Me.label15.Location = New System.Drawing.Point(196, 6)
        Me.label15.Size = New System.Drawing.Size(180, 20)
        Me.label15.TabIndex = 1
        Me.label15.Name = "label15"
        '
        'checkBox123
        '
        Me.checkBox123.Location = New System.Drawing.Point(8, 34)
        Me.checkBox123.Size = New System.Drawing.Size(180, 22)
        Me.checkBox123.TabIndex = 2
        Me.checkBox123.Name = "checkBox123"
        '
        'comboBox53
        '
        Me.comboBox53.Location = New System.Drawing.Point(196, 34)
        Me.comboBox53.Size = New System.Drawing.Size(180, 22)
        Me.comboBox53.TabIndex = 3
        Me.comboBox53.Name = "comboBox53"
        '
        'label16
        '
        Me.label16.Location = New System.Drawing.Point(8, 62)
        Me.label16.Size = New System.Drawing.Size(180, 20)
        Me.label16.TabIndex = 4
        Me.label16.Name = "label16"
        '
        'comboBox62
        '
        Me.comboBox62.Location = New System.Drawing.Point(196, 62)
        Me.comboBox62.Size = New System.Drawing.Size(180, 22)
        Me.comboBox62.TabIndex = 5
        Me.comboBox62.Name = "comboBox62"
        '
        'label17
        '
        Me.label17.Location = New System.Drawing.Point(8, 90)
        Me.label17.Size = New System.Drawing.Size(180, 20)
        Me.label17.TabIndex = 6
        Me.label17.Name = "label17"
        '
        'label18
        '
        Me.label18.Location = New System.Drawing.Point(196, 90)
        Me.label18.Size = New System.Drawing.Size(180, 20)
        Me.label18.TabIndex = 7
        Me.label18.Name = "label18"
        '
        'label01
        '
        Me.label01.Location = New System.Drawing.Point(8, 116)
        Me.label01.Size = New System.Drawing.Size(180, 20)
        Me.label01.TabIndex = 8
        Me.label01.Name = "label01"
        '
        'spinBox02
        '
        Me.spinBox02.Location = New System.Drawing.Point(196, 116)
        Me.spinBox02.Size = New System.Drawing.Size(80, 22)
        Me.spinBox02.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox02.TabIndex = 9
        Me.spinBox02.Name = "spinBox02"
        '
        'label03
        '
        Me.label03.Location = New System.Drawing.Point(8, 166)
        Me.label03.Size = New System.Drawing.Size(180, 20)
        Me.label03.TabIndex = 1
        Me.label03.Name = "label03"
        '
        'spinBox04
        '
        Me.spinBox04.Location = New System.Drawing.Point(196, 166)
        Me.spinBox04.Size = New System.Drawing.Size(80, 22)
        Me.spinBox04.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox04.TabIndex = 2
        Me.spinBox04.Name = "spinBox04"
        '
        'comboBox05
        '
        Me.comboBox05.Location = New System.Drawing.Point(8, 194)
        Me.comboBox05.Size = New System.Drawing.Size(180, 22)
        Me.comboBox05.TabIndex = 3
        Me.comboBox05.Name = "comboBox05"
        '
        'label06
        '
        Me.label06.Location = New System.Drawing.Point(196, 194)
        Me.label06.Size = New System.Drawing.Size(180, 20)
        Me.label06.TabIndex = 4
        Me.label06.Name = "label06"
        '
        'panel07
        '
        Me.panel07.Controls.Add(Me.comboBox08)
        Me.panel07.Controls.Add(Me.textBox09)
        Me.panel07.Controls.Add(Me.label103)
        Me.panel07.Controls.Add(Me.comboBox11)
        Me.panel07.Controls.Add(Me.label123)
        Me.panel07.Controls.Add(Me.label133)
        Me.panel07.Controls.Add(Me.comboBox142)
        Me.panel07.Controls.Add(Me.checkBox152)
        Me.panel07.Controls.Add(Me.label162)
        Me.panel07.Location = New System.Drawing.Point(8, 222)
        Me.panel07.Size = New System.Drawing.Size(376, 150)
        Me.panel07.TabIndex = 5
        Me.panel07.Name = "panel07"
        '
        'comboBox08
        '
        Me.comboBox08.Location = New System.Drawing.Point(8, 6)
        Me.comboBox08.Size = New System.Drawing.Size(180, 22)
        Me.comboBox08.TabIndex = 0
        Me.comboBox08.Name = "comboBox08"
        '
        'textBox09
        '
        Me.textBox09.Location = New System.Drawing.Point(196, 6)
        Me.textBox09.Size = New System.Drawing.Size(180, 22)
        Me.textBox09.TabIndex = 1
        Me.textBox09.Name = "textBox09"
        '
        'label103
        '
        Me.label103.Location = New System.Drawing.Point(8, 34)
        Me.label103.Size = New System.Drawing.Size(180, 20)
        Me.label103.TabIndex = 2
        Me.label103.Name = "label103"
        '
        'comboBox11
        '
        Me.comboBox11.Location = New System.Drawing.Point(196, 34)
        Me.comboBox11.Size = New System.Drawing.Size(180, 22)
        Me.comboBox11.TabIndex = 3
        Me.comboBox11.Name = "comboBox11"
        '
        'label123
        '
        Me.label123.Location = New System.Drawing.Point(8, 62)
        Me.label123.Size = New System.Drawing.Size(180, 20)
        Me.label123.TabIndex = 4
        Me.label123.Name = "label123"
        '
        'label133
        '
        Me.label133.Location = New System.Drawing.Point(196, 62)
        Me.label133.Size = New System.Drawing.Size(180, 20)
        Me.label133.TabIndex = 5
        Me.label133.Name = "label133"
        '
        'comboBox142
        '
        Me.comboBox142.Location = New System.Drawing.Point(8, 88)
        Me.comboBox142.Size = New System.Drawing.Size(180, 22)
        Me.comboBox142.TabIndex = 6
        Me.comboBox142.Name = "comboBox142"
        '
        'checkBox152
        '
        Me.checkBox152.Location = New System.Drawing.Point(196, 88)
        Me.checkBox152.Size = New System.Drawing.Size(180, 22)
        Me.checkBox152.TabIndex = 7
        Me.checkBox152.Name = "checkBox152"
        '
        'label162
        '
        Me.label162.Location = New System.Drawing.Point(8, 116)
        Me.label162.Size = New System.Drawing.Size(180, 20)
        Me.label162.TabIndex = 8
        Me.label162.Name = "label162"
        '
        'panel172
        '
        Me.panel172.Controls.Add(Me.checkBox183)
        Me.panel172.Location = New System.Drawing.Point(8, 378)
        Me.panel172.Size = New System.Drawing.Size(376, 42)
        Me.panel172.TabIndex = 6
        Me.panel172.Name = "panel172"
        '
        'checkBox183
        '
        Me.checkBox183.Location = New System.Drawing.Point(8, 6)
        Me.checkBox183.Size = New System.Drawing.Size(180, 22)
        Me.checkBox183.TabIndex = 0
        Me.checkBox183.Name = "checkBox183"
        '
        'panel192
        '
        Me.panel192.Controls.Add(Me.button202)
        Me.panel192.Controls.Add(Me.comboBox21)
        Me.panel192.Controls.Add(Me.button222)
        Me.panel192.Controls.Add(Me.checkBox232)
        Me.panel192.Controls.Add(Me.checkBox242)
        Me.panel192.Location = New System.Drawing.Point(8, 426)
        Me.panel192.Size = New System.Drawing.Size(376, 106)
        Me.panel192.TabIndex = 7
        Me.panel192.Name = "panel192"
        '
        'button202
        '
        Me.button202.Location = New System.Drawing.Point(8, 6)
        Me.button202.Size = New System.Drawing.Size(90, 26)
        Me.button202.TabIndex = 0
        Me.button202.Name = "button202"
        '
        'comboBox21
        '
        Me.comboBox21.Location = New System.Drawing.Point(196, 6)
        Me.comboBox21.Size = New System.Drawing.Size(180, 22)
        Me.comboBox21.TabIndex = 1
        Me.comboBox21.Name = "comboBox21"
        '
        'button222
        '
        Me.button222.Location = New System.Drawing.Point(8, 38)
        Me.button222.Size = New System.Drawing.Size(90, 26)
        Me.button222.TabIndex = 2
        Me.button222.Name = "button222"
        '
        'checkBox232
        '
        Me.checkBox232.Location = New System.Drawing.Point(196, 38)
        Me.checkBox232.Size = New System.Drawing.Size(180, 22)
        Me.checkBox232.TabIndex = 3
        Me.checkBox232.Name = "checkBox232"
        '
        'checkBox242
        '
        Me.checkBox242.Location = New System.Drawing.Point(8, 70)
        Me.checkBox242.Size = New System.Drawing.Size(180, 22)
        Me.checkBox242.TabIndex = 4
        Me.checkBox242.Name = "checkBox242"
        '
        'panel253
        '
        Me.panel253.Controls.Add(Me.spinBox26)
        Me.panel253.Controls.Add(Me.checkBox273)
        Me.panel253.Location = New System.Drawing.Point(8, 538)
        Me.panel253.Size = New System.Drawing.Size(376, 42)
        Me.panel253.TabIndex = 8
        Me.panel253.Name = "panel253"
        '
        'spinBox26
        '
        Me.spinBox26.Location = New System.Drawing.Point(8, 6)
        Me.spinBox26.Size = New System.Drawing.Size(80, 22)
        Me.spinBox26.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox26.TabIndex = 0
        Me.spinBox26.Name = "spinBox26"
        '
        'checkBox273
        '
        Me.checkBox273.Location = New System.Drawing.Point(196, 6)
        Me.checkBox273.Size = New System.Drawing.Size(180, 22)
        Me.checkBox273.TabIndex = 1
        Me.checkBox273.Name = "checkBox273"
        '
        'panel282
        '
        Me.panel282.Location = New System.Drawing.Point(8, 586)
        Me.panel282.Size = New System.Drawing.Size(376, 40)
        Me.panel282.TabIndex = 9
        Me.panel282.Name = "panel282"
        '
        'spinBox29
        '
        Me.spinBox29.Location = New System.Drawing.Point(8, 8)
        Me.spinBox29.Size = New System.Drawing.Size(80, 22)
        Me.spinBox29.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox29.TabIndex = 0
        Me.spinBox29.Name = "spinBox29"
        '
        'checkBox302
        '
        Me.checkBox302.Location = New System.Drawing.Point(196, 8)
        Me.checkBox302.Size = New System.Drawing.Size(180, 22)
        Me.checkBox302.TabIndex = 1
        Me.checkBox302.Name = "checkBox302"
        '
        'panel312
        '
        Me.panel312.Controls.Add(Me.spinBox322)
        Me.panel312.Controls.Add(Me.checkBox332)
        Me.panel312.Location = New System.Drawing.Point(8, 36)
        Me.panel312.Size = New System.Drawing.Size(376, 42)
        Me.panel312.TabIndex = 2
        Me.panel312.Name = "panel312"
        '
        'spinBox322
        '
        Me.spinBox322.Location = New System.Drawing.Point(8, 6)
        Me.spinBox322.Size = New System.Drawing.Size(80, 22)
        Me.spinBox322.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox322.TabIndex = 0
        Me.spinBox322.Name = "spinBox322"
        '
        'checkBox332
        '
        Me.checkBox332.Location = New System.Drawing.Point(196, 6)
        Me.checkBox332.Size = New System.Drawing.Size(180, 22)
        Me.checkBox332.TabIndex = 1
        Me.checkBox332.Name = "checkBox332"
        '
        'panel342
        '
        Me.panel342.Controls.Add(Me.spinBox35)
        Me.panel342.Controls.Add(Me.checkBox36)
        Me.panel342.Controls.Add(Me.label37)
        Me.panel342.Controls.Add(Me.spinBox38)
        Me.panel342.Controls.Add(Me.checkedListLabel)
        Me.panel342.Controls.Add(Me.checkedList40)
        Me.panel342.Controls.Add(Me.checkedList41)
        Me.panel342.Controls.Add(Me.checkedList42)
        Me.panel342.Controls.Add(Me.checkedList43)
        Me.panel342.Location = New System.Drawing.Point(8, 84)
        Me.panel342.Size = New System.Drawing.Size(376, 440)
        Me.panel342.TabIndex = 3
        Me.panel342.Name = "panel342"
        '
        'spinBox35
        '
        Me.spinBox35.Location = New System.Drawing.Point(8, 6)
        Me.spinBox35.Size = New System.Drawing.Size(80, 22)
        Me.spinBox35.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox35.TabIndex = 0
        Me.spinBox35.Name = "spinBox35"
        '
        'checkBox36
        '
        Me.checkBox36.Location = New System.Drawing.Point(196, 6)
        Me.checkBox36.Size = New System.Drawing.Size(180, 22)
        Me.checkBox36.TabIndex = 1
        Me.checkBox36.Name = "checkBox36"
        '
        'label37
        '
        Me.label37.Location = New System.Drawing.Point(8, 34)
        Me.label37.Size = New System.Drawing.Size(180, 20)
        Me.label37.TabIndex = 2
        Me.label37.Name = "label37"
        '
        'spinBox38
        '
        Me.spinBox38.Location = New System.Drawing.Point(196, 34)
        Me.spinBox38.Size = New System.Drawing.Size(80, 22)
        Me.spinBox38.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spinBox38.TabIndex = 3
        Me.spinBox38.Name = "spinBox38"
        '
        'checkedListLabel
        '
        Me.checkedListLabel.Location = New System.Drawing.Point(8, 62)
        Me.checkedListLabel.Size = New System.Drawing.Size(180, 20)
        Me.checkedListLabel.TabIndex = 4
        Me.checkedListLabel.Name = "checkedListLabel"
        '
        'checkedList40
        '
        Me.checkedList40.Location = New System.Drawing.Point(8, 88)
        Me.checkedList40.Size = New System.Drawing.Size(364, 80)
        Me.checkedList40.TabIndex = 5
        Me.checkedList40.Name = "checkedList40"
        '
        'checkedList41
        '
        Me.checkedList41.Location = New System.Drawing.Point(8, 174)
        Me.checkedList41.Size = New System.Drawing.Size(364, 80)
        Me.checkedList41.TabIndex = 6
        Me.checkedList41.Name = "checkedList41"
        '
        'checkedList42
        '
        Me.checkedList42.Location = New System.Drawing.Point(8, 260)
        Me.checkedList42.Size = New System.Drawing.Size(364, 80)
        Me.checkedList42.TabIndex = 7
        Me.checkedList42.Name = "checkedList42"
        '
        'checkedList43
        '
        Me.checkedList43.Location = New System.Drawing.Point(8, 346)
        Me.checkedList43.Size = New System.Drawing.Size(364, 80)
        Me.checkedList43.TabIndex = 8
        Me.checkedList43.Name = "checkedList43"
        '
        'panel44
        '
        Me.panel44.Controls.Add(Me.label45)
        Me.panel44.Controls.Add(Me.checkedList46)
        Me.panel44.Controls.Add(Me.checkedList47)
        Me.panel44.Location = New System.Drawing.Point(8, 530)
        Me.panel44.Size = New System.Drawing.Size(376, 212)
        Me.panel44.TabIndex = 4
        Me.panel44.Name = "panel44"
        '
        'label45
        '
        Me.label45.Location = New System.Drawing.Point(8, 6)
        Me.label45.Size = New System.Drawing.Size(180, 20)
        Me.label45.TabIndex = 0
        Me.label45.Name = "label45"
        '
        'checkedList46
        '
        Me.checkedList46.Location = New System.Drawing.Point(8, 32)
        Me.checkedList46.Size = New System.Drawing.Size(364, 80)
        Me.checkedList46.TabIndex = 1
        Me.checkedList46.Name = "checkedList46"
        '
        'checkedList47
        '
        Me.checkedList47.Location = New System.Drawing.Point(8, 118)
        Me.checkedList47.Size = New System.Drawing.Size(364, 80)
        Me.checkedList47.TabIndex = 2
        Me.checkedList47.Name = "checkedList47"
        '
        'panel48
        '
        Me.panel48.Controls.Add(Me.panel49)
        Me.panel48.Location = New System.Drawing.Point(8, 748)
        Me.panel48.Size = New System.Drawing.Size(376, 74)
        Me.panel48.TabIndex = 5
        Me.panel48.Name = "panel48"
        '
        'panel49
        '
        Me.panel49.Controls.Add(Me.textBox50)
        Me.panel49.Controls.Add(Me.checkBox51)
        Me.panel49.Controls.Add(Me.button522)
        Me.panel49.Controls.Add(Me.button53)
        Me.panel49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel49.TabIndex = 0
        Me.panel49.Name = "panel49"
        '
        'textBox50
        '
        Me.textBox50.Location = New System.Drawing.Point(8, 6)
        Me.textBox50.Size = New System.Drawing.Size(180, 22)
        Me.textBox50.TabIndex = 0
        Me.textBox50.Name = "textBox50"
        '
        'checkBox51
        '
        Me.checkBox51.Location = New System.Drawing.Point(196, 6)
        Me.checkBox51.Size = New System.Drawing.Size(180, 22)
        Me.checkBox51.TabIndex = 1
        Me.checkBox51.Name = "checkBox51"
        '
        'button522
        '
        Me.button522.Location = New System.Drawing.Point(8, 34)
        Me.button522.Size = New System.Drawing.Size(90, 26)
        Me.button522.TabIndex = 2
        Me.button522.Name = "button522"
        '
        'button53
        '
        Me.button53.Location = New System.Drawing.Point(196, 34)
        Me.button53.Size = New System.Drawing.Size(90, 26)
        Me.button53.TabIndex = 3
        Me.button53.Name = "button53"
        '
        'panel542
        '
        Me.panel542.Controls.Add(Me.button55)
        Me.panel542.Controls.Add(Me.button56)
        Me.panel542.Controls.Add(Me.textBox57)
        Me.panel542.Controls.Add(Me.checkBox58)
        Me.panel542.Location = New System.Drawing.Point(8, 828)
        Me.panel542.Size = New System.Drawing.Size(376, 74)
        Me.panel542.TabIndex = 6
        Me.panel542.Name = "panel542"
        '
        'button55
        '
        Me.button55.Location = New System.Drawing.Point(8, 6)
        Me.button55.Size = New System.Drawing.Size(90, 26)
        Me.button55.TabIndex = 0
        Me.button55.Name = "button55"
        '
        'button56
        '
        Me.button56.Location = New System.Drawing.Point(196, 6)
        Me.button56.Size = New System.Drawing.Size(90, 26)
        Me.button56.TabIndex = 1
        Me.button56.Name = "button56"
        '
        'textBox57
        '
        Me.textBox57.Location = New System.Drawing.Point(8, 38)
        Me.textBox57.Size = New System.Drawing.Size(180, 22)
        Me.textBox57.TabIndex = 2
        Me.textBox57.Name = "textBox57"
        '
        'checkBox58
        '
        Me.checkBox58.Location = New System.Drawing.Point(196, 38)
        Me.checkBox58.Size = New System.Drawing.Size(180, 22)
        Me.checkBox58.TabIndex = 3
        Me.checkBox58.Name = "checkBox58"
        '
        'panel592
        '
        Me.panel592.Controls.Add(Me.button60)
        Me.panel592.Controls.Add(Me.button61)
        Me.panel592.Controls.Add(Me.textBox62)
        Me.panel592.Controls.Add(Me.checkBox632)
        Me.panel592.Location = New System.Drawing.Point(8, 908)
        Me.panel592.Size = New System.Drawing.Size(376, 74)
        Me.panel592.TabIndex = 7
        Me.panel592.Name = "panel592"
        '
        'button60
        '
        Me.button60.Location = New System.Drawing.Point(8, 6)
        Me.button60.Size = New System.Drawing.Size(90, 26)
        Me.button60.TabIndex = 0
        Me.button60.Name = "button60"
        '
        'button61
        '
        Me.button61.Location = New System.Drawing.Point(196, 6)
        Me.button61.Size = New System.Drawing.Size(90, 26)
        Me.button61.TabIndex = 1
        Me.button61.Name = "button61"
        '
        'textBox62
        '
        Me.textBox62.Location = New System.Drawing.Point(8, 38)
        Me.textBox62.Size = New System.Drawing.Size(180, 22)
        Me.textBox62.TabIndex = 2
        Me.textBox62.Name = "textBox62"
        '
        'checkBox632
        '
        Me.checkBox632.Location = New System.Drawing.Point(196, 38)
        Me.checkBox632.Size = New System.Drawing.Size(180, 22)
        Me.checkBox632.TabIndex = 3
        Me.checkBox632.Name = "checkBox632"
        '
        'panel642
        '
        Me.panel642.Controls.Add(Me.button65)
        Me.panel642.Controls.Add(Me.button66)
        Me.panel642.Location = New System.Drawing.Point(8, 988)
        Me.panel642.Size = New System.Drawing.Size(376, 46)
        Me.panel642.TabIndex = 8
        Me.panel642.Name = "panel642"
        '
        'button65
        '
        Me.button65.Location = New System.Drawing.Point(8, 6)
        Me.button65.Size = New System.Drawing.Size(90, 26)
        Me.button65.TabIndex = 0
        Me.button65.Name = "button65"
        '
        'button66
        '
        Me.button66.Location = New System.Drawing.Point(196, 6)
        Me.button66.Size = New System.Drawing.Size(90, 26)
        Me.button66.TabIndex = 1
        Me.button66.Name = "button66"
        '
        'textBox67
        '
        Me.textBox67.Location = New System.Drawing.Point(8, 8)
        Me.textBox67.Size = New System.Drawing.Size(180, 22)
        Me.textBox67.TabIndex = 0
        Me.textBox67.Name = "textBox67"
        '
        'checkBox68
        '
        Me.checkBox68.Location = New System.Drawing.Point(196, 8)
        Me.checkBox68.Size = New System.Drawing.Size(180, 22)
        Me.checkBox68.TabIndex = 1
        Me.checkBox68.Name = "checkBox68"
        '
        'button692
        '
        Me.button692.Location = New System.Drawing.Point(8, 36)
        Me.button692.Size = New System.Drawing.Size(90, 26)
        Me.button692.TabIndex = 2
        Me.button692.Name = "button692"
        '
        'button702
        '
        Me.button702.Location = New System.Drawing.Point(196, 36)
        Me.button702.Size = New System.Drawing.Size(90, 26)
        Me.button702.TabIndex = 3
        Me.button702.Name = "button702"
        '
        'button71
        '
        Me.button71.Location = New System.Drawing.Point(8, 68)
        Me.button71.Size = New System.Drawing.Size(90, 26)
        Me.button71.TabIndex = 4
        Me.button71.Name = "button71"
        '
        'button722
        '
        Me.button722.Location = New System.Drawing.Point(196, 68)
        Me.button722.Size = New System.Drawing.Size(90, 26)
        Me.button722.TabIndex = 5
        Me.button722.Name = "button722"
        '
        'panel732
        '
        Me.panel732.Controls.Add(Me.headingUnderline74)
        Me.panel732.Controls.Add(Me.button752)
        Me.panel732.Controls.Add(Me.checkBox76)
        Me.panel732.Controls.Add(Me.checkBox77)
        Me.panel732.Controls.Add(Me.button78)
        Me.panel732.Location = New System.Drawing.Point(8, 100)
        Me.panel732.Size = New System.Drawing.Size(376, 92)
        Me.panel732.TabIndex = 6
        Me.panel732.Name = "panel732"
        '
        'headingUnderline74
        '
        Me.headingUnderline74.Location = New System.Drawing.Point(8, 6)
        Me.headingUnderline74.Size = New System.Drawing.Size(364, 8)
        Me.headingUnderline74.TabIndex = 0
        Me.headingUnderline74.Name = "headingUnderline74"
        '
        'button752
        '
        Me.button752.Location = New System.Drawing.Point(8, 20)
        Me.button752.Size = New System.Drawing.Size(90, 26)
        Me.button752.TabIndex = 1
        Me.button752.Name = "button752"
        '
        'checkBox76
        '
        Me.checkBox76.Location = New System.Drawing.Point(196, 20)
        Me.checkBox76.Size = New System.Drawing.Size(180, 22)
        Me.checkBox76.TabIndex = 2
        Me.checkBox76.Name = "checkBox76"
        '
        'checkBox77
        '
        Me.checkBox77.Location = New System.Drawing.Point(8, 52)
        Me.checkBox77.Size = New System.Drawing.Size(180, 22)
        Me.checkBox77.TabIndex = 3
        Me.checkBox77.Name = "checkBox77"
        '
        'button78
        '
        Me.button78.Location = New System.Drawing.Point(196, 52)
        Me.button78.Size = New System.Drawing.Size(90, 26)
        Me.button78.TabIndex = 4
        Me.button78.Name = "button78"
        '
        'panel792
        '
        Me.panel792.Controls.Add(Me.panel802)
        Me.panel792.Location = New System.Drawing.Point(8, 198)
        Me.panel792.Size = New System.Drawing.Size(376, 40)
        Me.panel792.TabIndex = 7
        Me.panel792.Name = "panel792"
        '
        'panel802
        '
        Me.panel802.Controls.Add(Me.panel81)
        Me.panel802.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel802.TabIndex = 0
        Me.panel802.Name = "panel802"
        '
        'panel81
        '
        Me.panel81.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel81.TabIndex = 0
        Me.panel81.Name = "panel81"
        '
        'panel823
        '
        Me.panel823.Controls.Add(Me.groupPanel)
        Me.panel823.Location = New System.Drawing.Point(8, 244)
        Me.panel823.Size = New System.Drawing.Size(376, 106)
        Me.panel823.TabIndex = 8
        Me.panel823.Name = "panel823"
        '
        'notesTextBox
        '
        Me.notesTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.notesTextBox.Name = "notesTextBox"
        '
        'helpMenu
        '
        Me.helpMenu.Name = "helpMenu"
        '
        'groupPanel
        '
        Me.groupPanel.Controls.Add(Me.label39)
        Me.groupPanel.Controls.Add(Me.okButton)
        Me.groupPanel.Controls.Add(Me.okLabel)
        Me.groupPanel.Controls.Add(Me.okSpinBox)
        Me.groupPanel.Controls.Add(Me.actionButton)
        Me.groupPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupPanel.TabIndex = 0
        Me.groupPanel.Name = "groupPanel"
        '
        'label39
        '
        Me.label39.Location = New System.Drawing.Point(8, 6)
        Me.label39.Size = New System.Drawing.Size(180, 20)
        Me.label39.TabIndex = 0
        Me.label39.Name = "label39"
        '
        'okButton
        '
        Me.okButton.Location = New System.Drawing.Point(196, 6)
        Me.okButton.Size = New System.Drawing.Size(90, 26)
        Me.okButton.TabIndex = 1
        Me.okButton.Name = "okButton"
        '
        'okLabel
        '
        Me.okLabel.Location = New System.Drawing.Point(8, 38)
        Me.okLabel.Size = New System.Drawing.Size(180, 20)
        Me.okLabel.TabIndex = 2
        Me.okLabel.Name = "okLabel"
        '
        'okSpinBox
        '
        Me.okSpinBox.Location = New System.Drawing.Point(196, 38)
        Me.okSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.okSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.okSpinBox.TabIndex = 3
        Me.okSpinBox.Name = "okSpinBox"
        '
        'actionButton
        '
        Me.actionButton.Location = New System.Drawing.Point(8, 66)
        Me.actionButton.Size = New System.Drawing.Size(90, 26)
        Me.actionButton.TabIndex = 4
        Me.actionButton.Name = "actionButton"
        '
        'plotPanel2
        '
        Me.plotPanel2.Controls.Add(Me.HeaderBorderPanel)
        Me.plotPanel2.Location = New System.Drawing.Point(8, 356)
        Me.plotPanel2.Size = New System.Drawing.Size(376, 40)
        Me.plotPanel2.TabIndex = 9
        Me.plotPanel2.Name = "plotPanel2"
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.MainSplitContainer)
        Me.FormBackPanel.Controls.Add(Me.HeaderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.FormBackPanel.Name = "FormBackPanel"
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MainTabControl)
        Me.MainSplitContainer.Panel1.AutoScroll = True
        Me.MainSplitContainer.Panel2.Controls.Add(Me.DetailSplitContainer)
        Me.MainSplitContainer.Panel2.AutoScroll = True
        Me.MainSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitContainer.Size = New System.Drawing.Size(1190, 760)
        Me.MainSplitContainer.SplitterDistance = 420
        Me.MainSplitContainer.SplitterWidth = 5
        Me.MainSplitContainer.Name = "MainSplitContainer"
        '
        'DetailSplitContainer
        '
        Me.DetailSplitContainer.Panel1.Controls.Add(Me.PlotPictureBox)
        Me.DetailSplitContainer.Panel1.AutoScroll = True
        Me.DetailSplitContainer.Panel2.Controls.Add(Me.notesTextBox)
        Me.DetailSplitContainer.Panel2.AutoScroll = True
        Me.DetailSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.DetailSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.DetailSplitContainer.Size = New System.Drawing.Size(760, 760)
        Me.DetailSplitContainer.SplitterDistance = 506
        Me.DetailSplitContainer.SplitterWidth = 5
        Me.DetailSplitContainer.Name = "DetailSplitContainer"
        '
        'HeaderBorderPanel
        '
        Me.HeaderBorderPanel.Controls.Add(Me.FooterBorderPanel)
        Me.HeaderBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.HeaderBorderPanel.TabIndex = 0
        Me.HeaderBorderPanel.Name = "HeaderBorderPanel"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.OrangeButton1)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton2)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton3)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton4)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton5)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton6)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton7)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton8)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton9)
        Me.HeaderPanel.Controls.Add(Me.OrangeButton10)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange1)
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange12)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Size = New System.Drawing.Size(1190, 34)
        Me.HeaderPanel.Name = "HeaderPanel"
        '
        'FooterBorderPanel
        '
        Me.FooterBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.FooterBorderPanel.TabIndex = 0
        Me.FooterBorderPanel.Name = "FooterBorderPanel"
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.PrimaryActionButton)
        Me.FooterPanel.Controls.Add(Me.SecondaryActionButton)
        Me.FooterPanel.Location = New System.Drawing.Point(8, 402)
        Me.FooterPanel.Size = New System.Drawing.Size(376, 46)
        Me.FooterPanel.TabIndex = 10
        Me.FooterPanel.Name = "FooterPanel"
        '
        'PrimaryActionButton
        '
        Me.PrimaryActionButton.Location = New System.Drawing.Point(8, 6)
        Me.PrimaryActionButton.Size = New System.Drawing.Size(90, 26)
        Me.PrimaryActionButton.TabIndex = 0
        Me.PrimaryActionButton.Name = "PrimaryActionButton"
        '
        'SecondaryActionButton
        '
        Me.SecondaryActionButton.Location = New System.Drawing.Point(196, 6)
        Me.SecondaryActionButton.Size = New System.Drawing.Size(90, 26)
        Me.SecondaryActionButton.TabIndex = 1
        Me.SecondaryActionButton.Name = "SecondaryActionButton"
        '
        'OrangeButton1
        '
        Me.OrangeButton1.Location = New System.Drawing.Point(4, 4)
        Me.OrangeButton1.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton1.Name = "OrangeButton1"
        '
        'OrangeButton2
        '
        Me.OrangeButton2.Location = New System.Drawing.Point(98, 4)
        Me.OrangeButton2.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton2.Name = "OrangeButton2"
        '
        'OrangeButton3
        '
        Me.OrangeButton3.Location = New System.Drawing.Point(192, 4)
        Me.OrangeButton3.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton3.Name = "OrangeButton3"
        '
        'OrangeButton4
        '
        Me.OrangeButton4.Location = New System.Drawing.Point(286, 4)
        Me.OrangeButton4.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton4.Name = "OrangeButton4"
        '
        'OrangeButton5
        '
        Me.OrangeButton5.Location = New System.Drawing.Point(380, 4)
        Me.OrangeButton5.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton5.Name = "OrangeButton5"
        '
        'OrangeButton6
        '
        Me.OrangeButton6.Location = New System.Drawing.Point(474, 4)
        Me.OrangeButton6.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton6.Name = "OrangeButton6"
        '
        'OrangeButton7
        '
        Me.OrangeButton7.Location = New System.Drawing.Point(568, 4)
        Me.OrangeButton7.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton7.Name = "OrangeButton7"
        '
        'OrangeButton8
        '
        Me.OrangeButton8.Location = New System.Drawing.Point(662, 4)
        Me.OrangeButton8.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton8.Name = "OrangeButton8"
        '
        'OrangeButton9
        '
        Me.OrangeButton9.Location = New System.Drawing.Point(756, 4)
        Me.OrangeButton9.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton9.Name = "OrangeButton9"
        '
        'OrangeButton10
        '
        Me.OrangeButton10.Location = New System.Drawing.Point(850, 4)
        Me.OrangeButton10.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton10.Name = "OrangeButton10"
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.TabPage1)
        Me.MainTabControl.Controls.Add(Me.TabPage2)
        Me.MainTabControl.Controls.Add(Me.TabPage3)
        Me.MainTabControl.Controls.Add(Me.TabPage4)
        Me.MainTabControl.Controls.Add(Me.TabPage5)
        Me.MainTabControl.Controls.Add(Me.TabPage6)
        Me.MainTabControl.Controls.Add(Me.TabPage7)
        Me.MainTabControl.Controls.Add(Me.TabPage8)
        Me.MainTabControl.Controls.Add(Me.TabPage9)
        Me.MainTabControl.Controls.Add(Me.TabPage12)
        Me.MainTabControl.Controls.Add(Me.TabPage22)
        Me.MainTabControl.Controls.Add(Me.TabPage13)
        Me.MainTabControl.Controls.Add(Me.FirstTab)
        Me.MainTabControl.Controls.Add(Me.SecondTab)
        Me.MainTabControl.Controls.Add(Me.ThirdTab)
        Me.MainTabControl.Controls.Add(Me.FourthTab)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Name = "MainTabControl"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.extraCheckBox)
        Me.TabPage1.Controls.Add(Me.splitButtonsPanel)
        Me.TabPage1.Controls.Add(Me.tabContentPanel)
        Me.TabPage1.Controls.Add(Me.panel110)
        Me.TabPage1.Controls.Add(Me.panel210)
        Me.TabPage1.Controls.Add(Me.panel34)
        Me.TabPage1.Controls.Add(Me.panel53)
        Me.TabPage1.Controls.Add(Me.panel83)
        Me.TabPage1.Controls.Add(Me.panel92)
        Me.TabPage1.Controls.Add(Me.TabControl)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.Name = "TabPage1"
        '
        'TabLabelPanel1
        '
        Me.TabLabelPanel1.Controls.Add(Me.TabLabelPanel2)
        Me.TabLabelPanel1.Location = New System.Drawing.Point(8, 454)
        Me.TabLabelPanel1.Size = New System.Drawing.Size(376, 40)
        Me.TabLabelPanel1.TabIndex = 11
        Me.TabLabelPanel1.Name = "TabLabelPanel1"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.textBox1)
        Me.TabPage2.Controls.Add(Me.textBox22)
        Me.TabPage2.Controls.Add(Me.checkBox73)
        Me.TabPage2.Controls.Add(Me.radioButton1)
        Me.TabPage2.Controls.Add(Me.radioButton2)
        Me.TabPage2.Controls.Add(Me.radioButton3)
        Me.TabPage2.Controls.Add(Me.radioButton4)
        Me.TabPage2.Controls.Add(Me.spinBox42)
        Me.TabPage2.Controls.Add(Me.label63)
        Me.TabPage2.Controls.Add(Me.spinBox5)
        Me.TabPage2.Controls.Add(Me.label74)
        Me.TabPage2.Controls.Add(Me.panel102)
        Me.TabPage2.Controls.Add(Me.panel112)
        Me.TabPage2.Controls.Add(Me.spinBox10)
        Me.TabPage2.Controls.Add(Me.spinBox11)
        Me.TabPage2.Controls.Add(Me.spinBox122)
        Me.TabPage2.Controls.Add(Me.spinBox13)
        Me.TabPage2.Controls.Add(Me.comboBox25)
        Me.TabPage2.Controls.Add(Me.label122)
        Me.TabPage2.Controls.Add(Me.comboBox34)
        Me.TabPage2.Controls.Add(Me.label132)
        Me.TabPage2.Controls.Add(Me.comboBox43)
        Me.TabPage2.Controls.Add(Me.label142)
        Me.TabPage2.Controls.Add(Me.checkBox83)
        Me.TabPage2.Controls.Add(Me.panel132)
        Me.TabPage2.Controls.Add(Me.Tabs23)
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.Name = "TabPage2"
        '
        'TabLabelPanel2
        '
        Me.TabLabelPanel2.Controls.Add(Me.TabLabelPanel3)
        Me.TabLabelPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabLabelPanel2.TabIndex = 0
        Me.TabLabelPanel2.Name = "TabLabelPanel2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.panel142)
        Me.TabPage3.Controls.Add(Me.label03)
        Me.TabPage3.Controls.Add(Me.spinBox04)
        Me.TabPage3.Controls.Add(Me.comboBox05)
        Me.TabPage3.Controls.Add(Me.label06)
        Me.TabPage3.Controls.Add(Me.panel07)
        Me.TabPage3.Controls.Add(Me.panel172)
        Me.TabPage3.Controls.Add(Me.panel192)
        Me.TabPage3.Controls.Add(Me.panel253)
        Me.TabPage3.Controls.Add(Me.panel282)
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.Name = "TabPage3"
        '
        'TabLabelPanel3
        '
        Me.TabLabelPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabLabelPanel3.TabIndex = 0
        Me.TabLabelPanel3.Name = "TabLabelPanel3"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.spinBox29)
        Me.TabPage4.Controls.Add(Me.checkBox302)
        Me.TabPage4.Controls.Add(Me.panel312)
        Me.TabPage4.Controls.Add(Me.panel342)
        Me.TabPage4.Controls.Add(Me.panel44)
        Me.TabPage4.Controls.Add(Me.panel48)
        Me.TabPage4.Controls.Add(Me.panel542)
        Me.TabPage4.Controls.Add(Me.panel592)
        Me.TabPage4.Controls.Add(Me.panel642)
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.Name = "TabPage4"
        '
        'TabLabelPanel4
        '
        Me.TabLabelPanel4.Controls.Add(Me.TabLabelPanel5)
        Me.TabLabelPanel4.Location = New System.Drawing.Point(8, 500)
        Me.TabLabelPanel4.Size = New System.Drawing.Size(376, 40)
        Me.TabLabelPanel4.TabIndex = 12
        Me.TabLabelPanel4.Name = "TabLabelPanel4"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.textBox67)
        Me.TabPage5.Controls.Add(Me.checkBox68)
        Me.TabPage5.Controls.Add(Me.button692)
        Me.TabPage5.Controls.Add(Me.button702)
        Me.TabPage5.Controls.Add(Me.button71)
        Me.TabPage5.Controls.Add(Me.button722)
        Me.TabPage5.Controls.Add(Me.panel732)
        Me.TabPage5.Controls.Add(Me.panel792)
        Me.TabPage5.Controls.Add(Me.panel823)
        Me.TabPage5.Controls.Add(Me.plotPanel2)
        Me.TabPage5.Controls.Add(Me.FooterPanel)
        Me.TabPage5.Controls.Add(Me.TabLabelPanel1)
        Me.TabPage5.Controls.Add(Me.TabLabelPanel4)
        Me.TabPage5.Controls.Add(Me.TabLabelPanel7)
        Me.TabPage5.Controls.Add(Me.ContentPanel)
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.UseVisualStyleBackColor = False
        Me.TabPage5.Name = "TabPage5"
        '
        'TabLabelPanel5
        '
        Me.TabLabelPanel5.Controls.Add(Me.TabLabelPanel6)
        Me.TabLabelPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabLabelPanel5.TabIndex = 0
        Me.TabLabelPanel5.Name = "TabLabelPanel5"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TitleBarPanel)
        Me.TabPage6.Controls.Add(Me.OptionsPanel)
        Me.TabPage6.Controls.Add(Me.SettingsPanel)
        Me.TabPage6.Controls.Add(Me.ActionButton6)
        Me.TabPage6.Controls.Add(Me.ComboBox6)
        Me.TabPage6.Controls.Add(Me.CheckBox7)
        Me.TabPage6.Controls.Add(Me.ComboBox7)
        Me.TabPage6.Controls.Add(Me.ComboBox8)
        Me.TabPage6.Controls.Add(Me.CheckBox8)
        Me.TabPage6.Controls.Add(Me.CheckBox9)
        Me.TabPage6.Controls.Add(Me.ComboBox9)
        Me.TabPage6.Controls.Add(Me.ActionButton7)
        Me.TabPage6.Controls.Add(Me.SplitButton1)
        Me.TabPage6.Controls.Add(Me.SplitButton2)
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.BackColor = System.Drawing.Color.White
        Me.TabPage6.UseVisualStyleBackColor = False
        Me.TabPage6.Name = "TabPage6"
        '
        'TabLabelPanel6
        '
        Me.TabLabelPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabLabelPanel6.TabIndex = 0
        Me.TabLabelPanel6.Name = "TabLabelPanel6"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel123)
        Me.TabPage7.Controls.Add(Me.CheckBox10)
        Me.TabPage7.Controls.Add(Me.CheckBox11)
        Me.TabPage7.Controls.Add(Me.CheckBox122)
        Me.TabPage7.Controls.Add(Me.Panel1)
        Me.TabPage7.Controls.Add(Me.Panel2)
        Me.TabPage7.Controls.Add(Me.PanelLabelTop1)
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.BackColor = System.Drawing.Color.White
        Me.TabPage7.UseVisualStyleBackColor = False
        Me.TabPage7.Name = "TabPage7"
        '
        'TabLabelPanel7
        '
        Me.TabLabelPanel7.Controls.Add(Me.TabLabelPanel8)
        Me.TabLabelPanel7.Location = New System.Drawing.Point(8, 546)
        Me.TabLabelPanel7.Size = New System.Drawing.Size(376, 40)
        Me.TabLabelPanel7.TabIndex = 13
        Me.TabLabelPanel7.Name = "TabLabelPanel7"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.CheckBox23)
        Me.TabPage8.Controls.Add(Me.CheckBox24)
        Me.TabPage8.Controls.Add(Me.CheckBox25)
        Me.TabPage8.Controls.Add(Me.CheckBox26)
        Me.TabPage8.Controls.Add(Me.CheckBox27)
        Me.TabPage8.Controls.Add(Me.CheckBox28)
        Me.TabPage8.Controls.Add(Me.CheckBox29)
        Me.TabPage8.Controls.Add(Me.CheckBox30)
        Me.TabPage8.Controls.Add(Me.CheckBox31)
        Me.TabPage8.Controls.Add(Me.CheckBox322)
        Me.TabPage8.Controls.Add(Me.Panel3)
        Me.TabPage8.Controls.Add(Me.Panel4)
        Me.TabPage8.Controls.Add(Me.Panel6)
        Me.TabPage8.Controls.Add(Me.Panel7)
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.BackColor = System.Drawing.Color.White
        Me.TabPage8.UseVisualStyleBackColor = False
        Me.TabPage8.Name = "TabPage8"
        '
        'TabLabelPanel8
        '
        Me.TabLabelPanel8.Controls.Add(Me.TabLabelPanel9)
        Me.TabLabelPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabLabelPanel8.TabIndex = 0
        Me.TabLabelPanel8.Name = "TabLabelPanel8"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Button18)
        Me.TabPage9.Controls.Add(Me.ComboBox32)
        Me.TabPage9.Controls.Add(Me.Button19)
        Me.TabPage9.Controls.Add(Me.Panel8)
        Me.TabPage9.Controls.Add(Me.Panel12)
        Me.TabPage9.Controls.Add(Me.Panel22)
        Me.TabPage9.Controls.Add(Me.Panel32)
        Me.TabPage9.Controls.Add(Me.ComboBox33)
        Me.TabPage9.Controls.Add(Me.Button132)
        Me.TabPage9.Controls.Add(Me.CheckBox110)
        Me.TabPage9.Controls.Add(Me.CheckBox210)
        Me.TabPage9.Controls.Add(Me.Button142)
        Me.TabPage9.Controls.Add(Me.ComboBox42)
        Me.TabPage9.Controls.Add(Me.Button152)
        Me.TabPage9.Controls.Add(Me.Button162)
        Me.TabPage9.Controls.Add(Me.ComboBox52)
        Me.TabPage9.Controls.Add(Me.Button172)
        Me.TabPage9.Controls.Add(Me.CheckBox33)
        Me.TabPage9.Controls.Add(Me.CheckBox43)
        Me.TabPage9.Controls.Add(Me.Panel42)
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.BackColor = System.Drawing.Color.White
        Me.TabPage9.UseVisualStyleBackColor = False
        Me.TabPage9.Name = "TabPage9"
        '
        'TabLabelPanel9
        '
        Me.TabLabelPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabLabelPanel9.TabIndex = 0
        Me.TabLabelPanel9.Name = "TabLabelPanel9"
        '
        'ContentPanel
        '
        Me.ContentPanel.Location = New System.Drawing.Point(8, 592)
        Me.ContentPanel.Size = New System.Drawing.Size(376, 40)
        Me.ContentPanel.TabIndex = 14
        Me.ContentPanel.Name = "ContentPanel"
        '
        'HelpToolTip
        '
        '
        'TitleBarPanel
        '
        Me.TitleBarPanel.Controls.Add(Me.TitleLabel)
        Me.TitleBarPanel.Controls.Add(Me.Label2)
        Me.TitleBarPanel.Controls.Add(Me.TopHeadingLine)
        Me.TitleBarPanel.Controls.Add(Me.PrimaryHeadingUnderline)
        Me.TitleBarPanel.Controls.Add(Me.SecondaryHeadingUnderline)
        Me.TitleBarPanel.Controls.Add(Me.FirstLabel)
        Me.TitleBarPanel.Controls.Add(Me.SecondLabel)
        Me.TitleBarPanel.Controls.Add(Me.ComboBox1)
        Me.TitleBarPanel.Controls.Add(Me.ComboBox2)
        Me.TitleBarPanel.Controls.Add(Me.ThirdLabel)
        Me.TitleBarPanel.Location = New System.Drawing.Point(8, 8)
        Me.TitleBarPanel.Size = New System.Drawing.Size(376, 162)
        Me.TitleBarPanel.TabIndex = 0
        Me.TitleBarPanel.Name = "TitleBarPanel"
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(8, 6)
        Me.TitleLabel.Size = New System.Drawing.Size(180, 20)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Name = "TitleLabel"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(196, 6)
        Me.Label2.Size = New System.Drawing.Size(180, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Name = "Label2"
        '
        'TopHeadingLine
        '
        Me.TopHeadingLine.Location = New System.Drawing.Point(8, 32)
        Me.TopHeadingLine.Size = New System.Drawing.Size(364, 8)
        Me.TopHeadingLine.TabIndex = 2
        Me.TopHeadingLine.Name = "TopHeadingLine"
        '
        'PrimaryHeadingUnderline
        '
        Me.PrimaryHeadingUnderline.Location = New System.Drawing.Point(8, 46)
        Me.PrimaryHeadingUnderline.Size = New System.Drawing.Size(364, 8)
        Me.PrimaryHeadingUnderline.TabIndex = 3
        Me.PrimaryHeadingUnderline.Name = "PrimaryHeadingUnderline"
        '
        'SecondaryHeadingUnderline
        '
        Me.SecondaryHeadingUnderline.Location = New System.Drawing.Point(8, 60)
        Me.SecondaryHeadingUnderline.Size = New System.Drawing.Size(364, 8)
        Me.SecondaryHeadingUnderline.TabIndex = 4
        Me.SecondaryHeadingUnderline.Name = "SecondaryHeadingUnderline"
        '
        'FirstLabel
        '
        Me.FirstLabel.Location = New System.Drawing.Point(8, 74)
        Me.FirstLabel.Size = New System.Drawing.Size(180, 20)
        Me.FirstLabel.TabIndex = 5
        Me.FirstLabel.Name = "FirstLabel"
        '
        'SecondLabel
        '
        Me.SecondLabel.Location = New System.Drawing.Point(196, 74)
        Me.SecondLabel.Size = New System.Drawing.Size(180, 20)
        Me.SecondLabel.TabIndex = 6
        Me.SecondLabel.Name = "SecondLabel"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(8, 100)
        Me.ComboBox1.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox1.TabIndex = 7
        Me.ComboBox1.Name = "ComboBox1"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(196, 100)
        Me.ComboBox2.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox2.TabIndex = 8
        Me.ComboBox2.Name = "ComboBox2"
        '
        'ThirdLabel
        '
        Me.ThirdLabel.Location = New System.Drawing.Point(8, 128)
        Me.ThirdLabel.Size = New System.Drawing.Size(180, 20)
        Me.ThirdLabel.TabIndex = 9
        Me.ThirdLabel.Name = "ThirdLabel"
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Controls.Add(Me.CheckBox1)
        Me.OptionsPanel.Controls.Add(Me.CheckBox2)
        Me.OptionsPanel.Controls.Add(Me.ComboBox3)
        Me.OptionsPanel.Controls.Add(Me.ActionButton1)
        Me.OptionsPanel.Location = New System.Drawing.Point(8, 176)
        Me.OptionsPanel.Size = New System.Drawing.Size(376, 74)
        Me.OptionsPanel.TabIndex = 1
        Me.OptionsPanel.Name = "OptionsPanel"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox1.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Name = "CheckBox1"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Name = "CheckBox2"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(8, 34)
        Me.ComboBox3.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox3.TabIndex = 2
        Me.ComboBox3.Name = "ComboBox3"
        '
        'ActionButton1
        '
        Me.ActionButton1.Location = New System.Drawing.Point(196, 34)
        Me.ActionButton1.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton1.TabIndex = 3
        Me.ActionButton1.Name = "ActionButton1"
        '
        'SettingsPanel
        '
        Me.SettingsPanel.Controls.Add(Me.CheckBox3)
        Me.SettingsPanel.Controls.Add(Me.CheckBox4)
        Me.SettingsPanel.Controls.Add(Me.ComboBox4)
        Me.SettingsPanel.Controls.Add(Me.ActionButton2)
        Me.SettingsPanel.Controls.Add(Me.ComboBox5)
        Me.SettingsPanel.Controls.Add(Me.ActionButton3)
        Me.SettingsPanel.Controls.Add(Me.ActionButton4)
        Me.SettingsPanel.Controls.Add(Me.CheckBox5)
        Me.SettingsPanel.Controls.Add(Me.CheckBox6)
        Me.SettingsPanel.Controls.Add(Me.ActionButton5)
        Me.SettingsPanel.Location = New System.Drawing.Point(8, 256)
        Me.SettingsPanel.Size = New System.Drawing.Size(376, 170)
        Me.SettingsPanel.TabIndex = 2
        Me.SettingsPanel.Name = "SettingsPanel"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox3.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox3.TabIndex = 0
        Me.CheckBox3.Name = "CheckBox3"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox4.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox4.TabIndex = 1
        Me.CheckBox4.Name = "CheckBox4"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(8, 34)
        Me.ComboBox4.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox4.TabIndex = 2
        Me.ComboBox4.Name = "ComboBox4"
        '
        'ActionButton2
        '
        Me.ActionButton2.Location = New System.Drawing.Point(196, 34)
        Me.ActionButton2.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton2.TabIndex = 3
        Me.ActionButton2.Name = "ActionButton2"
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(8, 66)
        Me.ComboBox5.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox5.TabIndex = 4
        Me.ComboBox5.Name = "ComboBox5"
        '
        'ActionButton3
        '
        Me.ActionButton3.Location = New System.Drawing.Point(196, 66)
        Me.ActionButton3.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton3.TabIndex = 5
        Me.ActionButton3.Name = "ActionButton3"
        '
        'ActionButton4
        '
        Me.ActionButton4.Location = New System.Drawing.Point(8, 98)
        Me.ActionButton4.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton4.TabIndex = 6
        Me.ActionButton4.Name = "ActionButton4"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(196, 98)
        Me.CheckBox5.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox5.TabIndex = 7
        Me.CheckBox5.Name = "CheckBox5"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(8, 130)
        Me.CheckBox6.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox6.TabIndex = 8
        Me.CheckBox6.Name = "CheckBox6"
        '
        'ActionButton5
        '
        Me.ActionButton5.Location = New System.Drawing.Point(196, 130)
        Me.ActionButton5.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton5.TabIndex = 9
        Me.ActionButton5.Name = "ActionButton5"
        '
        'ActionButton6
        '
        Me.ActionButton6.Location = New System.Drawing.Point(8, 432)
        Me.ActionButton6.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton6.TabIndex = 3
        Me.ActionButton6.Name = "ActionButton6"
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(196, 432)
        Me.ComboBox6.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox6.TabIndex = 4
        Me.ComboBox6.Name = "ComboBox6"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(8, 464)
        Me.CheckBox7.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox7.TabIndex = 5
        Me.CheckBox7.Name = "CheckBox7"
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(196, 464)
        Me.ComboBox7.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox7.TabIndex = 6
        Me.ComboBox7.Name = "ComboBox7"
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(8, 492)
        Me.ComboBox8.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox8.TabIndex = 7
        Me.ComboBox8.Name = "ComboBox8"
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(196, 492)
        Me.CheckBox8.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox8.TabIndex = 8
        Me.CheckBox8.Name = "CheckBox8"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(8, 520)
        Me.CheckBox9.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox9.TabIndex = 9
        Me.CheckBox9.Name = "CheckBox9"
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(196, 520)
        Me.ComboBox9.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox9.TabIndex = 10
        Me.ComboBox9.Name = "ComboBox9"
        '
        'ActionButton7
        '
        Me.ActionButton7.Location = New System.Drawing.Point(8, 548)
        Me.ActionButton7.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton7.TabIndex = 11
        Me.ActionButton7.Name = "ActionButton7"
        '
        'SplitButton1
        '
        Me.SplitButton1.Location = New System.Drawing.Point(196, 548)
        Me.SplitButton1.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1.TabIndex = 12
        Me.SplitButton1.Name = "SplitButton1"
        '
        'SplitButton2
        '
        Me.SplitButton2.Location = New System.Drawing.Point(8, 580)
        Me.SplitButton2.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton2.TabIndex = 13
        Me.SplitButton2.Name = "SplitButton2"
        '
        'Panel123
        '
        Me.Panel123.Controls.Add(Me.CheckBox93)
        Me.Panel123.Controls.Add(Me.CheckBox12)
        Me.Panel123.Controls.Add(Me.CheckBox22)
        Me.Panel123.Controls.Add(Me.CheckBox32)
        Me.Panel123.Controls.Add(Me.CheckBox42)
        Me.Panel123.Controls.Add(Me.CheckBox52)
        Me.Panel123.Controls.Add(Me.CheckBox62)
        Me.Panel123.Controls.Add(Me.CheckBox72)
        Me.Panel123.Controls.Add(Me.CheckBox82)
        Me.Panel123.Controls.Add(Me.CheckBox92)
        Me.Panel123.Location = New System.Drawing.Point(8, 8)
        Me.Panel123.Size = New System.Drawing.Size(376, 154)
        Me.Panel123.TabIndex = 0
        Me.Panel123.Name = "Panel123"
        '
        'CheckBox93
        '
        Me.CheckBox93.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox93.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox93.TabIndex = 0
        Me.CheckBox93.Name = "CheckBox93"
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox12.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox12.TabIndex = 1
        Me.CheckBox12.Name = "CheckBox12"
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(8, 34)
        Me.CheckBox22.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox22.TabIndex = 2
        Me.CheckBox22.Name = "CheckBox22"
        '
        'CheckBox32
        '
        Me.CheckBox32.Location = New System.Drawing.Point(196, 34)
        Me.CheckBox32.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox32.TabIndex = 3
        Me.CheckBox32.Name = "CheckBox32"
        '
        'CheckBox42
        '
        Me.CheckBox42.Location = New System.Drawing.Point(8, 62)
        Me.CheckBox42.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox42.TabIndex = 4
        Me.CheckBox42.Name = "CheckBox42"
        '
        'CheckBox52
        '
        Me.CheckBox52.Location = New System.Drawing.Point(196, 62)
        Me.CheckBox52.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox52.TabIndex = 5
        Me.CheckBox52.Name = "CheckBox52"
        '
        'CheckBox62
        '
        Me.CheckBox62.Location = New System.Drawing.Point(8, 90)
        Me.CheckBox62.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox62.TabIndex = 6
        Me.CheckBox62.Name = "CheckBox62"
        '
        'CheckBox72
        '
        Me.CheckBox72.Location = New System.Drawing.Point(196, 90)
        Me.CheckBox72.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox72.TabIndex = 7
        Me.CheckBox72.Name = "CheckBox72"
        '
        'CheckBox82
        '
        Me.CheckBox82.Location = New System.Drawing.Point(8, 118)
        Me.CheckBox82.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox82.TabIndex = 8
        Me.CheckBox82.Name = "CheckBox82"
        '
        'CheckBox92
        '
        Me.CheckBox92.Location = New System.Drawing.Point(196, 118)
        Me.CheckBox92.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox92.TabIndex = 9
        Me.CheckBox92.Name = "CheckBox92"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(8, 168)
        Me.CheckBox10.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox10.TabIndex = 1
        Me.CheckBox10.Name = "CheckBox10"
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(196, 168)
        Me.CheckBox11.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox11.TabIndex = 2
        Me.CheckBox11.Name = "CheckBox11"
        '
        'CheckBox122
        '
        Me.CheckBox122.Location = New System.Drawing.Point(8, 196)
        Me.CheckBox122.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox122.TabIndex = 3
        Me.CheckBox122.Name = "CheckBox122"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.ComboBox12)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.ComboBox22)
        Me.Panel1.Controls.Add(Me.CheckBox13)
        Me.Panel1.Controls.Add(Me.CheckBox14)
        Me.Panel1.Controls.Add(Me.CheckBox15)
        Me.Panel1.Location = New System.Drawing.Point(8, 224)
        Me.Panel1.Size = New System.Drawing.Size(376, 134)
        Me.Panel1.TabIndex = 4
        Me.Panel1.Name = "Panel1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 6)
        Me.Button1.Size = New System.Drawing.Size(90, 26)
        Me.Button1.TabIndex = 0
        Me.Button1.Name = "Button1"
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox12.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox12.TabIndex = 1
        Me.ComboBox12.Name = "ComboBox12"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 38)
        Me.Button2.Size = New System.Drawing.Size(90, 26)
        Me.Button2.TabIndex = 2
        Me.Button2.Name = "Button2"
        '
        'ComboBox22
        '
        Me.ComboBox22.Location = New System.Drawing.Point(196, 38)
        Me.ComboBox22.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox22.TabIndex = 3
        Me.ComboBox22.Name = "ComboBox22"
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(8, 70)
        Me.CheckBox13.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox13.TabIndex = 4
        Me.CheckBox13.Name = "CheckBox13"
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(196, 70)
        Me.CheckBox14.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox14.TabIndex = 5
        Me.CheckBox14.Name = "CheckBox14"
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(8, 98)
        Me.CheckBox15.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox15.TabIndex = 6
        Me.CheckBox15.Name = "CheckBox15"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CheckBox16)
        Me.Panel2.Controls.Add(Me.CheckBox17)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Button8)
        Me.Panel2.Location = New System.Drawing.Point(8, 364)
        Me.Panel2.Size = New System.Drawing.Size(376, 138)
        Me.Panel2.TabIndex = 5
        Me.Panel2.Name = "Panel2"
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox16.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox16.TabIndex = 0
        Me.CheckBox16.Name = "CheckBox16"
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox17.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox17.TabIndex = 1
        Me.CheckBox17.Name = "CheckBox17"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 34)
        Me.Button3.Size = New System.Drawing.Size(90, 26)
        Me.Button3.TabIndex = 2
        Me.Button3.Name = "Button3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(196, 34)
        Me.Button4.Size = New System.Drawing.Size(90, 26)
        Me.Button4.TabIndex = 3
        Me.Button4.Name = "Button4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 66)
        Me.Button5.Size = New System.Drawing.Size(90, 26)
        Me.Button5.TabIndex = 4
        Me.Button5.Name = "Button5"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(196, 66)
        Me.Button6.Size = New System.Drawing.Size(90, 26)
        Me.Button6.TabIndex = 5
        Me.Button6.Name = "Button6"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(8, 98)
        Me.Button7.Size = New System.Drawing.Size(90, 26)
        Me.Button7.TabIndex = 6
        Me.Button7.Name = "Button7"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(196, 98)
        Me.Button8.Size = New System.Drawing.Size(90, 26)
        Me.Button8.TabIndex = 7
        Me.Button8.Name = "Button8"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Label12)
        Me.TabPage12.Controls.Add(Me.Label22)
        Me.TabPage12.Controls.Add(Me.Label32)
        Me.TabPage12.Controls.Add(Me.Label4)
        Me.TabPage12.Controls.Add(Me.SpinBox1)
        Me.TabPage12.Controls.Add(Me.SpinBox2)
        Me.TabPage12.Controls.Add(Me.SpinBox3)
        Me.TabPage12.Controls.Add(Me.SpinBox4)
        Me.TabPage12.Controls.Add(Me.PanelLabelTop12)
        Me.TabPage12.Controls.Add(Me.Panel62)
        Me.TabPage12.Controls.Add(Me.Panel72)
        Me.TabPage12.Controls.Add(Me.Panel10)
        Me.TabPage12.Controls.Add(Me.Panel13)
        Me.TabPage12.Controls.Add(Me.Panel16)
        Me.TabPage12.Controls.Add(Me.Panel19)
        Me.TabPage12.Controls.Add(Me.Panel222)
        Me.TabPage12.Controls.Add(Me.Panel25)
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.BackColor = System.Drawing.Color.White
        Me.TabPage12.UseVisualStyleBackColor = False
        Me.TabPage12.Name = "TabPage12"
        '
        'ButtonOrange1
        '
        Me.ButtonOrange1.Location = New System.Drawing.Point(944, 4)
        Me.ButtonOrange1.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange1.Name = "ButtonOrange1"
        '
        'PanelLabelTop1
        '
        Me.PanelLabelTop1.Controls.Add(Me.PanelLabelTop2)
        Me.PanelLabelTop1.Location = New System.Drawing.Point(8, 508)
        Me.PanelLabelTop1.Size = New System.Drawing.Size(376, 116)
        Me.PanelLabelTop1.TabIndex = 6
        Me.PanelLabelTop1.Name = "PanelLabelTop1"
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.Panel26)
        Me.TabPage22.Controls.Add(Me.Panel29)
        Me.TabPage22.Controls.Add(Me.Panel322)
        Me.TabPage22.Controls.Add(Me.FirstHeaderPanel)
        Me.TabPage22.Controls.Add(Me.Section1Panel)
        Me.TabPage22.Controls.Add(Me.Section2Panel)
        Me.TabPage22.Controls.Add(Me.Section3Panel)
        Me.TabPage22.Controls.Add(Me.Section4Panel)
        Me.TabPage22.Controls.Add(Me.Section5Panel)
        Me.TabPage22.Controls.Add(Me.Section6Panel)
        Me.TabPage22.Controls.Add(Me.Section7Panel)
        Me.TabPage22.Controls.Add(Me.Section8Panel)
        Me.TabPage22.Controls.Add(Me.FourthHeaderPanel)
        Me.TabPage22.Controls.Add(Me.SummaryPanel)
        Me.TabPage22.AutoScroll = True
        Me.TabPage22.BackColor = System.Drawing.Color.White
        Me.TabPage22.UseVisualStyleBackColor = False
        Me.TabPage22.Name = "TabPage22"
        '
        'PanelLabelTop2
        '
        Me.PanelLabelTop2.Controls.Add(Me.CheckBox18)
        Me.PanelLabelTop2.Controls.Add(Me.CheckBox19)
        Me.PanelLabelTop2.Controls.Add(Me.CheckBox20)
        Me.PanelLabelTop2.Controls.Add(Me.CheckBox21)
        Me.PanelLabelTop2.Controls.Add(Me.CheckBox222)
        Me.PanelLabelTop2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLabelTop2.TabIndex = 0
        Me.PanelLabelTop2.Name = "PanelLabelTop2"
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(8, 24)
        Me.CheckBox18.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox18.TabIndex = 0
        Me.CheckBox18.Name = "CheckBox18"
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(196, 24)
        Me.CheckBox19.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox19.TabIndex = 1
        Me.CheckBox19.Name = "CheckBox19"
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(8, 52)
        Me.CheckBox20.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox20.TabIndex = 2
        Me.CheckBox20.Name = "CheckBox20"
        '
        'CheckBox21
        '
        Me.CheckBox21.Location = New System.Drawing.Point(196, 52)
        Me.CheckBox21.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox21.TabIndex = 3
        Me.CheckBox21.Name = "CheckBox21"
        '
        'CheckBox222
        '
        Me.CheckBox222.Location = New System.Drawing.Point(8, 80)
        Me.CheckBox222.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox222.TabIndex = 4
        Me.CheckBox222.Name = "CheckBox222"
        '
        'CheckBox23
        '
        Me.CheckBox23.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox23.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox23.TabIndex = 0
        Me.CheckBox23.Name = "CheckBox23"
        '
        'CheckBox24
        '
        Me.CheckBox24.Location = New System.Drawing.Point(196, 8)
        Me.CheckBox24.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox24.TabIndex = 1
        Me.CheckBox24.Name = "CheckBox24"
        '
        'CheckBox25
        '
        Me.CheckBox25.Location = New System.Drawing.Point(8, 36)
        Me.CheckBox25.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox25.TabIndex = 2
        Me.CheckBox25.Name = "CheckBox25"
        '
        'CheckBox26
        '
        Me.CheckBox26.Location = New System.Drawing.Point(196, 36)
        Me.CheckBox26.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox26.TabIndex = 3
        Me.CheckBox26.Name = "CheckBox26"
        '
        'CheckBox27
        '
        Me.CheckBox27.Location = New System.Drawing.Point(8, 64)
        Me.CheckBox27.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox27.TabIndex = 4
        Me.CheckBox27.Name = "CheckBox27"
        '
        'CheckBox28
        '
        Me.CheckBox28.Location = New System.Drawing.Point(196, 64)
        Me.CheckBox28.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox28.TabIndex = 5
        Me.CheckBox28.Name = "CheckBox28"
        '
        'CheckBox29
        '
        Me.CheckBox29.Location = New System.Drawing.Point(8, 92)
        Me.CheckBox29.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox29.TabIndex = 6
        Me.CheckBox29.Name = "CheckBox29"
        '
        'CheckBox30
        '
        Me.CheckBox30.Location = New System.Drawing.Point(196, 92)
        Me.CheckBox30.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox30.TabIndex = 7
        Me.CheckBox30.Name = "CheckBox30"
        '
        'CheckBox31
        '
        Me.CheckBox31.Location = New System.Drawing.Point(8, 120)
        Me.CheckBox31.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox31.TabIndex = 8
        Me.CheckBox31.Name = "CheckBox31"
        '
        'CheckBox322
        '
        Me.CheckBox322.Location = New System.Drawing.Point(196, 120)
        Me.CheckBox322.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox322.TabIndex = 9
        Me.CheckBox322.Name = "CheckBox322"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.SplitButton12)
        Me.Panel3.Controls.Add(Me.SplitButton22)
        Me.Panel3.Controls.Add(Me.SplitButton3)
        Me.Panel3.Controls.Add(Me.SplitButton4)
        Me.Panel3.Controls.Add(Me.SplitButton5)
        Me.Panel3.Controls.Add(Me.SplitButton6)
        Me.Panel3.Controls.Add(Me.SplitButton7)
        Me.Panel3.Controls.Add(Me.SplitButton8)
        Me.Panel3.Controls.Add(Me.SplitButton9)
        Me.Panel3.Controls.Add(Me.SplitButton10)
        Me.Panel3.Location = New System.Drawing.Point(8, 148)
        Me.Panel3.Size = New System.Drawing.Size(376, 174)
        Me.Panel3.TabIndex = 10
        Me.Panel3.Name = "Panel3"
        '
        'SplitButton12
        '
        Me.SplitButton12.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton12.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton12.TabIndex = 0
        Me.SplitButton12.Name = "SplitButton12"
        '
        'SplitButton22
        '
        Me.SplitButton22.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton22.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton22.TabIndex = 1
        Me.SplitButton22.Name = "SplitButton22"
        '
        'SplitButton3
        '
        Me.SplitButton3.Location = New System.Drawing.Point(8, 38)
        Me.SplitButton3.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton3.TabIndex = 2
        Me.SplitButton3.Name = "SplitButton3"
        '
        'SplitButton4
        '
        Me.SplitButton4.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton4.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton4.TabIndex = 3
        Me.SplitButton4.Name = "SplitButton4"
        '
        'SplitButton5
        '
        Me.SplitButton5.Location = New System.Drawing.Point(8, 70)
        Me.SplitButton5.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton5.TabIndex = 4
        Me.SplitButton5.Name = "SplitButton5"
        '
        'SplitButton6
        '
        Me.SplitButton6.Location = New System.Drawing.Point(196, 70)
        Me.SplitButton6.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton6.TabIndex = 5
        Me.SplitButton6.Name = "SplitButton6"
        '
        'SplitButton7
        '
        Me.SplitButton7.Location = New System.Drawing.Point(8, 102)
        Me.SplitButton7.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton7.TabIndex = 6
        Me.SplitButton7.Name = "SplitButton7"
        '
        'SplitButton8
        '
        Me.SplitButton8.Location = New System.Drawing.Point(196, 102)
        Me.SplitButton8.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton8.TabIndex = 7
        Me.SplitButton8.Name = "SplitButton8"
        '
        'SplitButton9
        '
        Me.SplitButton9.Location = New System.Drawing.Point(8, 134)
        Me.SplitButton9.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton9.TabIndex = 8
        Me.SplitButton9.Name = "SplitButton9"
        '
        'SplitButton10
        '
        Me.SplitButton10.Location = New System.Drawing.Point(196, 134)
        Me.SplitButton10.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton10.TabIndex = 9
        Me.SplitButton10.Name = "SplitButton10"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Location = New System.Drawing.Point(8, 328)
        Me.Panel4.Size = New System.Drawing.Size(376, 174)
        Me.Panel4.TabIndex = 11
        Me.Panel4.Name = "Panel4"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Button9)
        Me.Panel5.Controls.Add(Me.Button10)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.Button12)
        Me.Panel5.Controls.Add(Me.Button13)
        Me.Panel5.Controls.Add(Me.Button14)
        Me.Panel5.Controls.Add(Me.Button15)
        Me.Panel5.Controls.Add(Me.Button16)
        Me.Panel5.Controls.Add(Me.Button17)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.TabIndex = 0
        Me.Panel5.Name = "Panel5"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(8, 6)
        Me.Button9.Size = New System.Drawing.Size(90, 26)
        Me.Button9.TabIndex = 0
        Me.Button9.Name = "Button9"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(196, 6)
        Me.Button10.Size = New System.Drawing.Size(90, 26)
        Me.Button10.TabIndex = 1
        Me.Button10.Name = "Button10"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(8, 38)
        Me.Button11.Size = New System.Drawing.Size(90, 26)
        Me.Button11.TabIndex = 2
        Me.Button11.Name = "Button11"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(196, 38)
        Me.Button12.Size = New System.Drawing.Size(90, 26)
        Me.Button12.TabIndex = 3
        Me.Button12.Name = "Button12"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(8, 70)
        Me.Button13.Size = New System.Drawing.Size(90, 26)
        Me.Button13.TabIndex = 4
        Me.Button13.Name = "Button13"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(196, 70)
        Me.Button14.Size = New System.Drawing.Size(90, 26)
        Me.Button14.TabIndex = 5
        Me.Button14.Name = "Button14"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(8, 102)
        Me.Button15.Size = New System.Drawing.Size(90, 26)
        Me.Button15.TabIndex = 6
        Me.Button15.Name = "Button15"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(196, 102)
        Me.Button16.Size = New System.Drawing.Size(90, 26)
        Me.Button16.TabIndex = 7
        Me.Button16.Name = "Button16"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(8, 134)
        Me.Button17.Size = New System.Drawing.Size(90, 26)
        Me.Button17.TabIndex = 8
        Me.Button17.Name = "Button17"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.Label213)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.HeadingUnderline1)
        Me.Panel6.Location = New System.Drawing.Point(8, 508)
        Me.Panel6.Size = New System.Drawing.Size(376, 80)
        Me.Panel6.TabIndex = 12
        Me.Panel6.Name = "Panel6"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 6)
        Me.Label1.Size = New System.Drawing.Size(180, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Name = "Label1"
        '
        'Label213
        '
        Me.Label213.Location = New System.Drawing.Point(196, 6)
        Me.Label213.Size = New System.Drawing.Size(180, 20)
        Me.Label213.TabIndex = 1
        Me.Label213.Name = "Label213"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Size = New System.Drawing.Size(180, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Name = "Label3"
        '
        'HeadingUnderline1
        '
        Me.HeadingUnderline1.Location = New System.Drawing.Point(8, 58)
        Me.HeadingUnderline1.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline1.TabIndex = 3
        Me.HeadingUnderline1.Name = "HeadingUnderline1"
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(8, 594)
        Me.Panel7.Size = New System.Drawing.Size(376, 40)
        Me.Panel7.TabIndex = 13
        Me.Panel7.Name = "Panel7"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(8, 8)
        Me.Button18.Size = New System.Drawing.Size(90, 26)
        Me.Button18.TabIndex = 0
        Me.Button18.Name = "Button18"
        '
        'ComboBox32
        '
        Me.ComboBox32.Location = New System.Drawing.Point(196, 8)
        Me.ComboBox32.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox32.TabIndex = 1
        Me.ComboBox32.Name = "ComboBox32"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(8, 40)
        Me.Button19.Size = New System.Drawing.Size(90, 26)
        Me.Button19.TabIndex = 2
        Me.Button19.Name = "Button19"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Button20)
        Me.Panel8.Controls.Add(Me.ComboBox13)
        Me.Panel8.Controls.Add(Me.Button110)
        Me.Panel8.Location = New System.Drawing.Point(8, 72)
        Me.Panel8.Size = New System.Drawing.Size(376, 78)
        Me.Panel8.TabIndex = 3
        Me.Panel8.Name = "Panel8"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(8, 6)
        Me.Button20.Size = New System.Drawing.Size(90, 26)
        Me.Button20.TabIndex = 0
        Me.Button20.Name = "Button20"
        '
        'ComboBox13
        '
        Me.ComboBox13.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox13.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox13.TabIndex = 1
        Me.ComboBox13.Name = "ComboBox13"
        '
        'Button110
        '
        Me.Button110.Location = New System.Drawing.Point(8, 38)
        Me.Button110.Size = New System.Drawing.Size(90, 26)
        Me.Button110.TabIndex = 2
        Me.Button110.Name = "Button110"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.SplitButton13)
        Me.Panel12.Controls.Add(Me.SplitButton23)
        Me.Panel12.Location = New System.Drawing.Point(8, 156)
        Me.Panel12.Size = New System.Drawing.Size(376, 46)
        Me.Panel12.TabIndex = 4
        Me.Panel12.Name = "Panel12"
        '
        'SplitButton13
        '
        Me.SplitButton13.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton13.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton13.TabIndex = 0
        Me.SplitButton13.Name = "SplitButton13"
        '
        'SplitButton23
        '
        Me.SplitButton23.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton23.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton23.TabIndex = 1
        Me.SplitButton23.Name = "SplitButton23"
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.Button22)
        Me.Panel22.Controls.Add(Me.Button32)
        Me.Panel22.Location = New System.Drawing.Point(8, 208)
        Me.Panel22.Size = New System.Drawing.Size(376, 46)
        Me.Panel22.TabIndex = 5
        Me.Panel22.Name = "Panel22"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(8, 6)
        Me.Button22.Size = New System.Drawing.Size(90, 26)
        Me.Button22.TabIndex = 0
        Me.Button22.Name = "Button22"
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(196, 6)
        Me.Button32.Size = New System.Drawing.Size(90, 26)
        Me.Button32.TabIndex = 1
        Me.Button32.Name = "Button32"
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.Button42)
        Me.Panel32.Controls.Add(Me.Button52)
        Me.Panel32.Controls.Add(Me.Button62)
        Me.Panel32.Controls.Add(Me.Button72)
        Me.Panel32.Controls.Add(Me.Button82)
        Me.Panel32.Controls.Add(Me.Button92)
        Me.Panel32.Controls.Add(Me.Button102)
        Me.Panel32.Controls.Add(Me.ComboBox23)
        Me.Panel32.Controls.Add(Me.Button112)
        Me.Panel32.Controls.Add(Me.Button122)
        Me.Panel32.Location = New System.Drawing.Point(8, 260)
        Me.Panel32.Size = New System.Drawing.Size(376, 174)
        Me.Panel32.TabIndex = 6
        Me.Panel32.Name = "Panel32"
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(8, 6)
        Me.Button42.Size = New System.Drawing.Size(90, 26)
        Me.Button42.TabIndex = 0
        Me.Button42.Name = "Button42"
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(196, 6)
        Me.Button52.Size = New System.Drawing.Size(90, 26)
        Me.Button52.TabIndex = 1
        Me.Button52.Name = "Button52"
        '
        'Button62
        '
        Me.Button62.Location = New System.Drawing.Point(8, 38)
        Me.Button62.Size = New System.Drawing.Size(90, 26)
        Me.Button62.TabIndex = 2
        Me.Button62.Name = "Button62"
        '
        'Button72
        '
        Me.Button72.Location = New System.Drawing.Point(196, 38)
        Me.Button72.Size = New System.Drawing.Size(90, 26)
        Me.Button72.TabIndex = 3
        Me.Button72.Name = "Button72"
        '
        'Button82
        '
        Me.Button82.Location = New System.Drawing.Point(8, 70)
        Me.Button82.Size = New System.Drawing.Size(90, 26)
        Me.Button82.TabIndex = 4
        Me.Button82.Name = "Button82"
        '
        'Button92
        '
        Me.Button92.Location = New System.Drawing.Point(196, 70)
        Me.Button92.Size = New System.Drawing.Size(90, 26)
        Me.Button92.TabIndex = 5
        Me.Button92.Name = "Button92"
        '
        'Button102
        '
        Me.Button102.Location = New System.Drawing.Point(8, 102)
        Me.Button102.Size = New System.Drawing.Size(90, 26)
        Me.Button102.TabIndex = 6
        Me.Button102.Name = "Button102"
        '
        'ComboBox23
        '
        Me.ComboBox23.Location = New System.Drawing.Point(196, 102)
        Me.ComboBox23.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox23.TabIndex = 7
        Me.ComboBox23.Name = "ComboBox23"
        '
        'Button112
        '
        Me.Button112.Location = New System.Drawing.Point(8, 134)
        Me.Button112.Size = New System.Drawing.Size(90, 26)
        Me.Button112.TabIndex = 8
        Me.Button112.Name = "Button112"
        '
        'Button122
        '
        Me.Button122.Location = New System.Drawing.Point(196, 134)
        Me.Button122.Size = New System.Drawing.Size(90, 26)
        Me.Button122.TabIndex = 9
        Me.Button122.Name = "Button122"
        '
        'ComboBox33
        '
        Me.ComboBox33.Location = New System.Drawing.Point(8, 440)
        Me.ComboBox33.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox33.TabIndex = 7
        Me.ComboBox33.Name = "ComboBox33"
        '
        'Button132
        '
        Me.Button132.Location = New System.Drawing.Point(196, 440)
        Me.Button132.Size = New System.Drawing.Size(90, 26)
        Me.Button132.TabIndex = 8
        Me.Button132.Name = "Button132"
        '
        'CheckBox110
        '
        Me.CheckBox110.Location = New System.Drawing.Point(8, 472)
        Me.CheckBox110.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox110.TabIndex = 9
        Me.CheckBox110.Name = "CheckBox110"
        '
        'CheckBox210
        '
        Me.CheckBox210.Location = New System.Drawing.Point(196, 472)
        Me.CheckBox210.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox210.TabIndex = 10
        Me.CheckBox210.Name = "CheckBox210"
        '
        'Button142
        '
        Me.Button142.Location = New System.Drawing.Point(8, 500)
        Me.Button142.Size = New System.Drawing.Size(90, 26)
        Me.Button142.TabIndex = 11
        Me.Button142.Name = "Button142"
        '
        'ComboBox42
        '
        Me.ComboBox42.Location = New System.Drawing.Point(196, 500)
        Me.ComboBox42.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox42.TabIndex = 12
        Me.ComboBox42.Name = "ComboBox42"
        '
        'Button152
        '
        Me.Button152.Location = New System.Drawing.Point(8, 532)
        Me.Button152.Size = New System.Drawing.Size(90, 26)
        Me.Button152.TabIndex = 13
        Me.Button152.Name = "Button152"
        '
        'Button162
        '
        Me.Button162.Location = New System.Drawing.Point(196, 532)
        Me.Button162.Size = New System.Drawing.Size(90, 26)
        Me.Button162.TabIndex = 14
        Me.Button162.Name = "Button162"
        '
        'ComboBox52
        '
        Me.ComboBox52.Location = New System.Drawing.Point(8, 564)
        Me.ComboBox52.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox52.TabIndex = 15
        Me.ComboBox52.Name = "ComboBox52"
        '
        'Button172
        '
        Me.Button172.Location = New System.Drawing.Point(196, 564)
        Me.Button172.Size = New System.Drawing.Size(90, 26)
        Me.Button172.TabIndex = 16
        Me.Button172.Name = "Button172"
        '
        'CheckBox33
        '
        Me.CheckBox33.Location = New System.Drawing.Point(8, 596)
        Me.CheckBox33.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox33.TabIndex = 17
        Me.CheckBox33.Name = "CheckBox33"
        '
        'CheckBox43
        '
        Me.CheckBox43.Location = New System.Drawing.Point(196, 596)
        Me.CheckBox43.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox43.TabIndex = 18
        Me.CheckBox43.Name = "CheckBox43"
        '
        'Panel42
        '
        Me.Panel42.Controls.Add(Me.HeadingUnderline12)
        Me.Panel42.Location = New System.Drawing.Point(8, 624)
        Me.Panel42.Size = New System.Drawing.Size(376, 40)
        Me.Panel42.TabIndex = 19
        Me.Panel42.Name = "Panel42"
        '
        'HeadingUnderline12
        '
        Me.HeadingUnderline12.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline12.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline12.TabIndex = 0
        Me.HeadingUnderline12.Name = "HeadingUnderline12"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 8)
        Me.Label12.Size = New System.Drawing.Size(180, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Name = "Label12"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(196, 8)
        Me.Label22.Size = New System.Drawing.Size(180, 20)
        Me.Label22.TabIndex = 1
        Me.Label22.Name = "Label22"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 34)
        Me.Label32.Size = New System.Drawing.Size(180, 20)
        Me.Label32.TabIndex = 2
        Me.Label32.Name = "Label32"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(196, 34)
        Me.Label4.Size = New System.Drawing.Size(180, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Name = "Label4"
        '
        'SpinBox1
        '
        Me.SpinBox1.Location = New System.Drawing.Point(8, 60)
        Me.SpinBox1.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox1.TabIndex = 4
        Me.SpinBox1.Name = "SpinBox1"
        '
        'SpinBox2
        '
        Me.SpinBox2.Location = New System.Drawing.Point(196, 60)
        Me.SpinBox2.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox2.TabIndex = 5
        Me.SpinBox2.Name = "SpinBox2"
        '
        'SpinBox3
        '
        Me.SpinBox3.Location = New System.Drawing.Point(8, 88)
        Me.SpinBox3.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox3.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox3.TabIndex = 6
        Me.SpinBox3.Name = "SpinBox3"
        '
        'SpinBox4
        '
        Me.SpinBox4.Location = New System.Drawing.Point(196, 88)
        Me.SpinBox4.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox4.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox4.TabIndex = 7
        Me.SpinBox4.Name = "SpinBox4"
        '
        'ButtonOrange12
        '
        Me.ButtonOrange12.Location = New System.Drawing.Point(1038, 4)
        Me.ButtonOrange12.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange12.Name = "ButtonOrange12"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.MinimumSpinBox)
        Me.TabPage13.Controls.Add(Me.MaximumSpinBox)
        Me.TabPage13.Controls.Add(Me.XAxisLabel)
        Me.TabPage13.Controls.Add(Me.AxisUnderline)
        Me.TabPage13.Controls.Add(Me.YAxisLabel)
        Me.TabPage13.Controls.Add(Me.LegendLabel)
        Me.TabPage13.Controls.Add(Me.LegendUnderline)
        Me.TabPage13.Controls.Add(Me.GridCheckBox)
        Me.TabPage13.Controls.Add(Me.OptionsPanel2)
        Me.TabPage13.Controls.Add(Me.FooterPanel2)
        Me.TabPage13.Controls.Add(Me.PanelFirst)
        Me.TabPage13.Controls.Add(Me.PanelSecond)
        Me.TabPage13.Controls.Add(Me.PanelThird)
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.BackColor = System.Drawing.Color.White
        Me.TabPage13.UseVisualStyleBackColor = False
        Me.TabPage13.Name = "TabPage13"
        '
        'PanelLabelTop12
        '
        Me.PanelLabelTop12.Controls.Add(Me.PanelBlueBorder1)
        Me.PanelLabelTop12.Location = New System.Drawing.Point(8, 116)
        Me.PanelLabelTop12.Size = New System.Drawing.Size(376, 80)
        Me.PanelLabelTop12.TabIndex = 8
        Me.PanelLabelTop12.Name = "PanelLabelTop12"
        '
        'PanelBlueBorder1
        '
        Me.PanelBlueBorder1.Controls.Add(Me.Panel52)
        Me.PanelBlueBorder1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBlueBorder1.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelBlueBorder1.TabIndex = 0
        Me.PanelBlueBorder1.Name = "PanelBlueBorder1"
        '
        'Panel52
        '
        Me.Panel52.Controls.Add(Me.HeadingUnderline2)
        Me.Panel52.Controls.Add(Me.Label5)
        Me.Panel52.Controls.Add(Me.Label6)
        Me.Panel52.Controls.Add(Me.Label7)
        Me.Panel52.Controls.Add(Me.Label8)
        Me.Panel52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel52.TabIndex = 0
        Me.Panel52.Name = "Panel52"
        '
        'HeadingUnderline2
        '
        Me.HeadingUnderline2.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline2.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline2.TabIndex = 0
        Me.HeadingUnderline2.Name = "HeadingUnderline2"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 20)
        Me.Label5.Size = New System.Drawing.Size(180, 20)
        Me.Label5.TabIndex = 1
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(196, 20)
        Me.Label6.Size = New System.Drawing.Size(180, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 46)
        Me.Label7.Size = New System.Drawing.Size(180, 20)
        Me.Label7.TabIndex = 3
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(196, 46)
        Me.Label8.Size = New System.Drawing.Size(180, 20)
        Me.Label8.TabIndex = 4
        Me.Label8.Name = "Label8"
        '
        'Panel62
        '
        Me.Panel62.Controls.Add(Me.HeadingUnderline3)
        Me.Panel62.Controls.Add(Me.Label9)
        Me.Panel62.Location = New System.Drawing.Point(8, 202)
        Me.Panel62.Size = New System.Drawing.Size(376, 54)
        Me.Panel62.TabIndex = 9
        Me.Panel62.Name = "Panel62"
        '
        'HeadingUnderline3
        '
        Me.HeadingUnderline3.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline3.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline3.TabIndex = 0
        Me.HeadingUnderline3.Name = "HeadingUnderline3"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 20)
        Me.Label9.Size = New System.Drawing.Size(180, 20)
        Me.Label9.TabIndex = 1
        Me.Label9.Name = "Label9"
        '
        'Panel72
        '
        Me.Panel72.Controls.Add(Me.Panel82)
        Me.Panel72.Location = New System.Drawing.Point(8, 262)
        Me.Panel72.Size = New System.Drawing.Size(376, 40)
        Me.Panel72.TabIndex = 10
        Me.Panel72.Name = "Panel72"
        '
        'Panel82
        '
        Me.Panel82.Controls.Add(Me.Panel9)
        Me.Panel82.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel82.TabIndex = 0
        Me.Panel82.Name = "Panel82"
        '
        'Panel9
        '
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.TabIndex = 0
        Me.Panel9.Name = "Panel9"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Location = New System.Drawing.Point(8, 308)
        Me.Panel10.Size = New System.Drawing.Size(376, 40)
        Me.Panel10.TabIndex = 11
        Me.Panel10.Name = "Panel10"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Panel122)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.TabIndex = 0
        Me.Panel11.Name = "Panel11"
        '
        'Panel122
        '
        Me.Panel122.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel122.TabIndex = 0
        Me.Panel122.Name = "Panel122"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.Location = New System.Drawing.Point(8, 354)
        Me.Panel13.Size = New System.Drawing.Size(376, 40)
        Me.Panel13.TabIndex = 12
        Me.Panel13.Name = "Panel13"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.Panel15)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.TabIndex = 0
        Me.Panel14.Name = "Panel14"
        '
        'Panel15
        '
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.TabIndex = 0
        Me.Panel15.Name = "Panel15"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.Panel17)
        Me.Panel16.Location = New System.Drawing.Point(8, 400)
        Me.Panel16.Size = New System.Drawing.Size(376, 40)
        Me.Panel16.TabIndex = 13
        Me.Panel16.Name = "Panel16"
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.Panel18)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.TabIndex = 0
        Me.Panel17.Name = "Panel17"
        '
        'Panel18
        '
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.TabIndex = 0
        Me.Panel18.Name = "Panel18"
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.Panel20)
        Me.Panel19.Location = New System.Drawing.Point(8, 446)
        Me.Panel19.Size = New System.Drawing.Size(376, 40)
        Me.Panel19.TabIndex = 14
        Me.Panel19.Name = "Panel19"
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.Panel21)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel20.TabIndex = 0
        Me.Panel20.Name = "Panel20"
        '
        'Panel21
        '
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel21.TabIndex = 0
        Me.Panel21.Name = "Panel21"
        '
        'Panel222
        '
        Me.Panel222.Controls.Add(Me.Panel23)
        Me.Panel222.Location = New System.Drawing.Point(8, 492)
        Me.Panel222.Size = New System.Drawing.Size(376, 40)
        Me.Panel222.TabIndex = 15
        Me.Panel222.Name = "Panel222"
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.Panel24)
        Me.Panel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel23.TabIndex = 0
        Me.Panel23.Name = "Panel23"
        '
        'Panel24
        '
        Me.Panel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel24.TabIndex = 0
        Me.Panel24.Name = "Panel24"
        '
        'Panel25
        '
        Me.Panel25.Location = New System.Drawing.Point(8, 538)
        Me.Panel25.Size = New System.Drawing.Size(376, 40)
        Me.Panel25.TabIndex = 16
        Me.Panel25.Name = "Panel25"
        '
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.Panel27)
        Me.Panel26.Location = New System.Drawing.Point(8, 8)
        Me.Panel26.Size = New System.Drawing.Size(376, 40)
        Me.Panel26.TabIndex = 0
        Me.Panel26.Name = "Panel26"
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.Panel28)
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel27.TabIndex = 0
        Me.Panel27.Name = "Panel27"
        '
        'Panel28
        '
        Me.Panel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel28.TabIndex = 0
        Me.Panel28.Name = "Panel28"
        '
        'Panel29
        '
        Me.Panel29.Controls.Add(Me.Panel30)
        Me.Panel29.Location = New System.Drawing.Point(8, 54)
        Me.Panel29.Size = New System.Drawing.Size(376, 40)
        Me.Panel29.TabIndex = 1
        Me.Panel29.Name = "Panel29"
        '
        'Panel30
        '
        Me.Panel30.Controls.Add(Me.Panel31)
        Me.Panel30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel30.TabIndex = 0
        Me.Panel30.Name = "Panel30"
        '
        'Panel31
        '
        Me.Panel31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel31.TabIndex = 0
        Me.Panel31.Name = "Panel31"
        '
        'Panel322
        '
        Me.Panel322.Controls.Add(Me.Panel33)
        Me.Panel322.Location = New System.Drawing.Point(8, 100)
        Me.Panel322.Size = New System.Drawing.Size(376, 78)
        Me.Panel322.TabIndex = 2
        Me.Panel322.Name = "Panel322"
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.ButtonOrange2)
        Me.Panel33.Controls.Add(Me.PrimaryButton)
        Me.Panel33.Controls.Add(Me.SecondaryButton)
        Me.Panel33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel33.TabIndex = 0
        Me.Panel33.Name = "Panel33"
        '
        'ButtonOrange2
        '
        Me.ButtonOrange2.Location = New System.Drawing.Point(8, 6)
        Me.ButtonOrange2.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange2.TabIndex = 0
        Me.ButtonOrange2.Name = "ButtonOrange2"
        '
        'PrimaryButton
        '
        Me.PrimaryButton.Location = New System.Drawing.Point(196, 6)
        Me.PrimaryButton.Size = New System.Drawing.Size(90, 26)
        Me.PrimaryButton.TabIndex = 1
        Me.PrimaryButton.Name = "PrimaryButton"
        '
        'SecondaryButton
        '
        Me.SecondaryButton.Location = New System.Drawing.Point(8, 38)
        Me.SecondaryButton.Size = New System.Drawing.Size(90, 26)
        Me.SecondaryButton.TabIndex = 2
        Me.SecondaryButton.Name = "SecondaryButton"
        '
        'FirstTab
        '
        Me.FirstTab.Controls.Add(Me.RadioButtonTen)
        Me.FirstTab.Controls.Add(Me.RadioButtonEleven)
        Me.FirstTab.Controls.Add(Me.RadioButtonTwelve)
        Me.FirstTab.Controls.Add(Me.RadioButtonThirteen)
        Me.FirstTab.Controls.Add(Me.RadioButtonFourteen)
        Me.FirstTab.Controls.Add(Me.RadioButtonFifteen)
        Me.FirstTab.Controls.Add(Me.RadioButtonSixteen)
        Me.FirstTab.Controls.Add(Me.RadioButtonSeventeen)
        Me.FirstTab.Controls.Add(Me.RadioButtonEighteen)
        Me.FirstTab.Controls.Add(Me.RadioButtonNineteen)
        Me.FirstTab.Controls.Add(Me.RadioButtonTwenty)
        Me.FirstTab.Controls.Add(Me.RadioButtonTwentyOne)
        Me.FirstTab.Controls.Add(Me.PanelFifth)
        Me.FirstTab.Controls.Add(Me.PanelSixth)
        Me.FirstTab.Controls.Add(Me.PanelEighth)
        Me.FirstTab.Controls.Add(Me.LabelSeventh)
        Me.FirstTab.Controls.Add(Me.LabelEighth)
        Me.FirstTab.Controls.Add(Me.LabelNinth)
        Me.FirstTab.Controls.Add(Me.LabelTenth)
        Me.FirstTab.Controls.Add(Me.LabelEleventh)
        Me.FirstTab.Controls.Add(Me.LabelTwelfth)
        Me.FirstTab.Controls.Add(Me.PanelNinth)
        Me.FirstTab.Controls.Add(Me.PanelTenth)
        Me.FirstTab.AutoScroll = True
        Me.FirstTab.BackColor = System.Drawing.Color.White
        Me.FirstTab.UseVisualStyleBackColor = False
        Me.FirstTab.Name = "FirstTab"
        '
        'SecondTab
        '
        Me.SecondTab.Controls.Add(Me.LabelThirteenth)
        Me.SecondTab.Controls.Add(Me.Label13)
        Me.SecondTab.Controls.Add(Me.TextBox2)
        Me.SecondTab.Controls.Add(Me.Label33)
        Me.SecondTab.Controls.Add(Me.TextBox4)
        Me.SecondTab.Controls.Add(Me.Label52)
        Me.SecondTab.Controls.Add(Me.Label62)
        Me.SecondTab.Controls.Add(Me.Label72)
        Me.SecondTab.Controls.Add(Me.SplitButton82)
        Me.SecondTab.Controls.Add(Me.Heading9)
        Me.SecondTab.Controls.Add(Me.Label10)
        Me.SecondTab.Controls.Add(Me.TextBox11)
        Me.SecondTab.Controls.Add(Me.Button123)
        Me.SecondTab.Controls.Add(Me.Button133)
        Me.SecondTab.Controls.Add(Me.Panel152)
        Me.SecondTab.Controls.Add(Me.Panel212)
        Me.SecondTab.Controls.Add(Me.Panel252)
        Me.SecondTab.Controls.Add(Me.Panel302)
        Me.SecondTab.Controls.Add(Me.Panel332)
        Me.SecondTab.AutoScroll = True
        Me.SecondTab.BackColor = System.Drawing.Color.White
        Me.SecondTab.UseVisualStyleBackColor = False
        Me.SecondTab.Name = "SecondTab"
        '
        'ThirdTab
        '
        Me.ThirdTab.Controls.Add(Me.Button39)
        Me.ThirdTab.Controls.Add(Me.Heading40)
        Me.ThirdTab.Controls.Add(Me.SpinBox41)
        Me.ThirdTab.Controls.Add(Me.Button422)
        Me.ThirdTab.Controls.Add(Me.Button43)
        Me.ThirdTab.Controls.Add(Me.SpinBox44)
        Me.ThirdTab.Controls.Add(Me.CheckBox45)
        Me.ThirdTab.Controls.Add(Me.CheckBox46)
        Me.ThirdTab.Controls.Add(Me.SpinBox47)
        Me.ThirdTab.Controls.Add(Me.Label48)
        Me.ThirdTab.Controls.Add(Me.SpinBox49)
        Me.ThirdTab.Controls.Add(Me.Panel50)
        Me.ThirdTab.Controls.Add(Me.Panel54)
        Me.ThirdTab.Controls.Add(Me.Panel58)
        Me.ThirdTab.Controls.Add(Me.Panel61)
        Me.ThirdTab.Controls.Add(Me.Panel64)
        Me.ThirdTab.Controls.Add(Me.Panel722)
        Me.ThirdTab.Controls.Add(Me.Panel78)
        Me.ThirdTab.AutoScroll = True
        Me.ThirdTab.BackColor = System.Drawing.Color.White
        Me.ThirdTab.UseVisualStyleBackColor = False
        Me.ThirdTab.Name = "ThirdTab"
        '
        'FirstHeaderPanel
        '
        Me.FirstHeaderPanel.Controls.Add(Me.SecondHeaderPanel)
        Me.FirstHeaderPanel.Location = New System.Drawing.Point(8, 184)
        Me.FirstHeaderPanel.Size = New System.Drawing.Size(376, 40)
        Me.FirstHeaderPanel.TabIndex = 3
        Me.FirstHeaderPanel.Name = "FirstHeaderPanel"
        '
        'SecondHeaderPanel
        '
        Me.SecondHeaderPanel.Controls.Add(Me.ThirdHeaderPanel)
        Me.SecondHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondHeaderPanel.TabIndex = 0
        Me.SecondHeaderPanel.Name = "SecondHeaderPanel"
        '
        'ThirdHeaderPanel
        '
        Me.ThirdHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThirdHeaderPanel.TabIndex = 0
        Me.ThirdHeaderPanel.Name = "ThirdHeaderPanel"
        '
        'Section1Panel
        '
        Me.Section1Panel.Controls.Add(Me.Section1Underline)
        Me.Section1Panel.Location = New System.Drawing.Point(8, 230)
        Me.Section1Panel.Size = New System.Drawing.Size(376, 40)
        Me.Section1Panel.TabIndex = 4
        Me.Section1Panel.Name = "Section1Panel"
        '
        'Section1Underline
        '
        Me.Section1Underline.Location = New System.Drawing.Point(8, 6)
        Me.Section1Underline.Size = New System.Drawing.Size(364, 8)
        Me.Section1Underline.TabIndex = 0
        Me.Section1Underline.Name = "Section1Underline"
        '
        'Section2Panel
        '
        Me.Section2Panel.Controls.Add(Me.Section2Underline)
        Me.Section2Panel.Location = New System.Drawing.Point(8, 276)
        Me.Section2Panel.Size = New System.Drawing.Size(376, 40)
        Me.Section2Panel.TabIndex = 5
        Me.Section2Panel.Name = "Section2Panel"
        '
        'Section2Underline
        '
        Me.Section2Underline.Location = New System.Drawing.Point(8, 6)
        Me.Section2Underline.Size = New System.Drawing.Size(364, 8)
        Me.Section2Underline.TabIndex = 0
        Me.Section2Underline.Name = "Section2Underline"
        '
        'Section3Panel
        '
        Me.Section3Panel.Controls.Add(Me.Section3Underline)
        Me.Section3Panel.Location = New System.Drawing.Point(8, 322)
        Me.Section3Panel.Size = New System.Drawing.Size(376, 40)
        Me.Section3Panel.TabIndex = 6
        Me.Section3Panel.Name = "Section3Panel"
        '
        'Section3Underline
        '
        Me.Section3Underline.Location = New System.Drawing.Point(8, 6)
        Me.Section3Underline.Size = New System.Drawing.Size(364, 8)
        Me.Section3Underline.TabIndex = 0
        Me.Section3Underline.Name = "Section3Underline"
        '
        'Section4Panel
        '
        Me.Section4Panel.Controls.Add(Me.Section4Underline)
        Me.Section4Panel.Location = New System.Drawing.Point(8, 368)
        Me.Section4Panel.Size = New System.Drawing.Size(376, 40)
        Me.Section4Panel.TabIndex = 7
        Me.Section4Panel.Name = "Section4Panel"
        '
        'Section4Underline
        '
        Me.Section4Underline.Location = New System.Drawing.Point(8, 6)
        Me.Section4Underline.Size = New System.Drawing.Size(364, 8)
        Me.Section4Underline.TabIndex = 0
        Me.Section4Underline.Name = "Section4Underline"
        '
        'Section5Panel
        '
        Me.Section5Panel.Controls.Add(Me.Section5Underline)
        Me.Section5Panel.Location = New System.Drawing.Point(8, 414)
        Me.Section5Panel.Size = New System.Drawing.Size(376, 40)
        Me.Section5Panel.TabIndex = 8
        Me.Section5Panel.Name = "Section5Panel"
        '
        'Section5Underline
        '
        Me.Section5Underline.Location = New System.Drawing.Point(8, 6)
        Me.Section5Underline.Size = New System.Drawing.Size(364, 8)
        Me.Section5Underline.TabIndex = 0
        Me.Section5Underline.Name = "Section5Underline"
        '
        'Section6Panel
        '
        Me.Section6Panel.Controls.Add(Me.Section6Underline)
        Me.Section6Panel.Location = New System.Drawing.Point(8, 460)
        Me.Section6Panel.Size = New System.Drawing.Size(376, 40)
        Me.Section6Panel.TabIndex = 9
        Me.Section6Panel.Name = "Section6Panel"
        '
        'Section6Underline
        '
        Me.Section6Underline.Location = New System.Drawing.Point(8, 6)
        Me.Section6Underline.Size = New System.Drawing.Size(364, 8)
        Me.Section6Underline.TabIndex = 0
        Me.Section6Underline.Name = "Section6Underline"
        '
        'Section7Panel
        '
        Me.Section7Panel.Controls.Add(Me.Section7Underline)
        Me.Section7Panel.Location = New System.Drawing.Point(8, 506)
        Me.Section7Panel.Size = New System.Drawing.Size(376, 40)
        Me.Section7Panel.TabIndex = 10
        Me.Section7Panel.Name = "Section7Panel"
        '
        'Section7Underline
        '
        Me.Section7Underline.Location = New System.Drawing.Point(8, 6)
        Me.Section7Underline.Size = New System.Drawing.Size(364, 8)
        Me.Section7Underline.TabIndex = 0
        Me.Section7Underline.Name = "Section7Underline"
        '
        'Section8Panel
        '
        Me.Section8Panel.Controls.Add(Me.Section8Underline)
        Me.Section8Panel.Controls.Add(Me.RunButton)
        Me.Section8Panel.Location = New System.Drawing.Point(8, 552)
        Me.Section8Panel.Size = New System.Drawing.Size(376, 60)
        Me.Section8Panel.TabIndex = 11
        Me.Section8Panel.Name = "Section8Panel"
        '
        'Section8Underline
        '
        Me.Section8Underline.Location = New System.Drawing.Point(8, 6)
        Me.Section8Underline.Size = New System.Drawing.Size(364, 8)
        Me.Section8Underline.TabIndex = 0
        Me.Section8Underline.Name = "Section8Underline"
        '
        'RunButton
        '
        Me.RunButton.Location = New System.Drawing.Point(8, 20)
        Me.RunButton.Size = New System.Drawing.Size(90, 26)
        Me.RunButton.TabIndex = 1
        Me.RunButton.Name = "RunButton"
        '
        'FourthTab
        '
        Me.FourthTab.Controls.Add(Me.Panel79)
        Me.FourthTab.Controls.Add(Me.Panel822)
        Me.FourthTab.Controls.Add(Me.Panel03)
        Me.FourthTab.Controls.Add(Me.Panel05)
        Me.FourthTab.Controls.Add(Me.Panel09)
        Me.FourthTab.Controls.Add(Me.Panel202)
        Me.FourthTab.Controls.Add(Me.Panel223)
        Me.FourthTab.Controls.Add(Me.Button382)
        Me.FourthTab.Controls.Add(Me.Panel39)
        Me.FourthTab.AutoScroll = True
        Me.FourthTab.BackColor = System.Drawing.Color.White
        Me.FourthTab.UseVisualStyleBackColor = False
        Me.FourthTab.Name = "FourthTab"
        '
        'FourthHeaderPanel
        '
        Me.FourthHeaderPanel.Controls.Add(Me.TitleLabel2)
        Me.FourthHeaderPanel.Location = New System.Drawing.Point(8, 618)
        Me.FourthHeaderPanel.Size = New System.Drawing.Size(376, 58)
        Me.FourthHeaderPanel.TabIndex = 12
        Me.FourthHeaderPanel.Name = "FourthHeaderPanel"
        '
        'TitleLabel2
        '
        Me.TitleLabel2.Location = New System.Drawing.Point(8, 24)
        Me.TitleLabel2.Size = New System.Drawing.Size(180, 20)
        Me.TitleLabel2.TabIndex = 0
        Me.TitleLabel2.Name = "TitleLabel2"
        '
        'SummaryPanel
        '
        Me.SummaryPanel.Controls.Add(Me.SummaryUnderline)
        Me.SummaryPanel.Controls.Add(Me.MinimumLabel)
        Me.SummaryPanel.Controls.Add(Me.MaximumLabel)
        Me.SummaryPanel.Controls.Add(Me.RangeUnderline)
        Me.SummaryPanel.Location = New System.Drawing.Point(8, 682)
        Me.SummaryPanel.Size = New System.Drawing.Size(376, 68)
        Me.SummaryPanel.TabIndex = 13
        Me.SummaryPanel.Name = "SummaryPanel"
        '
        'SummaryUnderline
        '
        Me.SummaryUnderline.Location = New System.Drawing.Point(8, 6)
        Me.SummaryUnderline.Size = New System.Drawing.Size(364, 8)
        Me.SummaryUnderline.TabIndex = 0
        Me.SummaryUnderline.Name = "SummaryUnderline"
        '
        'MinimumLabel
        '
        Me.MinimumLabel.Location = New System.Drawing.Point(8, 20)
        Me.MinimumLabel.Size = New System.Drawing.Size(180, 20)
        Me.MinimumLabel.TabIndex = 1
        Me.MinimumLabel.Name = "MinimumLabel"
        '
        'MaximumLabel
        '
        Me.MaximumLabel.Location = New System.Drawing.Point(196, 20)
        Me.MaximumLabel.Size = New System.Drawing.Size(180, 20)
        Me.MaximumLabel.TabIndex = 2
        Me.MaximumLabel.Name = "MaximumLabel"
        '
        'RangeUnderline
        '
        Me.RangeUnderline.Location = New System.Drawing.Point(8, 46)
        Me.RangeUnderline.Size = New System.Drawing.Size(364, 8)
        Me.RangeUnderline.TabIndex = 3
        Me.RangeUnderline.Name = "RangeUnderline"
        '
        'MinimumSpinBox
        '
        Me.MinimumSpinBox.Location = New System.Drawing.Point(8, 8)
        Me.MinimumSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.MinimumSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.MinimumSpinBox.TabIndex = 0
        Me.MinimumSpinBox.Name = "MinimumSpinBox"
        '
        'MaximumSpinBox
        '
        Me.MaximumSpinBox.Location = New System.Drawing.Point(196, 8)
        Me.MaximumSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.MaximumSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.MaximumSpinBox.TabIndex = 1
        Me.MaximumSpinBox.Name = "MaximumSpinBox"
        '
        'XAxisLabel
        '
        Me.XAxisLabel.Location = New System.Drawing.Point(8, 36)
        Me.XAxisLabel.Size = New System.Drawing.Size(180, 20)
        Me.XAxisLabel.TabIndex = 2
        Me.XAxisLabel.Name = "XAxisLabel"
        '
        'AxisUnderline
        '
        Me.AxisUnderline.Location = New System.Drawing.Point(8, 62)
        Me.AxisUnderline.Size = New System.Drawing.Size(364, 8)
        Me.AxisUnderline.TabIndex = 3
        Me.AxisUnderline.Name = "AxisUnderline"
        '
        'YAxisLabel
        '
        Me.YAxisLabel.Location = New System.Drawing.Point(8, 76)
        Me.YAxisLabel.Size = New System.Drawing.Size(180, 20)
        Me.YAxisLabel.TabIndex = 4
        Me.YAxisLabel.Name = "YAxisLabel"
        '
        'LegendLabel
        '
        Me.LegendLabel.Location = New System.Drawing.Point(196, 76)
        Me.LegendLabel.Size = New System.Drawing.Size(180, 20)
        Me.LegendLabel.TabIndex = 5
        Me.LegendLabel.Name = "LegendLabel"
        '
        'LegendUnderline
        '
        Me.LegendUnderline.Location = New System.Drawing.Point(8, 102)
        Me.LegendUnderline.Size = New System.Drawing.Size(364, 8)
        Me.LegendUnderline.TabIndex = 6
        Me.LegendUnderline.Name = "LegendUnderline"
        '
        'GridCheckBox
        '
        Me.GridCheckBox.Location = New System.Drawing.Point(8, 116)
        Me.GridCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.GridCheckBox.TabIndex = 7
        Me.GridCheckBox.Name = "GridCheckBox"
        '
        'OptionsPanel2
        '
        Me.OptionsPanel2.Controls.Add(Me.ExportSplitButton)
        Me.OptionsPanel2.Controls.Add(Me.StepSpinBox)
        Me.OptionsPanel2.Controls.Add(Me.StepLabel)
        Me.OptionsPanel2.Controls.Add(Me.PrintSplitButton)
        Me.OptionsPanel2.Controls.Add(Me.LegendCheckBox)
        Me.OptionsPanel2.Location = New System.Drawing.Point(8, 144)
        Me.OptionsPanel2.Size = New System.Drawing.Size(376, 106)
        Me.OptionsPanel2.TabIndex = 8
        Me.OptionsPanel2.Name = "OptionsPanel2"
        '
        'ExportSplitButton
        '
        Me.ExportSplitButton.Location = New System.Drawing.Point(8, 6)
        Me.ExportSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ExportSplitButton.TabIndex = 0
        Me.ExportSplitButton.Name = "ExportSplitButton"
        '
        'StepSpinBox
        '
        Me.StepSpinBox.Location = New System.Drawing.Point(196, 6)
        Me.StepSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.StepSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.StepSpinBox.TabIndex = 1
        Me.StepSpinBox.Name = "StepSpinBox"
        '
        'StepLabel
        '
        Me.StepLabel.Location = New System.Drawing.Point(8, 38)
        Me.StepLabel.Size = New System.Drawing.Size(180, 20)
        Me.StepLabel.TabIndex = 2
        Me.StepLabel.Name = "StepLabel"
        '
        'PrintSplitButton
        '
        Me.PrintSplitButton.Location = New System.Drawing.Point(196, 38)
        Me.PrintSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.PrintSplitButton.TabIndex = 3
        Me.PrintSplitButton.Name = "PrintSplitButton"
        '
        'LegendCheckBox
        '
        Me.LegendCheckBox.Location = New System.Drawing.Point(8, 70)
        Me.LegendCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.LegendCheckBox.TabIndex = 4
        Me.LegendCheckBox.Name = "LegendCheckBox"
        '
        'FooterPanel2
        '
        Me.FooterPanel2.Controls.Add(Me.XMinSpinBox)
        Me.FooterPanel2.Controls.Add(Me.XMaxSpinBox)
        Me.FooterPanel2.Controls.Add(Me.YMinSpinBox)
        Me.FooterPanel2.Controls.Add(Me.YMaxSpinBox)
        Me.FooterPanel2.Controls.Add(Me.SpinBoxFirst)
        Me.FooterPanel2.Controls.Add(Me.LabelFirst)
        Me.FooterPanel2.Location = New System.Drawing.Point(8, 256)
        Me.FooterPanel2.Size = New System.Drawing.Size(376, 98)
        Me.FooterPanel2.TabIndex = 9
        Me.FooterPanel2.Name = "FooterPanel2"
        '
        'PlotContextMenu
        '
        Me.PlotContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomInMenuItem, Me.ZoomOutMenuItem, Me.ResetZoomMenuItem, Me.ExportPngMenuItem, Me.ExportPdfMenuItem, Me.CopyMenuItem, Me.PrintMenuItem, Me.PageSetupMenuItem, Me.SaveMenuItem, Me.OpenMenuItem, Me.CloseMenuItem})
        Me.PlotContextMenu.Name = "PlotContextMenu"
        '
        'ZoomInMenuItem
        '
        Me.ZoomInMenuItem.Name = "ZoomInMenuItem"
        '
        'ZoomOutMenuItem
        '
        Me.ZoomOutMenuItem.Name = "ZoomOutMenuItem"
        '
        'ResetZoomMenuItem
        '
        Me.ResetZoomMenuItem.Name = "ResetZoomMenuItem"
        '
        'ExportPngMenuItem
        '
        Me.ExportPngMenuItem.Name = "ExportPngMenuItem"
        '
        'ExportPdfMenuItem
        '
        Me.ExportPdfMenuItem.Name = "ExportPdfMenuItem"
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        '
        'PageSetupMenuItem
        '
        Me.PageSetupMenuItem.Name = "PageSetupMenuItem"
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "SaveMenuItem"
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = "OpenMenuItem"
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = "CloseMenuItem"
        '
        'XMinSpinBox
        '
        Me.XMinSpinBox.Location = New System.Drawing.Point(8, 6)
        Me.XMinSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.XMinSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.XMinSpinBox.TabIndex = 0
        Me.XMinSpinBox.Name = "XMinSpinBox"
        '
        'XMaxSpinBox
        '
        Me.XMaxSpinBox.Location = New System.Drawing.Point(196, 6)
        Me.XMaxSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.XMaxSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.XMaxSpinBox.TabIndex = 1
        Me.XMaxSpinBox.Name = "XMaxSpinBox"
        '
        'YMinSpinBox
        '
        Me.YMinSpinBox.Location = New System.Drawing.Point(8, 34)
        Me.YMinSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.YMinSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.YMinSpinBox.TabIndex = 2
        Me.YMinSpinBox.Name = "YMinSpinBox"
        '
        'YMaxSpinBox
        '
        Me.YMaxSpinBox.Location = New System.Drawing.Point(196, 34)
        Me.YMaxSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.YMaxSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.YMaxSpinBox.TabIndex = 3
        Me.YMaxSpinBox.Name = "YMaxSpinBox"
        '
        'SeriesContextMenu
        '
        Me.SeriesContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeriesColorMenuItem, Me.SeriesRemoveMenuItem, Me.MenuItemOne, Me.MenuItemTwo, Me.MenuItemThree, Me.MenuItemFour, Me.MenuItemFive, Me.MenuItemSix, Me.MenuItemSeven, Me.MenuItemEight, Me.MenuItemNine})
        Me.SeriesContextMenu.Name = "SeriesContextMenu"
        '
        'SeriesColorMenuItem
        '
        Me.SeriesColorMenuItem.Name = "SeriesColorMenuItem"
        '
        'SeriesRemoveMenuItem
        '
        Me.SeriesRemoveMenuItem.Name = "SeriesRemoveMenuItem"
        '
        'MenuItemOne
        '
        Me.MenuItemOne.Name = "MenuItemOne"
        '
        'MenuItemTwo
        '
        Me.MenuItemTwo.Name = "MenuItemTwo"
        '
        'MenuItemThree
        '
        Me.MenuItemThree.Name = "MenuItemThree"
        '
        'MenuItemFour
        '
        Me.MenuItemFour.Name = "MenuItemFour"
        '
        'MenuItemFive
        '
        Me.MenuItemFive.Name = "MenuItemFive"
        '
        'MenuItemSix
        '
        Me.MenuItemSix.Name = "MenuItemSix"
        '
        'MenuItemSeven
        '
        Me.MenuItemSeven.Name = "MenuItemSeven"
        '
        'MenuItemEight
        '
        Me.MenuItemEight.Name = "MenuItemEight"
        '
        'MenuItemNine
        '
        Me.MenuItemNine.Name = "MenuItemNine"
        '
        'SpinBoxFirst
        '
        Me.SpinBoxFirst.Location = New System.Drawing.Point(8, 62)
        Me.SpinBoxFirst.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxFirst.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxFirst.TabIndex = 4
        Me.SpinBoxFirst.Name = "SpinBoxFirst"
        '
        'LabelFirst
        '
        Me.LabelFirst.Location = New System.Drawing.Point(196, 62)
        Me.LabelFirst.Size = New System.Drawing.Size(180, 20)
        Me.LabelFirst.TabIndex = 5
        Me.LabelFirst.Name = "LabelFirst"
        '
        'PanelFirst
        '
        Me.PanelFirst.Controls.Add(Me.SpinBoxSecond)
        Me.PanelFirst.Controls.Add(Me.HeadingUnderlineFirst)
        Me.PanelFirst.Controls.Add(Me.LabelSecond)
        Me.PanelFirst.Location = New System.Drawing.Point(8, 360)
        Me.PanelFirst.Size = New System.Drawing.Size(376, 82)
        Me.PanelFirst.TabIndex = 10
        Me.PanelFirst.Name = "PanelFirst"
        '
        'SpinBoxSecond
        '
        Me.SpinBoxSecond.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxSecond.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxSecond.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxSecond.TabIndex = 0
        Me.SpinBoxSecond.Name = "SpinBoxSecond"
        '
        'HeadingUnderlineFirst
        '
        Me.HeadingUnderlineFirst.Location = New System.Drawing.Point(8, 34)
        Me.HeadingUnderlineFirst.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderlineFirst.TabIndex = 1
        Me.HeadingUnderlineFirst.Name = "HeadingUnderlineFirst"
        '
        'LabelSecond
        '
        Me.LabelSecond.Location = New System.Drawing.Point(8, 48)
        Me.LabelSecond.Size = New System.Drawing.Size(180, 20)
        Me.LabelSecond.TabIndex = 2
        Me.LabelSecond.Name = "LabelSecond"
        '
        'PanelSecond
        '
        Me.PanelSecond.Controls.Add(Me.HeadingUnderlineSecond)
        Me.PanelSecond.Location = New System.Drawing.Point(8, 448)
        Me.PanelSecond.Size = New System.Drawing.Size(376, 40)
        Me.PanelSecond.TabIndex = 11
        Me.PanelSecond.Name = "PanelSecond"
        '
        'HeadingUnderlineSecond
        '
        Me.HeadingUnderlineSecond.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderlineSecond.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderlineSecond.TabIndex = 0
        Me.HeadingUnderlineSecond.Name = "HeadingUnderlineSecond"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPageFirst)
        Me.TabControl.Controls.Add(Me.TabPageSecond)
        Me.TabControl.Controls.Add(Me.TabPageThird)
        Me.TabControl.Controls.Add(Me.TabPage14)
        Me.TabControl.Controls.Add(Me.TabPage53)
        Me.TabControl.Controls.Add(Me.TabPage55)
        Me.TabControl.Location = New System.Drawing.Point(8, 648)
        Me.TabControl.Size = New System.Drawing.Size(364, 220)
        Me.TabControl.TabIndex = 9
        Me.TabControl.Name = "TabControl"
        '
        'TabPageFirst
        '
        Me.TabPageFirst.Controls.Add(Me.Heading402)
        Me.TabPageFirst.Controls.Add(Me.Label41)
        Me.TabPageFirst.Controls.Add(Me.Label422)
        Me.TabPageFirst.Controls.Add(Me.Label43)
        Me.TabPageFirst.Controls.Add(Me.Panel442)
        Me.TabPageFirst.Controls.Add(Me.Panel492)
        Me.TabPageFirst.Controls.Add(Me.Panel55)
        Me.TabPageFirst.Controls.Add(Me.Panel572)
        Me.TabPageFirst.Controls.Add(Me.Panel612)
        Me.TabPageFirst.Controls.Add(Me.Panel69)
        Me.TabPageFirst.AutoScroll = True
        Me.TabPageFirst.BackColor = System.Drawing.Color.White
        Me.TabPageFirst.UseVisualStyleBackColor = False
        Me.TabPageFirst.Name = "TabPageFirst"
        '
        'TabPageSecond
        '
        Me.TabPageSecond.Controls.Add(Me.ListBox78)
        Me.TabPageSecond.Controls.Add(Me.Button79)
        Me.TabPageSecond.Controls.Add(Me.Button80)
        Me.TabPageSecond.Controls.Add(Me.Panel812)
        Me.TabPageSecond.Controls.Add(Me.XAxisScaleCombo)
        Me.TabPageSecond.Controls.Add(Me.XAxisGridCombo)
        Me.TabPageSecond.Controls.Add(Me.YAxisTypeCombo)
        Me.TabPageSecond.Controls.Add(Me.YAxisUnitCombo)
        Me.TabPageSecond.Controls.Add(Me.YAxisScaleCombo)
        Me.TabPageSecond.Controls.Add(Me.YAxisGridCombo)
        Me.TabPageSecond.Controls.Add(Me.YAxisStyleCombo)
        Me.TabPageSecond.Controls.Add(Me.LineStyleCombo)
        Me.TabPageSecond.Controls.Add(Me.LineColorCombo)
        Me.TabPageSecond.Controls.Add(Me.LineWidthCombo)
        Me.TabPageSecond.Controls.Add(Me.MarkerStyleCombo)
        Me.TabPageSecond.Controls.Add(Me.MarkerColorCombo)
        Me.TabPageSecond.Controls.Add(Me.MarkerSizeCombo)
        Me.TabPageSecond.Controls.Add(Me.FontCombo)
        Me.TabPageSecond.Controls.Add(Me.TitleLabel3)
        Me.TabPageSecond.Controls.Add(Me.SubtitleLabel)
        Me.TabPageSecond.Controls.Add(Me.FooterLabel)
        Me.TabPageSecond.Controls.Add(Me.ShowGridCheck)
        Me.TabPageSecond.Controls.Add(Me.ShowLegendCheck)
        Me.TabPageSecond.Controls.Add(Me.ScaleLabel)
        Me.TabPageSecond.Controls.Add(Me.ScaleSpinBox)
        Me.TabPageSecond.Controls.Add(Me.DecimalsLabel)
        Me.TabPageSecond.Controls.Add(Me.DecimalsCombo)
        Me.TabPageSecond.Controls.Add(Me.PrecisionLabel)
        Me.TabPageSecond.AutoScroll = True
        Me.TabPageSecond.BackColor = System.Drawing.Color.White
        Me.TabPageSecond.UseVisualStyleBackColor = False
        Me.TabPageSecond.Name = "TabPageSecond"
        '
        'PanelThird
        '
        Me.PanelThird.Controls.Add(Me.PanelFourth)
        Me.PanelThird.Location = New System.Drawing.Point(8, 494)
        Me.PanelThird.Size = New System.Drawing.Size(376, 154)
        Me.PanelThird.TabIndex = 12
        Me.PanelThird.Name = "PanelThird"
        '
        'PanelFourth
        '
        Me.PanelFourth.Controls.Add(Me.RadioButtonOne)
        Me.PanelFourth.Controls.Add(Me.RadioButtonTwo)
        Me.PanelFourth.Controls.Add(Me.RadioButtonThree)
        Me.PanelFourth.Controls.Add(Me.RadioButtonFour)
        Me.PanelFourth.Controls.Add(Me.RadioButtonFive)
        Me.PanelFourth.Controls.Add(Me.RadioButtonSix)
        Me.PanelFourth.Controls.Add(Me.RadioButtonSeven)
        Me.PanelFourth.Controls.Add(Me.RadioButtonEight)
        Me.PanelFourth.Controls.Add(Me.RadioButtonNine)
        Me.PanelFourth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFourth.TabIndex = 0
        Me.PanelFourth.Name = "PanelFourth"
        '
        'TabPageThird
        '
        Me.TabPageThird.Controls.Add(Me.PrecisionCombo)
        Me.TabPageThird.Controls.Add(Me.PaletteLabel)
        Me.TabPageThird.Controls.Add(Me.PaletteCombo)
        Me.TabPageThird.Controls.Add(Me.OpacityLabel)
        Me.TabPageThird.Controls.Add(Me.OpacityCombo)
        Me.TabPageThird.Controls.Add(Me.OptionsPanel3)
        Me.TabPageThird.Controls.Add(Me.ButtonsPanel)
        Me.TabPageThird.Controls.Add(Me.ExportPanel)
        Me.TabPageThird.Controls.Add(Me.PreviewPanel)
        Me.TabPageThird.Controls.Add(Me.PreviewHostPanel)
        Me.TabPageThird.Controls.Add(Me.GridPanel)
        Me.TabPageThird.Controls.Add(Me.MainSplitContainer2)
        Me.TabPageThird.Controls.Add(Me.PlotBorderPanel)
        Me.TabPageThird.Controls.Add(Me.CurvedPanel)
        Me.TabPageThird.Controls.Add(Me.FooterPanel3)
        Me.TabPageThird.Controls.Add(Me.OptionsPanel4)
        Me.TabPageThird.Controls.Add(Me.ContentPanel2)
        Me.TabPageThird.AutoScroll = True
        Me.TabPageThird.BackColor = System.Drawing.Color.White
        Me.TabPageThird.UseVisualStyleBackColor = False
        Me.TabPageThird.Name = "TabPageThird"
        '
        'RadioButtonOne
        '
        Me.RadioButtonOne.Location = New System.Drawing.Point(8, 6)
        Me.RadioButtonOne.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonOne.TabIndex = 0
        Me.RadioButtonOne.Name = "RadioButtonOne"
        '
        'RadioButtonTwo
        '
        Me.RadioButtonTwo.Location = New System.Drawing.Point(196, 6)
        Me.RadioButtonTwo.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonTwo.TabIndex = 1
        Me.RadioButtonTwo.Name = "RadioButtonTwo"
        '
        'RadioButtonThree
        '
        Me.RadioButtonThree.Location = New System.Drawing.Point(8, 34)
        Me.RadioButtonThree.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonThree.TabIndex = 2
        Me.RadioButtonThree.Name = "RadioButtonThree"
        '
        'RadioButtonFour
        '
        Me.RadioButtonFour.Location = New System.Drawing.Point(196, 34)
        Me.RadioButtonFour.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonFour.TabIndex = 3
        Me.RadioButtonFour.Name = "RadioButtonFour"
        '
        'RadioButtonFive
        '
        Me.RadioButtonFive.Location = New System.Drawing.Point(8, 62)
        Me.RadioButtonFive.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonFive.TabIndex = 4
        Me.RadioButtonFive.Name = "RadioButtonFive"
        '
        'RadioButtonSix
        '
        Me.RadioButtonSix.Location = New System.Drawing.Point(196, 62)
        Me.RadioButtonSix.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonSix.TabIndex = 5
        Me.RadioButtonSix.Name = "RadioButtonSix"
        '
        'RadioButtonSeven
        '
        Me.RadioButtonSeven.Location = New System.Drawing.Point(8, 90)
        Me.RadioButtonSeven.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonSeven.TabIndex = 6
        Me.RadioButtonSeven.Name = "RadioButtonSeven"
        '
        'RadioButtonEight
        '
        Me.RadioButtonEight.Location = New System.Drawing.Point(196, 90)
        Me.RadioButtonEight.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonEight.TabIndex = 7
        Me.RadioButtonEight.Name = "RadioButtonEight"
        '
        'RadioButtonNine
        '
        Me.RadioButtonNine.Location = New System.Drawing.Point(8, 118)
        Me.RadioButtonNine.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNine.TabIndex = 8
        Me.RadioButtonNine.Name = "RadioButtonNine"
        '
        'RadioButtonTen
        '
        Me.RadioButtonTen.Location = New System.Drawing.Point(8, 8)
        Me.RadioButtonTen.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonTen.TabIndex = 0
        Me.RadioButtonTen.Name = "RadioButtonTen"
        '
        'RadioButtonEleven
        '
        Me.RadioButtonEleven.Location = New System.Drawing.Point(196, 8)
        Me.RadioButtonEleven.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonEleven.TabIndex = 1
        Me.RadioButtonEleven.Name = "RadioButtonEleven"
        '
        'RadioButtonTwelve
        '
        Me.RadioButtonTwelve.Location = New System.Drawing.Point(8, 36)
        Me.RadioButtonTwelve.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonTwelve.TabIndex = 2
        Me.RadioButtonTwelve.Name = "RadioButtonTwelve"
        '
        'RadioButtonThirteen
        '
        Me.RadioButtonThirteen.Location = New System.Drawing.Point(196, 36)
        Me.RadioButtonThirteen.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonThirteen.TabIndex = 3
        Me.RadioButtonThirteen.Name = "RadioButtonThirteen"
        '
        'RadioButtonFourteen
        '
        Me.RadioButtonFourteen.Location = New System.Drawing.Point(8, 64)
        Me.RadioButtonFourteen.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonFourteen.TabIndex = 4
        Me.RadioButtonFourteen.Name = "RadioButtonFourteen"
        '
        'RadioButtonFifteen
        '
        Me.RadioButtonFifteen.Location = New System.Drawing.Point(196, 64)
        Me.RadioButtonFifteen.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonFifteen.TabIndex = 5
        Me.RadioButtonFifteen.Name = "RadioButtonFifteen"
        '
        'RadioButtonSixteen
        '
        Me.RadioButtonSixteen.Location = New System.Drawing.Point(8, 92)
        Me.RadioButtonSixteen.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonSixteen.TabIndex = 6
        Me.RadioButtonSixteen.Name = "RadioButtonSixteen"
        '
        'RadioButtonSeventeen
        '
        Me.RadioButtonSeventeen.Location = New System.Drawing.Point(196, 92)
        Me.RadioButtonSeventeen.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonSeventeen.TabIndex = 7
        Me.RadioButtonSeventeen.Name = "RadioButtonSeventeen"
        '
        'RadioButtonEighteen
        '
        Me.RadioButtonEighteen.Location = New System.Drawing.Point(8, 120)
        Me.RadioButtonEighteen.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonEighteen.TabIndex = 8
        Me.RadioButtonEighteen.Name = "RadioButtonEighteen"
        '
        'RadioButtonNineteen
        '
        Me.RadioButtonNineteen.Location = New System.Drawing.Point(196, 120)
        Me.RadioButtonNineteen.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNineteen.TabIndex = 9
        Me.RadioButtonNineteen.Name = "RadioButtonNineteen"
        '
        'RadioButtonTwenty
        '
        Me.RadioButtonTwenty.Location = New System.Drawing.Point(8, 148)
        Me.RadioButtonTwenty.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonTwenty.TabIndex = 10
        Me.RadioButtonTwenty.Name = "RadioButtonTwenty"
        '
        'RadioButtonTwentyOne
        '
        Me.RadioButtonTwentyOne.Location = New System.Drawing.Point(196, 148)
        Me.RadioButtonTwentyOne.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonTwentyOne.TabIndex = 11
        Me.RadioButtonTwentyOne.Name = "RadioButtonTwentyOne"
        '
        'PanelFifth
        '
        Me.PanelFifth.Controls.Add(Me.SpinBoxThird)
        Me.PanelFifth.Controls.Add(Me.ButtonFirst)
        Me.PanelFifth.Location = New System.Drawing.Point(8, 176)
        Me.PanelFifth.Size = New System.Drawing.Size(376, 46)
        Me.PanelFifth.TabIndex = 12
        Me.PanelFifth.Name = "PanelFifth"
        '
        'SpinBoxThird
        '
        Me.SpinBoxThird.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxThird.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxThird.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxThird.TabIndex = 0
        Me.SpinBoxThird.Name = "SpinBoxThird"
        '
        'ButtonFirst
        '
        Me.ButtonFirst.Location = New System.Drawing.Point(196, 6)
        Me.ButtonFirst.Size = New System.Drawing.Size(90, 26)
        Me.ButtonFirst.TabIndex = 1
        Me.ButtonFirst.Name = "ButtonFirst"
        '
        'PanelSixth
        '
        Me.PanelSixth.Controls.Add(Me.PanelSeventh)
        Me.PanelSixth.Location = New System.Drawing.Point(8, 228)
        Me.PanelSixth.Size = New System.Drawing.Size(376, 40)
        Me.PanelSixth.TabIndex = 13
        Me.PanelSixth.Name = "PanelSixth"
        '
        'PanelSeventh
        '
        Me.PanelSeventh.Controls.Add(Me.HeadingUnderlineThird)
        Me.PanelSeventh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSeventh.TabIndex = 0
        Me.PanelSeventh.Name = "PanelSeventh"
        '
        'HeadingUnderlineThird
        '
        Me.HeadingUnderlineThird.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderlineThird.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderlineThird.TabIndex = 0
        Me.HeadingUnderlineThird.Name = "HeadingUnderlineThird"
        '
        'PanelEighth
        '
        Me.PanelEighth.Controls.Add(Me.TextBoxFirst)
        Me.PanelEighth.Controls.Add(Me.LabelThird)
        Me.PanelEighth.Controls.Add(Me.TextBoxSecond)
        Me.PanelEighth.Controls.Add(Me.LabelFourth)
        Me.PanelEighth.Controls.Add(Me.TextBoxThird)
        Me.PanelEighth.Controls.Add(Me.LabelFifth)
        Me.PanelEighth.Controls.Add(Me.TextBoxFourth)
        Me.PanelEighth.Controls.Add(Me.SplitButton)
        Me.PanelEighth.Controls.Add(Me.ButtonSecond)
        Me.PanelEighth.Controls.Add(Me.LabelSixth)
        Me.PanelEighth.Location = New System.Drawing.Point(8, 274)
        Me.PanelEighth.Size = New System.Drawing.Size(376, 162)
        Me.PanelEighth.TabIndex = 14
        Me.PanelEighth.Name = "PanelEighth"
        '
        'TextBoxFirst
        '
        Me.TextBoxFirst.Location = New System.Drawing.Point(8, 6)
        Me.TextBoxFirst.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxFirst.TabIndex = 0
        Me.TextBoxFirst.Name = "TextBoxFirst"
        '
        'LabelThird
        '
        Me.LabelThird.Location = New System.Drawing.Point(196, 6)
        Me.LabelThird.Size = New System.Drawing.Size(180, 20)
        Me.LabelThird.TabIndex = 1
        Me.LabelThird.Name = "LabelThird"
        '
        'TextBoxSecond
        '
        Me.TextBoxSecond.Location = New System.Drawing.Point(8, 34)
        Me.TextBoxSecond.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxSecond.TabIndex = 2
        Me.TextBoxSecond.Name = "TextBoxSecond"
        '
        'LabelFourth
        '
        Me.LabelFourth.Location = New System.Drawing.Point(196, 34)
        Me.LabelFourth.Size = New System.Drawing.Size(180, 20)
        Me.LabelFourth.TabIndex = 3
        Me.LabelFourth.Name = "LabelFourth"
        '
        'TextBoxThird
        '
        Me.TextBoxThird.Location = New System.Drawing.Point(8, 62)
        Me.TextBoxThird.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxThird.TabIndex = 4
        Me.TextBoxThird.Name = "TextBoxThird"
        '
        'LabelFifth
        '
        Me.LabelFifth.Location = New System.Drawing.Point(196, 62)
        Me.LabelFifth.Size = New System.Drawing.Size(180, 20)
        Me.LabelFifth.TabIndex = 5
        Me.LabelFifth.Name = "LabelFifth"
        '
        'TextBoxFourth
        '
        Me.TextBoxFourth.Location = New System.Drawing.Point(8, 90)
        Me.TextBoxFourth.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxFourth.TabIndex = 6
        Me.TextBoxFourth.Name = "TextBoxFourth"
        '
        'SplitButton
        '
        Me.SplitButton.Location = New System.Drawing.Point(196, 90)
        Me.SplitButton.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton.TabIndex = 7
        Me.SplitButton.Name = "SplitButton"
        '
        'ButtonSecond
        '
        Me.ButtonSecond.Location = New System.Drawing.Point(8, 122)
        Me.ButtonSecond.Size = New System.Drawing.Size(90, 26)
        Me.ButtonSecond.TabIndex = 8
        Me.ButtonSecond.Name = "ButtonSecond"
        '
        'LabelSixth
        '
        Me.LabelSixth.Location = New System.Drawing.Point(196, 122)
        Me.LabelSixth.Size = New System.Drawing.Size(180, 20)
        Me.LabelSixth.TabIndex = 9
        Me.LabelSixth.Name = "LabelSixth"
        '
        'LabelSeventh
        '
        Me.LabelSeventh.Location = New System.Drawing.Point(8, 442)
        Me.LabelSeventh.Size = New System.Drawing.Size(180, 20)
        Me.LabelSeventh.TabIndex = 15
        Me.LabelSeventh.Name = "LabelSeventh"
        '
        'LabelEighth
        '
        Me.LabelEighth.Location = New System.Drawing.Point(196, 442)
        Me.LabelEighth.Size = New System.Drawing.Size(180, 20)
        Me.LabelEighth.TabIndex = 16
        Me.LabelEighth.Name = "LabelEighth"
        '
        'LabelNinth
        '
        Me.LabelNinth.Location = New System.Drawing.Point(8, 468)
        Me.LabelNinth.Size = New System.Drawing.Size(180, 20)
        Me.LabelNinth.TabIndex = 17
        Me.LabelNinth.Name = "LabelNinth"
        '
        'LabelTenth
        '
        Me.LabelTenth.Location = New System.Drawing.Point(196, 468)
        Me.LabelTenth.Size = New System.Drawing.Size(180, 20)
        Me.LabelTenth.TabIndex = 18
        Me.LabelTenth.Name = "LabelTenth"
        '
        'LabelEleventh
        '
        Me.LabelEleventh.Location = New System.Drawing.Point(8, 494)
        Me.LabelEleventh.Size = New System.Drawing.Size(180, 20)
        Me.LabelEleventh.TabIndex = 19
        Me.LabelEleventh.Name = "LabelEleventh"
        '
        'LabelTwelfth
        '
        Me.LabelTwelfth.Location = New System.Drawing.Point(196, 494)
        Me.LabelTwelfth.Size = New System.Drawing.Size(180, 20)
        Me.LabelTwelfth.TabIndex = 20
        Me.LabelTwelfth.Name = "LabelTwelfth"
        '
        'PanelNinth
        '
        Me.PanelNinth.Controls.Add(Me.ButtonThird)
        Me.PanelNinth.Location = New System.Drawing.Point(8, 520)
        Me.PanelNinth.Size = New System.Drawing.Size(376, 46)
        Me.PanelNinth.TabIndex = 21
        Me.PanelNinth.Name = "PanelNinth"
        '
        'ButtonThird
        '
        Me.ButtonThird.Location = New System.Drawing.Point(8, 6)
        Me.ButtonThird.Size = New System.Drawing.Size(90, 26)
        Me.ButtonThird.TabIndex = 0
        Me.ButtonThird.Name = "ButtonThird"
        '
        'PanelTenth
        '
        Me.PanelTenth.Location = New System.Drawing.Point(8, 572)
        Me.PanelTenth.Size = New System.Drawing.Size(376, 40)
        Me.PanelTenth.TabIndex = 22
        Me.PanelTenth.Name = "PanelTenth"
        '
        'LabelThirteenth
        '
        Me.LabelThirteenth.Location = New System.Drawing.Point(8, 8)
        Me.LabelThirteenth.Size = New System.Drawing.Size(180, 20)
        Me.LabelThirteenth.TabIndex = 0
        Me.LabelThirteenth.Name = "LabelThirteenth"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(196, 8)
        Me.Label13.Size = New System.Drawing.Size(180, 20)
        Me.Label13.TabIndex = 1
        Me.Label13.Name = "Label13"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 34)
        Me.TextBox2.Size = New System.Drawing.Size(180, 22)
        Me.TextBox2.TabIndex = 2
        Me.TextBox2.Name = "TextBox2"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(196, 34)
        Me.Label33.Size = New System.Drawing.Size(180, 20)
        Me.Label33.TabIndex = 3
        Me.Label33.Name = "Label33"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(8, 62)
        Me.TextBox4.Size = New System.Drawing.Size(180, 22)
        Me.TextBox4.TabIndex = 4
        Me.TextBox4.Name = "TextBox4"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(196, 62)
        Me.Label52.Size = New System.Drawing.Size(180, 20)
        Me.Label52.TabIndex = 5
        Me.Label52.Name = "Label52"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(8, 90)
        Me.Label62.Size = New System.Drawing.Size(180, 20)
        Me.Label62.TabIndex = 6
        Me.Label62.Name = "Label62"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(196, 90)
        Me.Label72.Size = New System.Drawing.Size(180, 20)
        Me.Label72.TabIndex = 7
        Me.Label72.Name = "Label72"
        '
        'SplitButton82
        '
        Me.SplitButton82.Location = New System.Drawing.Point(8, 116)
        Me.SplitButton82.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton82.TabIndex = 8
        Me.SplitButton82.Name = "SplitButton82"
        '
        'Heading9
        '
        Me.Heading9.Location = New System.Drawing.Point(8, 148)
        Me.Heading9.Size = New System.Drawing.Size(364, 8)
        Me.Heading9.TabIndex = 9
        Me.Heading9.Name = "Heading9"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 162)
        Me.Label10.Size = New System.Drawing.Size(180, 20)
        Me.Label10.TabIndex = 10
        Me.Label10.Name = "Label10"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(196, 162)
        Me.TextBox11.Size = New System.Drawing.Size(180, 22)
        Me.TextBox11.TabIndex = 11
        Me.TextBox11.Name = "TextBox11"
        '
        'Button123
        '
        Me.Button123.Location = New System.Drawing.Point(8, 190)
        Me.Button123.Size = New System.Drawing.Size(90, 26)
        Me.Button123.TabIndex = 12
        Me.Button123.Name = "Button123"
        '
        'Button133
        '
        Me.Button133.Location = New System.Drawing.Point(196, 190)
        Me.Button133.Size = New System.Drawing.Size(90, 26)
        Me.Button133.TabIndex = 13
        Me.Button133.Name = "Button133"
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.HeadingLineOne)
        Me.TabPage14.Controls.Add(Me.HeadingLineTwo)
        Me.TabPage14.Controls.Add(Me.HeadingLineThree)
        Me.TabPage14.Controls.Add(Me.HeadingLineFour)
        Me.TabPage14.Controls.Add(Me.HeadingLineFive)
        Me.TabPage14.Controls.Add(Me.ApplyButton)
        Me.TabPage14.Controls.Add(Me.ResetButton2)
        Me.TabPage14.Controls.Add(Me.BrowseButton)
        Me.TabPage14.Controls.Add(Me.CancelButton)
        Me.TabPage14.Controls.Add(Me.ButtonsPanel2)
        Me.TabPage14.Controls.Add(Me.AxisPanel)
        Me.TabPage14.Controls.Add(Me.SeriesPanel)
        Me.TabPage14.Controls.Add(Me.SmoothCheckBox)
        Me.TabPage14.Controls.Add(Me.LabelsCheckBox)
        Me.TabPage14.Controls.Add(Me.LineSplitButton)
        Me.TabPage14.Controls.Add(Me.MarkersCheckBox)
        Me.TabPage14.AutoScroll = True
        Me.TabPage14.BackColor = System.Drawing.Color.White
        Me.TabPage14.UseVisualStyleBackColor = False
        Me.TabPage14.Name = "TabPage14"
        '
        'Panel152
        '
        Me.Panel152.Controls.Add(Me.Heading16)
        Me.Panel152.Controls.Add(Me.Button173)
        Me.Panel152.Controls.Add(Me.CheckBox182)
        Me.Panel152.Controls.Add(Me.CheckBox192)
        Me.Panel152.Controls.Add(Me.CheckBox202)
        Me.Panel152.Location = New System.Drawing.Point(8, 222)
        Me.Panel152.Size = New System.Drawing.Size(376, 88)
        Me.Panel152.TabIndex = 14
        Me.Panel152.Name = "Panel152"
        '
        'Heading16
        '
        Me.Heading16.Location = New System.Drawing.Point(8, 6)
        Me.Heading16.Size = New System.Drawing.Size(364, 8)
        Me.Heading16.TabIndex = 0
        Me.Heading16.Name = "Heading16"
        '
        'Button173
        '
        Me.Button173.Location = New System.Drawing.Point(8, 20)
        Me.Button173.Size = New System.Drawing.Size(90, 26)
        Me.Button173.TabIndex = 1
        Me.Button173.Name = "Button173"
        '
        'CheckBox182
        '
        Me.CheckBox182.Location = New System.Drawing.Point(196, 20)
        Me.CheckBox182.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox182.TabIndex = 2
        Me.CheckBox182.Name = "CheckBox182"
        '
        'CheckBox192
        '
        Me.CheckBox192.Location = New System.Drawing.Point(8, 52)
        Me.CheckBox192.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox192.TabIndex = 3
        Me.CheckBox192.Name = "CheckBox192"
        '
        'CheckBox202
        '
        Me.CheckBox202.Location = New System.Drawing.Point(196, 52)
        Me.CheckBox202.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox202.TabIndex = 4
        Me.CheckBox202.Name = "CheckBox202"
        '
        'Panel212
        '
        Me.Panel212.Controls.Add(Me.Heading22)
        Me.Panel212.Controls.Add(Me.Label23)
        Me.Panel212.Controls.Add(Me.ComboBox24)
        Me.Panel212.Location = New System.Drawing.Point(8, 316)
        Me.Panel212.Size = New System.Drawing.Size(376, 56)
        Me.Panel212.TabIndex = 15
        Me.Panel212.Name = "Panel212"
        '
        'Heading22
        '
        Me.Heading22.Location = New System.Drawing.Point(8, 6)
        Me.Heading22.Size = New System.Drawing.Size(364, 8)
        Me.Heading22.TabIndex = 0
        Me.Heading22.Name = "Heading22"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 20)
        Me.Label23.Size = New System.Drawing.Size(180, 20)
        Me.Label23.TabIndex = 1
        Me.Label23.Name = "Label23"
        '
        'ComboBox24
        '
        Me.ComboBox24.Location = New System.Drawing.Point(196, 20)
        Me.ComboBox24.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox24.TabIndex = 2
        Me.ComboBox24.Name = "ComboBox24"
        '
        'Panel252
        '
        Me.Panel252.Controls.Add(Me.Panel262)
        Me.Panel252.Location = New System.Drawing.Point(8, 378)
        Me.Panel252.Size = New System.Drawing.Size(376, 56)
        Me.Panel252.TabIndex = 16
        Me.Panel252.Name = "Panel252"
        '
        'Panel262
        '
        Me.Panel262.Controls.Add(Me.CheckBox272)
        Me.Panel262.Controls.Add(Me.CheckBox282)
        Me.Panel262.Controls.Add(Me.Heading29)
        Me.Panel262.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel262.TabIndex = 0
        Me.Panel262.Name = "Panel262"
        '
        'CheckBox272
        '
        Me.CheckBox272.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox272.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox272.TabIndex = 0
        Me.CheckBox272.Name = "CheckBox272"
        '
        'CheckBox282
        '
        Me.CheckBox282.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox282.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox282.TabIndex = 1
        Me.CheckBox282.Name = "CheckBox282"
        '
        'Heading29
        '
        Me.Heading29.Location = New System.Drawing.Point(8, 34)
        Me.Heading29.Size = New System.Drawing.Size(364, 8)
        Me.Heading29.TabIndex = 2
        Me.Heading29.Name = "Heading29"
        '
        'Panel302
        '
        Me.Panel302.Controls.Add(Me.Label31)
        Me.Panel302.Controls.Add(Me.Heading32)
        Me.Panel302.Location = New System.Drawing.Point(8, 440)
        Me.Panel302.Size = New System.Drawing.Size(376, 54)
        Me.Panel302.TabIndex = 17
        Me.Panel302.Name = "Panel302"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 6)
        Me.Label31.Size = New System.Drawing.Size(180, 20)
        Me.Label31.TabIndex = 0
        Me.Label31.Name = "Label31"
        '
        'Heading32
        '
        Me.Heading32.Location = New System.Drawing.Point(8, 32)
        Me.Heading32.Size = New System.Drawing.Size(364, 8)
        Me.Heading32.TabIndex = 1
        Me.Heading32.Name = "Heading32"
        '
        'Panel332
        '
        Me.Panel332.Controls.Add(Me.Label34)
        Me.Panel332.Controls.Add(Me.ComboBox35)
        Me.Panel332.Controls.Add(Me.Label36)
        Me.Panel332.Controls.Add(Me.ComboBox37)
        Me.Panel332.Controls.Add(Me.Button38)
        Me.Panel332.Location = New System.Drawing.Point(8, 500)
        Me.Panel332.Size = New System.Drawing.Size(376, 102)
        Me.Panel332.TabIndex = 18
        Me.Panel332.Name = "Panel332"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 6)
        Me.Label34.Size = New System.Drawing.Size(180, 20)
        Me.Label34.TabIndex = 0
        Me.Label34.Name = "Label34"
        '
        'ComboBox35
        '
        Me.ComboBox35.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox35.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox35.TabIndex = 1
        Me.ComboBox35.Name = "ComboBox35"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(8, 34)
        Me.Label36.Size = New System.Drawing.Size(180, 20)
        Me.Label36.TabIndex = 2
        Me.Label36.Name = "Label36"
        '
        'ComboBox37
        '
        Me.ComboBox37.Location = New System.Drawing.Point(196, 34)
        Me.ComboBox37.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox37.TabIndex = 3
        Me.ComboBox37.Name = "ComboBox37"
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(8, 62)
        Me.Button38.Size = New System.Drawing.Size(90, 26)
        Me.Button38.TabIndex = 4
        Me.Button38.Name = "Button38"
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(8, 8)
        Me.Button39.Size = New System.Drawing.Size(90, 26)
        Me.Button39.TabIndex = 0
        Me.Button39.Name = "Button39"
        '
        'Heading40
        '
        Me.Heading40.Location = New System.Drawing.Point(8, 40)
        Me.Heading40.Size = New System.Drawing.Size(364, 8)
        Me.Heading40.TabIndex = 1
        Me.Heading40.Name = "Heading40"
        '
        'SpinBox41
        '
        Me.SpinBox41.Location = New System.Drawing.Point(8, 54)
        Me.SpinBox41.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox41.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox41.TabIndex = 2
        Me.SpinBox41.Name = "SpinBox41"
        '
        'Button422
        '
        Me.Button422.Location = New System.Drawing.Point(196, 54)
        Me.Button422.Size = New System.Drawing.Size(90, 26)
        Me.Button422.TabIndex = 3
        Me.Button422.Name = "Button422"
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(8, 86)
        Me.Button43.Size = New System.Drawing.Size(90, 26)
        Me.Button43.TabIndex = 4
        Me.Button43.Name = "Button43"
        '
        'SpinBox44
        '
        Me.SpinBox44.Location = New System.Drawing.Point(196, 86)
        Me.SpinBox44.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox44.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox44.TabIndex = 5
        Me.SpinBox44.Name = "SpinBox44"
        '
        'CheckBox45
        '
        Me.CheckBox45.Location = New System.Drawing.Point(8, 118)
        Me.CheckBox45.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox45.TabIndex = 6
        Me.CheckBox45.Name = "CheckBox45"
        '
        'CheckBox46
        '
        Me.CheckBox46.Location = New System.Drawing.Point(196, 118)
        Me.CheckBox46.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox46.TabIndex = 7
        Me.CheckBox46.Name = "CheckBox46"
        '
        'SpinBox47
        '
        Me.SpinBox47.Location = New System.Drawing.Point(8, 146)
        Me.SpinBox47.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox47.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox47.TabIndex = 8
        Me.SpinBox47.Name = "SpinBox47"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(196, 146)
        Me.Label48.Size = New System.Drawing.Size(180, 20)
        Me.Label48.TabIndex = 9
        Me.Label48.Name = "Label48"
        '
        'SpinBox49
        '
        Me.SpinBox49.Location = New System.Drawing.Point(8, 174)
        Me.SpinBox49.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox49.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox49.TabIndex = 10
        Me.SpinBox49.Name = "SpinBox49"
        '
        'Panel50
        '
        Me.Panel50.Controls.Add(Me.ComboBox51)
        Me.Panel50.Controls.Add(Me.Label522)
        Me.Panel50.Location = New System.Drawing.Point(8, 202)
        Me.Panel50.Size = New System.Drawing.Size(376, 42)
        Me.Panel50.TabIndex = 11
        Me.Panel50.Name = "Panel50"
        '
        'ComboBox51
        '
        Me.ComboBox51.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox51.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox51.TabIndex = 0
        Me.ComboBox51.Name = "ComboBox51"
        '
        'Label522
        '
        Me.Label522.Location = New System.Drawing.Point(196, 6)
        Me.Label522.Size = New System.Drawing.Size(180, 20)
        Me.Label522.TabIndex = 1
        Me.Label522.Name = "Label522"
        '
        'TabPage53
        '
        Me.TabPage53.Controls.Add(Me.BarSplitButton)
        Me.TabPage53.Controls.Add(Me.BorderCheckBox)
        Me.TabPage53.Controls.Add(Me.PreviewPanel2)
        Me.TabPage53.Controls.Add(Me.StatusPanel2)
        Me.TabPage53.Controls.Add(Me.FooterStripPanel)
        Me.TabPage53.Controls.Add(Me.Panel052)
        Me.TabPage53.Controls.Add(Me.Panel103)
        Me.TabPage53.Controls.Add(Me.Panel162)
        Me.TabPage53.AutoScroll = True
        Me.TabPage53.BackColor = System.Drawing.Color.White
        Me.TabPage53.UseVisualStyleBackColor = False
        Me.TabPage53.Name = "TabPage53"
        '
        'Panel54
        '
        Me.Panel54.Controls.Add(Me.Panel56)
        Me.Panel54.Location = New System.Drawing.Point(8, 250)
        Me.Panel54.Size = New System.Drawing.Size(376, 40)
        Me.Panel54.TabIndex = 12
        Me.Panel54.Name = "Panel54"
        '
        'TabPage55
        '
        Me.TabPage55.Controls.Add(Me.CheckBox274)
        Me.TabPage55.Controls.Add(Me.SplitButton28)
        Me.TabPage55.Controls.Add(Me.HeadingUnderline29)
        Me.TabPage55.Controls.Add(Me.CheckBox303)
        Me.TabPage55.Controls.Add(Me.SplitButton31)
        Me.TabPage55.Controls.Add(Me.CheckBox323)
        Me.TabPage55.Controls.Add(Me.Panel333)
        Me.TabPage55.Controls.Add(Me.CheckBox442)
        Me.TabPage55.Controls.Add(Me.SplitButton45)
        Me.TabPage55.Controls.Add(Me.HeadingUnderline46)
        Me.TabPage55.Controls.Add(Me.CheckBox47)
        Me.TabPage55.Controls.Add(Me.SplitButton48)
        Me.TabPage55.Controls.Add(Me.CheckBox49)
        Me.TabPage55.Controls.Add(Me.Panel502)
        Me.TabPage55.Controls.Add(Me.SplitButton61)
        Me.TabPage55.Controls.Add(Me.CheckBox622)
        Me.TabPage55.Controls.Add(Me.HeadingUnderline63)
        Me.TabPage55.Controls.Add(Me.CheckBox64)
        Me.TabPage55.AutoScroll = True
        Me.TabPage55.BackColor = System.Drawing.Color.White
        Me.TabPage55.UseVisualStyleBackColor = False
        Me.TabPage55.Name = "TabPage55"
        '
        'Panel56
        '
        Me.Panel56.Controls.Add(Me.Panel57)
        Me.Panel56.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel56.TabIndex = 0
        Me.Panel56.Name = "Panel56"
        '
        'Panel57
        '
        Me.Panel57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel57.TabIndex = 0
        Me.Panel57.Name = "Panel57"
        '
        'Panel58
        '
        Me.Panel58.Controls.Add(Me.Panel59)
        Me.Panel58.Location = New System.Drawing.Point(8, 296)
        Me.Panel58.Size = New System.Drawing.Size(376, 40)
        Me.Panel58.TabIndex = 13
        Me.Panel58.Name = "Panel58"
        '
        'Panel59
        '
        Me.Panel59.Controls.Add(Me.Panel60)
        Me.Panel59.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel59.TabIndex = 0
        Me.Panel59.Name = "Panel59"
        '
        'Panel60
        '
        Me.Panel60.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel60.TabIndex = 0
        Me.Panel60.Name = "Panel60"
        '
        'Panel61
        '
        Me.Panel61.Controls.Add(Me.Panel622)
        Me.Panel61.Location = New System.Drawing.Point(8, 342)
        Me.Panel61.Size = New System.Drawing.Size(376, 40)
        Me.Panel61.TabIndex = 14
        Me.Panel61.Name = "Panel61"
        '
        'Panel622
        '
        Me.Panel622.Controls.Add(Me.Panel63)
        Me.Panel622.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel622.TabIndex = 0
        Me.Panel622.Name = "Panel622"
        '
        'Panel63
        '
        Me.Panel63.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel63.TabIndex = 0
        Me.Panel63.Name = "Panel63"
        '
        'Panel64
        '
        Me.Panel64.Controls.Add(Me.Panel65)
        Me.Panel64.Location = New System.Drawing.Point(8, 388)
        Me.Panel64.Size = New System.Drawing.Size(376, 88)
        Me.Panel64.TabIndex = 15
        Me.Panel64.Name = "Panel64"
        '
        'Panel65
        '
        Me.Panel65.Controls.Add(Me.Panel66)
        Me.Panel65.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel65.TabIndex = 0
        Me.Panel65.Name = "Panel65"
        '
        'Panel66
        '
        Me.Panel66.Controls.Add(Me.Label67)
        Me.Panel66.Controls.Add(Me.ComboBox68)
        Me.Panel66.Controls.Add(Me.Button69)
        Me.Panel66.Controls.Add(Me.Button70)
        Me.Panel66.Controls.Add(Me.Heading71)
        Me.Panel66.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel66.TabIndex = 0
        Me.Panel66.Name = "Panel66"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(8, 6)
        Me.Label67.Size = New System.Drawing.Size(180, 20)
        Me.Label67.TabIndex = 0
        Me.Label67.Name = "Label67"
        '
        'ComboBox68
        '
        Me.ComboBox68.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox68.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox68.TabIndex = 1
        Me.ComboBox68.Name = "ComboBox68"
        '
        'Button69
        '
        Me.Button69.Location = New System.Drawing.Point(8, 34)
        Me.Button69.Size = New System.Drawing.Size(90, 26)
        Me.Button69.TabIndex = 2
        Me.Button69.Name = "Button69"
        '
        'Button70
        '
        Me.Button70.Location = New System.Drawing.Point(196, 34)
        Me.Button70.Size = New System.Drawing.Size(90, 26)
        Me.Button70.TabIndex = 3
        Me.Button70.Name = "Button70"
        '
        'Heading71
        '
        Me.Heading71.Location = New System.Drawing.Point(8, 66)
        Me.Heading71.Size = New System.Drawing.Size(364, 8)
        Me.Heading71.TabIndex = 4
        Me.Heading71.Name = "Heading71"
        '
        'Panel722
        '
        Me.Panel722.Controls.Add(Me.Label73)
        Me.Panel722.Controls.Add(Me.ComboBox74)
        Me.Panel722.Controls.Add(Me.Button75)
        Me.Panel722.Controls.Add(Me.Button76)
        Me.Panel722.Controls.Add(Me.Heading77)
        Me.Panel722.Location = New System.Drawing.Point(8, 482)
        Me.Panel722.Size = New System.Drawing.Size(376, 88)
        Me.Panel722.TabIndex = 16
        Me.Panel722.Name = "Panel722"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(8, 6)
        Me.Label73.Size = New System.Drawing.Size(180, 20)
        Me.Label73.TabIndex = 0
        Me.Label73.Name = "Label73"
        '
        'ComboBox74
        '
        Me.ComboBox74.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox74.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox74.TabIndex = 1
        Me.ComboBox74.Name = "ComboBox74"
        '
        'Button75
        '
        Me.Button75.Location = New System.Drawing.Point(8, 34)
        Me.Button75.Size = New System.Drawing.Size(90, 26)
        Me.Button75.TabIndex = 2
        Me.Button75.Name = "Button75"
        '
        'Button76
        '
        Me.Button76.Location = New System.Drawing.Point(196, 34)
        Me.Button76.Size = New System.Drawing.Size(90, 26)
        Me.Button76.TabIndex = 3
        Me.Button76.Name = "Button76"
        '
        'Heading77
        '
        Me.Heading77.Location = New System.Drawing.Point(8, 66)
        Me.Heading77.Size = New System.Drawing.Size(364, 8)
        Me.Heading77.TabIndex = 4
        Me.Heading77.Name = "Heading77"
        '
        'Panel78
        '
        Me.Panel78.Location = New System.Drawing.Point(8, 576)
        Me.Panel78.Size = New System.Drawing.Size(376, 40)
        Me.Panel78.TabIndex = 17
        Me.Panel78.Name = "Panel78"
        '
        'Panel79
        '
        Me.Panel79.Controls.Add(Me.Panel80)
        Me.Panel79.Location = New System.Drawing.Point(8, 8)
        Me.Panel79.Size = New System.Drawing.Size(376, 42)
        Me.Panel79.TabIndex = 0
        Me.Panel79.Name = "Panel79"
        '
        'Panel80
        '
        Me.Panel80.Controls.Add(Me.SpinBox81)
        Me.Panel80.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel80.TabIndex = 0
        Me.Panel80.Name = "Panel80"
        '
        'SpinBox81
        '
        Me.SpinBox81.Location = New System.Drawing.Point(8, 6)
        Me.SpinBox81.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox81.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox81.TabIndex = 0
        Me.SpinBox81.Name = "SpinBox81"
        '
        'Panel822
        '
        Me.Panel822.Controls.Add(Me.Panel01)
        Me.Panel822.Location = New System.Drawing.Point(8, 56)
        Me.Panel822.Size = New System.Drawing.Size(376, 40)
        Me.Panel822.TabIndex = 1
        Me.Panel822.Name = "Panel822"
        '
        'Panel01
        '
        Me.Panel01.Controls.Add(Me.Panel02)
        Me.Panel01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel01.TabIndex = 0
        Me.Panel01.Name = "Panel01"
        '
        'Panel02
        '
        Me.Panel02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel02.TabIndex = 0
        Me.Panel02.Name = "Panel02"
        '
        'Panel03
        '
        Me.Panel03.Controls.Add(Me.Button04)
        Me.Panel03.Location = New System.Drawing.Point(8, 102)
        Me.Panel03.Size = New System.Drawing.Size(376, 46)
        Me.Panel03.TabIndex = 2
        Me.Panel03.Name = "Panel03"
        '
        'Button04
        '
        Me.Button04.Location = New System.Drawing.Point(8, 6)
        Me.Button04.Size = New System.Drawing.Size(90, 26)
        Me.Button04.TabIndex = 0
        Me.Button04.Name = "Button04"
        '
        'Panel05
        '
        Me.Panel05.Controls.Add(Me.Button06)
        Me.Panel05.Controls.Add(Me.CheckBox07)
        Me.Panel05.Controls.Add(Me.CheckBox08)
        Me.Panel05.Location = New System.Drawing.Point(8, 154)
        Me.Panel05.Size = New System.Drawing.Size(376, 74)
        Me.Panel05.TabIndex = 3
        Me.Panel05.Name = "Panel05"
        '
        'Button06
        '
        Me.Button06.Location = New System.Drawing.Point(8, 6)
        Me.Button06.Size = New System.Drawing.Size(90, 26)
        Me.Button06.TabIndex = 0
        Me.Button06.Name = "Button06"
        '
        'CheckBox07
        '
        Me.CheckBox07.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox07.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox07.TabIndex = 1
        Me.CheckBox07.Name = "CheckBox07"
        '
        'CheckBox08
        '
        Me.CheckBox08.Location = New System.Drawing.Point(8, 38)
        Me.CheckBox08.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox08.TabIndex = 2
        Me.CheckBox08.Name = "CheckBox08"
        '
        'Panel09
        '
        Me.Panel09.Controls.Add(Me.Heading10)
        Me.Panel09.Controls.Add(Me.Button113)
        Me.Panel09.Controls.Add(Me.Button124)
        Me.Panel09.Controls.Add(Me.ListBox13)
        Me.Panel09.Controls.Add(Me.Label143)
        Me.Panel09.Controls.Add(Me.Label152)
        Me.Panel09.Controls.Add(Me.Button163)
        Me.Panel09.Controls.Add(Me.Button174)
        Me.Panel09.Controls.Add(Me.ListBox18)
        Me.Panel09.Location = New System.Drawing.Point(8, 234)
        Me.Panel09.Size = New System.Drawing.Size(376, 290)
        Me.Panel09.TabIndex = 4
        Me.Panel09.Name = "Panel09"
        '
        'Heading10
        '
        Me.Heading10.Location = New System.Drawing.Point(8, 6)
        Me.Heading10.Size = New System.Drawing.Size(364, 8)
        Me.Heading10.TabIndex = 0
        Me.Heading10.Name = "Heading10"
        '
        'Button113
        '
        Me.Button113.Location = New System.Drawing.Point(8, 20)
        Me.Button113.Size = New System.Drawing.Size(90, 26)
        Me.Button113.TabIndex = 1
        Me.Button113.Name = "Button113"
        '
        'Button124
        '
        Me.Button124.Location = New System.Drawing.Point(196, 20)
        Me.Button124.Size = New System.Drawing.Size(90, 26)
        Me.Button124.TabIndex = 2
        Me.Button124.Name = "Button124"
        '
        'ListBox13
        '
        Me.ListBox13.Location = New System.Drawing.Point(8, 52)
        Me.ListBox13.Size = New System.Drawing.Size(364, 80)
        Me.ListBox13.TabIndex = 3
        Me.ListBox13.Name = "ListBox13"
        '
        'Label143
        '
        Me.Label143.Location = New System.Drawing.Point(8, 138)
        Me.Label143.Size = New System.Drawing.Size(180, 20)
        Me.Label143.TabIndex = 4
        Me.Label143.Name = "Label143"
        '
        'Label152
        '
        Me.Label152.Location = New System.Drawing.Point(196, 138)
        Me.Label152.Size = New System.Drawing.Size(180, 20)
        Me.Label152.TabIndex = 5
        Me.Label152.Name = "Label152"
        '
        'Button163
        '
        Me.Button163.Location = New System.Drawing.Point(8, 164)
        Me.Button163.Size = New System.Drawing.Size(90, 26)
        Me.Button163.TabIndex = 6
        Me.Button163.Name = "Button163"
        '
        'Button174
        '
        Me.Button174.Location = New System.Drawing.Point(196, 164)
        Me.Button174.Size = New System.Drawing.Size(90, 26)
        Me.Button174.TabIndex = 7
        Me.Button174.Name = "Button174"
        '
        'ListBox18
        '
        Me.ListBox18.Location = New System.Drawing.Point(8, 196)
        Me.ListBox18.Size = New System.Drawing.Size(364, 80)
        Me.ListBox18.TabIndex = 8
        Me.ListBox18.Name = "ListBox18"
        '
        'UpdateTimer
        '
        '
        'Panel202
        '
        Me.Panel202.Controls.Add(Me.Heading21)
        Me.Panel202.Location = New System.Drawing.Point(8, 530)
        Me.Panel202.Size = New System.Drawing.Size(376, 40)
        Me.Panel202.TabIndex = 5
        Me.Panel202.Name = "Panel202"
        '
        'Heading21
        '
        Me.Heading21.Location = New System.Drawing.Point(8, 6)
        Me.Heading21.Size = New System.Drawing.Size(364, 8)
        Me.Heading21.TabIndex = 0
        Me.Heading21.Name = "Heading21"
        '
        'Panel223
        '
        Me.Panel223.Controls.Add(Me.Panel254)
        Me.Panel223.Location = New System.Drawing.Point(8, 576)
        Me.Panel223.Size = New System.Drawing.Size(376, 170)
        Me.Panel223.TabIndex = 6
        Me.Panel223.Name = "Panel223"
        '
        'Tabs23
        '
        Me.Tabs23.Controls.Add(Me.Tab24)
        Me.Tabs23.Controls.Add(Me.Tab27)
        Me.Tabs23.Controls.Add(Me.Tab33)
        Me.Tabs23.Location = New System.Drawing.Point(8, 622)
        Me.Tabs23.Size = New System.Drawing.Size(364, 220)
        Me.Tabs23.TabIndex = 25
        Me.Tabs23.Name = "Tabs23"
        '
        'Tab24
        '
        Me.Tab24.Controls.Add(Me.CheckBox65)
        Me.Tab24.Controls.Add(Me.SplitButton66)
        Me.Tab24.Controls.Add(Me.Panel672)
        Me.Tab24.Controls.Add(Me.HeadingUnderline78)
        Me.Tab24.Controls.Add(Me.CheckBox79)
        Me.Tab24.Controls.Add(Me.CheckBox80)
        Me.Tab24.Controls.Add(Me.SplitButton81)
        Me.Tab24.Controls.Add(Me.CheckBox822)
        Me.Tab24.Controls.Add(Me.SplitButton14)
        Me.Tab24.Controls.Add(Me.Label25)
        Me.Tab24.Controls.Add(Me.Label38)
        Me.Tab24.Controls.Add(Me.ComboBox44)
        Me.Tab24.Controls.Add(Me.Button54)
        Me.Tab24.Controls.Add(Me.Label64)
        Me.Tab24.Controls.Add(Me.ComboBox72)
        Me.Tab24.Controls.Add(Me.Button83)
        Me.Tab24.Controls.Add(Me.Label93)
        Me.Tab24.Controls.Add(Me.ComboBox10)
        Me.Tab24.Controls.Add(Me.Button114)
        Me.Tab24.Controls.Add(Me.Label125)
        Me.Tab24.Controls.Add(Me.ComboBox132)
        Me.Tab24.Controls.Add(Me.Button143)
        Me.Tab24.Controls.Add(Me.Label153)
        Me.Tab24.Controls.Add(Me.ComboBox16)
        Me.Tab24.Controls.Add(Me.Button175)
        Me.Tab24.Controls.Add(Me.Label182)
        Me.Tab24.Controls.Add(Me.ComboBox19)
        Me.Tab24.Controls.Add(Me.Label20)
        Me.Tab24.AutoScroll = True
        Me.Tab24.BackColor = System.Drawing.Color.White
        Me.Tab24.UseVisualStyleBackColor = False
        Me.Tab24.Name = "Tab24"
        '
        'Panel254
        '
        Me.Panel254.Controls.Add(Me.Heading26)
        Me.Panel254.Controls.Add(Me.Label28)
        Me.Panel254.Controls.Add(Me.Label29)
        Me.Panel254.Controls.Add(Me.Label30)
        Me.Panel254.Controls.Add(Me.Label312)
        Me.Panel254.Controls.Add(Me.Label322)
        Me.Panel254.Controls.Add(Me.Label342)
        Me.Panel254.Controls.Add(Me.Button35)
        Me.Panel254.Controls.Add(Me.Button36)
        Me.Panel254.Controls.Add(Me.Button37)
        Me.Panel254.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel254.TabIndex = 0
        Me.Panel254.Name = "Panel254"
        '
        'Heading26
        '
        Me.Heading26.Location = New System.Drawing.Point(8, 6)
        Me.Heading26.Size = New System.Drawing.Size(364, 8)
        Me.Heading26.TabIndex = 0
        Me.Heading26.Name = "Heading26"
        '
        'Tab27
        '
        Me.Tab27.Controls.Add(Me.ComboBox212)
        Me.Tab27.Controls.Add(Me.Label222)
        Me.Tab27.Controls.Add(Me.ComboBox233)
        Me.Tab27.Controls.Add(Me.Label242)
        Me.Tab27.Controls.Add(Me.ComboBox252)
        Me.Tab27.Controls.Add(Me.Label26)
        Me.Tab27.Controls.Add(Me.ComboBox27)
        Me.Tab27.Controls.Add(Me.Button28)
        Me.Tab27.Controls.Add(Me.Button29)
        Me.Tab27.Controls.Add(Me.Button30)
        Me.Tab27.Controls.Add(Me.Button31)
        Me.Tab27.Controls.Add(Me.Button322)
        Me.Tab27.Controls.Add(Me.Button332)
        Me.Tab27.Controls.Add(Me.CheckedListBox34)
        Me.Tab27.Controls.Add(Me.Button353)
        Me.Tab27.Controls.Add(Me.Panel36)
        Me.Tab27.Controls.Add(Me.Panel422)
        Me.Tab27.Controls.Add(Me.Panel47)
        Me.Tab27.Controls.Add(Me.Label58)
        Me.Tab27.AutoScroll = True
        Me.Tab27.BackColor = System.Drawing.Color.White
        Me.Tab27.UseVisualStyleBackColor = False
        Me.Tab27.Name = "Tab27"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 20)
        Me.Label28.Size = New System.Drawing.Size(180, 20)
        Me.Label28.TabIndex = 1
        Me.Label28.Name = "Label28"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(196, 20)
        Me.Label29.Size = New System.Drawing.Size(180, 20)
        Me.Label29.TabIndex = 2
        Me.Label29.Name = "Label29"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 46)
        Me.Label30.Size = New System.Drawing.Size(180, 20)
        Me.Label30.TabIndex = 3
        Me.Label30.Name = "Label30"
        '
        'Label312
        '
        Me.Label312.Location = New System.Drawing.Point(196, 46)
        Me.Label312.Size = New System.Drawing.Size(180, 20)
        Me.Label312.TabIndex = 4
        Me.Label312.Name = "Label312"
        '
        'Label322
        '
        Me.Label322.Location = New System.Drawing.Point(8, 72)
        Me.Label322.Size = New System.Drawing.Size(180, 20)
        Me.Label322.TabIndex = 5
        Me.Label322.Name = "Label322"
        '
        'Tab33
        '
        Me.Tab33.Controls.Add(Me.SpinBox59)
        Me.Tab33.Controls.Add(Me.Button602)
        Me.Tab33.Controls.Add(Me.TextBox61)
        Me.Tab33.Controls.Add(Me.Label623)
        Me.Tab33.Controls.Add(Me.Label632)
        Me.Tab33.Controls.Add(Me.Label642)
        Me.Tab33.Controls.Add(Me.Label652)
        Me.Tab33.Controls.Add(Me.Label662)
        Me.Tab33.Controls.Add(Me.Label673)
        Me.Tab33.Controls.Add(Me.Label683)
        Me.Tab33.Controls.Add(Me.Panel692)
        Me.Tab33.Controls.Add(Me.Panel793)
        Me.Tab33.AutoScroll = True
        Me.Tab33.BackColor = System.Drawing.Color.White
        Me.Tab33.UseVisualStyleBackColor = False
        Me.Tab33.Name = "Tab33"
        '
        'Label342
        '
        Me.Label342.Location = New System.Drawing.Point(196, 72)
        Me.Label342.Size = New System.Drawing.Size(180, 20)
        Me.Label342.TabIndex = 6
        Me.Label342.Name = "Label342"
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(8, 98)
        Me.Button35.Size = New System.Drawing.Size(90, 26)
        Me.Button35.TabIndex = 7
        Me.Button35.Name = "Button35"
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(196, 98)
        Me.Button36.Size = New System.Drawing.Size(90, 26)
        Me.Button36.TabIndex = 8
        Me.Button36.Name = "Button36"
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(8, 130)
        Me.Button37.Size = New System.Drawing.Size(90, 26)
        Me.Button37.TabIndex = 9
        Me.Button37.Name = "Button37"
        '
        'Button382
        '
        Me.Button382.Location = New System.Drawing.Point(8, 752)
        Me.Button382.Size = New System.Drawing.Size(90, 26)
        Me.Button382.TabIndex = 7
        Me.Button382.Name = "Button382"
        '
        'Panel39
        '
        Me.Panel39.Location = New System.Drawing.Point(8, 784)
        Me.Panel39.Size = New System.Drawing.Size(376, 40)
        Me.Panel39.TabIndex = 8
        Me.Panel39.Name = "Panel39"
        '
        'Heading402
        '
        Me.Heading402.Location = New System.Drawing.Point(8, 8)
        Me.Heading402.Size = New System.Drawing.Size(364, 8)
        Me.Heading402.TabIndex = 0
        Me.Heading402.Name = "Heading402"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(8, 22)
        Me.Label41.Size = New System.Drawing.Size(180, 20)
        Me.Label41.TabIndex = 1
        Me.Label41.Name = "Label41"
        '
        'Label422
        '
        Me.Label422.Location = New System.Drawing.Point(196, 22)
        Me.Label422.Size = New System.Drawing.Size(180, 20)
        Me.Label422.TabIndex = 2
        Me.Label422.Name = "Label422"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(8, 48)
        Me.Label43.Size = New System.Drawing.Size(180, 20)
        Me.Label43.TabIndex = 3
        Me.Label43.Name = "Label43"
        '
        'Panel442
        '
        Me.Panel442.Controls.Add(Me.Heading45)
        Me.Panel442.Controls.Add(Me.Label46)
        Me.Panel442.Controls.Add(Me.Button47)
        Me.Panel442.Controls.Add(Me.ComboBox48)
        Me.Panel442.Location = New System.Drawing.Point(8, 74)
        Me.Panel442.Size = New System.Drawing.Size(376, 88)
        Me.Panel442.TabIndex = 4
        Me.Panel442.Name = "Panel442"
        '
        'Heading45
        '
        Me.Heading45.Location = New System.Drawing.Point(8, 6)
        Me.Heading45.Size = New System.Drawing.Size(364, 8)
        Me.Heading45.TabIndex = 0
        Me.Heading45.Name = "Heading45"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(8, 20)
        Me.Label46.Size = New System.Drawing.Size(180, 20)
        Me.Label46.TabIndex = 1
        Me.Label46.Name = "Label46"
        '
        'Button47
        '
        Me.Button47.Location = New System.Drawing.Point(196, 20)
        Me.Button47.Size = New System.Drawing.Size(90, 26)
        Me.Button47.TabIndex = 2
        Me.Button47.Name = "Button47"
        '
        'ComboBox48
        '
        Me.ComboBox48.Location = New System.Drawing.Point(8, 52)
        Me.ComboBox48.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox48.TabIndex = 3
        Me.ComboBox48.Name = "ComboBox48"
        '
        'Panel492
        '
        Me.Panel492.Controls.Add(Me.Label50)
        Me.Panel492.Controls.Add(Me.ComboBox512)
        Me.Panel492.Controls.Add(Me.ComboBox522)
        Me.Panel492.Controls.Add(Me.Label532)
        Me.Panel492.Controls.Add(Me.Label54)
        Me.Panel492.Location = New System.Drawing.Point(8, 168)
        Me.Panel492.Size = New System.Drawing.Size(376, 96)
        Me.Panel492.TabIndex = 5
        Me.Panel492.Name = "Panel492"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(8, 6)
        Me.Label50.Size = New System.Drawing.Size(180, 20)
        Me.Label50.TabIndex = 0
        Me.Label50.Name = "Label50"
        '
        'ComboBox512
        '
        Me.ComboBox512.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox512.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox512.TabIndex = 1
        Me.ComboBox512.Name = "ComboBox512"
        '
        'ComboBox522
        '
        Me.ComboBox522.Location = New System.Drawing.Point(8, 34)
        Me.ComboBox522.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox522.TabIndex = 2
        Me.ComboBox522.Name = "ComboBox522"
        '
        'Label532
        '
        Me.Label532.Location = New System.Drawing.Point(196, 34)
        Me.Label532.Size = New System.Drawing.Size(180, 20)
        Me.Label532.TabIndex = 3
        Me.Label532.Name = "Label532"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(8, 62)
        Me.Label54.Size = New System.Drawing.Size(180, 20)
        Me.Label54.TabIndex = 4
        Me.Label54.Name = "Label54"
        '
        'Panel55
        '
        Me.Panel55.Controls.Add(Me.Heading56)
        Me.Panel55.Location = New System.Drawing.Point(8, 270)
        Me.Panel55.Size = New System.Drawing.Size(376, 40)
        Me.Panel55.TabIndex = 6
        Me.Panel55.Name = "Panel55"
        '
        'Heading56
        '
        Me.Heading56.Location = New System.Drawing.Point(8, 6)
        Me.Heading56.Size = New System.Drawing.Size(364, 8)
        Me.Heading56.TabIndex = 0
        Me.Heading56.Name = "Heading56"
        '
        'Panel572
        '
        Me.Panel572.Controls.Add(Me.Heading58)
        Me.Panel572.Controls.Add(Me.Label59)
        Me.Panel572.Controls.Add(Me.ComboBox60)
        Me.Panel572.Location = New System.Drawing.Point(8, 316)
        Me.Panel572.Size = New System.Drawing.Size(376, 56)
        Me.Panel572.TabIndex = 7
        Me.Panel572.Name = "Panel572"
        '
        'Heading58
        '
        Me.Heading58.Location = New System.Drawing.Point(8, 6)
        Me.Heading58.Size = New System.Drawing.Size(364, 8)
        Me.Heading58.TabIndex = 0
        Me.Heading58.Name = "Heading58"
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(8, 20)
        Me.Label59.Size = New System.Drawing.Size(180, 20)
        Me.Label59.TabIndex = 1
        Me.Label59.Name = "Label59"
        '
        'ComboBox60
        '
        Me.ComboBox60.Location = New System.Drawing.Point(196, 20)
        Me.ComboBox60.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox60.TabIndex = 2
        Me.ComboBox60.Name = "ComboBox60"
        '
        'Panel612
        '
        Me.Panel612.Controls.Add(Me.Label622)
        Me.Panel612.Controls.Add(Me.ComboBox63)
        Me.Panel612.Controls.Add(Me.ComboBox64)
        Me.Panel612.Controls.Add(Me.Label65)
        Me.Panel612.Controls.Add(Me.Label66)
        Me.Panel612.Controls.Add(Me.Label672)
        Me.Panel612.Controls.Add(Me.Label68)
        Me.Panel612.Location = New System.Drawing.Point(8, 378)
        Me.Panel612.Size = New System.Drawing.Size(376, 122)
        Me.Panel612.TabIndex = 8
        Me.Panel612.Name = "Panel612"
        '
        'Label622
        '
        Me.Label622.Location = New System.Drawing.Point(8, 6)
        Me.Label622.Size = New System.Drawing.Size(180, 20)
        Me.Label622.TabIndex = 0
        Me.Label622.Name = "Label622"
        '
        'ComboBox63
        '
        Me.ComboBox63.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox63.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox63.TabIndex = 1
        Me.ComboBox63.Name = "ComboBox63"
        '
        'ComboBox64
        '
        Me.ComboBox64.Location = New System.Drawing.Point(8, 34)
        Me.ComboBox64.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox64.TabIndex = 2
        Me.ComboBox64.Name = "ComboBox64"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(196, 34)
        Me.Label65.Size = New System.Drawing.Size(180, 20)
        Me.Label65.TabIndex = 3
        Me.Label65.Name = "Label65"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(8, 62)
        Me.Label66.Size = New System.Drawing.Size(180, 20)
        Me.Label66.TabIndex = 4
        Me.Label66.Name = "Label66"
        '
        'Label672
        '
        Me.Label672.Location = New System.Drawing.Point(196, 62)
        Me.Label672.Size = New System.Drawing.Size(180, 20)
        Me.Label672.TabIndex = 5
        Me.Label672.Name = "Label672"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(8, 88)
        Me.Label68.Size = New System.Drawing.Size(180, 20)
        Me.Label68.TabIndex = 6
        Me.Label68.Name = "Label68"
        '
        'Panel69
        '
        Me.Panel69.Controls.Add(Me.Button703)
        Me.Panel69.Controls.Add(Me.Heading712)
        Me.Panel69.Controls.Add(Me.Line72)
        Me.Panel69.Controls.Add(Me.Button73)
        Me.Panel69.Controls.Add(Me.Button74)
        Me.Panel69.Controls.Add(Me.Label75)
        Me.Panel69.Controls.Add(Me.Button762)
        Me.Panel69.Controls.Add(Me.Button77)
        Me.Panel69.Location = New System.Drawing.Point(8, 506)
        Me.Panel69.Size = New System.Drawing.Size(376, 170)
        Me.Panel69.TabIndex = 9
        Me.Panel69.Name = "Panel69"
        '
        'Button703
        '
        Me.Button703.Location = New System.Drawing.Point(8, 6)
        Me.Button703.Size = New System.Drawing.Size(90, 26)
        Me.Button703.TabIndex = 0
        Me.Button703.Name = "Button703"
        '
        'Heading712
        '
        Me.Heading712.Location = New System.Drawing.Point(8, 38)
        Me.Heading712.Size = New System.Drawing.Size(364, 8)
        Me.Heading712.TabIndex = 1
        Me.Heading712.Name = "Heading712"
        '
        'Line72
        '
        Me.Line72.Location = New System.Drawing.Point(8, 52)
        Me.Line72.Size = New System.Drawing.Size(364, 8)
        Me.Line72.TabIndex = 2
        Me.Line72.Name = "Line72"
        '
        'Button73
        '
        Me.Button73.Location = New System.Drawing.Point(8, 66)
        Me.Button73.Size = New System.Drawing.Size(90, 26)
        Me.Button73.TabIndex = 3
        Me.Button73.Name = "Button73"
        '
        'Button74
        '
        Me.Button74.Location = New System.Drawing.Point(196, 66)
        Me.Button74.Size = New System.Drawing.Size(90, 26)
        Me.Button74.TabIndex = 4
        Me.Button74.Name = "Button74"
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(8, 98)
        Me.Label75.Size = New System.Drawing.Size(180, 20)
        Me.Label75.TabIndex = 5
        Me.Label75.Name = "Label75"
        '
        'Button762
        '
        Me.Button762.Location = New System.Drawing.Point(196, 98)
        Me.Button762.Size = New System.Drawing.Size(90, 26)
        Me.Button762.TabIndex = 6
        Me.Button762.Name = "Button762"
        '
        'Button77
        '
        Me.Button77.Location = New System.Drawing.Point(8, 130)
        Me.Button77.Size = New System.Drawing.Size(90, 26)
        Me.Button77.TabIndex = 7
        Me.Button77.Name = "Button77"
        '
        'ListBox78
        '
        Me.ListBox78.Location = New System.Drawing.Point(8, 8)
        Me.ListBox78.Size = New System.Drawing.Size(364, 80)
        Me.ListBox78.TabIndex = 0
        Me.ListBox78.Name = "ListBox78"
        '
        'Button79
        '
        Me.Button79.Location = New System.Drawing.Point(8, 94)
        Me.Button79.Size = New System.Drawing.Size(90, 26)
        Me.Button79.TabIndex = 1
        Me.Button79.Name = "Button79"
        '
        'Button80
        '
        Me.Button80.Location = New System.Drawing.Point(196, 94)
        Me.Button80.Size = New System.Drawing.Size(90, 26)
        Me.Button80.TabIndex = 2
        Me.Button80.Name = "Button80"
        '
        'Panel812
        '
        Me.Panel812.Controls.Add(Me.Button822)
        Me.Panel812.Controls.Add(Me.SelectButton)
        Me.Panel812.Controls.Add(Me.SeriesListBox)
        Me.Panel812.Controls.Add(Me.SeriesLabel)
        Me.Panel812.Controls.Add(Me.SeriesHeading)
        Me.Panel812.Controls.Add(Me.AddButton)
        Me.Panel812.Controls.Add(Me.RemoveButton)
        Me.Panel812.Controls.Add(Me.XAxisLabel2)
        Me.Panel812.Controls.Add(Me.XAxisTypeCombo)
        Me.Panel812.Controls.Add(Me.XAxisUnitCombo)
        Me.Panel812.Location = New System.Drawing.Point(8, 126)
        Me.Panel812.Size = New System.Drawing.Size(376, 260)
        Me.Panel812.TabIndex = 3
        Me.Panel812.Name = "Panel812"
        '
        'Button822
        '
        Me.Button822.Location = New System.Drawing.Point(8, 6)
        Me.Button822.Size = New System.Drawing.Size(90, 26)
        Me.Button822.TabIndex = 0
        Me.Button822.Name = "Button822"
        '
        'SelectButton
        '
        Me.SelectButton.Location = New System.Drawing.Point(196, 6)
        Me.SelectButton.Size = New System.Drawing.Size(90, 26)
        Me.SelectButton.TabIndex = 1
        Me.SelectButton.Name = "SelectButton"
        '
        'SeriesListBox
        '
        Me.SeriesListBox.Location = New System.Drawing.Point(8, 38)
        Me.SeriesListBox.Size = New System.Drawing.Size(364, 80)
        Me.SeriesListBox.ContextMenuStrip = Me.SeriesContextMenu
        Me.SeriesListBox.TabIndex = 2
        Me.SeriesListBox.Name = "SeriesListBox"
        '
        'SeriesLabel
        '
        Me.SeriesLabel.Location = New System.Drawing.Point(8, 124)
        Me.SeriesLabel.Size = New System.Drawing.Size(180, 20)
        Me.SeriesLabel.TabIndex = 3
        Me.SeriesLabel.Name = "SeriesLabel"
        '
        'SeriesHeading
        '
        Me.SeriesHeading.Location = New System.Drawing.Point(8, 150)
        Me.SeriesHeading.Size = New System.Drawing.Size(364, 8)
        Me.SeriesHeading.TabIndex = 4
        Me.SeriesHeading.Name = "SeriesHeading"
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(8, 164)
        Me.AddButton.Size = New System.Drawing.Size(90, 26)
        Me.AddButton.TabIndex = 5
        Me.AddButton.Name = "AddButton"
        '
        'RemoveButton
        '
        Me.RemoveButton.Location = New System.Drawing.Point(196, 164)
        Me.RemoveButton.Size = New System.Drawing.Size(90, 26)
        Me.RemoveButton.TabIndex = 6
        Me.RemoveButton.Name = "RemoveButton"
        '
        'XAxisLabel2
        '
        Me.XAxisLabel2.Location = New System.Drawing.Point(8, 196)
        Me.XAxisLabel2.Size = New System.Drawing.Size(180, 20)
        Me.XAxisLabel2.TabIndex = 7
        Me.XAxisLabel2.Name = "XAxisLabel2"
        '
        'XAxisTypeCombo
        '
        Me.XAxisTypeCombo.Location = New System.Drawing.Point(196, 196)
        Me.XAxisTypeCombo.Size = New System.Drawing.Size(180, 22)
        Me.XAxisTypeCombo.TabIndex = 8
        Me.XAxisTypeCombo.Name = "XAxisTypeCombo"
        '
        'XAxisUnitCombo
        '
        Me.XAxisUnitCombo.Location = New System.Drawing.Point(8, 224)
        Me.XAxisUnitCombo.Size = New System.Drawing.Size(180, 22)
        Me.XAxisUnitCombo.TabIndex = 9
        Me.XAxisUnitCombo.Name = "XAxisUnitCombo"
        '
        'XAxisScaleCombo
        '
        Me.XAxisScaleCombo.Location = New System.Drawing.Point(8, 392)
        Me.XAxisScaleCombo.Size = New System.Drawing.Size(180, 22)
        Me.XAxisScaleCombo.TabIndex = 4
        Me.XAxisScaleCombo.Name = "XAxisScaleCombo"
        '
        'XAxisGridCombo
        '
        Me.XAxisGridCombo.Location = New System.Drawing.Point(196, 392)
        Me.XAxisGridCombo.Size = New System.Drawing.Size(180, 22)
        Me.XAxisGridCombo.TabIndex = 5
        Me.XAxisGridCombo.Name = "XAxisGridCombo"
        '
        'YAxisTypeCombo
        '
        Me.YAxisTypeCombo.Location = New System.Drawing.Point(8, 420)
        Me.YAxisTypeCombo.Size = New System.Drawing.Size(180, 22)
        Me.YAxisTypeCombo.TabIndex = 6
        Me.YAxisTypeCombo.Name = "YAxisTypeCombo"
        '
        'YAxisUnitCombo
        '
        Me.YAxisUnitCombo.Location = New System.Drawing.Point(196, 420)
        Me.YAxisUnitCombo.Size = New System.Drawing.Size(180, 22)
        Me.YAxisUnitCombo.TabIndex = 7
        Me.YAxisUnitCombo.Name = "YAxisUnitCombo"
        '
        'YAxisScaleCombo
        '
        Me.YAxisScaleCombo.Location = New System.Drawing.Point(8, 448)
        Me.YAxisScaleCombo.Size = New System.Drawing.Size(180, 22)
        Me.YAxisScaleCombo.TabIndex = 8
        Me.YAxisScaleCombo.Name = "YAxisScaleCombo"
        '
        'YAxisGridCombo
        '
        Me.YAxisGridCombo.Location = New System.Drawing.Point(196, 448)
        Me.YAxisGridCombo.Size = New System.Drawing.Size(180, 22)
        Me.YAxisGridCombo.TabIndex = 9
        Me.YAxisGridCombo.Name = "YAxisGridCombo"
        '
        'YAxisStyleCombo
        '
        Me.YAxisStyleCombo.Location = New System.Drawing.Point(8, 476)
        Me.YAxisStyleCombo.Size = New System.Drawing.Size(180, 22)
        Me.YAxisStyleCombo.TabIndex = 10
        Me.YAxisStyleCombo.Name = "YAxisStyleCombo"
        '
        'LineStyleCombo
        '
        Me.LineStyleCombo.Location = New System.Drawing.Point(196, 476)
        Me.LineStyleCombo.Size = New System.Drawing.Size(180, 22)
        Me.LineStyleCombo.TabIndex = 11
        Me.LineStyleCombo.Name = "LineStyleCombo"
        '
        'LineColorCombo
        '
        Me.LineColorCombo.Location = New System.Drawing.Point(8, 504)
        Me.LineColorCombo.Size = New System.Drawing.Size(180, 22)
        Me.LineColorCombo.TabIndex = 12
        Me.LineColorCombo.Name = "LineColorCombo"
        '
        'LineWidthCombo
        '
        Me.LineWidthCombo.Location = New System.Drawing.Point(196, 504)
        Me.LineWidthCombo.Size = New System.Drawing.Size(180, 22)
        Me.LineWidthCombo.TabIndex = 13
        Me.LineWidthCombo.Name = "LineWidthCombo"
        '
        'MarkerStyleCombo
        '
        Me.MarkerStyleCombo.Location = New System.Drawing.Point(8, 532)
        Me.MarkerStyleCombo.Size = New System.Drawing.Size(180, 22)
        Me.MarkerStyleCombo.TabIndex = 14
        Me.MarkerStyleCombo.Name = "MarkerStyleCombo"
        '
        'MarkerColorCombo
        '
        Me.MarkerColorCombo.Location = New System.Drawing.Point(196, 532)
        Me.MarkerColorCombo.Size = New System.Drawing.Size(180, 22)
        Me.MarkerColorCombo.TabIndex = 15
        Me.MarkerColorCombo.Name = "MarkerColorCombo"
        '
        'MarkerSizeCombo
        '
        Me.MarkerSizeCombo.Location = New System.Drawing.Point(8, 560)
        Me.MarkerSizeCombo.Size = New System.Drawing.Size(180, 22)
        Me.MarkerSizeCombo.TabIndex = 16
        Me.MarkerSizeCombo.Name = "MarkerSizeCombo"
        '
        'FontCombo
        '
        Me.FontCombo.Location = New System.Drawing.Point(196, 560)
        Me.FontCombo.Size = New System.Drawing.Size(180, 22)
        Me.FontCombo.TabIndex = 17
        Me.FontCombo.Name = "FontCombo"
        '
        'TitleLabel3
        '
        Me.TitleLabel3.Location = New System.Drawing.Point(8, 588)
        Me.TitleLabel3.Size = New System.Drawing.Size(180, 20)
        Me.TitleLabel3.TabIndex = 18
        Me.TitleLabel3.Name = "TitleLabel3"
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Location = New System.Drawing.Point(196, 588)
        Me.SubtitleLabel.Size = New System.Drawing.Size(180, 20)
        Me.SubtitleLabel.TabIndex = 19
        Me.SubtitleLabel.Name = "SubtitleLabel"
        '
        'FooterLabel
        '
        Me.FooterLabel.Location = New System.Drawing.Point(8, 614)
        Me.FooterLabel.Size = New System.Drawing.Size(180, 20)
        Me.FooterLabel.TabIndex = 20
        Me.FooterLabel.Name = "FooterLabel"
        '
        'ShowGridCheck
        '
        Me.ShowGridCheck.Location = New System.Drawing.Point(196, 614)
        Me.ShowGridCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowGridCheck.TabIndex = 21
        Me.ShowGridCheck.Name = "ShowGridCheck"
        '
        'ShowLegendCheck
        '
        Me.ShowLegendCheck.Location = New System.Drawing.Point(8, 642)
        Me.ShowLegendCheck.Size = New System.Drawing.Size(180, 22)
        Me.ShowLegendCheck.TabIndex = 22
        Me.ShowLegendCheck.Name = "ShowLegendCheck"
        '
        'ScaleLabel
        '
        Me.ScaleLabel.Location = New System.Drawing.Point(196, 642)
        Me.ScaleLabel.Size = New System.Drawing.Size(180, 20)
        Me.ScaleLabel.TabIndex = 23
        Me.ScaleLabel.Name = "ScaleLabel"
        '
        'ScaleSpinBox
        '
        Me.ScaleSpinBox.Location = New System.Drawing.Point(8, 670)
        Me.ScaleSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.ScaleSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ScaleSpinBox.TabIndex = 24
        Me.ScaleSpinBox.Name = "ScaleSpinBox"
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.Location = New System.Drawing.Point(196, 670)
        Me.DecimalsLabel.Size = New System.Drawing.Size(180, 20)
        Me.DecimalsLabel.TabIndex = 25
        Me.DecimalsLabel.Name = "DecimalsLabel"
        '
        'DecimalsCombo
        '
        Me.DecimalsCombo.Location = New System.Drawing.Point(8, 698)
        Me.DecimalsCombo.Size = New System.Drawing.Size(180, 22)
        Me.DecimalsCombo.TabIndex = 26
        Me.DecimalsCombo.Name = "DecimalsCombo"
        '
        'PrecisionLabel
        '
        Me.PrecisionLabel.Location = New System.Drawing.Point(196, 698)
        Me.PrecisionLabel.Size = New System.Drawing.Size(180, 20)
        Me.PrecisionLabel.TabIndex = 27
        Me.PrecisionLabel.Name = "PrecisionLabel"
        '
        'PrecisionCombo
        '
        Me.PrecisionCombo.Location = New System.Drawing.Point(8, 8)
        Me.PrecisionCombo.Size = New System.Drawing.Size(180, 22)
        Me.PrecisionCombo.TabIndex = 0
        Me.PrecisionCombo.Name = "PrecisionCombo"
        '
        'PaletteLabel
        '
        Me.PaletteLabel.Location = New System.Drawing.Point(196, 8)
        Me.PaletteLabel.Size = New System.Drawing.Size(180, 20)
        Me.PaletteLabel.TabIndex = 1
        Me.PaletteLabel.Name = "PaletteLabel"
        '
        'PaletteCombo
        '
        Me.PaletteCombo.Location = New System.Drawing.Point(8, 36)
        Me.PaletteCombo.Size = New System.Drawing.Size(180, 22)
        Me.PaletteCombo.TabIndex = 2
        Me.PaletteCombo.Name = "PaletteCombo"
        '
        'OpacityLabel
        '
        Me.OpacityLabel.Location = New System.Drawing.Point(196, 36)
        Me.OpacityLabel.Size = New System.Drawing.Size(180, 20)
        Me.OpacityLabel.TabIndex = 3
        Me.OpacityLabel.Name = "OpacityLabel"
        '
        'OpacityCombo
        '
        Me.OpacityCombo.Location = New System.Drawing.Point(8, 64)
        Me.OpacityCombo.Size = New System.Drawing.Size(180, 22)
        Me.OpacityCombo.TabIndex = 4
        Me.OpacityCombo.Name = "OpacityCombo"
        '
        'OptionsPanel3
        '
        Me.OptionsPanel3.Controls.Add(Me.OptionsHeading)
        Me.OptionsPanel3.Controls.Add(Me.ResetButton)
        Me.OptionsPanel3.Location = New System.Drawing.Point(8, 92)
        Me.OptionsPanel3.Size = New System.Drawing.Size(376, 60)
        Me.OptionsPanel3.TabIndex = 5
        Me.OptionsPanel3.Name = "OptionsPanel3"
        '
        'OptionsHeading
        '
        Me.OptionsHeading.Location = New System.Drawing.Point(8, 6)
        Me.OptionsHeading.Size = New System.Drawing.Size(364, 8)
        Me.OptionsHeading.TabIndex = 0
        Me.OptionsHeading.Name = "OptionsHeading"
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(8, 20)
        Me.ResetButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton.TabIndex = 1
        Me.ResetButton.Name = "ResetButton"
        '
        'ButtonsPanel
        '
        Me.ButtonsPanel.Controls.Add(Me.ButtonsHeading)
        Me.ButtonsPanel.Controls.Add(Me.ExportCheck)
        Me.ButtonsPanel.Location = New System.Drawing.Point(8, 158)
        Me.ButtonsPanel.Size = New System.Drawing.Size(376, 56)
        Me.ButtonsPanel.TabIndex = 6
        Me.ButtonsPanel.Name = "ButtonsPanel"
        '
        'ButtonsHeading
        '
        Me.ButtonsHeading.Location = New System.Drawing.Point(8, 6)
        Me.ButtonsHeading.Size = New System.Drawing.Size(364, 8)
        Me.ButtonsHeading.TabIndex = 0
        Me.ButtonsHeading.Name = "ButtonsHeading"
        '
        'ExportCheck
        '
        Me.ExportCheck.Location = New System.Drawing.Point(8, 20)
        Me.ExportCheck.Size = New System.Drawing.Size(180, 22)
        Me.ExportCheck.TabIndex = 1
        Me.ExportCheck.Name = "ExportCheck"
        '
        'ExportPanel
        '
        Me.ExportPanel.Controls.Add(Me.PreviewSplitButton)
        Me.ExportPanel.Location = New System.Drawing.Point(8, 220)
        Me.ExportPanel.Size = New System.Drawing.Size(376, 46)
        Me.ExportPanel.TabIndex = 7
        Me.ExportPanel.Name = "ExportPanel"
        '
        'PreviewSplitButton
        '
        Me.PreviewSplitButton.Location = New System.Drawing.Point(8, 6)
        Me.PreviewSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.PreviewSplitButton.TabIndex = 0
        Me.PreviewSplitButton.Name = "PreviewSplitButton"
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.PreviewHeading)
        Me.PreviewPanel.Controls.Add(Me.PreviewCheck)
        Me.PreviewPanel.Location = New System.Drawing.Point(8, 272)
        Me.PreviewPanel.Size = New System.Drawing.Size(376, 56)
        Me.PreviewPanel.TabIndex = 8
        Me.PreviewPanel.Name = "PreviewPanel"
        '
        'PreviewHeading
        '
        Me.PreviewHeading.Location = New System.Drawing.Point(8, 6)
        Me.PreviewHeading.Size = New System.Drawing.Size(364, 8)
        Me.PreviewHeading.TabIndex = 0
        Me.PreviewHeading.Name = "PreviewHeading"
        '
        'PreviewCheck
        '
        Me.PreviewCheck.Location = New System.Drawing.Point(8, 20)
        Me.PreviewCheck.Size = New System.Drawing.Size(180, 22)
        Me.PreviewCheck.TabIndex = 1
        Me.PreviewCheck.Name = "PreviewCheck"
        '
        'PreviewHostPanel
        '
        Me.PreviewHostPanel.Controls.Add(Me.PreviewLabel)
        Me.PreviewHostPanel.Controls.Add(Me.GridCheck)
        Me.PreviewHostPanel.Location = New System.Drawing.Point(8, 334)
        Me.PreviewHostPanel.Size = New System.Drawing.Size(376, 42)
        Me.PreviewHostPanel.TabIndex = 9
        Me.PreviewHostPanel.Name = "PreviewHostPanel"
        '
        'PreviewLabel
        '
        Me.PreviewLabel.Location = New System.Drawing.Point(8, 6)
        Me.PreviewLabel.Size = New System.Drawing.Size(180, 20)
        Me.PreviewLabel.TabIndex = 0
        Me.PreviewLabel.Name = "PreviewLabel"
        '
        'GridCheck
        '
        Me.GridCheck.Location = New System.Drawing.Point(196, 6)
        Me.GridCheck.Size = New System.Drawing.Size(180, 22)
        Me.GridCheck.TabIndex = 1
        Me.GridCheck.Name = "GridCheck"
        '
        'GridPanel
        '
        Me.GridPanel.Location = New System.Drawing.Point(8, 382)
        Me.GridPanel.Size = New System.Drawing.Size(376, 40)
        Me.GridPanel.TabIndex = 10
        Me.GridPanel.Name = "GridPanel"
        '
        'MainSplitContainer2
        '
        Me.MainSplitContainer2.Panel1.AutoScroll = True
        Me.MainSplitContainer2.Panel2.AutoScroll = True
        Me.MainSplitContainer2.Location = New System.Drawing.Point(8, 428)
        Me.MainSplitContainer2.Size = New System.Drawing.Size(364, 150)
        Me.MainSplitContainer2.SplitterWidth = 5
        Me.MainSplitContainer2.TabIndex = 11
        Me.MainSplitContainer2.Name = "MainSplitContainer2"
        '
        'PlotBorderPanel
        '
        Me.PlotBorderPanel.Controls.Add(Me.PlotPanel)
        Me.PlotBorderPanel.Location = New System.Drawing.Point(8, 584)
        Me.PlotBorderPanel.Size = New System.Drawing.Size(376, 42)
        Me.PlotBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.PlotBorderPanel.TabIndex = 12
        Me.PlotBorderPanel.Name = "PlotBorderPanel"
        '
        'PlotPanel
        '
        Me.PlotPanel.Controls.Add(Me.PlotHostPanel)
        Me.PlotPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlotPanel.TabIndex = 0
        Me.PlotPanel.Name = "PlotPanel"
        '
        'PlotPictureBox
        '
        Me.PlotPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlotPictureBox.BackColor = System.Drawing.Color.White
        Me.PlotPictureBox.ContextMenuStrip = Me.PlotContextMenu
        Me.PlotPictureBox.Name = "PlotPictureBox"
        '
        'PlotHostPanel
        '
        Me.PlotHostPanel.Controls.Add(Me.AutoScaleCheck)
        Me.PlotHostPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlotHostPanel.TabIndex = 0
        Me.PlotHostPanel.Name = "PlotHostPanel"
        '
        'AutoScaleCheck
        '
        Me.AutoScaleCheck.Location = New System.Drawing.Point(8, 6)
        Me.AutoScaleCheck.Size = New System.Drawing.Size(180, 22)
        Me.AutoScaleCheck.TabIndex = 0
        Me.AutoScaleCheck.Name = "AutoScaleCheck"
        '
        'CurvedPanel
        '
        Me.CurvedPanel.Controls.Add(Me.CloseButton)
        Me.CurvedPanel.Location = New System.Drawing.Point(8, 632)
        Me.CurvedPanel.Size = New System.Drawing.Size(376, 46)
        Me.CurvedPanel.TabIndex = 13
        Me.CurvedPanel.Name = "CurvedPanel"
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(8, 6)
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Name = "CloseButton"
        '
        'FooterPanel3
        '
        Me.FooterPanel3.Controls.Add(Me.FooterBorderPanel2)
        Me.FooterPanel3.Location = New System.Drawing.Point(8, 684)
        Me.FooterPanel3.Size = New System.Drawing.Size(376, 74)
        Me.FooterPanel3.TabIndex = 14
        Me.FooterPanel3.Name = "FooterPanel3"
        '
        'FooterBorderPanel2
        '
        Me.FooterBorderPanel2.Controls.Add(Me.StatusPanel)
        Me.FooterBorderPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterBorderPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.FooterBorderPanel2.TabIndex = 0
        Me.FooterBorderPanel2.Name = "FooterBorderPanel2"
        '
        'StatusPanel
        '
        Me.StatusPanel.Controls.Add(Me.PrimaryButton2)
        Me.StatusPanel.Controls.Add(Me.TitleLabel4)
        Me.StatusPanel.Controls.Add(Me.PlotTypeCombo)
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusPanel.TabIndex = 0
        Me.StatusPanel.Name = "StatusPanel"
        '
        'Worker
        '
        '
        'PrimaryButton2
        '
        Me.PrimaryButton2.Location = New System.Drawing.Point(8, 6)
        Me.PrimaryButton2.Size = New System.Drawing.Size(90, 26)
        Me.PrimaryButton2.TabIndex = 0
        Me.PrimaryButton2.Name = "PrimaryButton2"
        '
        'TitleLabel4
        '
        Me.TitleLabel4.Location = New System.Drawing.Point(196, 6)
        Me.TitleLabel4.Size = New System.Drawing.Size(180, 20)
        Me.TitleLabel4.TabIndex = 1
        Me.TitleLabel4.Name = "TitleLabel4"
        '
        'PlotTypeCombo
        '
        Me.PlotTypeCombo.Location = New System.Drawing.Point(8, 38)
        Me.PlotTypeCombo.Size = New System.Drawing.Size(180, 22)
        Me.PlotTypeCombo.TabIndex = 2
        Me.PlotTypeCombo.Name = "PlotTypeCombo"
        '
        'OptionsPanel4
        '
        Me.OptionsPanel4.Controls.Add(Me.RichTextBox_Notes)
        Me.OptionsPanel4.Location = New System.Drawing.Point(8, 764)
        Me.OptionsPanel4.Size = New System.Drawing.Size(376, 100)
        Me.OptionsPanel4.TabIndex = 15
        Me.OptionsPanel4.Name = "OptionsPanel4"
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(8, 6)
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(364, 80)
        Me.RichTextBox_Notes.TabIndex = 0
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        '
        'ContentPanel2
        '
        Me.ContentPanel2.Controls.Add(Me.FooterPanel4)
        Me.ContentPanel2.Location = New System.Drawing.Point(8, 870)
        Me.ContentPanel2.Size = New System.Drawing.Size(376, 46)
        Me.ContentPanel2.TabIndex = 16
        Me.ContentPanel2.Name = "ContentPanel2"
        '
        'MainMenu
        '
        Me.MainMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ViewMenu, Me.Menu_Help})
        Me.MainMenu.Name = "MainMenu"
        '
        'FileMenu
        '
        Me.FileMenu.Name = "FileMenu"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileSeparator, Me.SaveMenuItem2, Me.PrintMenuItem2, Me.PrintSeparator, Me.CloseMenuItem2, Me.ExitMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        '
        'FileSeparator
        '
        Me.FileSeparator.Name = "FileSeparator"
        '
        'SaveMenuItem2
        '
        Me.SaveMenuItem2.Name = "SaveMenuItem2"
        '
        'PrintMenuItem2
        '
        Me.PrintMenuItem2.Name = "PrintMenuItem2"
        '
        'PrintSeparator
        '
        Me.PrintSeparator.Name = "PrintSeparator"
        '
        'CloseMenuItem2
        '
        Me.CloseMenuItem2.Name = "CloseMenuItem2"
        '
        'FooterPanel4
        '
        Me.FooterPanel4.Controls.Add(Me.RunButton2)
        Me.FooterPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel4.TabIndex = 0
        Me.FooterPanel4.Name = "FooterPanel4"
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        '
        'RunButton2
        '
        Me.RunButton2.Location = New System.Drawing.Point(8, 6)
        Me.RunButton2.Size = New System.Drawing.Size(90, 26)
        Me.RunButton2.TabIndex = 0
        Me.RunButton2.Name = "RunButton2"
        '
        'HeadingLineOne
        '
        Me.HeadingLineOne.Location = New System.Drawing.Point(8, 8)
        Me.HeadingLineOne.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLineOne.TabIndex = 0
        Me.HeadingLineOne.Name = "HeadingLineOne"
        '
        'HeadingLineTwo
        '
        Me.HeadingLineTwo.Location = New System.Drawing.Point(8, 22)
        Me.HeadingLineTwo.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLineTwo.TabIndex = 1
        Me.HeadingLineTwo.Name = "HeadingLineTwo"
        '
        'HeadingLineThree
        '
        Me.HeadingLineThree.Location = New System.Drawing.Point(8, 36)
        Me.HeadingLineThree.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLineThree.TabIndex = 2
        Me.HeadingLineThree.Name = "HeadingLineThree"
        '
        'HeadingLineFour
        '
        Me.HeadingLineFour.Location = New System.Drawing.Point(8, 50)
        Me.HeadingLineFour.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLineFour.TabIndex = 3
        Me.HeadingLineFour.Name = "HeadingLineFour"
        '
        'HeadingLineFive
        '
        Me.HeadingLineFive.Location = New System.Drawing.Point(8, 64)
        Me.HeadingLineFive.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLineFive.TabIndex = 4
        Me.HeadingLineFive.Name = "HeadingLineFive"
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(8, 78)
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 5
        Me.ApplyButton.Name = "ApplyButton"
        '
        'ResetButton2
        '
        Me.ResetButton2.Location = New System.Drawing.Point(196, 78)
        Me.ResetButton2.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton2.TabIndex = 6
        Me.ResetButton2.Name = "ResetButton2"
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(8, 110)
        Me.BrowseButton.Size = New System.Drawing.Size(90, 26)
        Me.BrowseButton.TabIndex = 7
        Me.BrowseButton.Name = "BrowseButton"
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(196, 110)
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 8
        Me.CancelButton.Name = "CancelButton"
        '
        'ButtonsPanel2
        '
        Me.ButtonsPanel2.Controls.Add(Me.HelpButton)
        Me.ButtonsPanel2.Controls.Add(Me.LegendCheckBox2)
        Me.ButtonsPanel2.Controls.Add(Me.ShapeHost)
        Me.ButtonsPanel2.Controls.Add(Me.ZoomInButton)
        Me.ButtonsPanel2.Controls.Add(Me.ZoomOutButton)
        Me.ButtonsPanel2.Location = New System.Drawing.Point(8, 142)
        Me.ButtonsPanel2.Size = New System.Drawing.Size(376, 144)
        Me.ButtonsPanel2.TabIndex = 9
        Me.ButtonsPanel2.Name = "ButtonsPanel2"
        '
        'HelpButton
        '
        Me.HelpButton.Location = New System.Drawing.Point(8, 6)
        Me.HelpButton.Size = New System.Drawing.Size(90, 26)
        Me.HelpButton.TabIndex = 0
        Me.HelpButton.Name = "HelpButton"
        '
        'Menu_Help
        '
        Me.Menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenuItem, Me.DocsMenuItem, Me.SpinValueMenuItem1, Me.SpinValueMenuItem2, Me.SpinValueMenuItem3, Me.SpinValueMenuItem4, Me.SpinValueMenuItem5, Me.SpinValueMenuItem6, Me.SpinValueMenuItem7, Me.SpinValueMenuItem8, Me.SpinValueMenuItem9, Me.SpinValueMenuItem10, Me.SpinValueMenuItem11, Me.SpinCountMenuItem1, Me.SpinCountMenuItem2, Me.SpinCountMenuItem3, Me.SpinCountMenuItem4, Me.SpinCountMenuItem5, Me.SpinCountMenuItem6, Me.SpinCountMenuItem7, Me.SpinCountMenuItem8, Me.SpinCountMenuItem9, Me.SpinCountMenuItem10, Me.SpinCountMenuItem11, Me.RefreshMenuItem, Me.OpenFileMenuItem, Me.ManualMenuItem, Me.TutorialMenuItem, Me.helpMenu})
        Me.Menu_Help.Name = "Menu_Help"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        '
        'DocsMenuItem
        '
        Me.DocsMenuItem.Name = "DocsMenuItem"
        '
        'LegendCheckBox2
        '
        Me.LegendCheckBox2.Location = New System.Drawing.Point(196, 6)
        Me.LegendCheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.LegendCheckBox2.TabIndex = 1
        Me.LegendCheckBox2.Name = "LegendCheckBox2"
        '
        'FrameShape
        '
        Me.FrameShape.Location = New System.Drawing.Point(4, 4)
        Me.FrameShape.Size = New System.Drawing.Size(300, 40)
        '
        'ShapeHost
        '
        Me.ShapeHost.Location = New System.Drawing.Point(8, 38)
        Me.ShapeHost.Size = New System.Drawing.Size(364, 60)
        Me.ShapeHost.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.FrameShape})
        Me.ShapeHost.TabIndex = 2
        Me.ShapeHost.Name = "ShapeHost"
        '
        'ZoomInButton
        '
        Me.ZoomInButton.Location = New System.Drawing.Point(8, 104)
        Me.ZoomInButton.Size = New System.Drawing.Size(90, 26)
        Me.ZoomInButton.TabIndex = 3
        Me.ZoomInButton.Name = "ZoomInButton"
        '
        'ZoomOutButton
        '
        Me.ZoomOutButton.Location = New System.Drawing.Point(196, 104)
        Me.ZoomOutButton.Size = New System.Drawing.Size(90, 26)
        Me.ZoomOutButton.TabIndex = 4
        Me.ZoomOutButton.Name = "ZoomOutButton"
        '
        'AxisPanel
        '
        Me.AxisPanel.Controls.Add(Me.MinValueSpin)
        Me.AxisPanel.Controls.Add(Me.MinValueLabel)
        Me.AxisPanel.Controls.Add(Me.GridCheckBox2)
        Me.AxisPanel.Controls.Add(Me.XAxisLabel3)
        Me.AxisPanel.Controls.Add(Me.YAxisLabel2)
        Me.AxisPanel.Controls.Add(Me.MaxValueSpin)
        Me.AxisPanel.Location = New System.Drawing.Point(8, 292)
        Me.AxisPanel.Size = New System.Drawing.Size(376, 98)
        Me.AxisPanel.TabIndex = 10
        Me.AxisPanel.Name = "AxisPanel"
        '
        'MinValueSpin
        '
        Me.MinValueSpin.Location = New System.Drawing.Point(8, 6)
        Me.MinValueSpin.Size = New System.Drawing.Size(80, 22)
        Me.MinValueSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.MinValueSpin.TabIndex = 0
        Me.MinValueSpin.Name = "MinValueSpin"
        '
        'MinValueLabel
        '
        Me.MinValueLabel.Location = New System.Drawing.Point(196, 6)
        Me.MinValueLabel.Size = New System.Drawing.Size(180, 20)
        Me.MinValueLabel.TabIndex = 1
        Me.MinValueLabel.Name = "MinValueLabel"
        '
        'GridCheckBox2
        '
        Me.GridCheckBox2.Location = New System.Drawing.Point(8, 34)
        Me.GridCheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.GridCheckBox2.TabIndex = 2
        Me.GridCheckBox2.Name = "GridCheckBox2"
        '
        'XAxisLabel3
        '
        Me.XAxisLabel3.Location = New System.Drawing.Point(196, 34)
        Me.XAxisLabel3.Size = New System.Drawing.Size(180, 20)
        Me.XAxisLabel3.TabIndex = 3
        Me.XAxisLabel3.Name = "XAxisLabel3"
        '
        'YAxisLabel2
        '
        Me.YAxisLabel2.Location = New System.Drawing.Point(8, 62)
        Me.YAxisLabel2.Size = New System.Drawing.Size(180, 20)
        Me.YAxisLabel2.TabIndex = 4
        Me.YAxisLabel2.Name = "YAxisLabel2"
        '
        'MaxValueSpin
        '
        Me.MaxValueSpin.Location = New System.Drawing.Point(196, 62)
        Me.MaxValueSpin.Size = New System.Drawing.Size(80, 22)
        Me.MaxValueSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.MaxValueSpin.TabIndex = 5
        Me.MaxValueSpin.Name = "MaxValueSpin"
        '
        'SeriesPanel
        '
        Me.SeriesPanel.Controls.Add(Me.LegendPanel)
        Me.SeriesPanel.Location = New System.Drawing.Point(8, 396)
        Me.SeriesPanel.Size = New System.Drawing.Size(376, 178)
        Me.SeriesPanel.TabIndex = 11
        Me.SeriesPanel.Name = "SeriesPanel"
        '
        'LegendPanel
        '
        Me.LegendPanel.Controls.Add(Me.SeriesLabel2)
        Me.LegendPanel.Controls.Add(Me.ScaleLabel2)
        Me.LegendPanel.Controls.Add(Me.ExportSplitButton2)
        Me.LegendPanel.Controls.Add(Me.PreviewButton)
        Me.LegendPanel.Controls.Add(Me.PrintSplitButton2)
        Me.LegendPanel.Controls.Add(Me.TitleCheckBox)
        Me.LegendPanel.Controls.Add(Me.UnitsLabel)
        Me.LegendPanel.Controls.Add(Me.ColorSplitButton)
        Me.LegendPanel.Controls.Add(Me.ColorSchemeCombo)
        Me.LegendPanel.Controls.Add(Me.UnderlineHeading)
        Me.LegendPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LegendPanel.TabIndex = 0
        Me.LegendPanel.Name = "LegendPanel"
        '
        'SeriesLabel2
        '
        Me.SeriesLabel2.Location = New System.Drawing.Point(8, 6)
        Me.SeriesLabel2.Size = New System.Drawing.Size(180, 20)
        Me.SeriesLabel2.TabIndex = 0
        Me.SeriesLabel2.Name = "SeriesLabel2"
        '
        'ScaleLabel2
        '
        Me.ScaleLabel2.Location = New System.Drawing.Point(196, 6)
        Me.ScaleLabel2.Size = New System.Drawing.Size(180, 20)
        Me.ScaleLabel2.TabIndex = 1
        Me.ScaleLabel2.Name = "ScaleLabel2"
        '
        'ExportSplitButton2
        '
        Me.ExportSplitButton2.Location = New System.Drawing.Point(8, 32)
        Me.ExportSplitButton2.Size = New System.Drawing.Size(90, 26)
        Me.ExportSplitButton2.TabIndex = 2
        Me.ExportSplitButton2.Name = "ExportSplitButton2"
        '
        'PreviewButton
        '
        Me.PreviewButton.Location = New System.Drawing.Point(196, 32)
        Me.PreviewButton.Size = New System.Drawing.Size(90, 26)
        Me.PreviewButton.TabIndex = 3
        Me.PreviewButton.Name = "PreviewButton"
        '
        'PrintSplitButton2
        '
        Me.PrintSplitButton2.Location = New System.Drawing.Point(8, 64)
        Me.PrintSplitButton2.Size = New System.Drawing.Size(90, 26)
        Me.PrintSplitButton2.TabIndex = 4
        Me.PrintSplitButton2.Name = "PrintSplitButton2"
        '
        'TitleCheckBox
        '
        Me.TitleCheckBox.Location = New System.Drawing.Point(196, 64)
        Me.TitleCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.TitleCheckBox.TabIndex = 5
        Me.TitleCheckBox.Name = "TitleCheckBox"
        '
        'UnitsLabel
        '
        Me.UnitsLabel.Location = New System.Drawing.Point(8, 96)
        Me.UnitsLabel.Size = New System.Drawing.Size(180, 20)
        Me.UnitsLabel.TabIndex = 6
        Me.UnitsLabel.Name = "UnitsLabel"
        '
        'ColorSplitButton
        '
        Me.ColorSplitButton.Location = New System.Drawing.Point(196, 96)
        Me.ColorSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ColorSplitButton.TabIndex = 7
        Me.ColorSplitButton.Name = "ColorSplitButton"
        '
        'ColorSchemeCombo
        '
        Me.ColorSchemeCombo.Location = New System.Drawing.Point(8, 128)
        Me.ColorSchemeCombo.Size = New System.Drawing.Size(180, 22)
        Me.ColorSchemeCombo.TabIndex = 8
        Me.ColorSchemeCombo.Name = "ColorSchemeCombo"
        '
        'UnderlineHeading
        '
        Me.UnderlineHeading.Location = New System.Drawing.Point(8, 156)
        Me.UnderlineHeading.Size = New System.Drawing.Size(364, 8)
        Me.UnderlineHeading.TabIndex = 9
        Me.UnderlineHeading.Name = "UnderlineHeading"
        '
        'SmoothCheckBox
        '
        Me.SmoothCheckBox.Location = New System.Drawing.Point(8, 580)
        Me.SmoothCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.SmoothCheckBox.TabIndex = 12
        Me.SmoothCheckBox.Name = "SmoothCheckBox"
        '
        'LabelsCheckBox
        '
        Me.LabelsCheckBox.Location = New System.Drawing.Point(196, 580)
        Me.LabelsCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.LabelsCheckBox.TabIndex = 13
        Me.LabelsCheckBox.Name = "LabelsCheckBox"
        '
        'LineSplitButton
        '
        Me.LineSplitButton.Location = New System.Drawing.Point(8, 608)
        Me.LineSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.LineSplitButton.TabIndex = 14
        Me.LineSplitButton.Name = "LineSplitButton"
        '
        'MarkersCheckBox
        '
        Me.MarkersCheckBox.Location = New System.Drawing.Point(196, 608)
        Me.MarkersCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.MarkersCheckBox.TabIndex = 15
        Me.MarkersCheckBox.Name = "MarkersCheckBox"
        '
        'BarSplitButton
        '
        Me.BarSplitButton.Location = New System.Drawing.Point(8, 8)
        Me.BarSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.BarSplitButton.TabIndex = 0
        Me.BarSplitButton.Name = "BarSplitButton"
        '
        'BorderCheckBox
        '
        Me.BorderCheckBox.Location = New System.Drawing.Point(196, 8)
        Me.BorderCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.BorderCheckBox.TabIndex = 1
        Me.BorderCheckBox.Name = "BorderCheckBox"
        '
        'PreviewPanel2
        '
        Me.PreviewPanel2.Controls.Add(Me.SettingsPanel2)
        Me.PreviewPanel2.Location = New System.Drawing.Point(8, 40)
        Me.PreviewPanel2.Size = New System.Drawing.Size(376, 40)
        Me.PreviewPanel2.TabIndex = 2
        Me.PreviewPanel2.Name = "PreviewPanel2"
        '
        'SettingsPanel2
        '
        Me.SettingsPanel2.Controls.Add(Me.DataPanel)
        Me.SettingsPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SettingsPanel2.TabIndex = 0
        Me.SettingsPanel2.Name = "SettingsPanel2"
        '
        'DataPanel
        '
        Me.DataPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataPanel.TabIndex = 0
        Me.DataPanel.Name = "DataPanel"
        '
        'StatusPanel2
        '
        Me.StatusPanel2.Controls.Add(Me.AutoScaleCheckBox)
        Me.StatusPanel2.Controls.Add(Me.DecimalsSpin)
        Me.StatusPanel2.Controls.Add(Me.DecimalsLabel2)
        Me.StatusPanel2.Controls.Add(Me.ThemeSplitButton)
        Me.StatusPanel2.Location = New System.Drawing.Point(8, 86)
        Me.StatusPanel2.Size = New System.Drawing.Size(376, 74)
        Me.StatusPanel2.TabIndex = 3
        Me.StatusPanel2.Name = "StatusPanel2"
        '
        'AutoScaleCheckBox
        '
        Me.AutoScaleCheckBox.Location = New System.Drawing.Point(8, 6)
        Me.AutoScaleCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.AutoScaleCheckBox.TabIndex = 0
        Me.AutoScaleCheckBox.Name = "AutoScaleCheckBox"
        '
        'DecimalsSpin
        '
        Me.DecimalsSpin.Location = New System.Drawing.Point(196, 6)
        Me.DecimalsSpin.Size = New System.Drawing.Size(80, 22)
        Me.DecimalsSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.DecimalsSpin.TabIndex = 1
        Me.DecimalsSpin.Name = "DecimalsSpin"
        '
        'DecimalsLabel2
        '
        Me.DecimalsLabel2.Location = New System.Drawing.Point(8, 34)
        Me.DecimalsLabel2.Size = New System.Drawing.Size(180, 20)
        Me.DecimalsLabel2.TabIndex = 2
        Me.DecimalsLabel2.Name = "DecimalsLabel2"
        '
        'ThemeSplitButton
        '
        Me.ThemeSplitButton.Location = New System.Drawing.Point(196, 34)
        Me.ThemeSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ThemeSplitButton.TabIndex = 3
        Me.ThemeSplitButton.Name = "ThemeSplitButton"
        '
        'FooterStripPanel
        '
        Me.FooterStripPanel.Controls.Add(Me.ManualButton)
        Me.FooterStripPanel.Controls.Add(Me.CheckBox01)
        Me.FooterStripPanel.Controls.Add(Me.SpinBox022)
        Me.FooterStripPanel.Controls.Add(Me.Label032)
        Me.FooterStripPanel.Controls.Add(Me.SplitButton04)
        Me.FooterStripPanel.Location = New System.Drawing.Point(8, 166)
        Me.FooterStripPanel.Size = New System.Drawing.Size(376, 106)
        Me.FooterStripPanel.TabIndex = 4
        Me.FooterStripPanel.Name = "FooterStripPanel"
        '
        'SpinValueMenuItem1
        '
        Me.SpinValueMenuItem1.Name = "SpinValueMenuItem1"
        '
        'SpinValueMenuItem2
        '
        Me.SpinValueMenuItem2.Name = "SpinValueMenuItem2"
        '
        'SpinValueMenuItem3
        '
        Me.SpinValueMenuItem3.Name = "SpinValueMenuItem3"
        '
        'SpinValueMenuItem4
        '
        Me.SpinValueMenuItem4.Name = "SpinValueMenuItem4"
        '
        'SpinValueMenuItem5
        '
        Me.SpinValueMenuItem5.Name = "SpinValueMenuItem5"
        '
        'SpinValueMenuItem6
        '
        Me.SpinValueMenuItem6.Name = "SpinValueMenuItem6"
        '
        'SpinValueMenuItem7
        '
        Me.SpinValueMenuItem7.Name = "SpinValueMenuItem7"
        '
        'SpinValueMenuItem8
        '
        Me.SpinValueMenuItem8.Name = "SpinValueMenuItem8"
        '
        'SpinValueMenuItem9
        '
        Me.SpinValueMenuItem9.Name = "SpinValueMenuItem9"
        '
        'SpinValueMenuItem10
        '
        Me.SpinValueMenuItem10.Name = "SpinValueMenuItem10"
        '
        'SpinValueMenuItem11
        '
        Me.SpinValueMenuItem11.Name = "SpinValueMenuItem11"
        '
        'SpinCountMenuItem1
        '
        Me.SpinCountMenuItem1.Name = "SpinCountMenuItem1"
        '
        'SpinCountMenuItem2
        '
        Me.SpinCountMenuItem2.Name = "SpinCountMenuItem2"
        '
        'SpinCountMenuItem3
        '
        Me.SpinCountMenuItem3.Name = "SpinCountMenuItem3"
        '
        'SpinCountMenuItem4
        '
        Me.SpinCountMenuItem4.Name = "SpinCountMenuItem4"
        '
        'SpinCountMenuItem5
        '
        Me.SpinCountMenuItem5.Name = "SpinCountMenuItem5"
        '
        'SpinCountMenuItem6
        '
        Me.SpinCountMenuItem6.Name = "SpinCountMenuItem6"
        '
        'SpinCountMenuItem7
        '
        Me.SpinCountMenuItem7.Name = "SpinCountMenuItem7"
        '
        'SpinCountMenuItem8
        '
        Me.SpinCountMenuItem8.Name = "SpinCountMenuItem8"
        '
        'SpinCountMenuItem9
        '
        Me.SpinCountMenuItem9.Name = "SpinCountMenuItem9"
        '
        'SpinCountMenuItem10
        '
        Me.SpinCountMenuItem10.Name = "SpinCountMenuItem10"
        '
        'SpinCountMenuItem11
        '
        Me.SpinCountMenuItem11.Name = "SpinCountMenuItem11"
        '
        'RefreshMenuItem
        '
        Me.RefreshMenuItem.Name = "RefreshMenuItem"
        '
        'OpenFileMenuItem
        '
        Me.OpenFileMenuItem.Name = "OpenFileMenuItem"
        '
        'ManualButton
        '
        Me.ManualButton.Location = New System.Drawing.Point(8, 6)
        Me.ManualButton.Size = New System.Drawing.Size(90, 26)
        Me.ManualButton.TabIndex = 0
        Me.ManualButton.Name = "ManualButton"
        '
        'ManualMenuItem
        '
        Me.ManualMenuItem.Name = "ManualMenuItem"
        '
        'TutorialMenuItem
        '
        Me.TutorialMenuItem.Name = "TutorialMenuItem"
        '
        'CheckBox01
        '
        Me.CheckBox01.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox01.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox01.TabIndex = 1
        Me.CheckBox01.Name = "CheckBox01"
        '
        'SpinBox022
        '
        Me.SpinBox022.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox022.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox022.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox022.TabIndex = 2
        Me.SpinBox022.Name = "SpinBox022"
        '
        'Label032
        '
        Me.Label032.Location = New System.Drawing.Point(196, 38)
        Me.Label032.Size = New System.Drawing.Size(180, 20)
        Me.Label032.TabIndex = 3
        Me.Label032.Name = "Label032"
        '
        'SplitButton04
        '
        Me.SplitButton04.Location = New System.Drawing.Point(8, 66)
        Me.SplitButton04.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton04.TabIndex = 4
        Me.SplitButton04.Name = "SplitButton04"
        '
        'Panel052
        '
        Me.Panel052.Controls.Add(Me.SplitButton06)
        Me.Panel052.Controls.Add(Me.CheckBox072)
        Me.Panel052.Controls.Add(Me.SpinBox08)
        Me.Panel052.Controls.Add(Me.Label09)
        Me.Panel052.Location = New System.Drawing.Point(8, 278)
        Me.Panel052.Size = New System.Drawing.Size(376, 74)
        Me.Panel052.TabIndex = 5
        Me.Panel052.Name = "Panel052"
        '
        'SplitButton06
        '
        Me.SplitButton06.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton06.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton06.TabIndex = 0
        Me.SplitButton06.Name = "SplitButton06"
        '
        'CheckBox072
        '
        Me.CheckBox072.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox072.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox072.TabIndex = 1
        Me.CheckBox072.Name = "CheckBox072"
        '
        'SpinBox08
        '
        Me.SpinBox08.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox08.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox08.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox08.TabIndex = 2
        Me.SpinBox08.Name = "SpinBox08"
        '
        'Label09
        '
        Me.Label09.Location = New System.Drawing.Point(196, 38)
        Me.Label09.Size = New System.Drawing.Size(180, 20)
        Me.Label09.TabIndex = 3
        Me.Label09.Name = "Label09"
        '
        'Panel103
        '
        Me.Panel103.Controls.Add(Me.SplitButton11)
        Me.Panel103.Controls.Add(Me.Label124)
        Me.Panel103.Controls.Add(Me.SpinBox132)
        Me.Panel103.Controls.Add(Me.CheckBox142)
        Me.Panel103.Controls.Add(Me.HeadingUnderline15)
        Me.Panel103.Location = New System.Drawing.Point(8, 358)
        Me.Panel103.Size = New System.Drawing.Size(376, 88)
        Me.Panel103.TabIndex = 6
        Me.Panel103.Name = "Panel103"
        '
        'SplitButton11
        '
        Me.SplitButton11.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton11.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton11.TabIndex = 0
        Me.SplitButton11.Name = "SplitButton11"
        '
        'Label124
        '
        Me.Label124.Location = New System.Drawing.Point(196, 6)
        Me.Label124.Size = New System.Drawing.Size(180, 20)
        Me.Label124.TabIndex = 1
        Me.Label124.Name = "Label124"
        '
        'SpinBox132
        '
        Me.SpinBox132.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox132.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox132.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox132.TabIndex = 2
        Me.SpinBox132.Name = "SpinBox132"
        '
        'CheckBox142
        '
        Me.CheckBox142.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox142.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox142.TabIndex = 3
        Me.CheckBox142.Name = "CheckBox142"
        '
        'HeadingUnderline15
        '
        Me.HeadingUnderline15.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline15.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline15.TabIndex = 4
        Me.HeadingUnderline15.Name = "HeadingUnderline15"
        '
        'Panel162
        '
        Me.Panel162.Controls.Add(Me.SplitButton17)
        Me.Panel162.Controls.Add(Me.Button182)
        Me.Panel162.Controls.Add(Me.Label19)
        Me.Panel162.Controls.Add(Me.CheckBox203)
        Me.Panel162.Controls.Add(Me.Label21)
        Me.Panel162.Controls.Add(Me.SpinBox222)
        Me.Panel162.Controls.Add(Me.ComboBox232)
        Me.Panel162.Controls.Add(Me.ComboBox242)
        Me.Panel162.Controls.Add(Me.CheckBox252)
        Me.Panel162.Controls.Add(Me.SplitButton26)
        Me.Panel162.Location = New System.Drawing.Point(8, 452)
        Me.Panel162.Size = New System.Drawing.Size(376, 162)
        Me.Panel162.TabIndex = 7
        Me.Panel162.Name = "Panel162"
        '
        'SplitButton17
        '
        Me.SplitButton17.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton17.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton17.TabIndex = 0
        Me.SplitButton17.Name = "SplitButton17"
        '
        'Button182
        '
        Me.Button182.Location = New System.Drawing.Point(196, 6)
        Me.Button182.Size = New System.Drawing.Size(90, 26)
        Me.Button182.TabIndex = 1
        Me.Button182.Name = "Button182"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 38)
        Me.Label19.Size = New System.Drawing.Size(180, 20)
        Me.Label19.TabIndex = 2
        Me.Label19.Name = "Label19"
        '
        'CheckBox203
        '
        Me.CheckBox203.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox203.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox203.TabIndex = 3
        Me.CheckBox203.Name = "CheckBox203"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 66)
        Me.Label21.Size = New System.Drawing.Size(180, 20)
        Me.Label21.TabIndex = 4
        Me.Label21.Name = "Label21"
        '
        'SpinBox222
        '
        Me.SpinBox222.Location = New System.Drawing.Point(196, 66)
        Me.SpinBox222.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox222.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox222.TabIndex = 5
        Me.SpinBox222.Name = "SpinBox222"
        '
        'ComboBox232
        '
        Me.ComboBox232.Location = New System.Drawing.Point(8, 94)
        Me.ComboBox232.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox232.TabIndex = 6
        Me.ComboBox232.Name = "ComboBox232"
        '
        'ComboBox242
        '
        Me.ComboBox242.Location = New System.Drawing.Point(196, 94)
        Me.ComboBox242.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox242.TabIndex = 7
        Me.ComboBox242.Name = "ComboBox242"
        '
        'CheckBox252
        '
        Me.CheckBox252.Location = New System.Drawing.Point(8, 122)
        Me.CheckBox252.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox252.TabIndex = 8
        Me.CheckBox252.Name = "CheckBox252"
        '
        'SplitButton26
        '
        Me.SplitButton26.Location = New System.Drawing.Point(196, 122)
        Me.SplitButton26.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton26.TabIndex = 9
        Me.SplitButton26.Name = "SplitButton26"
        '
        'CheckBox274
        '
        Me.CheckBox274.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox274.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox274.TabIndex = 0
        Me.CheckBox274.Name = "CheckBox274"
        '
        'SplitButton28
        '
        Me.SplitButton28.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton28.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton28.TabIndex = 1
        Me.SplitButton28.Name = "SplitButton28"
        '
        'HeadingUnderline29
        '
        Me.HeadingUnderline29.Location = New System.Drawing.Point(8, 40)
        Me.HeadingUnderline29.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline29.TabIndex = 2
        Me.HeadingUnderline29.Name = "HeadingUnderline29"
        '
        'CheckBox303
        '
        Me.CheckBox303.Location = New System.Drawing.Point(8, 54)
        Me.CheckBox303.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox303.TabIndex = 3
        Me.CheckBox303.Name = "CheckBox303"
        '
        'SplitButton31
        '
        Me.SplitButton31.Location = New System.Drawing.Point(196, 54)
        Me.SplitButton31.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton31.TabIndex = 4
        Me.SplitButton31.Name = "SplitButton31"
        '
        'CheckBox323
        '
        Me.CheckBox323.Location = New System.Drawing.Point(8, 86)
        Me.CheckBox323.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox323.TabIndex = 5
        Me.CheckBox323.Name = "CheckBox323"
        '
        'Panel333
        '
        Me.Panel333.Controls.Add(Me.Label343)
        Me.Panel333.Controls.Add(Me.Button352)
        Me.Panel333.Controls.Add(Me.ComboBox36)
        Me.Panel333.Controls.Add(Me.CheckBox37)
        Me.Panel333.Controls.Add(Me.SplitButton38)
        Me.Panel333.Controls.Add(Me.Label392)
        Me.Panel333.Controls.Add(Me.SpinBox40)
        Me.Panel333.Controls.Add(Me.CheckBox41)
        Me.Panel333.Controls.Add(Me.SplitButton42)
        Me.Panel333.Controls.Add(Me.ComboBox432)
        Me.Panel333.Location = New System.Drawing.Point(8, 114)
        Me.Panel333.Size = New System.Drawing.Size(376, 166)
        Me.Panel333.TabIndex = 6
        Me.Panel333.Name = "Panel333"
        '
        'Label343
        '
        Me.Label343.Location = New System.Drawing.Point(8, 6)
        Me.Label343.Size = New System.Drawing.Size(180, 20)
        Me.Label343.TabIndex = 0
        Me.Label343.Name = "Label343"
        '
        'Button352
        '
        Me.Button352.Location = New System.Drawing.Point(196, 6)
        Me.Button352.Size = New System.Drawing.Size(90, 26)
        Me.Button352.TabIndex = 1
        Me.Button352.Name = "Button352"
        '
        'ComboBox36
        '
        Me.ComboBox36.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox36.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox36.TabIndex = 2
        Me.ComboBox36.Name = "ComboBox36"
        '
        'CheckBox37
        '
        Me.CheckBox37.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox37.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox37.TabIndex = 3
        Me.CheckBox37.Name = "CheckBox37"
        '
        'SplitButton38
        '
        Me.SplitButton38.Location = New System.Drawing.Point(8, 66)
        Me.SplitButton38.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton38.TabIndex = 4
        Me.SplitButton38.Name = "SplitButton38"
        '
        'Label392
        '
        Me.Label392.Location = New System.Drawing.Point(196, 66)
        Me.Label392.Size = New System.Drawing.Size(180, 20)
        Me.Label392.TabIndex = 5
        Me.Label392.Name = "Label392"
        '
        'SpinBox40
        '
        Me.SpinBox40.Location = New System.Drawing.Point(8, 98)
        Me.SpinBox40.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox40.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox40.TabIndex = 6
        Me.SpinBox40.Name = "SpinBox40"
        '
        'CheckBox41
        '
        Me.CheckBox41.Location = New System.Drawing.Point(196, 98)
        Me.CheckBox41.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox41.TabIndex = 7
        Me.CheckBox41.Name = "CheckBox41"
        '
        'SplitButton42
        '
        Me.SplitButton42.Location = New System.Drawing.Point(8, 126)
        Me.SplitButton42.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton42.TabIndex = 8
        Me.SplitButton42.Name = "SplitButton42"
        '
        'ComboBox432
        '
        Me.ComboBox432.Location = New System.Drawing.Point(196, 126)
        Me.ComboBox432.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox432.TabIndex = 9
        Me.ComboBox432.Name = "ComboBox432"
        '
        'CheckBox442
        '
        Me.CheckBox442.Location = New System.Drawing.Point(8, 286)
        Me.CheckBox442.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox442.TabIndex = 7
        Me.CheckBox442.Name = "CheckBox442"
        '
        'SplitButton45
        '
        Me.SplitButton45.Location = New System.Drawing.Point(196, 286)
        Me.SplitButton45.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton45.TabIndex = 8
        Me.SplitButton45.Name = "SplitButton45"
        '
        'HeadingUnderline46
        '
        Me.HeadingUnderline46.Location = New System.Drawing.Point(8, 318)
        Me.HeadingUnderline46.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline46.TabIndex = 9
        Me.HeadingUnderline46.Name = "HeadingUnderline46"
        '
        'CheckBox47
        '
        Me.CheckBox47.Location = New System.Drawing.Point(8, 332)
        Me.CheckBox47.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox47.TabIndex = 10
        Me.CheckBox47.Name = "CheckBox47"
        '
        'SplitButton48
        '
        Me.SplitButton48.Location = New System.Drawing.Point(196, 332)
        Me.SplitButton48.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton48.TabIndex = 11
        Me.SplitButton48.Name = "SplitButton48"
        '
        'CheckBox49
        '
        Me.CheckBox49.Location = New System.Drawing.Point(8, 364)
        Me.CheckBox49.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox49.TabIndex = 12
        Me.CheckBox49.Name = "CheckBox49"
        '
        'Panel502
        '
        Me.Panel502.Controls.Add(Me.Label51)
        Me.Panel502.Controls.Add(Me.Button523)
        Me.Panel502.Controls.Add(Me.ComboBox532)
        Me.Panel502.Controls.Add(Me.CheckBox54)
        Me.Panel502.Controls.Add(Me.SplitButton55)
        Me.Panel502.Controls.Add(Me.Label56)
        Me.Panel502.Controls.Add(Me.SpinBox57)
        Me.Panel502.Controls.Add(Me.CheckBox582)
        Me.Panel502.Controls.Add(Me.SplitButton59)
        Me.Panel502.Controls.Add(Me.ComboBox602)
        Me.Panel502.Location = New System.Drawing.Point(8, 392)
        Me.Panel502.Size = New System.Drawing.Size(376, 166)
        Me.Panel502.TabIndex = 13
        Me.Panel502.Name = "Panel502"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(8, 6)
        Me.Label51.Size = New System.Drawing.Size(180, 20)
        Me.Label51.TabIndex = 0
        Me.Label51.Name = "Label51"
        '
        'Button523
        '
        Me.Button523.Location = New System.Drawing.Point(196, 6)
        Me.Button523.Size = New System.Drawing.Size(90, 26)
        Me.Button523.TabIndex = 1
        Me.Button523.Name = "Button523"
        '
        'ComboBox532
        '
        Me.ComboBox532.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox532.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox532.TabIndex = 2
        Me.ComboBox532.Name = "ComboBox532"
        '
        'CheckBox54
        '
        Me.CheckBox54.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox54.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox54.TabIndex = 3
        Me.CheckBox54.Name = "CheckBox54"
        '
        'SplitButton55
        '
        Me.SplitButton55.Location = New System.Drawing.Point(8, 66)
        Me.SplitButton55.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton55.TabIndex = 4
        Me.SplitButton55.Name = "SplitButton55"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(196, 66)
        Me.Label56.Size = New System.Drawing.Size(180, 20)
        Me.Label56.TabIndex = 5
        Me.Label56.Name = "Label56"
        '
        'SpinBox57
        '
        Me.SpinBox57.Location = New System.Drawing.Point(8, 98)
        Me.SpinBox57.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox57.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox57.TabIndex = 6
        Me.SpinBox57.Name = "SpinBox57"
        '
        'CheckBox582
        '
        Me.CheckBox582.Location = New System.Drawing.Point(196, 98)
        Me.CheckBox582.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox582.TabIndex = 7
        Me.CheckBox582.Name = "CheckBox582"
        '
        'SplitButton59
        '
        Me.SplitButton59.Location = New System.Drawing.Point(8, 126)
        Me.SplitButton59.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton59.TabIndex = 8
        Me.SplitButton59.Name = "SplitButton59"
        '
        'ComboBox602
        '
        Me.ComboBox602.Location = New System.Drawing.Point(196, 126)
        Me.ComboBox602.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox602.TabIndex = 9
        Me.ComboBox602.Name = "ComboBox602"
        '
        'SplitButton61
        '
        Me.SplitButton61.Location = New System.Drawing.Point(8, 564)
        Me.SplitButton61.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton61.TabIndex = 14
        Me.SplitButton61.Name = "SplitButton61"
        '
        'CheckBox622
        '
        Me.CheckBox622.Location = New System.Drawing.Point(196, 564)
        Me.CheckBox622.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox622.TabIndex = 15
        Me.CheckBox622.Name = "CheckBox622"
        '
        'HeadingUnderline63
        '
        Me.HeadingUnderline63.Location = New System.Drawing.Point(8, 596)
        Me.HeadingUnderline63.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline63.TabIndex = 16
        Me.HeadingUnderline63.Name = "HeadingUnderline63"
        '
        'CheckBox64
        '
        Me.CheckBox64.Location = New System.Drawing.Point(8, 610)
        Me.CheckBox64.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox64.TabIndex = 17
        Me.CheckBox64.Name = "CheckBox64"
        '
        'CheckBox65
        '
        Me.CheckBox65.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox65.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox65.TabIndex = 0
        Me.CheckBox65.Name = "CheckBox65"
        '
        'SplitButton66
        '
        Me.SplitButton66.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton66.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton66.TabIndex = 1
        Me.SplitButton66.Name = "SplitButton66"
        '
        'Panel672
        '
        Me.Panel672.Controls.Add(Me.Label682)
        Me.Panel672.Controls.Add(Me.Button693)
        Me.Panel672.Controls.Add(Me.ComboBox70)
        Me.Panel672.Controls.Add(Me.SplitButton71)
        Me.Panel672.Controls.Add(Me.CheckBox722)
        Me.Panel672.Controls.Add(Me.Label732)
        Me.Panel672.Controls.Add(Me.CheckBox74)
        Me.Panel672.Controls.Add(Me.SpinBox75)
        Me.Panel672.Controls.Add(Me.ComboBox76)
        Me.Panel672.Controls.Add(Me.SplitButton77)
        Me.Panel672.Location = New System.Drawing.Point(8, 40)
        Me.Panel672.Size = New System.Drawing.Size(376, 166)
        Me.Panel672.TabIndex = 2
        Me.Panel672.Name = "Panel672"
        '
        'Label682
        '
        Me.Label682.Location = New System.Drawing.Point(8, 6)
        Me.Label682.Size = New System.Drawing.Size(180, 20)
        Me.Label682.TabIndex = 0
        Me.Label682.Name = "Label682"
        '
        'Button693
        '
        Me.Button693.Location = New System.Drawing.Point(196, 6)
        Me.Button693.Size = New System.Drawing.Size(90, 26)
        Me.Button693.TabIndex = 1
        Me.Button693.Name = "Button693"
        '
        'ComboBox70
        '
        Me.ComboBox70.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox70.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox70.TabIndex = 2
        Me.ComboBox70.Name = "ComboBox70"
        '
        'SplitButton71
        '
        Me.SplitButton71.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton71.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton71.TabIndex = 3
        Me.SplitButton71.Name = "SplitButton71"
        '
        'CheckBox722
        '
        Me.CheckBox722.Location = New System.Drawing.Point(8, 70)
        Me.CheckBox722.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox722.TabIndex = 4
        Me.CheckBox722.Name = "CheckBox722"
        '
        'Label732
        '
        Me.Label732.Location = New System.Drawing.Point(196, 70)
        Me.Label732.Size = New System.Drawing.Size(180, 20)
        Me.Label732.TabIndex = 5
        Me.Label732.Name = "Label732"
        '
        'CheckBox74
        '
        Me.CheckBox74.Location = New System.Drawing.Point(8, 98)
        Me.CheckBox74.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox74.TabIndex = 6
        Me.CheckBox74.Name = "CheckBox74"
        '
        'SpinBox75
        '
        Me.SpinBox75.Location = New System.Drawing.Point(196, 98)
        Me.SpinBox75.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox75.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox75.TabIndex = 7
        Me.SpinBox75.Name = "SpinBox75"
        '
        'ComboBox76
        '
        Me.ComboBox76.Location = New System.Drawing.Point(8, 126)
        Me.ComboBox76.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox76.TabIndex = 8
        Me.ComboBox76.Name = "ComboBox76"
        '
        'SplitButton77
        '
        Me.SplitButton77.Location = New System.Drawing.Point(196, 126)
        Me.SplitButton77.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton77.TabIndex = 9
        Me.SplitButton77.Name = "SplitButton77"
        '
        'HeadingUnderline78
        '
        Me.HeadingUnderline78.Location = New System.Drawing.Point(8, 212)
        Me.HeadingUnderline78.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline78.TabIndex = 3
        Me.HeadingUnderline78.Name = "HeadingUnderline78"
        '
        'CheckBox79
        '
        Me.CheckBox79.Location = New System.Drawing.Point(8, 226)
        Me.CheckBox79.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox79.TabIndex = 4
        Me.CheckBox79.Name = "CheckBox79"
        '
        'CheckBox80
        '
        Me.CheckBox80.Location = New System.Drawing.Point(196, 226)
        Me.CheckBox80.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox80.TabIndex = 5
        Me.CheckBox80.Name = "CheckBox80"
        '
        'SplitButton81
        '
        Me.SplitButton81.Location = New System.Drawing.Point(8, 254)
        Me.SplitButton81.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton81.TabIndex = 6
        Me.SplitButton81.Name = "SplitButton81"
        '
        'CheckBox822
        '
        Me.CheckBox822.Location = New System.Drawing.Point(196, 254)
        Me.CheckBox822.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox822.TabIndex = 7
        Me.CheckBox822.Name = "CheckBox822"
        '
        'SplitButton14
        '
        Me.SplitButton14.Location = New System.Drawing.Point(8, 286)
        Me.SplitButton14.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton14.TabIndex = 8
        Me.SplitButton14.Name = "SplitButton14"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(196, 286)
        Me.Label25.Size = New System.Drawing.Size(180, 20)
        Me.Label25.TabIndex = 9
        Me.Label25.Name = "Label25"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 318)
        Me.Label38.Size = New System.Drawing.Size(180, 20)
        Me.Label38.TabIndex = 10
        Me.Label38.Name = "Label38"
        '
        'ComboBox44
        '
        Me.ComboBox44.Location = New System.Drawing.Point(196, 318)
        Me.ComboBox44.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox44.TabIndex = 11
        Me.ComboBox44.Name = "ComboBox44"
        '
        'Button54
        '
        Me.Button54.Location = New System.Drawing.Point(8, 346)
        Me.Button54.Size = New System.Drawing.Size(90, 26)
        Me.Button54.TabIndex = 12
        Me.Button54.Name = "Button54"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(196, 346)
        Me.Label64.Size = New System.Drawing.Size(180, 20)
        Me.Label64.TabIndex = 13
        Me.Label64.Name = "Label64"
        '
        'ComboBox72
        '
        Me.ComboBox72.Location = New System.Drawing.Point(8, 378)
        Me.ComboBox72.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox72.TabIndex = 14
        Me.ComboBox72.Name = "ComboBox72"
        '
        'Button83
        '
        Me.Button83.Location = New System.Drawing.Point(196, 378)
        Me.Button83.Size = New System.Drawing.Size(90, 26)
        Me.Button83.TabIndex = 15
        Me.Button83.Name = "Button83"
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(8, 410)
        Me.Label93.Size = New System.Drawing.Size(180, 20)
        Me.Label93.TabIndex = 16
        Me.Label93.Name = "Label93"
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(196, 410)
        Me.ComboBox10.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox10.TabIndex = 17
        Me.ComboBox10.Name = "ComboBox10"
        '
        'Button114
        '
        Me.Button114.Location = New System.Drawing.Point(8, 438)
        Me.Button114.Size = New System.Drawing.Size(90, 26)
        Me.Button114.TabIndex = 18
        Me.Button114.Name = "Button114"
        '
        'Label125
        '
        Me.Label125.Location = New System.Drawing.Point(196, 438)
        Me.Label125.Size = New System.Drawing.Size(180, 20)
        Me.Label125.TabIndex = 19
        Me.Label125.Name = "Label125"
        '
        'ComboBox132
        '
        Me.ComboBox132.Location = New System.Drawing.Point(8, 470)
        Me.ComboBox132.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox132.TabIndex = 20
        Me.ComboBox132.Name = "ComboBox132"
        '
        'Button143
        '
        Me.Button143.Location = New System.Drawing.Point(196, 470)
        Me.Button143.Size = New System.Drawing.Size(90, 26)
        Me.Button143.TabIndex = 21
        Me.Button143.Name = "Button143"
        '
        'Label153
        '
        Me.Label153.Location = New System.Drawing.Point(8, 502)
        Me.Label153.Size = New System.Drawing.Size(180, 20)
        Me.Label153.TabIndex = 22
        Me.Label153.Name = "Label153"
        '
        'ComboBox16
        '
        Me.ComboBox16.Location = New System.Drawing.Point(196, 502)
        Me.ComboBox16.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox16.TabIndex = 23
        Me.ComboBox16.Name = "ComboBox16"
        '
        'Button175
        '
        Me.Button175.Location = New System.Drawing.Point(8, 530)
        Me.Button175.Size = New System.Drawing.Size(90, 26)
        Me.Button175.TabIndex = 24
        Me.Button175.Name = "Button175"
        '
        'Label182
        '
        Me.Label182.Location = New System.Drawing.Point(196, 530)
        Me.Label182.Size = New System.Drawing.Size(180, 20)
        Me.Label182.TabIndex = 25
        Me.Label182.Name = "Label182"
        '
        'ComboBox19
        '
        Me.ComboBox19.Location = New System.Drawing.Point(8, 562)
        Me.ComboBox19.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox19.TabIndex = 26
        Me.ComboBox19.Name = "ComboBox19"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(196, 562)
        Me.Label20.Size = New System.Drawing.Size(180, 20)
        Me.Label20.TabIndex = 27
        Me.Label20.Name = "Label20"
        '
        'ComboBox212
        '
        Me.ComboBox212.Location = New System.Drawing.Point(8, 8)
        Me.ComboBox212.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox212.TabIndex = 0
        Me.ComboBox212.Name = "ComboBox212"
        '
        'Label222
        '
        Me.Label222.Location = New System.Drawing.Point(196, 8)
        Me.Label222.Size = New System.Drawing.Size(180, 20)
        Me.Label222.TabIndex = 1
        Me.Label222.Name = "Label222"
        '
        'ComboBox233
        '
        Me.ComboBox233.Location = New System.Drawing.Point(8, 36)
        Me.ComboBox233.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox233.TabIndex = 2
        Me.ComboBox233.Name = "ComboBox233"
        '
        'Label242
        '
        Me.Label242.Location = New System.Drawing.Point(196, 36)
        Me.Label242.Size = New System.Drawing.Size(180, 20)
        Me.Label242.TabIndex = 3
        Me.Label242.Name = "Label242"
        '
        'ComboBox252
        '
        Me.ComboBox252.Location = New System.Drawing.Point(8, 64)
        Me.ComboBox252.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox252.TabIndex = 4
        Me.ComboBox252.Name = "ComboBox252"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(196, 64)
        Me.Label26.Size = New System.Drawing.Size(180, 20)
        Me.Label26.TabIndex = 5
        Me.Label26.Name = "Label26"
        '
        'ComboBox27
        '
        Me.ComboBox27.Location = New System.Drawing.Point(8, 92)
        Me.ComboBox27.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox27.TabIndex = 6
        Me.ComboBox27.Name = "ComboBox27"
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(196, 92)
        Me.Button28.Size = New System.Drawing.Size(90, 26)
        Me.Button28.TabIndex = 7
        Me.Button28.Name = "Button28"
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(8, 124)
        Me.Button29.Size = New System.Drawing.Size(90, 26)
        Me.Button29.TabIndex = 8
        Me.Button29.Name = "Button29"
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(196, 124)
        Me.Button30.Size = New System.Drawing.Size(90, 26)
        Me.Button30.TabIndex = 9
        Me.Button30.Name = "Button30"
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(8, 156)
        Me.Button31.Size = New System.Drawing.Size(90, 26)
        Me.Button31.TabIndex = 10
        Me.Button31.Name = "Button31"
        '
        'Button322
        '
        Me.Button322.Location = New System.Drawing.Point(196, 156)
        Me.Button322.Size = New System.Drawing.Size(90, 26)
        Me.Button322.TabIndex = 11
        Me.Button322.Name = "Button322"
        '
        'Button332
        '
        Me.Button332.Location = New System.Drawing.Point(8, 188)
        Me.Button332.Size = New System.Drawing.Size(90, 26)
        Me.Button332.TabIndex = 12
        Me.Button332.Name = "Button332"
        '
        'CheckedListBox34
        '
        Me.CheckedListBox34.Location = New System.Drawing.Point(8, 220)
        Me.CheckedListBox34.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox34.TabIndex = 13
        Me.CheckedListBox34.Name = "CheckedListBox34"
        '
        'Button353
        '
        Me.Button353.Location = New System.Drawing.Point(8, 306)
        Me.Button353.Size = New System.Drawing.Size(90, 26)
        Me.Button353.TabIndex = 14
        Me.Button353.Name = "Button353"
        '
        'Panel36
        '
        Me.Panel36.Controls.Add(Me.Label372)
        Me.Panel36.Controls.Add(Me.ComboBox38)
        Me.Panel36.Controls.Add(Me.Button392)
        Me.Panel36.Controls.Add(Me.Button40)
        Me.Panel36.Controls.Add(Me.CheckBox412)
        Me.Panel36.Location = New System.Drawing.Point(8, 338)
        Me.Panel36.Size = New System.Drawing.Size(376, 102)
        Me.Panel36.TabIndex = 15
        Me.Panel36.Name = "Panel36"
        '
        'Label372
        '
        Me.Label372.Location = New System.Drawing.Point(8, 6)
        Me.Label372.Size = New System.Drawing.Size(180, 20)
        Me.Label372.TabIndex = 0
        Me.Label372.Name = "Label372"
        '
        'ComboBox38
        '
        Me.ComboBox38.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox38.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox38.TabIndex = 1
        Me.ComboBox38.Name = "ComboBox38"
        '
        'Button392
        '
        Me.Button392.Location = New System.Drawing.Point(8, 34)
        Me.Button392.Size = New System.Drawing.Size(90, 26)
        Me.Button392.TabIndex = 2
        Me.Button392.Name = "Button392"
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(196, 34)
        Me.Button40.Size = New System.Drawing.Size(90, 26)
        Me.Button40.TabIndex = 3
        Me.Button40.Name = "Button40"
        '
        'CheckBox412
        '
        Me.CheckBox412.Location = New System.Drawing.Point(8, 66)
        Me.CheckBox412.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox412.TabIndex = 4
        Me.CheckBox412.Name = "CheckBox412"
        '
        'Panel422
        '
        Me.Panel422.Controls.Add(Me.Label432)
        Me.Panel422.Controls.Add(Me.SpinBox442)
        Me.Panel422.Controls.Add(Me.SpinBox45)
        Me.Panel422.Controls.Add(Me.HeadingUnderline462)
        Me.Panel422.Location = New System.Drawing.Point(8, 446)
        Me.Panel422.Size = New System.Drawing.Size(376, 84)
        Me.Panel422.TabIndex = 16
        Me.Panel422.Name = "Panel422"
        '
        'Label432
        '
        Me.Label432.Location = New System.Drawing.Point(8, 6)
        Me.Label432.Size = New System.Drawing.Size(180, 20)
        Me.Label432.TabIndex = 0
        Me.Label432.Name = "Label432"
        '
        'SpinBox442
        '
        Me.SpinBox442.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox442.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox442.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox442.TabIndex = 1
        Me.SpinBox442.Name = "SpinBox442"
        '
        'SpinBox45
        '
        Me.SpinBox45.Location = New System.Drawing.Point(8, 34)
        Me.SpinBox45.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox45.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox45.TabIndex = 2
        Me.SpinBox45.Name = "SpinBox45"
        '
        'HeadingUnderline462
        '
        Me.HeadingUnderline462.Location = New System.Drawing.Point(8, 62)
        Me.HeadingUnderline462.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline462.TabIndex = 3
        Me.HeadingUnderline462.Name = "HeadingUnderline462"
        '
        'Panel47
        '
        Me.Panel47.Controls.Add(Me.Label482)
        Me.Panel47.Controls.Add(Me.SpinBox492)
        Me.Panel47.Controls.Add(Me.TextBox502)
        Me.Panel47.Controls.Add(Me.Label512)
        Me.Panel47.Controls.Add(Me.Label523)
        Me.Panel47.Controls.Add(Me.Label533)
        Me.Panel47.Controls.Add(Me.Label542)
        Me.Panel47.Controls.Add(Me.SpinBox55)
        Me.Panel47.Controls.Add(Me.Label562)
        Me.Panel47.Controls.Add(Me.TextBox572)
        Me.Panel47.Location = New System.Drawing.Point(8, 536)
        Me.Panel47.Size = New System.Drawing.Size(376, 152)
        Me.Panel47.TabIndex = 17
        Me.Panel47.Name = "Panel47"
        '
        'Label482
        '
        Me.Label482.Location = New System.Drawing.Point(8, 6)
        Me.Label482.Size = New System.Drawing.Size(180, 20)
        Me.Label482.TabIndex = 0
        Me.Label482.Name = "Label482"
        '
        'SpinBox492
        '
        Me.SpinBox492.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox492.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox492.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox492.TabIndex = 1
        Me.SpinBox492.Name = "SpinBox492"
        '
        'TextBox502
        '
        Me.TextBox502.Location = New System.Drawing.Point(8, 34)
        Me.TextBox502.Size = New System.Drawing.Size(180, 22)
        Me.TextBox502.TabIndex = 2
        Me.TextBox502.Name = "TextBox502"
        '
        'Label512
        '
        Me.Label512.Location = New System.Drawing.Point(196, 34)
        Me.Label512.Size = New System.Drawing.Size(180, 20)
        Me.Label512.TabIndex = 3
        Me.Label512.Name = "Label512"
        '
        'Label523
        '
        Me.Label523.Location = New System.Drawing.Point(8, 62)
        Me.Label523.Size = New System.Drawing.Size(180, 20)
        Me.Label523.TabIndex = 4
        Me.Label523.Name = "Label523"
        '
        'Label533
        '
        Me.Label533.Location = New System.Drawing.Point(196, 62)
        Me.Label533.Size = New System.Drawing.Size(180, 20)
        Me.Label533.TabIndex = 5
        Me.Label533.Name = "Label533"
        '
        'Label542
        '
        Me.Label542.Location = New System.Drawing.Point(8, 88)
        Me.Label542.Size = New System.Drawing.Size(180, 20)
        Me.Label542.TabIndex = 6
        Me.Label542.Name = "Label542"
        '
        'SpinBox55
        '
        Me.SpinBox55.Location = New System.Drawing.Point(196, 88)
        Me.SpinBox55.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox55.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox55.TabIndex = 7
        Me.SpinBox55.Name = "SpinBox55"
        '
        'Label562
        '
        Me.Label562.Location = New System.Drawing.Point(8, 116)
        Me.Label562.Size = New System.Drawing.Size(180, 20)
        Me.Label562.TabIndex = 8
        Me.Label562.Name = "Label562"
        '
        'TextBox572
        '
        Me.TextBox572.Location = New System.Drawing.Point(196, 116)
        Me.TextBox572.Size = New System.Drawing.Size(180, 22)
        Me.TextBox572.TabIndex = 9
        Me.TextBox572.Name = "TextBox572"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(8, 694)
        Me.Label58.Size = New System.Drawing.Size(180, 20)
        Me.Label58.TabIndex = 18
        Me.Label58.Name = "Label58"
        '
        'SpinBox59
        '
        Me.SpinBox59.Location = New System.Drawing.Point(8, 8)
        Me.SpinBox59.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox59.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox59.TabIndex = 0
        Me.SpinBox59.Name = "SpinBox59"
        '
        'Button602
        '
        Me.Button602.Location = New System.Drawing.Point(196, 8)
        Me.Button602.Size = New System.Drawing.Size(90, 26)
        Me.Button602.TabIndex = 1
        Me.Button602.Name = "Button602"
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(8, 40)
        Me.TextBox61.Size = New System.Drawing.Size(180, 22)
        Me.TextBox61.TabIndex = 2
        Me.TextBox61.Name = "TextBox61"
        '
        'Label623
        '
        Me.Label623.Location = New System.Drawing.Point(196, 40)
        Me.Label623.Size = New System.Drawing.Size(180, 20)
        Me.Label623.TabIndex = 3
        Me.Label623.Name = "Label623"
        '
        'Label632
        '
        Me.Label632.Location = New System.Drawing.Point(8, 68)
        Me.Label632.Size = New System.Drawing.Size(180, 20)
        Me.Label632.TabIndex = 4
        Me.Label632.Name = "Label632"
        '
        'Label642
        '
        Me.Label642.Location = New System.Drawing.Point(196, 68)
        Me.Label642.Size = New System.Drawing.Size(180, 20)
        Me.Label642.TabIndex = 5
        Me.Label642.Name = "Label642"
        '
        'Label652
        '
        Me.Label652.Location = New System.Drawing.Point(8, 94)
        Me.Label652.Size = New System.Drawing.Size(180, 20)
        Me.Label652.TabIndex = 6
        Me.Label652.Name = "Label652"
        '
        'Label662
        '
        Me.Label662.Location = New System.Drawing.Point(196, 94)
        Me.Label662.Size = New System.Drawing.Size(180, 20)
        Me.Label662.TabIndex = 7
        Me.Label662.Name = "Label662"
        '
        'Label673
        '
        Me.Label673.Location = New System.Drawing.Point(8, 120)
        Me.Label673.Size = New System.Drawing.Size(180, 20)
        Me.Label673.TabIndex = 8
        Me.Label673.Name = "Label673"
        '
        'Label683
        '
        Me.Label683.Location = New System.Drawing.Point(196, 120)
        Me.Label683.Size = New System.Drawing.Size(180, 20)
        Me.Label683.TabIndex = 9
        Me.Label683.Name = "Label683"
        '
        'Panel692
        '
        Me.Panel692.Controls.Add(Me.HeadingUnderline70)
        Me.Panel692.Controls.Add(Me.Label71)
        Me.Panel692.Controls.Add(Me.Label722)
        Me.Panel692.Controls.Add(Me.SpinBox73)
        Me.Panel692.Controls.Add(Me.Label742)
        Me.Panel692.Controls.Add(Me.SpinBox752)
        Me.Panel692.Controls.Add(Me.Label76)
        Me.Panel692.Controls.Add(Me.Label77)
        Me.Panel692.Controls.Add(Me.CheckBox78)
        Me.Panel692.Location = New System.Drawing.Point(8, 146)
        Me.Panel692.Size = New System.Drawing.Size(376, 138)
        Me.Panel692.TabIndex = 10
        Me.Panel692.Name = "Panel692"
        '
        'HeadingUnderline70
        '
        Me.HeadingUnderline70.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline70.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline70.TabIndex = 0
        Me.HeadingUnderline70.Name = "HeadingUnderline70"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(8, 20)
        Me.Label71.Size = New System.Drawing.Size(180, 20)
        Me.Label71.TabIndex = 1
        Me.Label71.Name = "Label71"
        '
        'Label722
        '
        Me.Label722.Location = New System.Drawing.Point(196, 20)
        Me.Label722.Size = New System.Drawing.Size(180, 20)
        Me.Label722.TabIndex = 2
        Me.Label722.Name = "Label722"
        '
        'SpinBox73
        '
        Me.SpinBox73.Location = New System.Drawing.Point(8, 46)
        Me.SpinBox73.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox73.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox73.TabIndex = 3
        Me.SpinBox73.Name = "SpinBox73"
        '
        'Label742
        '
        Me.Label742.Location = New System.Drawing.Point(196, 46)
        Me.Label742.Size = New System.Drawing.Size(180, 20)
        Me.Label742.TabIndex = 4
        Me.Label742.Name = "Label742"
        '
        'SpinBox752
        '
        Me.SpinBox752.Location = New System.Drawing.Point(8, 74)
        Me.SpinBox752.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox752.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox752.TabIndex = 5
        Me.SpinBox752.Name = "SpinBox752"
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(196, 74)
        Me.Label76.Size = New System.Drawing.Size(180, 20)
        Me.Label76.TabIndex = 6
        Me.Label76.Name = "Label76"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(8, 102)
        Me.Label77.Size = New System.Drawing.Size(180, 20)
        Me.Label77.TabIndex = 7
        Me.Label77.Name = "Label77"
        '
        'CheckBox78
        '
        Me.CheckBox78.Location = New System.Drawing.Point(196, 102)
        Me.CheckBox78.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox78.TabIndex = 8
        Me.CheckBox78.Name = "CheckBox78"
        '
        'Panel793
        '
        Me.Panel793.Controls.Add(Me.Label80)
        Me.Panel793.Controls.Add(Me.Label81)
        Me.Panel793.Location = New System.Drawing.Point(8, 290)
        Me.Panel793.Size = New System.Drawing.Size(376, 40)
        Me.Panel793.TabIndex = 11
        Me.Panel793.Name = "Panel793"
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(8, 6)
        Me.Label80.Size = New System.Drawing.Size(180, 20)
        Me.Label80.TabIndex = 0
        Me.Label80.Name = "Label80"
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(196, 6)
        Me.Label81.Size = New System.Drawing.Size(180, 20)
        Me.Label81.TabIndex = 1
        Me.Label81.Name = "Label81"
        '
        'GSPlotFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.FormBackPanel)
        Me.Controls.Add(Me.MainMenu)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "GSPlotFrm"
        Me.Panel793.ResumeLayout(False)
        CType(Me.SpinBox752, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox73, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel692.ResumeLayout(False)
        CType(Me.SpinBox59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox492, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel47.ResumeLayout(False)
        CType(Me.SpinBox45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox442, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel422.ResumeLayout(False)
        Me.Panel36.ResumeLayout(False)
        CType(Me.SpinBox75, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel672.ResumeLayout(False)
        CType(Me.SpinBox57, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel502.ResumeLayout(False)
        CType(Me.SpinBox40, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel333.ResumeLayout(False)
        CType(Me.SpinBox222, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel162.ResumeLayout(False)
        CType(Me.SpinBox132, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel103.ResumeLayout(False)
        CType(Me.SpinBox08, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel052.ResumeLayout(False)
        CType(Me.SpinBox022, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterStripPanel.ResumeLayout(False)
        CType(Me.DecimalsSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusPanel2.ResumeLayout(False)
        Me.SettingsPanel2.ResumeLayout(False)
        Me.PreviewPanel2.ResumeLayout(False)
        Me.LegendPanel.ResumeLayout(False)
        Me.SeriesPanel.ResumeLayout(False)
        CType(Me.MaxValueSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinValueSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AxisPanel.ResumeLayout(False)
        Me.ButtonsPanel2.ResumeLayout(False)
        Me.FooterPanel4.ResumeLayout(False)
        Me.MainMenu.ResumeLayout(False)
        Me.ContentPanel2.ResumeLayout(False)
        Me.OptionsPanel4.ResumeLayout(False)
        Me.StatusPanel.ResumeLayout(False)
        Me.FooterBorderPanel2.ResumeLayout(False)
        Me.FooterPanel3.ResumeLayout(False)
        Me.CurvedPanel.ResumeLayout(False)
        Me.PlotHostPanel.ResumeLayout(False)
        CType(Me.PlotPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlotPanel.ResumeLayout(False)
        Me.PlotBorderPanel.ResumeLayout(False)
        Me.MainSplitContainer2.Panel1.ResumeLayout(False)
        Me.MainSplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreviewHostPanel.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        Me.ExportPanel.ResumeLayout(False)
        Me.ButtonsPanel.ResumeLayout(False)
        Me.OptionsPanel3.ResumeLayout(False)
        CType(Me.ScaleSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel812.ResumeLayout(False)
        Me.Panel69.ResumeLayout(False)
        Me.Panel612.ResumeLayout(False)
        Me.Panel572.ResumeLayout(False)
        Me.Panel55.ResumeLayout(False)
        Me.Panel492.ResumeLayout(False)
        Me.Panel442.ResumeLayout(False)
        Me.Tab33.ResumeLayout(False)
        Me.Tab27.ResumeLayout(False)
        Me.Panel254.ResumeLayout(False)
        Me.Tab24.ResumeLayout(False)
        Me.Tabs23.ResumeLayout(False)
        Me.Panel223.ResumeLayout(False)
        Me.Panel202.ResumeLayout(False)
        Me.Panel09.ResumeLayout(False)
        Me.Panel05.ResumeLayout(False)
        Me.Panel03.ResumeLayout(False)
        Me.Panel01.ResumeLayout(False)
        Me.Panel822.ResumeLayout(False)
        CType(Me.SpinBox81, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel80.ResumeLayout(False)
        Me.Panel79.ResumeLayout(False)
        Me.Panel722.ResumeLayout(False)
        Me.Panel66.ResumeLayout(False)
        Me.Panel65.ResumeLayout(False)
        Me.Panel64.ResumeLayout(False)
        Me.Panel622.ResumeLayout(False)
        Me.Panel61.ResumeLayout(False)
        Me.Panel59.ResumeLayout(False)
        Me.Panel58.ResumeLayout(False)
        Me.Panel56.ResumeLayout(False)
        Me.TabPage55.ResumeLayout(False)
        Me.Panel54.ResumeLayout(False)
        Me.TabPage53.ResumeLayout(False)
        Me.Panel50.ResumeLayout(False)
        CType(Me.SpinBox49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox41, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel332.ResumeLayout(False)
        Me.Panel302.ResumeLayout(False)
        Me.Panel262.ResumeLayout(False)
        Me.Panel252.ResumeLayout(False)
        Me.Panel212.ResumeLayout(False)
        Me.Panel152.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.PanelNinth.ResumeLayout(False)
        Me.PanelEighth.ResumeLayout(False)
        Me.PanelSeventh.ResumeLayout(False)
        Me.PanelSixth.ResumeLayout(False)
        CType(Me.SpinBoxThird, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFifth.ResumeLayout(False)
        Me.TabPageThird.ResumeLayout(False)
        Me.PanelFourth.ResumeLayout(False)
        Me.PanelThird.ResumeLayout(False)
        Me.TabPageSecond.ResumeLayout(False)
        Me.TabPageFirst.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.PanelSecond.ResumeLayout(False)
        CType(Me.SpinBoxSecond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFirst.ResumeLayout(False)
        CType(Me.SpinBoxFirst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SeriesContextMenu.ResumeLayout(False)
        CType(Me.YMaxSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YMinSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XMaxSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XMinSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlotContextMenu.ResumeLayout(False)
        Me.FooterPanel2.ResumeLayout(False)
        CType(Me.StepSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsPanel2.ResumeLayout(False)
        CType(Me.MaximumSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinimumSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SummaryPanel.ResumeLayout(False)
        Me.FourthHeaderPanel.ResumeLayout(False)
        Me.FourthTab.ResumeLayout(False)
        Me.Section8Panel.ResumeLayout(False)
        Me.Section7Panel.ResumeLayout(False)
        Me.Section6Panel.ResumeLayout(False)
        Me.Section5Panel.ResumeLayout(False)
        Me.Section4Panel.ResumeLayout(False)
        Me.Section3Panel.ResumeLayout(False)
        Me.Section2Panel.ResumeLayout(False)
        Me.Section1Panel.ResumeLayout(False)
        Me.SecondHeaderPanel.ResumeLayout(False)
        Me.FirstHeaderPanel.ResumeLayout(False)
        Me.ThirdTab.ResumeLayout(False)
        Me.SecondTab.ResumeLayout(False)
        Me.FirstTab.ResumeLayout(False)
        Me.Panel33.ResumeLayout(False)
        Me.Panel322.ResumeLayout(False)
        Me.Panel30.ResumeLayout(False)
        Me.Panel29.ResumeLayout(False)
        Me.Panel27.ResumeLayout(False)
        Me.Panel26.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel222.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel82.ResumeLayout(False)
        Me.Panel72.ResumeLayout(False)
        Me.Panel62.ResumeLayout(False)
        Me.Panel52.ResumeLayout(False)
        Me.PanelBlueBorder1.ResumeLayout(False)
        Me.PanelLabelTop12.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        CType(Me.SpinBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel42.ResumeLayout(False)
        Me.Panel32.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.PanelLabelTop2.ResumeLayout(False)
        Me.TabPage22.ResumeLayout(False)
        Me.PanelLabelTop1.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel123.ResumeLayout(False)
        Me.SettingsPanel.ResumeLayout(False)
        Me.OptionsPanel.ResumeLayout(False)
        Me.TitleBarPanel.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabLabelPanel8.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabLabelPanel7.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabLabelPanel5.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabLabelPanel4.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabLabelPanel2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabLabelPanel1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.MainTabControl.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderBorderPanel.ResumeLayout(False)
        Me.DetailSplitContainer.Panel1.ResumeLayout(False)
        Me.DetailSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.DetailSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FormBackPanel.ResumeLayout(False)
        Me.plotPanel2.ResumeLayout(False)
        CType(Me.okSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupPanel.ResumeLayout(False)
        Me.panel823.ResumeLayout(False)
        Me.panel802.ResumeLayout(False)
        Me.panel792.ResumeLayout(False)
        Me.panel732.ResumeLayout(False)
        Me.panel642.ResumeLayout(False)
        Me.panel592.ResumeLayout(False)
        Me.panel542.ResumeLayout(False)
        Me.panel49.ResumeLayout(False)
        Me.panel48.ResumeLayout(False)
        Me.panel44.ResumeLayout(False)
        CType(Me.spinBox38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox35, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel342.ResumeLayout(False)
        CType(Me.spinBox322, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel312.ResumeLayout(False)
        CType(Me.spinBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel253.ResumeLayout(False)
        Me.panel192.ResumeLayout(False)
        Me.panel172.ResumeLayout(False)
        Me.panel07.ResumeLayout(False)
        CType(Me.spinBox04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel153.ResumeLayout(False)
        Me.panel142.ResumeLayout(False)
        Me.panel132.ResumeLayout(False)
        CType(Me.spinBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox122, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel112.ResumeLayout(False)
        Me.panel102.ResumeLayout(False)
        CType(Me.spinBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox42, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel92.ResumeLayout(False)
        Me.panel83.ResumeLayout(False)
        Me.panel73.ResumeLayout(False)
        Me.panel67.ResumeLayout(False)
        Me.panel53.ResumeLayout(False)
        CType(Me.spinBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel43.ResumeLayout(False)
        Me.panel34.ResumeLayout(False)
        Me.panel210.ResumeLayout(False)
        Me.panel110.ResumeLayout(False)
        CType(Me.spinBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabContentPanel.ResumeLayout(False)
        Me.splitButtonsPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
