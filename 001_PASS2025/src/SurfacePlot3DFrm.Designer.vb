Partial Class SurfacePlot3DFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
        Me.FormBackPanel2 = New GALVITRO2.PanelFormBack()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.BlueBorderPanel1 = New GALVITRO2.PanelBlueBorder()
        Me.PanelNc1 = New GALVITRO2.PanelNC()
        Me.BlueBorderPanel2 = New GALVITRO2.PanelBlueBorder()
        Me.PanelNc2 = New GALVITRO2.PanelNC()
        Me.ButtonNc1 = New GALVITRO2.ButtonNC()
        Me.ButtonNc2 = New GALVITRO2.ButtonNC()
        Me.OrangeButton1 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton2 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton3 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton4 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton5 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton6 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton7 = New GALVITRO2.ButtonOrange()
        Me.OrangeButton8 = New GALVITRO2.ButtonOrange()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel1 = New GALVITRO2.PanelLabelTop()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel2 = New GALVITRO2.PanelLabelTop()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel3 = New GALVITRO2.PanelLabelTop()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel4 = New GALVITRO2.PanelLabelTop()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel5 = New GALVITRO2.PanelLabelTop()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel6 = New GALVITRO2.PanelLabelTop()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel7 = New GALVITRO2.PanelLabelTop()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.BlueTopPanel = New GALVITRO2.PanelBlueTop()
        Me.LabelNc1 = New GALVITRO2.LabelNC()
        Me.LabelNc2 = New GALVITRO2.LabelNC()
        Me.HeadingLine1 = New GALVITRO2.HeadingLine()
        Me.HeadingUnderline12 = New GALVITRO2.HeadingUnderline()
        Me.HeadingUnderline22 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc3 = New GALVITRO2.LabelNC()
        Me.LabelNc4 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc1 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc2 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc5 = New GALVITRO2.LabelNC()
        Me.PanelNc3 = New GALVITRO2.PanelNC()
        Me.CheckBoxNc1 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc2 = New GALVITRO2.CheckBoxNC()
        Me.ComboBoxNc3 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc3 = New GALVITRO2.ButtonNC()
        Me.PanelNc4 = New GALVITRO2.PanelNC()
        Me.CheckBoxNc3 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc4 = New GALVITRO2.CheckBoxNC()
        Me.ComboBoxNc4 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc4 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc5 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc5 = New GALVITRO2.ButtonNC()
        Me.ButtonNc6 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc5 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc6 = New GALVITRO2.CheckBoxNC()
        Me.ButtonNc7 = New GALVITRO2.ButtonNC()
        Me.ButtonNc8 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc6 = New GALVITRO2.ComboBoxNC()
        Me.CheckBoxNc7 = New GALVITRO2.CheckBoxNC()
        Me.ComboBoxNc7 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc8 = New GALVITRO2.ComboBoxNC()
        Me.CheckBoxNc8 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc9 = New GALVITRO2.CheckBoxNC()
        Me.ComboBoxNc9 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc9 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc10 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc11 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc12 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc13 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc14 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc15 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc16 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc17 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc18 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc19 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc20 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc21 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc5 = New GALVITRO2.PanelNC()
        Me.ButtonNc10 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc10 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc11 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc11 = New GALVITRO2.ComboBoxNC()
        Me.CheckBoxNc22 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc23 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc24 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc6 = New GALVITRO2.PanelNC()
        Me.CheckBoxNc25 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc26 = New GALVITRO2.CheckBoxNC()
        Me.ButtonNc12 = New GALVITRO2.ButtonNC()
        Me.ButtonNc13 = New GALVITRO2.ButtonNC()
        Me.ButtonNc14 = New GALVITRO2.ButtonNC()
        Me.ButtonNc15 = New GALVITRO2.ButtonNC()
        Me.ButtonNc16 = New GALVITRO2.ButtonNC()
        Me.ButtonNc17 = New GALVITRO2.ButtonNC()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.OrangeButton9 = New GALVITRO2.ButtonOrange()
        Me.LabelTopPanel8 = New GALVITRO2.PanelLabelTop()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel9 = New GALVITRO2.PanelLabelTop()
        Me.CheckBoxNc27 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc28 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc29 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc30 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc31 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc32 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc33 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc34 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc35 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc36 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc37 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc38 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc39 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc40 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc41 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc7 = New GALVITRO2.PanelNC()
        Me.SplitButton110 = New GALVITRO2.SplitButton()
        Me.SplitButton210 = New GALVITRO2.SplitButton()
        Me.SplitButton310 = New GALVITRO2.SplitButton()
        Me.SplitButton44 = New GALVITRO2.SplitButton()
        Me.SplitButton5 = New GALVITRO2.SplitButton()
        Me.SplitButton6 = New GALVITRO2.SplitButton()
        Me.PanelNc8 = New GALVITRO2.PanelNC()
        Me.PanelNc9 = New GALVITRO2.PanelNC()
        Me.PanelNc10 = New GALVITRO2.PanelNC()
        Me.LabelNc6 = New GALVITRO2.LabelNC()
        Me.LabelNc7 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline32 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc11 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline42 = New GALVITRO2.HeadingUnderline()
        Me.ButtonNc18 = New GALVITRO2.ButtonNC()
        Me.ButtonNc19 = New GALVITRO2.ButtonNC()
        Me.ButtonNc20 = New GALVITRO2.ButtonNC()
        Me.ButtonNc21 = New GALVITRO2.ButtonNC()
        Me.ButtonNc22 = New GALVITRO2.ButtonNC()
        Me.ButtonNc23 = New GALVITRO2.ButtonNC()
        Me.ButtonNc24 = New GALVITRO2.ButtonNC()
        Me.ButtonNc25 = New GALVITRO2.ButtonNC()
        Me.ButtonNc26 = New GALVITRO2.ButtonNC()
        Me.PanelNc12 = New GALVITRO2.PanelNC()
        Me.ButtonNc27 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc12 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc28 = New GALVITRO2.ButtonNC()
        Me.PanelNc13 = New GALVITRO2.PanelNC()
        Me.ButtonNc29 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc13 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc30 = New GALVITRO2.ButtonNC()
        Me.PanelNc14 = New GALVITRO2.PanelNC()
        Me.SplitButton7 = New GALVITRO2.SplitButton()
        Me.SplitButton8 = New GALVITRO2.SplitButton()
        Me.PanelNc15 = New GALVITRO2.PanelNC()
        Me.ButtonNc31 = New GALVITRO2.ButtonNC()
        Me.ButtonNc32 = New GALVITRO2.ButtonNC()
        Me.PanelNc16 = New GALVITRO2.PanelNC()
        Me.ButtonNc33 = New GALVITRO2.ButtonNC()
        Me.ButtonNc34 = New GALVITRO2.ButtonNC()
        Me.ButtonNc35 = New GALVITRO2.ButtonNC()
        Me.ButtonNc36 = New GALVITRO2.ButtonNC()
        Me.ButtonNc37 = New GALVITRO2.ButtonNC()
        Me.ButtonNc38 = New GALVITRO2.ButtonNC()
        Me.OrangeButton10 = New GALVITRO2.ButtonOrange()
        Me.BlueBorderPanel3 = New GALVITRO2.PanelBlueBorder()
        Me.PanelNc17 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline52 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc8 = New GALVITRO2.LabelNC()
        Me.LabelNc9 = New GALVITRO2.LabelNC()
        Me.LabelNc102 = New GALVITRO2.LabelNC()
        Me.PanelNc18 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline6 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc112 = New GALVITRO2.LabelNC()
        Me.PanelNc19 = New GALVITRO2.PanelNC()
        Me.PanelNc20 = New GALVITRO2.PanelNC()
        Me.PanelNc21 = New GALVITRO2.PanelNC()
        Me.PanelNc22 = New GALVITRO2.PanelNC()
        Me.PanelNc23 = New GALVITRO2.PanelNC()
        Me.PanelNc24 = New GALVITRO2.PanelNC()
        Me.PanelNc25 = New GALVITRO2.PanelNC()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel10 = New GALVITRO2.PanelLabelTop()
        Me.LabelTopPanel11 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc26 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline7 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc27 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline8 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc28 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline9 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc29 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline10 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc30 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline11 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc31 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline122 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc32 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline13 = New GALVITRO2.HeadingUnderline()
        Me.OrangeButton11 = New GALVITRO2.ButtonOrange()
        Me.PanelNc33 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline14 = New GALVITRO2.HeadingUnderline()
        Me.HeadingUnderline15 = New GALVITRO2.HeadingUnderline()
        Me.HeadingUnderline16 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc42 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton9 = New GALVITRO2.SplitButton()
        Me.SpinBoxNc1 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc122 = New GALVITRO2.LabelNC()
        Me.SplitButton102 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc43 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc34 = New GALVITRO2.PanelNC()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelNc35 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc2 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline17 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc132 = New GALVITRO2.LabelNC()
        Me.PanelNc36 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline18 = New GALVITRO2.HeadingUnderline()
        Me.TabControlNc = New GALVITRO2.TabControlNC()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.PanelNc37 = New GALVITRO2.PanelNC()
        Me.PanelNc38 = New GALVITRO2.PanelNC()
        Me.RadioButtonNc1 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc2 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc3 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc4 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc5 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc6 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc7 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc8 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc9 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc10 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc11 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc12 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc13 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc14 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc15 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc16 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc17 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc18 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc19 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc20 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc21 = New GALVITRO2.RadioButtonNC()
        Me.PanelNc39 = New GALVITRO2.PanelNC()
        Me.ButtonNc39 = New GALVITRO2.ButtonNC()
        Me.PanelNc40 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline19 = New GALVITRO2.HeadingUnderline()
        Me.TextBoxNc1 = New GALVITRO2.TextBoxNC()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.PanelNc41 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline20 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc44 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc45 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc42 = New GALVITRO2.PanelNC()
        Me.LabelNc142 = New GALVITRO2.LabelNC()
        Me.LabelNc152 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc3 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline21 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc43 = New GALVITRO2.PanelNC()
        Me.PanelNc44 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline222 = New GALVITRO2.HeadingUnderline()
        Me.ComboBoxNc14 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc162 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc15 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc172 = New GALVITRO2.LabelNC()
        Me.PanelNc45 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc16 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc182 = New GALVITRO2.LabelNC()
        Me.LabelNc192 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc17 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc46 = New GALVITRO2.PanelNC()
        Me.CheckBoxNc46 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc47 = New GALVITRO2.PanelNC()
        Me.ButtonNc40 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc18 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc41 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc47 = New GALVITRO2.CheckBoxNC()
        Me.CheckedListBox = New System.Windows.Forms.CheckedListBox()
        Me.ButtonNc42 = New GALVITRO2.ButtonNC()
        Me.ButtonNc43 = New GALVITRO2.ButtonNC()
        Me.ButtonNc44 = New GALVITRO2.ButtonNC()
        Me.ButtonNc45 = New GALVITRO2.ButtonNC()
        Me.LabelNc202 = New GALVITRO2.LabelNC()
        Me.ButtonNc46 = New GALVITRO2.ButtonNC()
        Me.ButtonNc47 = New GALVITRO2.ButtonNC()
        Me.ButtonNc48 = New GALVITRO2.ButtonNC()
        Me.ButtonNc49 = New GALVITRO2.ButtonNC()
        Me.LabelNc212 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc48 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc48 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline23 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc222 = New GALVITRO2.LabelNC()
        Me.ButtonNc50 = New GALVITRO2.ButtonNC()
        Me.ButtonNc51 = New GALVITRO2.ButtonNC()
        Me.PanelNc49 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline24 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc232 = New GALVITRO2.LabelNC()
        Me.LabelNc242 = New GALVITRO2.LabelNC()
        Me.LabelNc252 = New GALVITRO2.LabelNC()
        Me.PanelNc50 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline25 = New GALVITRO2.HeadingUnderline()
        Me.ButtonNc52 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc19 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc51 = New GALVITRO2.PanelNC()
        Me.LabelNc262 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc20 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc21 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc272 = New GALVITRO2.LabelNC()
        Me.LabelNc282 = New GALVITRO2.LabelNC()
        Me.PanelNc52 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline26 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc53 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline27 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc292 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc22 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc54 = New GALVITRO2.PanelNC()
        Me.LabelNc302 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc23 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc24 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc312 = New GALVITRO2.LabelNC()
        Me.LabelNc322 = New GALVITRO2.LabelNC()
        Me.LabelNc332 = New GALVITRO2.LabelNC()
        Me.PanelNc55 = New GALVITRO2.PanelNC()
        Me.ButtonNc53 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline28 = New GALVITRO2.HeadingUnderline()
        Me.ButtonNc54 = New GALVITRO2.ButtonNC()
        Me.ButtonNc55 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc25 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc26 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc27 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc28 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc29 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc30 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc31 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc32 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc342 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc4 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc352 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc33 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc362 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc34 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc372 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc35 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc382 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc36 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc56 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline29 = New GALVITRO2.HeadingUnderline()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.BlueBorderPanel4 = New GALVITRO2.PanelBlueBorder()
        Me.PanelNc57 = New GALVITRO2.PanelNC()
        Me.PanelNc58 = New GALVITRO2.PanelNC()
        Me.CheckBoxNc49 = New GALVITRO2.CheckBoxNC()
        Me.CurvedPanel = New GALVITRO2.PanelCurvedNC()
        Me.ButtonNc56 = New GALVITRO2.ButtonNC()
        Me.PanelNc59 = New GALVITRO2.PanelNC()
        Me.BlueBorderPanel5 = New GALVITRO2.PanelBlueBorder()
        Me.PanelNc60 = New GALVITRO2.PanelNC()
        Me.BackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.ButtonNc57 = New GALVITRO2.ButtonNC()
        Me.LabelNc392 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc37 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc61 = New GALVITRO2.PanelNC()
        Me.NotesRichTextBox = New System.Windows.Forms.RichTextBox()
        Me.PanelNc62 = New GALVITRO2.PanelNC()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.MenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelNc63 = New GALVITRO2.PanelNC()
        Me.MenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrangeButton12 = New GALVITRO2.ButtonOrange()
        Me.PanelNc64 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline30 = New GALVITRO2.HeadingUnderline()
        Me.HeadingLine2 = New GALVITRO2.HeadingLine()
        Me.HeadingLine3 = New GALVITRO2.HeadingLine()
        Me.HeadingLine4 = New GALVITRO2.HeadingLine()
        Me.HeadingLine5 = New GALVITRO2.HeadingLine()
        Me.PanelNc65 = New GALVITRO2.PanelNC()
        Me.MenuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartControl = New Nevron.Chart.WinForm.NChartControl()
        Me.LabelNc402 = New GALVITRO2.LabelNC()
        Me.LabelNc412 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc5 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc422 = New GALVITRO2.LabelNC()
        Me.LabelNc43 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc6 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc7 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc8 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc44 = New GALVITRO2.LabelNC()
        Me.LabelNc45 = New GALVITRO2.LabelNC()
        Me.LabelNc46 = New GALVITRO2.LabelNC()
        Me.LabelNc47 = New GALVITRO2.LabelNC()
        Me.LabelNc48 = New GALVITRO2.LabelNC()
        Me.LabelNc49 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc9 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc10 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc11 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc12 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc13 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc50 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc14 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc51 = New GALVITRO2.LabelNC()
        Me.LabelNc52 = New GALVITRO2.LabelNC()
        Me.LabelNc53 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc38 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc58 = New GALVITRO2.ButtonNC()
        Me.PanelNc66 = New GALVITRO2.PanelNC()
        Me.PanelNc67 = New GALVITRO2.PanelNC()
        Me.LabelNc54 = New GALVITRO2.LabelNC()
        Me.SplitButton113 = New GALVITRO2.SplitButton()
        Me.SpinBoxNc15 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNc50 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline31 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc68 = New GALVITRO2.PanelNC()
        Me.SplitButton123 = New GALVITRO2.SplitButton()
        Me.PanelNc69 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc16 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc55 = New GALVITRO2.LabelNC()
        Me.SplitButton133 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc51 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc52 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline322 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc70 = New GALVITRO2.PanelNC()
        Me.SpinBoxNc17 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc18 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline33 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc56 = New GALVITRO2.LabelNC()
        Me.LabelNc57 = New GALVITRO2.LabelNC()
        Me.LabelNc58 = New GALVITRO2.LabelNC()
        Me.PanelNc71 = New GALVITRO2.PanelNC()
        Me.LabelNc59 = New GALVITRO2.LabelNC()
        Me.LabelNc60 = New GALVITRO2.LabelNC()
        Me.LabelNc61 = New GALVITRO2.LabelNC()
        Me.LabelNc62 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc19 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc20 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc21 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc22 = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline34 = New GALVITRO2.HeadingUnderline()
        Me.ComboBoxNc39 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc63 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc40 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc64 = New GALVITRO2.LabelNC()
        Me.ButtonNc59 = New GALVITRO2.ButtonNC()
        Me.ButtonNc60 = New GALVITRO2.ButtonNC()
        Me.LabelNc65 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc53 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc54 = New GALVITRO2.CheckBoxNC()
        Me.ButtonNc61 = New GALVITRO2.ButtonNC()
        Me.ButtonNc62 = New GALVITRO2.ButtonNC()
        Me.LabelNc66 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc55 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc56 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc72 = New GALVITRO2.PanelNC()
        Me.ButtonNc63 = New GALVITRO2.ButtonNC()
        Me.ButtonNc64 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline35 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc57 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc73 = New GALVITRO2.PanelNC()
        Me.ButtonNc65 = New GALVITRO2.ButtonNC()
        Me.ButtonNc66 = New GALVITRO2.ButtonNC()
        Me.PanelNc74 = New GALVITRO2.PanelNC()
        Me.ButtonNc67 = New GALVITRO2.ButtonNC()
        Me.ButtonNc68 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc58 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline36 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc59 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc75 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline37 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc60 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc76 = New GALVITRO2.PanelNC()
        Me.LabelNc67 = New GALVITRO2.LabelNC()
        Me.SplitButton142 = New GALVITRO2.SplitButton()
        Me.ComboBoxNc41 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc77 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline38 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc78 = New GALVITRO2.PanelNC()
        Me.ButtonNc69 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc42 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc70 = New GALVITRO2.ButtonNC()
        Me.CheckBoxNc61 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc79 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc43 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc80 = New GALVITRO2.PanelNC()
        Me.LabelNc68 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc44 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc45 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc69 = New GALVITRO2.LabelNC()
        Me.LabelNc70 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline39 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc81 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc46 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc47 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc71 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline40 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc72 = New GALVITRO2.LabelNC()
        Me.LabelNc73 = New GALVITRO2.LabelNC()
        Me.PanelNc82 = New GALVITRO2.PanelNC()
        Me.SplitButton152 = New GALVITRO2.SplitButton()
        Me.SplitButton163 = New GALVITRO2.SplitButton()
        Me.HeadingUnderline41 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc62 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc63 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc83 = New GALVITRO2.PanelNC()
        Me.PanelNc84 = New GALVITRO2.PanelNC()
        Me.LabelNc74 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc23 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc75 = New GALVITRO2.LabelNC()
        Me.SplitButton172 = New GALVITRO2.SplitButton()
        Me.LabelNc76 = New GALVITRO2.LabelNC()
        Me.SplitButton182 = New GALVITRO2.SplitButton()
        Me.LabelNc77 = New GALVITRO2.LabelNC()
        Me.PanelNc85 = New GALVITRO2.PanelNC()
        Me.LabelNc78 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc24 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc79 = New GALVITRO2.LabelNC()
        Me.SplitButton192 = New GALVITRO2.SplitButton()
        Me.LabelNc80 = New GALVITRO2.LabelNC()
        Me.SplitButton202 = New GALVITRO2.SplitButton()
        Me.LabelNc81 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline422 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc64 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc65 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc86 = New GALVITRO2.PanelNC()
        Me.PanelNc87 = New GALVITRO2.PanelNC()
        Me.LabelNc82 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc25 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc83 = New GALVITRO2.LabelNC()
        Me.SplitButton213 = New GALVITRO2.SplitButton()
        Me.LabelNc84 = New GALVITRO2.LabelNC()
        Me.SplitButton223 = New GALVITRO2.SplitButton()
        Me.LabelNc85 = New GALVITRO2.LabelNC()
        Me.PanelNc88 = New GALVITRO2.PanelNC()
        Me.LabelNc86 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc26 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc87 = New GALVITRO2.LabelNC()
        Me.SplitButton233 = New GALVITRO2.SplitButton()
        Me.LabelNc88 = New GALVITRO2.LabelNC()
        Me.SplitButton242 = New GALVITRO2.SplitButton()
        Me.LabelNc89 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline43 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc66 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc67 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc89 = New GALVITRO2.PanelNC()
        Me.PanelNc90 = New GALVITRO2.PanelNC()
        Me.LabelNc90 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc27 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc91 = New GALVITRO2.LabelNC()
        Me.SplitButton252 = New GALVITRO2.SplitButton()
        Me.LabelNc92 = New GALVITRO2.LabelNC()
        Me.SplitButton262 = New GALVITRO2.SplitButton()
        Me.LabelNc93 = New GALVITRO2.LabelNC()
        Me.PanelNc91 = New GALVITRO2.PanelNC()
        Me.LabelNc94 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc28 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc95 = New GALVITRO2.LabelNC()
        Me.SplitButton272 = New GALVITRO2.SplitButton()
        Me.LabelNc96 = New GALVITRO2.LabelNC()
        Me.SplitButton282 = New GALVITRO2.SplitButton()
        Me.LabelNc97 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc68 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc69 = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline44 = New GALVITRO2.HeadingUnderline()
        Me.SpinBoxNc29 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc30 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc31 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc32 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc33 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc34 = New GALVITRO2.SpinBoxNC()
        Me.PanelNc92 = New GALVITRO2.PanelNC()
        Me.SplitButton293 = New GALVITRO2.SplitButton()
        Me.HeadingUnderline45 = New GALVITRO2.HeadingUnderline()
        Me.LabelNc98 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc48 = New GALVITRO2.ComboBoxNC()
        Me.CheckBoxNc70 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc71 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton302 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc72 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNc73 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc93 = New GALVITRO2.PanelNC()
        Me.LabelNc99 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc35 = New GALVITRO2.SpinBoxNC()
        Me.PanelNc94 = New GALVITRO2.PanelNC()
        Me.SplitButton314 = New GALVITRO2.SplitButton()
        Me.LabelNc100 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc36 = New GALVITRO2.SpinBoxNC()
        Me.PanelNc95 = New GALVITRO2.PanelNC()
        Me.SplitButton323 = New GALVITRO2.SplitButton()
        Me.LabelNc101 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc37 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc1022 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc49 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc103 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc50 = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNc51 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc104 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc52 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc105 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc53 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc106 = New GALVITRO2.LabelNC()
        Me.PanelNc96 = New GALVITRO2.PanelNC()
        Me.LabelNc107 = New GALVITRO2.LabelNC()
        Me.LabelNc108 = New GALVITRO2.LabelNC()
        Me.LabelNc109 = New GALVITRO2.LabelNC()
        Me.LabelNc110 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline46 = New GALVITRO2.HeadingUnderline()
        Me.SpinBoxNc38 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc39 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc40 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc41 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNc74 = New GALVITRO2.CheckBoxNC()
        Me.LabelNc111 = New GALVITRO2.LabelNC()
        Me.SpinBoxNc42 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc1122 = New GALVITRO2.LabelNC()
        Me.ButtonNc71 = New GALVITRO2.ButtonNC()
        Me.OrangeButton13 = New GALVITRO2.ButtonOrange()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel12 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc97 = New GALVITRO2.PanelNC()
        Me.ButtonNc72 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline47 = New GALVITRO2.HeadingUnderline()
        Me.ButtonNc73 = New GALVITRO2.ButtonNC()
        Me.PanelNc98 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline48 = New GALVITRO2.HeadingUnderline()
        Me.SpinBoxNc43 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc44 = New GALVITRO2.SpinBoxNC()
        Me.SpinBoxNc45 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc113 = New GALVITRO2.LabelNC()
        Me.LabelNc114 = New GALVITRO2.LabelNC()
        Me.LabelNc115 = New GALVITRO2.LabelNC()
        Me.LabelNc116 = New GALVITRO2.LabelNC()
        Me.LabelNc117 = New GALVITRO2.LabelNC()
        Me.LabelNc118 = New GALVITRO2.LabelNC()
        Me.PanelNc99 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline49 = New GALVITRO2.HeadingUnderline()
        Me.RadioButtonNc22 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc23 = New GALVITRO2.RadioButtonNC()
        Me.LabelNc119 = New GALVITRO2.LabelNC()
        Me.LabelNc120 = New GALVITRO2.LabelNC()
        Me.ButtonNc74 = New GALVITRO2.ButtonNC()
        Me.ButtonNc75 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNc54 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc121 = New GALVITRO2.LabelNC()
        Me.LabelNc1222 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc55 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc123 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc56 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc124 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc57 = New GALVITRO2.ComboBoxNC()
        Me.LabelNc125 = New GALVITRO2.LabelNC()
        Me.ComboBoxNc58 = New GALVITRO2.ComboBoxNC()
        Me.OrangeButton14 = New GALVITRO2.ButtonOrange()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.LabelTopPanel13 = New GALVITRO2.PanelLabelTop()
        Me.PanelNc100 = New GALVITRO2.PanelNC()
        Me.SplitButton332 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc75 = New GALVITRO2.CheckBoxNC()
        Me.ComboBoxNc59 = New GALVITRO2.ComboBoxNC()
        Me.CheckBoxNc76 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc101 = New GALVITRO2.PanelNC()
        Me.SplitButton342 = New GALVITRO2.SplitButton()
        Me.CheckBoxNc77 = New GALVITRO2.CheckBoxNC()
        Me.ComboBoxNc60 = New GALVITRO2.ComboBoxNC()
        Me.SpinBoxNc46 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNc78 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc102 = New GALVITRO2.PanelNC()
        Me.CheckBoxNc79 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton352 = New GALVITRO2.SplitButton()
        Me.SpinBoxNc47 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc126 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc80 = New GALVITRO2.CheckBoxNC()
        Me.LabelNc127 = New GALVITRO2.LabelNC()
        Me.RadioButtonNc24 = New GALVITRO2.RadioButtonNC()
        Me.HeadingUnderline50 = New GALVITRO2.HeadingUnderline()
        Me.RadioButtonNc25 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNc26 = New GALVITRO2.RadioButtonNC()
        Me.PanelNc103 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline51 = New GALVITRO2.HeadingUnderline()
        Me.CheckBoxNc81 = New GALVITRO2.CheckBoxNC()
        Me.PanelNc104 = New GALVITRO2.PanelNC()
        Me.ComboBoxNc61 = New GALVITRO2.ComboBoxNC()
        Me.PanelNc105 = New GALVITRO2.PanelNC()
        Me.SplitButton362 = New GALVITRO2.SplitButton()
        Me.SpinBoxNc48 = New GALVITRO2.SpinBoxNC()
        Me.LabelNc128 = New GALVITRO2.LabelNC()
        Me.CheckBoxNc82 = New GALVITRO2.CheckBoxNC()
        Me.ComboBoxNc62 = New GALVITRO2.ComboBoxNC()
        Me.ButtonNc76 = New GALVITRO2.ButtonNC()
        Me.TabControlNc2 = New GALVITRO2.TabControlNC()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.PanelNc106 = New GALVITRO2.PanelNC()
        Me.LabelNc129 = New GALVITRO2.LabelNC()
        Me.SplitButton372 = New GALVITRO2.SplitButton()
        Me.LabelNc130 = New GALVITRO2.LabelNC()
        Me.SplitButton382 = New GALVITRO2.SplitButton()
        Me.LabelNc131 = New GALVITRO2.LabelNC()
        Me.LabelNc1322 = New GALVITRO2.LabelNC()
        Me.SplitButton392 = New GALVITRO2.SplitButton()
        Me.LabelNc133 = New GALVITRO2.LabelNC()
        Me.LabelNc134 = New GALVITRO2.LabelNC()
        Me.LabelNc135 = New GALVITRO2.LabelNC()
        Me.SplitButton40 = New GALVITRO2.SplitButton()
        Me.SplitButton413 = New GALVITRO2.SplitButton()
        Me.LabelNc136 = New GALVITRO2.LabelNC()
        Me.LabelNc137 = New GALVITRO2.LabelNC()
        Me.SplitButton422 = New GALVITRO2.SplitButton()
        Me.LabelNc138 = New GALVITRO2.LabelNC()
        Me.SplitButton433 = New GALVITRO2.SplitButton()
        Me.SplitButton442 = New GALVITRO2.SplitButton()
        Me.SplitButton45 = New GALVITRO2.SplitButton()
        Me.SplitButton462 = New GALVITRO2.SplitButton()
        Me.SplitButton47 = New GALVITRO2.SplitButton()
        Me.LabelNc139 = New GALVITRO2.LabelNC()
        Me.SplitButton48 = New GALVITRO2.SplitButton()
        Me.LabelNc140 = New GALVITRO2.LabelNC()
        Me.SplitButton492 = New GALVITRO2.SplitButton()
        Me.LabelNc141 = New GALVITRO2.LabelNC()
        Me.SplitButton502 = New GALVITRO2.SplitButton()
        Me.LabelNc1422 = New GALVITRO2.LabelNC()
        Me.SplitButton513 = New GALVITRO2.SplitButton()
        Me.SplitButton52 = New GALVITRO2.SplitButton()
        Me.LabelNc143 = New GALVITRO2.LabelNC()
        Me.LabelNc144 = New GALVITRO2.LabelNC()
        Me.LabelNc145 = New GALVITRO2.LabelNC()
        Me.SplitButton53 = New GALVITRO2.SplitButton()
        Me.SplitButton542 = New GALVITRO2.SplitButton()
        Me.LabelNc146 = New GALVITRO2.LabelNC()
        Me.SplitButton55 = New GALVITRO2.SplitButton()
        Me.SplitButton562 = New GALVITRO2.SplitButton()
        Me.LabelNc147 = New GALVITRO2.LabelNC()
        Me.LabelNc148 = New GALVITRO2.LabelNC()
        Me.LabelNc149 = New GALVITRO2.LabelNC()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.PanelNc107 = New GALVITRO2.PanelNC()
        Me.LabelNc150 = New GALVITRO2.LabelNC()
        Me.LabelNc151 = New GALVITRO2.LabelNC()
        Me.LabelNc1522 = New GALVITRO2.LabelNC()
        Me.LabelNc153 = New GALVITRO2.LabelNC()
        Me.LabelNc154 = New GALVITRO2.LabelNC()
        Me.LabelNc155 = New GALVITRO2.LabelNC()
        Me.LabelNc156 = New GALVITRO2.LabelNC()
        Me.LabelNc157 = New GALVITRO2.LabelNC()
        Me.LabelNc158 = New GALVITRO2.LabelNC()
        Me.SplitButton572 = New GALVITRO2.SplitButton()
        Me.LabelNc159 = New GALVITRO2.LabelNC()
        Me.LabelNc160 = New GALVITRO2.LabelNC()
        Me.LabelNc161 = New GALVITRO2.LabelNC()
        Me.SplitButton582 = New GALVITRO2.SplitButton()
        Me.SplitButton592 = New GALVITRO2.SplitButton()
        Me.LabelNc1622 = New GALVITRO2.LabelNC()
        Me.SplitButton602 = New GALVITRO2.SplitButton()
        Me.LabelNc163 = New GALVITRO2.LabelNC()
        Me.SplitButton612 = New GALVITRO2.SplitButton()
        Me.LabelNc164 = New GALVITRO2.LabelNC()
        Me.SplitButton622 = New GALVITRO2.SplitButton()
        Me.SplitButton632 = New GALVITRO2.SplitButton()
        Me.LabelNc165 = New GALVITRO2.LabelNC()
        Me.SplitButton642 = New GALVITRO2.SplitButton()
        Me.SplitButton65 = New GALVITRO2.SplitButton()
        Me.SplitButton662 = New GALVITRO2.SplitButton()
        Me.LabelNc166 = New GALVITRO2.LabelNC()
        Me.SplitButton67 = New GALVITRO2.SplitButton()
        Me.SplitButton682 = New GALVITRO2.SplitButton()
        Me.SplitButton693 = New GALVITRO2.SplitButton()
        Me.LabelNc167 = New GALVITRO2.LabelNC()
        Me.SplitButton70 = New GALVITRO2.SplitButton()
        Me.LabelNc168 = New GALVITRO2.LabelNC()
        Me.LabelNc169 = New GALVITRO2.LabelNC()
        Me.SplitButton712 = New GALVITRO2.SplitButton()
        Me.SplitButton72 = New GALVITRO2.SplitButton()
        Me.SplitButton732 = New GALVITRO2.SplitButton()
        Me.SplitButton742 = New GALVITRO2.SplitButton()
        Me.SplitButton75 = New GALVITRO2.SplitButton()
        Me.SplitButton762 = New GALVITRO2.SplitButton()
        Me.LabelNc170 = New GALVITRO2.LabelNC()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.PanelNc108 = New GALVITRO2.PanelNC()
        Me.LabelNc171 = New GALVITRO2.LabelNC()
        Me.LabelNc1722 = New GALVITRO2.LabelNC()
        Me.LabelNc173 = New GALVITRO2.LabelNC()
        Me.LabelNc174 = New GALVITRO2.LabelNC()
        Me.SplitButton772 = New GALVITRO2.SplitButton()
        Me.LabelNc175 = New GALVITRO2.LabelNC()
        Me.LabelNc176 = New GALVITRO2.LabelNC()
        Me.LabelNc177 = New GALVITRO2.LabelNC()
        Me.SplitButton78 = New GALVITRO2.SplitButton()
        Me.LabelNc178 = New GALVITRO2.LabelNC()
        Me.LabelNc179 = New GALVITRO2.LabelNC()
        Me.SplitButton79 = New GALVITRO2.SplitButton()
        Me.SplitButton80 = New GALVITRO2.SplitButton()
        Me.SplitButton81 = New GALVITRO2.SplitButton()
        Me.LabelNc180 = New GALVITRO2.LabelNC()
        Me.LabelNc181 = New GALVITRO2.LabelNC()
        Me.SplitButton82 = New GALVITRO2.SplitButton()
        Me.SplitButton83 = New GALVITRO2.SplitButton()
        Me.LabelNc1822 = New GALVITRO2.LabelNC()
        Me.SplitButton84 = New GALVITRO2.SplitButton()
        Me.LabelNc183 = New GALVITRO2.LabelNC()
        Me.SplitButton85 = New GALVITRO2.SplitButton()
        Me.LabelNc184 = New GALVITRO2.LabelNC()
        Me.LabelNc185 = New GALVITRO2.LabelNC()
        Me.LabelNc186 = New GALVITRO2.LabelNC()
        Me.SplitButton86 = New GALVITRO2.SplitButton()
        Me.SplitButton87 = New GALVITRO2.SplitButton()
        Me.LabelNc187 = New GALVITRO2.LabelNC()
        Me.LabelNc188 = New GALVITRO2.LabelNC()
        Me.SplitButton88 = New GALVITRO2.SplitButton()
        Me.SplitButton89 = New GALVITRO2.SplitButton()
        Me.SplitButton90 = New GALVITRO2.SplitButton()
        Me.SplitButton91 = New GALVITRO2.SplitButton()
        Me.LabelNc189 = New GALVITRO2.LabelNC()
        Me.SplitButton92 = New GALVITRO2.SplitButton()
        Me.LabelNc190 = New GALVITRO2.LabelNC()
        Me.SplitButton93 = New GALVITRO2.SplitButton()
        Me.LabelNc191 = New GALVITRO2.LabelNC()
        Me.SplitButton94 = New GALVITRO2.SplitButton()
        Me.SplitButton95 = New GALVITRO2.SplitButton()
        Me.SplitButton96 = New GALVITRO2.SplitButton()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.PanelNc109 = New GALVITRO2.PanelNC()
        Me.LabelNc1922 = New GALVITRO2.LabelNC()
        Me.SplitButton97 = New GALVITRO2.SplitButton()
        Me.LabelNc193 = New GALVITRO2.LabelNC()
        Me.LabelNc194 = New GALVITRO2.LabelNC()
        Me.SplitButton98 = New GALVITRO2.SplitButton()
        Me.SplitButton99 = New GALVITRO2.SplitButton()
        Me.SplitButton100 = New GALVITRO2.SplitButton()
        Me.LabelNc195 = New GALVITRO2.LabelNC()
        Me.LabelNc196 = New GALVITRO2.LabelNC()
        Me.SplitButton101 = New GALVITRO2.SplitButton()
        Me.SplitButton1022 = New GALVITRO2.SplitButton()
        Me.LabelNc197 = New GALVITRO2.LabelNC()
        Me.LabelNc198 = New GALVITRO2.LabelNC()
        Me.LabelNc199 = New GALVITRO2.LabelNC()
        Me.LabelNc200 = New GALVITRO2.LabelNC()
        Me.SplitButton103 = New GALVITRO2.SplitButton()
        Me.LabelNc201 = New GALVITRO2.LabelNC()
        Me.LabelNc2022 = New GALVITRO2.LabelNC()
        Me.LabelNc203 = New GALVITRO2.LabelNC()
        Me.SplitButton104 = New GALVITRO2.SplitButton()
        Me.LabelNc204 = New GALVITRO2.LabelNC()
        Me.LabelNc205 = New GALVITRO2.LabelNC()
        Me.LabelNc206 = New GALVITRO2.LabelNC()
        Me.LabelNc207 = New GALVITRO2.LabelNC()
        Me.SplitButton105 = New GALVITRO2.SplitButton()
        Me.LabelNc208 = New GALVITRO2.LabelNC()
        Me.LabelNc209 = New GALVITRO2.LabelNC()
        Me.SplitButton106 = New GALVITRO2.SplitButton()
        Me.LabelNc210 = New GALVITRO2.LabelNC()
        Me.SplitButton107 = New GALVITRO2.SplitButton()
        Me.LabelNc211 = New GALVITRO2.LabelNC()
        Me.SplitButton108 = New GALVITRO2.SplitButton()
        Me.LabelNc2122 = New GALVITRO2.LabelNC()
        Me.SplitButton109 = New GALVITRO2.SplitButton()
        Me.SplitButton1102 = New GALVITRO2.SplitButton()
        Me.SplitButton111 = New GALVITRO2.SplitButton()
        Me.SplitButton1122 = New GALVITRO2.SplitButton()
        Me.SplitButton1132 = New GALVITRO2.SplitButton()
        Me.SplitButton114 = New GALVITRO2.SplitButton()
        Me.SplitButton115 = New GALVITRO2.SplitButton()
        Me.SplitButton116 = New GALVITRO2.SplitButton()
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.PanelNc110 = New GALVITRO2.PanelNC()
        Me.LabelNc213 = New GALVITRO2.LabelNC()
        Me.SplitButton117 = New GALVITRO2.SplitButton()
        Me.SplitButton118 = New GALVITRO2.SplitButton()
        Me.SplitButton119 = New GALVITRO2.SplitButton()
        Me.SplitButton120 = New GALVITRO2.SplitButton()
        Me.LabelNc214 = New GALVITRO2.LabelNC()
        Me.SplitButton121 = New GALVITRO2.SplitButton()
        Me.LabelNc215 = New GALVITRO2.LabelNC()
        Me.SplitButton1222 = New GALVITRO2.SplitButton()
        Me.SplitButton1232 = New GALVITRO2.SplitButton()
        Me.SplitButton124 = New GALVITRO2.SplitButton()
        Me.LabelNc216 = New GALVITRO2.LabelNC()
        Me.SplitButton125 = New GALVITRO2.SplitButton()
        Me.LabelNc217 = New GALVITRO2.LabelNC()
        Me.SplitButton126 = New GALVITRO2.SplitButton()
        Me.SplitButton127 = New GALVITRO2.SplitButton()
        Me.SplitButton128 = New GALVITRO2.SplitButton()
        Me.SplitButton129 = New GALVITRO2.SplitButton()
        Me.SplitButton130 = New GALVITRO2.SplitButton()
        Me.LabelNc218 = New GALVITRO2.LabelNC()
        Me.LabelNc219 = New GALVITRO2.LabelNC()
        Me.SplitButton131 = New GALVITRO2.SplitButton()
        Me.LabelNc220 = New GALVITRO2.LabelNC()
        Me.LabelNc221 = New GALVITRO2.LabelNC()
        Me.SplitButton1322 = New GALVITRO2.SplitButton()
        Me.LabelNc2222 = New GALVITRO2.LabelNC()
        Me.LabelNc223 = New GALVITRO2.LabelNC()
        Me.SplitButton1332 = New GALVITRO2.SplitButton()
        Me.SplitButton134 = New GALVITRO2.SplitButton()
        Me.SplitButton135 = New GALVITRO2.SplitButton()
        Me.SplitButton136 = New GALVITRO2.SplitButton()
        Me.LabelNc224 = New GALVITRO2.LabelNC()
        Me.LabelNc225 = New GALVITRO2.LabelNC()
        Me.LabelNc226 = New GALVITRO2.LabelNC()
        Me.LabelNc227 = New GALVITRO2.LabelNC()
        Me.LabelNc228 = New GALVITRO2.LabelNC()
        Me.LabelNc229 = New GALVITRO2.LabelNC()
        Me.LabelNc230 = New GALVITRO2.LabelNC()
        Me.LabelNc231 = New GALVITRO2.LabelNC()
        Me.LabelNc2322 = New GALVITRO2.LabelNC()
        Me.LabelNc233 = New GALVITRO2.LabelNC()
        Me.PanelNc111 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline522 = New GALVITRO2.HeadingUnderline()
        Me.PanelNc112 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline53 = New GALVITRO2.HeadingUnderline()
        Me.RadioButtonNc27 = New GALVITRO2.RadioButtonNC()
        Me.LabelNc234 = New GALVITRO2.LabelNC()
        Me.RadioButtonNc28 = New GALVITRO2.RadioButtonNC()
        Me.RectangleShape = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.PlotSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.PlotBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.PlotPanel = New GALVITRO2.PanelNC()
        Me.OptionsBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.PlotButton = New GALVITRO2.ButtonNC()
        Me.ClearButton = New GALVITRO2.ButtonNC()
        Me.ColorButton = New GALVITRO2.ButtonOrange()
        Me.XAxisButton = New GALVITRO2.ButtonOrange()
        Me.YAxisButton = New GALVITRO2.ButtonOrange()
        Me.ZAxisButton = New GALVITRO2.ButtonOrange()
        Me.RotateLeftButton = New GALVITRO2.ButtonOrange()
        Me.RotateRightButton = New GALVITRO2.ButtonOrange()
        Me.ZoomInButton = New GALVITRO2.ButtonOrange()
        Me.ZoomOutButton = New GALVITRO2.ButtonOrange()
        Me.OptionsTabs = New System.Windows.Forms.TabControl()
        Me.DataTab = New System.Windows.Forms.TabPage()
        Me.DataHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.StyleTab = New System.Windows.Forms.TabPage()
        Me.StyleHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.AxesTab = New System.Windows.Forms.TabPage()
        Me.AxesHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.LightingTab = New System.Windows.Forms.TabPage()
        Me.LightingHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.ViewTab = New System.Windows.Forms.TabPage()
        Me.ViewHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.ExportTab = New System.Windows.Forms.TabPage()
        Me.ExportHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.HelpTab = New System.Windows.Forms.TabPage()
        Me.HelpHeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.TitlePanel = New GALVITRO2.PanelBlueTop()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.HeadingDivider = New GALVITRO2.HeadingLine()
        Me.TitleUnderline = New GALVITRO2.HeadingUnderline()
        Me.SectionUnderline = New GALVITRO2.HeadingUnderline()
        Me.XAxisLabel = New GALVITRO2.LabelNC()
        Me.YAxisLabel = New GALVITRO2.LabelNC()
        Me.ColorMapComboBox = New GALVITRO2.ComboBoxNC()
        Me.ShadingComboBox = New GALVITRO2.ComboBoxNC()
        Me.ColorMapLabel = New GALVITRO2.LabelNC()
        Me.ColorMapPanel = New GALVITRO2.PanelNC()
        Me.ShowGridCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ShowContoursCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ProjectionComboBox = New GALVITRO2.ComboBoxNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.SettingsPanel = New GALVITRO2.PanelNC()
        Me.WireframeCheckBox = New GALVITRO2.CheckBoxNC()
        Me.SmoothCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ResolutionComboBox = New GALVITRO2.ComboBoxNC()
        Me.ResetViewButton = New GALVITRO2.ButtonNC()
        Me.LightSourceComboBox = New GALVITRO2.ComboBoxNC()
        Me.LightColorButton = New GALVITRO2.ButtonNC()
        Me.BackgroundColorButton = New GALVITRO2.ButtonNC()
        Me.ShowLightCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ShowAxesCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ExportImageButton = New GALVITRO2.ButtonNC()
        Me.ExportDataButton = New GALVITRO2.ButtonNC()
        Me.ExportFormatComboBox = New GALVITRO2.ComboBoxNC()
        Me.TransparentCheckBox = New GALVITRO2.CheckBoxNC()
        Me.XAxisScaleComboBox = New GALVITRO2.ComboBoxNC()
        Me.YAxisScaleComboBox = New GALVITRO2.ComboBoxNC()
        Me.LogScaleCheckBox = New GALVITRO2.CheckBoxNC()
        Me.InvertAxisCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ZAxisScaleComboBox = New GALVITRO2.ComboBoxNC()
        Me.RandomizeButton = New GALVITRO2.ButtonNC()
        Me.ShowLegendCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ShowTitleCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ShowBorderCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ShowGridLinesCheckBox = New GALVITRO2.CheckBoxNC()
        Me.DoubleSidedCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ShadowCheckBox = New GALVITRO2.CheckBoxNC()
        Me.AntialiasCheckBox = New GALVITRO2.CheckBoxNC()
        Me.EnableZoomCheckBox = New GALVITRO2.CheckBoxNC()
        Me.FirstLabel = New GALVITRO2.LabelNC()
        Me.SecondLabel = New GALVITRO2.LabelNC()
        Me.ThirdLabel = New GALVITRO2.LabelNC()
        Me.FourthLabel = New GALVITRO2.LabelNC()
        Me.OptionsPanel4 = New GALVITRO2.PanelNC()
        Me.TitleUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.SettingsPanel2 = New GALVITRO2.PanelNC()
        Me.SettingsUnderline = New GALVITRO2.HeadingUnderline()
        Me.FirstRadioButton = New GALVITRO2.RadioButtonNC()
        Me.FifthLabel = New GALVITRO2.LabelNC()
        Me.SecondRadioButton = New GALVITRO2.RadioButtonNC()
        Me.FrameRectangle = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeHolder = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.SurfaceCheckBox01 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox02 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox03 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox04 = New GALVITRO2.CheckBoxNC()
        Me.SurfacePanel05 = New GALVITRO2.PanelNC()
        Me.SurfaceButton06 = New GALVITRO2.ButtonNC()
        Me.SurfaceComboBox07 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceButton08 = New GALVITRO2.ButtonNC()
        Me.SurfaceComboBox09 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceCheckBox10 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox11 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox12 = New GALVITRO2.CheckBoxNC()
        Me.SurfacePanel13 = New GALVITRO2.PanelNC()
        Me.SurfaceCheckBox14 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox15 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceButton16 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton17 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton18 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton19 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton20 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton21 = New GALVITRO2.ButtonNC()
        Me.SurfaceTabPage22 = New System.Windows.Forms.TabPage()
        Me.SurfaceOrangeButton23 = New GALVITRO2.ButtonOrange()
        Me.SurfaceTopLabelPanel24 = New GALVITRO2.PanelLabelTop()
        Me.SurfaceTabPage25 = New System.Windows.Forms.TabPage()
        Me.SurfaceTopLabelPanel26 = New GALVITRO2.PanelLabelTop()
        Me.SurfaceCheckBox27 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox28 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox29 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox30 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox31 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox32 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox33 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox34 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox35 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox36 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox37 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox38 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox39 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox40 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckBox41 = New GALVITRO2.CheckBoxNC()
        Me.SurfacePanel42 = New GALVITRO2.PanelNC()
        Me.SurfaceSplitButton43 = New GALVITRO2.SplitButton()
        Me.SurfaceSplitButton44 = New GALVITRO2.SplitButton()
        Me.SurfaceSplitButton45 = New GALVITRO2.SplitButton()
        Me.SurfaceSplitButton46 = New GALVITRO2.SplitButton()
        Me.SurfaceSplitButton47 = New GALVITRO2.SplitButton()
        Me.SurfaceSplitButton48 = New GALVITRO2.SplitButton()
        Me.SurfacePanel49 = New GALVITRO2.PanelNC()
        Me.SurfacePanel50 = New GALVITRO2.PanelNC()
        Me.SurfacePanel51 = New GALVITRO2.PanelNC()
        Me.SurfaceLabel52 = New GALVITRO2.LabelNC()
        Me.SurfaceLabel53 = New GALVITRO2.LabelNC()
        Me.SurfaceHeadingUnderline54 = New GALVITRO2.HeadingUnderline()
        Me.SurfacePanel55 = New GALVITRO2.PanelNC()
        Me.SurfaceHeadingUnderline56 = New GALVITRO2.HeadingUnderline()
        Me.SurfaceButton57 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton58 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton59 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton60 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton61 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton62 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton63 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton64 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton65 = New GALVITRO2.ButtonNC()
        Me.SurfacePanel66 = New GALVITRO2.PanelNC()
        Me.SurfaceButton67 = New GALVITRO2.ButtonNC()
        Me.SurfaceComboBox68 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceButton69 = New GALVITRO2.ButtonNC()
        Me.SurfacePanel70 = New GALVITRO2.PanelNC()
        Me.SurfaceButton71 = New GALVITRO2.ButtonNC()
        Me.SurfaceComboBox72 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceButton73 = New GALVITRO2.ButtonNC()
        Me.SurfacePanel74 = New GALVITRO2.PanelNC()
        Me.SurfaceSplitButton75 = New GALVITRO2.SplitButton()
        Me.SurfaceSplitButton76 = New GALVITRO2.SplitButton()
        Me.SurfacePanel77 = New GALVITRO2.PanelNC()
        Me.SurfaceButton78 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton79 = New GALVITRO2.ButtonNC()
        Me.SurfacePanel80 = New GALVITRO2.PanelNC()
        Me.SurfaceButton81 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton82 = New GALVITRO2.ButtonNC()
        Me.RunButton = New GALVITRO2.ButtonNC()
        Me.CopyButton = New GALVITRO2.ButtonNC()
        Me.SaveButton = New GALVITRO2.ButtonNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.ApplyButton2 = New GALVITRO2.ButtonOrange()
        Me.OptionsPanel2 = New GALVITRO2.PanelBlueBorder()
        Me.ChartPanel = New GALVITRO2.PanelNC()
        Me.ChartHeading = New GALVITRO2.HeadingUnderline()
        Me.XAxisLabel2 = New GALVITRO2.LabelNC()
        Me.YAxisLabel2 = New GALVITRO2.LabelNC()
        Me.ZAxisLabel = New GALVITRO2.LabelNC()
        Me.XAxisPanel = New GALVITRO2.PanelNC()
        Me.XAxisHeading = New GALVITRO2.HeadingUnderline()
        Me.ZoomLabel = New GALVITRO2.LabelNC()
        Me.ZoomPanel = New GALVITRO2.PanelNC()
        Me.ColorPanel = New GALVITRO2.PanelNC()
        Me.LightingPanel = New GALVITRO2.PanelNC()
        Me.ViewPanel = New GALVITRO2.PanelNC()
        Me.ScalePanel = New GALVITRO2.PanelNC()
        Me.ContourPanel = New GALVITRO2.PanelNC()
        Me.GridPanel = New GALVITRO2.PanelNC()
        Me.DataTab2 = New System.Windows.Forms.TabPage()
        Me.AppearanceTab = New System.Windows.Forms.TabPage()
        Me.RangeSection = New GALVITRO2.PanelLabelTop()
        Me.StyleSection = New GALVITRO2.PanelLabelTop()
        Me.RangePanel = New GALVITRO2.PanelNC()
        Me.RangeHeading = New GALVITRO2.HeadingUnderline()
        Me.StylePanel = New GALVITRO2.PanelNC()
        Me.StyleHeading = New GALVITRO2.HeadingUnderline()
        Me.SurfacePanel = New GALVITRO2.PanelNC()
        Me.SurfaceHeading = New GALVITRO2.HeadingUnderline()
        Me.MeshPanel = New GALVITRO2.PanelNC()
        Me.MeshHeading = New GALVITRO2.HeadingUnderline()
        Me.ShadingPanel = New GALVITRO2.PanelNC()
        Me.ShadingHeading = New GALVITRO2.HeadingUnderline()
        Me.ProjectionPanel = New GALVITRO2.PanelNC()
        Me.ProjectionHeading = New GALVITRO2.HeadingUnderline()
        Me.AxesPanel = New GALVITRO2.PanelNC()
        Me.AxesHeading = New GALVITRO2.HeadingUnderline()
        Me.ResetButton = New GALVITRO2.ButtonOrange()
        Me.LegendPanel = New GALVITRO2.PanelNC()
        Me.LegendHeading = New GALVITRO2.HeadingUnderline()
        Me.GridHeading = New GALVITRO2.HeadingUnderline()
        Me.LabelHeading = New GALVITRO2.HeadingUnderline()
        Me.ShowGridCheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.ColorSplitButton = New GALVITRO2.SplitButton()
        Me.ScaleSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ScaleLabel = New GALVITRO2.LabelNC()
        Me.ExportSplitButton = New GALVITRO2.SplitButton()
        Me.ShowLegendCheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.ExportPanel = New GALVITRO2.PanelNC()
        Me.PlotContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.SaveImageItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyImageItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetViewItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomInItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomOutItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RotateLeftItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RotateRightItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiltUpItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiltDownItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportDataItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxisContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ShowLegendItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowGridItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurfaceMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurfaceMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurfaceMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurfaceMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurfaceMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurfaceMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurfaceMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurfaceMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurfaceMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupPanel1 = New GALVITRO2.PanelNC()
        Me.StepSpinBox1 = New GALVITRO2.SpinBoxNC()
        Me.SectionHeading1 = New GALVITRO2.HeadingUnderline()
        Me.CaptionLabel1 = New GALVITRO2.LabelNC()
        Me.GroupPanel2 = New GALVITRO2.PanelNC()
        Me.SectionHeading2 = New GALVITRO2.HeadingUnderline()
        Me.OptionsTabs2 = New GALVITRO2.TabControlNC()
        Me.FirstTabPage = New System.Windows.Forms.TabPage()
        Me.SecondTabPage = New System.Windows.Forms.TabPage()
        Me.GroupPanel3 = New GALVITRO2.PanelNC()
        Me.GroupPanel4 = New GALVITRO2.PanelNC()
        Me.OptionRadio1 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio2 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio3 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio4 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio5 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio6 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio7 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio8 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio9 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio10 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio11 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio12 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio13 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio14 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio15 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio16 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio17 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio18 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio19 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio20 = New GALVITRO2.RadioButtonNC()
        Me.OptionRadio21 = New GALVITRO2.RadioButtonNC()
        Me.GroupPanel5 = New GALVITRO2.PanelNC()
        Me.ApplyButton3 = New GALVITRO2.ButtonNC()
        Me.GroupPanel6 = New GALVITRO2.PanelNC()
        Me.SectionHeading3 = New GALVITRO2.HeadingUnderline()
        Me.TitleTextBox = New GALVITRO2.TextBoxNC()
        Me.ThirdTabPage = New System.Windows.Forms.TabPage()
        Me.GroupPanel7 = New GALVITRO2.PanelNC()
        Me.SectionHeading4 = New GALVITRO2.HeadingUnderline()
        Me.ShowGridCheckBox3 = New GALVITRO2.CheckBoxNC()
        Me.ShowLegendCheckBox3 = New GALVITRO2.CheckBoxNC()
        Me.GroupPanel8 = New GALVITRO2.PanelNC()
        Me.CaptionLabel2 = New GALVITRO2.LabelNC()
        Me.CaptionLabel3 = New GALVITRO2.LabelNC()
        Me.RangeSpinBox = New GALVITRO2.SpinBoxNC()
        Me.SectionHeading5 = New GALVITRO2.HeadingUnderline()
        Me.GroupPanel9 = New GALVITRO2.PanelNC()
        Me.GroupPanel10 = New GALVITRO2.PanelNC()
        Me.SectionHeading6 = New GALVITRO2.HeadingUnderline()
        Me.ColorComboBox1 = New GALVITRO2.ComboBoxNC()
        Me.CaptionLabel4 = New GALVITRO2.LabelNC()
        Me.ColorComboBox2 = New GALVITRO2.ComboBoxNC()
        Me.CaptionLabel5 = New GALVITRO2.LabelNC()
        Me.GroupPanel11 = New GALVITRO2.PanelNC()
        Me.ColorComboBox3 = New GALVITRO2.ComboBoxNC()
        Me.CaptionLabel6 = New GALVITRO2.LabelNC()
        Me.CaptionLabel7 = New GALVITRO2.LabelNC()
        Me.ColorComboBox4 = New GALVITRO2.ComboBoxNC()
        Me.GroupPanel12 = New GALVITRO2.PanelNC()
        Me.ShowAxesCheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.GroupPanel13 = New GALVITRO2.PanelNC()
        Me.SurfaceButton01 = New GALVITRO2.ButtonNC()
        Me.SurfaceComboBox01 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceButton02 = New GALVITRO2.ButtonNC()
        Me.SurfaceCheckBox012 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCheckedList = New System.Windows.Forms.CheckedListBox()
        Me.SurfaceButton03 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton04 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton05 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton062 = New GALVITRO2.ButtonNC()
        Me.SurfaceLabel01 = New GALVITRO2.LabelNC()
        Me.SurfaceButton07 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton082 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton09 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton10 = New GALVITRO2.ButtonNC()
        Me.SurfaceLabel02 = New GALVITRO2.LabelNC()
        Me.SurfaceCheckBox022 = New GALVITRO2.CheckBoxNC()
        Me.SurfacePanel01 = New GALVITRO2.PanelNC()
        Me.SurfaceHeading01 = New GALVITRO2.HeadingUnderline()
        Me.SurfaceLabel03 = New GALVITRO2.LabelNC()
        Me.SurfaceButton11 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton12 = New GALVITRO2.ButtonNC()
        Me.SurfacePanel02 = New GALVITRO2.PanelNC()
        Me.SurfaceHeading02 = New GALVITRO2.HeadingUnderline()
        Me.SurfaceLabel04 = New GALVITRO2.LabelNC()
        Me.SurfaceLabel05 = New GALVITRO2.LabelNC()
        Me.SurfaceLabel06 = New GALVITRO2.LabelNC()
        Me.SurfacePanel03 = New GALVITRO2.PanelNC()
        Me.SurfaceHeading03 = New GALVITRO2.HeadingUnderline()
        Me.SurfaceButton13 = New GALVITRO2.ButtonNC()
        Me.SurfaceComboBox02 = New GALVITRO2.ComboBoxNC()
        Me.SurfacePanel04 = New GALVITRO2.PanelNC()
        Me.SurfaceLabel07 = New GALVITRO2.LabelNC()
        Me.SurfaceComboBox03 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceComboBox04 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceLabel08 = New GALVITRO2.LabelNC()
        Me.SurfaceLabel09 = New GALVITRO2.LabelNC()
        Me.SurfacePanel052 = New GALVITRO2.PanelNC()
        Me.SurfaceHeading04 = New GALVITRO2.HeadingUnderline()
        Me.SurfacePanel06 = New GALVITRO2.PanelNC()
        Me.SurfaceHeading05 = New GALVITRO2.HeadingUnderline()
        Me.SurfaceLabel10 = New GALVITRO2.LabelNC()
        Me.SurfaceComboBox05 = New GALVITRO2.ComboBoxNC()
        Me.SurfacePanel07 = New GALVITRO2.PanelNC()
        Me.SurfaceLabel11 = New GALVITRO2.LabelNC()
        Me.SurfaceComboBox06 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceComboBox072 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceLabel12 = New GALVITRO2.LabelNC()
        Me.SurfaceLabel13 = New GALVITRO2.LabelNC()
        Me.SurfaceLabel14 = New GALVITRO2.LabelNC()
        Me.SurfacePanel08 = New GALVITRO2.PanelNC()
        Me.SurfaceButton14 = New GALVITRO2.ButtonNC()
        Me.SurfaceHeading06 = New GALVITRO2.HeadingUnderline()
        Me.SurfaceButton15 = New GALVITRO2.ButtonNC()
        Me.SurfaceButton162 = New GALVITRO2.ButtonNC()
        Me.SurfaceComboBox08 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceComboBox092 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceComboBox10 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceComboBox11 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceComboBox12 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceComboBox13 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceComboBox14 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceComboBox15 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceLabel15 = New GALVITRO2.LabelNC()
        Me.SurfaceSpinBox = New GALVITRO2.SpinBoxNC()
        Me.SurfaceLabel16 = New GALVITRO2.LabelNC()
        Me.SurfaceComboBox16 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceLabel17 = New GALVITRO2.LabelNC()
        Me.SurfaceComboBox17 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceLabel18 = New GALVITRO2.LabelNC()
        Me.SurfaceComboBox18 = New GALVITRO2.ComboBoxNC()
        Me.SurfaceLabel19 = New GALVITRO2.LabelNC()
        Me.SurfaceComboBox19 = New GALVITRO2.ComboBoxNC()
        Me.SurfacePanel09 = New GALVITRO2.PanelNC()
        Me.SurfaceHeading07 = New GALVITRO2.HeadingUnderline()
        Me.SurfaceSplitter = New System.Windows.Forms.SplitContainer()
        Me.SurfaceBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SurfacePanel10 = New GALVITRO2.PanelNC()
        Me.SurfacePanel11 = New GALVITRO2.PanelNC()
        Me.SurfaceCheckBox032 = New GALVITRO2.CheckBoxNC()
        Me.SurfaceCurvedPanel = New GALVITRO2.PanelCurvedNC()
        Me.InputButton = New GALVITRO2.ButtonNC()
        Me.MainPanel = New GALVITRO2.PanelNC()
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SidePanel = New GALVITRO2.PanelNC()
        Me.PlotWorker = New System.ComponentModel.BackgroundWorker()
        Me.ComputeButton = New GALVITRO2.ButtonNC()
        Me.TitleLabel2 = New GALVITRO2.LabelNC()
        Me.SurfaceTypeCombo = New GALVITRO2.ComboBoxNC()
        Me.OptionsPanel3 = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.FileCloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewResetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LegendPanel2 = New GALVITRO2.PanelNC()
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccentButton = New GALVITRO2.ButtonOrange()
        Me.ControlsPanel = New GALVITRO2.PanelNC()
        Me.SectionUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.FirstHeadingLine = New GALVITRO2.HeadingLine()
        Me.SecondHeadingLine = New GALVITRO2.HeadingLine()
        Me.ThirdHeadingLine = New GALVITRO2.HeadingLine()
        Me.FourthHeadingLine = New GALVITRO2.HeadingLine()
        Me.StatusPanel = New GALVITRO2.PanelNC()
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurfaceChart = New Nevron.Chart.WinForm.NChartControl()
        Me.XRangeLabel = New GALVITRO2.LabelNC()
        Me.YRangeLabel = New GALVITRO2.LabelNC()
        Me.XMinSpin = New GALVITRO2.SpinBoxNC()
        Me.CaptionLabel = New GALVITRO2.LabelNC()
        Me.FooterLabel = New GALVITRO2.LabelNC()
        Me.ZMinSpin = New GALVITRO2.SpinBoxNC()
        Me.ZMaxSpin = New GALVITRO2.SpinBoxNC()
        Me.YMaxSpin = New GALVITRO2.SpinBoxNC()
        Me.AxisLabelOne = New GALVITRO2.LabelNC()
        Me.AxisLabelTwo = New GALVITRO2.LabelNC()
        Me.AxisLabelThree = New GALVITRO2.LabelNC()
        Me.AxisLabelFour = New GALVITRO2.LabelNC()
        Me.AxisLabelFive = New GALVITRO2.LabelNC()
        Me.AxisLabelSix = New GALVITRO2.LabelNC()
        Me.StepSpinOne = New GALVITRO2.SpinBoxNC()
        Me.StepSpinTwo = New GALVITRO2.SpinBoxNC()
        Me.StepSpinThree = New GALVITRO2.SpinBoxNC()
        Me.StepSpinFour = New GALVITRO2.SpinBoxNC()
        Me.StepSpinFive = New GALVITRO2.SpinBoxNC()
        Me.UnitLabel = New GALVITRO2.LabelNC()
        Me.DecimalsSpin = New GALVITRO2.SpinBoxNC()
        Me.HintLabelOne = New GALVITRO2.LabelNC()
        Me.HintLabelTwo = New GALVITRO2.LabelNC()
        Me.HintLabelThree = New GALVITRO2.LabelNC()
        Me.ColorSchemeCombo = New GALVITRO2.ComboBoxNC()
        Me.ApplyButton4 = New GALVITRO2.ButtonNC()
        Me.Panel1 = New GALVITRO2.PanelNC()
        Me.Panel2 = New GALVITRO2.PanelNC()
        Me.Label1 = New GALVITRO2.LabelNC()
        Me.SplitButton1 = New GALVITRO2.SplitButton()
        Me.SpinBox1 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox1 = New GALVITRO2.CheckBoxNC()
        Me.Heading1 = New GALVITRO2.HeadingUnderline()
        Me.Panel3 = New GALVITRO2.PanelNC()
        Me.SplitButton2 = New GALVITRO2.SplitButton()
        Me.Panel4 = New GALVITRO2.PanelNC()
        Me.SpinBox2 = New GALVITRO2.SpinBoxNC()
        Me.Label216 = New GALVITRO2.LabelNC()
        Me.SplitButton3 = New GALVITRO2.SplitButton()
        Me.CheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox3 = New GALVITRO2.CheckBoxNC()
        Me.Heading2 = New GALVITRO2.HeadingUnderline()
        Me.Panel5 = New GALVITRO2.PanelNC()
        Me.SpinBox3 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox4 = New GALVITRO2.SpinBoxNC()
        Me.Heading3 = New GALVITRO2.HeadingUnderline()
        Me.Label3 = New GALVITRO2.LabelNC()
        Me.Label4 = New GALVITRO2.LabelNC()
        Me.Label5 = New GALVITRO2.LabelNC()
        Me.Panel6 = New GALVITRO2.PanelNC()
        Me.Label6 = New GALVITRO2.LabelNC()
        Me.Label7 = New GALVITRO2.LabelNC()
        Me.Label8 = New GALVITRO2.LabelNC()
        Me.Label9 = New GALVITRO2.LabelNC()
        Me.SpinBox5 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox6 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox7 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox8 = New GALVITRO2.SpinBoxNC()
        Me.Heading4 = New GALVITRO2.HeadingUnderline()
        Me.ComboBox1 = New GALVITRO2.ComboBoxNC()
        Me.Label10 = New GALVITRO2.LabelNC()
        Me.ComboBox2 = New GALVITRO2.ComboBoxNC()
        Me.Label11 = New GALVITRO2.LabelNC()
        Me.Button1 = New GALVITRO2.ButtonNC()
        Me.Button2 = New GALVITRO2.ButtonNC()
        Me.Label12 = New GALVITRO2.LabelNC()
        Me.CheckBox4 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox5 = New GALVITRO2.CheckBoxNC()
        Me.Button3 = New GALVITRO2.ButtonNC()
        Me.Button4 = New GALVITRO2.ButtonNC()
        Me.Label13 = New GALVITRO2.LabelNC()
        Me.CheckBox6 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox7 = New GALVITRO2.CheckBoxNC()
        Me.Panel7 = New GALVITRO2.PanelNC()
        Me.Button5 = New GALVITRO2.ButtonNC()
        Me.Button6 = New GALVITRO2.ButtonNC()
        Me.Heading5 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox8 = New GALVITRO2.CheckBoxNC()
        Me.Panel8 = New GALVITRO2.PanelNC()
        Me.Button7 = New GALVITRO2.ButtonNC()
        Me.Button8 = New GALVITRO2.ButtonNC()
        Me.Panel9 = New GALVITRO2.PanelNC()
        Me.Button9 = New GALVITRO2.ButtonNC()
        Me.Button10 = New GALVITRO2.ButtonNC()
        Me.CheckBox9 = New GALVITRO2.CheckBoxNC()
        Me.Heading6 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox10 = New GALVITRO2.CheckBoxNC()
        Me.Panel10 = New GALVITRO2.PanelNC()
        Me.Heading7 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox11 = New GALVITRO2.CheckBoxNC()
        Me.Panel11 = New GALVITRO2.PanelNC()
        Me.Label14 = New GALVITRO2.LabelNC()
        Me.SplitButton4 = New GALVITRO2.SplitButton()
        Me.ComboBox3 = New GALVITRO2.ComboBoxNC()
        Me.Panel12 = New GALVITRO2.PanelNC()
        Me.Heading8 = New GALVITRO2.HeadingUnderline()
        Me.Panel13 = New GALVITRO2.PanelNC()
        Me.Button11 = New GALVITRO2.ButtonNC()
        Me.ComboBox4 = New GALVITRO2.ComboBoxNC()
        Me.Button12 = New GALVITRO2.ButtonNC()
        Me.CheckBox12 = New GALVITRO2.CheckBoxNC()
        Me.Panel14 = New GALVITRO2.PanelNC()
        Me.ComboBox5 = New GALVITRO2.ComboBoxNC()
        Me.Panel15 = New GALVITRO2.PanelNC()
        Me.Label15 = New GALVITRO2.LabelNC()
        Me.ComboBox6 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox7 = New GALVITRO2.ComboBoxNC()
        Me.Label16 = New GALVITRO2.LabelNC()
        Me.Label01 = New GALVITRO2.LabelNC()
        Me.Heading02 = New GALVITRO2.HeadingUnderline()
        Me.Panel03 = New GALVITRO2.PanelNC()
        Me.ComboBox04 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox05 = New GALVITRO2.ComboBoxNC()
        Me.Label06 = New GALVITRO2.LabelNC()
        Me.Heading07 = New GALVITRO2.HeadingUnderline()
        Me.Label08 = New GALVITRO2.LabelNC()
        Me.Label09 = New GALVITRO2.LabelNC()
        Me.Panel102 = New GALVITRO2.PanelNC()
        Me.SplitButton11 = New GALVITRO2.SplitButton()
        Me.SplitButton12 = New GALVITRO2.SplitButton()
        Me.Heading13 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox14 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox15 = New GALVITRO2.CheckBoxNC()
        Me.Panel16 = New GALVITRO2.PanelNC()
        Me.Panel17 = New GALVITRO2.PanelNC()
        Me.Label18 = New GALVITRO2.LabelNC()
        Me.SpinBox19 = New GALVITRO2.SpinBoxNC()
        Me.Label20 = New GALVITRO2.LabelNC()
        Me.SplitButton21 = New GALVITRO2.SplitButton()
        Me.Label22 = New GALVITRO2.LabelNC()
        Me.SplitButton23 = New GALVITRO2.SplitButton()
        Me.Label24 = New GALVITRO2.LabelNC()
        Me.Panel25 = New GALVITRO2.PanelNC()
        Me.Label26 = New GALVITRO2.LabelNC()
        Me.SpinBox27 = New GALVITRO2.SpinBoxNC()
        Me.Label28 = New GALVITRO2.LabelNC()
        Me.SplitButton29 = New GALVITRO2.SplitButton()
        Me.Label30 = New GALVITRO2.LabelNC()
        Me.SplitButton31 = New GALVITRO2.SplitButton()
        Me.Label32 = New GALVITRO2.LabelNC()
        Me.Heading33 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox34 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox35 = New GALVITRO2.CheckBoxNC()
        Me.Panel36 = New GALVITRO2.PanelNC()
        Me.Panel37 = New GALVITRO2.PanelNC()
        Me.Label38 = New GALVITRO2.LabelNC()
        Me.SpinBox39 = New GALVITRO2.SpinBoxNC()
        Me.Label40 = New GALVITRO2.LabelNC()
        Me.SplitButton41 = New GALVITRO2.SplitButton()
        Me.Label42 = New GALVITRO2.LabelNC()
        Me.SplitButton43 = New GALVITRO2.SplitButton()
        Me.Label44 = New GALVITRO2.LabelNC()
        Me.Panel45 = New GALVITRO2.PanelNC()
        Me.Label46 = New GALVITRO2.LabelNC()
        Me.SpinBox47 = New GALVITRO2.SpinBoxNC()
        Me.Label48 = New GALVITRO2.LabelNC()
        Me.SplitButton49 = New GALVITRO2.SplitButton()
        Me.Label50 = New GALVITRO2.LabelNC()
        Me.SplitButton51 = New GALVITRO2.SplitButton()
        Me.Label52 = New GALVITRO2.LabelNC()
        Me.Heading53 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox54 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox55 = New GALVITRO2.CheckBoxNC()
        Me.Panel56 = New GALVITRO2.PanelNC()
        Me.Panel57 = New GALVITRO2.PanelNC()
        Me.Label58 = New GALVITRO2.LabelNC()
        Me.SpinBox59 = New GALVITRO2.SpinBoxNC()
        Me.Label60 = New GALVITRO2.LabelNC()
        Me.SplitButton61 = New GALVITRO2.SplitButton()
        Me.Label62 = New GALVITRO2.LabelNC()
        Me.SplitButton63 = New GALVITRO2.SplitButton()
        Me.Label64 = New GALVITRO2.LabelNC()
        Me.Panel65 = New GALVITRO2.PanelNC()
        Me.Label66 = New GALVITRO2.LabelNC()
        Me.SpinBox67 = New GALVITRO2.SpinBoxNC()
        Me.Label68 = New GALVITRO2.LabelNC()
        Me.SplitButton69 = New GALVITRO2.SplitButton()
        Me.Label70 = New GALVITRO2.LabelNC()
        Me.SplitButton71 = New GALVITRO2.SplitButton()
        Me.Label72 = New GALVITRO2.LabelNC()
        Me.CheckBox73 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox74 = New GALVITRO2.CheckBoxNC()
        Me.Heading75 = New GALVITRO2.HeadingUnderline()
        Me.SpinBox76 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox77 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox78 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox79 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox80 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox81 = New GALVITRO2.SpinBoxNC()
        Me.Panel82 = New GALVITRO2.PanelNC()
        Me.SplitButton13 = New GALVITRO2.SplitButton()
        Me.HeadingUnderline1 = New GALVITRO2.HeadingUnderline()
        Me.Label17 = New GALVITRO2.LabelNC()
        Me.ComboBox12 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox13 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox22 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton22 = New GALVITRO2.SplitButton()
        Me.CheckBox32 = New GALVITRO2.CheckBoxNC()
        Me.CheckBox42 = New GALVITRO2.CheckBoxNC()
        Me.Panel18 = New GALVITRO2.PanelNC()
        Me.Label23 = New GALVITRO2.LabelNC()
        Me.SpinBox12 = New GALVITRO2.SpinBoxNC()
        Me.Panel22 = New GALVITRO2.PanelNC()
        Me.SplitButton32 = New GALVITRO2.SplitButton()
        Me.Label33 = New GALVITRO2.LabelNC()
        Me.SpinBox22 = New GALVITRO2.SpinBoxNC()
        Me.Panel32 = New GALVITRO2.PanelNC()
        Me.SplitButton42 = New GALVITRO2.SplitButton()
        Me.Label43 = New GALVITRO2.LabelNC()
        Me.SpinBox32 = New GALVITRO2.SpinBoxNC()
        Me.Label53 = New GALVITRO2.LabelNC()
        Me.ComboBox22 = New GALVITRO2.ComboBoxNC()
        Me.Label63 = New GALVITRO2.LabelNC()
        Me.ComboBox32 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox42 = New GALVITRO2.ComboBoxNC()
        Me.Label73 = New GALVITRO2.LabelNC()
        Me.ComboBox52 = New GALVITRO2.ComboBoxNC()
        Me.Label82 = New GALVITRO2.LabelNC()
        Me.ComboBox62 = New GALVITRO2.ComboBoxNC()
        Me.Label92 = New GALVITRO2.LabelNC()
        Me.Panel42 = New GALVITRO2.PanelNC()
        Me.Label102 = New GALVITRO2.LabelNC()
        Me.Label112 = New GALVITRO2.LabelNC()
        Me.Label122 = New GALVITRO2.LabelNC()
        Me.Label132 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.SpinBox42 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox52 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox62 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox72 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox52 = New GALVITRO2.CheckBoxNC()
        Me.Label142 = New GALVITRO2.LabelNC()
        Me.SpinBox82 = New GALVITRO2.SpinBoxNC()
        Me.Label152 = New GALVITRO2.LabelNC()
        Me.Button13 = New GALVITRO2.ButtonNC()
        Me.ButtonOrange1 = New GALVITRO2.ButtonOrange()
        Me.SettingsTab = New System.Windows.Forms.TabPage()
        Me.PanelLabelTop1 = New GALVITRO2.PanelLabelTop()
        Me.Panel52 = New GALVITRO2.PanelNC()
        Me.Button22 = New GALVITRO2.ButtonNC()
        Me.HeadingUnderline3 = New GALVITRO2.HeadingUnderline()
        Me.Button32 = New GALVITRO2.ButtonNC()
        Me.Panel62 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline4 = New GALVITRO2.HeadingUnderline()
        Me.SpinBox9 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox10 = New GALVITRO2.SpinBoxNC()
        Me.SpinBox11 = New GALVITRO2.SpinBoxNC()
        Me.Label162 = New GALVITRO2.LabelNC()
        Me.Label172 = New GALVITRO2.LabelNC()
        Me.Label182 = New GALVITRO2.LabelNC()
        Me.Label19 = New GALVITRO2.LabelNC()
        Me.Label202 = New GALVITRO2.LabelNC()
        Me.Label21 = New GALVITRO2.LabelNC()
        Me.Panel72 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline5 = New GALVITRO2.HeadingUnderline()
        Me.RadioButton1 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.Label222 = New GALVITRO2.LabelNC()
        Me.Label232 = New GALVITRO2.LabelNC()
        Me.Button42 = New GALVITRO2.ButtonNC()
        Me.Button52 = New GALVITRO2.ButtonNC()
        Me.ComboBox72 = New GALVITRO2.ComboBoxNC()
        Me.Label242 = New GALVITRO2.LabelNC()
        Me.Label25 = New GALVITRO2.LabelNC()
        Me.ComboBox8 = New GALVITRO2.ComboBoxNC()
        Me.Label262 = New GALVITRO2.LabelNC()
        Me.ComboBox9 = New GALVITRO2.ComboBoxNC()
        Me.Label27 = New GALVITRO2.LabelNC()
        Me.ComboBox10 = New GALVITRO2.ComboBoxNC()
        Me.Label282 = New GALVITRO2.LabelNC()
        Me.ComboBox11 = New GALVITRO2.ComboBoxNC()
        Me.ButtonOrange2 = New GALVITRO2.ButtonOrange()
        Me.TabPage01 = New System.Windows.Forms.TabPage()
        Me.LabelPanel02 = New GALVITRO2.PanelLabelTop()
        Me.Panel032 = New GALVITRO2.PanelNC()
        Me.SplitButton04 = New GALVITRO2.SplitButton()
        Me.CheckBox05 = New GALVITRO2.CheckBoxNC()
        Me.ComboBox06 = New GALVITRO2.ComboBoxNC()
        Me.CheckBox07 = New GALVITRO2.CheckBoxNC()
        Me.Panel08 = New GALVITRO2.PanelNC()
        Me.SplitButton09 = New GALVITRO2.SplitButton()
        Me.CheckBox102 = New GALVITRO2.CheckBoxNC()
        Me.ComboBox112 = New GALVITRO2.ComboBoxNC()
        Me.SpinBox122 = New GALVITRO2.SpinBoxNC()
        Me.CheckBox132 = New GALVITRO2.CheckBoxNC()
        Me.Panel142 = New GALVITRO2.PanelNC()
        Me.CheckBox152 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton16 = New GALVITRO2.SplitButton()
        Me.SpinBox17 = New GALVITRO2.SpinBoxNC()
        Me.Label183 = New GALVITRO2.LabelNC()
        Me.CheckBox19 = New GALVITRO2.CheckBoxNC()
        Me.Label203 = New GALVITRO2.LabelNC()
        Me.RadioButton21 = New GALVITRO2.RadioButtonNC()
        Me.Heading22 = New GALVITRO2.HeadingUnderline()
        Me.RadioButton23 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton24 = New GALVITRO2.RadioButtonNC()
        Me.Panel252 = New GALVITRO2.PanelNC()
        Me.Heading26 = New GALVITRO2.HeadingUnderline()
        Me.CheckBox27 = New GALVITRO2.CheckBoxNC()
        Me.Panel28 = New GALVITRO2.PanelNC()
        Me.ComboBox29 = New GALVITRO2.ComboBoxNC()
        Me.Panel30 = New GALVITRO2.PanelNC()
        Me.SplitButton312 = New GALVITRO2.SplitButton()
        Me.SpinBox322 = New GALVITRO2.SpinBoxNC()
        Me.Label332 = New GALVITRO2.LabelNC()
        Me.CheckBox342 = New GALVITRO2.CheckBoxNC()
        Me.ComboBox35 = New GALVITRO2.ComboBoxNC()
        Me.Button36 = New GALVITRO2.ButtonNC()
        Me.TabControl37 = New GALVITRO2.TabControlNC()
        Me.TabPage38 = New System.Windows.Forms.TabPage()
        Me.Panel39 = New GALVITRO2.PanelNC()
        Me.Label402 = New GALVITRO2.LabelNC()
        Me.SplitButton412 = New GALVITRO2.SplitButton()
        Me.Label422 = New GALVITRO2.LabelNC()
        Me.SplitButton432 = New GALVITRO2.SplitButton()
        Me.Label442 = New GALVITRO2.LabelNC()
        Me.Label45 = New GALVITRO2.LabelNC()
        Me.SplitButton46 = New GALVITRO2.SplitButton()
        Me.Label47 = New GALVITRO2.LabelNC()
        Me.Label482 = New GALVITRO2.LabelNC()
        Me.Label49 = New GALVITRO2.LabelNC()
        Me.SplitButton50 = New GALVITRO2.SplitButton()
        Me.SplitButton512 = New GALVITRO2.SplitButton()
        Me.Label522 = New GALVITRO2.LabelNC()
        Me.Label532 = New GALVITRO2.LabelNC()
        Me.SplitButton54 = New GALVITRO2.SplitButton()
        Me.Label55 = New GALVITRO2.LabelNC()
        Me.SplitButton56 = New GALVITRO2.SplitButton()
        Me.SplitButton57 = New GALVITRO2.SplitButton()
        Me.SplitButton58 = New GALVITRO2.SplitButton()
        Me.SplitButton59 = New GALVITRO2.SplitButton()
        Me.SplitButton60 = New GALVITRO2.SplitButton()
        Me.Label61 = New GALVITRO2.LabelNC()
        Me.SplitButton62 = New GALVITRO2.SplitButton()
        Me.Label632 = New GALVITRO2.LabelNC()
        Me.SplitButton64 = New GALVITRO2.SplitButton()
        Me.Label65 = New GALVITRO2.LabelNC()
        Me.SplitButton66 = New GALVITRO2.SplitButton()
        Me.Label67 = New GALVITRO2.LabelNC()
        Me.SplitButton68 = New GALVITRO2.SplitButton()
        Me.SplitButton692 = New GALVITRO2.SplitButton()
        Me.Label702 = New GALVITRO2.LabelNC()
        Me.Label71 = New GALVITRO2.LabelNC()
        Me.Label722 = New GALVITRO2.LabelNC()
        Me.SplitButton73 = New GALVITRO2.SplitButton()
        Me.SplitButton74 = New GALVITRO2.SplitButton()
        Me.Label75 = New GALVITRO2.LabelNC()
        Me.SplitButton76 = New GALVITRO2.SplitButton()
        Me.SplitButton77 = New GALVITRO2.SplitButton()
        Me.Label78 = New GALVITRO2.LabelNC()
        Me.Label79 = New GALVITRO2.LabelNC()
        Me.Label80 = New GALVITRO2.LabelNC()
        Me.TabPage81 = New System.Windows.Forms.TabPage()
        Me.Panel822 = New GALVITRO2.PanelNC()
        Me.LabelNc01 = New GALVITRO2.LabelNC()
        Me.LabelNc02 = New GALVITRO2.LabelNC()
        Me.LabelNc03 = New GALVITRO2.LabelNC()
        Me.LabelNc04 = New GALVITRO2.LabelNC()
        Me.LabelNc05 = New GALVITRO2.LabelNC()
        Me.LabelNc06 = New GALVITRO2.LabelNC()
        Me.LabelNc07 = New GALVITRO2.LabelNC()
        Me.LabelNc08 = New GALVITRO2.LabelNC()
        Me.LabelNc09 = New GALVITRO2.LabelNC()
        Me.SplitButton01 = New GALVITRO2.SplitButton()
        Me.LabelNc10 = New GALVITRO2.LabelNC()
        Me.LabelNc11 = New GALVITRO2.LabelNC()
        Me.LabelNc12 = New GALVITRO2.LabelNC()
        Me.SplitButton02 = New GALVITRO2.SplitButton()
        Me.SplitButton03 = New GALVITRO2.SplitButton()
        Me.LabelNc13 = New GALVITRO2.LabelNC()
        Me.SplitButton042 = New GALVITRO2.SplitButton()
        Me.LabelNc14 = New GALVITRO2.LabelNC()
        Me.SplitButton05 = New GALVITRO2.SplitButton()
        Me.LabelNc15 = New GALVITRO2.LabelNC()
        Me.SplitButton06 = New GALVITRO2.SplitButton()
        Me.SplitButton07 = New GALVITRO2.SplitButton()
        Me.LabelNc16 = New GALVITRO2.LabelNC()
        Me.SplitButton08 = New GALVITRO2.SplitButton()
        Me.SplitButton092 = New GALVITRO2.SplitButton()
        Me.SplitButton10 = New GALVITRO2.SplitButton()
        Me.LabelNc17 = New GALVITRO2.LabelNC()
        Me.SplitButton112 = New GALVITRO2.SplitButton()
        Me.SplitButton122 = New GALVITRO2.SplitButton()
        Me.SplitButton132 = New GALVITRO2.SplitButton()
        Me.LabelNc18 = New GALVITRO2.LabelNC()
        Me.SplitButton14 = New GALVITRO2.SplitButton()
        Me.LabelNc19 = New GALVITRO2.LabelNC()
        Me.LabelNc20 = New GALVITRO2.LabelNC()
        Me.SplitButton15 = New GALVITRO2.SplitButton()
        Me.SplitButton162 = New GALVITRO2.SplitButton()
        Me.SplitButton17 = New GALVITRO2.SplitButton()
        Me.SplitButton18 = New GALVITRO2.SplitButton()
        Me.SplitButton19 = New GALVITRO2.SplitButton()
        Me.SplitButton20 = New GALVITRO2.SplitButton()
        Me.LabelNc21 = New GALVITRO2.LabelNC()
        Me.SurfaceTab = New System.Windows.Forms.TabPage()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.LabelNc22 = New GALVITRO2.LabelNC()
        Me.LabelNc23 = New GALVITRO2.LabelNC()
        Me.LabelNc24 = New GALVITRO2.LabelNC()
        Me.LabelNc25 = New GALVITRO2.LabelNC()
        Me.SplitButton212 = New GALVITRO2.SplitButton()
        Me.LabelNc26 = New GALVITRO2.LabelNC()
        Me.LabelNc27 = New GALVITRO2.LabelNC()
        Me.LabelNc28 = New GALVITRO2.LabelNC()
        Me.SplitButton222 = New GALVITRO2.SplitButton()
        Me.LabelNc29 = New GALVITRO2.LabelNC()
        Me.LabelNc30 = New GALVITRO2.LabelNC()
        Me.SplitButton232 = New GALVITRO2.SplitButton()
        Me.SplitButton24 = New GALVITRO2.SplitButton()
        Me.SplitButton25 = New GALVITRO2.SplitButton()
        Me.LabelNc31 = New GALVITRO2.LabelNC()
        Me.LabelNc32 = New GALVITRO2.LabelNC()
        Me.SplitButton26 = New GALVITRO2.SplitButton()
        Me.SplitButton27 = New GALVITRO2.SplitButton()
        Me.LabelNc33 = New GALVITRO2.LabelNC()
        Me.SplitButton28 = New GALVITRO2.SplitButton()
        Me.LabelNc34 = New GALVITRO2.LabelNC()
        Me.SplitButton292 = New GALVITRO2.SplitButton()
        Me.LabelNc35 = New GALVITRO2.LabelNC()
        Me.LabelNc36 = New GALVITRO2.LabelNC()
        Me.LabelNc37 = New GALVITRO2.LabelNC()
        Me.SplitButton30 = New GALVITRO2.SplitButton()
        Me.SplitButton313 = New GALVITRO2.SplitButton()
        Me.LabelNc38 = New GALVITRO2.LabelNC()
        Me.LabelNc39 = New GALVITRO2.LabelNC()
        Me.SplitButton322 = New GALVITRO2.SplitButton()
        Me.SplitButton33 = New GALVITRO2.SplitButton()
        Me.SplitButton34 = New GALVITRO2.SplitButton()
        Me.SplitButton35 = New GALVITRO2.SplitButton()
        Me.LabelNc40 = New GALVITRO2.LabelNC()
        Me.SplitButton36 = New GALVITRO2.SplitButton()
        Me.LabelNc41 = New GALVITRO2.LabelNC()
        Me.SplitButton37 = New GALVITRO2.SplitButton()
        Me.LabelNc42 = New GALVITRO2.LabelNC()
        Me.SplitButton38 = New GALVITRO2.SplitButton()
        Me.SplitButton39 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton01 = New GALVITRO2.SplitButton()
        Me.PlotTabPage1 = New System.Windows.Forms.TabPage()
        Me.PlotPanel1 = New GALVITRO2.PanelNC()
        Me.PlotLabel01 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton02 = New GALVITRO2.SplitButton()
        Me.PlotLabel02 = New GALVITRO2.LabelNC()
        Me.PlotLabel03 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton03 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton04 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton05 = New GALVITRO2.SplitButton()
        Me.PlotLabel04 = New GALVITRO2.LabelNC()
        Me.PlotLabel05 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton06 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton07 = New GALVITRO2.SplitButton()
        Me.PlotLabel06 = New GALVITRO2.LabelNC()
        Me.PlotLabel07 = New GALVITRO2.LabelNC()
        Me.PlotLabel08 = New GALVITRO2.LabelNC()
        Me.PlotLabel09 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton08 = New GALVITRO2.SplitButton()
        Me.PlotLabel10 = New GALVITRO2.LabelNC()
        Me.PlotLabel11 = New GALVITRO2.LabelNC()
        Me.PlotLabel12 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton09 = New GALVITRO2.SplitButton()
        Me.PlotLabel13 = New GALVITRO2.LabelNC()
        Me.PlotLabel14 = New GALVITRO2.LabelNC()
        Me.PlotLabel15 = New GALVITRO2.LabelNC()
        Me.PlotLabel16 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton10 = New GALVITRO2.SplitButton()
        Me.PlotLabel17 = New GALVITRO2.LabelNC()
        Me.PlotLabel18 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton11 = New GALVITRO2.SplitButton()
        Me.PlotLabel19 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton12 = New GALVITRO2.SplitButton()
        Me.PlotLabel20 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton13 = New GALVITRO2.SplitButton()
        Me.PlotLabel21 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton14 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton15 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton16 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton17 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton18 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton19 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton20 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton21 = New GALVITRO2.SplitButton()
        Me.PlotTabPage2 = New System.Windows.Forms.TabPage()
        Me.PlotPanel2 = New GALVITRO2.PanelNC()
        Me.PlotLabel22 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton22 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton23 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton24 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton25 = New GALVITRO2.SplitButton()
        Me.PlotLabel23 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton26 = New GALVITRO2.SplitButton()
        Me.PlotLabel24 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton27 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton28 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton29 = New GALVITRO2.SplitButton()
        Me.PlotLabel25 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton30 = New GALVITRO2.SplitButton()
        Me.PlotLabel26 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton31 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton32 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton33 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton34 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton35 = New GALVITRO2.SplitButton()
        Me.PlotLabel27 = New GALVITRO2.LabelNC()
        Me.PlotLabel28 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton36 = New GALVITRO2.SplitButton()
        Me.PlotLabel29 = New GALVITRO2.LabelNC()
        Me.PlotLabel30 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton37 = New GALVITRO2.SplitButton()
        Me.PlotLabel31 = New GALVITRO2.LabelNC()
        Me.PlotLabel32 = New GALVITRO2.LabelNC()
        Me.PlotSplitButton38 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton39 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton40 = New GALVITRO2.SplitButton()
        Me.PlotSplitButton41 = New GALVITRO2.SplitButton()
        Me.PlotLabel33 = New GALVITRO2.LabelNC()
        Me.PlotLabel34 = New GALVITRO2.LabelNC()
        Me.PlotLabel35 = New GALVITRO2.LabelNC()
        Me.PlotLabel36 = New GALVITRO2.LabelNC()
        Me.PlotLabel37 = New GALVITRO2.LabelNC()
        Me.PlotLabel38 = New GALVITRO2.LabelNC()
        Me.baao = New GALVITRO2.ButtonNC()
        Me.baaw = New GALVITRO2.ButtonNC()
        Me.aztn = New System.Windows.Forms.ToolStripMenuItem()
        Me.azto = New System.Windows.Forms.ToolStripMenuItem()
        Me.aztp = New System.Windows.Forms.ToolStripMenuItem()
        Me.aztq = New System.Windows.Forms.ToolStripMenuItem()
        Me.aztr = New System.Windows.Forms.ToolStripMenuItem()
        Me.azts = New System.Windows.Forms.ToolStripMenuItem()
        Me.aztt = New System.Windows.Forms.ToolStripMenuItem()
        Me.aztu = New System.Windows.Forms.ToolStripMenuItem()
        Me.aztv = New System.Windows.Forms.ToolStripMenuItem()
        Me.aztl = New System.Windows.Forms.ToolStripMenuItem()
        Me.aztm = New System.Windows.Forms.ToolStripMenuItem()
        Me.aztz = New System.Windows.Forms.ToolStripMenuItem()
        Me.azua = New System.Windows.Forms.ToolStripMenuItem()
        Me.azub = New System.Windows.Forms.ToolStripMenuItem()
        Me.azuc = New System.Windows.Forms.ToolStripMenuItem()
        Me.azud = New System.Windows.Forms.ToolStripMenuItem()
        Me.azue = New System.Windows.Forms.ToolStripMenuItem()
        Me.azuf = New System.Windows.Forms.ToolStripMenuItem()
        Me.azug = New System.Windows.Forms.ToolStripMenuItem()
        Me.azuh = New System.Windows.Forms.ToolStripMenuItem()
        Me.aztx = New System.Windows.Forms.ToolStripMenuItem()
        Me.azty = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewControl = New System.Windows.Forms.Control()
        Me.FormBackPanel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.BlueBorderPanel1.SuspendLayout()
        Me.BlueBorderPanel2.SuspendLayout()
        Me.PanelNc2.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.LabelTopPanel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.LabelTopPanel2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.LabelTopPanel4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.LabelTopPanel5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.LabelTopPanel7.SuspendLayout()
        Me.BlueTopPanel.SuspendLayout()
        Me.PanelNc3.SuspendLayout()
        Me.PanelNc4.SuspendLayout()
        Me.PanelNc5.SuspendLayout()
        Me.PanelNc6.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.LabelTopPanel8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.LabelTopPanel9.SuspendLayout()
        Me.PanelNc7.SuspendLayout()
        Me.PanelNc8.SuspendLayout()
        Me.PanelNc9.SuspendLayout()
        Me.PanelNc10.SuspendLayout()
        Me.PanelNc11.SuspendLayout()
        Me.PanelNc12.SuspendLayout()
        Me.PanelNc13.SuspendLayout()
        Me.PanelNc14.SuspendLayout()
        Me.PanelNc15.SuspendLayout()
        Me.PanelNc16.SuspendLayout()
        Me.BlueBorderPanel3.SuspendLayout()
        Me.PanelNc17.SuspendLayout()
        Me.PanelNc18.SuspendLayout()
        Me.PanelNc19.SuspendLayout()
        Me.PanelNc20.SuspendLayout()
        Me.PanelNc22.SuspendLayout()
        Me.PanelNc23.SuspendLayout()
        Me.PanelNc25.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.LabelTopPanel11.SuspendLayout()
        Me.PanelNc26.SuspendLayout()
        Me.PanelNc27.SuspendLayout()
        Me.PanelNc28.SuspendLayout()
        Me.PanelNc29.SuspendLayout()
        Me.PanelNc30.SuspendLayout()
        Me.PanelNc31.SuspendLayout()
        Me.PanelNc32.SuspendLayout()
        Me.PanelNc33.SuspendLayout()
        CType(Me.SpinBoxNc1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc34.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.PanelNc35.SuspendLayout()
        CType(Me.SpinBoxNc2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc36.SuspendLayout()
        Me.TabControlNc.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.PanelNc37.SuspendLayout()
        Me.PanelNc38.SuspendLayout()
        Me.PanelNc39.SuspendLayout()
        Me.PanelNc40.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.PanelNc41.SuspendLayout()
        Me.PanelNc42.SuspendLayout()
        CType(Me.SpinBoxNc3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc43.SuspendLayout()
        Me.PanelNc44.SuspendLayout()
        Me.PanelNc45.SuspendLayout()
        Me.PanelNc46.SuspendLayout()
        Me.PanelNc47.SuspendLayout()
        Me.PanelNc48.SuspendLayout()
        Me.PanelNc49.SuspendLayout()
        Me.PanelNc50.SuspendLayout()
        Me.PanelNc51.SuspendLayout()
        Me.PanelNc52.SuspendLayout()
        Me.PanelNc53.SuspendLayout()
        Me.PanelNc54.SuspendLayout()
        Me.PanelNc55.SuspendLayout()
        CType(Me.SpinBoxNc4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc56.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.BlueBorderPanel4.SuspendLayout()
        Me.PanelNc57.SuspendLayout()
        Me.PanelNc58.SuspendLayout()
        Me.CurvedPanel.SuspendLayout()
        Me.PanelNc59.SuspendLayout()
        Me.PanelNc60.SuspendLayout()
        Me.PanelNc61.SuspendLayout()
        Me.PanelNc62.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.PanelNc63.SuspendLayout()
        Me.PanelNc64.SuspendLayout()
        Me.PanelNc65.SuspendLayout()
        CType(Me.SpinBoxNc5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc66.SuspendLayout()
        Me.PanelNc67.SuspendLayout()
        CType(Me.SpinBoxNc15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc68.SuspendLayout()
        Me.PanelNc69.SuspendLayout()
        CType(Me.SpinBoxNc16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc70.SuspendLayout()
        CType(Me.SpinBoxNc17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc71.SuspendLayout()
        CType(Me.SpinBoxNc19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc72.SuspendLayout()
        Me.PanelNc73.SuspendLayout()
        Me.PanelNc74.SuspendLayout()
        Me.PanelNc75.SuspendLayout()
        Me.PanelNc76.SuspendLayout()
        Me.PanelNc77.SuspendLayout()
        Me.PanelNc78.SuspendLayout()
        Me.PanelNc79.SuspendLayout()
        Me.PanelNc80.SuspendLayout()
        Me.PanelNc81.SuspendLayout()
        Me.PanelNc82.SuspendLayout()
        Me.PanelNc83.SuspendLayout()
        Me.PanelNc84.SuspendLayout()
        CType(Me.SpinBoxNc23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc85.SuspendLayout()
        CType(Me.SpinBoxNc24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc86.SuspendLayout()
        Me.PanelNc87.SuspendLayout()
        CType(Me.SpinBoxNc25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc88.SuspendLayout()
        CType(Me.SpinBoxNc26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc89.SuspendLayout()
        Me.PanelNc90.SuspendLayout()
        CType(Me.SpinBoxNc27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc91.SuspendLayout()
        CType(Me.SpinBoxNc28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc92.SuspendLayout()
        Me.PanelNc93.SuspendLayout()
        CType(Me.SpinBoxNc35, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc94.SuspendLayout()
        CType(Me.SpinBoxNc36, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc95.SuspendLayout()
        CType(Me.SpinBoxNc37, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc96.SuspendLayout()
        CType(Me.SpinBoxNc38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc42, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage15.SuspendLayout()
        Me.LabelTopPanel12.SuspendLayout()
        Me.PanelNc97.SuspendLayout()
        Me.PanelNc98.SuspendLayout()
        CType(Me.SpinBoxNc43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNc45, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc99.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.LabelTopPanel13.SuspendLayout()
        Me.PanelNc100.SuspendLayout()
        CType(Me.SpinBoxNc46, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc102.SuspendLayout()
        CType(Me.SpinBoxNc47, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNc103.SuspendLayout()
        Me.PanelNc104.SuspendLayout()
        Me.PanelNc105.SuspendLayout()
        CType(Me.SpinBoxNc48, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlNc2.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.PanelNc106.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.PanelNc107.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.PanelNc108.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.PanelNc109.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        Me.PanelNc110.SuspendLayout()
        Me.PanelNc111.SuspendLayout()
        Me.PanelNc112.SuspendLayout()
        Me.FormBackPanel.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        CType(Me.PlotSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlotSplitContainer.Panel1.SuspendLayout()
        Me.PlotSplitContainer.Panel2.SuspendLayout()
        Me.PlotBorderPanel.SuspendLayout()
        Me.PlotPanel.SuspendLayout()
        Me.OptionsTabs.SuspendLayout()
        Me.DataTab.SuspendLayout()
        Me.DataHeaderPanel.SuspendLayout()
        Me.StyleTab.SuspendLayout()
        Me.StyleHeaderPanel.SuspendLayout()
        Me.AxesTab.SuspendLayout()
        Me.LightingTab.SuspendLayout()
        Me.LightingHeaderPanel.SuspendLayout()
        Me.ViewTab.SuspendLayout()
        Me.ViewHeaderPanel.SuspendLayout()
        Me.ExportTab.SuspendLayout()
        Me.HelpTab.SuspendLayout()
        Me.HelpHeaderPanel.SuspendLayout()
        Me.TitlePanel.SuspendLayout()
        Me.ColorMapPanel.SuspendLayout()
        Me.SettingsPanel.SuspendLayout()
        Me.OptionsPanel4.SuspendLayout()
        Me.SettingsPanel2.SuspendLayout()
        Me.SurfacePanel05.SuspendLayout()
        Me.SurfacePanel13.SuspendLayout()
        Me.SurfaceTabPage22.SuspendLayout()
        Me.SurfaceTopLabelPanel24.SuspendLayout()
        Me.SurfaceTabPage25.SuspendLayout()
        Me.SurfaceTopLabelPanel26.SuspendLayout()
        Me.SurfacePanel42.SuspendLayout()
        Me.SurfacePanel49.SuspendLayout()
        Me.SurfacePanel50.SuspendLayout()
        Me.SurfacePanel51.SuspendLayout()
        Me.SurfacePanel66.SuspendLayout()
        Me.SurfacePanel70.SuspendLayout()
        Me.SurfacePanel74.SuspendLayout()
        Me.SurfacePanel77.SuspendLayout()
        Me.SurfacePanel80.SuspendLayout()
        Me.OptionsPanel2.SuspendLayout()
        Me.ChartPanel.SuspendLayout()
        Me.XAxisPanel.SuspendLayout()
        Me.ColorPanel.SuspendLayout()
        Me.LightingPanel.SuspendLayout()
        Me.ScalePanel.SuspendLayout()
        Me.ContourPanel.SuspendLayout()
        Me.DataTab2.SuspendLayout()
        Me.AppearanceTab.SuspendLayout()
        Me.RangeSection.SuspendLayout()
        Me.StyleSection.SuspendLayout()
        Me.RangePanel.SuspendLayout()
        Me.StylePanel.SuspendLayout()
        Me.SurfacePanel.SuspendLayout()
        Me.MeshPanel.SuspendLayout()
        Me.ShadingPanel.SuspendLayout()
        Me.ProjectionPanel.SuspendLayout()
        Me.AxesPanel.SuspendLayout()
        Me.LegendPanel.SuspendLayout()
        CType(Me.ScaleSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExportPanel.SuspendLayout()
        Me.PlotContextMenu.SuspendLayout()
        Me.AxisContextMenu.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.StepSpinBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel2.SuspendLayout()
        Me.OptionsTabs2.SuspendLayout()
        Me.FirstTabPage.SuspendLayout()
        Me.SecondTabPage.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel5.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        Me.ThirdTabPage.SuspendLayout()
        Me.GroupPanel7.SuspendLayout()
        Me.GroupPanel8.SuspendLayout()
        CType(Me.RangeSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel9.SuspendLayout()
        Me.GroupPanel10.SuspendLayout()
        Me.GroupPanel11.SuspendLayout()
        Me.GroupPanel12.SuspendLayout()
        Me.GroupPanel13.SuspendLayout()
        Me.SurfacePanel01.SuspendLayout()
        Me.SurfacePanel02.SuspendLayout()
        Me.SurfacePanel03.SuspendLayout()
        Me.SurfacePanel04.SuspendLayout()
        Me.SurfacePanel052.SuspendLayout()
        Me.SurfacePanel06.SuspendLayout()
        Me.SurfacePanel07.SuspendLayout()
        Me.SurfacePanel08.SuspendLayout()
        CType(Me.SurfaceSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SurfacePanel09.SuspendLayout()
        CType(Me.SurfaceSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SurfaceSplitter.Panel1.SuspendLayout()
        Me.SurfaceSplitter.Panel2.SuspendLayout()
        Me.SurfacePanel10.SuspendLayout()
        Me.SurfacePanel11.SuspendLayout()
        Me.SurfaceCurvedPanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.SidePanel.SuspendLayout()
        Me.OptionsPanel3.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.LegendPanel2.SuspendLayout()
        Me.ControlsPanel.SuspendLayout()
        Me.StatusPanel.SuspendLayout()
        CType(Me.XMinSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZMinSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZMaxSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YMaxSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepSpinOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepSpinTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepSpinThree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepSpinFour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepSpinFive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DecimalsSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SpinBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.SpinBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.SpinBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.SpinBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel03.SuspendLayout()
        Me.Panel102.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        CType(Me.SpinBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel25.SuspendLayout()
        CType(Me.SpinBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel37.SuspendLayout()
        CType(Me.SpinBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel45.SuspendLayout()
        CType(Me.SpinBox47, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel56.SuspendLayout()
        Me.Panel57.SuspendLayout()
        CType(Me.SpinBox59, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel65.SuspendLayout()
        CType(Me.SpinBox67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox78, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox80, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox81, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel82.SuspendLayout()
        Me.Panel18.SuspendLayout()
        CType(Me.SpinBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel22.SuspendLayout()
        CType(Me.SpinBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel32.SuspendLayout()
        CType(Me.SpinBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel42.SuspendLayout()
        CType(Me.SpinBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox82, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SettingsTab.SuspendLayout()
        Me.PanelLabelTop1.SuspendLayout()
        Me.Panel52.SuspendLayout()
        Me.Panel62.SuspendLayout()
        CType(Me.SpinBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel72.SuspendLayout()
        Me.TabPage01.SuspendLayout()
        Me.LabelPanel02.SuspendLayout()
        Me.Panel032.SuspendLayout()
        Me.Panel08.SuspendLayout()
        CType(Me.SpinBox122, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel142.SuspendLayout()
        CType(Me.SpinBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel252.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel30.SuspendLayout()
        CType(Me.SpinBox322, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl37.SuspendLayout()
        Me.TabPage38.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.TabPage81.SuspendLayout()
        Me.Panel822.SuspendLayout()
        Me.SurfaceTab.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.PlotTabPage1.SuspendLayout()
        Me.PlotPanel1.SuspendLayout()
        Me.PlotTabPage2.SuspendLayout()
        Me.PlotPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel2
        '
        Me.FormBackPanel2.Controls.Add(Me.BlueBorderPanel1)
        Me.FormBackPanel2.Location = New System.Drawing.Point(8, 8)
        Me.FormBackPanel2.Size = New System.Drawing.Size(376, 40)
        Me.FormBackPanel2.TabIndex = 0
        Me.FormBackPanel2.Name = "FormBackPanel2"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl)
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Size = New System.Drawing.Size(1190, 760)
        Me.SplitContainer1.SplitterDistance = 420
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.ChartControl)
        Me.SplitContainer2.Panel1.AutoScroll = True
        Me.SplitContainer2.Panel2.Controls.Add(Me.SurfaceChart)
        Me.SplitContainer2.Panel2.AutoScroll = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer2.Size = New System.Drawing.Size(760, 760)
        Me.SplitContainer2.SplitterDistance = 506
        Me.SplitContainer2.SplitterWidth = 5
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'BlueBorderPanel1
        '
        Me.BlueBorderPanel1.Controls.Add(Me.PanelNc1)
        Me.BlueBorderPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel1.TabIndex = 0
        Me.BlueBorderPanel1.Name = "BlueBorderPanel1"
        '
        'PanelNc1
        '
        Me.PanelNc1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc1.TabIndex = 0
        Me.PanelNc1.Name = "PanelNc1"
        '
        'BlueBorderPanel2
        '
        Me.BlueBorderPanel2.Controls.Add(Me.PanelNc2)
        Me.BlueBorderPanel2.Location = New System.Drawing.Point(8, 54)
        Me.BlueBorderPanel2.Size = New System.Drawing.Size(376, 174)
        Me.BlueBorderPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel2.TabIndex = 1
        Me.BlueBorderPanel2.Name = "BlueBorderPanel2"
        '
        'PanelNc2
        '
        Me.PanelNc2.Controls.Add(Me.ButtonNc1)
        Me.PanelNc2.Controls.Add(Me.ButtonNc2)
        Me.PanelNc2.Controls.Add(Me.OrangeButton1)
        Me.PanelNc2.Controls.Add(Me.OrangeButton2)
        Me.PanelNc2.Controls.Add(Me.OrangeButton3)
        Me.PanelNc2.Controls.Add(Me.OrangeButton4)
        Me.PanelNc2.Controls.Add(Me.OrangeButton5)
        Me.PanelNc2.Controls.Add(Me.OrangeButton6)
        Me.PanelNc2.Controls.Add(Me.OrangeButton7)
        Me.PanelNc2.Controls.Add(Me.OrangeButton8)
        Me.PanelNc2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc2.TabIndex = 0
        Me.PanelNc2.Name = "PanelNc2"
        '
        'ButtonNc1
        '
        Me.ButtonNc1.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc1.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc1.TabIndex = 0
        Me.ButtonNc1.Name = "ButtonNc1"
        '
        'ButtonNc2
        '
        Me.ButtonNc2.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc2.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc2.TabIndex = 1
        Me.ButtonNc2.Name = "ButtonNc2"
        '
        'OrangeButton1
        '
        Me.OrangeButton1.Location = New System.Drawing.Point(8, 38)
        Me.OrangeButton1.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton1.TabIndex = 2
        Me.OrangeButton1.Name = "OrangeButton1"
        '
        'OrangeButton2
        '
        Me.OrangeButton2.Location = New System.Drawing.Point(196, 38)
        Me.OrangeButton2.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton2.TabIndex = 3
        Me.OrangeButton2.Name = "OrangeButton2"
        '
        'OrangeButton3
        '
        Me.OrangeButton3.Location = New System.Drawing.Point(8, 70)
        Me.OrangeButton3.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton3.TabIndex = 4
        Me.OrangeButton3.Name = "OrangeButton3"
        '
        'OrangeButton4
        '
        Me.OrangeButton4.Location = New System.Drawing.Point(196, 70)
        Me.OrangeButton4.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton4.TabIndex = 5
        Me.OrangeButton4.Name = "OrangeButton4"
        '
        'OrangeButton5
        '
        Me.OrangeButton5.Location = New System.Drawing.Point(8, 102)
        Me.OrangeButton5.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton5.TabIndex = 6
        Me.OrangeButton5.Name = "OrangeButton5"
        '
        'OrangeButton6
        '
        Me.OrangeButton6.Location = New System.Drawing.Point(196, 102)
        Me.OrangeButton6.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton6.TabIndex = 7
        Me.OrangeButton6.Name = "OrangeButton6"
        '
        'OrangeButton7
        '
        Me.OrangeButton7.Location = New System.Drawing.Point(8, 134)
        Me.OrangeButton7.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton7.TabIndex = 8
        Me.OrangeButton7.Name = "OrangeButton7"
        '
        'OrangeButton8
        '
        Me.OrangeButton8.Location = New System.Drawing.Point(196, 134)
        Me.OrangeButton8.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton8.TabIndex = 9
        Me.OrangeButton8.Name = "OrangeButton8"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Controls.Add(Me.TabPage7)
        Me.TabControl.Controls.Add(Me.TabPage8)
        Me.TabControl.Controls.Add(Me.TabPage9)
        Me.TabControl.Controls.Add(Me.TabPage10)
        Me.TabControl.Controls.Add(Me.TabPage11)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Name = "TabControl"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FormBackPanel2)
        Me.TabPage1.Controls.Add(Me.BlueBorderPanel2)
        Me.TabPage1.Controls.Add(Me.LabelTopPanel1)
        Me.TabPage1.Controls.Add(Me.LabelTopPanel4)
        Me.TabPage1.Controls.Add(Me.LabelTopPanel7)
        Me.TabPage1.Controls.Add(Me.PanelNc3)
        Me.TabPage1.Controls.Add(Me.PanelNc4)
        Me.TabPage1.Controls.Add(Me.TabControlNc)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.UseVisualStyleBackColor = False
        Me.TabPage1.Name = "TabPage1"
        '
        'LabelTopPanel1
        '
        Me.LabelTopPanel1.Controls.Add(Me.LabelTopPanel2)
        Me.LabelTopPanel1.Location = New System.Drawing.Point(8, 234)
        Me.LabelTopPanel1.Size = New System.Drawing.Size(376, 40)
        Me.LabelTopPanel1.TabIndex = 2
        Me.LabelTopPanel1.Name = "LabelTopPanel1"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ButtonNc4)
        Me.TabPage2.Controls.Add(Me.ComboBoxNc5)
        Me.TabPage2.Controls.Add(Me.ButtonNc5)
        Me.TabPage2.Controls.Add(Me.ButtonNc6)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc5)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc6)
        Me.TabPage2.Controls.Add(Me.ButtonNc7)
        Me.TabPage2.Controls.Add(Me.ButtonNc8)
        Me.TabPage2.Controls.Add(Me.ComboBoxNc6)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc7)
        Me.TabPage2.Controls.Add(Me.ComboBoxNc7)
        Me.TabPage2.Controls.Add(Me.ComboBoxNc8)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc8)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc9)
        Me.TabPage2.Controls.Add(Me.ComboBoxNc9)
        Me.TabPage2.Controls.Add(Me.ButtonNc9)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc10)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc11)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc12)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc13)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc14)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc15)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc16)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc17)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc18)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc19)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc20)
        Me.TabPage2.Controls.Add(Me.CheckBoxNc21)
        Me.TabPage2.Controls.Add(Me.PanelNc5)
        Me.TabPage2.Controls.Add(Me.PanelNc6)
        Me.TabPage2.Controls.Add(Me.TabControlNc2)
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.UseVisualStyleBackColor = False
        Me.TabPage2.Name = "TabPage2"
        '
        'LabelTopPanel2
        '
        Me.LabelTopPanel2.Controls.Add(Me.LabelTopPanel3)
        Me.LabelTopPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel2.TabIndex = 0
        Me.LabelTopPanel2.Name = "LabelTopPanel2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ButtonNc15)
        Me.TabPage3.Controls.Add(Me.ButtonNc16)
        Me.TabPage3.Controls.Add(Me.ButtonNc17)
        Me.TabPage3.Controls.Add(Me.OrangeButton9)
        Me.TabPage3.Controls.Add(Me.LabelTopPanel8)
        Me.TabPage3.Controls.Add(Me.CheckBoxNc37)
        Me.TabPage3.Controls.Add(Me.CheckBoxNc38)
        Me.TabPage3.Controls.Add(Me.CheckBoxNc39)
        Me.TabPage3.Controls.Add(Me.CheckBoxNc40)
        Me.TabPage3.Controls.Add(Me.CheckBoxNc41)
        Me.TabPage3.Controls.Add(Me.PanelNc7)
        Me.TabPage3.Controls.Add(Me.PanelNc8)
        Me.TabPage3.Controls.Add(Me.PanelNc11)
        Me.TabPage3.Controls.Add(Me.OptionsTabs)
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.UseVisualStyleBackColor = False
        Me.TabPage3.Name = "TabPage3"
        '
        'LabelTopPanel3
        '
        Me.LabelTopPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel3.TabIndex = 0
        Me.LabelTopPanel3.Name = "LabelTopPanel3"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ButtonNc24)
        Me.TabPage4.Controls.Add(Me.ButtonNc25)
        Me.TabPage4.Controls.Add(Me.ButtonNc26)
        Me.TabPage4.Controls.Add(Me.PanelNc12)
        Me.TabPage4.Controls.Add(Me.PanelNc13)
        Me.TabPage4.Controls.Add(Me.PanelNc14)
        Me.TabPage4.Controls.Add(Me.PanelNc15)
        Me.TabPage4.Controls.Add(Me.PanelNc16)
        Me.TabPage4.Controls.Add(Me.BlueBorderPanel3)
        Me.TabPage4.Controls.Add(Me.PanelNc18)
        Me.TabPage4.Controls.Add(Me.PanelNc19)
        Me.TabPage4.Controls.Add(Me.PanelNc22)
        Me.TabPage4.Controls.Add(Me.PanelNc25)
        Me.TabPage4.Controls.Add(Me.OptionsTabs2)
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.UseVisualStyleBackColor = False
        Me.TabPage4.Name = "TabPage4"
        '
        'LabelTopPanel4
        '
        Me.LabelTopPanel4.Controls.Add(Me.LabelTopPanel5)
        Me.LabelTopPanel4.Location = New System.Drawing.Point(8, 280)
        Me.LabelTopPanel4.Size = New System.Drawing.Size(376, 40)
        Me.LabelTopPanel4.TabIndex = 3
        Me.LabelTopPanel4.Name = "LabelTopPanel4"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.LabelTopPanel11)
        Me.TabPage5.Controls.Add(Me.PanelNc27)
        Me.TabPage5.Controls.Add(Me.PanelNc28)
        Me.TabPage5.Controls.Add(Me.PanelNc29)
        Me.TabPage5.Controls.Add(Me.PanelNc30)
        Me.TabPage5.Controls.Add(Me.PanelNc31)
        Me.TabPage5.Controls.Add(Me.PanelNc32)
        Me.TabPage5.Controls.Add(Me.PanelNc33)
        Me.TabPage5.Controls.Add(Me.PanelNc34)
        Me.TabPage5.Controls.Add(Me.PanelNc36)
        Me.TabPage5.Controls.Add(Me.PanelNc37)
        Me.TabPage5.Controls.Add(Me.TabControl37)
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.UseVisualStyleBackColor = False
        Me.TabPage5.Name = "TabPage5"
        '
        'LabelTopPanel5
        '
        Me.LabelTopPanel5.Controls.Add(Me.LabelTopPanel6)
        Me.LabelTopPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel5.TabIndex = 0
        Me.LabelTopPanel5.Name = "LabelTopPanel5"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.RadioButtonNc8)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc9)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc10)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc11)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc12)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc13)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc14)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc15)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc16)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc17)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc18)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc19)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc20)
        Me.TabPage6.Controls.Add(Me.RadioButtonNc21)
        Me.TabPage6.Controls.Add(Me.PanelNc39)
        Me.TabPage6.Controls.Add(Me.PanelNc40)
        Me.TabPage6.Controls.Add(Me.PanelNc41)
        Me.TabPage6.Controls.Add(Me.PanelNc42)
        Me.TabPage6.Controls.Add(Me.PanelNc43)
        Me.TabPage6.Controls.Add(Me.PanelNc45)
        Me.TabPage6.Controls.Add(Me.PanelNc46)
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.BackColor = System.Drawing.Color.White
        Me.TabPage6.UseVisualStyleBackColor = False
        Me.TabPage6.Name = "TabPage6"
        '
        'LabelTopPanel6
        '
        Me.LabelTopPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel6.TabIndex = 0
        Me.LabelTopPanel6.Name = "LabelTopPanel6"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.PanelNc47)
        Me.TabPage7.Controls.Add(Me.ButtonNc46)
        Me.TabPage7.Controls.Add(Me.ButtonNc47)
        Me.TabPage7.Controls.Add(Me.ButtonNc48)
        Me.TabPage7.Controls.Add(Me.ButtonNc49)
        Me.TabPage7.Controls.Add(Me.LabelNc212)
        Me.TabPage7.Controls.Add(Me.CheckBoxNc48)
        Me.TabPage7.Controls.Add(Me.PanelNc48)
        Me.TabPage7.Controls.Add(Me.PanelNc49)
        Me.TabPage7.Controls.Add(Me.PanelNc50)
        Me.TabPage7.Controls.Add(Me.PanelNc51)
        Me.TabPage7.Controls.Add(Me.PanelNc52)
        Me.TabPage7.Controls.Add(Me.PanelNc53)
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.BackColor = System.Drawing.Color.White
        Me.TabPage7.UseVisualStyleBackColor = False
        Me.TabPage7.Name = "TabPage7"
        '
        'LabelTopPanel7
        '
        Me.LabelTopPanel7.Controls.Add(Me.BlueTopPanel)
        Me.LabelTopPanel7.Location = New System.Drawing.Point(8, 326)
        Me.LabelTopPanel7.Size = New System.Drawing.Size(376, 162)
        Me.LabelTopPanel7.TabIndex = 4
        Me.LabelTopPanel7.Name = "LabelTopPanel7"
        '
        'ToolTip
        '
        '
        'BlueTopPanel
        '
        Me.BlueTopPanel.Controls.Add(Me.LabelNc1)
        Me.BlueTopPanel.Controls.Add(Me.LabelNc2)
        Me.BlueTopPanel.Controls.Add(Me.HeadingLine1)
        Me.BlueTopPanel.Controls.Add(Me.HeadingUnderline12)
        Me.BlueTopPanel.Controls.Add(Me.HeadingUnderline22)
        Me.BlueTopPanel.Controls.Add(Me.LabelNc3)
        Me.BlueTopPanel.Controls.Add(Me.LabelNc4)
        Me.BlueTopPanel.Controls.Add(Me.ComboBoxNc1)
        Me.BlueTopPanel.Controls.Add(Me.ComboBoxNc2)
        Me.BlueTopPanel.Controls.Add(Me.LabelNc5)
        Me.BlueTopPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueTopPanel.TabIndex = 0
        Me.BlueTopPanel.Name = "BlueTopPanel"
        '
        'LabelNc1
        '
        Me.LabelNc1.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc1.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1.TabIndex = 0
        Me.LabelNc1.Name = "LabelNc1"
        '
        'LabelNc2
        '
        Me.LabelNc2.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc2.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc2.TabIndex = 1
        Me.LabelNc2.Name = "LabelNc2"
        '
        'HeadingLine1
        '
        Me.HeadingLine1.Location = New System.Drawing.Point(8, 32)
        Me.HeadingLine1.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine1.TabIndex = 2
        Me.HeadingLine1.Name = "HeadingLine1"
        '
        'HeadingUnderline12
        '
        Me.HeadingUnderline12.Location = New System.Drawing.Point(8, 46)
        Me.HeadingUnderline12.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline12.TabIndex = 3
        Me.HeadingUnderline12.Name = "HeadingUnderline12"
        '
        'HeadingUnderline22
        '
        Me.HeadingUnderline22.Location = New System.Drawing.Point(8, 60)
        Me.HeadingUnderline22.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline22.TabIndex = 4
        Me.HeadingUnderline22.Name = "HeadingUnderline22"
        '
        'LabelNc3
        '
        Me.LabelNc3.Location = New System.Drawing.Point(8, 74)
        Me.LabelNc3.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc3.TabIndex = 5
        Me.LabelNc3.Name = "LabelNc3"
        '
        'LabelNc4
        '
        Me.LabelNc4.Location = New System.Drawing.Point(196, 74)
        Me.LabelNc4.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc4.TabIndex = 6
        Me.LabelNc4.Name = "LabelNc4"
        '
        'ComboBoxNc1
        '
        Me.ComboBoxNc1.Location = New System.Drawing.Point(8, 100)
        Me.ComboBoxNc1.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc1.TabIndex = 7
        Me.ComboBoxNc1.Name = "ComboBoxNc1"
        '
        'ComboBoxNc2
        '
        Me.ComboBoxNc2.Location = New System.Drawing.Point(196, 100)
        Me.ComboBoxNc2.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc2.TabIndex = 8
        Me.ComboBoxNc2.Name = "ComboBoxNc2"
        '
        'LabelNc5
        '
        Me.LabelNc5.Location = New System.Drawing.Point(8, 128)
        Me.LabelNc5.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc5.TabIndex = 9
        Me.LabelNc5.Name = "LabelNc5"
        '
        'PanelNc3
        '
        Me.PanelNc3.Controls.Add(Me.CheckBoxNc1)
        Me.PanelNc3.Controls.Add(Me.CheckBoxNc2)
        Me.PanelNc3.Controls.Add(Me.ComboBoxNc3)
        Me.PanelNc3.Controls.Add(Me.ButtonNc3)
        Me.PanelNc3.Location = New System.Drawing.Point(8, 494)
        Me.PanelNc3.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc3.TabIndex = 5
        Me.PanelNc3.Name = "PanelNc3"
        '
        'CheckBoxNc1
        '
        Me.CheckBoxNc1.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxNc1.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc1.TabIndex = 0
        Me.CheckBoxNc1.Name = "CheckBoxNc1"
        '
        'CheckBoxNc2
        '
        Me.CheckBoxNc2.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc2.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc2.TabIndex = 1
        Me.CheckBoxNc2.Name = "CheckBoxNc2"
        '
        'ComboBoxNc3
        '
        Me.ComboBoxNc3.Location = New System.Drawing.Point(8, 34)
        Me.ComboBoxNc3.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc3.TabIndex = 2
        Me.ComboBoxNc3.Name = "ComboBoxNc3"
        '
        'ButtonNc3
        '
        Me.ButtonNc3.Location = New System.Drawing.Point(196, 34)
        Me.ButtonNc3.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc3.TabIndex = 3
        Me.ButtonNc3.Name = "ButtonNc3"
        '
        'PanelNc4
        '
        Me.PanelNc4.Controls.Add(Me.CheckBoxNc3)
        Me.PanelNc4.Controls.Add(Me.CheckBoxNc4)
        Me.PanelNc4.Controls.Add(Me.ComboBoxNc4)
        Me.PanelNc4.Location = New System.Drawing.Point(8, 574)
        Me.PanelNc4.Size = New System.Drawing.Size(376, 70)
        Me.PanelNc4.TabIndex = 6
        Me.PanelNc4.Name = "PanelNc4"
        '
        'CheckBoxNc3
        '
        Me.CheckBoxNc3.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxNc3.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc3.TabIndex = 0
        Me.CheckBoxNc3.Name = "CheckBoxNc3"
        '
        'CheckBoxNc4
        '
        Me.CheckBoxNc4.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc4.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc4.TabIndex = 1
        Me.CheckBoxNc4.Name = "CheckBoxNc4"
        '
        'ComboBoxNc4
        '
        Me.ComboBoxNc4.Location = New System.Drawing.Point(8, 34)
        Me.ComboBoxNc4.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc4.TabIndex = 2
        Me.ComboBoxNc4.Name = "ComboBoxNc4"
        '
        'ButtonNc4
        '
        Me.ButtonNc4.Location = New System.Drawing.Point(8, 8)
        Me.ButtonNc4.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc4.TabIndex = 0
        Me.ButtonNc4.Name = "ButtonNc4"
        '
        'ComboBoxNc5
        '
        Me.ComboBoxNc5.Location = New System.Drawing.Point(196, 8)
        Me.ComboBoxNc5.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc5.TabIndex = 1
        Me.ComboBoxNc5.Name = "ComboBoxNc5"
        '
        'ButtonNc5
        '
        Me.ButtonNc5.Location = New System.Drawing.Point(8, 40)
        Me.ButtonNc5.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc5.TabIndex = 2
        Me.ButtonNc5.Name = "ButtonNc5"
        '
        'ButtonNc6
        '
        Me.ButtonNc6.Location = New System.Drawing.Point(196, 40)
        Me.ButtonNc6.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc6.TabIndex = 3
        Me.ButtonNc6.Name = "ButtonNc6"
        '
        'CheckBoxNc5
        '
        Me.CheckBoxNc5.Location = New System.Drawing.Point(8, 72)
        Me.CheckBoxNc5.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc5.TabIndex = 4
        Me.CheckBoxNc5.Name = "CheckBoxNc5"
        '
        'CheckBoxNc6
        '
        Me.CheckBoxNc6.Location = New System.Drawing.Point(196, 72)
        Me.CheckBoxNc6.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc6.TabIndex = 5
        Me.CheckBoxNc6.Name = "CheckBoxNc6"
        '
        'ButtonNc7
        '
        Me.ButtonNc7.Location = New System.Drawing.Point(8, 100)
        Me.ButtonNc7.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc7.TabIndex = 6
        Me.ButtonNc7.Name = "ButtonNc7"
        '
        'ButtonNc8
        '
        Me.ButtonNc8.Location = New System.Drawing.Point(196, 100)
        Me.ButtonNc8.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc8.TabIndex = 7
        Me.ButtonNc8.Name = "ButtonNc8"
        '
        'ComboBoxNc6
        '
        Me.ComboBoxNc6.Location = New System.Drawing.Point(8, 132)
        Me.ComboBoxNc6.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc6.TabIndex = 8
        Me.ComboBoxNc6.Name = "ComboBoxNc6"
        '
        'CheckBoxNc7
        '
        Me.CheckBoxNc7.Location = New System.Drawing.Point(196, 132)
        Me.CheckBoxNc7.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc7.TabIndex = 9
        Me.CheckBoxNc7.Name = "CheckBoxNc7"
        '
        'ComboBoxNc7
        '
        Me.ComboBoxNc7.Location = New System.Drawing.Point(8, 160)
        Me.ComboBoxNc7.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc7.TabIndex = 10
        Me.ComboBoxNc7.Name = "ComboBoxNc7"
        '
        'ComboBoxNc8
        '
        Me.ComboBoxNc8.Location = New System.Drawing.Point(196, 160)
        Me.ComboBoxNc8.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc8.TabIndex = 11
        Me.ComboBoxNc8.Name = "ComboBoxNc8"
        '
        'CheckBoxNc8
        '
        Me.CheckBoxNc8.Location = New System.Drawing.Point(8, 188)
        Me.CheckBoxNc8.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc8.TabIndex = 12
        Me.CheckBoxNc8.Name = "CheckBoxNc8"
        '
        'CheckBoxNc9
        '
        Me.CheckBoxNc9.Location = New System.Drawing.Point(196, 188)
        Me.CheckBoxNc9.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc9.TabIndex = 13
        Me.CheckBoxNc9.Name = "CheckBoxNc9"
        '
        'ComboBoxNc9
        '
        Me.ComboBoxNc9.Location = New System.Drawing.Point(8, 216)
        Me.ComboBoxNc9.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc9.TabIndex = 14
        Me.ComboBoxNc9.Name = "ComboBoxNc9"
        '
        'ButtonNc9
        '
        Me.ButtonNc9.Location = New System.Drawing.Point(196, 216)
        Me.ButtonNc9.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc9.TabIndex = 15
        Me.ButtonNc9.Name = "ButtonNc9"
        '
        'CheckBoxNc10
        '
        Me.CheckBoxNc10.Location = New System.Drawing.Point(8, 248)
        Me.CheckBoxNc10.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc10.TabIndex = 16
        Me.CheckBoxNc10.Name = "CheckBoxNc10"
        '
        'CheckBoxNc11
        '
        Me.CheckBoxNc11.Location = New System.Drawing.Point(196, 248)
        Me.CheckBoxNc11.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc11.TabIndex = 17
        Me.CheckBoxNc11.Name = "CheckBoxNc11"
        '
        'CheckBoxNc12
        '
        Me.CheckBoxNc12.Location = New System.Drawing.Point(8, 276)
        Me.CheckBoxNc12.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc12.TabIndex = 18
        Me.CheckBoxNc12.Name = "CheckBoxNc12"
        '
        'CheckBoxNc13
        '
        Me.CheckBoxNc13.Location = New System.Drawing.Point(196, 276)
        Me.CheckBoxNc13.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc13.TabIndex = 19
        Me.CheckBoxNc13.Name = "CheckBoxNc13"
        '
        'CheckBoxNc14
        '
        Me.CheckBoxNc14.Location = New System.Drawing.Point(8, 304)
        Me.CheckBoxNc14.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc14.TabIndex = 20
        Me.CheckBoxNc14.Name = "CheckBoxNc14"
        '
        'CheckBoxNc15
        '
        Me.CheckBoxNc15.Location = New System.Drawing.Point(196, 304)
        Me.CheckBoxNc15.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc15.TabIndex = 21
        Me.CheckBoxNc15.Name = "CheckBoxNc15"
        '
        'CheckBoxNc16
        '
        Me.CheckBoxNc16.Location = New System.Drawing.Point(8, 332)
        Me.CheckBoxNc16.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc16.TabIndex = 22
        Me.CheckBoxNc16.Name = "CheckBoxNc16"
        '
        'CheckBoxNc17
        '
        Me.CheckBoxNc17.Location = New System.Drawing.Point(196, 332)
        Me.CheckBoxNc17.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc17.TabIndex = 23
        Me.CheckBoxNc17.Name = "CheckBoxNc17"
        '
        'CheckBoxNc18
        '
        Me.CheckBoxNc18.Location = New System.Drawing.Point(8, 360)
        Me.CheckBoxNc18.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc18.TabIndex = 24
        Me.CheckBoxNc18.Name = "CheckBoxNc18"
        '
        'CheckBoxNc19
        '
        Me.CheckBoxNc19.Location = New System.Drawing.Point(196, 360)
        Me.CheckBoxNc19.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc19.TabIndex = 25
        Me.CheckBoxNc19.Name = "CheckBoxNc19"
        '
        'CheckBoxNc20
        '
        Me.CheckBoxNc20.Location = New System.Drawing.Point(8, 388)
        Me.CheckBoxNc20.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc20.TabIndex = 26
        Me.CheckBoxNc20.Name = "CheckBoxNc20"
        '
        'CheckBoxNc21
        '
        Me.CheckBoxNc21.Location = New System.Drawing.Point(196, 388)
        Me.CheckBoxNc21.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc21.TabIndex = 27
        Me.CheckBoxNc21.Name = "CheckBoxNc21"
        '
        'PanelNc5
        '
        Me.PanelNc5.Controls.Add(Me.ButtonNc10)
        Me.PanelNc5.Controls.Add(Me.ComboBoxNc10)
        Me.PanelNc5.Controls.Add(Me.ButtonNc11)
        Me.PanelNc5.Controls.Add(Me.ComboBoxNc11)
        Me.PanelNc5.Controls.Add(Me.CheckBoxNc22)
        Me.PanelNc5.Controls.Add(Me.CheckBoxNc23)
        Me.PanelNc5.Controls.Add(Me.CheckBoxNc24)
        Me.PanelNc5.Location = New System.Drawing.Point(8, 416)
        Me.PanelNc5.Size = New System.Drawing.Size(376, 134)
        Me.PanelNc5.TabIndex = 28
        Me.PanelNc5.Name = "PanelNc5"
        '
        'ButtonNc10
        '
        Me.ButtonNc10.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc10.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc10.TabIndex = 0
        Me.ButtonNc10.Name = "ButtonNc10"
        '
        'ComboBoxNc10
        '
        Me.ComboBoxNc10.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc10.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc10.TabIndex = 1
        Me.ComboBoxNc10.Name = "ComboBoxNc10"
        '
        'ButtonNc11
        '
        Me.ButtonNc11.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc11.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc11.TabIndex = 2
        Me.ButtonNc11.Name = "ButtonNc11"
        '
        'ComboBoxNc11
        '
        Me.ComboBoxNc11.Location = New System.Drawing.Point(196, 38)
        Me.ComboBoxNc11.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc11.TabIndex = 3
        Me.ComboBoxNc11.Name = "ComboBoxNc11"
        '
        'CheckBoxNc22
        '
        Me.CheckBoxNc22.Location = New System.Drawing.Point(8, 70)
        Me.CheckBoxNc22.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc22.TabIndex = 4
        Me.CheckBoxNc22.Name = "CheckBoxNc22"
        '
        'CheckBoxNc23
        '
        Me.CheckBoxNc23.Location = New System.Drawing.Point(196, 70)
        Me.CheckBoxNc23.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc23.TabIndex = 5
        Me.CheckBoxNc23.Name = "CheckBoxNc23"
        '
        'CheckBoxNc24
        '
        Me.CheckBoxNc24.Location = New System.Drawing.Point(8, 98)
        Me.CheckBoxNc24.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc24.TabIndex = 6
        Me.CheckBoxNc24.Name = "CheckBoxNc24"
        '
        'PanelNc6
        '
        Me.PanelNc6.Controls.Add(Me.CheckBoxNc25)
        Me.PanelNc6.Controls.Add(Me.CheckBoxNc26)
        Me.PanelNc6.Controls.Add(Me.ButtonNc12)
        Me.PanelNc6.Controls.Add(Me.ButtonNc13)
        Me.PanelNc6.Controls.Add(Me.ButtonNc14)
        Me.PanelNc6.Location = New System.Drawing.Point(8, 556)
        Me.PanelNc6.Size = New System.Drawing.Size(376, 106)
        Me.PanelNc6.TabIndex = 29
        Me.PanelNc6.Name = "PanelNc6"
        '
        'CheckBoxNc25
        '
        Me.CheckBoxNc25.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxNc25.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc25.TabIndex = 0
        Me.CheckBoxNc25.Name = "CheckBoxNc25"
        '
        'CheckBoxNc26
        '
        Me.CheckBoxNc26.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc26.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc26.TabIndex = 1
        Me.CheckBoxNc26.Name = "CheckBoxNc26"
        '
        'ButtonNc12
        '
        Me.ButtonNc12.Location = New System.Drawing.Point(8, 34)
        Me.ButtonNc12.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc12.TabIndex = 2
        Me.ButtonNc12.Name = "ButtonNc12"
        '
        'ButtonNc13
        '
        Me.ButtonNc13.Location = New System.Drawing.Point(196, 34)
        Me.ButtonNc13.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc13.TabIndex = 3
        Me.ButtonNc13.Name = "ButtonNc13"
        '
        'ButtonNc14
        '
        Me.ButtonNc14.Location = New System.Drawing.Point(8, 66)
        Me.ButtonNc14.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc14.TabIndex = 4
        Me.ButtonNc14.Name = "ButtonNc14"
        '
        'ButtonNc15
        '
        Me.ButtonNc15.Location = New System.Drawing.Point(8, 8)
        Me.ButtonNc15.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc15.TabIndex = 0
        Me.ButtonNc15.Name = "ButtonNc15"
        '
        'ButtonNc16
        '
        Me.ButtonNc16.Location = New System.Drawing.Point(196, 8)
        Me.ButtonNc16.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc16.TabIndex = 1
        Me.ButtonNc16.Name = "ButtonNc16"
        '
        'ButtonNc17
        '
        Me.ButtonNc17.Location = New System.Drawing.Point(8, 40)
        Me.ButtonNc17.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc17.TabIndex = 2
        Me.ButtonNc17.Name = "ButtonNc17"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.ComboBoxNc22)
        Me.TabPage8.Controls.Add(Me.PanelNc54)
        Me.TabPage8.Controls.Add(Me.PanelNc55)
        Me.TabPage8.Controls.Add(Me.ComboBoxNc31)
        Me.TabPage8.Controls.Add(Me.ComboBoxNc32)
        Me.TabPage8.Controls.Add(Me.LabelNc342)
        Me.TabPage8.Controls.Add(Me.SpinBoxNc4)
        Me.TabPage8.Controls.Add(Me.LabelNc352)
        Me.TabPage8.Controls.Add(Me.ComboBoxNc33)
        Me.TabPage8.Controls.Add(Me.LabelNc362)
        Me.TabPage8.Controls.Add(Me.ComboBoxNc34)
        Me.TabPage8.Controls.Add(Me.LabelNc372)
        Me.TabPage8.Controls.Add(Me.ComboBoxNc35)
        Me.TabPage8.Controls.Add(Me.LabelNc382)
        Me.TabPage8.Controls.Add(Me.ComboBoxNc36)
        Me.TabPage8.Controls.Add(Me.PanelNc56)
        Me.TabPage8.Controls.Add(Me.SplitContainer3)
        Me.TabPage8.Controls.Add(Me.BlueBorderPanel4)
        Me.TabPage8.Controls.Add(Me.CurvedPanel)
        Me.TabPage8.Controls.Add(Me.PanelNc59)
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.BackColor = System.Drawing.Color.White
        Me.TabPage8.UseVisualStyleBackColor = False
        Me.TabPage8.Name = "TabPage8"
        '
        'OrangeButton9
        '
        Me.OrangeButton9.Location = New System.Drawing.Point(196, 40)
        Me.OrangeButton9.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton9.TabIndex = 3
        Me.OrangeButton9.Name = "OrangeButton9"
        '
        'LabelTopPanel8
        '
        Me.LabelTopPanel8.Controls.Add(Me.LabelTopPanel9)
        Me.LabelTopPanel8.Location = New System.Drawing.Point(8, 72)
        Me.LabelTopPanel8.Size = New System.Drawing.Size(376, 172)
        Me.LabelTopPanel8.TabIndex = 4
        Me.LabelTopPanel8.Name = "LabelTopPanel8"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.PanelNc60)
        Me.TabPage9.Controls.Add(Me.PanelNc61)
        Me.TabPage9.Controls.Add(Me.PanelNc62)
        Me.TabPage9.Controls.Add(Me.PanelNc64)
        Me.TabPage9.Controls.Add(Me.PanelNc65)
        Me.TabPage9.Controls.Add(Me.LabelNc46)
        Me.TabPage9.Controls.Add(Me.LabelNc47)
        Me.TabPage9.Controls.Add(Me.LabelNc48)
        Me.TabPage9.Controls.Add(Me.LabelNc49)
        Me.TabPage9.Controls.Add(Me.SpinBoxNc9)
        Me.TabPage9.Controls.Add(Me.SpinBoxNc10)
        Me.TabPage9.Controls.Add(Me.SpinBoxNc11)
        Me.TabPage9.Controls.Add(Me.SpinBoxNc12)
        Me.TabPage9.Controls.Add(Me.SpinBoxNc13)
        Me.TabPage9.Controls.Add(Me.LabelNc50)
        Me.TabPage9.Controls.Add(Me.SpinBoxNc14)
        Me.TabPage9.Controls.Add(Me.LabelNc51)
        Me.TabPage9.Controls.Add(Me.LabelNc52)
        Me.TabPage9.Controls.Add(Me.LabelNc53)
        Me.TabPage9.Controls.Add(Me.ComboBoxNc38)
        Me.TabPage9.Controls.Add(Me.ButtonNc58)
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.BackColor = System.Drawing.Color.White
        Me.TabPage9.UseVisualStyleBackColor = False
        Me.TabPage9.Name = "TabPage9"
        '
        'LabelTopPanel9
        '
        Me.LabelTopPanel9.Controls.Add(Me.CheckBoxNc27)
        Me.LabelTopPanel9.Controls.Add(Me.CheckBoxNc28)
        Me.LabelTopPanel9.Controls.Add(Me.CheckBoxNc29)
        Me.LabelTopPanel9.Controls.Add(Me.CheckBoxNc30)
        Me.LabelTopPanel9.Controls.Add(Me.CheckBoxNc31)
        Me.LabelTopPanel9.Controls.Add(Me.CheckBoxNc32)
        Me.LabelTopPanel9.Controls.Add(Me.CheckBoxNc33)
        Me.LabelTopPanel9.Controls.Add(Me.CheckBoxNc34)
        Me.LabelTopPanel9.Controls.Add(Me.CheckBoxNc35)
        Me.LabelTopPanel9.Controls.Add(Me.CheckBoxNc36)
        Me.LabelTopPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel9.TabIndex = 0
        Me.LabelTopPanel9.Name = "LabelTopPanel9"
        '
        'CheckBoxNc27
        '
        Me.CheckBoxNc27.Location = New System.Drawing.Point(8, 24)
        Me.CheckBoxNc27.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc27.TabIndex = 0
        Me.CheckBoxNc27.Name = "CheckBoxNc27"
        '
        'CheckBoxNc28
        '
        Me.CheckBoxNc28.Location = New System.Drawing.Point(196, 24)
        Me.CheckBoxNc28.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc28.TabIndex = 1
        Me.CheckBoxNc28.Name = "CheckBoxNc28"
        '
        'CheckBoxNc29
        '
        Me.CheckBoxNc29.Location = New System.Drawing.Point(8, 52)
        Me.CheckBoxNc29.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc29.TabIndex = 2
        Me.CheckBoxNc29.Name = "CheckBoxNc29"
        '
        'CheckBoxNc30
        '
        Me.CheckBoxNc30.Location = New System.Drawing.Point(196, 52)
        Me.CheckBoxNc30.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc30.TabIndex = 3
        Me.CheckBoxNc30.Name = "CheckBoxNc30"
        '
        'CheckBoxNc31
        '
        Me.CheckBoxNc31.Location = New System.Drawing.Point(8, 80)
        Me.CheckBoxNc31.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc31.TabIndex = 4
        Me.CheckBoxNc31.Name = "CheckBoxNc31"
        '
        'CheckBoxNc32
        '
        Me.CheckBoxNc32.Location = New System.Drawing.Point(196, 80)
        Me.CheckBoxNc32.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc32.TabIndex = 5
        Me.CheckBoxNc32.Name = "CheckBoxNc32"
        '
        'CheckBoxNc33
        '
        Me.CheckBoxNc33.Location = New System.Drawing.Point(8, 108)
        Me.CheckBoxNc33.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc33.TabIndex = 6
        Me.CheckBoxNc33.Name = "CheckBoxNc33"
        '
        'CheckBoxNc34
        '
        Me.CheckBoxNc34.Location = New System.Drawing.Point(196, 108)
        Me.CheckBoxNc34.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc34.TabIndex = 7
        Me.CheckBoxNc34.Name = "CheckBoxNc34"
        '
        'CheckBoxNc35
        '
        Me.CheckBoxNc35.Location = New System.Drawing.Point(8, 136)
        Me.CheckBoxNc35.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc35.TabIndex = 8
        Me.CheckBoxNc35.Name = "CheckBoxNc35"
        '
        'CheckBoxNc36
        '
        Me.CheckBoxNc36.Location = New System.Drawing.Point(196, 136)
        Me.CheckBoxNc36.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc36.TabIndex = 9
        Me.CheckBoxNc36.Name = "CheckBoxNc36"
        '
        'CheckBoxNc37
        '
        Me.CheckBoxNc37.Location = New System.Drawing.Point(8, 250)
        Me.CheckBoxNc37.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc37.TabIndex = 5
        Me.CheckBoxNc37.Name = "CheckBoxNc37"
        '
        'CheckBoxNc38
        '
        Me.CheckBoxNc38.Location = New System.Drawing.Point(196, 250)
        Me.CheckBoxNc38.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc38.TabIndex = 6
        Me.CheckBoxNc38.Name = "CheckBoxNc38"
        '
        'CheckBoxNc39
        '
        Me.CheckBoxNc39.Location = New System.Drawing.Point(8, 278)
        Me.CheckBoxNc39.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc39.TabIndex = 7
        Me.CheckBoxNc39.Name = "CheckBoxNc39"
        '
        'CheckBoxNc40
        '
        Me.CheckBoxNc40.Location = New System.Drawing.Point(196, 278)
        Me.CheckBoxNc40.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc40.TabIndex = 8
        Me.CheckBoxNc40.Name = "CheckBoxNc40"
        '
        'CheckBoxNc41
        '
        Me.CheckBoxNc41.Location = New System.Drawing.Point(8, 306)
        Me.CheckBoxNc41.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc41.TabIndex = 9
        Me.CheckBoxNc41.Name = "CheckBoxNc41"
        '
        'PanelNc7
        '
        Me.PanelNc7.Controls.Add(Me.SplitButton110)
        Me.PanelNc7.Controls.Add(Me.SplitButton210)
        Me.PanelNc7.Controls.Add(Me.SplitButton310)
        Me.PanelNc7.Controls.Add(Me.SplitButton44)
        Me.PanelNc7.Controls.Add(Me.SplitButton5)
        Me.PanelNc7.Controls.Add(Me.SplitButton6)
        Me.PanelNc7.Location = New System.Drawing.Point(8, 334)
        Me.PanelNc7.Size = New System.Drawing.Size(376, 110)
        Me.PanelNc7.TabIndex = 10
        Me.PanelNc7.Name = "PanelNc7"
        '
        'SplitButton110
        '
        Me.SplitButton110.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton110.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton110.TabIndex = 0
        Me.SplitButton110.Name = "SplitButton110"
        '
        'SplitButton210
        '
        Me.SplitButton210.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton210.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton210.TabIndex = 1
        Me.SplitButton210.Name = "SplitButton210"
        '
        'SplitButton310
        '
        Me.SplitButton310.Location = New System.Drawing.Point(8, 38)
        Me.SplitButton310.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton310.TabIndex = 2
        Me.SplitButton310.Name = "SplitButton310"
        '
        'SplitButton44
        '
        Me.SplitButton44.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton44.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton44.TabIndex = 3
        Me.SplitButton44.Name = "SplitButton44"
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
        'PanelNc8
        '
        Me.PanelNc8.Controls.Add(Me.PanelNc9)
        Me.PanelNc8.Location = New System.Drawing.Point(8, 450)
        Me.PanelNc8.Size = New System.Drawing.Size(376, 54)
        Me.PanelNc8.TabIndex = 11
        Me.PanelNc8.Name = "PanelNc8"
        '
        'PanelNc9
        '
        Me.PanelNc9.Controls.Add(Me.PanelNc10)
        Me.PanelNc9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc9.TabIndex = 0
        Me.PanelNc9.Name = "PanelNc9"
        '
        'PanelNc10
        '
        Me.PanelNc10.Controls.Add(Me.LabelNc6)
        Me.PanelNc10.Controls.Add(Me.LabelNc7)
        Me.PanelNc10.Controls.Add(Me.HeadingUnderline32)
        Me.PanelNc10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc10.TabIndex = 0
        Me.PanelNc10.Name = "PanelNc10"
        '
        'LabelNc6
        '
        Me.LabelNc6.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc6.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc6.TabIndex = 0
        Me.LabelNc6.Name = "LabelNc6"
        '
        'LabelNc7
        '
        Me.LabelNc7.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc7.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc7.TabIndex = 1
        Me.LabelNc7.Name = "LabelNc7"
        '
        'HeadingUnderline32
        '
        Me.HeadingUnderline32.Location = New System.Drawing.Point(8, 32)
        Me.HeadingUnderline32.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline32.TabIndex = 2
        Me.HeadingUnderline32.Name = "HeadingUnderline32"
        '
        'PanelNc11
        '
        Me.PanelNc11.Controls.Add(Me.HeadingUnderline42)
        Me.PanelNc11.Controls.Add(Me.ButtonNc18)
        Me.PanelNc11.Controls.Add(Me.ButtonNc19)
        Me.PanelNc11.Controls.Add(Me.ButtonNc20)
        Me.PanelNc11.Controls.Add(Me.ButtonNc21)
        Me.PanelNc11.Controls.Add(Me.ButtonNc22)
        Me.PanelNc11.Controls.Add(Me.ButtonNc23)
        Me.PanelNc11.Location = New System.Drawing.Point(8, 510)
        Me.PanelNc11.Size = New System.Drawing.Size(376, 124)
        Me.PanelNc11.TabIndex = 12
        Me.PanelNc11.Name = "PanelNc11"
        '
        'HeadingUnderline42
        '
        Me.HeadingUnderline42.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline42.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline42.TabIndex = 0
        Me.HeadingUnderline42.Name = "HeadingUnderline42"
        '
        'ButtonNc18
        '
        Me.ButtonNc18.Location = New System.Drawing.Point(8, 20)
        Me.ButtonNc18.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc18.TabIndex = 1
        Me.ButtonNc18.Name = "ButtonNc18"
        '
        'ButtonNc19
        '
        Me.ButtonNc19.Location = New System.Drawing.Point(196, 20)
        Me.ButtonNc19.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc19.TabIndex = 2
        Me.ButtonNc19.Name = "ButtonNc19"
        '
        'ButtonNc20
        '
        Me.ButtonNc20.Location = New System.Drawing.Point(8, 52)
        Me.ButtonNc20.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc20.TabIndex = 3
        Me.ButtonNc20.Name = "ButtonNc20"
        '
        'ButtonNc21
        '
        Me.ButtonNc21.Location = New System.Drawing.Point(196, 52)
        Me.ButtonNc21.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc21.TabIndex = 4
        Me.ButtonNc21.Name = "ButtonNc21"
        '
        'ButtonNc22
        '
        Me.ButtonNc22.Location = New System.Drawing.Point(8, 84)
        Me.ButtonNc22.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc22.TabIndex = 5
        Me.ButtonNc22.Name = "ButtonNc22"
        '
        'ButtonNc23
        '
        Me.ButtonNc23.Location = New System.Drawing.Point(196, 84)
        Me.ButtonNc23.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc23.TabIndex = 6
        Me.ButtonNc23.Name = "ButtonNc23"
        '
        'ButtonNc24
        '
        Me.ButtonNc24.Location = New System.Drawing.Point(8, 8)
        Me.ButtonNc24.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc24.TabIndex = 0
        Me.ButtonNc24.Name = "ButtonNc24"
        '
        'ButtonNc25
        '
        Me.ButtonNc25.Location = New System.Drawing.Point(196, 8)
        Me.ButtonNc25.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc25.TabIndex = 1
        Me.ButtonNc25.Name = "ButtonNc25"
        '
        'ButtonNc26
        '
        Me.ButtonNc26.Location = New System.Drawing.Point(8, 40)
        Me.ButtonNc26.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc26.TabIndex = 2
        Me.ButtonNc26.Name = "ButtonNc26"
        '
        'PanelNc12
        '
        Me.PanelNc12.Controls.Add(Me.ButtonNc27)
        Me.PanelNc12.Controls.Add(Me.ComboBoxNc12)
        Me.PanelNc12.Controls.Add(Me.ButtonNc28)
        Me.PanelNc12.Location = New System.Drawing.Point(8, 72)
        Me.PanelNc12.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc12.TabIndex = 3
        Me.PanelNc12.Name = "PanelNc12"
        '
        'ButtonNc27
        '
        Me.ButtonNc27.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc27.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc27.TabIndex = 0
        Me.ButtonNc27.Name = "ButtonNc27"
        '
        'ComboBoxNc12
        '
        Me.ComboBoxNc12.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc12.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc12.TabIndex = 1
        Me.ComboBoxNc12.Name = "ComboBoxNc12"
        '
        'ButtonNc28
        '
        Me.ButtonNc28.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc28.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc28.TabIndex = 2
        Me.ButtonNc28.Name = "ButtonNc28"
        '
        'PanelNc13
        '
        Me.PanelNc13.Controls.Add(Me.ButtonNc29)
        Me.PanelNc13.Controls.Add(Me.ComboBoxNc13)
        Me.PanelNc13.Controls.Add(Me.ButtonNc30)
        Me.PanelNc13.Location = New System.Drawing.Point(8, 156)
        Me.PanelNc13.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc13.TabIndex = 4
        Me.PanelNc13.Name = "PanelNc13"
        '
        'ButtonNc29
        '
        Me.ButtonNc29.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc29.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc29.TabIndex = 0
        Me.ButtonNc29.Name = "ButtonNc29"
        '
        'ComboBoxNc13
        '
        Me.ComboBoxNc13.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc13.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc13.TabIndex = 1
        Me.ComboBoxNc13.Name = "ComboBoxNc13"
        '
        'ButtonNc30
        '
        Me.ButtonNc30.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc30.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc30.TabIndex = 2
        Me.ButtonNc30.Name = "ButtonNc30"
        '
        'PanelNc14
        '
        Me.PanelNc14.Controls.Add(Me.SplitButton7)
        Me.PanelNc14.Controls.Add(Me.SplitButton8)
        Me.PanelNc14.Location = New System.Drawing.Point(8, 240)
        Me.PanelNc14.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc14.TabIndex = 5
        Me.PanelNc14.Name = "PanelNc14"
        '
        'SplitButton7
        '
        Me.SplitButton7.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton7.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton7.TabIndex = 0
        Me.SplitButton7.Name = "SplitButton7"
        '
        'SplitButton8
        '
        Me.SplitButton8.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton8.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton8.TabIndex = 1
        Me.SplitButton8.Name = "SplitButton8"
        '
        'PanelNc15
        '
        Me.PanelNc15.Controls.Add(Me.ButtonNc31)
        Me.PanelNc15.Controls.Add(Me.ButtonNc32)
        Me.PanelNc15.Location = New System.Drawing.Point(8, 292)
        Me.PanelNc15.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc15.TabIndex = 6
        Me.PanelNc15.Name = "PanelNc15"
        '
        'ButtonNc31
        '
        Me.ButtonNc31.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc31.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc31.TabIndex = 0
        Me.ButtonNc31.Name = "ButtonNc31"
        '
        'ButtonNc32
        '
        Me.ButtonNc32.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc32.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc32.TabIndex = 1
        Me.ButtonNc32.Name = "ButtonNc32"
        '
        'PanelNc16
        '
        Me.PanelNc16.Controls.Add(Me.ButtonNc33)
        Me.PanelNc16.Controls.Add(Me.ButtonNc34)
        Me.PanelNc16.Controls.Add(Me.ButtonNc35)
        Me.PanelNc16.Controls.Add(Me.ButtonNc36)
        Me.PanelNc16.Controls.Add(Me.ButtonNc37)
        Me.PanelNc16.Controls.Add(Me.ButtonNc38)
        Me.PanelNc16.Controls.Add(Me.OrangeButton10)
        Me.PanelNc16.Location = New System.Drawing.Point(8, 344)
        Me.PanelNc16.Size = New System.Drawing.Size(376, 142)
        Me.PanelNc16.TabIndex = 7
        Me.PanelNc16.Name = "PanelNc16"
        '
        'ButtonNc33
        '
        Me.ButtonNc33.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc33.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc33.TabIndex = 0
        Me.ButtonNc33.Name = "ButtonNc33"
        '
        'ButtonNc34
        '
        Me.ButtonNc34.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc34.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc34.TabIndex = 1
        Me.ButtonNc34.Name = "ButtonNc34"
        '
        'ButtonNc35
        '
        Me.ButtonNc35.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc35.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc35.TabIndex = 2
        Me.ButtonNc35.Name = "ButtonNc35"
        '
        'ButtonNc36
        '
        Me.ButtonNc36.Location = New System.Drawing.Point(196, 38)
        Me.ButtonNc36.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc36.TabIndex = 3
        Me.ButtonNc36.Name = "ButtonNc36"
        '
        'ButtonNc37
        '
        Me.ButtonNc37.Location = New System.Drawing.Point(8, 70)
        Me.ButtonNc37.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc37.TabIndex = 4
        Me.ButtonNc37.Name = "ButtonNc37"
        '
        'ButtonNc38
        '
        Me.ButtonNc38.Location = New System.Drawing.Point(196, 70)
        Me.ButtonNc38.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc38.TabIndex = 5
        Me.ButtonNc38.Name = "ButtonNc38"
        '
        'OrangeButton10
        '
        Me.OrangeButton10.Location = New System.Drawing.Point(8, 102)
        Me.OrangeButton10.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton10.TabIndex = 6
        Me.OrangeButton10.Name = "OrangeButton10"
        '
        'BlueBorderPanel3
        '
        Me.BlueBorderPanel3.Controls.Add(Me.PanelNc17)
        Me.BlueBorderPanel3.Location = New System.Drawing.Point(8, 492)
        Me.BlueBorderPanel3.Size = New System.Drawing.Size(376, 80)
        Me.BlueBorderPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel3.TabIndex = 8
        Me.BlueBorderPanel3.Name = "BlueBorderPanel3"
        '
        'PanelNc17
        '
        Me.PanelNc17.Controls.Add(Me.HeadingUnderline52)
        Me.PanelNc17.Controls.Add(Me.LabelNc8)
        Me.PanelNc17.Controls.Add(Me.LabelNc9)
        Me.PanelNc17.Controls.Add(Me.LabelNc102)
        Me.PanelNc17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc17.TabIndex = 0
        Me.PanelNc17.Name = "PanelNc17"
        '
        'HeadingUnderline52
        '
        Me.HeadingUnderline52.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline52.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline52.TabIndex = 0
        Me.HeadingUnderline52.Name = "HeadingUnderline52"
        '
        'LabelNc8
        '
        Me.LabelNc8.Location = New System.Drawing.Point(8, 20)
        Me.LabelNc8.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc8.TabIndex = 1
        Me.LabelNc8.Name = "LabelNc8"
        '
        'LabelNc9
        '
        Me.LabelNc9.Location = New System.Drawing.Point(196, 20)
        Me.LabelNc9.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc9.TabIndex = 2
        Me.LabelNc9.Name = "LabelNc9"
        '
        'LabelNc102
        '
        Me.LabelNc102.Location = New System.Drawing.Point(8, 46)
        Me.LabelNc102.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc102.TabIndex = 3
        Me.LabelNc102.Name = "LabelNc102"
        '
        'PanelNc18
        '
        Me.PanelNc18.Controls.Add(Me.HeadingUnderline6)
        Me.PanelNc18.Controls.Add(Me.LabelNc112)
        Me.PanelNc18.Location = New System.Drawing.Point(8, 578)
        Me.PanelNc18.Size = New System.Drawing.Size(376, 54)
        Me.PanelNc18.TabIndex = 9
        Me.PanelNc18.Name = "PanelNc18"
        '
        'HeadingUnderline6
        '
        Me.HeadingUnderline6.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline6.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline6.TabIndex = 0
        Me.HeadingUnderline6.Name = "HeadingUnderline6"
        '
        'LabelNc112
        '
        Me.LabelNc112.Location = New System.Drawing.Point(8, 20)
        Me.LabelNc112.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc112.TabIndex = 1
        Me.LabelNc112.Name = "LabelNc112"
        '
        'PanelNc19
        '
        Me.PanelNc19.Controls.Add(Me.PanelNc20)
        Me.PanelNc19.Location = New System.Drawing.Point(8, 638)
        Me.PanelNc19.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc19.TabIndex = 10
        Me.PanelNc19.Name = "PanelNc19"
        '
        'PanelNc20
        '
        Me.PanelNc20.Controls.Add(Me.PanelNc21)
        Me.PanelNc20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc20.TabIndex = 0
        Me.PanelNc20.Name = "PanelNc20"
        '
        'PanelNc21
        '
        Me.PanelNc21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc21.TabIndex = 0
        Me.PanelNc21.Name = "PanelNc21"
        '
        'PanelNc22
        '
        Me.PanelNc22.Controls.Add(Me.PanelNc23)
        Me.PanelNc22.Location = New System.Drawing.Point(8, 684)
        Me.PanelNc22.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc22.TabIndex = 11
        Me.PanelNc22.Name = "PanelNc22"
        '
        'PanelNc23
        '
        Me.PanelNc23.Controls.Add(Me.PanelNc24)
        Me.PanelNc23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc23.TabIndex = 0
        Me.PanelNc23.Name = "PanelNc23"
        '
        'PanelNc24
        '
        Me.PanelNc24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc24.TabIndex = 0
        Me.PanelNc24.Name = "PanelNc24"
        '
        'PanelNc25
        '
        Me.PanelNc25.Controls.Add(Me.LabelTopPanel10)
        Me.PanelNc25.Location = New System.Drawing.Point(8, 730)
        Me.PanelNc25.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc25.TabIndex = 12
        Me.PanelNc25.Name = "PanelNc25"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.PanelNc66)
        Me.TabPage10.Controls.Add(Me.PanelNc68)
        Me.TabPage10.Controls.Add(Me.PanelNc69)
        Me.TabPage10.Controls.Add(Me.PanelNc70)
        Me.TabPage10.Controls.Add(Me.PanelNc71)
        Me.TabPage10.Controls.Add(Me.LabelNc63)
        Me.TabPage10.Controls.Add(Me.ComboBoxNc40)
        Me.TabPage10.Controls.Add(Me.LabelNc64)
        Me.TabPage10.Controls.Add(Me.ButtonNc59)
        Me.TabPage10.Controls.Add(Me.ButtonNc60)
        Me.TabPage10.Controls.Add(Me.LabelNc65)
        Me.TabPage10.Controls.Add(Me.CheckBoxNc53)
        Me.TabPage10.Controls.Add(Me.CheckBoxNc54)
        Me.TabPage10.AutoScroll = True
        Me.TabPage10.BackColor = System.Drawing.Color.White
        Me.TabPage10.UseVisualStyleBackColor = False
        Me.TabPage10.Name = "TabPage10"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.ButtonNc61)
        Me.TabPage11.Controls.Add(Me.ButtonNc62)
        Me.TabPage11.Controls.Add(Me.LabelNc66)
        Me.TabPage11.Controls.Add(Me.CheckBoxNc55)
        Me.TabPage11.Controls.Add(Me.CheckBoxNc56)
        Me.TabPage11.Controls.Add(Me.PanelNc72)
        Me.TabPage11.Controls.Add(Me.PanelNc73)
        Me.TabPage11.Controls.Add(Me.PanelNc74)
        Me.TabPage11.Controls.Add(Me.PanelNc75)
        Me.TabPage11.Controls.Add(Me.PanelNc76)
        Me.TabPage11.Controls.Add(Me.PanelNc77)
        Me.TabPage11.Controls.Add(Me.PanelNc78)
        Me.TabPage11.Controls.Add(Me.PanelNc79)
        Me.TabPage11.Controls.Add(Me.PanelNc80)
        Me.TabPage11.AutoScroll = True
        Me.TabPage11.BackColor = System.Drawing.Color.White
        Me.TabPage11.UseVisualStyleBackColor = False
        Me.TabPage11.Name = "TabPage11"
        '
        'LabelTopPanel10
        '
        Me.LabelTopPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelTopPanel10.TabIndex = 0
        Me.LabelTopPanel10.Name = "LabelTopPanel10"
        '
        'LabelTopPanel11
        '
        Me.LabelTopPanel11.Controls.Add(Me.PanelNc26)
        Me.LabelTopPanel11.Location = New System.Drawing.Point(8, 8)
        Me.LabelTopPanel11.Size = New System.Drawing.Size(376, 40)
        Me.LabelTopPanel11.TabIndex = 0
        Me.LabelTopPanel11.Name = "LabelTopPanel11"
        '
        'PanelNc26
        '
        Me.PanelNc26.Controls.Add(Me.HeadingUnderline7)
        Me.PanelNc26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc26.TabIndex = 0
        Me.PanelNc26.Name = "PanelNc26"
        '
        'HeadingUnderline7
        '
        Me.HeadingUnderline7.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline7.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline7.TabIndex = 0
        Me.HeadingUnderline7.Name = "HeadingUnderline7"
        '
        'PanelNc27
        '
        Me.PanelNc27.Controls.Add(Me.HeadingUnderline8)
        Me.PanelNc27.Location = New System.Drawing.Point(8, 54)
        Me.PanelNc27.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc27.TabIndex = 1
        Me.PanelNc27.Name = "PanelNc27"
        '
        'HeadingUnderline8
        '
        Me.HeadingUnderline8.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline8.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline8.TabIndex = 0
        Me.HeadingUnderline8.Name = "HeadingUnderline8"
        '
        'PanelNc28
        '
        Me.PanelNc28.Controls.Add(Me.HeadingUnderline9)
        Me.PanelNc28.Location = New System.Drawing.Point(8, 100)
        Me.PanelNc28.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc28.TabIndex = 2
        Me.PanelNc28.Name = "PanelNc28"
        '
        'HeadingUnderline9
        '
        Me.HeadingUnderline9.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline9.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline9.TabIndex = 0
        Me.HeadingUnderline9.Name = "HeadingUnderline9"
        '
        'PanelNc29
        '
        Me.PanelNc29.Controls.Add(Me.HeadingUnderline10)
        Me.PanelNc29.Location = New System.Drawing.Point(8, 146)
        Me.PanelNc29.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc29.TabIndex = 3
        Me.PanelNc29.Name = "PanelNc29"
        '
        'HeadingUnderline10
        '
        Me.HeadingUnderline10.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline10.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline10.TabIndex = 0
        Me.HeadingUnderline10.Name = "HeadingUnderline10"
        '
        'PanelNc30
        '
        Me.PanelNc30.Controls.Add(Me.HeadingUnderline11)
        Me.PanelNc30.Location = New System.Drawing.Point(8, 192)
        Me.PanelNc30.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc30.TabIndex = 4
        Me.PanelNc30.Name = "PanelNc30"
        '
        'HeadingUnderline11
        '
        Me.HeadingUnderline11.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline11.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline11.TabIndex = 0
        Me.HeadingUnderline11.Name = "HeadingUnderline11"
        '
        'PanelNc31
        '
        Me.PanelNc31.Controls.Add(Me.HeadingUnderline122)
        Me.PanelNc31.Location = New System.Drawing.Point(8, 238)
        Me.PanelNc31.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc31.TabIndex = 5
        Me.PanelNc31.Name = "PanelNc31"
        '
        'HeadingUnderline122
        '
        Me.HeadingUnderline122.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline122.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline122.TabIndex = 0
        Me.HeadingUnderline122.Name = "HeadingUnderline122"
        '
        'PanelNc32
        '
        Me.PanelNc32.Controls.Add(Me.HeadingUnderline13)
        Me.PanelNc32.Controls.Add(Me.OrangeButton11)
        Me.PanelNc32.Location = New System.Drawing.Point(8, 284)
        Me.PanelNc32.Size = New System.Drawing.Size(376, 60)
        Me.PanelNc32.TabIndex = 6
        Me.PanelNc32.Name = "PanelNc32"
        '
        'HeadingUnderline13
        '
        Me.HeadingUnderline13.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline13.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline13.TabIndex = 0
        Me.HeadingUnderline13.Name = "HeadingUnderline13"
        '
        'OrangeButton11
        '
        Me.OrangeButton11.Location = New System.Drawing.Point(8, 20)
        Me.OrangeButton11.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton11.TabIndex = 1
        Me.OrangeButton11.Name = "OrangeButton11"
        '
        'PanelNc33
        '
        Me.PanelNc33.Controls.Add(Me.HeadingUnderline14)
        Me.PanelNc33.Controls.Add(Me.HeadingUnderline15)
        Me.PanelNc33.Controls.Add(Me.HeadingUnderline16)
        Me.PanelNc33.Controls.Add(Me.CheckBoxNc42)
        Me.PanelNc33.Controls.Add(Me.SplitButton9)
        Me.PanelNc33.Controls.Add(Me.SpinBoxNc1)
        Me.PanelNc33.Controls.Add(Me.LabelNc122)
        Me.PanelNc33.Controls.Add(Me.SplitButton102)
        Me.PanelNc33.Controls.Add(Me.CheckBoxNc43)
        Me.PanelNc33.Location = New System.Drawing.Point(8, 350)
        Me.PanelNc33.Size = New System.Drawing.Size(376, 148)
        Me.PanelNc33.TabIndex = 7
        Me.PanelNc33.Name = "PanelNc33"
        '
        'HeadingUnderline14
        '
        Me.HeadingUnderline14.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline14.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline14.TabIndex = 0
        Me.HeadingUnderline14.Name = "HeadingUnderline14"
        '
        'HeadingUnderline15
        '
        Me.HeadingUnderline15.Location = New System.Drawing.Point(8, 20)
        Me.HeadingUnderline15.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline15.TabIndex = 1
        Me.HeadingUnderline15.Name = "HeadingUnderline15"
        '
        'HeadingUnderline16
        '
        Me.HeadingUnderline16.Location = New System.Drawing.Point(8, 34)
        Me.HeadingUnderline16.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline16.TabIndex = 2
        Me.HeadingUnderline16.Name = "HeadingUnderline16"
        '
        'CheckBoxNc42
        '
        Me.CheckBoxNc42.Location = New System.Drawing.Point(8, 48)
        Me.CheckBoxNc42.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc42.TabIndex = 3
        Me.CheckBoxNc42.Name = "CheckBoxNc42"
        '
        'SplitButton9
        '
        Me.SplitButton9.Location = New System.Drawing.Point(196, 48)
        Me.SplitButton9.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton9.TabIndex = 4
        Me.SplitButton9.Name = "SplitButton9"
        '
        'SpinBoxNc1
        '
        Me.SpinBoxNc1.Location = New System.Drawing.Point(8, 80)
        Me.SpinBoxNc1.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc1.TabIndex = 5
        Me.SpinBoxNc1.Name = "SpinBoxNc1"
        '
        'LabelNc122
        '
        Me.LabelNc122.Location = New System.Drawing.Point(196, 80)
        Me.LabelNc122.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc122.TabIndex = 6
        Me.LabelNc122.Name = "LabelNc122"
        '
        'SplitButton102
        '
        Me.SplitButton102.Location = New System.Drawing.Point(8, 108)
        Me.SplitButton102.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton102.TabIndex = 7
        Me.SplitButton102.Name = "SplitButton102"
        '
        'CheckBoxNc43
        '
        Me.CheckBoxNc43.Location = New System.Drawing.Point(196, 108)
        Me.CheckBoxNc43.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc43.TabIndex = 8
        Me.CheckBoxNc43.Name = "CheckBoxNc43"
        '
        'PanelNc34
        '
        Me.PanelNc34.Controls.Add(Me.PanelNc35)
        Me.PanelNc34.Location = New System.Drawing.Point(8, 504)
        Me.PanelNc34.Size = New System.Drawing.Size(376, 82)
        Me.PanelNc34.TabIndex = 8
        Me.PanelNc34.Name = "PanelNc34"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'MenuItem1
        '
        Me.MenuItem1.Name = "MenuItem1"
        '
        'MenuItem2
        '
        Me.MenuItem2.Name = "MenuItem2"
        '
        'MenuItem3
        '
        Me.MenuItem3.Name = "MenuItem3"
        '
        'MenuItem4
        '
        Me.MenuItem4.Name = "MenuItem4"
        '
        'MenuItem5
        '
        Me.MenuItem5.Name = "MenuItem5"
        '
        'MenuItem6
        '
        Me.MenuItem6.Name = "MenuItem6"
        '
        'MenuItem7
        '
        Me.MenuItem7.Name = "MenuItem7"
        '
        'MenuItem8
        '
        Me.MenuItem8.Name = "MenuItem8"
        '
        'MenuItem9
        '
        Me.MenuItem9.Name = "MenuItem9"
        '
        'MenuItem10
        '
        Me.MenuItem10.Name = "MenuItem10"
        '
        'MenuItem11
        '
        Me.MenuItem11.Name = "MenuItem11"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem12, Me.MenuItem13, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem19, Me.MenuItem20, Me.MenuItem21, Me.MenuItem22})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        '
        'MenuItem12
        '
        Me.MenuItem12.Name = "MenuItem12"
        '
        'MenuItem13
        '
        Me.MenuItem13.Name = "MenuItem13"
        '
        'MenuItem14
        '
        Me.MenuItem14.Name = "MenuItem14"
        '
        'MenuItem15
        '
        Me.MenuItem15.Name = "MenuItem15"
        '
        'MenuItem16
        '
        Me.MenuItem16.Name = "MenuItem16"
        '
        'MenuItem17
        '
        Me.MenuItem17.Name = "MenuItem17"
        '
        'MenuItem18
        '
        Me.MenuItem18.Name = "MenuItem18"
        '
        'MenuItem19
        '
        Me.MenuItem19.Name = "MenuItem19"
        '
        'MenuItem20
        '
        Me.MenuItem20.Name = "MenuItem20"
        '
        'MenuItem21
        '
        Me.MenuItem21.Name = "MenuItem21"
        '
        'MenuItem22
        '
        Me.MenuItem22.Name = "MenuItem22"
        '
        'PanelNc35
        '
        Me.PanelNc35.Controls.Add(Me.SpinBoxNc2)
        Me.PanelNc35.Controls.Add(Me.HeadingUnderline17)
        Me.PanelNc35.Controls.Add(Me.LabelNc132)
        Me.PanelNc35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc35.TabIndex = 0
        Me.PanelNc35.Name = "PanelNc35"
        '
        'SpinBoxNc2
        '
        Me.SpinBoxNc2.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc2.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc2.TabIndex = 0
        Me.SpinBoxNc2.Name = "SpinBoxNc2"
        '
        'HeadingUnderline17
        '
        Me.HeadingUnderline17.Location = New System.Drawing.Point(8, 34)
        Me.HeadingUnderline17.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline17.TabIndex = 1
        Me.HeadingUnderline17.Name = "HeadingUnderline17"
        '
        'LabelNc132
        '
        Me.LabelNc132.Location = New System.Drawing.Point(8, 48)
        Me.LabelNc132.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc132.TabIndex = 2
        Me.LabelNc132.Name = "LabelNc132"
        '
        'PanelNc36
        '
        Me.PanelNc36.Controls.Add(Me.HeadingUnderline18)
        Me.PanelNc36.Location = New System.Drawing.Point(8, 592)
        Me.PanelNc36.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc36.TabIndex = 9
        Me.PanelNc36.Name = "PanelNc36"
        '
        'HeadingUnderline18
        '
        Me.HeadingUnderline18.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline18.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline18.TabIndex = 0
        Me.HeadingUnderline18.Name = "HeadingUnderline18"
        '
        'TabControlNc
        '
        Me.TabControlNc.Controls.Add(Me.TabPage12)
        Me.TabControlNc.Controls.Add(Me.TabPage13)
        Me.TabControlNc.Controls.Add(Me.TabPage14)
        Me.TabControlNc.Controls.Add(Me.TabPage15)
        Me.TabControlNc.Controls.Add(Me.TabPage16)
        Me.TabControlNc.Location = New System.Drawing.Point(8, 650)
        Me.TabControlNc.Size = New System.Drawing.Size(364, 220)
        Me.TabControlNc.TabIndex = 7
        Me.TabControlNc.Name = "TabControlNc"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.PanelNc81)
        Me.TabPage12.Controls.Add(Me.PanelNc82)
        Me.TabPage12.Controls.Add(Me.PanelNc83)
        Me.TabPage12.Controls.Add(Me.PanelNc85)
        Me.TabPage12.Controls.Add(Me.PanelNc86)
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.BackColor = System.Drawing.Color.White
        Me.TabPage12.UseVisualStyleBackColor = False
        Me.TabPage12.Name = "TabPage12"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.PanelNc88)
        Me.TabPage13.Controls.Add(Me.PanelNc89)
        Me.TabPage13.Controls.Add(Me.PanelNc91)
        Me.TabPage13.Controls.Add(Me.SpinBoxNc29)
        Me.TabPage13.Controls.Add(Me.SpinBoxNc30)
        Me.TabPage13.Controls.Add(Me.SpinBoxNc31)
        Me.TabPage13.Controls.Add(Me.SpinBoxNc32)
        Me.TabPage13.Controls.Add(Me.SpinBoxNc33)
        Me.TabPage13.Controls.Add(Me.SpinBoxNc34)
        Me.TabPage13.Controls.Add(Me.PanelNc92)
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.BackColor = System.Drawing.Color.White
        Me.TabPage13.UseVisualStyleBackColor = False
        Me.TabPage13.Name = "TabPage13"
        '
        'PanelNc37
        '
        Me.PanelNc37.Controls.Add(Me.PanelNc38)
        Me.PanelNc37.Location = New System.Drawing.Point(8, 638)
        Me.PanelNc37.Size = New System.Drawing.Size(376, 126)
        Me.PanelNc37.TabIndex = 10
        Me.PanelNc37.Name = "PanelNc37"
        '
        'PanelNc38
        '
        Me.PanelNc38.Controls.Add(Me.RadioButtonNc1)
        Me.PanelNc38.Controls.Add(Me.RadioButtonNc2)
        Me.PanelNc38.Controls.Add(Me.RadioButtonNc3)
        Me.PanelNc38.Controls.Add(Me.RadioButtonNc4)
        Me.PanelNc38.Controls.Add(Me.RadioButtonNc5)
        Me.PanelNc38.Controls.Add(Me.RadioButtonNc6)
        Me.PanelNc38.Controls.Add(Me.RadioButtonNc7)
        Me.PanelNc38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc38.TabIndex = 0
        Me.PanelNc38.Name = "PanelNc38"
        '
        'RadioButtonNc1
        '
        Me.RadioButtonNc1.Location = New System.Drawing.Point(8, 6)
        Me.RadioButtonNc1.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc1.TabIndex = 0
        Me.RadioButtonNc1.Name = "RadioButtonNc1"
        '
        'RadioButtonNc2
        '
        Me.RadioButtonNc2.Location = New System.Drawing.Point(196, 6)
        Me.RadioButtonNc2.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc2.TabIndex = 1
        Me.RadioButtonNc2.Name = "RadioButtonNc2"
        '
        'RadioButtonNc3
        '
        Me.RadioButtonNc3.Location = New System.Drawing.Point(8, 34)
        Me.RadioButtonNc3.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc3.TabIndex = 2
        Me.RadioButtonNc3.Name = "RadioButtonNc3"
        '
        'RadioButtonNc4
        '
        Me.RadioButtonNc4.Location = New System.Drawing.Point(196, 34)
        Me.RadioButtonNc4.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc4.TabIndex = 3
        Me.RadioButtonNc4.Name = "RadioButtonNc4"
        '
        'RadioButtonNc5
        '
        Me.RadioButtonNc5.Location = New System.Drawing.Point(8, 62)
        Me.RadioButtonNc5.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc5.TabIndex = 4
        Me.RadioButtonNc5.Name = "RadioButtonNc5"
        '
        'RadioButtonNc6
        '
        Me.RadioButtonNc6.Location = New System.Drawing.Point(196, 62)
        Me.RadioButtonNc6.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc6.TabIndex = 5
        Me.RadioButtonNc6.Name = "RadioButtonNc6"
        '
        'RadioButtonNc7
        '
        Me.RadioButtonNc7.Location = New System.Drawing.Point(8, 90)
        Me.RadioButtonNc7.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc7.TabIndex = 6
        Me.RadioButtonNc7.Name = "RadioButtonNc7"
        '
        'RadioButtonNc8
        '
        Me.RadioButtonNc8.Location = New System.Drawing.Point(8, 8)
        Me.RadioButtonNc8.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc8.TabIndex = 0
        Me.RadioButtonNc8.Name = "RadioButtonNc8"
        '
        'RadioButtonNc9
        '
        Me.RadioButtonNc9.Location = New System.Drawing.Point(196, 8)
        Me.RadioButtonNc9.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc9.TabIndex = 1
        Me.RadioButtonNc9.Name = "RadioButtonNc9"
        '
        'RadioButtonNc10
        '
        Me.RadioButtonNc10.Location = New System.Drawing.Point(8, 36)
        Me.RadioButtonNc10.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc10.TabIndex = 2
        Me.RadioButtonNc10.Name = "RadioButtonNc10"
        '
        'RadioButtonNc11
        '
        Me.RadioButtonNc11.Location = New System.Drawing.Point(196, 36)
        Me.RadioButtonNc11.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc11.TabIndex = 3
        Me.RadioButtonNc11.Name = "RadioButtonNc11"
        '
        'RadioButtonNc12
        '
        Me.RadioButtonNc12.Location = New System.Drawing.Point(8, 64)
        Me.RadioButtonNc12.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc12.TabIndex = 4
        Me.RadioButtonNc12.Name = "RadioButtonNc12"
        '
        'RadioButtonNc13
        '
        Me.RadioButtonNc13.Location = New System.Drawing.Point(196, 64)
        Me.RadioButtonNc13.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc13.TabIndex = 5
        Me.RadioButtonNc13.Name = "RadioButtonNc13"
        '
        'RadioButtonNc14
        '
        Me.RadioButtonNc14.Location = New System.Drawing.Point(8, 92)
        Me.RadioButtonNc14.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc14.TabIndex = 6
        Me.RadioButtonNc14.Name = "RadioButtonNc14"
        '
        'RadioButtonNc15
        '
        Me.RadioButtonNc15.Location = New System.Drawing.Point(196, 92)
        Me.RadioButtonNc15.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc15.TabIndex = 7
        Me.RadioButtonNc15.Name = "RadioButtonNc15"
        '
        'RadioButtonNc16
        '
        Me.RadioButtonNc16.Location = New System.Drawing.Point(8, 120)
        Me.RadioButtonNc16.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc16.TabIndex = 8
        Me.RadioButtonNc16.Name = "RadioButtonNc16"
        '
        'RadioButtonNc17
        '
        Me.RadioButtonNc17.Location = New System.Drawing.Point(196, 120)
        Me.RadioButtonNc17.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc17.TabIndex = 9
        Me.RadioButtonNc17.Name = "RadioButtonNc17"
        '
        'RadioButtonNc18
        '
        Me.RadioButtonNc18.Location = New System.Drawing.Point(8, 148)
        Me.RadioButtonNc18.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc18.TabIndex = 10
        Me.RadioButtonNc18.Name = "RadioButtonNc18"
        '
        'RadioButtonNc19
        '
        Me.RadioButtonNc19.Location = New System.Drawing.Point(196, 148)
        Me.RadioButtonNc19.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc19.TabIndex = 11
        Me.RadioButtonNc19.Name = "RadioButtonNc19"
        '
        'RadioButtonNc20
        '
        Me.RadioButtonNc20.Location = New System.Drawing.Point(8, 176)
        Me.RadioButtonNc20.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc20.TabIndex = 12
        Me.RadioButtonNc20.Name = "RadioButtonNc20"
        '
        'RadioButtonNc21
        '
        Me.RadioButtonNc21.Location = New System.Drawing.Point(196, 176)
        Me.RadioButtonNc21.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc21.TabIndex = 13
        Me.RadioButtonNc21.Name = "RadioButtonNc21"
        '
        'PanelNc39
        '
        Me.PanelNc39.Controls.Add(Me.ButtonNc39)
        Me.PanelNc39.Location = New System.Drawing.Point(8, 204)
        Me.PanelNc39.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc39.TabIndex = 14
        Me.PanelNc39.Name = "PanelNc39"
        '
        'ButtonNc39
        '
        Me.ButtonNc39.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc39.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc39.TabIndex = 0
        Me.ButtonNc39.Name = "ButtonNc39"
        '
        'PanelNc40
        '
        Me.PanelNc40.Controls.Add(Me.HeadingUnderline19)
        Me.PanelNc40.Controls.Add(Me.TextBoxNc1)
        Me.PanelNc40.Location = New System.Drawing.Point(8, 256)
        Me.PanelNc40.Size = New System.Drawing.Size(376, 56)
        Me.PanelNc40.TabIndex = 15
        Me.PanelNc40.Name = "PanelNc40"
        '
        'HeadingUnderline19
        '
        Me.HeadingUnderline19.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline19.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline19.TabIndex = 0
        Me.HeadingUnderline19.Name = "HeadingUnderline19"
        '
        'TextBoxNc1
        '
        Me.TextBoxNc1.Location = New System.Drawing.Point(8, 20)
        Me.TextBoxNc1.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNc1.TabIndex = 1
        Me.TextBoxNc1.Name = "TextBoxNc1"
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.CheckBoxNc70)
        Me.TabPage14.Controls.Add(Me.CheckBoxNc71)
        Me.TabPage14.Controls.Add(Me.SplitButton302)
        Me.TabPage14.Controls.Add(Me.CheckBoxNc72)
        Me.TabPage14.Controls.Add(Me.CheckBoxNc73)
        Me.TabPage14.Controls.Add(Me.PanelNc93)
        Me.TabPage14.Controls.Add(Me.PanelNc94)
        Me.TabPage14.Controls.Add(Me.PanelNc95)
        Me.TabPage14.Controls.Add(Me.LabelNc105)
        Me.TabPage14.Controls.Add(Me.ComboBoxNc53)
        Me.TabPage14.Controls.Add(Me.LabelNc106)
        Me.TabPage14.Controls.Add(Me.PanelNc96)
        Me.TabPage14.Controls.Add(Me.LabelNc111)
        Me.TabPage14.Controls.Add(Me.SpinBoxNc42)
        Me.TabPage14.Controls.Add(Me.LabelNc1122)
        Me.TabPage14.Controls.Add(Me.ButtonNc71)
        Me.TabPage14.Controls.Add(Me.OrangeButton13)
        Me.TabPage14.AutoScroll = True
        Me.TabPage14.BackColor = System.Drawing.Color.White
        Me.TabPage14.UseVisualStyleBackColor = False
        Me.TabPage14.Name = "TabPage14"
        '
        'PanelNc41
        '
        Me.PanelNc41.Controls.Add(Me.HeadingUnderline20)
        Me.PanelNc41.Controls.Add(Me.CheckBoxNc44)
        Me.PanelNc41.Controls.Add(Me.CheckBoxNc45)
        Me.PanelNc41.Location = New System.Drawing.Point(8, 318)
        Me.PanelNc41.Size = New System.Drawing.Size(376, 56)
        Me.PanelNc41.TabIndex = 16
        Me.PanelNc41.Name = "PanelNc41"
        '
        'HeadingUnderline20
        '
        Me.HeadingUnderline20.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline20.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline20.TabIndex = 0
        Me.HeadingUnderline20.Name = "HeadingUnderline20"
        '
        'CheckBoxNc44
        '
        Me.CheckBoxNc44.Location = New System.Drawing.Point(8, 20)
        Me.CheckBoxNc44.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc44.TabIndex = 1
        Me.CheckBoxNc44.Name = "CheckBoxNc44"
        '
        'CheckBoxNc45
        '
        Me.CheckBoxNc45.Location = New System.Drawing.Point(196, 20)
        Me.CheckBoxNc45.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc45.TabIndex = 2
        Me.CheckBoxNc45.Name = "CheckBoxNc45"
        '
        'PanelNc42
        '
        Me.PanelNc42.Controls.Add(Me.LabelNc142)
        Me.PanelNc42.Controls.Add(Me.LabelNc152)
        Me.PanelNc42.Controls.Add(Me.SpinBoxNc3)
        Me.PanelNc42.Controls.Add(Me.HeadingUnderline21)
        Me.PanelNc42.Location = New System.Drawing.Point(8, 380)
        Me.PanelNc42.Size = New System.Drawing.Size(376, 82)
        Me.PanelNc42.TabIndex = 17
        Me.PanelNc42.Name = "PanelNc42"
        '
        'LabelNc142
        '
        Me.LabelNc142.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc142.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc142.TabIndex = 0
        Me.LabelNc142.Name = "LabelNc142"
        '
        'LabelNc152
        '
        Me.LabelNc152.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc152.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc152.TabIndex = 1
        Me.LabelNc152.Name = "LabelNc152"
        '
        'SpinBoxNc3
        '
        Me.SpinBoxNc3.Location = New System.Drawing.Point(8, 32)
        Me.SpinBoxNc3.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc3.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc3.TabIndex = 2
        Me.SpinBoxNc3.Name = "SpinBoxNc3"
        '
        'HeadingUnderline21
        '
        Me.HeadingUnderline21.Location = New System.Drawing.Point(8, 60)
        Me.HeadingUnderline21.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline21.TabIndex = 3
        Me.HeadingUnderline21.Name = "HeadingUnderline21"
        '
        'PanelNc43
        '
        Me.PanelNc43.Controls.Add(Me.PanelNc44)
        Me.PanelNc43.Location = New System.Drawing.Point(8, 468)
        Me.PanelNc43.Size = New System.Drawing.Size(376, 84)
        Me.PanelNc43.TabIndex = 18
        Me.PanelNc43.Name = "PanelNc43"
        '
        'PanelNc44
        '
        Me.PanelNc44.Controls.Add(Me.HeadingUnderline222)
        Me.PanelNc44.Controls.Add(Me.ComboBoxNc14)
        Me.PanelNc44.Controls.Add(Me.LabelNc162)
        Me.PanelNc44.Controls.Add(Me.ComboBoxNc15)
        Me.PanelNc44.Controls.Add(Me.LabelNc172)
        Me.PanelNc44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc44.TabIndex = 0
        Me.PanelNc44.Name = "PanelNc44"
        '
        'HeadingUnderline222
        '
        Me.HeadingUnderline222.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline222.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline222.TabIndex = 0
        Me.HeadingUnderline222.Name = "HeadingUnderline222"
        '
        'ComboBoxNc14
        '
        Me.ComboBoxNc14.Location = New System.Drawing.Point(8, 20)
        Me.ComboBoxNc14.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc14.TabIndex = 1
        Me.ComboBoxNc14.Name = "ComboBoxNc14"
        '
        'LabelNc162
        '
        Me.LabelNc162.Location = New System.Drawing.Point(196, 20)
        Me.LabelNc162.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc162.TabIndex = 2
        Me.LabelNc162.Name = "LabelNc162"
        '
        'ComboBoxNc15
        '
        Me.ComboBoxNc15.Location = New System.Drawing.Point(8, 48)
        Me.ComboBoxNc15.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc15.TabIndex = 3
        Me.ComboBoxNc15.Name = "ComboBoxNc15"
        '
        'LabelNc172
        '
        Me.LabelNc172.Location = New System.Drawing.Point(196, 48)
        Me.LabelNc172.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc172.TabIndex = 4
        Me.LabelNc172.Name = "LabelNc172"
        '
        'PanelNc45
        '
        Me.PanelNc45.Controls.Add(Me.ComboBoxNc16)
        Me.PanelNc45.Controls.Add(Me.LabelNc182)
        Me.PanelNc45.Controls.Add(Me.LabelNc192)
        Me.PanelNc45.Controls.Add(Me.ComboBoxNc17)
        Me.PanelNc45.Location = New System.Drawing.Point(8, 558)
        Me.PanelNc45.Size = New System.Drawing.Size(376, 70)
        Me.PanelNc45.TabIndex = 19
        Me.PanelNc45.Name = "PanelNc45"
        '
        'ComboBoxNc16
        '
        Me.ComboBoxNc16.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc16.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc16.TabIndex = 0
        Me.ComboBoxNc16.Name = "ComboBoxNc16"
        '
        'LabelNc182
        '
        Me.LabelNc182.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc182.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc182.TabIndex = 1
        Me.LabelNc182.Name = "LabelNc182"
        '
        'LabelNc192
        '
        Me.LabelNc192.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc192.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc192.TabIndex = 2
        Me.LabelNc192.Name = "LabelNc192"
        '
        'ComboBoxNc17
        '
        Me.ComboBoxNc17.Location = New System.Drawing.Point(196, 34)
        Me.ComboBoxNc17.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc17.TabIndex = 3
        Me.ComboBoxNc17.Name = "ComboBoxNc17"
        '
        'PanelNc46
        '
        Me.PanelNc46.Controls.Add(Me.CheckBoxNc46)
        Me.PanelNc46.Location = New System.Drawing.Point(8, 634)
        Me.PanelNc46.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc46.TabIndex = 20
        Me.PanelNc46.Name = "PanelNc46"
        '
        'CheckBoxNc46
        '
        Me.CheckBoxNc46.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxNc46.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc46.TabIndex = 0
        Me.CheckBoxNc46.Name = "CheckBoxNc46"
        '
        'PanelNc47
        '
        Me.PanelNc47.Controls.Add(Me.ButtonNc40)
        Me.PanelNc47.Controls.Add(Me.ComboBoxNc18)
        Me.PanelNc47.Controls.Add(Me.ButtonNc41)
        Me.PanelNc47.Controls.Add(Me.CheckBoxNc47)
        Me.PanelNc47.Controls.Add(Me.CheckedListBox)
        Me.PanelNc47.Controls.Add(Me.ButtonNc42)
        Me.PanelNc47.Controls.Add(Me.ButtonNc43)
        Me.PanelNc47.Controls.Add(Me.ButtonNc44)
        Me.PanelNc47.Controls.Add(Me.ButtonNc45)
        Me.PanelNc47.Controls.Add(Me.LabelNc202)
        Me.PanelNc47.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc47.Size = New System.Drawing.Size(376, 254)
        Me.PanelNc47.TabIndex = 0
        Me.PanelNc47.Name = "PanelNc47"
        '
        'ButtonNc40
        '
        Me.ButtonNc40.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc40.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc40.TabIndex = 0
        Me.ButtonNc40.Name = "ButtonNc40"
        '
        'ComboBoxNc18
        '
        Me.ComboBoxNc18.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc18.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc18.TabIndex = 1
        Me.ComboBoxNc18.Name = "ComboBoxNc18"
        '
        'ButtonNc41
        '
        Me.ButtonNc41.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc41.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc41.TabIndex = 2
        Me.ButtonNc41.Name = "ButtonNc41"
        '
        'CheckBoxNc47
        '
        Me.CheckBoxNc47.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc47.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc47.TabIndex = 3
        Me.CheckBoxNc47.Name = "CheckBoxNc47"
        '
        'CheckedListBox
        '
        Me.CheckedListBox.Location = New System.Drawing.Point(8, 70)
        Me.CheckedListBox.Size = New System.Drawing.Size(364, 80)
        Me.CheckedListBox.TabIndex = 4
        Me.CheckedListBox.Name = "CheckedListBox"
        '
        'ButtonNc42
        '
        Me.ButtonNc42.Location = New System.Drawing.Point(8, 156)
        Me.ButtonNc42.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc42.TabIndex = 5
        Me.ButtonNc42.Name = "ButtonNc42"
        '
        'ButtonNc43
        '
        Me.ButtonNc43.Location = New System.Drawing.Point(196, 156)
        Me.ButtonNc43.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc43.TabIndex = 6
        Me.ButtonNc43.Name = "ButtonNc43"
        '
        'ButtonNc44
        '
        Me.ButtonNc44.Location = New System.Drawing.Point(8, 188)
        Me.ButtonNc44.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc44.TabIndex = 7
        Me.ButtonNc44.Name = "ButtonNc44"
        '
        'ButtonNc45
        '
        Me.ButtonNc45.Location = New System.Drawing.Point(196, 188)
        Me.ButtonNc45.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc45.TabIndex = 8
        Me.ButtonNc45.Name = "ButtonNc45"
        '
        'LabelNc202
        '
        Me.LabelNc202.Location = New System.Drawing.Point(8, 220)
        Me.LabelNc202.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc202.TabIndex = 9
        Me.LabelNc202.Name = "LabelNc202"
        '
        'ButtonNc46
        '
        Me.ButtonNc46.Location = New System.Drawing.Point(8, 268)
        Me.ButtonNc46.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc46.TabIndex = 1
        Me.ButtonNc46.Name = "ButtonNc46"
        '
        'ButtonNc47
        '
        Me.ButtonNc47.Location = New System.Drawing.Point(196, 268)
        Me.ButtonNc47.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc47.TabIndex = 2
        Me.ButtonNc47.Name = "ButtonNc47"
        '
        'ButtonNc48
        '
        Me.ButtonNc48.Location = New System.Drawing.Point(8, 300)
        Me.ButtonNc48.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc48.TabIndex = 3
        Me.ButtonNc48.Name = "ButtonNc48"
        '
        'ButtonNc49
        '
        Me.ButtonNc49.Location = New System.Drawing.Point(196, 300)
        Me.ButtonNc49.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc49.TabIndex = 4
        Me.ButtonNc49.Name = "ButtonNc49"
        '
        'LabelNc212
        '
        Me.LabelNc212.Location = New System.Drawing.Point(8, 332)
        Me.LabelNc212.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc212.TabIndex = 5
        Me.LabelNc212.Name = "LabelNc212"
        '
        'CheckBoxNc48
        '
        Me.CheckBoxNc48.Location = New System.Drawing.Point(196, 332)
        Me.CheckBoxNc48.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc48.TabIndex = 6
        Me.CheckBoxNc48.Name = "CheckBoxNc48"
        '
        'PanelNc48
        '
        Me.PanelNc48.Controls.Add(Me.HeadingUnderline23)
        Me.PanelNc48.Controls.Add(Me.LabelNc222)
        Me.PanelNc48.Controls.Add(Me.ButtonNc50)
        Me.PanelNc48.Controls.Add(Me.ButtonNc51)
        Me.PanelNc48.Location = New System.Drawing.Point(8, 360)
        Me.PanelNc48.Size = New System.Drawing.Size(376, 92)
        Me.PanelNc48.TabIndex = 7
        Me.PanelNc48.Name = "PanelNc48"
        '
        'HeadingUnderline23
        '
        Me.HeadingUnderline23.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline23.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline23.TabIndex = 0
        Me.HeadingUnderline23.Name = "HeadingUnderline23"
        '
        'LabelNc222
        '
        Me.LabelNc222.Location = New System.Drawing.Point(8, 20)
        Me.LabelNc222.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc222.TabIndex = 1
        Me.LabelNc222.Name = "LabelNc222"
        '
        'ButtonNc50
        '
        Me.ButtonNc50.Location = New System.Drawing.Point(196, 20)
        Me.ButtonNc50.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc50.TabIndex = 2
        Me.ButtonNc50.Name = "ButtonNc50"
        '
        'ButtonNc51
        '
        Me.ButtonNc51.Location = New System.Drawing.Point(8, 52)
        Me.ButtonNc51.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc51.TabIndex = 3
        Me.ButtonNc51.Name = "ButtonNc51"
        '
        'PanelNc49
        '
        Me.PanelNc49.Controls.Add(Me.HeadingUnderline24)
        Me.PanelNc49.Controls.Add(Me.LabelNc232)
        Me.PanelNc49.Controls.Add(Me.LabelNc242)
        Me.PanelNc49.Controls.Add(Me.LabelNc252)
        Me.PanelNc49.Location = New System.Drawing.Point(8, 458)
        Me.PanelNc49.Size = New System.Drawing.Size(376, 80)
        Me.PanelNc49.TabIndex = 8
        Me.PanelNc49.Name = "PanelNc49"
        '
        'HeadingUnderline24
        '
        Me.HeadingUnderline24.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline24.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline24.TabIndex = 0
        Me.HeadingUnderline24.Name = "HeadingUnderline24"
        '
        'LabelNc232
        '
        Me.LabelNc232.Location = New System.Drawing.Point(8, 20)
        Me.LabelNc232.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc232.TabIndex = 1
        Me.LabelNc232.Name = "LabelNc232"
        '
        'LabelNc242
        '
        Me.LabelNc242.Location = New System.Drawing.Point(196, 20)
        Me.LabelNc242.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc242.TabIndex = 2
        Me.LabelNc242.Name = "LabelNc242"
        '
        'LabelNc252
        '
        Me.LabelNc252.Location = New System.Drawing.Point(8, 46)
        Me.LabelNc252.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc252.TabIndex = 3
        Me.LabelNc252.Name = "LabelNc252"
        '
        'PanelNc50
        '
        Me.PanelNc50.Controls.Add(Me.HeadingUnderline25)
        Me.PanelNc50.Controls.Add(Me.ButtonNc52)
        Me.PanelNc50.Controls.Add(Me.ComboBoxNc19)
        Me.PanelNc50.Location = New System.Drawing.Point(8, 544)
        Me.PanelNc50.Size = New System.Drawing.Size(376, 60)
        Me.PanelNc50.TabIndex = 9
        Me.PanelNc50.Name = "PanelNc50"
        '
        'HeadingUnderline25
        '
        Me.HeadingUnderline25.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline25.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline25.TabIndex = 0
        Me.HeadingUnderline25.Name = "HeadingUnderline25"
        '
        'ButtonNc52
        '
        Me.ButtonNc52.Location = New System.Drawing.Point(8, 20)
        Me.ButtonNc52.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc52.TabIndex = 1
        Me.ButtonNc52.Name = "ButtonNc52"
        '
        'ComboBoxNc19
        '
        Me.ComboBoxNc19.Location = New System.Drawing.Point(196, 20)
        Me.ComboBoxNc19.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc19.TabIndex = 2
        Me.ComboBoxNc19.Name = "ComboBoxNc19"
        '
        'PanelNc51
        '
        Me.PanelNc51.Controls.Add(Me.LabelNc262)
        Me.PanelNc51.Controls.Add(Me.ComboBoxNc20)
        Me.PanelNc51.Controls.Add(Me.ComboBoxNc21)
        Me.PanelNc51.Controls.Add(Me.LabelNc272)
        Me.PanelNc51.Controls.Add(Me.LabelNc282)
        Me.PanelNc51.Location = New System.Drawing.Point(8, 610)
        Me.PanelNc51.Size = New System.Drawing.Size(376, 96)
        Me.PanelNc51.TabIndex = 10
        Me.PanelNc51.Name = "PanelNc51"
        '
        'LabelNc262
        '
        Me.LabelNc262.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc262.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc262.TabIndex = 0
        Me.LabelNc262.Name = "LabelNc262"
        '
        'ComboBoxNc20
        '
        Me.ComboBoxNc20.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc20.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc20.TabIndex = 1
        Me.ComboBoxNc20.Name = "ComboBoxNc20"
        '
        'ComboBoxNc21
        '
        Me.ComboBoxNc21.Location = New System.Drawing.Point(8, 34)
        Me.ComboBoxNc21.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc21.TabIndex = 2
        Me.ComboBoxNc21.Name = "ComboBoxNc21"
        '
        'LabelNc272
        '
        Me.LabelNc272.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc272.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc272.TabIndex = 3
        Me.LabelNc272.Name = "LabelNc272"
        '
        'LabelNc282
        '
        Me.LabelNc282.Location = New System.Drawing.Point(8, 62)
        Me.LabelNc282.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc282.TabIndex = 4
        Me.LabelNc282.Name = "LabelNc282"
        '
        'PanelNc52
        '
        Me.PanelNc52.Controls.Add(Me.HeadingUnderline26)
        Me.PanelNc52.Location = New System.Drawing.Point(8, 712)
        Me.PanelNc52.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc52.TabIndex = 11
        Me.PanelNc52.Name = "PanelNc52"
        '
        'HeadingUnderline26
        '
        Me.HeadingUnderline26.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline26.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline26.TabIndex = 0
        Me.HeadingUnderline26.Name = "HeadingUnderline26"
        '
        'PanelNc53
        '
        Me.PanelNc53.Controls.Add(Me.HeadingUnderline27)
        Me.PanelNc53.Controls.Add(Me.LabelNc292)
        Me.PanelNc53.Location = New System.Drawing.Point(8, 758)
        Me.PanelNc53.Size = New System.Drawing.Size(376, 54)
        Me.PanelNc53.TabIndex = 12
        Me.PanelNc53.Name = "PanelNc53"
        '
        'HeadingUnderline27
        '
        Me.HeadingUnderline27.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline27.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline27.TabIndex = 0
        Me.HeadingUnderline27.Name = "HeadingUnderline27"
        '
        'LabelNc292
        '
        Me.LabelNc292.Location = New System.Drawing.Point(8, 20)
        Me.LabelNc292.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc292.TabIndex = 1
        Me.LabelNc292.Name = "LabelNc292"
        '
        'ComboBoxNc22
        '
        Me.ComboBoxNc22.Location = New System.Drawing.Point(8, 8)
        Me.ComboBoxNc22.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc22.TabIndex = 0
        Me.ComboBoxNc22.Name = "ComboBoxNc22"
        '
        'PanelNc54
        '
        Me.PanelNc54.Controls.Add(Me.LabelNc302)
        Me.PanelNc54.Controls.Add(Me.ComboBoxNc23)
        Me.PanelNc54.Controls.Add(Me.ComboBoxNc24)
        Me.PanelNc54.Controls.Add(Me.LabelNc312)
        Me.PanelNc54.Controls.Add(Me.LabelNc322)
        Me.PanelNc54.Controls.Add(Me.LabelNc332)
        Me.PanelNc54.Location = New System.Drawing.Point(8, 36)
        Me.PanelNc54.Size = New System.Drawing.Size(376, 96)
        Me.PanelNc54.TabIndex = 1
        Me.PanelNc54.Name = "PanelNc54"
        '
        'LabelNc302
        '
        Me.LabelNc302.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc302.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc302.TabIndex = 0
        Me.LabelNc302.Name = "LabelNc302"
        '
        'ComboBoxNc23
        '
        Me.ComboBoxNc23.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc23.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc23.TabIndex = 1
        Me.ComboBoxNc23.Name = "ComboBoxNc23"
        '
        'ComboBoxNc24
        '
        Me.ComboBoxNc24.Location = New System.Drawing.Point(8, 34)
        Me.ComboBoxNc24.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc24.TabIndex = 2
        Me.ComboBoxNc24.Name = "ComboBoxNc24"
        '
        'LabelNc312
        '
        Me.LabelNc312.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc312.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc312.TabIndex = 3
        Me.LabelNc312.Name = "LabelNc312"
        '
        'LabelNc322
        '
        Me.LabelNc322.Location = New System.Drawing.Point(8, 62)
        Me.LabelNc322.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc322.TabIndex = 4
        Me.LabelNc322.Name = "LabelNc322"
        '
        'LabelNc332
        '
        Me.LabelNc332.Location = New System.Drawing.Point(196, 62)
        Me.LabelNc332.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc332.TabIndex = 5
        Me.LabelNc332.Name = "LabelNc332"
        '
        'PanelNc55
        '
        Me.PanelNc55.Controls.Add(Me.ButtonNc53)
        Me.PanelNc55.Controls.Add(Me.HeadingUnderline28)
        Me.PanelNc55.Controls.Add(Me.ButtonNc54)
        Me.PanelNc55.Controls.Add(Me.ButtonNc55)
        Me.PanelNc55.Controls.Add(Me.ComboBoxNc25)
        Me.PanelNc55.Controls.Add(Me.ComboBoxNc26)
        Me.PanelNc55.Controls.Add(Me.ComboBoxNc27)
        Me.PanelNc55.Controls.Add(Me.ComboBoxNc28)
        Me.PanelNc55.Controls.Add(Me.ComboBoxNc29)
        Me.PanelNc55.Controls.Add(Me.ComboBoxNc30)
        Me.PanelNc55.Location = New System.Drawing.Point(8, 138)
        Me.PanelNc55.Size = New System.Drawing.Size(376, 176)
        Me.PanelNc55.TabIndex = 2
        Me.PanelNc55.Name = "PanelNc55"
        '
        'ButtonNc53
        '
        Me.ButtonNc53.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc53.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc53.TabIndex = 0
        Me.ButtonNc53.Name = "ButtonNc53"
        '
        'HeadingUnderline28
        '
        Me.HeadingUnderline28.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline28.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline28.TabIndex = 1
        Me.HeadingUnderline28.Name = "HeadingUnderline28"
        '
        'ButtonNc54
        '
        Me.ButtonNc54.Location = New System.Drawing.Point(8, 52)
        Me.ButtonNc54.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc54.TabIndex = 2
        Me.ButtonNc54.Name = "ButtonNc54"
        '
        'ButtonNc55
        '
        Me.ButtonNc55.Location = New System.Drawing.Point(196, 52)
        Me.ButtonNc55.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc55.TabIndex = 3
        Me.ButtonNc55.Name = "ButtonNc55"
        '
        'ComboBoxNc25
        '
        Me.ComboBoxNc25.Location = New System.Drawing.Point(8, 84)
        Me.ComboBoxNc25.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc25.TabIndex = 4
        Me.ComboBoxNc25.Name = "ComboBoxNc25"
        '
        'ComboBoxNc26
        '
        Me.ComboBoxNc26.Location = New System.Drawing.Point(196, 84)
        Me.ComboBoxNc26.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc26.TabIndex = 5
        Me.ComboBoxNc26.Name = "ComboBoxNc26"
        '
        'ComboBoxNc27
        '
        Me.ComboBoxNc27.Location = New System.Drawing.Point(8, 112)
        Me.ComboBoxNc27.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc27.TabIndex = 6
        Me.ComboBoxNc27.Name = "ComboBoxNc27"
        '
        'ComboBoxNc28
        '
        Me.ComboBoxNc28.Location = New System.Drawing.Point(196, 112)
        Me.ComboBoxNc28.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc28.TabIndex = 7
        Me.ComboBoxNc28.Name = "ComboBoxNc28"
        '
        'ComboBoxNc29
        '
        Me.ComboBoxNc29.Location = New System.Drawing.Point(8, 140)
        Me.ComboBoxNc29.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc29.TabIndex = 8
        Me.ComboBoxNc29.Name = "ComboBoxNc29"
        '
        'ComboBoxNc30
        '
        Me.ComboBoxNc30.Location = New System.Drawing.Point(196, 140)
        Me.ComboBoxNc30.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc30.TabIndex = 9
        Me.ComboBoxNc30.Name = "ComboBoxNc30"
        '
        'ComboBoxNc31
        '
        Me.ComboBoxNc31.Location = New System.Drawing.Point(8, 320)
        Me.ComboBoxNc31.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc31.TabIndex = 3
        Me.ComboBoxNc31.Name = "ComboBoxNc31"
        '
        'ComboBoxNc32
        '
        Me.ComboBoxNc32.Location = New System.Drawing.Point(196, 320)
        Me.ComboBoxNc32.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc32.TabIndex = 4
        Me.ComboBoxNc32.Name = "ComboBoxNc32"
        '
        'LabelNc342
        '
        Me.LabelNc342.Location = New System.Drawing.Point(8, 348)
        Me.LabelNc342.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc342.TabIndex = 5
        Me.LabelNc342.Name = "LabelNc342"
        '
        'SpinBoxNc4
        '
        Me.SpinBoxNc4.Location = New System.Drawing.Point(196, 348)
        Me.SpinBoxNc4.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc4.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc4.TabIndex = 6
        Me.SpinBoxNc4.Name = "SpinBoxNc4"
        '
        'LabelNc352
        '
        Me.LabelNc352.Location = New System.Drawing.Point(8, 376)
        Me.LabelNc352.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc352.TabIndex = 7
        Me.LabelNc352.Name = "LabelNc352"
        '
        'ComboBoxNc33
        '
        Me.ComboBoxNc33.Location = New System.Drawing.Point(196, 376)
        Me.ComboBoxNc33.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc33.TabIndex = 8
        Me.ComboBoxNc33.Name = "ComboBoxNc33"
        '
        'LabelNc362
        '
        Me.LabelNc362.Location = New System.Drawing.Point(8, 404)
        Me.LabelNc362.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc362.TabIndex = 9
        Me.LabelNc362.Name = "LabelNc362"
        '
        'ComboBoxNc34
        '
        Me.ComboBoxNc34.Location = New System.Drawing.Point(196, 404)
        Me.ComboBoxNc34.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc34.TabIndex = 10
        Me.ComboBoxNc34.Name = "ComboBoxNc34"
        '
        'LabelNc372
        '
        Me.LabelNc372.Location = New System.Drawing.Point(8, 432)
        Me.LabelNc372.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc372.TabIndex = 11
        Me.LabelNc372.Name = "LabelNc372"
        '
        'ComboBoxNc35
        '
        Me.ComboBoxNc35.Location = New System.Drawing.Point(196, 432)
        Me.ComboBoxNc35.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc35.TabIndex = 12
        Me.ComboBoxNc35.Name = "ComboBoxNc35"
        '
        'LabelNc382
        '
        Me.LabelNc382.Location = New System.Drawing.Point(8, 460)
        Me.LabelNc382.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc382.TabIndex = 13
        Me.LabelNc382.Name = "LabelNc382"
        '
        'ComboBoxNc36
        '
        Me.ComboBoxNc36.Location = New System.Drawing.Point(196, 460)
        Me.ComboBoxNc36.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc36.TabIndex = 14
        Me.ComboBoxNc36.Name = "ComboBoxNc36"
        '
        'PanelNc56
        '
        Me.PanelNc56.Controls.Add(Me.HeadingUnderline29)
        Me.PanelNc56.Location = New System.Drawing.Point(8, 488)
        Me.PanelNc56.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc56.TabIndex = 15
        Me.PanelNc56.Name = "PanelNc56"
        '
        'HeadingUnderline29
        '
        Me.HeadingUnderline29.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline29.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline29.TabIndex = 0
        Me.HeadingUnderline29.Name = "HeadingUnderline29"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Panel1.AutoScroll = True
        Me.SplitContainer3.Panel2.AutoScroll = True
        Me.SplitContainer3.Location = New System.Drawing.Point(8, 534)
        Me.SplitContainer3.Size = New System.Drawing.Size(364, 150)
        Me.SplitContainer3.SplitterWidth = 5
        Me.SplitContainer3.TabIndex = 16
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'BlueBorderPanel4
        '
        Me.BlueBorderPanel4.Controls.Add(Me.PanelNc57)
        Me.BlueBorderPanel4.Location = New System.Drawing.Point(8, 690)
        Me.BlueBorderPanel4.Size = New System.Drawing.Size(376, 42)
        Me.BlueBorderPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel4.TabIndex = 17
        Me.BlueBorderPanel4.Name = "BlueBorderPanel4"
        '
        'PanelNc57
        '
        Me.PanelNc57.Controls.Add(Me.PanelNc58)
        Me.PanelNc57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc57.TabIndex = 0
        Me.PanelNc57.Name = "PanelNc57"
        '
        'PanelNc58
        '
        Me.PanelNc58.Controls.Add(Me.CheckBoxNc49)
        Me.PanelNc58.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc58.TabIndex = 0
        Me.PanelNc58.Name = "PanelNc58"
        '
        'CheckBoxNc49
        '
        Me.CheckBoxNc49.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxNc49.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc49.TabIndex = 0
        Me.CheckBoxNc49.Name = "CheckBoxNc49"
        '
        'CurvedPanel
        '
        Me.CurvedPanel.Controls.Add(Me.ButtonNc56)
        Me.CurvedPanel.Location = New System.Drawing.Point(8, 738)
        Me.CurvedPanel.Size = New System.Drawing.Size(376, 46)
        Me.CurvedPanel.TabIndex = 18
        Me.CurvedPanel.Name = "CurvedPanel"
        '
        'ButtonNc56
        '
        Me.ButtonNc56.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc56.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc56.TabIndex = 0
        Me.ButtonNc56.Name = "ButtonNc56"
        '
        'PanelNc59
        '
        Me.PanelNc59.Controls.Add(Me.BlueBorderPanel5)
        Me.PanelNc59.Location = New System.Drawing.Point(8, 790)
        Me.PanelNc59.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc59.TabIndex = 19
        Me.PanelNc59.Name = "PanelNc59"
        '
        'BlueBorderPanel5
        '
        Me.BlueBorderPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel5.TabIndex = 0
        Me.BlueBorderPanel5.Name = "BlueBorderPanel5"
        '
        'PanelNc60
        '
        Me.PanelNc60.Controls.Add(Me.ButtonNc57)
        Me.PanelNc60.Controls.Add(Me.LabelNc392)
        Me.PanelNc60.Controls.Add(Me.ComboBoxNc37)
        Me.PanelNc60.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc60.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc60.TabIndex = 0
        Me.PanelNc60.Name = "PanelNc60"
        '
        'BackgroundWorker
        '
        '
        'ButtonNc57
        '
        Me.ButtonNc57.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc57.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc57.TabIndex = 0
        Me.ButtonNc57.Name = "ButtonNc57"
        '
        'LabelNc392
        '
        Me.LabelNc392.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc392.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc392.TabIndex = 1
        Me.LabelNc392.Name = "LabelNc392"
        '
        'ComboBoxNc37
        '
        Me.ComboBoxNc37.Location = New System.Drawing.Point(8, 38)
        Me.ComboBoxNc37.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc37.TabIndex = 2
        Me.ComboBoxNc37.Name = "ComboBoxNc37"
        '
        'PanelNc61
        '
        Me.PanelNc61.Controls.Add(Me.NotesRichTextBox)
        Me.PanelNc61.Location = New System.Drawing.Point(8, 88)
        Me.PanelNc61.Size = New System.Drawing.Size(376, 100)
        Me.PanelNc61.TabIndex = 1
        Me.PanelNc61.Name = "PanelNc61"
        '
        'NotesRichTextBox
        '
        Me.NotesRichTextBox.Location = New System.Drawing.Point(8, 6)
        Me.NotesRichTextBox.Size = New System.Drawing.Size(364, 80)
        Me.NotesRichTextBox.TabIndex = 0
        Me.NotesRichTextBox.Name = "NotesRichTextBox"
        '
        'PanelNc62
        '
        Me.PanelNc62.Controls.Add(Me.PanelNc63)
        Me.PanelNc62.Location = New System.Drawing.Point(8, 194)
        Me.PanelNc62.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc62.TabIndex = 2
        Me.PanelNc62.Name = "PanelNc62"
        '
        'MenuStrip
        '
        Me.MenuStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem23, Me.MenuHelp})
        Me.MenuStrip.Name = "MenuStrip"
        '
        'MenuItem23
        '
        Me.MenuItem23.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem24, Me.Separator1, Me.MenuItem25, Me.MenuItem26, Me.Separator2, Me.MenuItem27, Me.MenuItem28})
        Me.MenuItem23.Name = "MenuItem23"
        '
        'MenuItem24
        '
        Me.MenuItem24.Name = "MenuItem24"
        '
        'Separator1
        '
        Me.Separator1.Name = "Separator1"
        '
        'MenuItem25
        '
        Me.MenuItem25.Name = "MenuItem25"
        '
        'MenuItem26
        '
        Me.MenuItem26.Name = "MenuItem26"
        '
        'Separator2
        '
        Me.Separator2.Name = "Separator2"
        '
        'MenuItem27
        '
        Me.MenuItem27.Name = "MenuItem27"
        '
        'PanelNc63
        '
        Me.PanelNc63.Controls.Add(Me.OrangeButton12)
        Me.PanelNc63.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc63.TabIndex = 0
        Me.PanelNc63.Name = "PanelNc63"
        '
        'MenuItem28
        '
        Me.MenuItem28.Name = "MenuItem28"
        '
        'OrangeButton12
        '
        Me.OrangeButton12.Location = New System.Drawing.Point(8, 6)
        Me.OrangeButton12.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton12.TabIndex = 0
        Me.OrangeButton12.Name = "OrangeButton12"
        '
        'PanelNc64
        '
        Me.PanelNc64.Controls.Add(Me.HeadingUnderline30)
        Me.PanelNc64.Controls.Add(Me.HeadingLine2)
        Me.PanelNc64.Controls.Add(Me.HeadingLine3)
        Me.PanelNc64.Controls.Add(Me.HeadingLine4)
        Me.PanelNc64.Controls.Add(Me.HeadingLine5)
        Me.PanelNc64.Location = New System.Drawing.Point(8, 246)
        Me.PanelNc64.Size = New System.Drawing.Size(376, 84)
        Me.PanelNc64.TabIndex = 3
        Me.PanelNc64.Name = "PanelNc64"
        '
        'HeadingUnderline30
        '
        Me.HeadingUnderline30.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline30.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline30.TabIndex = 0
        Me.HeadingUnderline30.Name = "HeadingUnderline30"
        '
        'HeadingLine2
        '
        Me.HeadingLine2.Location = New System.Drawing.Point(8, 20)
        Me.HeadingLine2.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine2.TabIndex = 1
        Me.HeadingLine2.Name = "HeadingLine2"
        '
        'HeadingLine3
        '
        Me.HeadingLine3.Location = New System.Drawing.Point(8, 34)
        Me.HeadingLine3.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine3.TabIndex = 2
        Me.HeadingLine3.Name = "HeadingLine3"
        '
        'HeadingLine4
        '
        Me.HeadingLine4.Location = New System.Drawing.Point(8, 48)
        Me.HeadingLine4.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine4.TabIndex = 3
        Me.HeadingLine4.Name = "HeadingLine4"
        '
        'HeadingLine5
        '
        Me.HeadingLine5.Location = New System.Drawing.Point(8, 62)
        Me.HeadingLine5.Size = New System.Drawing.Size(364, 8)
        Me.HeadingLine5.TabIndex = 4
        Me.HeadingLine5.Name = "HeadingLine5"
        '
        'PanelNc65
        '
        Me.PanelNc65.Controls.Add(Me.LabelNc402)
        Me.PanelNc65.Controls.Add(Me.LabelNc412)
        Me.PanelNc65.Controls.Add(Me.SpinBoxNc5)
        Me.PanelNc65.Controls.Add(Me.LabelNc422)
        Me.PanelNc65.Controls.Add(Me.LabelNc43)
        Me.PanelNc65.Controls.Add(Me.SpinBoxNc6)
        Me.PanelNc65.Controls.Add(Me.SpinBoxNc7)
        Me.PanelNc65.Controls.Add(Me.SpinBoxNc8)
        Me.PanelNc65.Controls.Add(Me.LabelNc44)
        Me.PanelNc65.Controls.Add(Me.LabelNc45)
        Me.PanelNc65.Location = New System.Drawing.Point(8, 336)
        Me.PanelNc65.Size = New System.Drawing.Size(376, 150)
        Me.PanelNc65.TabIndex = 4
        Me.PanelNc65.Name = "PanelNc65"
        '
        'MenuHelp
        '
        Me.MenuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem29})
        Me.MenuHelp.Name = "MenuHelp"
        '
        'MenuItem29
        '
        Me.MenuItem29.Name = "MenuItem29"
        '
        'ChartControl
        '
        Me.ChartControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl.AutoRefresh = False
        Me.ChartControl.BackColor = System.Drawing.SystemColors.Control
        Me.ChartControl.Name = "ChartControl"
        '
        'LabelNc402
        '
        Me.LabelNc402.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc402.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc402.TabIndex = 0
        Me.LabelNc402.Name = "LabelNc402"
        '
        'LabelNc412
        '
        Me.LabelNc412.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc412.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc412.TabIndex = 1
        Me.LabelNc412.Name = "LabelNc412"
        '
        'SpinBoxNc5
        '
        Me.SpinBoxNc5.Location = New System.Drawing.Point(8, 32)
        Me.SpinBoxNc5.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc5.TabIndex = 2
        Me.SpinBoxNc5.Name = "SpinBoxNc5"
        '
        'LabelNc422
        '
        Me.LabelNc422.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc422.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc422.TabIndex = 3
        Me.LabelNc422.Name = "LabelNc422"
        '
        'LabelNc43
        '
        Me.LabelNc43.Location = New System.Drawing.Point(8, 60)
        Me.LabelNc43.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc43.TabIndex = 4
        Me.LabelNc43.Name = "LabelNc43"
        '
        'SpinBoxNc6
        '
        Me.SpinBoxNc6.Location = New System.Drawing.Point(196, 60)
        Me.SpinBoxNc6.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc6.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc6.TabIndex = 5
        Me.SpinBoxNc6.Name = "SpinBoxNc6"
        '
        'SpinBoxNc7
        '
        Me.SpinBoxNc7.Location = New System.Drawing.Point(8, 88)
        Me.SpinBoxNc7.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc7.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc7.TabIndex = 6
        Me.SpinBoxNc7.Name = "SpinBoxNc7"
        '
        'SpinBoxNc8
        '
        Me.SpinBoxNc8.Location = New System.Drawing.Point(196, 88)
        Me.SpinBoxNc8.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc8.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc8.TabIndex = 7
        Me.SpinBoxNc8.Name = "SpinBoxNc8"
        '
        'LabelNc44
        '
        Me.LabelNc44.Location = New System.Drawing.Point(8, 116)
        Me.LabelNc44.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc44.TabIndex = 8
        Me.LabelNc44.Name = "LabelNc44"
        '
        'LabelNc45
        '
        Me.LabelNc45.Location = New System.Drawing.Point(196, 116)
        Me.LabelNc45.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc45.TabIndex = 9
        Me.LabelNc45.Name = "LabelNc45"
        '
        'LabelNc46
        '
        Me.LabelNc46.Location = New System.Drawing.Point(8, 492)
        Me.LabelNc46.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc46.TabIndex = 5
        Me.LabelNc46.Name = "LabelNc46"
        '
        'LabelNc47
        '
        Me.LabelNc47.Location = New System.Drawing.Point(196, 492)
        Me.LabelNc47.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc47.TabIndex = 6
        Me.LabelNc47.Name = "LabelNc47"
        '
        'LabelNc48
        '
        Me.LabelNc48.Location = New System.Drawing.Point(8, 518)
        Me.LabelNc48.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc48.TabIndex = 7
        Me.LabelNc48.Name = "LabelNc48"
        '
        'LabelNc49
        '
        Me.LabelNc49.Location = New System.Drawing.Point(196, 518)
        Me.LabelNc49.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc49.TabIndex = 8
        Me.LabelNc49.Name = "LabelNc49"
        '
        'SpinBoxNc9
        '
        Me.SpinBoxNc9.Location = New System.Drawing.Point(8, 544)
        Me.SpinBoxNc9.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc9.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc9.TabIndex = 9
        Me.SpinBoxNc9.Name = "SpinBoxNc9"
        '
        'SpinBoxNc10
        '
        Me.SpinBoxNc10.Location = New System.Drawing.Point(196, 544)
        Me.SpinBoxNc10.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc10.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc10.TabIndex = 10
        Me.SpinBoxNc10.Name = "SpinBoxNc10"
        '
        'SpinBoxNc11
        '
        Me.SpinBoxNc11.Location = New System.Drawing.Point(8, 572)
        Me.SpinBoxNc11.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc11.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc11.TabIndex = 11
        Me.SpinBoxNc11.Name = "SpinBoxNc11"
        '
        'SpinBoxNc12
        '
        Me.SpinBoxNc12.Location = New System.Drawing.Point(196, 572)
        Me.SpinBoxNc12.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc12.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc12.TabIndex = 12
        Me.SpinBoxNc12.Name = "SpinBoxNc12"
        '
        'SpinBoxNc13
        '
        Me.SpinBoxNc13.Location = New System.Drawing.Point(8, 600)
        Me.SpinBoxNc13.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc13.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc13.TabIndex = 13
        Me.SpinBoxNc13.Name = "SpinBoxNc13"
        '
        'LabelNc50
        '
        Me.LabelNc50.Location = New System.Drawing.Point(196, 600)
        Me.LabelNc50.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc50.TabIndex = 14
        Me.LabelNc50.Name = "LabelNc50"
        '
        'SpinBoxNc14
        '
        Me.SpinBoxNc14.Location = New System.Drawing.Point(8, 628)
        Me.SpinBoxNc14.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc14.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc14.TabIndex = 15
        Me.SpinBoxNc14.Name = "SpinBoxNc14"
        '
        'LabelNc51
        '
        Me.LabelNc51.Location = New System.Drawing.Point(196, 628)
        Me.LabelNc51.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc51.TabIndex = 16
        Me.LabelNc51.Name = "LabelNc51"
        '
        'LabelNc52
        '
        Me.LabelNc52.Location = New System.Drawing.Point(8, 656)
        Me.LabelNc52.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc52.TabIndex = 17
        Me.LabelNc52.Name = "LabelNc52"
        '
        'LabelNc53
        '
        Me.LabelNc53.Location = New System.Drawing.Point(196, 656)
        Me.LabelNc53.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc53.TabIndex = 18
        Me.LabelNc53.Name = "LabelNc53"
        '
        'ComboBoxNc38
        '
        Me.ComboBoxNc38.Location = New System.Drawing.Point(8, 682)
        Me.ComboBoxNc38.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc38.TabIndex = 19
        Me.ComboBoxNc38.Name = "ComboBoxNc38"
        '
        'ButtonNc58
        '
        Me.ButtonNc58.Location = New System.Drawing.Point(196, 682)
        Me.ButtonNc58.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc58.TabIndex = 20
        Me.ButtonNc58.Name = "ButtonNc58"
        '
        'PanelNc66
        '
        Me.PanelNc66.Controls.Add(Me.PanelNc67)
        Me.PanelNc66.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc66.Size = New System.Drawing.Size(376, 88)
        Me.PanelNc66.TabIndex = 0
        Me.PanelNc66.Name = "PanelNc66"
        '
        'PanelNc67
        '
        Me.PanelNc67.Controls.Add(Me.LabelNc54)
        Me.PanelNc67.Controls.Add(Me.SplitButton113)
        Me.PanelNc67.Controls.Add(Me.SpinBoxNc15)
        Me.PanelNc67.Controls.Add(Me.CheckBoxNc50)
        Me.PanelNc67.Controls.Add(Me.HeadingUnderline31)
        Me.PanelNc67.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc67.TabIndex = 0
        Me.PanelNc67.Name = "PanelNc67"
        '
        'LabelNc54
        '
        Me.LabelNc54.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc54.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc54.TabIndex = 0
        Me.LabelNc54.Name = "LabelNc54"
        '
        'SplitButton113
        '
        Me.SplitButton113.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton113.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton113.TabIndex = 1
        Me.SplitButton113.Name = "SplitButton113"
        '
        'SpinBoxNc15
        '
        Me.SpinBoxNc15.Location = New System.Drawing.Point(8, 38)
        Me.SpinBoxNc15.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc15.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc15.TabIndex = 2
        Me.SpinBoxNc15.Name = "SpinBoxNc15"
        '
        'CheckBoxNc50
        '
        Me.CheckBoxNc50.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc50.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc50.TabIndex = 3
        Me.CheckBoxNc50.Name = "CheckBoxNc50"
        '
        'HeadingUnderline31
        '
        Me.HeadingUnderline31.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline31.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline31.TabIndex = 4
        Me.HeadingUnderline31.Name = "HeadingUnderline31"
        '
        'PanelNc68
        '
        Me.PanelNc68.Controls.Add(Me.SplitButton123)
        Me.PanelNc68.Location = New System.Drawing.Point(8, 102)
        Me.PanelNc68.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc68.TabIndex = 1
        Me.PanelNc68.Name = "PanelNc68"
        '
        'SplitButton123
        '
        Me.SplitButton123.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton123.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton123.TabIndex = 0
        Me.SplitButton123.Name = "SplitButton123"
        '
        'PanelNc69
        '
        Me.PanelNc69.Controls.Add(Me.SpinBoxNc16)
        Me.PanelNc69.Controls.Add(Me.LabelNc55)
        Me.PanelNc69.Controls.Add(Me.SplitButton133)
        Me.PanelNc69.Controls.Add(Me.CheckBoxNc51)
        Me.PanelNc69.Controls.Add(Me.CheckBoxNc52)
        Me.PanelNc69.Controls.Add(Me.HeadingUnderline322)
        Me.PanelNc69.Location = New System.Drawing.Point(8, 154)
        Me.PanelNc69.Size = New System.Drawing.Size(376, 116)
        Me.PanelNc69.TabIndex = 2
        Me.PanelNc69.Name = "PanelNc69"
        '
        'SpinBoxNc16
        '
        Me.SpinBoxNc16.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc16.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc16.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc16.TabIndex = 0
        Me.SpinBoxNc16.Name = "SpinBoxNc16"
        '
        'LabelNc55
        '
        Me.LabelNc55.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc55.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc55.TabIndex = 1
        Me.LabelNc55.Name = "LabelNc55"
        '
        'SplitButton133
        '
        Me.SplitButton133.Location = New System.Drawing.Point(8, 34)
        Me.SplitButton133.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton133.TabIndex = 2
        Me.SplitButton133.Name = "SplitButton133"
        '
        'CheckBoxNc51
        '
        Me.CheckBoxNc51.Location = New System.Drawing.Point(196, 34)
        Me.CheckBoxNc51.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc51.TabIndex = 3
        Me.CheckBoxNc51.Name = "CheckBoxNc51"
        '
        'CheckBoxNc52
        '
        Me.CheckBoxNc52.Location = New System.Drawing.Point(8, 66)
        Me.CheckBoxNc52.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc52.TabIndex = 4
        Me.CheckBoxNc52.Name = "CheckBoxNc52"
        '
        'HeadingUnderline322
        '
        Me.HeadingUnderline322.Location = New System.Drawing.Point(8, 94)
        Me.HeadingUnderline322.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline322.TabIndex = 5
        Me.HeadingUnderline322.Name = "HeadingUnderline322"
        '
        'PanelNc70
        '
        Me.PanelNc70.Controls.Add(Me.SpinBoxNc17)
        Me.PanelNc70.Controls.Add(Me.SpinBoxNc18)
        Me.PanelNc70.Controls.Add(Me.HeadingUnderline33)
        Me.PanelNc70.Controls.Add(Me.LabelNc56)
        Me.PanelNc70.Controls.Add(Me.LabelNc57)
        Me.PanelNc70.Controls.Add(Me.LabelNc58)
        Me.PanelNc70.Location = New System.Drawing.Point(8, 276)
        Me.PanelNc70.Size = New System.Drawing.Size(376, 108)
        Me.PanelNc70.TabIndex = 3
        Me.PanelNc70.Name = "PanelNc70"
        '
        'SpinBoxNc17
        '
        Me.SpinBoxNc17.Location = New System.Drawing.Point(8, 6)
        Me.SpinBoxNc17.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc17.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc17.TabIndex = 0
        Me.SpinBoxNc17.Name = "SpinBoxNc17"
        '
        'SpinBoxNc18
        '
        Me.SpinBoxNc18.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc18.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc18.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc18.TabIndex = 1
        Me.SpinBoxNc18.Name = "SpinBoxNc18"
        '
        'HeadingUnderline33
        '
        Me.HeadingUnderline33.Location = New System.Drawing.Point(8, 34)
        Me.HeadingUnderline33.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline33.TabIndex = 2
        Me.HeadingUnderline33.Name = "HeadingUnderline33"
        '
        'LabelNc56
        '
        Me.LabelNc56.Location = New System.Drawing.Point(8, 48)
        Me.LabelNc56.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc56.TabIndex = 3
        Me.LabelNc56.Name = "LabelNc56"
        '
        'LabelNc57
        '
        Me.LabelNc57.Location = New System.Drawing.Point(196, 48)
        Me.LabelNc57.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc57.TabIndex = 4
        Me.LabelNc57.Name = "LabelNc57"
        '
        'LabelNc58
        '
        Me.LabelNc58.Location = New System.Drawing.Point(8, 74)
        Me.LabelNc58.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc58.TabIndex = 5
        Me.LabelNc58.Name = "LabelNc58"
        '
        'PanelNc71
        '
        Me.PanelNc71.Controls.Add(Me.LabelNc59)
        Me.PanelNc71.Controls.Add(Me.LabelNc60)
        Me.PanelNc71.Controls.Add(Me.LabelNc61)
        Me.PanelNc71.Controls.Add(Me.LabelNc62)
        Me.PanelNc71.Controls.Add(Me.SpinBoxNc19)
        Me.PanelNc71.Controls.Add(Me.SpinBoxNc20)
        Me.PanelNc71.Controls.Add(Me.SpinBoxNc21)
        Me.PanelNc71.Controls.Add(Me.SpinBoxNc22)
        Me.PanelNc71.Controls.Add(Me.HeadingUnderline34)
        Me.PanelNc71.Controls.Add(Me.ComboBoxNc39)
        Me.PanelNc71.Location = New System.Drawing.Point(8, 390)
        Me.PanelNc71.Size = New System.Drawing.Size(376, 164)
        Me.PanelNc71.TabIndex = 4
        Me.PanelNc71.Name = "PanelNc71"
        '
        'LabelNc59
        '
        Me.LabelNc59.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc59.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc59.TabIndex = 0
        Me.LabelNc59.Name = "LabelNc59"
        '
        'LabelNc60
        '
        Me.LabelNc60.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc60.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc60.TabIndex = 1
        Me.LabelNc60.Name = "LabelNc60"
        '
        'LabelNc61
        '
        Me.LabelNc61.Location = New System.Drawing.Point(8, 32)
        Me.LabelNc61.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc61.TabIndex = 2
        Me.LabelNc61.Name = "LabelNc61"
        '
        'LabelNc62
        '
        Me.LabelNc62.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc62.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc62.TabIndex = 3
        Me.LabelNc62.Name = "LabelNc62"
        '
        'SpinBoxNc19
        '
        Me.SpinBoxNc19.Location = New System.Drawing.Point(8, 58)
        Me.SpinBoxNc19.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc19.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc19.TabIndex = 4
        Me.SpinBoxNc19.Name = "SpinBoxNc19"
        '
        'SpinBoxNc20
        '
        Me.SpinBoxNc20.Location = New System.Drawing.Point(196, 58)
        Me.SpinBoxNc20.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc20.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc20.TabIndex = 5
        Me.SpinBoxNc20.Name = "SpinBoxNc20"
        '
        'SpinBoxNc21
        '
        Me.SpinBoxNc21.Location = New System.Drawing.Point(8, 86)
        Me.SpinBoxNc21.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc21.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc21.TabIndex = 6
        Me.SpinBoxNc21.Name = "SpinBoxNc21"
        '
        'SpinBoxNc22
        '
        Me.SpinBoxNc22.Location = New System.Drawing.Point(196, 86)
        Me.SpinBoxNc22.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc22.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc22.TabIndex = 7
        Me.SpinBoxNc22.Name = "SpinBoxNc22"
        '
        'HeadingUnderline34
        '
        Me.HeadingUnderline34.Location = New System.Drawing.Point(8, 114)
        Me.HeadingUnderline34.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline34.TabIndex = 8
        Me.HeadingUnderline34.Name = "HeadingUnderline34"
        '
        'ComboBoxNc39
        '
        Me.ComboBoxNc39.Location = New System.Drawing.Point(8, 128)
        Me.ComboBoxNc39.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc39.TabIndex = 9
        Me.ComboBoxNc39.Name = "ComboBoxNc39"
        '
        'LabelNc63
        '
        Me.LabelNc63.Location = New System.Drawing.Point(8, 560)
        Me.LabelNc63.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc63.TabIndex = 5
        Me.LabelNc63.Name = "LabelNc63"
        '
        'ComboBoxNc40
        '
        Me.ComboBoxNc40.Location = New System.Drawing.Point(196, 560)
        Me.ComboBoxNc40.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc40.TabIndex = 6
        Me.ComboBoxNc40.Name = "ComboBoxNc40"
        '
        'LabelNc64
        '
        Me.LabelNc64.Location = New System.Drawing.Point(8, 588)
        Me.LabelNc64.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc64.TabIndex = 7
        Me.LabelNc64.Name = "LabelNc64"
        '
        'ButtonNc59
        '
        Me.ButtonNc59.Location = New System.Drawing.Point(196, 588)
        Me.ButtonNc59.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc59.TabIndex = 8
        Me.ButtonNc59.Name = "ButtonNc59"
        '
        'ButtonNc60
        '
        Me.ButtonNc60.Location = New System.Drawing.Point(8, 620)
        Me.ButtonNc60.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc60.TabIndex = 9
        Me.ButtonNc60.Name = "ButtonNc60"
        '
        'LabelNc65
        '
        Me.LabelNc65.Location = New System.Drawing.Point(196, 620)
        Me.LabelNc65.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc65.TabIndex = 10
        Me.LabelNc65.Name = "LabelNc65"
        '
        'CheckBoxNc53
        '
        Me.CheckBoxNc53.Location = New System.Drawing.Point(8, 652)
        Me.CheckBoxNc53.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc53.TabIndex = 11
        Me.CheckBoxNc53.Name = "CheckBoxNc53"
        '
        'CheckBoxNc54
        '
        Me.CheckBoxNc54.Location = New System.Drawing.Point(196, 652)
        Me.CheckBoxNc54.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc54.TabIndex = 12
        Me.CheckBoxNc54.Name = "CheckBoxNc54"
        '
        'ButtonNc61
        '
        Me.ButtonNc61.Location = New System.Drawing.Point(8, 8)
        Me.ButtonNc61.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc61.TabIndex = 0
        Me.ButtonNc61.Name = "ButtonNc61"
        '
        'ButtonNc62
        '
        Me.ButtonNc62.Location = New System.Drawing.Point(196, 8)
        Me.ButtonNc62.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc62.TabIndex = 1
        Me.ButtonNc62.Name = "ButtonNc62"
        '
        'LabelNc66
        '
        Me.LabelNc66.Location = New System.Drawing.Point(8, 40)
        Me.LabelNc66.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc66.TabIndex = 2
        Me.LabelNc66.Name = "LabelNc66"
        '
        'CheckBoxNc55
        '
        Me.CheckBoxNc55.Location = New System.Drawing.Point(196, 40)
        Me.CheckBoxNc55.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc55.TabIndex = 3
        Me.CheckBoxNc55.Name = "CheckBoxNc55"
        '
        'CheckBoxNc56
        '
        Me.CheckBoxNc56.Location = New System.Drawing.Point(8, 68)
        Me.CheckBoxNc56.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc56.TabIndex = 4
        Me.CheckBoxNc56.Name = "CheckBoxNc56"
        '
        'PanelNc72
        '
        Me.PanelNc72.Controls.Add(Me.ButtonNc63)
        Me.PanelNc72.Controls.Add(Me.ButtonNc64)
        Me.PanelNc72.Controls.Add(Me.HeadingUnderline35)
        Me.PanelNc72.Controls.Add(Me.CheckBoxNc57)
        Me.PanelNc72.Location = New System.Drawing.Point(8, 96)
        Me.PanelNc72.Size = New System.Drawing.Size(376, 88)
        Me.PanelNc72.TabIndex = 5
        Me.PanelNc72.Name = "PanelNc72"
        '
        'ButtonNc63
        '
        Me.ButtonNc63.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc63.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc63.TabIndex = 0
        Me.ButtonNc63.Name = "ButtonNc63"
        '
        'ButtonNc64
        '
        Me.ButtonNc64.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc64.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc64.TabIndex = 1
        Me.ButtonNc64.Name = "ButtonNc64"
        '
        'HeadingUnderline35
        '
        Me.HeadingUnderline35.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline35.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline35.TabIndex = 2
        Me.HeadingUnderline35.Name = "HeadingUnderline35"
        '
        'CheckBoxNc57
        '
        Me.CheckBoxNc57.Location = New System.Drawing.Point(8, 52)
        Me.CheckBoxNc57.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc57.TabIndex = 3
        Me.CheckBoxNc57.Name = "CheckBoxNc57"
        '
        'PanelNc73
        '
        Me.PanelNc73.Controls.Add(Me.ButtonNc65)
        Me.PanelNc73.Controls.Add(Me.ButtonNc66)
        Me.PanelNc73.Location = New System.Drawing.Point(8, 190)
        Me.PanelNc73.Size = New System.Drawing.Size(376, 46)
        Me.PanelNc73.TabIndex = 6
        Me.PanelNc73.Name = "PanelNc73"
        '
        'ButtonNc65
        '
        Me.ButtonNc65.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc65.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc65.TabIndex = 0
        Me.ButtonNc65.Name = "ButtonNc65"
        '
        'ButtonNc66
        '
        Me.ButtonNc66.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc66.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc66.TabIndex = 1
        Me.ButtonNc66.Name = "ButtonNc66"
        '
        'PanelNc74
        '
        Me.PanelNc74.Controls.Add(Me.ButtonNc67)
        Me.PanelNc74.Controls.Add(Me.ButtonNc68)
        Me.PanelNc74.Controls.Add(Me.CheckBoxNc58)
        Me.PanelNc74.Controls.Add(Me.HeadingUnderline36)
        Me.PanelNc74.Controls.Add(Me.CheckBoxNc59)
        Me.PanelNc74.Location = New System.Drawing.Point(8, 242)
        Me.PanelNc74.Size = New System.Drawing.Size(376, 116)
        Me.PanelNc74.TabIndex = 7
        Me.PanelNc74.Name = "PanelNc74"
        '
        'ButtonNc67
        '
        Me.ButtonNc67.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc67.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc67.TabIndex = 0
        Me.ButtonNc67.Name = "ButtonNc67"
        '
        'ButtonNc68
        '
        Me.ButtonNc68.Location = New System.Drawing.Point(196, 6)
        Me.ButtonNc68.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc68.TabIndex = 1
        Me.ButtonNc68.Name = "ButtonNc68"
        '
        'CheckBoxNc58
        '
        Me.CheckBoxNc58.Location = New System.Drawing.Point(8, 38)
        Me.CheckBoxNc58.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc58.TabIndex = 2
        Me.CheckBoxNc58.Name = "CheckBoxNc58"
        '
        'HeadingUnderline36
        '
        Me.HeadingUnderline36.Location = New System.Drawing.Point(8, 66)
        Me.HeadingUnderline36.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline36.TabIndex = 3
        Me.HeadingUnderline36.Name = "HeadingUnderline36"
        '
        'CheckBoxNc59
        '
        Me.CheckBoxNc59.Location = New System.Drawing.Point(8, 80)
        Me.CheckBoxNc59.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc59.TabIndex = 4
        Me.CheckBoxNc59.Name = "CheckBoxNc59"
        '
        'PanelNc75
        '
        Me.PanelNc75.Controls.Add(Me.HeadingUnderline37)
        Me.PanelNc75.Controls.Add(Me.CheckBoxNc60)
        Me.PanelNc75.Location = New System.Drawing.Point(8, 364)
        Me.PanelNc75.Size = New System.Drawing.Size(376, 56)
        Me.PanelNc75.TabIndex = 8
        Me.PanelNc75.Name = "PanelNc75"
        '
        'HeadingUnderline37
        '
        Me.HeadingUnderline37.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline37.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline37.TabIndex = 0
        Me.HeadingUnderline37.Name = "HeadingUnderline37"
        '
        'CheckBoxNc60
        '
        Me.CheckBoxNc60.Location = New System.Drawing.Point(8, 20)
        Me.CheckBoxNc60.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc60.TabIndex = 1
        Me.CheckBoxNc60.Name = "CheckBoxNc60"
        '
        'PanelNc76
        '
        Me.PanelNc76.Controls.Add(Me.LabelNc67)
        Me.PanelNc76.Controls.Add(Me.SplitButton142)
        Me.PanelNc76.Controls.Add(Me.ComboBoxNc41)
        Me.PanelNc76.Location = New System.Drawing.Point(8, 426)
        Me.PanelNc76.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc76.TabIndex = 9
        Me.PanelNc76.Name = "PanelNc76"
        '
        'LabelNc67
        '
        Me.LabelNc67.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc67.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc67.TabIndex = 0
        Me.LabelNc67.Name = "LabelNc67"
        '
        'SplitButton142
        '
        Me.SplitButton142.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton142.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton142.TabIndex = 1
        Me.SplitButton142.Name = "SplitButton142"
        '
        'ComboBoxNc41
        '
        Me.ComboBoxNc41.Location = New System.Drawing.Point(8, 38)
        Me.ComboBoxNc41.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc41.TabIndex = 2
        Me.ComboBoxNc41.Name = "ComboBoxNc41"
        '
        'PanelNc77
        '
        Me.PanelNc77.Controls.Add(Me.HeadingUnderline38)
        Me.PanelNc77.Location = New System.Drawing.Point(8, 506)
        Me.PanelNc77.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc77.TabIndex = 10
        Me.PanelNc77.Name = "PanelNc77"
        '
        'HeadingUnderline38
        '
        Me.HeadingUnderline38.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline38.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline38.TabIndex = 0
        Me.HeadingUnderline38.Name = "HeadingUnderline38"
        '
        'PanelNc78
        '
        Me.PanelNc78.Controls.Add(Me.ButtonNc69)
        Me.PanelNc78.Controls.Add(Me.ComboBoxNc42)
        Me.PanelNc78.Controls.Add(Me.ButtonNc70)
        Me.PanelNc78.Controls.Add(Me.CheckBoxNc61)
        Me.PanelNc78.Location = New System.Drawing.Point(8, 552)
        Me.PanelNc78.Size = New System.Drawing.Size(376, 78)
        Me.PanelNc78.TabIndex = 11
        Me.PanelNc78.Name = "PanelNc78"
        '
        'ButtonNc69
        '
        Me.ButtonNc69.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc69.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc69.TabIndex = 0
        Me.ButtonNc69.Name = "ButtonNc69"
        '
        'ComboBoxNc42
        '
        Me.ComboBoxNc42.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc42.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc42.TabIndex = 1
        Me.ComboBoxNc42.Name = "ComboBoxNc42"
        '
        'ButtonNc70
        '
        Me.ButtonNc70.Location = New System.Drawing.Point(8, 38)
        Me.ButtonNc70.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc70.TabIndex = 2
        Me.ButtonNc70.Name = "ButtonNc70"
        '
        'CheckBoxNc61
        '
        Me.CheckBoxNc61.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc61.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc61.TabIndex = 3
        Me.CheckBoxNc61.Name = "CheckBoxNc61"
        '
        'PanelNc79
        '
        Me.PanelNc79.Controls.Add(Me.ComboBoxNc43)
        Me.PanelNc79.Location = New System.Drawing.Point(8, 636)
        Me.PanelNc79.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc79.TabIndex = 12
        Me.PanelNc79.Name = "PanelNc79"
        '
        'ComboBoxNc43
        '
        Me.ComboBoxNc43.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc43.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc43.TabIndex = 0
        Me.ComboBoxNc43.Name = "ComboBoxNc43"
        '
        'PanelNc80
        '
        Me.PanelNc80.Controls.Add(Me.LabelNc68)
        Me.PanelNc80.Controls.Add(Me.ComboBoxNc44)
        Me.PanelNc80.Controls.Add(Me.ComboBoxNc45)
        Me.PanelNc80.Controls.Add(Me.LabelNc69)
        Me.PanelNc80.Controls.Add(Me.LabelNc70)
        Me.PanelNc80.Controls.Add(Me.HeadingUnderline39)
        Me.PanelNc80.Location = New System.Drawing.Point(8, 684)
        Me.PanelNc80.Size = New System.Drawing.Size(376, 110)
        Me.PanelNc80.TabIndex = 13
        Me.PanelNc80.Name = "PanelNc80"
        '
        'LabelNc68
        '
        Me.LabelNc68.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc68.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc68.TabIndex = 0
        Me.LabelNc68.Name = "LabelNc68"
        '
        'ComboBoxNc44
        '
        Me.ComboBoxNc44.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc44.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc44.TabIndex = 1
        Me.ComboBoxNc44.Name = "ComboBoxNc44"
        '
        'ComboBoxNc45
        '
        Me.ComboBoxNc45.Location = New System.Drawing.Point(8, 34)
        Me.ComboBoxNc45.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc45.TabIndex = 2
        Me.ComboBoxNc45.Name = "ComboBoxNc45"
        '
        'LabelNc69
        '
        Me.LabelNc69.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc69.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc69.TabIndex = 3
        Me.LabelNc69.Name = "LabelNc69"
        '
        'LabelNc70
        '
        Me.LabelNc70.Location = New System.Drawing.Point(8, 62)
        Me.LabelNc70.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc70.TabIndex = 4
        Me.LabelNc70.Name = "LabelNc70"
        '
        'HeadingUnderline39
        '
        Me.HeadingUnderline39.Location = New System.Drawing.Point(8, 88)
        Me.HeadingUnderline39.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline39.TabIndex = 5
        Me.HeadingUnderline39.Name = "HeadingUnderline39"
        '
        'PanelNc81
        '
        Me.PanelNc81.Controls.Add(Me.ComboBoxNc46)
        Me.PanelNc81.Controls.Add(Me.ComboBoxNc47)
        Me.PanelNc81.Controls.Add(Me.LabelNc71)
        Me.PanelNc81.Controls.Add(Me.HeadingUnderline40)
        Me.PanelNc81.Controls.Add(Me.LabelNc72)
        Me.PanelNc81.Controls.Add(Me.LabelNc73)
        Me.PanelNc81.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc81.Size = New System.Drawing.Size(376, 108)
        Me.PanelNc81.TabIndex = 0
        Me.PanelNc81.Name = "PanelNc81"
        '
        'ComboBoxNc46
        '
        Me.ComboBoxNc46.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc46.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc46.TabIndex = 0
        Me.ComboBoxNc46.Name = "ComboBoxNc46"
        '
        'ComboBoxNc47
        '
        Me.ComboBoxNc47.Location = New System.Drawing.Point(196, 6)
        Me.ComboBoxNc47.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc47.TabIndex = 1
        Me.ComboBoxNc47.Name = "ComboBoxNc47"
        '
        'LabelNc71
        '
        Me.LabelNc71.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc71.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc71.TabIndex = 2
        Me.LabelNc71.Name = "LabelNc71"
        '
        'HeadingUnderline40
        '
        Me.HeadingUnderline40.Location = New System.Drawing.Point(8, 60)
        Me.HeadingUnderline40.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline40.TabIndex = 3
        Me.HeadingUnderline40.Name = "HeadingUnderline40"
        '
        'LabelNc72
        '
        Me.LabelNc72.Location = New System.Drawing.Point(8, 74)
        Me.LabelNc72.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc72.TabIndex = 4
        Me.LabelNc72.Name = "LabelNc72"
        '
        'LabelNc73
        '
        Me.LabelNc73.Location = New System.Drawing.Point(196, 74)
        Me.LabelNc73.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc73.TabIndex = 5
        Me.LabelNc73.Name = "LabelNc73"
        '
        'PanelNc82
        '
        Me.PanelNc82.Controls.Add(Me.SplitButton152)
        Me.PanelNc82.Controls.Add(Me.SplitButton163)
        Me.PanelNc82.Controls.Add(Me.HeadingUnderline41)
        Me.PanelNc82.Controls.Add(Me.CheckBoxNc62)
        Me.PanelNc82.Controls.Add(Me.CheckBoxNc63)
        Me.PanelNc82.Location = New System.Drawing.Point(8, 122)
        Me.PanelNc82.Size = New System.Drawing.Size(376, 88)
        Me.PanelNc82.TabIndex = 1
        Me.PanelNc82.Name = "PanelNc82"
        '
        'SplitButton152
        '
        Me.SplitButton152.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton152.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton152.TabIndex = 0
        Me.SplitButton152.Name = "SplitButton152"
        '
        'SplitButton163
        '
        Me.SplitButton163.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton163.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton163.TabIndex = 1
        Me.SplitButton163.Name = "SplitButton163"
        '
        'HeadingUnderline41
        '
        Me.HeadingUnderline41.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline41.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline41.TabIndex = 2
        Me.HeadingUnderline41.Name = "HeadingUnderline41"
        '
        'CheckBoxNc62
        '
        Me.CheckBoxNc62.Location = New System.Drawing.Point(8, 52)
        Me.CheckBoxNc62.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc62.TabIndex = 3
        Me.CheckBoxNc62.Name = "CheckBoxNc62"
        '
        'CheckBoxNc63
        '
        Me.CheckBoxNc63.Location = New System.Drawing.Point(196, 52)
        Me.CheckBoxNc63.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc63.TabIndex = 4
        Me.CheckBoxNc63.Name = "CheckBoxNc63"
        '
        'PanelNc83
        '
        Me.PanelNc83.Controls.Add(Me.PanelNc84)
        Me.PanelNc83.Location = New System.Drawing.Point(8, 216)
        Me.PanelNc83.Size = New System.Drawing.Size(376, 132)
        Me.PanelNc83.TabIndex = 2
        Me.PanelNc83.Name = "PanelNc83"
        '
        'PanelNc84
        '
        Me.PanelNc84.Controls.Add(Me.LabelNc74)
        Me.PanelNc84.Controls.Add(Me.SpinBoxNc23)
        Me.PanelNc84.Controls.Add(Me.LabelNc75)
        Me.PanelNc84.Controls.Add(Me.SplitButton172)
        Me.PanelNc84.Controls.Add(Me.LabelNc76)
        Me.PanelNc84.Controls.Add(Me.SplitButton182)
        Me.PanelNc84.Controls.Add(Me.LabelNc77)
        Me.PanelNc84.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc84.TabIndex = 0
        Me.PanelNc84.Name = "PanelNc84"
        '
        'LabelNc74
        '
        Me.LabelNc74.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc74.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc74.TabIndex = 0
        Me.LabelNc74.Name = "LabelNc74"
        '
        'SpinBoxNc23
        '
        Me.SpinBoxNc23.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc23.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc23.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc23.TabIndex = 1
        Me.SpinBoxNc23.Name = "SpinBoxNc23"
        '
        'LabelNc75
        '
        Me.LabelNc75.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc75.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc75.TabIndex = 2
        Me.LabelNc75.Name = "LabelNc75"
        '
        'SplitButton172
        '
        Me.SplitButton172.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton172.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton172.TabIndex = 3
        Me.SplitButton172.Name = "SplitButton172"
        '
        'LabelNc76
        '
        Me.LabelNc76.Location = New System.Drawing.Point(8, 66)
        Me.LabelNc76.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc76.TabIndex = 4
        Me.LabelNc76.Name = "LabelNc76"
        '
        'SplitButton182
        '
        Me.SplitButton182.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton182.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton182.TabIndex = 5
        Me.SplitButton182.Name = "SplitButton182"
        '
        'LabelNc77
        '
        Me.LabelNc77.Location = New System.Drawing.Point(8, 98)
        Me.LabelNc77.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc77.TabIndex = 6
        Me.LabelNc77.Name = "LabelNc77"
        '
        'PanelNc85
        '
        Me.PanelNc85.Controls.Add(Me.LabelNc78)
        Me.PanelNc85.Controls.Add(Me.SpinBoxNc24)
        Me.PanelNc85.Controls.Add(Me.LabelNc79)
        Me.PanelNc85.Controls.Add(Me.SplitButton192)
        Me.PanelNc85.Controls.Add(Me.LabelNc80)
        Me.PanelNc85.Controls.Add(Me.SplitButton202)
        Me.PanelNc85.Controls.Add(Me.LabelNc81)
        Me.PanelNc85.Controls.Add(Me.HeadingUnderline422)
        Me.PanelNc85.Controls.Add(Me.CheckBoxNc64)
        Me.PanelNc85.Controls.Add(Me.CheckBoxNc65)
        Me.PanelNc85.Location = New System.Drawing.Point(8, 354)
        Me.PanelNc85.Size = New System.Drawing.Size(376, 174)
        Me.PanelNc85.TabIndex = 3
        Me.PanelNc85.Name = "PanelNc85"
        '
        'LabelNc78
        '
        Me.LabelNc78.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc78.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc78.TabIndex = 0
        Me.LabelNc78.Name = "LabelNc78"
        '
        'SpinBoxNc24
        '
        Me.SpinBoxNc24.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc24.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc24.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc24.TabIndex = 1
        Me.SpinBoxNc24.Name = "SpinBoxNc24"
        '
        'LabelNc79
        '
        Me.LabelNc79.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc79.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc79.TabIndex = 2
        Me.LabelNc79.Name = "LabelNc79"
        '
        'SplitButton192
        '
        Me.SplitButton192.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton192.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton192.TabIndex = 3
        Me.SplitButton192.Name = "SplitButton192"
        '
        'LabelNc80
        '
        Me.LabelNc80.Location = New System.Drawing.Point(8, 66)
        Me.LabelNc80.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc80.TabIndex = 4
        Me.LabelNc80.Name = "LabelNc80"
        '
        'SplitButton202
        '
        Me.SplitButton202.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton202.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton202.TabIndex = 5
        Me.SplitButton202.Name = "SplitButton202"
        '
        'LabelNc81
        '
        Me.LabelNc81.Location = New System.Drawing.Point(8, 98)
        Me.LabelNc81.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc81.TabIndex = 6
        Me.LabelNc81.Name = "LabelNc81"
        '
        'HeadingUnderline422
        '
        Me.HeadingUnderline422.Location = New System.Drawing.Point(8, 124)
        Me.HeadingUnderline422.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline422.TabIndex = 7
        Me.HeadingUnderline422.Name = "HeadingUnderline422"
        '
        'CheckBoxNc64
        '
        Me.CheckBoxNc64.Location = New System.Drawing.Point(8, 138)
        Me.CheckBoxNc64.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc64.TabIndex = 8
        Me.CheckBoxNc64.Name = "CheckBoxNc64"
        '
        'CheckBoxNc65
        '
        Me.CheckBoxNc65.Location = New System.Drawing.Point(196, 138)
        Me.CheckBoxNc65.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc65.TabIndex = 9
        Me.CheckBoxNc65.Name = "CheckBoxNc65"
        '
        'PanelNc86
        '
        Me.PanelNc86.Controls.Add(Me.PanelNc87)
        Me.PanelNc86.Location = New System.Drawing.Point(8, 534)
        Me.PanelNc86.Size = New System.Drawing.Size(376, 132)
        Me.PanelNc86.TabIndex = 4
        Me.PanelNc86.Name = "PanelNc86"
        '
        'PanelNc87
        '
        Me.PanelNc87.Controls.Add(Me.LabelNc82)
        Me.PanelNc87.Controls.Add(Me.SpinBoxNc25)
        Me.PanelNc87.Controls.Add(Me.LabelNc83)
        Me.PanelNc87.Controls.Add(Me.SplitButton213)
        Me.PanelNc87.Controls.Add(Me.LabelNc84)
        Me.PanelNc87.Controls.Add(Me.SplitButton223)
        Me.PanelNc87.Controls.Add(Me.LabelNc85)
        Me.PanelNc87.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc87.TabIndex = 0
        Me.PanelNc87.Name = "PanelNc87"
        '
        'LabelNc82
        '
        Me.LabelNc82.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc82.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc82.TabIndex = 0
        Me.LabelNc82.Name = "LabelNc82"
        '
        'SpinBoxNc25
        '
        Me.SpinBoxNc25.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc25.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc25.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc25.TabIndex = 1
        Me.SpinBoxNc25.Name = "SpinBoxNc25"
        '
        'LabelNc83
        '
        Me.LabelNc83.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc83.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc83.TabIndex = 2
        Me.LabelNc83.Name = "LabelNc83"
        '
        'SplitButton213
        '
        Me.SplitButton213.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton213.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton213.TabIndex = 3
        Me.SplitButton213.Name = "SplitButton213"
        '
        'LabelNc84
        '
        Me.LabelNc84.Location = New System.Drawing.Point(8, 66)
        Me.LabelNc84.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc84.TabIndex = 4
        Me.LabelNc84.Name = "LabelNc84"
        '
        'SplitButton223
        '
        Me.SplitButton223.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton223.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton223.TabIndex = 5
        Me.SplitButton223.Name = "SplitButton223"
        '
        'LabelNc85
        '
        Me.LabelNc85.Location = New System.Drawing.Point(8, 98)
        Me.LabelNc85.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc85.TabIndex = 6
        Me.LabelNc85.Name = "LabelNc85"
        '
        'PanelNc88
        '
        Me.PanelNc88.Controls.Add(Me.LabelNc86)
        Me.PanelNc88.Controls.Add(Me.SpinBoxNc26)
        Me.PanelNc88.Controls.Add(Me.LabelNc87)
        Me.PanelNc88.Controls.Add(Me.SplitButton233)
        Me.PanelNc88.Controls.Add(Me.LabelNc88)
        Me.PanelNc88.Controls.Add(Me.SplitButton242)
        Me.PanelNc88.Controls.Add(Me.LabelNc89)
        Me.PanelNc88.Controls.Add(Me.HeadingUnderline43)
        Me.PanelNc88.Controls.Add(Me.CheckBoxNc66)
        Me.PanelNc88.Controls.Add(Me.CheckBoxNc67)
        Me.PanelNc88.Location = New System.Drawing.Point(8, 8)
        Me.PanelNc88.Size = New System.Drawing.Size(376, 174)
        Me.PanelNc88.TabIndex = 0
        Me.PanelNc88.Name = "PanelNc88"
        '
        'LabelNc86
        '
        Me.LabelNc86.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc86.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc86.TabIndex = 0
        Me.LabelNc86.Name = "LabelNc86"
        '
        'SpinBoxNc26
        '
        Me.SpinBoxNc26.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc26.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc26.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc26.TabIndex = 1
        Me.SpinBoxNc26.Name = "SpinBoxNc26"
        '
        'LabelNc87
        '
        Me.LabelNc87.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc87.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc87.TabIndex = 2
        Me.LabelNc87.Name = "LabelNc87"
        '
        'SplitButton233
        '
        Me.SplitButton233.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton233.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton233.TabIndex = 3
        Me.SplitButton233.Name = "SplitButton233"
        '
        'LabelNc88
        '
        Me.LabelNc88.Location = New System.Drawing.Point(8, 66)
        Me.LabelNc88.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc88.TabIndex = 4
        Me.LabelNc88.Name = "LabelNc88"
        '
        'SplitButton242
        '
        Me.SplitButton242.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton242.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton242.TabIndex = 5
        Me.SplitButton242.Name = "SplitButton242"
        '
        'LabelNc89
        '
        Me.LabelNc89.Location = New System.Drawing.Point(8, 98)
        Me.LabelNc89.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc89.TabIndex = 6
        Me.LabelNc89.Name = "LabelNc89"
        '
        'HeadingUnderline43
        '
        Me.HeadingUnderline43.Location = New System.Drawing.Point(8, 124)
        Me.HeadingUnderline43.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline43.TabIndex = 7
        Me.HeadingUnderline43.Name = "HeadingUnderline43"
        '
        'CheckBoxNc66
        '
        Me.CheckBoxNc66.Location = New System.Drawing.Point(8, 138)
        Me.CheckBoxNc66.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc66.TabIndex = 8
        Me.CheckBoxNc66.Name = "CheckBoxNc66"
        '
        'CheckBoxNc67
        '
        Me.CheckBoxNc67.Location = New System.Drawing.Point(196, 138)
        Me.CheckBoxNc67.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc67.TabIndex = 9
        Me.CheckBoxNc67.Name = "CheckBoxNc67"
        '
        'PanelNc89
        '
        Me.PanelNc89.Controls.Add(Me.PanelNc90)
        Me.PanelNc89.Location = New System.Drawing.Point(8, 188)
        Me.PanelNc89.Size = New System.Drawing.Size(376, 132)
        Me.PanelNc89.TabIndex = 1
        Me.PanelNc89.Name = "PanelNc89"
        '
        'PanelNc90
        '
        Me.PanelNc90.Controls.Add(Me.LabelNc90)
        Me.PanelNc90.Controls.Add(Me.SpinBoxNc27)
        Me.PanelNc90.Controls.Add(Me.LabelNc91)
        Me.PanelNc90.Controls.Add(Me.SplitButton252)
        Me.PanelNc90.Controls.Add(Me.LabelNc92)
        Me.PanelNc90.Controls.Add(Me.SplitButton262)
        Me.PanelNc90.Controls.Add(Me.LabelNc93)
        Me.PanelNc90.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc90.TabIndex = 0
        Me.PanelNc90.Name = "PanelNc90"
        '
        'LabelNc90
        '
        Me.LabelNc90.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc90.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc90.TabIndex = 0
        Me.LabelNc90.Name = "LabelNc90"
        '
        'SpinBoxNc27
        '
        Me.SpinBoxNc27.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc27.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc27.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc27.TabIndex = 1
        Me.SpinBoxNc27.Name = "SpinBoxNc27"
        '
        'LabelNc91
        '
        Me.LabelNc91.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc91.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc91.TabIndex = 2
        Me.LabelNc91.Name = "LabelNc91"
        '
        'SplitButton252
        '
        Me.SplitButton252.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton252.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton252.TabIndex = 3
        Me.SplitButton252.Name = "SplitButton252"
        '
        'LabelNc92
        '
        Me.LabelNc92.Location = New System.Drawing.Point(8, 66)
        Me.LabelNc92.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc92.TabIndex = 4
        Me.LabelNc92.Name = "LabelNc92"
        '
        'SplitButton262
        '
        Me.SplitButton262.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton262.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton262.TabIndex = 5
        Me.SplitButton262.Name = "SplitButton262"
        '
        'LabelNc93
        '
        Me.LabelNc93.Location = New System.Drawing.Point(8, 98)
        Me.LabelNc93.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc93.TabIndex = 6
        Me.LabelNc93.Name = "LabelNc93"
        '
        'PanelNc91
        '
        Me.PanelNc91.Controls.Add(Me.LabelNc94)
        Me.PanelNc91.Controls.Add(Me.SpinBoxNc28)
        Me.PanelNc91.Controls.Add(Me.LabelNc95)
        Me.PanelNc91.Controls.Add(Me.SplitButton272)
        Me.PanelNc91.Controls.Add(Me.LabelNc96)
        Me.PanelNc91.Controls.Add(Me.SplitButton282)
        Me.PanelNc91.Controls.Add(Me.LabelNc97)
        Me.PanelNc91.Controls.Add(Me.CheckBoxNc68)
        Me.PanelNc91.Controls.Add(Me.CheckBoxNc69)
        Me.PanelNc91.Controls.Add(Me.HeadingUnderline44)
        Me.PanelNc91.Location = New System.Drawing.Point(8, 326)
        Me.PanelNc91.Size = New System.Drawing.Size(376, 176)
        Me.PanelNc91.TabIndex = 2
        Me.PanelNc91.Name = "PanelNc91"
        '
        'LabelNc94
        '
        Me.LabelNc94.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc94.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc94.TabIndex = 0
        Me.LabelNc94.Name = "LabelNc94"
        '
        'SpinBoxNc28
        '
        Me.SpinBoxNc28.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc28.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc28.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc28.TabIndex = 1
        Me.SpinBoxNc28.Name = "SpinBoxNc28"
        '
        'LabelNc95
        '
        Me.LabelNc95.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc95.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc95.TabIndex = 2
        Me.LabelNc95.Name = "LabelNc95"
        '
        'SplitButton272
        '
        Me.SplitButton272.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton272.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton272.TabIndex = 3
        Me.SplitButton272.Name = "SplitButton272"
        '
        'LabelNc96
        '
        Me.LabelNc96.Location = New System.Drawing.Point(8, 66)
        Me.LabelNc96.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc96.TabIndex = 4
        Me.LabelNc96.Name = "LabelNc96"
        '
        'SplitButton282
        '
        Me.SplitButton282.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton282.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton282.TabIndex = 5
        Me.SplitButton282.Name = "SplitButton282"
        '
        'LabelNc97
        '
        Me.LabelNc97.Location = New System.Drawing.Point(8, 98)
        Me.LabelNc97.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc97.TabIndex = 6
        Me.LabelNc97.Name = "LabelNc97"
        '
        'CheckBoxNc68
        '
        Me.CheckBoxNc68.Location = New System.Drawing.Point(196, 98)
        Me.CheckBoxNc68.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc68.TabIndex = 7
        Me.CheckBoxNc68.Name = "CheckBoxNc68"
        '
        'CheckBoxNc69
        '
        Me.CheckBoxNc69.Location = New System.Drawing.Point(8, 126)
        Me.CheckBoxNc69.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc69.TabIndex = 8
        Me.CheckBoxNc69.Name = "CheckBoxNc69"
        '
        'HeadingUnderline44
        '
        Me.HeadingUnderline44.Location = New System.Drawing.Point(8, 154)
        Me.HeadingUnderline44.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline44.TabIndex = 9
        Me.HeadingUnderline44.Name = "HeadingUnderline44"
        '
        'SpinBoxNc29
        '
        Me.SpinBoxNc29.Location = New System.Drawing.Point(8, 508)
        Me.SpinBoxNc29.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc29.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc29.TabIndex = 3
        Me.SpinBoxNc29.Name = "SpinBoxNc29"
        '
        'SpinBoxNc30
        '
        Me.SpinBoxNc30.Location = New System.Drawing.Point(196, 508)
        Me.SpinBoxNc30.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc30.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc30.TabIndex = 4
        Me.SpinBoxNc30.Name = "SpinBoxNc30"
        '
        'SpinBoxNc31
        '
        Me.SpinBoxNc31.Location = New System.Drawing.Point(8, 536)
        Me.SpinBoxNc31.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc31.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc31.TabIndex = 5
        Me.SpinBoxNc31.Name = "SpinBoxNc31"
        '
        'SpinBoxNc32
        '
        Me.SpinBoxNc32.Location = New System.Drawing.Point(196, 536)
        Me.SpinBoxNc32.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc32.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc32.TabIndex = 6
        Me.SpinBoxNc32.Name = "SpinBoxNc32"
        '
        'SpinBoxNc33
        '
        Me.SpinBoxNc33.Location = New System.Drawing.Point(8, 564)
        Me.SpinBoxNc33.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc33.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc33.TabIndex = 7
        Me.SpinBoxNc33.Name = "SpinBoxNc33"
        '
        'SpinBoxNc34
        '
        Me.SpinBoxNc34.Location = New System.Drawing.Point(196, 564)
        Me.SpinBoxNc34.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc34.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc34.TabIndex = 8
        Me.SpinBoxNc34.Name = "SpinBoxNc34"
        '
        'PanelNc92
        '
        Me.PanelNc92.Controls.Add(Me.SplitButton293)
        Me.PanelNc92.Controls.Add(Me.HeadingUnderline45)
        Me.PanelNc92.Controls.Add(Me.LabelNc98)
        Me.PanelNc92.Controls.Add(Me.ComboBoxNc48)
        Me.PanelNc92.Location = New System.Drawing.Point(8, 592)
        Me.PanelNc92.Size = New System.Drawing.Size(376, 88)
        Me.PanelNc92.TabIndex = 9
        Me.PanelNc92.Name = "PanelNc92"
        '
        'SplitButton293
        '
        Me.SplitButton293.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton293.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton293.TabIndex = 0
        Me.SplitButton293.Name = "SplitButton293"
        '
        'HeadingUnderline45
        '
        Me.HeadingUnderline45.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline45.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline45.TabIndex = 1
        Me.HeadingUnderline45.Name = "HeadingUnderline45"
        '
        'LabelNc98
        '
        Me.LabelNc98.Location = New System.Drawing.Point(8, 52)
        Me.LabelNc98.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc98.TabIndex = 2
        Me.LabelNc98.Name = "LabelNc98"
        '
        'ComboBoxNc48
        '
        Me.ComboBoxNc48.Location = New System.Drawing.Point(196, 52)
        Me.ComboBoxNc48.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc48.TabIndex = 3
        Me.ComboBoxNc48.Name = "ComboBoxNc48"
        '
        'CheckBoxNc70
        '
        Me.CheckBoxNc70.Location = New System.Drawing.Point(8, 8)
        Me.CheckBoxNc70.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc70.TabIndex = 0
        Me.CheckBoxNc70.Name = "CheckBoxNc70"
        '
        'CheckBoxNc71
        '
        Me.CheckBoxNc71.Location = New System.Drawing.Point(196, 8)
        Me.CheckBoxNc71.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc71.TabIndex = 1
        Me.CheckBoxNc71.Name = "CheckBoxNc71"
        '
        'SplitButton302
        '
        Me.SplitButton302.Location = New System.Drawing.Point(8, 36)
        Me.SplitButton302.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton302.TabIndex = 2
        Me.SplitButton302.Name = "SplitButton302"
        '
        'CheckBoxNc72
        '
        Me.CheckBoxNc72.Location = New System.Drawing.Point(196, 36)
        Me.CheckBoxNc72.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc72.TabIndex = 3
        Me.CheckBoxNc72.Name = "CheckBoxNc72"
        '
        'CheckBoxNc73
        '
        Me.CheckBoxNc73.Location = New System.Drawing.Point(8, 68)
        Me.CheckBoxNc73.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc73.TabIndex = 4
        Me.CheckBoxNc73.Name = "CheckBoxNc73"
        '
        'PanelNc93
        '
        Me.PanelNc93.Controls.Add(Me.LabelNc99)
        Me.PanelNc93.Controls.Add(Me.SpinBoxNc35)
        Me.PanelNc93.Location = New System.Drawing.Point(8, 96)
        Me.PanelNc93.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc93.TabIndex = 5
        Me.PanelNc93.Name = "PanelNc93"
        '
        'LabelNc99
        '
        Me.LabelNc99.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc99.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc99.TabIndex = 0
        Me.LabelNc99.Name = "LabelNc99"
        '
        'SpinBoxNc35
        '
        Me.SpinBoxNc35.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc35.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc35.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc35.TabIndex = 1
        Me.SpinBoxNc35.Name = "SpinBoxNc35"
        '
        'PanelNc94
        '
        Me.PanelNc94.Controls.Add(Me.SplitButton314)
        Me.PanelNc94.Controls.Add(Me.LabelNc100)
        Me.PanelNc94.Controls.Add(Me.SpinBoxNc36)
        Me.PanelNc94.Location = New System.Drawing.Point(8, 144)
        Me.PanelNc94.Size = New System.Drawing.Size(376, 74)
        Me.PanelNc94.TabIndex = 6
        Me.PanelNc94.Name = "PanelNc94"
        '
        'SplitButton314
        '
        Me.SplitButton314.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton314.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton314.TabIndex = 0
        Me.SplitButton314.Name = "SplitButton314"
        '
        'LabelNc100
        '
        Me.LabelNc100.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc100.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc100.TabIndex = 1
        Me.LabelNc100.Name = "LabelNc100"
        '
        'SpinBoxNc36
        '
        Me.SpinBoxNc36.Location = New System.Drawing.Point(8, 38)
        Me.SpinBoxNc36.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc36.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc36.TabIndex = 2
        Me.SpinBoxNc36.Name = "SpinBoxNc36"
        '
        'PanelNc95
        '
        Me.PanelNc95.Controls.Add(Me.SplitButton323)
        Me.PanelNc95.Controls.Add(Me.LabelNc101)
        Me.PanelNc95.Controls.Add(Me.SpinBoxNc37)
        Me.PanelNc95.Controls.Add(Me.LabelNc1022)
        Me.PanelNc95.Controls.Add(Me.ComboBoxNc49)
        Me.PanelNc95.Controls.Add(Me.LabelNc103)
        Me.PanelNc95.Controls.Add(Me.ComboBoxNc50)
        Me.PanelNc95.Controls.Add(Me.ComboBoxNc51)
        Me.PanelNc95.Controls.Add(Me.LabelNc104)
        Me.PanelNc95.Controls.Add(Me.ComboBoxNc52)
        Me.PanelNc95.Location = New System.Drawing.Point(8, 224)
        Me.PanelNc95.Size = New System.Drawing.Size(376, 158)
        Me.PanelNc95.TabIndex = 7
        Me.PanelNc95.Name = "PanelNc95"
        '
        'SplitButton323
        '
        Me.SplitButton323.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton323.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton323.TabIndex = 0
        Me.SplitButton323.Name = "SplitButton323"
        '
        'LabelNc101
        '
        Me.LabelNc101.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc101.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc101.TabIndex = 1
        Me.LabelNc101.Name = "LabelNc101"
        '
        'SpinBoxNc37
        '
        Me.SpinBoxNc37.Location = New System.Drawing.Point(8, 38)
        Me.SpinBoxNc37.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc37.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc37.TabIndex = 2
        Me.SpinBoxNc37.Name = "SpinBoxNc37"
        '
        'LabelNc1022
        '
        Me.LabelNc1022.Location = New System.Drawing.Point(196, 38)
        Me.LabelNc1022.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1022.TabIndex = 3
        Me.LabelNc1022.Name = "LabelNc1022"
        '
        'ComboBoxNc49
        '
        Me.ComboBoxNc49.Location = New System.Drawing.Point(8, 66)
        Me.ComboBoxNc49.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc49.TabIndex = 4
        Me.ComboBoxNc49.Name = "ComboBoxNc49"
        '
        'LabelNc103
        '
        Me.LabelNc103.Location = New System.Drawing.Point(196, 66)
        Me.LabelNc103.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc103.TabIndex = 5
        Me.LabelNc103.Name = "LabelNc103"
        '
        'ComboBoxNc50
        '
        Me.ComboBoxNc50.Location = New System.Drawing.Point(8, 94)
        Me.ComboBoxNc50.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc50.TabIndex = 6
        Me.ComboBoxNc50.Name = "ComboBoxNc50"
        '
        'ComboBoxNc51
        '
        Me.ComboBoxNc51.Location = New System.Drawing.Point(196, 94)
        Me.ComboBoxNc51.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc51.TabIndex = 7
        Me.ComboBoxNc51.Name = "ComboBoxNc51"
        '
        'LabelNc104
        '
        Me.LabelNc104.Location = New System.Drawing.Point(8, 122)
        Me.LabelNc104.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc104.TabIndex = 8
        Me.LabelNc104.Name = "LabelNc104"
        '
        'ComboBoxNc52
        '
        Me.ComboBoxNc52.Location = New System.Drawing.Point(196, 122)
        Me.ComboBoxNc52.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc52.TabIndex = 9
        Me.ComboBoxNc52.Name = "ComboBoxNc52"
        '
        'LabelNc105
        '
        Me.LabelNc105.Location = New System.Drawing.Point(8, 388)
        Me.LabelNc105.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc105.TabIndex = 8
        Me.LabelNc105.Name = "LabelNc105"
        '
        'ComboBoxNc53
        '
        Me.ComboBoxNc53.Location = New System.Drawing.Point(196, 388)
        Me.ComboBoxNc53.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc53.TabIndex = 9
        Me.ComboBoxNc53.Name = "ComboBoxNc53"
        '
        'LabelNc106
        '
        Me.LabelNc106.Location = New System.Drawing.Point(8, 416)
        Me.LabelNc106.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc106.TabIndex = 10
        Me.LabelNc106.Name = "LabelNc106"
        '
        'PanelNc96
        '
        Me.PanelNc96.Controls.Add(Me.LabelNc107)
        Me.PanelNc96.Controls.Add(Me.LabelNc108)
        Me.PanelNc96.Controls.Add(Me.LabelNc109)
        Me.PanelNc96.Controls.Add(Me.LabelNc110)
        Me.PanelNc96.Controls.Add(Me.HeadingUnderline46)
        Me.PanelNc96.Controls.Add(Me.SpinBoxNc38)
        Me.PanelNc96.Controls.Add(Me.SpinBoxNc39)
        Me.PanelNc96.Controls.Add(Me.SpinBoxNc40)
        Me.PanelNc96.Controls.Add(Me.SpinBoxNc41)
        Me.PanelNc96.Controls.Add(Me.CheckBoxNc74)
        Me.PanelNc96.Location = New System.Drawing.Point(8, 442)
        Me.PanelNc96.Size = New System.Drawing.Size(376, 164)
        Me.PanelNc96.TabIndex = 11
        Me.PanelNc96.Name = "PanelNc96"
        '
        'LabelNc107
        '
        Me.LabelNc107.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc107.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc107.TabIndex = 0
        Me.LabelNc107.Name = "LabelNc107"
        '
        'LabelNc108
        '
        Me.LabelNc108.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc108.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc108.TabIndex = 1
        Me.LabelNc108.Name = "LabelNc108"
        '
        'LabelNc109
        '
        Me.LabelNc109.Location = New System.Drawing.Point(8, 32)
        Me.LabelNc109.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc109.TabIndex = 2
        Me.LabelNc109.Name = "LabelNc109"
        '
        'LabelNc110
        '
        Me.LabelNc110.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc110.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc110.TabIndex = 3
        Me.LabelNc110.Name = "LabelNc110"
        '
        'HeadingUnderline46
        '
        Me.HeadingUnderline46.Location = New System.Drawing.Point(8, 58)
        Me.HeadingUnderline46.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline46.TabIndex = 4
        Me.HeadingUnderline46.Name = "HeadingUnderline46"
        '
        'SpinBoxNc38
        '
        Me.SpinBoxNc38.Location = New System.Drawing.Point(8, 72)
        Me.SpinBoxNc38.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc38.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc38.TabIndex = 5
        Me.SpinBoxNc38.Name = "SpinBoxNc38"
        '
        'SpinBoxNc39
        '
        Me.SpinBoxNc39.Location = New System.Drawing.Point(196, 72)
        Me.SpinBoxNc39.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc39.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc39.TabIndex = 6
        Me.SpinBoxNc39.Name = "SpinBoxNc39"
        '
        'SpinBoxNc40
        '
        Me.SpinBoxNc40.Location = New System.Drawing.Point(8, 100)
        Me.SpinBoxNc40.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc40.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc40.TabIndex = 7
        Me.SpinBoxNc40.Name = "SpinBoxNc40"
        '
        'SpinBoxNc41
        '
        Me.SpinBoxNc41.Location = New System.Drawing.Point(196, 100)
        Me.SpinBoxNc41.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc41.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc41.TabIndex = 8
        Me.SpinBoxNc41.Name = "SpinBoxNc41"
        '
        'CheckBoxNc74
        '
        Me.CheckBoxNc74.Location = New System.Drawing.Point(8, 128)
        Me.CheckBoxNc74.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc74.TabIndex = 9
        Me.CheckBoxNc74.Name = "CheckBoxNc74"
        '
        'LabelNc111
        '
        Me.LabelNc111.Location = New System.Drawing.Point(8, 612)
        Me.LabelNc111.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc111.TabIndex = 12
        Me.LabelNc111.Name = "LabelNc111"
        '
        'SpinBoxNc42
        '
        Me.SpinBoxNc42.Location = New System.Drawing.Point(196, 612)
        Me.SpinBoxNc42.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc42.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc42.TabIndex = 13
        Me.SpinBoxNc42.Name = "SpinBoxNc42"
        '
        'LabelNc1122
        '
        Me.LabelNc1122.Location = New System.Drawing.Point(8, 640)
        Me.LabelNc1122.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1122.TabIndex = 14
        Me.LabelNc1122.Name = "LabelNc1122"
        '
        'ButtonNc71
        '
        Me.ButtonNc71.Location = New System.Drawing.Point(196, 640)
        Me.ButtonNc71.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc71.TabIndex = 15
        Me.ButtonNc71.Name = "ButtonNc71"
        '
        'OrangeButton13
        '
        Me.OrangeButton13.Location = New System.Drawing.Point(8, 672)
        Me.OrangeButton13.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton13.TabIndex = 16
        Me.OrangeButton13.Name = "OrangeButton13"
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.LabelTopPanel12)
        Me.TabPage15.Controls.Add(Me.PanelNc98)
        Me.TabPage15.Controls.Add(Me.PanelNc99)
        Me.TabPage15.Controls.Add(Me.ComboBoxNc55)
        Me.TabPage15.Controls.Add(Me.LabelNc123)
        Me.TabPage15.Controls.Add(Me.ComboBoxNc56)
        Me.TabPage15.Controls.Add(Me.LabelNc124)
        Me.TabPage15.Controls.Add(Me.ComboBoxNc57)
        Me.TabPage15.Controls.Add(Me.LabelNc125)
        Me.TabPage15.Controls.Add(Me.ComboBoxNc58)
        Me.TabPage15.Controls.Add(Me.OrangeButton14)
        Me.TabPage15.Controls.Add(Me.LabelTopPanel13)
        Me.TabPage15.Controls.Add(Me.PanelNc101)
        Me.TabPage15.AutoScroll = True
        Me.TabPage15.BackColor = System.Drawing.Color.White
        Me.TabPage15.UseVisualStyleBackColor = False
        Me.TabPage15.Name = "TabPage15"
        '
        'LabelTopPanel12
        '
        Me.LabelTopPanel12.Controls.Add(Me.PanelNc97)
        Me.LabelTopPanel12.Location = New System.Drawing.Point(8, 8)
        Me.LabelTopPanel12.Size = New System.Drawing.Size(376, 92)
        Me.LabelTopPanel12.TabIndex = 0
        Me.LabelTopPanel12.Name = "LabelTopPanel12"
        '
        'PanelNc97
        '
        Me.PanelNc97.Controls.Add(Me.ButtonNc72)
        Me.PanelNc97.Controls.Add(Me.HeadingUnderline47)
        Me.PanelNc97.Controls.Add(Me.ButtonNc73)
        Me.PanelNc97.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc97.TabIndex = 0
        Me.PanelNc97.Name = "PanelNc97"
        '
        'ButtonNc72
        '
        Me.ButtonNc72.Location = New System.Drawing.Point(8, 6)
        Me.ButtonNc72.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc72.TabIndex = 0
        Me.ButtonNc72.Name = "ButtonNc72"
        '
        'HeadingUnderline47
        '
        Me.HeadingUnderline47.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline47.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline47.TabIndex = 1
        Me.HeadingUnderline47.Name = "HeadingUnderline47"
        '
        'ButtonNc73
        '
        Me.ButtonNc73.Location = New System.Drawing.Point(8, 52)
        Me.ButtonNc73.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc73.TabIndex = 2
        Me.ButtonNc73.Name = "ButtonNc73"
        '
        'PanelNc98
        '
        Me.PanelNc98.Controls.Add(Me.HeadingUnderline48)
        Me.PanelNc98.Controls.Add(Me.SpinBoxNc43)
        Me.PanelNc98.Controls.Add(Me.SpinBoxNc44)
        Me.PanelNc98.Controls.Add(Me.SpinBoxNc45)
        Me.PanelNc98.Controls.Add(Me.LabelNc113)
        Me.PanelNc98.Controls.Add(Me.LabelNc114)
        Me.PanelNc98.Controls.Add(Me.LabelNc115)
        Me.PanelNc98.Controls.Add(Me.LabelNc116)
        Me.PanelNc98.Controls.Add(Me.LabelNc117)
        Me.PanelNc98.Controls.Add(Me.LabelNc118)
        Me.PanelNc98.Location = New System.Drawing.Point(8, 106)
        Me.PanelNc98.Size = New System.Drawing.Size(376, 162)
        Me.PanelNc98.TabIndex = 1
        Me.PanelNc98.Name = "PanelNc98"
        '
        'HeadingUnderline48
        '
        Me.HeadingUnderline48.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline48.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline48.TabIndex = 0
        Me.HeadingUnderline48.Name = "HeadingUnderline48"
        '
        'SpinBoxNc43
        '
        Me.SpinBoxNc43.Location = New System.Drawing.Point(8, 20)
        Me.SpinBoxNc43.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc43.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc43.TabIndex = 1
        Me.SpinBoxNc43.Name = "SpinBoxNc43"
        '
        'SpinBoxNc44
        '
        Me.SpinBoxNc44.Location = New System.Drawing.Point(196, 20)
        Me.SpinBoxNc44.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc44.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc44.TabIndex = 2
        Me.SpinBoxNc44.Name = "SpinBoxNc44"
        '
        'SpinBoxNc45
        '
        Me.SpinBoxNc45.Location = New System.Drawing.Point(8, 48)
        Me.SpinBoxNc45.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc45.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc45.TabIndex = 3
        Me.SpinBoxNc45.Name = "SpinBoxNc45"
        '
        'LabelNc113
        '
        Me.LabelNc113.Location = New System.Drawing.Point(196, 48)
        Me.LabelNc113.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc113.TabIndex = 4
        Me.LabelNc113.Name = "LabelNc113"
        '
        'LabelNc114
        '
        Me.LabelNc114.Location = New System.Drawing.Point(8, 76)
        Me.LabelNc114.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc114.TabIndex = 5
        Me.LabelNc114.Name = "LabelNc114"
        '
        'LabelNc115
        '
        Me.LabelNc115.Location = New System.Drawing.Point(196, 76)
        Me.LabelNc115.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc115.TabIndex = 6
        Me.LabelNc115.Name = "LabelNc115"
        '
        'LabelNc116
        '
        Me.LabelNc116.Location = New System.Drawing.Point(8, 102)
        Me.LabelNc116.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc116.TabIndex = 7
        Me.LabelNc116.Name = "LabelNc116"
        '
        'LabelNc117
        '
        Me.LabelNc117.Location = New System.Drawing.Point(196, 102)
        Me.LabelNc117.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc117.TabIndex = 8
        Me.LabelNc117.Name = "LabelNc117"
        '
        'LabelNc118
        '
        Me.LabelNc118.Location = New System.Drawing.Point(8, 128)
        Me.LabelNc118.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc118.TabIndex = 9
        Me.LabelNc118.Name = "LabelNc118"
        '
        'PanelNc99
        '
        Me.PanelNc99.Controls.Add(Me.HeadingUnderline49)
        Me.PanelNc99.Controls.Add(Me.RadioButtonNc22)
        Me.PanelNc99.Controls.Add(Me.RadioButtonNc23)
        Me.PanelNc99.Controls.Add(Me.LabelNc119)
        Me.PanelNc99.Controls.Add(Me.LabelNc120)
        Me.PanelNc99.Controls.Add(Me.ButtonNc74)
        Me.PanelNc99.Controls.Add(Me.ButtonNc75)
        Me.PanelNc99.Controls.Add(Me.ComboBoxNc54)
        Me.PanelNc99.Controls.Add(Me.LabelNc121)
        Me.PanelNc99.Controls.Add(Me.LabelNc1222)
        Me.PanelNc99.Location = New System.Drawing.Point(8, 274)
        Me.PanelNc99.Size = New System.Drawing.Size(376, 168)
        Me.PanelNc99.TabIndex = 2
        Me.PanelNc99.Name = "PanelNc99"
        '
        'HeadingUnderline49
        '
        Me.HeadingUnderline49.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline49.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline49.TabIndex = 0
        Me.HeadingUnderline49.Name = "HeadingUnderline49"
        '
        'RadioButtonNc22
        '
        Me.RadioButtonNc22.Location = New System.Drawing.Point(8, 20)
        Me.RadioButtonNc22.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc22.TabIndex = 1
        Me.RadioButtonNc22.Name = "RadioButtonNc22"
        '
        'RadioButtonNc23
        '
        Me.RadioButtonNc23.Location = New System.Drawing.Point(196, 20)
        Me.RadioButtonNc23.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc23.TabIndex = 2
        Me.RadioButtonNc23.Name = "RadioButtonNc23"
        '
        'LabelNc119
        '
        Me.LabelNc119.Location = New System.Drawing.Point(8, 48)
        Me.LabelNc119.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc119.TabIndex = 3
        Me.LabelNc119.Name = "LabelNc119"
        '
        'LabelNc120
        '
        Me.LabelNc120.Location = New System.Drawing.Point(196, 48)
        Me.LabelNc120.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc120.TabIndex = 4
        Me.LabelNc120.Name = "LabelNc120"
        '
        'ButtonNc74
        '
        Me.ButtonNc74.Location = New System.Drawing.Point(8, 74)
        Me.ButtonNc74.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc74.TabIndex = 5
        Me.ButtonNc74.Name = "ButtonNc74"
        '
        'ButtonNc75
        '
        Me.ButtonNc75.Location = New System.Drawing.Point(196, 74)
        Me.ButtonNc75.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc75.TabIndex = 6
        Me.ButtonNc75.Name = "ButtonNc75"
        '
        'ComboBoxNc54
        '
        Me.ComboBoxNc54.Location = New System.Drawing.Point(8, 106)
        Me.ComboBoxNc54.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc54.TabIndex = 7
        Me.ComboBoxNc54.Name = "ComboBoxNc54"
        '
        'LabelNc121
        '
        Me.LabelNc121.Location = New System.Drawing.Point(196, 106)
        Me.LabelNc121.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc121.TabIndex = 8
        Me.LabelNc121.Name = "LabelNc121"
        '
        'LabelNc1222
        '
        Me.LabelNc1222.Location = New System.Drawing.Point(8, 134)
        Me.LabelNc1222.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1222.TabIndex = 9
        Me.LabelNc1222.Name = "LabelNc1222"
        '
        'ComboBoxNc55
        '
        Me.ComboBoxNc55.Location = New System.Drawing.Point(8, 448)
        Me.ComboBoxNc55.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc55.TabIndex = 3
        Me.ComboBoxNc55.Name = "ComboBoxNc55"
        '
        'LabelNc123
        '
        Me.LabelNc123.Location = New System.Drawing.Point(196, 448)
        Me.LabelNc123.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc123.TabIndex = 4
        Me.LabelNc123.Name = "LabelNc123"
        '
        'ComboBoxNc56
        '
        Me.ComboBoxNc56.Location = New System.Drawing.Point(8, 476)
        Me.ComboBoxNc56.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc56.TabIndex = 5
        Me.ComboBoxNc56.Name = "ComboBoxNc56"
        '
        'LabelNc124
        '
        Me.LabelNc124.Location = New System.Drawing.Point(196, 476)
        Me.LabelNc124.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc124.TabIndex = 6
        Me.LabelNc124.Name = "LabelNc124"
        '
        'ComboBoxNc57
        '
        Me.ComboBoxNc57.Location = New System.Drawing.Point(8, 504)
        Me.ComboBoxNc57.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc57.TabIndex = 7
        Me.ComboBoxNc57.Name = "ComboBoxNc57"
        '
        'LabelNc125
        '
        Me.LabelNc125.Location = New System.Drawing.Point(196, 504)
        Me.LabelNc125.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc125.TabIndex = 8
        Me.LabelNc125.Name = "LabelNc125"
        '
        'ComboBoxNc58
        '
        Me.ComboBoxNc58.Location = New System.Drawing.Point(8, 532)
        Me.ComboBoxNc58.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc58.TabIndex = 9
        Me.ComboBoxNc58.Name = "ComboBoxNc58"
        '
        'OrangeButton14
        '
        Me.OrangeButton14.Location = New System.Drawing.Point(196, 532)
        Me.OrangeButton14.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButton14.TabIndex = 10
        Me.OrangeButton14.Name = "OrangeButton14"
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.SplitButton342)
        Me.TabPage16.Controls.Add(Me.CheckBoxNc77)
        Me.TabPage16.Controls.Add(Me.ComboBoxNc60)
        Me.TabPage16.Controls.Add(Me.SpinBoxNc46)
        Me.TabPage16.Controls.Add(Me.CheckBoxNc78)
        Me.TabPage16.Controls.Add(Me.PanelNc102)
        Me.TabPage16.Controls.Add(Me.PanelNc103)
        Me.TabPage16.Controls.Add(Me.PanelNc104)
        Me.TabPage16.Controls.Add(Me.PanelNc105)
        Me.TabPage16.Controls.Add(Me.PanelNc106)
        Me.TabPage16.Controls.Add(Me.SplitButton40)
        Me.TabPage16.Controls.Add(Me.SplitButton413)
        Me.TabPage16.Controls.Add(Me.LabelNc136)
        Me.TabPage16.AutoScroll = True
        Me.TabPage16.BackColor = System.Drawing.Color.White
        Me.TabPage16.UseVisualStyleBackColor = False
        Me.TabPage16.Name = "TabPage16"
        '
        'LabelTopPanel13
        '
        Me.LabelTopPanel13.Controls.Add(Me.PanelNc100)
        Me.LabelTopPanel13.Location = New System.Drawing.Point(8, 564)
        Me.LabelTopPanel13.Size = New System.Drawing.Size(376, 74)
        Me.LabelTopPanel13.TabIndex = 11
        Me.LabelTopPanel13.Name = "LabelTopPanel13"
        '
        'PanelNc100
        '
        Me.PanelNc100.Controls.Add(Me.SplitButton332)
        Me.PanelNc100.Controls.Add(Me.CheckBoxNc75)
        Me.PanelNc100.Controls.Add(Me.ComboBoxNc59)
        Me.PanelNc100.Controls.Add(Me.CheckBoxNc76)
        Me.PanelNc100.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNc100.TabIndex = 0
        Me.PanelNc100.Name = "PanelNc100"
        '
        'SplitButton332
        '
        Me.SplitButton332.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton332.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton332.TabIndex = 0
        Me.SplitButton332.Name = "SplitButton332"
        '
        'CheckBoxNc75
        '
        Me.CheckBoxNc75.Location = New System.Drawing.Point(196, 6)
        Me.CheckBoxNc75.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc75.TabIndex = 1
        Me.CheckBoxNc75.Name = "CheckBoxNc75"
        '
        'ComboBoxNc59
        '
        Me.ComboBoxNc59.Location = New System.Drawing.Point(8, 38)
        Me.ComboBoxNc59.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc59.TabIndex = 2
        Me.ComboBoxNc59.Name = "ComboBoxNc59"
        '
        'CheckBoxNc76
        '
        Me.CheckBoxNc76.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc76.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc76.TabIndex = 3
        Me.CheckBoxNc76.Name = "CheckBoxNc76"
        '
        'PanelNc101
        '
        Me.PanelNc101.Location = New System.Drawing.Point(8, 644)
        Me.PanelNc101.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc101.TabIndex = 12
        Me.PanelNc101.Name = "PanelNc101"
        '
        'SplitButton342
        '
        Me.SplitButton342.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton342.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton342.TabIndex = 0
        Me.SplitButton342.Name = "SplitButton342"
        '
        'CheckBoxNc77
        '
        Me.CheckBoxNc77.Location = New System.Drawing.Point(196, 8)
        Me.CheckBoxNc77.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc77.TabIndex = 1
        Me.CheckBoxNc77.Name = "CheckBoxNc77"
        '
        'ComboBoxNc60
        '
        Me.ComboBoxNc60.Location = New System.Drawing.Point(8, 40)
        Me.ComboBoxNc60.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc60.TabIndex = 2
        Me.ComboBoxNc60.Name = "ComboBoxNc60"
        '
        'SpinBoxNc46
        '
        Me.SpinBoxNc46.Location = New System.Drawing.Point(196, 40)
        Me.SpinBoxNc46.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc46.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc46.TabIndex = 3
        Me.SpinBoxNc46.Name = "SpinBoxNc46"
        '
        'CheckBoxNc78
        '
        Me.CheckBoxNc78.Location = New System.Drawing.Point(8, 68)
        Me.CheckBoxNc78.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc78.TabIndex = 4
        Me.CheckBoxNc78.Name = "CheckBoxNc78"
        '
        'PanelNc102
        '
        Me.PanelNc102.Controls.Add(Me.CheckBoxNc79)
        Me.PanelNc102.Controls.Add(Me.SplitButton352)
        Me.PanelNc102.Controls.Add(Me.SpinBoxNc47)
        Me.PanelNc102.Controls.Add(Me.LabelNc126)
        Me.PanelNc102.Controls.Add(Me.CheckBoxNc80)
        Me.PanelNc102.Controls.Add(Me.LabelNc127)
        Me.PanelNc102.Controls.Add(Me.RadioButtonNc24)
        Me.PanelNc102.Controls.Add(Me.HeadingUnderline50)
        Me.PanelNc102.Controls.Add(Me.RadioButtonNc25)
        Me.PanelNc102.Controls.Add(Me.RadioButtonNc26)
        Me.PanelNc102.Location = New System.Drawing.Point(8, 96)
        Me.PanelNc102.Size = New System.Drawing.Size(376, 172)
        Me.PanelNc102.TabIndex = 5
        Me.PanelNc102.Name = "PanelNc102"
        '
        'CheckBoxNc79
        '
        Me.CheckBoxNc79.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxNc79.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc79.TabIndex = 0
        Me.CheckBoxNc79.Name = "CheckBoxNc79"
        '
        'SplitButton352
        '
        Me.SplitButton352.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton352.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton352.TabIndex = 1
        Me.SplitButton352.Name = "SplitButton352"
        '
        'SpinBoxNc47
        '
        Me.SpinBoxNc47.Location = New System.Drawing.Point(8, 38)
        Me.SpinBoxNc47.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc47.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc47.TabIndex = 2
        Me.SpinBoxNc47.Name = "SpinBoxNc47"
        '
        'LabelNc126
        '
        Me.LabelNc126.Location = New System.Drawing.Point(196, 38)
        Me.LabelNc126.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc126.TabIndex = 3
        Me.LabelNc126.Name = "LabelNc126"
        '
        'CheckBoxNc80
        '
        Me.CheckBoxNc80.Location = New System.Drawing.Point(8, 66)
        Me.CheckBoxNc80.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc80.TabIndex = 4
        Me.CheckBoxNc80.Name = "CheckBoxNc80"
        '
        'LabelNc127
        '
        Me.LabelNc127.Location = New System.Drawing.Point(196, 66)
        Me.LabelNc127.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc127.TabIndex = 5
        Me.LabelNc127.Name = "LabelNc127"
        '
        'RadioButtonNc24
        '
        Me.RadioButtonNc24.Location = New System.Drawing.Point(8, 94)
        Me.RadioButtonNc24.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc24.TabIndex = 6
        Me.RadioButtonNc24.Name = "RadioButtonNc24"
        '
        'HeadingUnderline50
        '
        Me.HeadingUnderline50.Location = New System.Drawing.Point(8, 122)
        Me.HeadingUnderline50.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline50.TabIndex = 7
        Me.HeadingUnderline50.Name = "HeadingUnderline50"
        '
        'RadioButtonNc25
        '
        Me.RadioButtonNc25.Location = New System.Drawing.Point(8, 136)
        Me.RadioButtonNc25.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc25.TabIndex = 8
        Me.RadioButtonNc25.Name = "RadioButtonNc25"
        '
        'RadioButtonNc26
        '
        Me.RadioButtonNc26.Location = New System.Drawing.Point(196, 136)
        Me.RadioButtonNc26.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc26.TabIndex = 9
        Me.RadioButtonNc26.Name = "RadioButtonNc26"
        '
        'PanelNc103
        '
        Me.PanelNc103.Controls.Add(Me.HeadingUnderline51)
        Me.PanelNc103.Controls.Add(Me.CheckBoxNc81)
        Me.PanelNc103.Location = New System.Drawing.Point(8, 274)
        Me.PanelNc103.Size = New System.Drawing.Size(376, 56)
        Me.PanelNc103.TabIndex = 6
        Me.PanelNc103.Name = "PanelNc103"
        '
        'HeadingUnderline51
        '
        Me.HeadingUnderline51.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline51.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline51.TabIndex = 0
        Me.HeadingUnderline51.Name = "HeadingUnderline51"
        '
        'CheckBoxNc81
        '
        Me.CheckBoxNc81.Location = New System.Drawing.Point(8, 20)
        Me.CheckBoxNc81.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc81.TabIndex = 1
        Me.CheckBoxNc81.Name = "CheckBoxNc81"
        '
        'PanelNc104
        '
        Me.PanelNc104.Controls.Add(Me.ComboBoxNc61)
        Me.PanelNc104.Location = New System.Drawing.Point(8, 336)
        Me.PanelNc104.Size = New System.Drawing.Size(376, 42)
        Me.PanelNc104.TabIndex = 7
        Me.PanelNc104.Name = "PanelNc104"
        '
        'ComboBoxNc61
        '
        Me.ComboBoxNc61.Location = New System.Drawing.Point(8, 6)
        Me.ComboBoxNc61.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc61.TabIndex = 0
        Me.ComboBoxNc61.Name = "ComboBoxNc61"
        '
        'PanelNc105
        '
        Me.PanelNc105.Controls.Add(Me.SplitButton362)
        Me.PanelNc105.Controls.Add(Me.SpinBoxNc48)
        Me.PanelNc105.Controls.Add(Me.LabelNc128)
        Me.PanelNc105.Controls.Add(Me.CheckBoxNc82)
        Me.PanelNc105.Controls.Add(Me.ComboBoxNc62)
        Me.PanelNc105.Controls.Add(Me.ButtonNc76)
        Me.PanelNc105.Location = New System.Drawing.Point(8, 384)
        Me.PanelNc105.Size = New System.Drawing.Size(376, 106)
        Me.PanelNc105.TabIndex = 8
        Me.PanelNc105.Name = "PanelNc105"
        '
        'SplitButton362
        '
        Me.SplitButton362.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton362.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton362.TabIndex = 0
        Me.SplitButton362.Name = "SplitButton362"
        '
        'SpinBoxNc48
        '
        Me.SpinBoxNc48.Location = New System.Drawing.Point(196, 6)
        Me.SpinBoxNc48.Size = New System.Drawing.Size(80, 22)
        Me.SpinBoxNc48.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBoxNc48.TabIndex = 1
        Me.SpinBoxNc48.Name = "SpinBoxNc48"
        '
        'LabelNc128
        '
        Me.LabelNc128.Location = New System.Drawing.Point(8, 38)
        Me.LabelNc128.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc128.TabIndex = 2
        Me.LabelNc128.Name = "LabelNc128"
        '
        'CheckBoxNc82
        '
        Me.CheckBoxNc82.Location = New System.Drawing.Point(196, 38)
        Me.CheckBoxNc82.Size = New System.Drawing.Size(180, 22)
        Me.CheckBoxNc82.TabIndex = 3
        Me.CheckBoxNc82.Name = "CheckBoxNc82"
        '
        'ComboBoxNc62
        '
        Me.ComboBoxNc62.Location = New System.Drawing.Point(8, 66)
        Me.ComboBoxNc62.Size = New System.Drawing.Size(180, 22)
        Me.ComboBoxNc62.TabIndex = 4
        Me.ComboBoxNc62.Name = "ComboBoxNc62"
        '
        'ButtonNc76
        '
        Me.ButtonNc76.Location = New System.Drawing.Point(196, 66)
        Me.ButtonNc76.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNc76.TabIndex = 5
        Me.ButtonNc76.Name = "ButtonNc76"
        '
        'TabControlNc2
        '
        Me.TabControlNc2.Controls.Add(Me.TabPage17)
        Me.TabControlNc2.Controls.Add(Me.TabPage18)
        Me.TabControlNc2.Controls.Add(Me.TabPage19)
        Me.TabControlNc2.Controls.Add(Me.TabPage20)
        Me.TabControlNc2.Controls.Add(Me.TabPage21)
        Me.TabControlNc2.Location = New System.Drawing.Point(8, 668)
        Me.TabControlNc2.Size = New System.Drawing.Size(364, 220)
        Me.TabControlNc2.TabIndex = 30
        Me.TabControlNc2.Name = "TabControlNc2"
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.LabelNc137)
        Me.TabPage17.Controls.Add(Me.SplitButton422)
        Me.TabPage17.Controls.Add(Me.LabelNc138)
        Me.TabPage17.Controls.Add(Me.SplitButton433)
        Me.TabPage17.Controls.Add(Me.SplitButton442)
        Me.TabPage17.Controls.Add(Me.SplitButton45)
        Me.TabPage17.Controls.Add(Me.SplitButton462)
        Me.TabPage17.Controls.Add(Me.SplitButton47)
        Me.TabPage17.Controls.Add(Me.LabelNc139)
        Me.TabPage17.Controls.Add(Me.SplitButton48)
        Me.TabPage17.Controls.Add(Me.LabelNc140)
        Me.TabPage17.Controls.Add(Me.SplitButton492)
        Me.TabPage17.Controls.Add(Me.LabelNc141)
        Me.TabPage17.Controls.Add(Me.SplitButton502)
        Me.TabPage17.Controls.Add(Me.LabelNc1422)
        Me.TabPage17.Controls.Add(Me.SplitButton513)
        Me.TabPage17.Controls.Add(Me.SplitButton52)
        Me.TabPage17.Controls.Add(Me.LabelNc143)
        Me.TabPage17.Controls.Add(Me.LabelNc144)
        Me.TabPage17.Controls.Add(Me.LabelNc145)
        Me.TabPage17.Controls.Add(Me.SplitButton53)
        Me.TabPage17.Controls.Add(Me.SplitButton542)
        Me.TabPage17.Controls.Add(Me.LabelNc146)
        Me.TabPage17.Controls.Add(Me.SplitButton55)
        Me.TabPage17.Controls.Add(Me.SplitButton562)
        Me.TabPage17.Controls.Add(Me.LabelNc147)
        Me.TabPage17.Controls.Add(Me.LabelNc148)
        Me.TabPage17.Controls.Add(Me.LabelNc149)
        Me.TabPage17.Controls.Add(Me.PanelNc107)
        Me.TabPage17.Controls.Add(Me.LabelNc159)
        Me.TabPage17.Controls.Add(Me.LabelNc160)
        Me.TabPage17.Controls.Add(Me.LabelNc161)
        Me.TabPage17.AutoScroll = True
        Me.TabPage17.BackColor = System.Drawing.Color.White
        Me.TabPage17.UseVisualStyleBackColor = False
        Me.TabPage17.Name = "TabPage17"
        '
        'PanelNc106
        '
        Me.PanelNc106.Controls.Add(Me.LabelNc129)
        Me.PanelNc106.Controls.Add(Me.SplitButton372)
        Me.PanelNc106.Controls.Add(Me.LabelNc130)
        Me.PanelNc106.Controls.Add(Me.SplitButton382)
        Me.PanelNc106.Controls.Add(Me.LabelNc131)
        Me.PanelNc106.Controls.Add(Me.LabelNc1322)
        Me.PanelNc106.Controls.Add(Me.SplitButton392)
        Me.PanelNc106.Controls.Add(Me.LabelNc133)
        Me.PanelNc106.Controls.Add(Me.LabelNc134)
        Me.PanelNc106.Controls.Add(Me.LabelNc135)
        Me.PanelNc106.Location = New System.Drawing.Point(8, 496)
        Me.PanelNc106.Size = New System.Drawing.Size(376, 162)
        Me.PanelNc106.TabIndex = 9
        Me.PanelNc106.Name = "PanelNc106"
        '
        'LabelNc129
        '
        Me.LabelNc129.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc129.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc129.TabIndex = 0
        Me.LabelNc129.Name = "LabelNc129"
        '
        'SplitButton372
        '
        Me.SplitButton372.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton372.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton372.TabIndex = 1
        Me.SplitButton372.Name = "SplitButton372"
        '
        'LabelNc130
        '
        Me.LabelNc130.Location = New System.Drawing.Point(8, 38)
        Me.LabelNc130.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc130.TabIndex = 2
        Me.LabelNc130.Name = "LabelNc130"
        '
        'SplitButton382
        '
        Me.SplitButton382.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton382.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton382.TabIndex = 3
        Me.SplitButton382.Name = "SplitButton382"
        '
        'LabelNc131
        '
        Me.LabelNc131.Location = New System.Drawing.Point(8, 70)
        Me.LabelNc131.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc131.TabIndex = 4
        Me.LabelNc131.Name = "LabelNc131"
        '
        'LabelNc1322
        '
        Me.LabelNc1322.Location = New System.Drawing.Point(196, 70)
        Me.LabelNc1322.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1322.TabIndex = 5
        Me.LabelNc1322.Name = "LabelNc1322"
        '
        'SplitButton392
        '
        Me.SplitButton392.Location = New System.Drawing.Point(8, 96)
        Me.SplitButton392.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton392.TabIndex = 6
        Me.SplitButton392.Name = "SplitButton392"
        '
        'LabelNc133
        '
        Me.LabelNc133.Location = New System.Drawing.Point(196, 96)
        Me.LabelNc133.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc133.TabIndex = 7
        Me.LabelNc133.Name = "LabelNc133"
        '
        'LabelNc134
        '
        Me.LabelNc134.Location = New System.Drawing.Point(8, 128)
        Me.LabelNc134.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc134.TabIndex = 8
        Me.LabelNc134.Name = "LabelNc134"
        '
        'LabelNc135
        '
        Me.LabelNc135.Location = New System.Drawing.Point(196, 128)
        Me.LabelNc135.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc135.TabIndex = 9
        Me.LabelNc135.Name = "LabelNc135"
        '
        'SplitButton40
        '
        Me.SplitButton40.Location = New System.Drawing.Point(8, 664)
        Me.SplitButton40.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton40.TabIndex = 10
        Me.SplitButton40.Name = "SplitButton40"
        '
        'SplitButton413
        '
        Me.SplitButton413.Location = New System.Drawing.Point(196, 664)
        Me.SplitButton413.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton413.TabIndex = 11
        Me.SplitButton413.Name = "SplitButton413"
        '
        'LabelNc136
        '
        Me.LabelNc136.Location = New System.Drawing.Point(8, 696)
        Me.LabelNc136.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc136.TabIndex = 12
        Me.LabelNc136.Name = "LabelNc136"
        '
        'LabelNc137
        '
        Me.LabelNc137.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc137.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc137.TabIndex = 0
        Me.LabelNc137.Name = "LabelNc137"
        '
        'SplitButton422
        '
        Me.SplitButton422.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton422.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton422.TabIndex = 1
        Me.SplitButton422.Name = "SplitButton422"
        '
        'LabelNc138
        '
        Me.LabelNc138.Location = New System.Drawing.Point(8, 40)
        Me.LabelNc138.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc138.TabIndex = 2
        Me.LabelNc138.Name = "LabelNc138"
        '
        'SplitButton433
        '
        Me.SplitButton433.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton433.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton433.TabIndex = 3
        Me.SplitButton433.Name = "SplitButton433"
        '
        'SplitButton442
        '
        Me.SplitButton442.Location = New System.Drawing.Point(8, 72)
        Me.SplitButton442.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton442.TabIndex = 4
        Me.SplitButton442.Name = "SplitButton442"
        '
        'SplitButton45
        '
        Me.SplitButton45.Location = New System.Drawing.Point(196, 72)
        Me.SplitButton45.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton45.TabIndex = 5
        Me.SplitButton45.Name = "SplitButton45"
        '
        'SplitButton462
        '
        Me.SplitButton462.Location = New System.Drawing.Point(8, 104)
        Me.SplitButton462.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton462.TabIndex = 6
        Me.SplitButton462.Name = "SplitButton462"
        '
        'SplitButton47
        '
        Me.SplitButton47.Location = New System.Drawing.Point(196, 104)
        Me.SplitButton47.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton47.TabIndex = 7
        Me.SplitButton47.Name = "SplitButton47"
        '
        'LabelNc139
        '
        Me.LabelNc139.Location = New System.Drawing.Point(8, 136)
        Me.LabelNc139.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc139.TabIndex = 8
        Me.LabelNc139.Name = "LabelNc139"
        '
        'SplitButton48
        '
        Me.SplitButton48.Location = New System.Drawing.Point(196, 136)
        Me.SplitButton48.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton48.TabIndex = 9
        Me.SplitButton48.Name = "SplitButton48"
        '
        'LabelNc140
        '
        Me.LabelNc140.Location = New System.Drawing.Point(8, 168)
        Me.LabelNc140.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc140.TabIndex = 10
        Me.LabelNc140.Name = "LabelNc140"
        '
        'SplitButton492
        '
        Me.SplitButton492.Location = New System.Drawing.Point(196, 168)
        Me.SplitButton492.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton492.TabIndex = 11
        Me.SplitButton492.Name = "SplitButton492"
        '
        'LabelNc141
        '
        Me.LabelNc141.Location = New System.Drawing.Point(8, 200)
        Me.LabelNc141.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc141.TabIndex = 12
        Me.LabelNc141.Name = "LabelNc141"
        '
        'SplitButton502
        '
        Me.SplitButton502.Location = New System.Drawing.Point(196, 200)
        Me.SplitButton502.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton502.TabIndex = 13
        Me.SplitButton502.Name = "SplitButton502"
        '
        'LabelNc1422
        '
        Me.LabelNc1422.Location = New System.Drawing.Point(8, 232)
        Me.LabelNc1422.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1422.TabIndex = 14
        Me.LabelNc1422.Name = "LabelNc1422"
        '
        'SplitButton513
        '
        Me.SplitButton513.Location = New System.Drawing.Point(196, 232)
        Me.SplitButton513.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton513.TabIndex = 15
        Me.SplitButton513.Name = "SplitButton513"
        '
        'SplitButton52
        '
        Me.SplitButton52.Location = New System.Drawing.Point(8, 264)
        Me.SplitButton52.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton52.TabIndex = 16
        Me.SplitButton52.Name = "SplitButton52"
        '
        'LabelNc143
        '
        Me.LabelNc143.Location = New System.Drawing.Point(196, 264)
        Me.LabelNc143.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc143.TabIndex = 17
        Me.LabelNc143.Name = "LabelNc143"
        '
        'LabelNc144
        '
        Me.LabelNc144.Location = New System.Drawing.Point(8, 296)
        Me.LabelNc144.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc144.TabIndex = 18
        Me.LabelNc144.Name = "LabelNc144"
        '
        'LabelNc145
        '
        Me.LabelNc145.Location = New System.Drawing.Point(196, 296)
        Me.LabelNc145.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc145.TabIndex = 19
        Me.LabelNc145.Name = "LabelNc145"
        '
        'SplitButton53
        '
        Me.SplitButton53.Location = New System.Drawing.Point(8, 322)
        Me.SplitButton53.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton53.TabIndex = 20
        Me.SplitButton53.Name = "SplitButton53"
        '
        'SplitButton542
        '
        Me.SplitButton542.Location = New System.Drawing.Point(196, 322)
        Me.SplitButton542.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton542.TabIndex = 21
        Me.SplitButton542.Name = "SplitButton542"
        '
        'LabelNc146
        '
        Me.LabelNc146.Location = New System.Drawing.Point(8, 354)
        Me.LabelNc146.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc146.TabIndex = 22
        Me.LabelNc146.Name = "LabelNc146"
        '
        'SplitButton55
        '
        Me.SplitButton55.Location = New System.Drawing.Point(196, 354)
        Me.SplitButton55.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton55.TabIndex = 23
        Me.SplitButton55.Name = "SplitButton55"
        '
        'SplitButton562
        '
        Me.SplitButton562.Location = New System.Drawing.Point(8, 386)
        Me.SplitButton562.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton562.TabIndex = 24
        Me.SplitButton562.Name = "SplitButton562"
        '
        'LabelNc147
        '
        Me.LabelNc147.Location = New System.Drawing.Point(196, 386)
        Me.LabelNc147.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc147.TabIndex = 25
        Me.LabelNc147.Name = "LabelNc147"
        '
        'LabelNc148
        '
        Me.LabelNc148.Location = New System.Drawing.Point(8, 418)
        Me.LabelNc148.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc148.TabIndex = 26
        Me.LabelNc148.Name = "LabelNc148"
        '
        'LabelNc149
        '
        Me.LabelNc149.Location = New System.Drawing.Point(196, 418)
        Me.LabelNc149.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc149.TabIndex = 27
        Me.LabelNc149.Name = "LabelNc149"
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.SplitButton582)
        Me.TabPage18.Controls.Add(Me.SplitButton592)
        Me.TabPage18.Controls.Add(Me.LabelNc1622)
        Me.TabPage18.Controls.Add(Me.SplitButton602)
        Me.TabPage18.Controls.Add(Me.LabelNc163)
        Me.TabPage18.Controls.Add(Me.SplitButton612)
        Me.TabPage18.Controls.Add(Me.LabelNc164)
        Me.TabPage18.Controls.Add(Me.SplitButton622)
        Me.TabPage18.Controls.Add(Me.SplitButton632)
        Me.TabPage18.Controls.Add(Me.LabelNc165)
        Me.TabPage18.Controls.Add(Me.SplitButton642)
        Me.TabPage18.Controls.Add(Me.SplitButton65)
        Me.TabPage18.Controls.Add(Me.SplitButton662)
        Me.TabPage18.Controls.Add(Me.LabelNc166)
        Me.TabPage18.Controls.Add(Me.SplitButton67)
        Me.TabPage18.Controls.Add(Me.SplitButton682)
        Me.TabPage18.Controls.Add(Me.SplitButton693)
        Me.TabPage18.Controls.Add(Me.LabelNc167)
        Me.TabPage18.Controls.Add(Me.SplitButton70)
        Me.TabPage18.Controls.Add(Me.LabelNc168)
        Me.TabPage18.Controls.Add(Me.LabelNc169)
        Me.TabPage18.Controls.Add(Me.SplitButton712)
        Me.TabPage18.Controls.Add(Me.SplitButton72)
        Me.TabPage18.Controls.Add(Me.SplitButton732)
        Me.TabPage18.Controls.Add(Me.SplitButton742)
        Me.TabPage18.Controls.Add(Me.SplitButton75)
        Me.TabPage18.Controls.Add(Me.SplitButton762)
        Me.TabPage18.Controls.Add(Me.LabelNc170)
        Me.TabPage18.Controls.Add(Me.PanelNc108)
        Me.TabPage18.Controls.Add(Me.LabelNc179)
        Me.TabPage18.Controls.Add(Me.SplitButton79)
        Me.TabPage18.Controls.Add(Me.SplitButton80)
        Me.TabPage18.AutoScroll = True
        Me.TabPage18.BackColor = System.Drawing.Color.White
        Me.TabPage18.UseVisualStyleBackColor = False
        Me.TabPage18.Name = "TabPage18"
        '
        'PanelNc107
        '
        Me.PanelNc107.Controls.Add(Me.LabelNc150)
        Me.PanelNc107.Controls.Add(Me.LabelNc151)
        Me.PanelNc107.Controls.Add(Me.LabelNc1522)
        Me.PanelNc107.Controls.Add(Me.LabelNc153)
        Me.PanelNc107.Controls.Add(Me.LabelNc154)
        Me.PanelNc107.Controls.Add(Me.LabelNc155)
        Me.PanelNc107.Controls.Add(Me.LabelNc156)
        Me.PanelNc107.Controls.Add(Me.LabelNc157)
        Me.PanelNc107.Controls.Add(Me.LabelNc158)
        Me.PanelNc107.Controls.Add(Me.SplitButton572)
        Me.PanelNc107.Location = New System.Drawing.Point(8, 444)
        Me.PanelNc107.Size = New System.Drawing.Size(376, 150)
        Me.PanelNc107.TabIndex = 28
        Me.PanelNc107.Name = "PanelNc107"
        '
        'LabelNc150
        '
        Me.LabelNc150.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc150.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc150.TabIndex = 0
        Me.LabelNc150.Name = "LabelNc150"
        '
        'LabelNc151
        '
        Me.LabelNc151.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc151.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc151.TabIndex = 1
        Me.LabelNc151.Name = "LabelNc151"
        '
        'LabelNc1522
        '
        Me.LabelNc1522.Location = New System.Drawing.Point(8, 32)
        Me.LabelNc1522.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1522.TabIndex = 2
        Me.LabelNc1522.Name = "LabelNc1522"
        '
        'LabelNc153
        '
        Me.LabelNc153.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc153.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc153.TabIndex = 3
        Me.LabelNc153.Name = "LabelNc153"
        '
        'LabelNc154
        '
        Me.LabelNc154.Location = New System.Drawing.Point(8, 58)
        Me.LabelNc154.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc154.TabIndex = 4
        Me.LabelNc154.Name = "LabelNc154"
        '
        'LabelNc155
        '
        Me.LabelNc155.Location = New System.Drawing.Point(196, 58)
        Me.LabelNc155.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc155.TabIndex = 5
        Me.LabelNc155.Name = "LabelNc155"
        '
        'LabelNc156
        '
        Me.LabelNc156.Location = New System.Drawing.Point(8, 84)
        Me.LabelNc156.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc156.TabIndex = 6
        Me.LabelNc156.Name = "LabelNc156"
        '
        'LabelNc157
        '
        Me.LabelNc157.Location = New System.Drawing.Point(196, 84)
        Me.LabelNc157.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc157.TabIndex = 7
        Me.LabelNc157.Name = "LabelNc157"
        '
        'LabelNc158
        '
        Me.LabelNc158.Location = New System.Drawing.Point(8, 110)
        Me.LabelNc158.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc158.TabIndex = 8
        Me.LabelNc158.Name = "LabelNc158"
        '
        'SplitButton572
        '
        Me.SplitButton572.Location = New System.Drawing.Point(196, 110)
        Me.SplitButton572.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton572.TabIndex = 9
        Me.SplitButton572.Name = "SplitButton572"
        '
        'LabelNc159
        '
        Me.LabelNc159.Location = New System.Drawing.Point(8, 600)
        Me.LabelNc159.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc159.TabIndex = 29
        Me.LabelNc159.Name = "LabelNc159"
        '
        'LabelNc160
        '
        Me.LabelNc160.Location = New System.Drawing.Point(196, 600)
        Me.LabelNc160.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc160.TabIndex = 30
        Me.LabelNc160.Name = "LabelNc160"
        '
        'LabelNc161
        '
        Me.LabelNc161.Location = New System.Drawing.Point(8, 626)
        Me.LabelNc161.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc161.TabIndex = 31
        Me.LabelNc161.Name = "LabelNc161"
        '
        'SplitButton582
        '
        Me.SplitButton582.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton582.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton582.TabIndex = 0
        Me.SplitButton582.Name = "SplitButton582"
        '
        'SplitButton592
        '
        Me.SplitButton592.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton592.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton592.TabIndex = 1
        Me.SplitButton592.Name = "SplitButton592"
        '
        'LabelNc1622
        '
        Me.LabelNc1622.Location = New System.Drawing.Point(8, 40)
        Me.LabelNc1622.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1622.TabIndex = 2
        Me.LabelNc1622.Name = "LabelNc1622"
        '
        'SplitButton602
        '
        Me.SplitButton602.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton602.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton602.TabIndex = 3
        Me.SplitButton602.Name = "SplitButton602"
        '
        'LabelNc163
        '
        Me.LabelNc163.Location = New System.Drawing.Point(8, 72)
        Me.LabelNc163.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc163.TabIndex = 4
        Me.LabelNc163.Name = "LabelNc163"
        '
        'SplitButton612
        '
        Me.SplitButton612.Location = New System.Drawing.Point(196, 72)
        Me.SplitButton612.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton612.TabIndex = 5
        Me.SplitButton612.Name = "SplitButton612"
        '
        'LabelNc164
        '
        Me.LabelNc164.Location = New System.Drawing.Point(8, 104)
        Me.LabelNc164.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc164.TabIndex = 6
        Me.LabelNc164.Name = "LabelNc164"
        '
        'SplitButton622
        '
        Me.SplitButton622.Location = New System.Drawing.Point(196, 104)
        Me.SplitButton622.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton622.TabIndex = 7
        Me.SplitButton622.Name = "SplitButton622"
        '
        'SplitButton632
        '
        Me.SplitButton632.Location = New System.Drawing.Point(8, 136)
        Me.SplitButton632.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton632.TabIndex = 8
        Me.SplitButton632.Name = "SplitButton632"
        '
        'LabelNc165
        '
        Me.LabelNc165.Location = New System.Drawing.Point(196, 136)
        Me.LabelNc165.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc165.TabIndex = 9
        Me.LabelNc165.Name = "LabelNc165"
        '
        'SplitButton642
        '
        Me.SplitButton642.Location = New System.Drawing.Point(8, 168)
        Me.SplitButton642.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton642.TabIndex = 10
        Me.SplitButton642.Name = "SplitButton642"
        '
        'SplitButton65
        '
        Me.SplitButton65.Location = New System.Drawing.Point(196, 168)
        Me.SplitButton65.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton65.TabIndex = 11
        Me.SplitButton65.Name = "SplitButton65"
        '
        'SplitButton662
        '
        Me.SplitButton662.Location = New System.Drawing.Point(8, 200)
        Me.SplitButton662.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton662.TabIndex = 12
        Me.SplitButton662.Name = "SplitButton662"
        '
        'LabelNc166
        '
        Me.LabelNc166.Location = New System.Drawing.Point(196, 200)
        Me.LabelNc166.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc166.TabIndex = 13
        Me.LabelNc166.Name = "LabelNc166"
        '
        'SplitButton67
        '
        Me.SplitButton67.Location = New System.Drawing.Point(8, 232)
        Me.SplitButton67.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton67.TabIndex = 14
        Me.SplitButton67.Name = "SplitButton67"
        '
        'SplitButton682
        '
        Me.SplitButton682.Location = New System.Drawing.Point(196, 232)
        Me.SplitButton682.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton682.TabIndex = 15
        Me.SplitButton682.Name = "SplitButton682"
        '
        'SplitButton693
        '
        Me.SplitButton693.Location = New System.Drawing.Point(8, 264)
        Me.SplitButton693.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton693.TabIndex = 16
        Me.SplitButton693.Name = "SplitButton693"
        '
        'LabelNc167
        '
        Me.LabelNc167.Location = New System.Drawing.Point(196, 264)
        Me.LabelNc167.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc167.TabIndex = 17
        Me.LabelNc167.Name = "LabelNc167"
        '
        'SplitButton70
        '
        Me.SplitButton70.Location = New System.Drawing.Point(8, 296)
        Me.SplitButton70.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton70.TabIndex = 18
        Me.SplitButton70.Name = "SplitButton70"
        '
        'LabelNc168
        '
        Me.LabelNc168.Location = New System.Drawing.Point(196, 296)
        Me.LabelNc168.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc168.TabIndex = 19
        Me.LabelNc168.Name = "LabelNc168"
        '
        'LabelNc169
        '
        Me.LabelNc169.Location = New System.Drawing.Point(8, 328)
        Me.LabelNc169.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc169.TabIndex = 20
        Me.LabelNc169.Name = "LabelNc169"
        '
        'SplitButton712
        '
        Me.SplitButton712.Location = New System.Drawing.Point(196, 328)
        Me.SplitButton712.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton712.TabIndex = 21
        Me.SplitButton712.Name = "SplitButton712"
        '
        'SplitButton72
        '
        Me.SplitButton72.Location = New System.Drawing.Point(8, 360)
        Me.SplitButton72.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton72.TabIndex = 22
        Me.SplitButton72.Name = "SplitButton72"
        '
        'SplitButton732
        '
        Me.SplitButton732.Location = New System.Drawing.Point(196, 360)
        Me.SplitButton732.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton732.TabIndex = 23
        Me.SplitButton732.Name = "SplitButton732"
        '
        'SplitButton742
        '
        Me.SplitButton742.Location = New System.Drawing.Point(8, 392)
        Me.SplitButton742.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton742.TabIndex = 24
        Me.SplitButton742.Name = "SplitButton742"
        '
        'SplitButton75
        '
        Me.SplitButton75.Location = New System.Drawing.Point(196, 392)
        Me.SplitButton75.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton75.TabIndex = 25
        Me.SplitButton75.Name = "SplitButton75"
        '
        'SplitButton762
        '
        Me.SplitButton762.Location = New System.Drawing.Point(8, 424)
        Me.SplitButton762.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton762.TabIndex = 26
        Me.SplitButton762.Name = "SplitButton762"
        '
        'LabelNc170
        '
        Me.LabelNc170.Location = New System.Drawing.Point(196, 424)
        Me.LabelNc170.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc170.TabIndex = 27
        Me.LabelNc170.Name = "LabelNc170"
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.SplitButton81)
        Me.TabPage19.Controls.Add(Me.LabelNc180)
        Me.TabPage19.Controls.Add(Me.LabelNc181)
        Me.TabPage19.Controls.Add(Me.SplitButton82)
        Me.TabPage19.Controls.Add(Me.SplitButton83)
        Me.TabPage19.Controls.Add(Me.LabelNc1822)
        Me.TabPage19.Controls.Add(Me.SplitButton84)
        Me.TabPage19.Controls.Add(Me.LabelNc183)
        Me.TabPage19.Controls.Add(Me.SplitButton85)
        Me.TabPage19.Controls.Add(Me.LabelNc184)
        Me.TabPage19.Controls.Add(Me.LabelNc185)
        Me.TabPage19.Controls.Add(Me.LabelNc186)
        Me.TabPage19.Controls.Add(Me.SplitButton86)
        Me.TabPage19.Controls.Add(Me.SplitButton87)
        Me.TabPage19.Controls.Add(Me.LabelNc187)
        Me.TabPage19.Controls.Add(Me.LabelNc188)
        Me.TabPage19.Controls.Add(Me.SplitButton88)
        Me.TabPage19.Controls.Add(Me.SplitButton89)
        Me.TabPage19.Controls.Add(Me.SplitButton90)
        Me.TabPage19.Controls.Add(Me.SplitButton91)
        Me.TabPage19.Controls.Add(Me.LabelNc189)
        Me.TabPage19.Controls.Add(Me.SplitButton92)
        Me.TabPage19.Controls.Add(Me.LabelNc190)
        Me.TabPage19.Controls.Add(Me.SplitButton93)
        Me.TabPage19.Controls.Add(Me.LabelNc191)
        Me.TabPage19.Controls.Add(Me.SplitButton94)
        Me.TabPage19.Controls.Add(Me.SplitButton95)
        Me.TabPage19.Controls.Add(Me.SplitButton96)
        Me.TabPage19.Controls.Add(Me.PanelNc109)
        Me.TabPage19.Controls.Add(Me.SplitButton1022)
        Me.TabPage19.Controls.Add(Me.LabelNc197)
        Me.TabPage19.Controls.Add(Me.LabelNc198)
        Me.TabPage19.AutoScroll = True
        Me.TabPage19.BackColor = System.Drawing.Color.White
        Me.TabPage19.UseVisualStyleBackColor = False
        Me.TabPage19.Name = "TabPage19"
        '
        'PanelNc108
        '
        Me.PanelNc108.Controls.Add(Me.LabelNc171)
        Me.PanelNc108.Controls.Add(Me.LabelNc1722)
        Me.PanelNc108.Controls.Add(Me.LabelNc173)
        Me.PanelNc108.Controls.Add(Me.LabelNc174)
        Me.PanelNc108.Controls.Add(Me.SplitButton772)
        Me.PanelNc108.Controls.Add(Me.LabelNc175)
        Me.PanelNc108.Controls.Add(Me.LabelNc176)
        Me.PanelNc108.Controls.Add(Me.LabelNc177)
        Me.PanelNc108.Controls.Add(Me.SplitButton78)
        Me.PanelNc108.Controls.Add(Me.LabelNc178)
        Me.PanelNc108.Location = New System.Drawing.Point(8, 456)
        Me.PanelNc108.Size = New System.Drawing.Size(376, 156)
        Me.PanelNc108.TabIndex = 28
        Me.PanelNc108.Name = "PanelNc108"
        '
        'LabelNc171
        '
        Me.LabelNc171.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc171.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc171.TabIndex = 0
        Me.LabelNc171.Name = "LabelNc171"
        '
        'LabelNc1722
        '
        Me.LabelNc1722.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc1722.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1722.TabIndex = 1
        Me.LabelNc1722.Name = "LabelNc1722"
        '
        'LabelNc173
        '
        Me.LabelNc173.Location = New System.Drawing.Point(8, 32)
        Me.LabelNc173.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc173.TabIndex = 2
        Me.LabelNc173.Name = "LabelNc173"
        '
        'LabelNc174
        '
        Me.LabelNc174.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc174.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc174.TabIndex = 3
        Me.LabelNc174.Name = "LabelNc174"
        '
        'SplitButton772
        '
        Me.SplitButton772.Location = New System.Drawing.Point(8, 58)
        Me.SplitButton772.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton772.TabIndex = 4
        Me.SplitButton772.Name = "SplitButton772"
        '
        'LabelNc175
        '
        Me.LabelNc175.Location = New System.Drawing.Point(196, 58)
        Me.LabelNc175.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc175.TabIndex = 5
        Me.LabelNc175.Name = "LabelNc175"
        '
        'LabelNc176
        '
        Me.LabelNc176.Location = New System.Drawing.Point(8, 90)
        Me.LabelNc176.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc176.TabIndex = 6
        Me.LabelNc176.Name = "LabelNc176"
        '
        'LabelNc177
        '
        Me.LabelNc177.Location = New System.Drawing.Point(196, 90)
        Me.LabelNc177.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc177.TabIndex = 7
        Me.LabelNc177.Name = "LabelNc177"
        '
        'SplitButton78
        '
        Me.SplitButton78.Location = New System.Drawing.Point(8, 116)
        Me.SplitButton78.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton78.TabIndex = 8
        Me.SplitButton78.Name = "SplitButton78"
        '
        'LabelNc178
        '
        Me.LabelNc178.Location = New System.Drawing.Point(196, 116)
        Me.LabelNc178.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc178.TabIndex = 9
        Me.LabelNc178.Name = "LabelNc178"
        '
        'LabelNc179
        '
        Me.LabelNc179.Location = New System.Drawing.Point(8, 618)
        Me.LabelNc179.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc179.TabIndex = 29
        Me.LabelNc179.Name = "LabelNc179"
        '
        'SplitButton79
        '
        Me.SplitButton79.Location = New System.Drawing.Point(196, 618)
        Me.SplitButton79.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton79.TabIndex = 30
        Me.SplitButton79.Name = "SplitButton79"
        '
        'SplitButton80
        '
        Me.SplitButton80.Location = New System.Drawing.Point(8, 650)
        Me.SplitButton80.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton80.TabIndex = 31
        Me.SplitButton80.Name = "SplitButton80"
        '
        'SplitButton81
        '
        Me.SplitButton81.Location = New System.Drawing.Point(8, 8)
        Me.SplitButton81.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton81.TabIndex = 0
        Me.SplitButton81.Name = "SplitButton81"
        '
        'LabelNc180
        '
        Me.LabelNc180.Location = New System.Drawing.Point(196, 8)
        Me.LabelNc180.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc180.TabIndex = 1
        Me.LabelNc180.Name = "LabelNc180"
        '
        'LabelNc181
        '
        Me.LabelNc181.Location = New System.Drawing.Point(8, 40)
        Me.LabelNc181.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc181.TabIndex = 2
        Me.LabelNc181.Name = "LabelNc181"
        '
        'SplitButton82
        '
        Me.SplitButton82.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton82.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton82.TabIndex = 3
        Me.SplitButton82.Name = "SplitButton82"
        '
        'SplitButton83
        '
        Me.SplitButton83.Location = New System.Drawing.Point(8, 72)
        Me.SplitButton83.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton83.TabIndex = 4
        Me.SplitButton83.Name = "SplitButton83"
        '
        'LabelNc1822
        '
        Me.LabelNc1822.Location = New System.Drawing.Point(196, 72)
        Me.LabelNc1822.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1822.TabIndex = 5
        Me.LabelNc1822.Name = "LabelNc1822"
        '
        'SplitButton84
        '
        Me.SplitButton84.Location = New System.Drawing.Point(8, 104)
        Me.SplitButton84.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton84.TabIndex = 6
        Me.SplitButton84.Name = "SplitButton84"
        '
        'LabelNc183
        '
        Me.LabelNc183.Location = New System.Drawing.Point(196, 104)
        Me.LabelNc183.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc183.TabIndex = 7
        Me.LabelNc183.Name = "LabelNc183"
        '
        'SplitButton85
        '
        Me.SplitButton85.Location = New System.Drawing.Point(8, 136)
        Me.SplitButton85.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton85.TabIndex = 8
        Me.SplitButton85.Name = "SplitButton85"
        '
        'LabelNc184
        '
        Me.LabelNc184.Location = New System.Drawing.Point(196, 136)
        Me.LabelNc184.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc184.TabIndex = 9
        Me.LabelNc184.Name = "LabelNc184"
        '
        'LabelNc185
        '
        Me.LabelNc185.Location = New System.Drawing.Point(8, 168)
        Me.LabelNc185.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc185.TabIndex = 10
        Me.LabelNc185.Name = "LabelNc185"
        '
        'LabelNc186
        '
        Me.LabelNc186.Location = New System.Drawing.Point(196, 168)
        Me.LabelNc186.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc186.TabIndex = 11
        Me.LabelNc186.Name = "LabelNc186"
        '
        'SplitButton86
        '
        Me.SplitButton86.Location = New System.Drawing.Point(8, 194)
        Me.SplitButton86.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton86.TabIndex = 12
        Me.SplitButton86.Name = "SplitButton86"
        '
        'SplitButton87
        '
        Me.SplitButton87.Location = New System.Drawing.Point(196, 194)
        Me.SplitButton87.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton87.TabIndex = 13
        Me.SplitButton87.Name = "SplitButton87"
        '
        'LabelNc187
        '
        Me.LabelNc187.Location = New System.Drawing.Point(8, 226)
        Me.LabelNc187.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc187.TabIndex = 14
        Me.LabelNc187.Name = "LabelNc187"
        '
        'LabelNc188
        '
        Me.LabelNc188.Location = New System.Drawing.Point(196, 226)
        Me.LabelNc188.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc188.TabIndex = 15
        Me.LabelNc188.Name = "LabelNc188"
        '
        'SplitButton88
        '
        Me.SplitButton88.Location = New System.Drawing.Point(8, 252)
        Me.SplitButton88.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton88.TabIndex = 16
        Me.SplitButton88.Name = "SplitButton88"
        '
        'SplitButton89
        '
        Me.SplitButton89.Location = New System.Drawing.Point(196, 252)
        Me.SplitButton89.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton89.TabIndex = 17
        Me.SplitButton89.Name = "SplitButton89"
        '
        'SplitButton90
        '
        Me.SplitButton90.Location = New System.Drawing.Point(8, 284)
        Me.SplitButton90.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton90.TabIndex = 18
        Me.SplitButton90.Name = "SplitButton90"
        '
        'SplitButton91
        '
        Me.SplitButton91.Location = New System.Drawing.Point(196, 284)
        Me.SplitButton91.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton91.TabIndex = 19
        Me.SplitButton91.Name = "SplitButton91"
        '
        'LabelNc189
        '
        Me.LabelNc189.Location = New System.Drawing.Point(8, 316)
        Me.LabelNc189.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc189.TabIndex = 20
        Me.LabelNc189.Name = "LabelNc189"
        '
        'SplitButton92
        '
        Me.SplitButton92.Location = New System.Drawing.Point(196, 316)
        Me.SplitButton92.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton92.TabIndex = 21
        Me.SplitButton92.Name = "SplitButton92"
        '
        'LabelNc190
        '
        Me.LabelNc190.Location = New System.Drawing.Point(8, 348)
        Me.LabelNc190.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc190.TabIndex = 22
        Me.LabelNc190.Name = "LabelNc190"
        '
        'SplitButton93
        '
        Me.SplitButton93.Location = New System.Drawing.Point(196, 348)
        Me.SplitButton93.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton93.TabIndex = 23
        Me.SplitButton93.Name = "SplitButton93"
        '
        'LabelNc191
        '
        Me.LabelNc191.Location = New System.Drawing.Point(8, 380)
        Me.LabelNc191.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc191.TabIndex = 24
        Me.LabelNc191.Name = "LabelNc191"
        '
        'SplitButton94
        '
        Me.SplitButton94.Location = New System.Drawing.Point(196, 380)
        Me.SplitButton94.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton94.TabIndex = 25
        Me.SplitButton94.Name = "SplitButton94"
        '
        'SplitButton95
        '
        Me.SplitButton95.Location = New System.Drawing.Point(8, 412)
        Me.SplitButton95.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton95.TabIndex = 26
        Me.SplitButton95.Name = "SplitButton95"
        '
        'SplitButton96
        '
        Me.SplitButton96.Location = New System.Drawing.Point(196, 412)
        Me.SplitButton96.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton96.TabIndex = 27
        Me.SplitButton96.Name = "SplitButton96"
        '
        'TabPage20
        '
        Me.TabPage20.Controls.Add(Me.LabelNc199)
        Me.TabPage20.Controls.Add(Me.LabelNc200)
        Me.TabPage20.Controls.Add(Me.SplitButton103)
        Me.TabPage20.Controls.Add(Me.LabelNc201)
        Me.TabPage20.Controls.Add(Me.LabelNc2022)
        Me.TabPage20.Controls.Add(Me.LabelNc203)
        Me.TabPage20.Controls.Add(Me.SplitButton104)
        Me.TabPage20.Controls.Add(Me.LabelNc204)
        Me.TabPage20.Controls.Add(Me.LabelNc205)
        Me.TabPage20.Controls.Add(Me.LabelNc206)
        Me.TabPage20.Controls.Add(Me.LabelNc207)
        Me.TabPage20.Controls.Add(Me.SplitButton105)
        Me.TabPage20.Controls.Add(Me.LabelNc208)
        Me.TabPage20.Controls.Add(Me.LabelNc209)
        Me.TabPage20.Controls.Add(Me.SplitButton106)
        Me.TabPage20.Controls.Add(Me.LabelNc210)
        Me.TabPage20.Controls.Add(Me.SplitButton107)
        Me.TabPage20.Controls.Add(Me.LabelNc211)
        Me.TabPage20.Controls.Add(Me.SplitButton108)
        Me.TabPage20.Controls.Add(Me.LabelNc2122)
        Me.TabPage20.Controls.Add(Me.SplitButton109)
        Me.TabPage20.Controls.Add(Me.SplitButton1102)
        Me.TabPage20.Controls.Add(Me.SplitButton111)
        Me.TabPage20.Controls.Add(Me.SplitButton1122)
        Me.TabPage20.Controls.Add(Me.SplitButton1132)
        Me.TabPage20.Controls.Add(Me.SplitButton114)
        Me.TabPage20.Controls.Add(Me.SplitButton115)
        Me.TabPage20.Controls.Add(Me.SplitButton116)
        Me.TabPage20.Controls.Add(Me.PanelNc110)
        Me.TabPage20.Controls.Add(Me.SplitButton124)
        Me.TabPage20.Controls.Add(Me.LabelNc216)
        Me.TabPage20.Controls.Add(Me.SplitButton125)
        Me.TabPage20.AutoScroll = True
        Me.TabPage20.BackColor = System.Drawing.Color.White
        Me.TabPage20.UseVisualStyleBackColor = False
        Me.TabPage20.Name = "TabPage20"
        '
        'PanelNc109
        '
        Me.PanelNc109.Controls.Add(Me.LabelNc1922)
        Me.PanelNc109.Controls.Add(Me.SplitButton97)
        Me.PanelNc109.Controls.Add(Me.LabelNc193)
        Me.PanelNc109.Controls.Add(Me.LabelNc194)
        Me.PanelNc109.Controls.Add(Me.SplitButton98)
        Me.PanelNc109.Controls.Add(Me.SplitButton99)
        Me.PanelNc109.Controls.Add(Me.SplitButton100)
        Me.PanelNc109.Controls.Add(Me.LabelNc195)
        Me.PanelNc109.Controls.Add(Me.LabelNc196)
        Me.PanelNc109.Controls.Add(Me.SplitButton101)
        Me.PanelNc109.Location = New System.Drawing.Point(8, 444)
        Me.PanelNc109.Size = New System.Drawing.Size(376, 168)
        Me.PanelNc109.TabIndex = 28
        Me.PanelNc109.Name = "PanelNc109"
        '
        'LabelNc1922
        '
        Me.LabelNc1922.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc1922.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc1922.TabIndex = 0
        Me.LabelNc1922.Name = "LabelNc1922"
        '
        'SplitButton97
        '
        Me.SplitButton97.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton97.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton97.TabIndex = 1
        Me.SplitButton97.Name = "SplitButton97"
        '
        'LabelNc193
        '
        Me.LabelNc193.Location = New System.Drawing.Point(8, 38)
        Me.LabelNc193.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc193.TabIndex = 2
        Me.LabelNc193.Name = "LabelNc193"
        '
        'LabelNc194
        '
        Me.LabelNc194.Location = New System.Drawing.Point(196, 38)
        Me.LabelNc194.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc194.TabIndex = 3
        Me.LabelNc194.Name = "LabelNc194"
        '
        'SplitButton98
        '
        Me.SplitButton98.Location = New System.Drawing.Point(8, 64)
        Me.SplitButton98.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton98.TabIndex = 4
        Me.SplitButton98.Name = "SplitButton98"
        '
        'SplitButton99
        '
        Me.SplitButton99.Location = New System.Drawing.Point(196, 64)
        Me.SplitButton99.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton99.TabIndex = 5
        Me.SplitButton99.Name = "SplitButton99"
        '
        'SplitButton100
        '
        Me.SplitButton100.Location = New System.Drawing.Point(8, 96)
        Me.SplitButton100.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton100.TabIndex = 6
        Me.SplitButton100.Name = "SplitButton100"
        '
        'LabelNc195
        '
        Me.LabelNc195.Location = New System.Drawing.Point(196, 96)
        Me.LabelNc195.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc195.TabIndex = 7
        Me.LabelNc195.Name = "LabelNc195"
        '
        'LabelNc196
        '
        Me.LabelNc196.Location = New System.Drawing.Point(8, 128)
        Me.LabelNc196.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc196.TabIndex = 8
        Me.LabelNc196.Name = "LabelNc196"
        '
        'SplitButton101
        '
        Me.SplitButton101.Location = New System.Drawing.Point(196, 128)
        Me.SplitButton101.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton101.TabIndex = 9
        Me.SplitButton101.Name = "SplitButton101"
        '
        'SplitButton1022
        '
        Me.SplitButton1022.Location = New System.Drawing.Point(8, 618)
        Me.SplitButton1022.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1022.TabIndex = 29
        Me.SplitButton1022.Name = "SplitButton1022"
        '
        'LabelNc197
        '
        Me.LabelNc197.Location = New System.Drawing.Point(196, 618)
        Me.LabelNc197.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc197.TabIndex = 30
        Me.LabelNc197.Name = "LabelNc197"
        '
        'LabelNc198
        '
        Me.LabelNc198.Location = New System.Drawing.Point(8, 650)
        Me.LabelNc198.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc198.TabIndex = 31
        Me.LabelNc198.Name = "LabelNc198"
        '
        'LabelNc199
        '
        Me.LabelNc199.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc199.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc199.TabIndex = 0
        Me.LabelNc199.Name = "LabelNc199"
        '
        'LabelNc200
        '
        Me.LabelNc200.Location = New System.Drawing.Point(196, 8)
        Me.LabelNc200.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc200.TabIndex = 1
        Me.LabelNc200.Name = "LabelNc200"
        '
        'SplitButton103
        '
        Me.SplitButton103.Location = New System.Drawing.Point(8, 34)
        Me.SplitButton103.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton103.TabIndex = 2
        Me.SplitButton103.Name = "SplitButton103"
        '
        'LabelNc201
        '
        Me.LabelNc201.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc201.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc201.TabIndex = 3
        Me.LabelNc201.Name = "LabelNc201"
        '
        'LabelNc2022
        '
        Me.LabelNc2022.Location = New System.Drawing.Point(8, 66)
        Me.LabelNc2022.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc2022.TabIndex = 4
        Me.LabelNc2022.Name = "LabelNc2022"
        '
        'LabelNc203
        '
        Me.LabelNc203.Location = New System.Drawing.Point(196, 66)
        Me.LabelNc203.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc203.TabIndex = 5
        Me.LabelNc203.Name = "LabelNc203"
        '
        'SplitButton104
        '
        Me.SplitButton104.Location = New System.Drawing.Point(8, 92)
        Me.SplitButton104.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton104.TabIndex = 6
        Me.SplitButton104.Name = "SplitButton104"
        '
        'LabelNc204
        '
        Me.LabelNc204.Location = New System.Drawing.Point(196, 92)
        Me.LabelNc204.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc204.TabIndex = 7
        Me.LabelNc204.Name = "LabelNc204"
        '
        'LabelNc205
        '
        Me.LabelNc205.Location = New System.Drawing.Point(8, 124)
        Me.LabelNc205.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc205.TabIndex = 8
        Me.LabelNc205.Name = "LabelNc205"
        '
        'LabelNc206
        '
        Me.LabelNc206.Location = New System.Drawing.Point(196, 124)
        Me.LabelNc206.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc206.TabIndex = 9
        Me.LabelNc206.Name = "LabelNc206"
        '
        'LabelNc207
        '
        Me.LabelNc207.Location = New System.Drawing.Point(8, 150)
        Me.LabelNc207.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc207.TabIndex = 10
        Me.LabelNc207.Name = "LabelNc207"
        '
        'SplitButton105
        '
        Me.SplitButton105.Location = New System.Drawing.Point(196, 150)
        Me.SplitButton105.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton105.TabIndex = 11
        Me.SplitButton105.Name = "SplitButton105"
        '
        'LabelNc208
        '
        Me.LabelNc208.Location = New System.Drawing.Point(8, 182)
        Me.LabelNc208.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc208.TabIndex = 12
        Me.LabelNc208.Name = "LabelNc208"
        '
        'LabelNc209
        '
        Me.LabelNc209.Location = New System.Drawing.Point(196, 182)
        Me.LabelNc209.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc209.TabIndex = 13
        Me.LabelNc209.Name = "LabelNc209"
        '
        'SplitButton106
        '
        Me.SplitButton106.Location = New System.Drawing.Point(8, 208)
        Me.SplitButton106.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton106.TabIndex = 14
        Me.SplitButton106.Name = "SplitButton106"
        '
        'LabelNc210
        '
        Me.LabelNc210.Location = New System.Drawing.Point(196, 208)
        Me.LabelNc210.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc210.TabIndex = 15
        Me.LabelNc210.Name = "LabelNc210"
        '
        'SplitButton107
        '
        Me.SplitButton107.Location = New System.Drawing.Point(8, 240)
        Me.SplitButton107.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton107.TabIndex = 16
        Me.SplitButton107.Name = "SplitButton107"
        '
        'LabelNc211
        '
        Me.LabelNc211.Location = New System.Drawing.Point(196, 240)
        Me.LabelNc211.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc211.TabIndex = 17
        Me.LabelNc211.Name = "LabelNc211"
        '
        'SplitButton108
        '
        Me.SplitButton108.Location = New System.Drawing.Point(8, 272)
        Me.SplitButton108.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton108.TabIndex = 18
        Me.SplitButton108.Name = "SplitButton108"
        '
        'LabelNc2122
        '
        Me.LabelNc2122.Location = New System.Drawing.Point(196, 272)
        Me.LabelNc2122.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc2122.TabIndex = 19
        Me.LabelNc2122.Name = "LabelNc2122"
        '
        'SplitButton109
        '
        Me.SplitButton109.Location = New System.Drawing.Point(8, 304)
        Me.SplitButton109.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton109.TabIndex = 20
        Me.SplitButton109.Name = "SplitButton109"
        '
        'SplitButton1102
        '
        Me.SplitButton1102.Location = New System.Drawing.Point(196, 304)
        Me.SplitButton1102.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1102.TabIndex = 21
        Me.SplitButton1102.Name = "SplitButton1102"
        '
        'SplitButton111
        '
        Me.SplitButton111.Location = New System.Drawing.Point(8, 336)
        Me.SplitButton111.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton111.TabIndex = 22
        Me.SplitButton111.Name = "SplitButton111"
        '
        'SplitButton1122
        '
        Me.SplitButton1122.Location = New System.Drawing.Point(196, 336)
        Me.SplitButton1122.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1122.TabIndex = 23
        Me.SplitButton1122.Name = "SplitButton1122"
        '
        'SplitButton1132
        '
        Me.SplitButton1132.Location = New System.Drawing.Point(8, 368)
        Me.SplitButton1132.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1132.TabIndex = 24
        Me.SplitButton1132.Name = "SplitButton1132"
        '
        'SplitButton114
        '
        Me.SplitButton114.Location = New System.Drawing.Point(196, 368)
        Me.SplitButton114.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton114.TabIndex = 25
        Me.SplitButton114.Name = "SplitButton114"
        '
        'SplitButton115
        '
        Me.SplitButton115.Location = New System.Drawing.Point(8, 400)
        Me.SplitButton115.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton115.TabIndex = 26
        Me.SplitButton115.Name = "SplitButton115"
        '
        'SplitButton116
        '
        Me.SplitButton116.Location = New System.Drawing.Point(196, 400)
        Me.SplitButton116.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton116.TabIndex = 27
        Me.SplitButton116.Name = "SplitButton116"
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.LabelNc217)
        Me.TabPage21.Controls.Add(Me.SplitButton126)
        Me.TabPage21.Controls.Add(Me.SplitButton127)
        Me.TabPage21.Controls.Add(Me.SplitButton128)
        Me.TabPage21.Controls.Add(Me.SplitButton129)
        Me.TabPage21.Controls.Add(Me.SplitButton130)
        Me.TabPage21.Controls.Add(Me.LabelNc218)
        Me.TabPage21.Controls.Add(Me.LabelNc219)
        Me.TabPage21.Controls.Add(Me.SplitButton131)
        Me.TabPage21.Controls.Add(Me.LabelNc220)
        Me.TabPage21.Controls.Add(Me.LabelNc221)
        Me.TabPage21.Controls.Add(Me.SplitButton1322)
        Me.TabPage21.Controls.Add(Me.LabelNc2222)
        Me.TabPage21.Controls.Add(Me.LabelNc223)
        Me.TabPage21.Controls.Add(Me.SplitButton1332)
        Me.TabPage21.Controls.Add(Me.SplitButton134)
        Me.TabPage21.Controls.Add(Me.SplitButton135)
        Me.TabPage21.Controls.Add(Me.SplitButton136)
        Me.TabPage21.Controls.Add(Me.LabelNc224)
        Me.TabPage21.Controls.Add(Me.LabelNc225)
        Me.TabPage21.Controls.Add(Me.LabelNc226)
        Me.TabPage21.Controls.Add(Me.LabelNc227)
        Me.TabPage21.Controls.Add(Me.LabelNc228)
        Me.TabPage21.Controls.Add(Me.LabelNc229)
        Me.TabPage21.Controls.Add(Me.LabelNc230)
        Me.TabPage21.Controls.Add(Me.LabelNc231)
        Me.TabPage21.Controls.Add(Me.LabelNc2322)
        Me.TabPage21.Controls.Add(Me.LabelNc233)
        Me.TabPage21.Controls.Add(Me.PanelNc111)
        Me.TabPage21.Controls.Add(Me.PanelNc112)
        Me.TabPage21.Controls.Add(Me.MainSplitContainer)
        Me.TabPage21.Controls.Add(Me.PlotSplitContainer)
        Me.TabPage21.Controls.Add(Me.PlotBorderPanel)
        Me.TabPage21.Controls.Add(Me.OptionsPanel)
        Me.TabPage21.AutoScroll = True
        Me.TabPage21.BackColor = System.Drawing.Color.White
        Me.TabPage21.UseVisualStyleBackColor = False
        Me.TabPage21.Name = "TabPage21"
        '
        'PanelNc110
        '
        Me.PanelNc110.Controls.Add(Me.LabelNc213)
        Me.PanelNc110.Controls.Add(Me.SplitButton117)
        Me.PanelNc110.Controls.Add(Me.SplitButton118)
        Me.PanelNc110.Controls.Add(Me.SplitButton119)
        Me.PanelNc110.Controls.Add(Me.SplitButton120)
        Me.PanelNc110.Controls.Add(Me.LabelNc214)
        Me.PanelNc110.Controls.Add(Me.SplitButton121)
        Me.PanelNc110.Controls.Add(Me.LabelNc215)
        Me.PanelNc110.Controls.Add(Me.SplitButton1222)
        Me.PanelNc110.Controls.Add(Me.SplitButton1232)
        Me.PanelNc110.Location = New System.Drawing.Point(8, 432)
        Me.PanelNc110.Size = New System.Drawing.Size(376, 174)
        Me.PanelNc110.TabIndex = 28
        Me.PanelNc110.Name = "PanelNc110"
        '
        'LabelNc213
        '
        Me.LabelNc213.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc213.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc213.TabIndex = 0
        Me.LabelNc213.Name = "LabelNc213"
        '
        'SplitButton117
        '
        Me.SplitButton117.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton117.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton117.TabIndex = 1
        Me.SplitButton117.Name = "SplitButton117"
        '
        'SplitButton118
        '
        Me.SplitButton118.Location = New System.Drawing.Point(8, 38)
        Me.SplitButton118.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton118.TabIndex = 2
        Me.SplitButton118.Name = "SplitButton118"
        '
        'SplitButton119
        '
        Me.SplitButton119.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton119.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton119.TabIndex = 3
        Me.SplitButton119.Name = "SplitButton119"
        '
        'SplitButton120
        '
        Me.SplitButton120.Location = New System.Drawing.Point(8, 70)
        Me.SplitButton120.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton120.TabIndex = 4
        Me.SplitButton120.Name = "SplitButton120"
        '
        'LabelNc214
        '
        Me.LabelNc214.Location = New System.Drawing.Point(196, 70)
        Me.LabelNc214.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc214.TabIndex = 5
        Me.LabelNc214.Name = "LabelNc214"
        '
        'SplitButton121
        '
        Me.SplitButton121.Location = New System.Drawing.Point(8, 102)
        Me.SplitButton121.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton121.TabIndex = 6
        Me.SplitButton121.Name = "SplitButton121"
        '
        'LabelNc215
        '
        Me.LabelNc215.Location = New System.Drawing.Point(196, 102)
        Me.LabelNc215.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc215.TabIndex = 7
        Me.LabelNc215.Name = "LabelNc215"
        '
        'SplitButton1222
        '
        Me.SplitButton1222.Location = New System.Drawing.Point(8, 134)
        Me.SplitButton1222.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1222.TabIndex = 8
        Me.SplitButton1222.Name = "SplitButton1222"
        '
        'SplitButton1232
        '
        Me.SplitButton1232.Location = New System.Drawing.Point(196, 134)
        Me.SplitButton1232.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1232.TabIndex = 9
        Me.SplitButton1232.Name = "SplitButton1232"
        '
        'SplitButton124
        '
        Me.SplitButton124.Location = New System.Drawing.Point(8, 612)
        Me.SplitButton124.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton124.TabIndex = 29
        Me.SplitButton124.Name = "SplitButton124"
        '
        'LabelNc216
        '
        Me.LabelNc216.Location = New System.Drawing.Point(196, 612)
        Me.LabelNc216.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc216.TabIndex = 30
        Me.LabelNc216.Name = "LabelNc216"
        '
        'SplitButton125
        '
        Me.SplitButton125.Location = New System.Drawing.Point(8, 644)
        Me.SplitButton125.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton125.TabIndex = 31
        Me.SplitButton125.Name = "SplitButton125"
        '
        'LabelNc217
        '
        Me.LabelNc217.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc217.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc217.TabIndex = 0
        Me.LabelNc217.Name = "LabelNc217"
        '
        'SplitButton126
        '
        Me.SplitButton126.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton126.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton126.TabIndex = 1
        Me.SplitButton126.Name = "SplitButton126"
        '
        'SplitButton127
        '
        Me.SplitButton127.Location = New System.Drawing.Point(8, 40)
        Me.SplitButton127.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton127.TabIndex = 2
        Me.SplitButton127.Name = "SplitButton127"
        '
        'SplitButton128
        '
        Me.SplitButton128.Location = New System.Drawing.Point(196, 40)
        Me.SplitButton128.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton128.TabIndex = 3
        Me.SplitButton128.Name = "SplitButton128"
        '
        'SplitButton129
        '
        Me.SplitButton129.Location = New System.Drawing.Point(8, 72)
        Me.SplitButton129.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton129.TabIndex = 4
        Me.SplitButton129.Name = "SplitButton129"
        '
        'SplitButton130
        '
        Me.SplitButton130.Location = New System.Drawing.Point(196, 72)
        Me.SplitButton130.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton130.TabIndex = 5
        Me.SplitButton130.Name = "SplitButton130"
        '
        'LabelNc218
        '
        Me.LabelNc218.Location = New System.Drawing.Point(8, 104)
        Me.LabelNc218.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc218.TabIndex = 6
        Me.LabelNc218.Name = "LabelNc218"
        '
        'LabelNc219
        '
        Me.LabelNc219.Location = New System.Drawing.Point(196, 104)
        Me.LabelNc219.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc219.TabIndex = 7
        Me.LabelNc219.Name = "LabelNc219"
        '
        'SplitButton131
        '
        Me.SplitButton131.Location = New System.Drawing.Point(8, 130)
        Me.SplitButton131.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton131.TabIndex = 8
        Me.SplitButton131.Name = "SplitButton131"
        '
        'LabelNc220
        '
        Me.LabelNc220.Location = New System.Drawing.Point(196, 130)
        Me.LabelNc220.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc220.TabIndex = 9
        Me.LabelNc220.Name = "LabelNc220"
        '
        'LabelNc221
        '
        Me.LabelNc221.Location = New System.Drawing.Point(8, 162)
        Me.LabelNc221.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc221.TabIndex = 10
        Me.LabelNc221.Name = "LabelNc221"
        '
        'SplitButton1322
        '
        Me.SplitButton1322.Location = New System.Drawing.Point(196, 162)
        Me.SplitButton1322.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1322.TabIndex = 11
        Me.SplitButton1322.Name = "SplitButton1322"
        '
        'LabelNc2222
        '
        Me.LabelNc2222.Location = New System.Drawing.Point(8, 194)
        Me.LabelNc2222.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc2222.TabIndex = 12
        Me.LabelNc2222.Name = "LabelNc2222"
        '
        'LabelNc223
        '
        Me.LabelNc223.Location = New System.Drawing.Point(196, 194)
        Me.LabelNc223.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc223.TabIndex = 13
        Me.LabelNc223.Name = "LabelNc223"
        '
        'SplitButton1332
        '
        Me.SplitButton1332.Location = New System.Drawing.Point(8, 220)
        Me.SplitButton1332.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1332.TabIndex = 14
        Me.SplitButton1332.Name = "SplitButton1332"
        '
        'SplitButton134
        '
        Me.SplitButton134.Location = New System.Drawing.Point(196, 220)
        Me.SplitButton134.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton134.TabIndex = 15
        Me.SplitButton134.Name = "SplitButton134"
        '
        'SplitButton135
        '
        Me.SplitButton135.Location = New System.Drawing.Point(8, 252)
        Me.SplitButton135.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton135.TabIndex = 16
        Me.SplitButton135.Name = "SplitButton135"
        '
        'SplitButton136
        '
        Me.SplitButton136.Location = New System.Drawing.Point(196, 252)
        Me.SplitButton136.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton136.TabIndex = 17
        Me.SplitButton136.Name = "SplitButton136"
        '
        'LabelNc224
        '
        Me.LabelNc224.Location = New System.Drawing.Point(8, 284)
        Me.LabelNc224.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc224.TabIndex = 18
        Me.LabelNc224.Name = "LabelNc224"
        '
        'LabelNc225
        '
        Me.LabelNc225.Location = New System.Drawing.Point(196, 284)
        Me.LabelNc225.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc225.TabIndex = 19
        Me.LabelNc225.Name = "LabelNc225"
        '
        'LabelNc226
        '
        Me.LabelNc226.Location = New System.Drawing.Point(8, 310)
        Me.LabelNc226.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc226.TabIndex = 20
        Me.LabelNc226.Name = "LabelNc226"
        '
        'LabelNc227
        '
        Me.LabelNc227.Location = New System.Drawing.Point(196, 310)
        Me.LabelNc227.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc227.TabIndex = 21
        Me.LabelNc227.Name = "LabelNc227"
        '
        'LabelNc228
        '
        Me.LabelNc228.Location = New System.Drawing.Point(8, 336)
        Me.LabelNc228.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc228.TabIndex = 22
        Me.LabelNc228.Name = "LabelNc228"
        '
        'LabelNc229
        '
        Me.LabelNc229.Location = New System.Drawing.Point(196, 336)
        Me.LabelNc229.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc229.TabIndex = 23
        Me.LabelNc229.Name = "LabelNc229"
        '
        'LabelNc230
        '
        Me.LabelNc230.Location = New System.Drawing.Point(8, 362)
        Me.LabelNc230.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc230.TabIndex = 24
        Me.LabelNc230.Name = "LabelNc230"
        '
        'LabelNc231
        '
        Me.LabelNc231.Location = New System.Drawing.Point(196, 362)
        Me.LabelNc231.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc231.TabIndex = 25
        Me.LabelNc231.Name = "LabelNc231"
        '
        'LabelNc2322
        '
        Me.LabelNc2322.Location = New System.Drawing.Point(8, 388)
        Me.LabelNc2322.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc2322.TabIndex = 26
        Me.LabelNc2322.Name = "LabelNc2322"
        '
        'LabelNc233
        '
        Me.LabelNc233.Location = New System.Drawing.Point(196, 388)
        Me.LabelNc233.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc233.TabIndex = 27
        Me.LabelNc233.Name = "LabelNc233"
        '
        'PanelNc111
        '
        Me.PanelNc111.Controls.Add(Me.HeadingUnderline522)
        Me.PanelNc111.Location = New System.Drawing.Point(8, 414)
        Me.PanelNc111.Size = New System.Drawing.Size(376, 40)
        Me.PanelNc111.TabIndex = 28
        Me.PanelNc111.Name = "PanelNc111"
        '
        'HeadingUnderline522
        '
        Me.HeadingUnderline522.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline522.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline522.TabIndex = 0
        Me.HeadingUnderline522.Name = "HeadingUnderline522"
        '
        'PanelNc112
        '
        Me.PanelNc112.Controls.Add(Me.HeadingUnderline53)
        Me.PanelNc112.Controls.Add(Me.RadioButtonNc27)
        Me.PanelNc112.Controls.Add(Me.LabelNc234)
        Me.PanelNc112.Controls.Add(Me.RadioButtonNc28)
        Me.PanelNc112.Controls.Add(Me.ShapeContainer)
        Me.PanelNc112.Location = New System.Drawing.Point(8, 460)
        Me.PanelNc112.Size = New System.Drawing.Size(376, 150)
        Me.PanelNc112.TabIndex = 29
        Me.PanelNc112.Name = "PanelNc112"
        '
        'HeadingUnderline53
        '
        Me.HeadingUnderline53.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline53.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline53.TabIndex = 0
        Me.HeadingUnderline53.Name = "HeadingUnderline53"
        '
        'RadioButtonNc27
        '
        Me.RadioButtonNc27.Location = New System.Drawing.Point(8, 20)
        Me.RadioButtonNc27.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc27.TabIndex = 1
        Me.RadioButtonNc27.Name = "RadioButtonNc27"
        '
        'LabelNc234
        '
        Me.LabelNc234.Location = New System.Drawing.Point(196, 20)
        Me.LabelNc234.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc234.TabIndex = 2
        Me.LabelNc234.Name = "LabelNc234"
        '
        'RadioButtonNc28
        '
        Me.RadioButtonNc28.Location = New System.Drawing.Point(8, 48)
        Me.RadioButtonNc28.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNc28.TabIndex = 3
        Me.RadioButtonNc28.Name = "RadioButtonNc28"
        '
        'RectangleShape
        '
        Me.RectangleShape.Location = New System.Drawing.Point(4, 4)
        Me.RectangleShape.Size = New System.Drawing.Size(300, 40)
        '
        'ShapeContainer
        '
        Me.ShapeContainer.Location = New System.Drawing.Point(8, 76)
        Me.ShapeContainer.Size = New System.Drawing.Size(364, 60)
        Me.ShapeContainer.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape})
        Me.ShapeContainer.TabIndex = 4
        Me.ShapeContainer.Name = "ShapeContainer"
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.SplitContainer1)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.FormBackPanel.Name = "FormBackPanel"
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.AutoScroll = True
        Me.MainSplitContainer.Panel2.AutoScroll = True
        Me.MainSplitContainer.Location = New System.Drawing.Point(8, 616)
        Me.MainSplitContainer.Size = New System.Drawing.Size(364, 150)
        Me.MainSplitContainer.SplitterWidth = 5
        Me.MainSplitContainer.TabIndex = 30
        Me.MainSplitContainer.Name = "MainSplitContainer"
        '
        'PlotSplitContainer
        '
        Me.PlotSplitContainer.Panel1.AutoScroll = True
        Me.PlotSplitContainer.Panel2.AutoScroll = True
        Me.PlotSplitContainer.Location = New System.Drawing.Point(8, 772)
        Me.PlotSplitContainer.Size = New System.Drawing.Size(364, 150)
        Me.PlotSplitContainer.SplitterWidth = 5
        Me.PlotSplitContainer.TabIndex = 31
        Me.PlotSplitContainer.Name = "PlotSplitContainer"
        '
        'PlotBorderPanel
        '
        Me.PlotBorderPanel.Controls.Add(Me.PlotPanel)
        Me.PlotBorderPanel.Location = New System.Drawing.Point(8, 928)
        Me.PlotBorderPanel.Size = New System.Drawing.Size(376, 40)
        Me.PlotBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.PlotBorderPanel.TabIndex = 32
        Me.PlotBorderPanel.Name = "PlotBorderPanel"
        '
        'PlotPanel
        '
        Me.PlotPanel.Controls.Add(Me.OptionsBorderPanel)
        Me.PlotPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlotPanel.TabIndex = 0
        Me.PlotPanel.Name = "PlotPanel"
        '
        'OptionsBorderPanel
        '
        Me.OptionsBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptionsBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.OptionsBorderPanel.TabIndex = 0
        Me.OptionsBorderPanel.Name = "OptionsBorderPanel"
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Location = New System.Drawing.Point(8, 974)
        Me.OptionsPanel.Size = New System.Drawing.Size(376, 40)
        Me.OptionsPanel.TabIndex = 33
        Me.OptionsPanel.Name = "OptionsPanel"
        '
        'PlotButton
        '
        Me.PlotButton.Location = New System.Drawing.Point(8, 8)
        Me.PlotButton.Size = New System.Drawing.Size(90, 26)
        Me.PlotButton.TabIndex = 0
        Me.PlotButton.Name = "PlotButton"
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(196, 8)
        Me.ClearButton.Size = New System.Drawing.Size(90, 26)
        Me.ClearButton.TabIndex = 1
        Me.ClearButton.Name = "ClearButton"
        '
        'ColorButton
        '
        Me.ColorButton.Location = New System.Drawing.Point(8, 40)
        Me.ColorButton.Size = New System.Drawing.Size(90, 26)
        Me.ColorButton.TabIndex = 2
        Me.ColorButton.Name = "ColorButton"
        '
        'XAxisButton
        '
        Me.XAxisButton.Location = New System.Drawing.Point(196, 40)
        Me.XAxisButton.Size = New System.Drawing.Size(90, 26)
        Me.XAxisButton.TabIndex = 3
        Me.XAxisButton.Name = "XAxisButton"
        '
        'YAxisButton
        '
        Me.YAxisButton.Location = New System.Drawing.Point(8, 72)
        Me.YAxisButton.Size = New System.Drawing.Size(90, 26)
        Me.YAxisButton.TabIndex = 4
        Me.YAxisButton.Name = "YAxisButton"
        '
        'ZAxisButton
        '
        Me.ZAxisButton.Location = New System.Drawing.Point(196, 72)
        Me.ZAxisButton.Size = New System.Drawing.Size(90, 26)
        Me.ZAxisButton.TabIndex = 5
        Me.ZAxisButton.Name = "ZAxisButton"
        '
        'RotateLeftButton
        '
        Me.RotateLeftButton.Location = New System.Drawing.Point(8, 104)
        Me.RotateLeftButton.Size = New System.Drawing.Size(90, 26)
        Me.RotateLeftButton.TabIndex = 6
        Me.RotateLeftButton.Name = "RotateLeftButton"
        '
        'RotateRightButton
        '
        Me.RotateRightButton.Location = New System.Drawing.Point(196, 104)
        Me.RotateRightButton.Size = New System.Drawing.Size(90, 26)
        Me.RotateRightButton.TabIndex = 7
        Me.RotateRightButton.Name = "RotateRightButton"
        '
        'ZoomInButton
        '
        Me.ZoomInButton.Location = New System.Drawing.Point(8, 136)
        Me.ZoomInButton.Size = New System.Drawing.Size(90, 26)
        Me.ZoomInButton.TabIndex = 8
        Me.ZoomInButton.Name = "ZoomInButton"
        '
        'ZoomOutButton
        '
        Me.ZoomOutButton.Location = New System.Drawing.Point(196, 136)
        Me.ZoomOutButton.Size = New System.Drawing.Size(90, 26)
        Me.ZoomOutButton.TabIndex = 9
        Me.ZoomOutButton.Name = "ZoomOutButton"
        '
        'OptionsTabs
        '
        Me.OptionsTabs.Controls.Add(Me.DataTab)
        Me.OptionsTabs.Controls.Add(Me.StyleTab)
        Me.OptionsTabs.Controls.Add(Me.AxesTab)
        Me.OptionsTabs.Controls.Add(Me.LightingTab)
        Me.OptionsTabs.Controls.Add(Me.ViewTab)
        Me.OptionsTabs.Controls.Add(Me.ExportTab)
        Me.OptionsTabs.Controls.Add(Me.HelpTab)
        Me.OptionsTabs.Controls.Add(Me.SurfaceTabPage22)
        Me.OptionsTabs.Controls.Add(Me.SurfaceTabPage25)
        Me.OptionsTabs.Controls.Add(Me.DataTab2)
        Me.OptionsTabs.Controls.Add(Me.AppearanceTab)
        Me.OptionsTabs.Location = New System.Drawing.Point(8, 640)
        Me.OptionsTabs.Size = New System.Drawing.Size(364, 220)
        Me.OptionsTabs.TabIndex = 13
        Me.OptionsTabs.Name = "OptionsTabs"
        '
        'DataTab
        '
        Me.DataTab.Controls.Add(Me.PlotButton)
        Me.DataTab.Controls.Add(Me.ClearButton)
        Me.DataTab.Controls.Add(Me.ColorButton)
        Me.DataTab.Controls.Add(Me.XAxisButton)
        Me.DataTab.Controls.Add(Me.YAxisButton)
        Me.DataTab.Controls.Add(Me.ZAxisButton)
        Me.DataTab.Controls.Add(Me.RotateLeftButton)
        Me.DataTab.Controls.Add(Me.RotateRightButton)
        Me.DataTab.Controls.Add(Me.ZoomInButton)
        Me.DataTab.Controls.Add(Me.ZoomOutButton)
        Me.DataTab.Controls.Add(Me.DataHeaderPanel)
        Me.DataTab.Controls.Add(Me.LightingHeaderPanel)
        Me.DataTab.Controls.Add(Me.HelpHeaderPanel)
        Me.DataTab.Controls.Add(Me.ColorMapPanel)
        Me.DataTab.Controls.Add(Me.SettingsPanel)
        Me.DataTab.AutoScroll = True
        Me.DataTab.BackColor = System.Drawing.Color.White
        Me.DataTab.UseVisualStyleBackColor = False
        Me.DataTab.Name = "DataTab"
        '
        'DataHeaderPanel
        '
        Me.DataHeaderPanel.Controls.Add(Me.StyleHeaderPanel)
        Me.DataHeaderPanel.Location = New System.Drawing.Point(8, 168)
        Me.DataHeaderPanel.Size = New System.Drawing.Size(376, 40)
        Me.DataHeaderPanel.TabIndex = 10
        Me.DataHeaderPanel.Name = "DataHeaderPanel"
        '
        'StyleTab
        '
        Me.StyleTab.Controls.Add(Me.ShowAxesCheckBox)
        Me.StyleTab.Controls.Add(Me.ExportImageButton)
        Me.StyleTab.Controls.Add(Me.ExportDataButton)
        Me.StyleTab.Controls.Add(Me.ExportFormatComboBox)
        Me.StyleTab.Controls.Add(Me.TransparentCheckBox)
        Me.StyleTab.Controls.Add(Me.XAxisScaleComboBox)
        Me.StyleTab.Controls.Add(Me.YAxisScaleComboBox)
        Me.StyleTab.Controls.Add(Me.LogScaleCheckBox)
        Me.StyleTab.Controls.Add(Me.InvertAxisCheckBox)
        Me.StyleTab.Controls.Add(Me.ZAxisScaleComboBox)
        Me.StyleTab.Controls.Add(Me.RandomizeButton)
        Me.StyleTab.Controls.Add(Me.ShowLegendCheckBox)
        Me.StyleTab.Controls.Add(Me.ShowTitleCheckBox)
        Me.StyleTab.Controls.Add(Me.ShowBorderCheckBox)
        Me.StyleTab.Controls.Add(Me.ShowGridLinesCheckBox)
        Me.StyleTab.Controls.Add(Me.DoubleSidedCheckBox)
        Me.StyleTab.Controls.Add(Me.ShadowCheckBox)
        Me.StyleTab.Controls.Add(Me.AntialiasCheckBox)
        Me.StyleTab.Controls.Add(Me.EnableZoomCheckBox)
        Me.StyleTab.Controls.Add(Me.FirstLabel)
        Me.StyleTab.Controls.Add(Me.SecondLabel)
        Me.StyleTab.Controls.Add(Me.ThirdLabel)
        Me.StyleTab.Controls.Add(Me.FourthLabel)
        Me.StyleTab.Controls.Add(Me.OptionsPanel4)
        Me.StyleTab.Controls.Add(Me.SettingsPanel2)
        Me.StyleTab.Controls.Add(Me.SurfacePanel05)
        Me.StyleTab.AutoScroll = True
        Me.StyleTab.BackColor = System.Drawing.Color.White
        Me.StyleTab.UseVisualStyleBackColor = False
        Me.StyleTab.Name = "StyleTab"
        '
        'StyleHeaderPanel
        '
        Me.StyleHeaderPanel.Controls.Add(Me.AxesHeaderPanel)
        Me.StyleHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StyleHeaderPanel.TabIndex = 0
        Me.StyleHeaderPanel.Name = "StyleHeaderPanel"
        '
        'AxesTab
        '
        Me.AxesTab.Controls.Add(Me.SurfaceCheckBox12)
        Me.AxesTab.Controls.Add(Me.SurfacePanel13)
        Me.AxesTab.Controls.Add(Me.SurfaceTopLabelPanel24)
        Me.AxesTab.Controls.Add(Me.SurfaceCheckBox37)
        Me.AxesTab.Controls.Add(Me.SurfaceCheckBox38)
        Me.AxesTab.Controls.Add(Me.SurfaceCheckBox39)
        Me.AxesTab.Controls.Add(Me.SurfaceCheckBox40)
        Me.AxesTab.Controls.Add(Me.SurfaceCheckBox41)
        Me.AxesTab.Controls.Add(Me.SurfacePanel42)
        Me.AxesTab.Controls.Add(Me.SurfacePanel49)
        Me.AxesTab.Controls.Add(Me.SurfacePanel55)
        Me.AxesTab.AutoScroll = True
        Me.AxesTab.BackColor = System.Drawing.Color.White
        Me.AxesTab.UseVisualStyleBackColor = False
        Me.AxesTab.Name = "AxesTab"
        '
        'AxesHeaderPanel
        '
        Me.AxesHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxesHeaderPanel.TabIndex = 0
        Me.AxesHeaderPanel.Name = "AxesHeaderPanel"
        '
        'LightingTab
        '
        Me.LightingTab.Controls.Add(Me.SurfaceHeadingUnderline56)
        Me.LightingTab.Controls.Add(Me.SurfaceButton57)
        Me.LightingTab.Controls.Add(Me.SurfaceButton58)
        Me.LightingTab.Controls.Add(Me.SurfaceButton59)
        Me.LightingTab.Controls.Add(Me.SurfaceButton60)
        Me.LightingTab.Controls.Add(Me.SurfaceButton61)
        Me.LightingTab.Controls.Add(Me.SurfaceButton62)
        Me.LightingTab.Controls.Add(Me.SurfaceButton63)
        Me.LightingTab.Controls.Add(Me.SurfaceButton64)
        Me.LightingTab.Controls.Add(Me.SurfaceButton65)
        Me.LightingTab.Controls.Add(Me.SurfacePanel66)
        Me.LightingTab.Controls.Add(Me.SurfacePanel70)
        Me.LightingTab.Controls.Add(Me.SurfacePanel74)
        Me.LightingTab.Controls.Add(Me.SurfacePanel77)
        Me.LightingTab.Controls.Add(Me.SurfacePanel80)
        Me.LightingTab.Controls.Add(Me.OptionsPanel2)
        Me.LightingTab.Controls.Add(Me.XAxisPanel)
        Me.LightingTab.Controls.Add(Me.ZoomPanel)
        Me.LightingTab.AutoScroll = True
        Me.LightingTab.BackColor = System.Drawing.Color.White
        Me.LightingTab.UseVisualStyleBackColor = False
        Me.LightingTab.Name = "LightingTab"
        '
        'LightingHeaderPanel
        '
        Me.LightingHeaderPanel.Controls.Add(Me.ViewHeaderPanel)
        Me.LightingHeaderPanel.Location = New System.Drawing.Point(8, 214)
        Me.LightingHeaderPanel.Size = New System.Drawing.Size(376, 40)
        Me.LightingHeaderPanel.TabIndex = 11
        Me.LightingHeaderPanel.Name = "LightingHeaderPanel"
        '
        'ViewTab
        '
        Me.ViewTab.Controls.Add(Me.ColorPanel)
        Me.ViewTab.Controls.Add(Me.ScalePanel)
        Me.ViewTab.Controls.Add(Me.RangeSection)
        Me.ViewTab.Controls.Add(Me.StylePanel)
        Me.ViewTab.Controls.Add(Me.SurfacePanel)
        Me.ViewTab.Controls.Add(Me.MeshPanel)
        Me.ViewTab.Controls.Add(Me.ShadingPanel)
        Me.ViewTab.Controls.Add(Me.ProjectionPanel)
        Me.ViewTab.Controls.Add(Me.AxesPanel)
        Me.ViewTab.Controls.Add(Me.LegendPanel)
        Me.ViewTab.Controls.Add(Me.ExportPanel)
        Me.ViewTab.Controls.Add(Me.GroupPanel2)
        Me.ViewTab.Controls.Add(Me.GroupPanel3)
        Me.ViewTab.AutoScroll = True
        Me.ViewTab.BackColor = System.Drawing.Color.White
        Me.ViewTab.UseVisualStyleBackColor = False
        Me.ViewTab.Name = "ViewTab"
        '
        'ViewHeaderPanel
        '
        Me.ViewHeaderPanel.Controls.Add(Me.ExportHeaderPanel)
        Me.ViewHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ViewHeaderPanel.TabIndex = 0
        Me.ViewHeaderPanel.Name = "ViewHeaderPanel"
        '
        'ExportTab
        '
        Me.ExportTab.Controls.Add(Me.OptionRadio1)
        Me.ExportTab.Controls.Add(Me.OptionRadio2)
        Me.ExportTab.Controls.Add(Me.OptionRadio3)
        Me.ExportTab.Controls.Add(Me.OptionRadio4)
        Me.ExportTab.Controls.Add(Me.OptionRadio5)
        Me.ExportTab.Controls.Add(Me.OptionRadio6)
        Me.ExportTab.Controls.Add(Me.OptionRadio7)
        Me.ExportTab.Controls.Add(Me.OptionRadio8)
        Me.ExportTab.Controls.Add(Me.OptionRadio9)
        Me.ExportTab.Controls.Add(Me.OptionRadio10)
        Me.ExportTab.Controls.Add(Me.OptionRadio11)
        Me.ExportTab.Controls.Add(Me.OptionRadio12)
        Me.ExportTab.Controls.Add(Me.OptionRadio13)
        Me.ExportTab.Controls.Add(Me.OptionRadio14)
        Me.ExportTab.Controls.Add(Me.OptionRadio15)
        Me.ExportTab.Controls.Add(Me.OptionRadio16)
        Me.ExportTab.Controls.Add(Me.OptionRadio17)
        Me.ExportTab.Controls.Add(Me.OptionRadio18)
        Me.ExportTab.Controls.Add(Me.OptionRadio19)
        Me.ExportTab.Controls.Add(Me.OptionRadio20)
        Me.ExportTab.Controls.Add(Me.OptionRadio21)
        Me.ExportTab.Controls.Add(Me.GroupPanel5)
        Me.ExportTab.Controls.Add(Me.GroupPanel6)
        Me.ExportTab.Controls.Add(Me.GroupPanel7)
        Me.ExportTab.Controls.Add(Me.GroupPanel8)
        Me.ExportTab.Controls.Add(Me.GroupPanel9)
        Me.ExportTab.AutoScroll = True
        Me.ExportTab.BackColor = System.Drawing.Color.White
        Me.ExportTab.UseVisualStyleBackColor = False
        Me.ExportTab.Name = "ExportTab"
        '
        'ExportHeaderPanel
        '
        Me.ExportHeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExportHeaderPanel.TabIndex = 0
        Me.ExportHeaderPanel.Name = "ExportHeaderPanel"
        '
        'HelpTab
        '
        Me.HelpTab.Controls.Add(Me.GroupPanel11)
        Me.HelpTab.Controls.Add(Me.GroupPanel12)
        Me.HelpTab.Controls.Add(Me.GroupPanel13)
        Me.HelpTab.Controls.Add(Me.SurfaceButton07)
        Me.HelpTab.Controls.Add(Me.SurfaceButton082)
        Me.HelpTab.Controls.Add(Me.SurfaceButton09)
        Me.HelpTab.Controls.Add(Me.SurfaceButton10)
        Me.HelpTab.Controls.Add(Me.SurfaceLabel02)
        Me.HelpTab.Controls.Add(Me.SurfaceCheckBox022)
        Me.HelpTab.Controls.Add(Me.SurfacePanel01)
        Me.HelpTab.Controls.Add(Me.SurfacePanel02)
        Me.HelpTab.Controls.Add(Me.SurfacePanel03)
        Me.HelpTab.Controls.Add(Me.SurfacePanel04)
        Me.HelpTab.AutoScroll = True
        Me.HelpTab.BackColor = System.Drawing.Color.White
        Me.HelpTab.UseVisualStyleBackColor = False
        Me.HelpTab.Name = "HelpTab"
        '
        'HelpHeaderPanel
        '
        Me.HelpHeaderPanel.Controls.Add(Me.TitlePanel)
        Me.HelpHeaderPanel.Location = New System.Drawing.Point(8, 260)
        Me.HelpHeaderPanel.Size = New System.Drawing.Size(376, 162)
        Me.HelpHeaderPanel.TabIndex = 12
        Me.HelpHeaderPanel.Name = "HelpHeaderPanel"
        '
        'HintToolTip
        '
        '
        'TitlePanel
        '
        Me.TitlePanel.Controls.Add(Me.TitleLabel)
        Me.TitlePanel.Controls.Add(Me.Label2)
        Me.TitlePanel.Controls.Add(Me.HeadingDivider)
        Me.TitlePanel.Controls.Add(Me.TitleUnderline)
        Me.TitlePanel.Controls.Add(Me.SectionUnderline)
        Me.TitlePanel.Controls.Add(Me.XAxisLabel)
        Me.TitlePanel.Controls.Add(Me.YAxisLabel)
        Me.TitlePanel.Controls.Add(Me.ColorMapComboBox)
        Me.TitlePanel.Controls.Add(Me.ShadingComboBox)
        Me.TitlePanel.Controls.Add(Me.ColorMapLabel)
        Me.TitlePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitlePanel.TabIndex = 0
        Me.TitlePanel.Name = "TitlePanel"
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
        'HeadingDivider
        '
        Me.HeadingDivider.Location = New System.Drawing.Point(8, 32)
        Me.HeadingDivider.Size = New System.Drawing.Size(364, 8)
        Me.HeadingDivider.TabIndex = 2
        Me.HeadingDivider.Name = "HeadingDivider"
        '
        'TitleUnderline
        '
        Me.TitleUnderline.Location = New System.Drawing.Point(8, 46)
        Me.TitleUnderline.Size = New System.Drawing.Size(364, 8)
        Me.TitleUnderline.TabIndex = 3
        Me.TitleUnderline.Name = "TitleUnderline"
        '
        'SectionUnderline
        '
        Me.SectionUnderline.Location = New System.Drawing.Point(8, 60)
        Me.SectionUnderline.Size = New System.Drawing.Size(364, 8)
        Me.SectionUnderline.TabIndex = 4
        Me.SectionUnderline.Name = "SectionUnderline"
        '
        'XAxisLabel
        '
        Me.XAxisLabel.Location = New System.Drawing.Point(8, 74)
        Me.XAxisLabel.Size = New System.Drawing.Size(180, 20)
        Me.XAxisLabel.TabIndex = 5
        Me.XAxisLabel.Name = "XAxisLabel"
        '
        'YAxisLabel
        '
        Me.YAxisLabel.Location = New System.Drawing.Point(196, 74)
        Me.YAxisLabel.Size = New System.Drawing.Size(180, 20)
        Me.YAxisLabel.TabIndex = 6
        Me.YAxisLabel.Name = "YAxisLabel"
        '
        'ColorMapComboBox
        '
        Me.ColorMapComboBox.Location = New System.Drawing.Point(8, 100)
        Me.ColorMapComboBox.Size = New System.Drawing.Size(180, 22)
        Me.ColorMapComboBox.TabIndex = 7
        Me.ColorMapComboBox.Name = "ColorMapComboBox"
        '
        'ShadingComboBox
        '
        Me.ShadingComboBox.Location = New System.Drawing.Point(196, 100)
        Me.ShadingComboBox.Size = New System.Drawing.Size(180, 22)
        Me.ShadingComboBox.TabIndex = 8
        Me.ShadingComboBox.Name = "ShadingComboBox"
        '
        'ColorMapLabel
        '
        Me.ColorMapLabel.Location = New System.Drawing.Point(8, 128)
        Me.ColorMapLabel.Size = New System.Drawing.Size(180, 20)
        Me.ColorMapLabel.TabIndex = 9
        Me.ColorMapLabel.Name = "ColorMapLabel"
        '
        'ColorMapPanel
        '
        Me.ColorMapPanel.Controls.Add(Me.ShowGridCheckBox)
        Me.ColorMapPanel.Controls.Add(Me.ShowContoursCheckBox)
        Me.ColorMapPanel.Controls.Add(Me.ProjectionComboBox)
        Me.ColorMapPanel.Controls.Add(Me.ApplyButton)
        Me.ColorMapPanel.Location = New System.Drawing.Point(8, 428)
        Me.ColorMapPanel.Size = New System.Drawing.Size(376, 74)
        Me.ColorMapPanel.TabIndex = 13
        Me.ColorMapPanel.Name = "ColorMapPanel"
        '
        'ShowGridCheckBox
        '
        Me.ShowGridCheckBox.Location = New System.Drawing.Point(8, 6)
        Me.ShowGridCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowGridCheckBox.TabIndex = 0
        Me.ShowGridCheckBox.Name = "ShowGridCheckBox"
        '
        'ShowContoursCheckBox
        '
        Me.ShowContoursCheckBox.Location = New System.Drawing.Point(196, 6)
        Me.ShowContoursCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowContoursCheckBox.TabIndex = 1
        Me.ShowContoursCheckBox.Name = "ShowContoursCheckBox"
        '
        'ProjectionComboBox
        '
        Me.ProjectionComboBox.Location = New System.Drawing.Point(8, 34)
        Me.ProjectionComboBox.Size = New System.Drawing.Size(180, 22)
        Me.ProjectionComboBox.TabIndex = 2
        Me.ProjectionComboBox.Name = "ProjectionComboBox"
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(196, 34)
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 3
        Me.ApplyButton.Name = "ApplyButton"
        '
        'SettingsPanel
        '
        Me.SettingsPanel.Controls.Add(Me.WireframeCheckBox)
        Me.SettingsPanel.Controls.Add(Me.SmoothCheckBox)
        Me.SettingsPanel.Controls.Add(Me.ResolutionComboBox)
        Me.SettingsPanel.Controls.Add(Me.ResetViewButton)
        Me.SettingsPanel.Controls.Add(Me.LightSourceComboBox)
        Me.SettingsPanel.Controls.Add(Me.LightColorButton)
        Me.SettingsPanel.Controls.Add(Me.BackgroundColorButton)
        Me.SettingsPanel.Controls.Add(Me.ShowLightCheckBox)
        Me.SettingsPanel.Location = New System.Drawing.Point(8, 508)
        Me.SettingsPanel.Size = New System.Drawing.Size(376, 138)
        Me.SettingsPanel.TabIndex = 14
        Me.SettingsPanel.Name = "SettingsPanel"
        '
        'WireframeCheckBox
        '
        Me.WireframeCheckBox.Location = New System.Drawing.Point(8, 6)
        Me.WireframeCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.WireframeCheckBox.TabIndex = 0
        Me.WireframeCheckBox.Name = "WireframeCheckBox"
        '
        'SmoothCheckBox
        '
        Me.SmoothCheckBox.Location = New System.Drawing.Point(196, 6)
        Me.SmoothCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.SmoothCheckBox.TabIndex = 1
        Me.SmoothCheckBox.Name = "SmoothCheckBox"
        '
        'ResolutionComboBox
        '
        Me.ResolutionComboBox.Location = New System.Drawing.Point(8, 34)
        Me.ResolutionComboBox.Size = New System.Drawing.Size(180, 22)
        Me.ResolutionComboBox.TabIndex = 2
        Me.ResolutionComboBox.Name = "ResolutionComboBox"
        '
        'ResetViewButton
        '
        Me.ResetViewButton.Location = New System.Drawing.Point(196, 34)
        Me.ResetViewButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetViewButton.TabIndex = 3
        Me.ResetViewButton.Name = "ResetViewButton"
        '
        'LightSourceComboBox
        '
        Me.LightSourceComboBox.Location = New System.Drawing.Point(8, 66)
        Me.LightSourceComboBox.Size = New System.Drawing.Size(180, 22)
        Me.LightSourceComboBox.TabIndex = 4
        Me.LightSourceComboBox.Name = "LightSourceComboBox"
        '
        'LightColorButton
        '
        Me.LightColorButton.Location = New System.Drawing.Point(196, 66)
        Me.LightColorButton.Size = New System.Drawing.Size(90, 26)
        Me.LightColorButton.TabIndex = 5
        Me.LightColorButton.Name = "LightColorButton"
        '
        'BackgroundColorButton
        '
        Me.BackgroundColorButton.Location = New System.Drawing.Point(8, 98)
        Me.BackgroundColorButton.Size = New System.Drawing.Size(90, 26)
        Me.BackgroundColorButton.TabIndex = 6
        Me.BackgroundColorButton.Name = "BackgroundColorButton"
        '
        'ShowLightCheckBox
        '
        Me.ShowLightCheckBox.Location = New System.Drawing.Point(196, 98)
        Me.ShowLightCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowLightCheckBox.TabIndex = 7
        Me.ShowLightCheckBox.Name = "ShowLightCheckBox"
        '
        'ShowAxesCheckBox
        '
        Me.ShowAxesCheckBox.Location = New System.Drawing.Point(8, 8)
        Me.ShowAxesCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowAxesCheckBox.TabIndex = 0
        Me.ShowAxesCheckBox.Name = "ShowAxesCheckBox"
        '
        'ExportImageButton
        '
        Me.ExportImageButton.Location = New System.Drawing.Point(196, 8)
        Me.ExportImageButton.Size = New System.Drawing.Size(90, 26)
        Me.ExportImageButton.TabIndex = 1
        Me.ExportImageButton.Name = "ExportImageButton"
        '
        'ExportDataButton
        '
        Me.ExportDataButton.Location = New System.Drawing.Point(8, 40)
        Me.ExportDataButton.Size = New System.Drawing.Size(90, 26)
        Me.ExportDataButton.TabIndex = 2
        Me.ExportDataButton.Name = "ExportDataButton"
        '
        'ExportFormatComboBox
        '
        Me.ExportFormatComboBox.Location = New System.Drawing.Point(196, 40)
        Me.ExportFormatComboBox.Size = New System.Drawing.Size(180, 22)
        Me.ExportFormatComboBox.TabIndex = 3
        Me.ExportFormatComboBox.Name = "ExportFormatComboBox"
        '
        'TransparentCheckBox
        '
        Me.TransparentCheckBox.Location = New System.Drawing.Point(8, 72)
        Me.TransparentCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.TransparentCheckBox.TabIndex = 4
        Me.TransparentCheckBox.Name = "TransparentCheckBox"
        '
        'XAxisScaleComboBox
        '
        Me.XAxisScaleComboBox.Location = New System.Drawing.Point(196, 72)
        Me.XAxisScaleComboBox.Size = New System.Drawing.Size(180, 22)
        Me.XAxisScaleComboBox.TabIndex = 5
        Me.XAxisScaleComboBox.Name = "XAxisScaleComboBox"
        '
        'YAxisScaleComboBox
        '
        Me.YAxisScaleComboBox.Location = New System.Drawing.Point(8, 100)
        Me.YAxisScaleComboBox.Size = New System.Drawing.Size(180, 22)
        Me.YAxisScaleComboBox.TabIndex = 6
        Me.YAxisScaleComboBox.Name = "YAxisScaleComboBox"
        '
        'LogScaleCheckBox
        '
        Me.LogScaleCheckBox.Location = New System.Drawing.Point(196, 100)
        Me.LogScaleCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.LogScaleCheckBox.TabIndex = 7
        Me.LogScaleCheckBox.Name = "LogScaleCheckBox"
        '
        'InvertAxisCheckBox
        '
        Me.InvertAxisCheckBox.Location = New System.Drawing.Point(8, 128)
        Me.InvertAxisCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.InvertAxisCheckBox.TabIndex = 8
        Me.InvertAxisCheckBox.Name = "InvertAxisCheckBox"
        '
        'ZAxisScaleComboBox
        '
        Me.ZAxisScaleComboBox.Location = New System.Drawing.Point(196, 128)
        Me.ZAxisScaleComboBox.Size = New System.Drawing.Size(180, 22)
        Me.ZAxisScaleComboBox.TabIndex = 9
        Me.ZAxisScaleComboBox.Name = "ZAxisScaleComboBox"
        '
        'RandomizeButton
        '
        Me.RandomizeButton.Location = New System.Drawing.Point(8, 156)
        Me.RandomizeButton.Size = New System.Drawing.Size(90, 26)
        Me.RandomizeButton.TabIndex = 10
        Me.RandomizeButton.Name = "RandomizeButton"
        '
        'ShowLegendCheckBox
        '
        Me.ShowLegendCheckBox.Location = New System.Drawing.Point(196, 156)
        Me.ShowLegendCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowLegendCheckBox.TabIndex = 11
        Me.ShowLegendCheckBox.Name = "ShowLegendCheckBox"
        '
        'ShowTitleCheckBox
        '
        Me.ShowTitleCheckBox.Location = New System.Drawing.Point(8, 188)
        Me.ShowTitleCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowTitleCheckBox.TabIndex = 12
        Me.ShowTitleCheckBox.Name = "ShowTitleCheckBox"
        '
        'ShowBorderCheckBox
        '
        Me.ShowBorderCheckBox.Location = New System.Drawing.Point(196, 188)
        Me.ShowBorderCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowBorderCheckBox.TabIndex = 13
        Me.ShowBorderCheckBox.Name = "ShowBorderCheckBox"
        '
        'ShowGridLinesCheckBox
        '
        Me.ShowGridLinesCheckBox.Location = New System.Drawing.Point(8, 216)
        Me.ShowGridLinesCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShowGridLinesCheckBox.TabIndex = 14
        Me.ShowGridLinesCheckBox.Name = "ShowGridLinesCheckBox"
        '
        'DoubleSidedCheckBox
        '
        Me.DoubleSidedCheckBox.Location = New System.Drawing.Point(196, 216)
        Me.DoubleSidedCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.DoubleSidedCheckBox.TabIndex = 15
        Me.DoubleSidedCheckBox.Name = "DoubleSidedCheckBox"
        '
        'ShadowCheckBox
        '
        Me.ShadowCheckBox.Location = New System.Drawing.Point(8, 244)
        Me.ShadowCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.ShadowCheckBox.TabIndex = 16
        Me.ShadowCheckBox.Name = "ShadowCheckBox"
        '
        'AntialiasCheckBox
        '
        Me.AntialiasCheckBox.Location = New System.Drawing.Point(196, 244)
        Me.AntialiasCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.AntialiasCheckBox.TabIndex = 17
        Me.AntialiasCheckBox.Name = "AntialiasCheckBox"
        '
        'EnableZoomCheckBox
        '
        Me.EnableZoomCheckBox.Location = New System.Drawing.Point(8, 272)
        Me.EnableZoomCheckBox.Size = New System.Drawing.Size(180, 22)
        Me.EnableZoomCheckBox.TabIndex = 18
        Me.EnableZoomCheckBox.Name = "EnableZoomCheckBox"
        '
        'FirstLabel
        '
        Me.FirstLabel.Location = New System.Drawing.Point(196, 272)
        Me.FirstLabel.Size = New System.Drawing.Size(180, 20)
        Me.FirstLabel.TabIndex = 19
        Me.FirstLabel.Name = "FirstLabel"
        '
        'SecondLabel
        '
        Me.SecondLabel.Location = New System.Drawing.Point(8, 300)
        Me.SecondLabel.Size = New System.Drawing.Size(180, 20)
        Me.SecondLabel.TabIndex = 20
        Me.SecondLabel.Name = "SecondLabel"
        '
        'ThirdLabel
        '
        Me.ThirdLabel.Location = New System.Drawing.Point(196, 300)
        Me.ThirdLabel.Size = New System.Drawing.Size(180, 20)
        Me.ThirdLabel.TabIndex = 21
        Me.ThirdLabel.Name = "ThirdLabel"
        '
        'FourthLabel
        '
        Me.FourthLabel.Location = New System.Drawing.Point(8, 326)
        Me.FourthLabel.Size = New System.Drawing.Size(180, 20)
        Me.FourthLabel.TabIndex = 22
        Me.FourthLabel.Name = "FourthLabel"
        '
        'OptionsPanel4
        '
        Me.OptionsPanel4.Controls.Add(Me.TitleUnderline2)
        Me.OptionsPanel4.Location = New System.Drawing.Point(8, 352)
        Me.OptionsPanel4.Size = New System.Drawing.Size(376, 40)
        Me.OptionsPanel4.TabIndex = 23
        Me.OptionsPanel4.Name = "OptionsPanel4"
        '
        'TitleUnderline2
        '
        Me.TitleUnderline2.Location = New System.Drawing.Point(8, 6)
        Me.TitleUnderline2.Size = New System.Drawing.Size(364, 8)
        Me.TitleUnderline2.TabIndex = 0
        Me.TitleUnderline2.Name = "TitleUnderline2"
        '
        'SettingsPanel2
        '
        Me.SettingsPanel2.Controls.Add(Me.SettingsUnderline)
        Me.SettingsPanel2.Controls.Add(Me.FirstRadioButton)
        Me.SettingsPanel2.Controls.Add(Me.FifthLabel)
        Me.SettingsPanel2.Controls.Add(Me.SecondRadioButton)
        Me.SettingsPanel2.Controls.Add(Me.ShapeHolder)
        Me.SettingsPanel2.Controls.Add(Me.SurfaceCheckBox01)
        Me.SettingsPanel2.Controls.Add(Me.SurfaceCheckBox02)
        Me.SettingsPanel2.Controls.Add(Me.SurfaceCheckBox03)
        Me.SettingsPanel2.Controls.Add(Me.SurfaceCheckBox04)
        Me.SettingsPanel2.Location = New System.Drawing.Point(8, 398)
        Me.SettingsPanel2.Size = New System.Drawing.Size(376, 206)
        Me.SettingsPanel2.TabIndex = 24
        Me.SettingsPanel2.Name = "SettingsPanel2"
        '
        'SettingsUnderline
        '
        Me.SettingsUnderline.Location = New System.Drawing.Point(8, 6)
        Me.SettingsUnderline.Size = New System.Drawing.Size(364, 8)
        Me.SettingsUnderline.TabIndex = 0
        Me.SettingsUnderline.Name = "SettingsUnderline"
        '
        'FirstRadioButton
        '
        Me.FirstRadioButton.Location = New System.Drawing.Point(8, 20)
        Me.FirstRadioButton.Size = New System.Drawing.Size(180, 22)
        Me.FirstRadioButton.TabIndex = 1
        Me.FirstRadioButton.Name = "FirstRadioButton"
        '
        'FifthLabel
        '
        Me.FifthLabel.Location = New System.Drawing.Point(196, 20)
        Me.FifthLabel.Size = New System.Drawing.Size(180, 20)
        Me.FifthLabel.TabIndex = 2
        Me.FifthLabel.Name = "FifthLabel"
        '
        'SecondRadioButton
        '
        Me.SecondRadioButton.Location = New System.Drawing.Point(8, 48)
        Me.SecondRadioButton.Size = New System.Drawing.Size(180, 22)
        Me.SecondRadioButton.TabIndex = 3
        Me.SecondRadioButton.Name = "SecondRadioButton"
        '
        'FrameRectangle
        '
        Me.FrameRectangle.Location = New System.Drawing.Point(4, 4)
        Me.FrameRectangle.Size = New System.Drawing.Size(300, 40)
        '
        'ShapeHolder
        '
        Me.ShapeHolder.Location = New System.Drawing.Point(8, 76)
        Me.ShapeHolder.Size = New System.Drawing.Size(364, 60)
        Me.ShapeHolder.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.FrameRectangle})
        Me.ShapeHolder.TabIndex = 4
        Me.ShapeHolder.Name = "ShapeHolder"
        '
        'SurfaceCheckBox01
        '
        Me.SurfaceCheckBox01.Location = New System.Drawing.Point(8, 142)
        Me.SurfaceCheckBox01.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox01.TabIndex = 5
        Me.SurfaceCheckBox01.Name = "SurfaceCheckBox01"
        '
        'SurfaceCheckBox02
        '
        Me.SurfaceCheckBox02.Location = New System.Drawing.Point(196, 142)
        Me.SurfaceCheckBox02.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox02.TabIndex = 6
        Me.SurfaceCheckBox02.Name = "SurfaceCheckBox02"
        '
        'SurfaceCheckBox03
        '
        Me.SurfaceCheckBox03.Location = New System.Drawing.Point(8, 170)
        Me.SurfaceCheckBox03.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox03.TabIndex = 7
        Me.SurfaceCheckBox03.Name = "SurfaceCheckBox03"
        '
        'SurfaceCheckBox04
        '
        Me.SurfaceCheckBox04.Location = New System.Drawing.Point(196, 170)
        Me.SurfaceCheckBox04.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox04.TabIndex = 8
        Me.SurfaceCheckBox04.Name = "SurfaceCheckBox04"
        '
        'SurfacePanel05
        '
        Me.SurfacePanel05.Controls.Add(Me.SurfaceButton06)
        Me.SurfacePanel05.Controls.Add(Me.SurfaceComboBox07)
        Me.SurfacePanel05.Controls.Add(Me.SurfaceButton08)
        Me.SurfacePanel05.Controls.Add(Me.SurfaceComboBox09)
        Me.SurfacePanel05.Controls.Add(Me.SurfaceCheckBox10)
        Me.SurfacePanel05.Controls.Add(Me.SurfaceCheckBox11)
        Me.SurfacePanel05.Location = New System.Drawing.Point(8, 610)
        Me.SurfacePanel05.Size = New System.Drawing.Size(376, 106)
        Me.SurfacePanel05.TabIndex = 25
        Me.SurfacePanel05.Name = "SurfacePanel05"
        '
        'SurfaceButton06
        '
        Me.SurfaceButton06.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceButton06.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton06.TabIndex = 0
        Me.SurfaceButton06.Name = "SurfaceButton06"
        '
        'SurfaceComboBox07
        '
        Me.SurfaceComboBox07.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceComboBox07.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox07.TabIndex = 1
        Me.SurfaceComboBox07.Name = "SurfaceComboBox07"
        '
        'SurfaceButton08
        '
        Me.SurfaceButton08.Location = New System.Drawing.Point(8, 38)
        Me.SurfaceButton08.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton08.TabIndex = 2
        Me.SurfaceButton08.Name = "SurfaceButton08"
        '
        'SurfaceComboBox09
        '
        Me.SurfaceComboBox09.Location = New System.Drawing.Point(196, 38)
        Me.SurfaceComboBox09.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox09.TabIndex = 3
        Me.SurfaceComboBox09.Name = "SurfaceComboBox09"
        '
        'SurfaceCheckBox10
        '
        Me.SurfaceCheckBox10.Location = New System.Drawing.Point(8, 70)
        Me.SurfaceCheckBox10.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox10.TabIndex = 4
        Me.SurfaceCheckBox10.Name = "SurfaceCheckBox10"
        '
        'SurfaceCheckBox11
        '
        Me.SurfaceCheckBox11.Location = New System.Drawing.Point(196, 70)
        Me.SurfaceCheckBox11.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox11.TabIndex = 5
        Me.SurfaceCheckBox11.Name = "SurfaceCheckBox11"
        '
        'SurfaceCheckBox12
        '
        Me.SurfaceCheckBox12.Location = New System.Drawing.Point(8, 8)
        Me.SurfaceCheckBox12.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox12.TabIndex = 0
        Me.SurfaceCheckBox12.Name = "SurfaceCheckBox12"
        '
        'SurfacePanel13
        '
        Me.SurfacePanel13.Controls.Add(Me.SurfaceCheckBox14)
        Me.SurfacePanel13.Controls.Add(Me.SurfaceCheckBox15)
        Me.SurfacePanel13.Controls.Add(Me.SurfaceButton16)
        Me.SurfacePanel13.Controls.Add(Me.SurfaceButton17)
        Me.SurfacePanel13.Controls.Add(Me.SurfaceButton18)
        Me.SurfacePanel13.Controls.Add(Me.SurfaceButton19)
        Me.SurfacePanel13.Controls.Add(Me.SurfaceButton20)
        Me.SurfacePanel13.Controls.Add(Me.SurfaceButton21)
        Me.SurfacePanel13.Controls.Add(Me.SurfaceOrangeButton23)
        Me.SurfacePanel13.Location = New System.Drawing.Point(8, 36)
        Me.SurfacePanel13.Size = New System.Drawing.Size(376, 170)
        Me.SurfacePanel13.TabIndex = 1
        Me.SurfacePanel13.Name = "SurfacePanel13"
        '
        'SurfaceCheckBox14
        '
        Me.SurfaceCheckBox14.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceCheckBox14.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox14.TabIndex = 0
        Me.SurfaceCheckBox14.Name = "SurfaceCheckBox14"
        '
        'SurfaceCheckBox15
        '
        Me.SurfaceCheckBox15.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceCheckBox15.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox15.TabIndex = 1
        Me.SurfaceCheckBox15.Name = "SurfaceCheckBox15"
        '
        'SurfaceButton16
        '
        Me.SurfaceButton16.Location = New System.Drawing.Point(8, 34)
        Me.SurfaceButton16.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton16.TabIndex = 2
        Me.SurfaceButton16.Name = "SurfaceButton16"
        '
        'SurfaceButton17
        '
        Me.SurfaceButton17.Location = New System.Drawing.Point(196, 34)
        Me.SurfaceButton17.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton17.TabIndex = 3
        Me.SurfaceButton17.Name = "SurfaceButton17"
        '
        'SurfaceButton18
        '
        Me.SurfaceButton18.Location = New System.Drawing.Point(8, 66)
        Me.SurfaceButton18.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton18.TabIndex = 4
        Me.SurfaceButton18.Name = "SurfaceButton18"
        '
        'SurfaceButton19
        '
        Me.SurfaceButton19.Location = New System.Drawing.Point(196, 66)
        Me.SurfaceButton19.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton19.TabIndex = 5
        Me.SurfaceButton19.Name = "SurfaceButton19"
        '
        'SurfaceButton20
        '
        Me.SurfaceButton20.Location = New System.Drawing.Point(8, 98)
        Me.SurfaceButton20.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton20.TabIndex = 6
        Me.SurfaceButton20.Name = "SurfaceButton20"
        '
        'SurfaceButton21
        '
        Me.SurfaceButton21.Location = New System.Drawing.Point(196, 98)
        Me.SurfaceButton21.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton21.TabIndex = 7
        Me.SurfaceButton21.Name = "SurfaceButton21"
        '
        'SurfaceTabPage22
        '
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceLabel08)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceLabel09)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfacePanel052)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfacePanel06)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfacePanel07)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfacePanel08)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceComboBox14)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceComboBox15)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceLabel15)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceSpinBox)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceLabel16)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceComboBox16)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceLabel17)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceComboBox17)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceLabel18)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceComboBox18)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceLabel19)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceComboBox19)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfacePanel09)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceSplitter)
        Me.SurfaceTabPage22.Controls.Add(Me.SurfaceBorderPanel)
        Me.SurfaceTabPage22.AutoScroll = True
        Me.SurfaceTabPage22.BackColor = System.Drawing.Color.White
        Me.SurfaceTabPage22.UseVisualStyleBackColor = False
        Me.SurfaceTabPage22.Name = "SurfaceTabPage22"
        '
        'SurfaceOrangeButton23
        '
        Me.SurfaceOrangeButton23.Location = New System.Drawing.Point(8, 130)
        Me.SurfaceOrangeButton23.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceOrangeButton23.TabIndex = 8
        Me.SurfaceOrangeButton23.Name = "SurfaceOrangeButton23"
        '
        'SurfaceTopLabelPanel24
        '
        Me.SurfaceTopLabelPanel24.Controls.Add(Me.SurfaceTopLabelPanel26)
        Me.SurfaceTopLabelPanel24.Location = New System.Drawing.Point(8, 212)
        Me.SurfaceTopLabelPanel24.Size = New System.Drawing.Size(376, 172)
        Me.SurfaceTopLabelPanel24.TabIndex = 2
        Me.SurfaceTopLabelPanel24.Name = "SurfaceTopLabelPanel24"
        '
        'SurfaceTabPage25
        '
        Me.SurfaceTabPage25.Controls.Add(Me.SurfacePanel10)
        Me.SurfaceTabPage25.Controls.Add(Me.SurfaceCurvedPanel)
        Me.SurfaceTabPage25.Controls.Add(Me.MainPanel)
        Me.SurfaceTabPage25.Controls.Add(Me.OptionsPanel3)
        Me.SurfaceTabPage25.Controls.Add(Me.FooterPanel)
        Me.SurfaceTabPage25.Controls.Add(Me.LegendPanel2)
        Me.SurfaceTabPage25.Controls.Add(Me.ControlsPanel)
        Me.SurfaceTabPage25.Controls.Add(Me.StatusPanel)
        Me.SurfaceTabPage25.Controls.Add(Me.AxisLabelThree)
        Me.SurfaceTabPage25.Controls.Add(Me.AxisLabelFour)
        Me.SurfaceTabPage25.Controls.Add(Me.AxisLabelFive)
        Me.SurfaceTabPage25.Controls.Add(Me.AxisLabelSix)
        Me.SurfaceTabPage25.Controls.Add(Me.StepSpinOne)
        Me.SurfaceTabPage25.Controls.Add(Me.StepSpinTwo)
        Me.SurfaceTabPage25.Controls.Add(Me.StepSpinThree)
        Me.SurfaceTabPage25.Controls.Add(Me.StepSpinFour)
        Me.SurfaceTabPage25.AutoScroll = True
        Me.SurfaceTabPage25.BackColor = System.Drawing.Color.White
        Me.SurfaceTabPage25.UseVisualStyleBackColor = False
        Me.SurfaceTabPage25.Name = "SurfaceTabPage25"
        '
        'SurfaceTopLabelPanel26
        '
        Me.SurfaceTopLabelPanel26.Controls.Add(Me.SurfaceCheckBox27)
        Me.SurfaceTopLabelPanel26.Controls.Add(Me.SurfaceCheckBox28)
        Me.SurfaceTopLabelPanel26.Controls.Add(Me.SurfaceCheckBox29)
        Me.SurfaceTopLabelPanel26.Controls.Add(Me.SurfaceCheckBox30)
        Me.SurfaceTopLabelPanel26.Controls.Add(Me.SurfaceCheckBox31)
        Me.SurfaceTopLabelPanel26.Controls.Add(Me.SurfaceCheckBox32)
        Me.SurfaceTopLabelPanel26.Controls.Add(Me.SurfaceCheckBox33)
        Me.SurfaceTopLabelPanel26.Controls.Add(Me.SurfaceCheckBox34)
        Me.SurfaceTopLabelPanel26.Controls.Add(Me.SurfaceCheckBox35)
        Me.SurfaceTopLabelPanel26.Controls.Add(Me.SurfaceCheckBox36)
        Me.SurfaceTopLabelPanel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SurfaceTopLabelPanel26.TabIndex = 0
        Me.SurfaceTopLabelPanel26.Name = "SurfaceTopLabelPanel26"
        '
        'SurfaceCheckBox27
        '
        Me.SurfaceCheckBox27.Location = New System.Drawing.Point(8, 24)
        Me.SurfaceCheckBox27.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox27.TabIndex = 0
        Me.SurfaceCheckBox27.Name = "SurfaceCheckBox27"
        '
        'SurfaceCheckBox28
        '
        Me.SurfaceCheckBox28.Location = New System.Drawing.Point(196, 24)
        Me.SurfaceCheckBox28.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox28.TabIndex = 1
        Me.SurfaceCheckBox28.Name = "SurfaceCheckBox28"
        '
        'SurfaceCheckBox29
        '
        Me.SurfaceCheckBox29.Location = New System.Drawing.Point(8, 52)
        Me.SurfaceCheckBox29.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox29.TabIndex = 2
        Me.SurfaceCheckBox29.Name = "SurfaceCheckBox29"
        '
        'SurfaceCheckBox30
        '
        Me.SurfaceCheckBox30.Location = New System.Drawing.Point(196, 52)
        Me.SurfaceCheckBox30.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox30.TabIndex = 3
        Me.SurfaceCheckBox30.Name = "SurfaceCheckBox30"
        '
        'SurfaceCheckBox31
        '
        Me.SurfaceCheckBox31.Location = New System.Drawing.Point(8, 80)
        Me.SurfaceCheckBox31.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox31.TabIndex = 4
        Me.SurfaceCheckBox31.Name = "SurfaceCheckBox31"
        '
        'SurfaceCheckBox32
        '
        Me.SurfaceCheckBox32.Location = New System.Drawing.Point(196, 80)
        Me.SurfaceCheckBox32.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox32.TabIndex = 5
        Me.SurfaceCheckBox32.Name = "SurfaceCheckBox32"
        '
        'SurfaceCheckBox33
        '
        Me.SurfaceCheckBox33.Location = New System.Drawing.Point(8, 108)
        Me.SurfaceCheckBox33.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox33.TabIndex = 6
        Me.SurfaceCheckBox33.Name = "SurfaceCheckBox33"
        '
        'SurfaceCheckBox34
        '
        Me.SurfaceCheckBox34.Location = New System.Drawing.Point(196, 108)
        Me.SurfaceCheckBox34.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox34.TabIndex = 7
        Me.SurfaceCheckBox34.Name = "SurfaceCheckBox34"
        '
        'SurfaceCheckBox35
        '
        Me.SurfaceCheckBox35.Location = New System.Drawing.Point(8, 136)
        Me.SurfaceCheckBox35.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox35.TabIndex = 8
        Me.SurfaceCheckBox35.Name = "SurfaceCheckBox35"
        '
        'SurfaceCheckBox36
        '
        Me.SurfaceCheckBox36.Location = New System.Drawing.Point(196, 136)
        Me.SurfaceCheckBox36.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox36.TabIndex = 9
        Me.SurfaceCheckBox36.Name = "SurfaceCheckBox36"
        '
        'SurfaceCheckBox37
        '
        Me.SurfaceCheckBox37.Location = New System.Drawing.Point(8, 390)
        Me.SurfaceCheckBox37.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox37.TabIndex = 3
        Me.SurfaceCheckBox37.Name = "SurfaceCheckBox37"
        '
        'SurfaceCheckBox38
        '
        Me.SurfaceCheckBox38.Location = New System.Drawing.Point(196, 390)
        Me.SurfaceCheckBox38.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox38.TabIndex = 4
        Me.SurfaceCheckBox38.Name = "SurfaceCheckBox38"
        '
        'SurfaceCheckBox39
        '
        Me.SurfaceCheckBox39.Location = New System.Drawing.Point(8, 418)
        Me.SurfaceCheckBox39.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox39.TabIndex = 5
        Me.SurfaceCheckBox39.Name = "SurfaceCheckBox39"
        '
        'SurfaceCheckBox40
        '
        Me.SurfaceCheckBox40.Location = New System.Drawing.Point(196, 418)
        Me.SurfaceCheckBox40.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox40.TabIndex = 6
        Me.SurfaceCheckBox40.Name = "SurfaceCheckBox40"
        '
        'SurfaceCheckBox41
        '
        Me.SurfaceCheckBox41.Location = New System.Drawing.Point(8, 446)
        Me.SurfaceCheckBox41.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox41.TabIndex = 7
        Me.SurfaceCheckBox41.Name = "SurfaceCheckBox41"
        '
        'SurfacePanel42
        '
        Me.SurfacePanel42.Controls.Add(Me.SurfaceSplitButton43)
        Me.SurfacePanel42.Controls.Add(Me.SurfaceSplitButton44)
        Me.SurfacePanel42.Controls.Add(Me.SurfaceSplitButton45)
        Me.SurfacePanel42.Controls.Add(Me.SurfaceSplitButton46)
        Me.SurfacePanel42.Controls.Add(Me.SurfaceSplitButton47)
        Me.SurfacePanel42.Controls.Add(Me.SurfaceSplitButton48)
        Me.SurfacePanel42.Location = New System.Drawing.Point(8, 474)
        Me.SurfacePanel42.Size = New System.Drawing.Size(376, 110)
        Me.SurfacePanel42.TabIndex = 8
        Me.SurfacePanel42.Name = "SurfacePanel42"
        '
        'SurfaceSplitButton43
        '
        Me.SurfaceSplitButton43.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceSplitButton43.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceSplitButton43.TabIndex = 0
        Me.SurfaceSplitButton43.Name = "SurfaceSplitButton43"
        '
        'SurfaceSplitButton44
        '
        Me.SurfaceSplitButton44.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceSplitButton44.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceSplitButton44.TabIndex = 1
        Me.SurfaceSplitButton44.Name = "SurfaceSplitButton44"
        '
        'SurfaceSplitButton45
        '
        Me.SurfaceSplitButton45.Location = New System.Drawing.Point(8, 38)
        Me.SurfaceSplitButton45.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceSplitButton45.TabIndex = 2
        Me.SurfaceSplitButton45.Name = "SurfaceSplitButton45"
        '
        'SurfaceSplitButton46
        '
        Me.SurfaceSplitButton46.Location = New System.Drawing.Point(196, 38)
        Me.SurfaceSplitButton46.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceSplitButton46.TabIndex = 3
        Me.SurfaceSplitButton46.Name = "SurfaceSplitButton46"
        '
        'SurfaceSplitButton47
        '
        Me.SurfaceSplitButton47.Location = New System.Drawing.Point(8, 70)
        Me.SurfaceSplitButton47.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceSplitButton47.TabIndex = 4
        Me.SurfaceSplitButton47.Name = "SurfaceSplitButton47"
        '
        'SurfaceSplitButton48
        '
        Me.SurfaceSplitButton48.Location = New System.Drawing.Point(196, 70)
        Me.SurfaceSplitButton48.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceSplitButton48.TabIndex = 5
        Me.SurfaceSplitButton48.Name = "SurfaceSplitButton48"
        '
        'SurfacePanel49
        '
        Me.SurfacePanel49.Controls.Add(Me.SurfacePanel50)
        Me.SurfacePanel49.Location = New System.Drawing.Point(8, 590)
        Me.SurfacePanel49.Size = New System.Drawing.Size(376, 54)
        Me.SurfacePanel49.TabIndex = 9
        Me.SurfacePanel49.Name = "SurfacePanel49"
        '
        'SurfacePanel50
        '
        Me.SurfacePanel50.Controls.Add(Me.SurfacePanel51)
        Me.SurfacePanel50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SurfacePanel50.TabIndex = 0
        Me.SurfacePanel50.Name = "SurfacePanel50"
        '
        'SurfacePanel51
        '
        Me.SurfacePanel51.Controls.Add(Me.SurfaceLabel52)
        Me.SurfacePanel51.Controls.Add(Me.SurfaceLabel53)
        Me.SurfacePanel51.Controls.Add(Me.SurfaceHeadingUnderline54)
        Me.SurfacePanel51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SurfacePanel51.TabIndex = 0
        Me.SurfacePanel51.Name = "SurfacePanel51"
        '
        'SurfaceLabel52
        '
        Me.SurfaceLabel52.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceLabel52.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel52.TabIndex = 0
        Me.SurfaceLabel52.Name = "SurfaceLabel52"
        '
        'SurfaceLabel53
        '
        Me.SurfaceLabel53.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceLabel53.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel53.TabIndex = 1
        Me.SurfaceLabel53.Name = "SurfaceLabel53"
        '
        'SurfaceHeadingUnderline54
        '
        Me.SurfaceHeadingUnderline54.Location = New System.Drawing.Point(8, 32)
        Me.SurfaceHeadingUnderline54.Size = New System.Drawing.Size(364, 8)
        Me.SurfaceHeadingUnderline54.TabIndex = 2
        Me.SurfaceHeadingUnderline54.Name = "SurfaceHeadingUnderline54"
        '
        'SurfacePanel55
        '
        Me.SurfacePanel55.Location = New System.Drawing.Point(8, 650)
        Me.SurfacePanel55.Size = New System.Drawing.Size(376, 40)
        Me.SurfacePanel55.TabIndex = 10
        Me.SurfacePanel55.Name = "SurfacePanel55"
        '
        'SurfaceHeadingUnderline56
        '
        Me.SurfaceHeadingUnderline56.Location = New System.Drawing.Point(8, 8)
        Me.SurfaceHeadingUnderline56.Size = New System.Drawing.Size(364, 8)
        Me.SurfaceHeadingUnderline56.TabIndex = 0
        Me.SurfaceHeadingUnderline56.Name = "SurfaceHeadingUnderline56"
        '
        'SurfaceButton57
        '
        Me.SurfaceButton57.Location = New System.Drawing.Point(8, 22)
        Me.SurfaceButton57.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton57.TabIndex = 1
        Me.SurfaceButton57.Name = "SurfaceButton57"
        '
        'SurfaceButton58
        '
        Me.SurfaceButton58.Location = New System.Drawing.Point(196, 22)
        Me.SurfaceButton58.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton58.TabIndex = 2
        Me.SurfaceButton58.Name = "SurfaceButton58"
        '
        'SurfaceButton59
        '
        Me.SurfaceButton59.Location = New System.Drawing.Point(8, 54)
        Me.SurfaceButton59.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton59.TabIndex = 3
        Me.SurfaceButton59.Name = "SurfaceButton59"
        '
        'SurfaceButton60
        '
        Me.SurfaceButton60.Location = New System.Drawing.Point(196, 54)
        Me.SurfaceButton60.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton60.TabIndex = 4
        Me.SurfaceButton60.Name = "SurfaceButton60"
        '
        'SurfaceButton61
        '
        Me.SurfaceButton61.Location = New System.Drawing.Point(8, 86)
        Me.SurfaceButton61.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton61.TabIndex = 5
        Me.SurfaceButton61.Name = "SurfaceButton61"
        '
        'SurfaceButton62
        '
        Me.SurfaceButton62.Location = New System.Drawing.Point(196, 86)
        Me.SurfaceButton62.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton62.TabIndex = 6
        Me.SurfaceButton62.Name = "SurfaceButton62"
        '
        'SurfaceButton63
        '
        Me.SurfaceButton63.Location = New System.Drawing.Point(8, 118)
        Me.SurfaceButton63.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton63.TabIndex = 7
        Me.SurfaceButton63.Name = "SurfaceButton63"
        '
        'SurfaceButton64
        '
        Me.SurfaceButton64.Location = New System.Drawing.Point(196, 118)
        Me.SurfaceButton64.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton64.TabIndex = 8
        Me.SurfaceButton64.Name = "SurfaceButton64"
        '
        'SurfaceButton65
        '
        Me.SurfaceButton65.Location = New System.Drawing.Point(8, 150)
        Me.SurfaceButton65.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton65.TabIndex = 9
        Me.SurfaceButton65.Name = "SurfaceButton65"
        '
        'SurfacePanel66
        '
        Me.SurfacePanel66.Controls.Add(Me.SurfaceButton67)
        Me.SurfacePanel66.Controls.Add(Me.SurfaceComboBox68)
        Me.SurfacePanel66.Controls.Add(Me.SurfaceButton69)
        Me.SurfacePanel66.Location = New System.Drawing.Point(8, 182)
        Me.SurfacePanel66.Size = New System.Drawing.Size(376, 78)
        Me.SurfacePanel66.TabIndex = 10
        Me.SurfacePanel66.Name = "SurfacePanel66"
        '
        'SurfaceButton67
        '
        Me.SurfaceButton67.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceButton67.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton67.TabIndex = 0
        Me.SurfaceButton67.Name = "SurfaceButton67"
        '
        'SurfaceComboBox68
        '
        Me.SurfaceComboBox68.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceComboBox68.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox68.TabIndex = 1
        Me.SurfaceComboBox68.Name = "SurfaceComboBox68"
        '
        'SurfaceButton69
        '
        Me.SurfaceButton69.Location = New System.Drawing.Point(8, 38)
        Me.SurfaceButton69.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton69.TabIndex = 2
        Me.SurfaceButton69.Name = "SurfaceButton69"
        '
        'SurfacePanel70
        '
        Me.SurfacePanel70.Controls.Add(Me.SurfaceButton71)
        Me.SurfacePanel70.Controls.Add(Me.SurfaceComboBox72)
        Me.SurfacePanel70.Controls.Add(Me.SurfaceButton73)
        Me.SurfacePanel70.Location = New System.Drawing.Point(8, 266)
        Me.SurfacePanel70.Size = New System.Drawing.Size(376, 78)
        Me.SurfacePanel70.TabIndex = 11
        Me.SurfacePanel70.Name = "SurfacePanel70"
        '
        'SurfaceButton71
        '
        Me.SurfaceButton71.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceButton71.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton71.TabIndex = 0
        Me.SurfaceButton71.Name = "SurfaceButton71"
        '
        'SurfaceComboBox72
        '
        Me.SurfaceComboBox72.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceComboBox72.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox72.TabIndex = 1
        Me.SurfaceComboBox72.Name = "SurfaceComboBox72"
        '
        'SurfaceButton73
        '
        Me.SurfaceButton73.Location = New System.Drawing.Point(8, 38)
        Me.SurfaceButton73.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton73.TabIndex = 2
        Me.SurfaceButton73.Name = "SurfaceButton73"
        '
        'SurfacePanel74
        '
        Me.SurfacePanel74.Controls.Add(Me.SurfaceSplitButton75)
        Me.SurfacePanel74.Controls.Add(Me.SurfaceSplitButton76)
        Me.SurfacePanel74.Location = New System.Drawing.Point(8, 350)
        Me.SurfacePanel74.Size = New System.Drawing.Size(376, 46)
        Me.SurfacePanel74.TabIndex = 12
        Me.SurfacePanel74.Name = "SurfacePanel74"
        '
        'SurfaceSplitButton75
        '
        Me.SurfaceSplitButton75.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceSplitButton75.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceSplitButton75.TabIndex = 0
        Me.SurfaceSplitButton75.Name = "SurfaceSplitButton75"
        '
        'SurfaceSplitButton76
        '
        Me.SurfaceSplitButton76.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceSplitButton76.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceSplitButton76.TabIndex = 1
        Me.SurfaceSplitButton76.Name = "SurfaceSplitButton76"
        '
        'SurfacePanel77
        '
        Me.SurfacePanel77.Controls.Add(Me.SurfaceButton78)
        Me.SurfacePanel77.Controls.Add(Me.SurfaceButton79)
        Me.SurfacePanel77.Location = New System.Drawing.Point(8, 402)
        Me.SurfacePanel77.Size = New System.Drawing.Size(376, 46)
        Me.SurfacePanel77.TabIndex = 13
        Me.SurfacePanel77.Name = "SurfacePanel77"
        '
        'SurfaceButton78
        '
        Me.SurfaceButton78.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceButton78.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton78.TabIndex = 0
        Me.SurfaceButton78.Name = "SurfaceButton78"
        '
        'SurfaceButton79
        '
        Me.SurfaceButton79.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceButton79.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton79.TabIndex = 1
        Me.SurfaceButton79.Name = "SurfaceButton79"
        '
        'SurfacePanel80
        '
        Me.SurfacePanel80.Controls.Add(Me.SurfaceButton81)
        Me.SurfacePanel80.Controls.Add(Me.SurfaceButton82)
        Me.SurfacePanel80.Controls.Add(Me.RunButton)
        Me.SurfacePanel80.Controls.Add(Me.CopyButton)
        Me.SurfacePanel80.Controls.Add(Me.SaveButton)
        Me.SurfacePanel80.Controls.Add(Me.CloseButton)
        Me.SurfacePanel80.Controls.Add(Me.ApplyButton2)
        Me.SurfacePanel80.Location = New System.Drawing.Point(8, 454)
        Me.SurfacePanel80.Size = New System.Drawing.Size(376, 142)
        Me.SurfacePanel80.TabIndex = 14
        Me.SurfacePanel80.Name = "SurfacePanel80"
        '
        'SurfaceButton81
        '
        Me.SurfaceButton81.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceButton81.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton81.TabIndex = 0
        Me.SurfaceButton81.Name = "SurfaceButton81"
        '
        'SurfaceButton82
        '
        Me.SurfaceButton82.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceButton82.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton82.TabIndex = 1
        Me.SurfaceButton82.Name = "SurfaceButton82"
        '
        'RunButton
        '
        Me.RunButton.Location = New System.Drawing.Point(8, 38)
        Me.RunButton.Size = New System.Drawing.Size(90, 26)
        Me.RunButton.TabIndex = 2
        Me.RunButton.Name = "RunButton"
        '
        'CopyButton
        '
        Me.CopyButton.Location = New System.Drawing.Point(196, 38)
        Me.CopyButton.Size = New System.Drawing.Size(90, 26)
        Me.CopyButton.TabIndex = 3
        Me.CopyButton.Name = "CopyButton"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(8, 70)
        Me.SaveButton.Size = New System.Drawing.Size(90, 26)
        Me.SaveButton.TabIndex = 4
        Me.SaveButton.Name = "SaveButton"
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(196, 70)
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 5
        Me.CloseButton.Name = "CloseButton"
        '
        'ApplyButton2
        '
        Me.ApplyButton2.Location = New System.Drawing.Point(8, 102)
        Me.ApplyButton2.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton2.TabIndex = 6
        Me.ApplyButton2.Name = "ApplyButton2"
        '
        'OptionsPanel2
        '
        Me.OptionsPanel2.Controls.Add(Me.ChartPanel)
        Me.OptionsPanel2.Location = New System.Drawing.Point(8, 602)
        Me.OptionsPanel2.Size = New System.Drawing.Size(376, 80)
        Me.OptionsPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.OptionsPanel2.TabIndex = 15
        Me.OptionsPanel2.Name = "OptionsPanel2"
        '
        'ChartPanel
        '
        Me.ChartPanel.Controls.Add(Me.ChartHeading)
        Me.ChartPanel.Controls.Add(Me.XAxisLabel2)
        Me.ChartPanel.Controls.Add(Me.YAxisLabel2)
        Me.ChartPanel.Controls.Add(Me.ZAxisLabel)
        Me.ChartPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartPanel.TabIndex = 0
        Me.ChartPanel.Name = "ChartPanel"
        '
        'ChartHeading
        '
        Me.ChartHeading.Location = New System.Drawing.Point(8, 6)
        Me.ChartHeading.Size = New System.Drawing.Size(364, 8)
        Me.ChartHeading.TabIndex = 0
        Me.ChartHeading.Name = "ChartHeading"
        '
        'XAxisLabel2
        '
        Me.XAxisLabel2.Location = New System.Drawing.Point(8, 20)
        Me.XAxisLabel2.Size = New System.Drawing.Size(180, 20)
        Me.XAxisLabel2.TabIndex = 1
        Me.XAxisLabel2.Name = "XAxisLabel2"
        '
        'YAxisLabel2
        '
        Me.YAxisLabel2.Location = New System.Drawing.Point(196, 20)
        Me.YAxisLabel2.Size = New System.Drawing.Size(180, 20)
        Me.YAxisLabel2.TabIndex = 2
        Me.YAxisLabel2.Name = "YAxisLabel2"
        '
        'ZAxisLabel
        '
        Me.ZAxisLabel.Location = New System.Drawing.Point(8, 46)
        Me.ZAxisLabel.Size = New System.Drawing.Size(180, 20)
        Me.ZAxisLabel.TabIndex = 3
        Me.ZAxisLabel.Name = "ZAxisLabel"
        '
        'XAxisPanel
        '
        Me.XAxisPanel.Controls.Add(Me.XAxisHeading)
        Me.XAxisPanel.Controls.Add(Me.ZoomLabel)
        Me.XAxisPanel.Location = New System.Drawing.Point(8, 688)
        Me.XAxisPanel.Size = New System.Drawing.Size(376, 54)
        Me.XAxisPanel.TabIndex = 16
        Me.XAxisPanel.Name = "XAxisPanel"
        '
        'XAxisHeading
        '
        Me.XAxisHeading.Location = New System.Drawing.Point(8, 6)
        Me.XAxisHeading.Size = New System.Drawing.Size(364, 8)
        Me.XAxisHeading.TabIndex = 0
        Me.XAxisHeading.Name = "XAxisHeading"
        '
        'ZoomLabel
        '
        Me.ZoomLabel.Location = New System.Drawing.Point(8, 20)
        Me.ZoomLabel.Size = New System.Drawing.Size(180, 20)
        Me.ZoomLabel.TabIndex = 1
        Me.ZoomLabel.Name = "ZoomLabel"
        '
        'ZoomPanel
        '
        Me.ZoomPanel.Location = New System.Drawing.Point(8, 748)
        Me.ZoomPanel.Size = New System.Drawing.Size(376, 40)
        Me.ZoomPanel.TabIndex = 17
        Me.ZoomPanel.Name = "ZoomPanel"
        '
        'ColorPanel
        '
        Me.ColorPanel.Controls.Add(Me.LightingPanel)
        Me.ColorPanel.Location = New System.Drawing.Point(8, 8)
        Me.ColorPanel.Size = New System.Drawing.Size(376, 40)
        Me.ColorPanel.TabIndex = 0
        Me.ColorPanel.Name = "ColorPanel"
        '
        'LightingPanel
        '
        Me.LightingPanel.Controls.Add(Me.ViewPanel)
        Me.LightingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LightingPanel.TabIndex = 0
        Me.LightingPanel.Name = "LightingPanel"
        '
        'ViewPanel
        '
        Me.ViewPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ViewPanel.TabIndex = 0
        Me.ViewPanel.Name = "ViewPanel"
        '
        'ScalePanel
        '
        Me.ScalePanel.Controls.Add(Me.ContourPanel)
        Me.ScalePanel.Location = New System.Drawing.Point(8, 54)
        Me.ScalePanel.Size = New System.Drawing.Size(376, 40)
        Me.ScalePanel.TabIndex = 1
        Me.ScalePanel.Name = "ScalePanel"
        '
        'ContourPanel
        '
        Me.ContourPanel.Controls.Add(Me.GridPanel)
        Me.ContourPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContourPanel.TabIndex = 0
        Me.ContourPanel.Name = "ContourPanel"
        '
        'GridPanel
        '
        Me.GridPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPanel.TabIndex = 0
        Me.GridPanel.Name = "GridPanel"
        '
        'DataTab2
        '
        Me.DataTab2.Controls.Add(Me.StepSpinFive)
        Me.DataTab2.Controls.Add(Me.UnitLabel)
        Me.DataTab2.Controls.Add(Me.DecimalsSpin)
        Me.DataTab2.Controls.Add(Me.HintLabelOne)
        Me.DataTab2.Controls.Add(Me.HintLabelTwo)
        Me.DataTab2.Controls.Add(Me.HintLabelThree)
        Me.DataTab2.Controls.Add(Me.ColorSchemeCombo)
        Me.DataTab2.Controls.Add(Me.ApplyButton4)
        Me.DataTab2.Controls.Add(Me.Panel1)
        Me.DataTab2.Controls.Add(Me.Panel3)
        Me.DataTab2.Controls.Add(Me.Panel4)
        Me.DataTab2.Controls.Add(Me.Panel5)
        Me.DataTab2.Controls.Add(Me.Panel6)
        Me.DataTab2.AutoScroll = True
        Me.DataTab2.BackColor = System.Drawing.Color.White
        Me.DataTab2.UseVisualStyleBackColor = False
        Me.DataTab2.Name = "DataTab2"
        '
        'AppearanceTab
        '
        Me.AppearanceTab.Controls.Add(Me.Label10)
        Me.AppearanceTab.Controls.Add(Me.ComboBox2)
        Me.AppearanceTab.Controls.Add(Me.Label11)
        Me.AppearanceTab.Controls.Add(Me.Button1)
        Me.AppearanceTab.Controls.Add(Me.Button2)
        Me.AppearanceTab.Controls.Add(Me.Label12)
        Me.AppearanceTab.Controls.Add(Me.CheckBox4)
        Me.AppearanceTab.Controls.Add(Me.CheckBox5)
        Me.AppearanceTab.Controls.Add(Me.Button3)
        Me.AppearanceTab.Controls.Add(Me.Button4)
        Me.AppearanceTab.Controls.Add(Me.Label13)
        Me.AppearanceTab.Controls.Add(Me.CheckBox6)
        Me.AppearanceTab.Controls.Add(Me.CheckBox7)
        Me.AppearanceTab.Controls.Add(Me.Panel7)
        Me.AppearanceTab.Controls.Add(Me.Panel8)
        Me.AppearanceTab.Controls.Add(Me.Panel9)
        Me.AppearanceTab.Controls.Add(Me.Panel10)
        Me.AppearanceTab.Controls.Add(Me.Panel11)
        Me.AppearanceTab.Controls.Add(Me.Panel12)
        Me.AppearanceTab.Controls.Add(Me.Panel13)
        Me.AppearanceTab.Controls.Add(Me.Panel14)
        Me.AppearanceTab.AutoScroll = True
        Me.AppearanceTab.BackColor = System.Drawing.Color.White
        Me.AppearanceTab.UseVisualStyleBackColor = False
        Me.AppearanceTab.Name = "AppearanceTab"
        '
        'RangeSection
        '
        Me.RangeSection.Controls.Add(Me.StyleSection)
        Me.RangeSection.Location = New System.Drawing.Point(8, 100)
        Me.RangeSection.Size = New System.Drawing.Size(376, 40)
        Me.RangeSection.TabIndex = 2
        Me.RangeSection.Name = "RangeSection"
        '
        'StyleSection
        '
        Me.StyleSection.Controls.Add(Me.RangePanel)
        Me.StyleSection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StyleSection.TabIndex = 0
        Me.StyleSection.Name = "StyleSection"
        '
        'RangePanel
        '
        Me.RangePanel.Controls.Add(Me.RangeHeading)
        Me.RangePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RangePanel.TabIndex = 0
        Me.RangePanel.Name = "RangePanel"
        '
        'RangeHeading
        '
        Me.RangeHeading.Location = New System.Drawing.Point(8, 6)
        Me.RangeHeading.Size = New System.Drawing.Size(364, 8)
        Me.RangeHeading.TabIndex = 0
        Me.RangeHeading.Name = "RangeHeading"
        '
        'StylePanel
        '
        Me.StylePanel.Controls.Add(Me.StyleHeading)
        Me.StylePanel.Location = New System.Drawing.Point(8, 146)
        Me.StylePanel.Size = New System.Drawing.Size(376, 40)
        Me.StylePanel.TabIndex = 3
        Me.StylePanel.Name = "StylePanel"
        '
        'StyleHeading
        '
        Me.StyleHeading.Location = New System.Drawing.Point(8, 6)
        Me.StyleHeading.Size = New System.Drawing.Size(364, 8)
        Me.StyleHeading.TabIndex = 0
        Me.StyleHeading.Name = "StyleHeading"
        '
        'SurfacePanel
        '
        Me.SurfacePanel.Controls.Add(Me.SurfaceHeading)
        Me.SurfacePanel.Location = New System.Drawing.Point(8, 192)
        Me.SurfacePanel.Size = New System.Drawing.Size(376, 40)
        Me.SurfacePanel.TabIndex = 4
        Me.SurfacePanel.Name = "SurfacePanel"
        '
        'SurfaceHeading
        '
        Me.SurfaceHeading.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceHeading.Size = New System.Drawing.Size(364, 8)
        Me.SurfaceHeading.TabIndex = 0
        Me.SurfaceHeading.Name = "SurfaceHeading"
        '
        'MeshPanel
        '
        Me.MeshPanel.Controls.Add(Me.MeshHeading)
        Me.MeshPanel.Location = New System.Drawing.Point(8, 238)
        Me.MeshPanel.Size = New System.Drawing.Size(376, 40)
        Me.MeshPanel.TabIndex = 5
        Me.MeshPanel.Name = "MeshPanel"
        '
        'MeshHeading
        '
        Me.MeshHeading.Location = New System.Drawing.Point(8, 6)
        Me.MeshHeading.Size = New System.Drawing.Size(364, 8)
        Me.MeshHeading.TabIndex = 0
        Me.MeshHeading.Name = "MeshHeading"
        '
        'ShadingPanel
        '
        Me.ShadingPanel.Controls.Add(Me.ShadingHeading)
        Me.ShadingPanel.Location = New System.Drawing.Point(8, 284)
        Me.ShadingPanel.Size = New System.Drawing.Size(376, 40)
        Me.ShadingPanel.TabIndex = 6
        Me.ShadingPanel.Name = "ShadingPanel"
        '
        'ShadingHeading
        '
        Me.ShadingHeading.Location = New System.Drawing.Point(8, 6)
        Me.ShadingHeading.Size = New System.Drawing.Size(364, 8)
        Me.ShadingHeading.TabIndex = 0
        Me.ShadingHeading.Name = "ShadingHeading"
        '
        'ProjectionPanel
        '
        Me.ProjectionPanel.Controls.Add(Me.ProjectionHeading)
        Me.ProjectionPanel.Location = New System.Drawing.Point(8, 330)
        Me.ProjectionPanel.Size = New System.Drawing.Size(376, 40)
        Me.ProjectionPanel.TabIndex = 7
        Me.ProjectionPanel.Name = "ProjectionPanel"
        '
        'ProjectionHeading
        '
        Me.ProjectionHeading.Location = New System.Drawing.Point(8, 6)
        Me.ProjectionHeading.Size = New System.Drawing.Size(364, 8)
        Me.ProjectionHeading.TabIndex = 0
        Me.ProjectionHeading.Name = "ProjectionHeading"
        '
        'AxesPanel
        '
        Me.AxesPanel.Controls.Add(Me.AxesHeading)
        Me.AxesPanel.Controls.Add(Me.ResetButton)
        Me.AxesPanel.Location = New System.Drawing.Point(8, 376)
        Me.AxesPanel.Size = New System.Drawing.Size(376, 60)
        Me.AxesPanel.TabIndex = 8
        Me.AxesPanel.Name = "AxesPanel"
        '
        'AxesHeading
        '
        Me.AxesHeading.Location = New System.Drawing.Point(8, 6)
        Me.AxesHeading.Size = New System.Drawing.Size(364, 8)
        Me.AxesHeading.TabIndex = 0
        Me.AxesHeading.Name = "AxesHeading"
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(8, 20)
        Me.ResetButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton.TabIndex = 1
        Me.ResetButton.Name = "ResetButton"
        '
        'LegendPanel
        '
        Me.LegendPanel.Controls.Add(Me.LegendHeading)
        Me.LegendPanel.Controls.Add(Me.GridHeading)
        Me.LegendPanel.Controls.Add(Me.LabelHeading)
        Me.LegendPanel.Controls.Add(Me.ShowGridCheckBox2)
        Me.LegendPanel.Controls.Add(Me.ColorSplitButton)
        Me.LegendPanel.Controls.Add(Me.ScaleSpinBox)
        Me.LegendPanel.Controls.Add(Me.ScaleLabel)
        Me.LegendPanel.Controls.Add(Me.ExportSplitButton)
        Me.LegendPanel.Controls.Add(Me.ShowLegendCheckBox2)
        Me.LegendPanel.Location = New System.Drawing.Point(8, 442)
        Me.LegendPanel.Size = New System.Drawing.Size(376, 148)
        Me.LegendPanel.TabIndex = 9
        Me.LegendPanel.Name = "LegendPanel"
        '
        'LegendHeading
        '
        Me.LegendHeading.Location = New System.Drawing.Point(8, 6)
        Me.LegendHeading.Size = New System.Drawing.Size(364, 8)
        Me.LegendHeading.TabIndex = 0
        Me.LegendHeading.Name = "LegendHeading"
        '
        'GridHeading
        '
        Me.GridHeading.Location = New System.Drawing.Point(8, 20)
        Me.GridHeading.Size = New System.Drawing.Size(364, 8)
        Me.GridHeading.TabIndex = 1
        Me.GridHeading.Name = "GridHeading"
        '
        'LabelHeading
        '
        Me.LabelHeading.Location = New System.Drawing.Point(8, 34)
        Me.LabelHeading.Size = New System.Drawing.Size(364, 8)
        Me.LabelHeading.TabIndex = 2
        Me.LabelHeading.Name = "LabelHeading"
        '
        'ShowGridCheckBox2
        '
        Me.ShowGridCheckBox2.Location = New System.Drawing.Point(8, 48)
        Me.ShowGridCheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.ShowGridCheckBox2.TabIndex = 3
        Me.ShowGridCheckBox2.Name = "ShowGridCheckBox2"
        '
        'ColorSplitButton
        '
        Me.ColorSplitButton.Location = New System.Drawing.Point(196, 48)
        Me.ColorSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ColorSplitButton.TabIndex = 4
        Me.ColorSplitButton.Name = "ColorSplitButton"
        '
        'ScaleSpinBox
        '
        Me.ScaleSpinBox.Location = New System.Drawing.Point(8, 80)
        Me.ScaleSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.ScaleSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ScaleSpinBox.TabIndex = 5
        Me.ScaleSpinBox.Name = "ScaleSpinBox"
        '
        'ScaleLabel
        '
        Me.ScaleLabel.Location = New System.Drawing.Point(196, 80)
        Me.ScaleLabel.Size = New System.Drawing.Size(180, 20)
        Me.ScaleLabel.TabIndex = 6
        Me.ScaleLabel.Name = "ScaleLabel"
        '
        'ExportSplitButton
        '
        Me.ExportSplitButton.Location = New System.Drawing.Point(8, 108)
        Me.ExportSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ExportSplitButton.TabIndex = 7
        Me.ExportSplitButton.Name = "ExportSplitButton"
        '
        'ShowLegendCheckBox2
        '
        Me.ShowLegendCheckBox2.Location = New System.Drawing.Point(196, 108)
        Me.ShowLegendCheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.ShowLegendCheckBox2.TabIndex = 8
        Me.ShowLegendCheckBox2.Name = "ShowLegendCheckBox2"
        '
        'ExportPanel
        '
        Me.ExportPanel.Controls.Add(Me.GroupPanel1)
        Me.ExportPanel.Location = New System.Drawing.Point(8, 596)
        Me.ExportPanel.Size = New System.Drawing.Size(376, 82)
        Me.ExportPanel.TabIndex = 10
        Me.ExportPanel.Name = "ExportPanel"
        '
        'PlotContextMenu
        '
        Me.PlotContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveImageItem, Me.CopyImageItem, Me.PrintItem, Me.ResetViewItem, Me.ZoomInItem, Me.ZoomOutItem, Me.RotateLeftItem, Me.RotateRightItem, Me.TiltUpItem, Me.TiltDownItem, Me.ExportDataItem})
        Me.PlotContextMenu.Name = "PlotContextMenu"
        '
        'SaveImageItem
        '
        Me.SaveImageItem.Name = "SaveImageItem"
        '
        'CopyImageItem
        '
        Me.CopyImageItem.Name = "CopyImageItem"
        '
        'PrintItem
        '
        Me.PrintItem.Name = "PrintItem"
        '
        'ResetViewItem
        '
        Me.ResetViewItem.Name = "ResetViewItem"
        '
        'ZoomInItem
        '
        Me.ZoomInItem.Name = "ZoomInItem"
        '
        'ZoomOutItem
        '
        Me.ZoomOutItem.Name = "ZoomOutItem"
        '
        'RotateLeftItem
        '
        Me.RotateLeftItem.Name = "RotateLeftItem"
        '
        'RotateRightItem
        '
        Me.RotateRightItem.Name = "RotateRightItem"
        '
        'TiltUpItem
        '
        Me.TiltUpItem.Name = "TiltUpItem"
        '
        'TiltDownItem
        '
        Me.TiltDownItem.Name = "TiltDownItem"
        '
        'ExportDataItem
        '
        Me.ExportDataItem.Name = "ExportDataItem"
        '
        'AxisContextMenu
        '
        Me.AxisContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowLegendItem, Me.ShowGridItem, Me.SurfaceMenuItem1, Me.SurfaceMenuItem2, Me.SurfaceMenuItem3, Me.SurfaceMenuItem4, Me.SurfaceMenuItem5, Me.SurfaceMenuItem6, Me.SurfaceMenuItem7, Me.SurfaceMenuItem8, Me.SurfaceMenuItem9})
        Me.AxisContextMenu.Name = "AxisContextMenu"
        '
        'ShowLegendItem
        '
        Me.ShowLegendItem.Name = "ShowLegendItem"
        '
        'ShowGridItem
        '
        Me.ShowGridItem.Name = "ShowGridItem"
        '
        'SurfaceMenuItem1
        '
        Me.SurfaceMenuItem1.Name = "SurfaceMenuItem1"
        '
        'SurfaceMenuItem2
        '
        Me.SurfaceMenuItem2.Name = "SurfaceMenuItem2"
        '
        'SurfaceMenuItem3
        '
        Me.SurfaceMenuItem3.Name = "SurfaceMenuItem3"
        '
        'SurfaceMenuItem4
        '
        Me.SurfaceMenuItem4.Name = "SurfaceMenuItem4"
        '
        'SurfaceMenuItem5
        '
        Me.SurfaceMenuItem5.Name = "SurfaceMenuItem5"
        '
        'SurfaceMenuItem6
        '
        Me.SurfaceMenuItem6.Name = "SurfaceMenuItem6"
        '
        'SurfaceMenuItem7
        '
        Me.SurfaceMenuItem7.Name = "SurfaceMenuItem7"
        '
        'SurfaceMenuItem8
        '
        Me.SurfaceMenuItem8.Name = "SurfaceMenuItem8"
        '
        'SurfaceMenuItem9
        '
        Me.SurfaceMenuItem9.Name = "SurfaceMenuItem9"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.StepSpinBox1)
        Me.GroupPanel1.Controls.Add(Me.SectionHeading1)
        Me.GroupPanel1.Controls.Add(Me.CaptionLabel1)
        Me.GroupPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel1.TabIndex = 0
        Me.GroupPanel1.Name = "GroupPanel1"
        '
        'StepSpinBox1
        '
        Me.StepSpinBox1.Location = New System.Drawing.Point(8, 6)
        Me.StepSpinBox1.Size = New System.Drawing.Size(80, 22)
        Me.StepSpinBox1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.StepSpinBox1.TabIndex = 0
        Me.StepSpinBox1.Name = "StepSpinBox1"
        '
        'SectionHeading1
        '
        Me.SectionHeading1.Location = New System.Drawing.Point(8, 34)
        Me.SectionHeading1.Size = New System.Drawing.Size(364, 8)
        Me.SectionHeading1.TabIndex = 1
        Me.SectionHeading1.Name = "SectionHeading1"
        '
        'CaptionLabel1
        '
        Me.CaptionLabel1.Location = New System.Drawing.Point(8, 48)
        Me.CaptionLabel1.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel1.TabIndex = 2
        Me.CaptionLabel1.Name = "CaptionLabel1"
        '
        'GroupPanel2
        '
        Me.GroupPanel2.Controls.Add(Me.SectionHeading2)
        Me.GroupPanel2.Location = New System.Drawing.Point(8, 684)
        Me.GroupPanel2.Size = New System.Drawing.Size(376, 40)
        Me.GroupPanel2.TabIndex = 11
        Me.GroupPanel2.Name = "GroupPanel2"
        '
        'SectionHeading2
        '
        Me.SectionHeading2.Location = New System.Drawing.Point(8, 6)
        Me.SectionHeading2.Size = New System.Drawing.Size(364, 8)
        Me.SectionHeading2.TabIndex = 0
        Me.SectionHeading2.Name = "SectionHeading2"
        '
        'OptionsTabs2
        '
        Me.OptionsTabs2.Controls.Add(Me.FirstTabPage)
        Me.OptionsTabs2.Controls.Add(Me.SecondTabPage)
        Me.OptionsTabs2.Controls.Add(Me.ThirdTabPage)
        Me.OptionsTabs2.Controls.Add(Me.SettingsTab)
        Me.OptionsTabs2.Controls.Add(Me.TabPage01)
        Me.OptionsTabs2.Location = New System.Drawing.Point(8, 776)
        Me.OptionsTabs2.Size = New System.Drawing.Size(364, 220)
        Me.OptionsTabs2.TabIndex = 13
        Me.OptionsTabs2.Name = "OptionsTabs2"
        '
        'FirstTabPage
        '
        Me.FirstTabPage.Controls.Add(Me.ComboBox5)
        Me.FirstTabPage.Controls.Add(Me.Panel15)
        Me.FirstTabPage.Controls.Add(Me.Panel03)
        Me.FirstTabPage.Controls.Add(Me.Panel102)
        Me.FirstTabPage.Controls.Add(Me.Panel16)
        Me.FirstTabPage.Controls.Add(Me.Panel25)
        Me.FirstTabPage.Controls.Add(Me.Panel36)
        Me.FirstTabPage.AutoScroll = True
        Me.FirstTabPage.BackColor = System.Drawing.Color.White
        Me.FirstTabPage.UseVisualStyleBackColor = False
        Me.FirstTabPage.Name = "FirstTabPage"
        '
        'SecondTabPage
        '
        Me.SecondTabPage.Controls.Add(Me.Panel37)
        Me.SecondTabPage.Controls.Add(Me.Panel45)
        Me.SecondTabPage.Controls.Add(Me.Panel56)
        Me.SecondTabPage.Controls.Add(Me.Panel65)
        Me.SecondTabPage.Controls.Add(Me.SpinBox76)
        Me.SecondTabPage.Controls.Add(Me.SpinBox77)
        Me.SecondTabPage.Controls.Add(Me.SpinBox78)
        Me.SecondTabPage.AutoScroll = True
        Me.SecondTabPage.BackColor = System.Drawing.Color.White
        Me.SecondTabPage.UseVisualStyleBackColor = False
        Me.SecondTabPage.Name = "SecondTabPage"
        '
        'GroupPanel3
        '
        Me.GroupPanel3.Controls.Add(Me.GroupPanel4)
        Me.GroupPanel3.Location = New System.Drawing.Point(8, 730)
        Me.GroupPanel3.Size = New System.Drawing.Size(376, 40)
        Me.GroupPanel3.TabIndex = 12
        Me.GroupPanel3.Name = "GroupPanel3"
        '
        'GroupPanel4
        '
        Me.GroupPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel4.TabIndex = 0
        Me.GroupPanel4.Name = "GroupPanel4"
        '
        'OptionRadio1
        '
        Me.OptionRadio1.Location = New System.Drawing.Point(8, 8)
        Me.OptionRadio1.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio1.TabIndex = 0
        Me.OptionRadio1.Name = "OptionRadio1"
        '
        'OptionRadio2
        '
        Me.OptionRadio2.Location = New System.Drawing.Point(196, 8)
        Me.OptionRadio2.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio2.TabIndex = 1
        Me.OptionRadio2.Name = "OptionRadio2"
        '
        'OptionRadio3
        '
        Me.OptionRadio3.Location = New System.Drawing.Point(8, 36)
        Me.OptionRadio3.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio3.TabIndex = 2
        Me.OptionRadio3.Name = "OptionRadio3"
        '
        'OptionRadio4
        '
        Me.OptionRadio4.Location = New System.Drawing.Point(196, 36)
        Me.OptionRadio4.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio4.TabIndex = 3
        Me.OptionRadio4.Name = "OptionRadio4"
        '
        'OptionRadio5
        '
        Me.OptionRadio5.Location = New System.Drawing.Point(8, 64)
        Me.OptionRadio5.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio5.TabIndex = 4
        Me.OptionRadio5.Name = "OptionRadio5"
        '
        'OptionRadio6
        '
        Me.OptionRadio6.Location = New System.Drawing.Point(196, 64)
        Me.OptionRadio6.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio6.TabIndex = 5
        Me.OptionRadio6.Name = "OptionRadio6"
        '
        'OptionRadio7
        '
        Me.OptionRadio7.Location = New System.Drawing.Point(8, 92)
        Me.OptionRadio7.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio7.TabIndex = 6
        Me.OptionRadio7.Name = "OptionRadio7"
        '
        'OptionRadio8
        '
        Me.OptionRadio8.Location = New System.Drawing.Point(196, 92)
        Me.OptionRadio8.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio8.TabIndex = 7
        Me.OptionRadio8.Name = "OptionRadio8"
        '
        'OptionRadio9
        '
        Me.OptionRadio9.Location = New System.Drawing.Point(8, 120)
        Me.OptionRadio9.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio9.TabIndex = 8
        Me.OptionRadio9.Name = "OptionRadio9"
        '
        'OptionRadio10
        '
        Me.OptionRadio10.Location = New System.Drawing.Point(196, 120)
        Me.OptionRadio10.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio10.TabIndex = 9
        Me.OptionRadio10.Name = "OptionRadio10"
        '
        'OptionRadio11
        '
        Me.OptionRadio11.Location = New System.Drawing.Point(8, 148)
        Me.OptionRadio11.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio11.TabIndex = 10
        Me.OptionRadio11.Name = "OptionRadio11"
        '
        'OptionRadio12
        '
        Me.OptionRadio12.Location = New System.Drawing.Point(196, 148)
        Me.OptionRadio12.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio12.TabIndex = 11
        Me.OptionRadio12.Name = "OptionRadio12"
        '
        'OptionRadio13
        '
        Me.OptionRadio13.Location = New System.Drawing.Point(8, 176)
        Me.OptionRadio13.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio13.TabIndex = 12
        Me.OptionRadio13.Name = "OptionRadio13"
        '
        'OptionRadio14
        '
        Me.OptionRadio14.Location = New System.Drawing.Point(196, 176)
        Me.OptionRadio14.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio14.TabIndex = 13
        Me.OptionRadio14.Name = "OptionRadio14"
        '
        'OptionRadio15
        '
        Me.OptionRadio15.Location = New System.Drawing.Point(8, 204)
        Me.OptionRadio15.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio15.TabIndex = 14
        Me.OptionRadio15.Name = "OptionRadio15"
        '
        'OptionRadio16
        '
        Me.OptionRadio16.Location = New System.Drawing.Point(196, 204)
        Me.OptionRadio16.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio16.TabIndex = 15
        Me.OptionRadio16.Name = "OptionRadio16"
        '
        'OptionRadio17
        '
        Me.OptionRadio17.Location = New System.Drawing.Point(8, 232)
        Me.OptionRadio17.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio17.TabIndex = 16
        Me.OptionRadio17.Name = "OptionRadio17"
        '
        'OptionRadio18
        '
        Me.OptionRadio18.Location = New System.Drawing.Point(196, 232)
        Me.OptionRadio18.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio18.TabIndex = 17
        Me.OptionRadio18.Name = "OptionRadio18"
        '
        'OptionRadio19
        '
        Me.OptionRadio19.Location = New System.Drawing.Point(8, 260)
        Me.OptionRadio19.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio19.TabIndex = 18
        Me.OptionRadio19.Name = "OptionRadio19"
        '
        'OptionRadio20
        '
        Me.OptionRadio20.Location = New System.Drawing.Point(196, 260)
        Me.OptionRadio20.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio20.TabIndex = 19
        Me.OptionRadio20.Name = "OptionRadio20"
        '
        'OptionRadio21
        '
        Me.OptionRadio21.Location = New System.Drawing.Point(8, 288)
        Me.OptionRadio21.Size = New System.Drawing.Size(180, 22)
        Me.OptionRadio21.TabIndex = 20
        Me.OptionRadio21.Name = "OptionRadio21"
        '
        'GroupPanel5
        '
        Me.GroupPanel5.Controls.Add(Me.ApplyButton3)
        Me.GroupPanel5.Location = New System.Drawing.Point(8, 316)
        Me.GroupPanel5.Size = New System.Drawing.Size(376, 46)
        Me.GroupPanel5.TabIndex = 21
        Me.GroupPanel5.Name = "GroupPanel5"
        '
        'ApplyButton3
        '
        Me.ApplyButton3.Location = New System.Drawing.Point(8, 6)
        Me.ApplyButton3.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton3.TabIndex = 0
        Me.ApplyButton3.Name = "ApplyButton3"
        '
        'GroupPanel6
        '
        Me.GroupPanel6.Controls.Add(Me.SectionHeading3)
        Me.GroupPanel6.Controls.Add(Me.TitleTextBox)
        Me.GroupPanel6.Location = New System.Drawing.Point(8, 368)
        Me.GroupPanel6.Size = New System.Drawing.Size(376, 56)
        Me.GroupPanel6.TabIndex = 22
        Me.GroupPanel6.Name = "GroupPanel6"
        '
        'SectionHeading3
        '
        Me.SectionHeading3.Location = New System.Drawing.Point(8, 6)
        Me.SectionHeading3.Size = New System.Drawing.Size(364, 8)
        Me.SectionHeading3.TabIndex = 0
        Me.SectionHeading3.Name = "SectionHeading3"
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Location = New System.Drawing.Point(8, 20)
        Me.TitleTextBox.Size = New System.Drawing.Size(180, 22)
        Me.TitleTextBox.TabIndex = 1
        Me.TitleTextBox.Name = "TitleTextBox"
        '
        'ThirdTabPage
        '
        Me.ThirdTabPage.Controls.Add(Me.SpinBox79)
        Me.ThirdTabPage.Controls.Add(Me.SpinBox80)
        Me.ThirdTabPage.Controls.Add(Me.SpinBox81)
        Me.ThirdTabPage.Controls.Add(Me.Panel82)
        Me.ThirdTabPage.Controls.Add(Me.Panel18)
        Me.ThirdTabPage.Controls.Add(Me.Panel22)
        Me.ThirdTabPage.Controls.Add(Me.Panel32)
        Me.ThirdTabPage.Controls.Add(Me.Label82)
        Me.ThirdTabPage.Controls.Add(Me.ComboBox62)
        Me.ThirdTabPage.Controls.Add(Me.Label92)
        Me.ThirdTabPage.Controls.Add(Me.Panel42)
        Me.ThirdTabPage.AutoScroll = True
        Me.ThirdTabPage.BackColor = System.Drawing.Color.White
        Me.ThirdTabPage.UseVisualStyleBackColor = False
        Me.ThirdTabPage.Name = "ThirdTabPage"
        '
        'GroupPanel7
        '
        Me.GroupPanel7.Controls.Add(Me.SectionHeading4)
        Me.GroupPanel7.Controls.Add(Me.ShowGridCheckBox3)
        Me.GroupPanel7.Controls.Add(Me.ShowLegendCheckBox3)
        Me.GroupPanel7.Location = New System.Drawing.Point(8, 430)
        Me.GroupPanel7.Size = New System.Drawing.Size(376, 56)
        Me.GroupPanel7.TabIndex = 23
        Me.GroupPanel7.Name = "GroupPanel7"
        '
        'SectionHeading4
        '
        Me.SectionHeading4.Location = New System.Drawing.Point(8, 6)
        Me.SectionHeading4.Size = New System.Drawing.Size(364, 8)
        Me.SectionHeading4.TabIndex = 0
        Me.SectionHeading4.Name = "SectionHeading4"
        '
        'ShowGridCheckBox3
        '
        Me.ShowGridCheckBox3.Location = New System.Drawing.Point(8, 20)
        Me.ShowGridCheckBox3.Size = New System.Drawing.Size(180, 22)
        Me.ShowGridCheckBox3.TabIndex = 1
        Me.ShowGridCheckBox3.Name = "ShowGridCheckBox3"
        '
        'ShowLegendCheckBox3
        '
        Me.ShowLegendCheckBox3.Location = New System.Drawing.Point(196, 20)
        Me.ShowLegendCheckBox3.Size = New System.Drawing.Size(180, 22)
        Me.ShowLegendCheckBox3.TabIndex = 2
        Me.ShowLegendCheckBox3.Name = "ShowLegendCheckBox3"
        '
        'GroupPanel8
        '
        Me.GroupPanel8.Controls.Add(Me.CaptionLabel2)
        Me.GroupPanel8.Controls.Add(Me.CaptionLabel3)
        Me.GroupPanel8.Controls.Add(Me.RangeSpinBox)
        Me.GroupPanel8.Controls.Add(Me.SectionHeading5)
        Me.GroupPanel8.Location = New System.Drawing.Point(8, 492)
        Me.GroupPanel8.Size = New System.Drawing.Size(376, 82)
        Me.GroupPanel8.TabIndex = 24
        Me.GroupPanel8.Name = "GroupPanel8"
        '
        'CaptionLabel2
        '
        Me.CaptionLabel2.Location = New System.Drawing.Point(8, 6)
        Me.CaptionLabel2.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel2.TabIndex = 0
        Me.CaptionLabel2.Name = "CaptionLabel2"
        '
        'CaptionLabel3
        '
        Me.CaptionLabel3.Location = New System.Drawing.Point(196, 6)
        Me.CaptionLabel3.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel3.TabIndex = 1
        Me.CaptionLabel3.Name = "CaptionLabel3"
        '
        'RangeSpinBox
        '
        Me.RangeSpinBox.Location = New System.Drawing.Point(8, 32)
        Me.RangeSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.RangeSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.RangeSpinBox.TabIndex = 2
        Me.RangeSpinBox.Name = "RangeSpinBox"
        '
        'SectionHeading5
        '
        Me.SectionHeading5.Location = New System.Drawing.Point(8, 60)
        Me.SectionHeading5.Size = New System.Drawing.Size(364, 8)
        Me.SectionHeading5.TabIndex = 3
        Me.SectionHeading5.Name = "SectionHeading5"
        '
        'GroupPanel9
        '
        Me.GroupPanel9.Controls.Add(Me.GroupPanel10)
        Me.GroupPanel9.Location = New System.Drawing.Point(8, 580)
        Me.GroupPanel9.Size = New System.Drawing.Size(376, 84)
        Me.GroupPanel9.TabIndex = 25
        Me.GroupPanel9.Name = "GroupPanel9"
        '
        'GroupPanel10
        '
        Me.GroupPanel10.Controls.Add(Me.SectionHeading6)
        Me.GroupPanel10.Controls.Add(Me.ColorComboBox1)
        Me.GroupPanel10.Controls.Add(Me.CaptionLabel4)
        Me.GroupPanel10.Controls.Add(Me.ColorComboBox2)
        Me.GroupPanel10.Controls.Add(Me.CaptionLabel5)
        Me.GroupPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel10.TabIndex = 0
        Me.GroupPanel10.Name = "GroupPanel10"
        '
        'SectionHeading6
        '
        Me.SectionHeading6.Location = New System.Drawing.Point(8, 6)
        Me.SectionHeading6.Size = New System.Drawing.Size(364, 8)
        Me.SectionHeading6.TabIndex = 0
        Me.SectionHeading6.Name = "SectionHeading6"
        '
        'ColorComboBox1
        '
        Me.ColorComboBox1.Location = New System.Drawing.Point(8, 20)
        Me.ColorComboBox1.Size = New System.Drawing.Size(180, 22)
        Me.ColorComboBox1.TabIndex = 1
        Me.ColorComboBox1.Name = "ColorComboBox1"
        '
        'CaptionLabel4
        '
        Me.CaptionLabel4.Location = New System.Drawing.Point(196, 20)
        Me.CaptionLabel4.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel4.TabIndex = 2
        Me.CaptionLabel4.Name = "CaptionLabel4"
        '
        'ColorComboBox2
        '
        Me.ColorComboBox2.Location = New System.Drawing.Point(8, 48)
        Me.ColorComboBox2.Size = New System.Drawing.Size(180, 22)
        Me.ColorComboBox2.TabIndex = 3
        Me.ColorComboBox2.Name = "ColorComboBox2"
        '
        'CaptionLabel5
        '
        Me.CaptionLabel5.Location = New System.Drawing.Point(196, 48)
        Me.CaptionLabel5.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel5.TabIndex = 4
        Me.CaptionLabel5.Name = "CaptionLabel5"
        '
        'GroupPanel11
        '
        Me.GroupPanel11.Controls.Add(Me.ColorComboBox3)
        Me.GroupPanel11.Controls.Add(Me.CaptionLabel6)
        Me.GroupPanel11.Controls.Add(Me.CaptionLabel7)
        Me.GroupPanel11.Controls.Add(Me.ColorComboBox4)
        Me.GroupPanel11.Location = New System.Drawing.Point(8, 8)
        Me.GroupPanel11.Size = New System.Drawing.Size(376, 70)
        Me.GroupPanel11.TabIndex = 0
        Me.GroupPanel11.Name = "GroupPanel11"
        '
        'ColorComboBox3
        '
        Me.ColorComboBox3.Location = New System.Drawing.Point(8, 6)
        Me.ColorComboBox3.Size = New System.Drawing.Size(180, 22)
        Me.ColorComboBox3.TabIndex = 0
        Me.ColorComboBox3.Name = "ColorComboBox3"
        '
        'CaptionLabel6
        '
        Me.CaptionLabel6.Location = New System.Drawing.Point(196, 6)
        Me.CaptionLabel6.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel6.TabIndex = 1
        Me.CaptionLabel6.Name = "CaptionLabel6"
        '
        'CaptionLabel7
        '
        Me.CaptionLabel7.Location = New System.Drawing.Point(8, 34)
        Me.CaptionLabel7.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel7.TabIndex = 2
        Me.CaptionLabel7.Name = "CaptionLabel7"
        '
        'ColorComboBox4
        '
        Me.ColorComboBox4.Location = New System.Drawing.Point(196, 34)
        Me.ColorComboBox4.Size = New System.Drawing.Size(180, 22)
        Me.ColorComboBox4.TabIndex = 3
        Me.ColorComboBox4.Name = "ColorComboBox4"
        '
        'GroupPanel12
        '
        Me.GroupPanel12.Controls.Add(Me.ShowAxesCheckBox2)
        Me.GroupPanel12.Location = New System.Drawing.Point(8, 84)
        Me.GroupPanel12.Size = New System.Drawing.Size(376, 42)
        Me.GroupPanel12.TabIndex = 1
        Me.GroupPanel12.Name = "GroupPanel12"
        '
        'ShowAxesCheckBox2
        '
        Me.ShowAxesCheckBox2.Location = New System.Drawing.Point(8, 6)
        Me.ShowAxesCheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.ShowAxesCheckBox2.TabIndex = 0
        Me.ShowAxesCheckBox2.Name = "ShowAxesCheckBox2"
        '
        'GroupPanel13
        '
        Me.GroupPanel13.Controls.Add(Me.SurfaceButton01)
        Me.GroupPanel13.Controls.Add(Me.SurfaceComboBox01)
        Me.GroupPanel13.Controls.Add(Me.SurfaceButton02)
        Me.GroupPanel13.Controls.Add(Me.SurfaceCheckBox012)
        Me.GroupPanel13.Controls.Add(Me.SurfaceCheckedList)
        Me.GroupPanel13.Controls.Add(Me.SurfaceButton03)
        Me.GroupPanel13.Controls.Add(Me.SurfaceButton04)
        Me.GroupPanel13.Controls.Add(Me.SurfaceButton05)
        Me.GroupPanel13.Controls.Add(Me.SurfaceButton062)
        Me.GroupPanel13.Controls.Add(Me.SurfaceLabel01)
        Me.GroupPanel13.Location = New System.Drawing.Point(8, 132)
        Me.GroupPanel13.Size = New System.Drawing.Size(376, 254)
        Me.GroupPanel13.TabIndex = 2
        Me.GroupPanel13.Name = "GroupPanel13"
        '
        'SurfaceButton01
        '
        Me.SurfaceButton01.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceButton01.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton01.TabIndex = 0
        Me.SurfaceButton01.Name = "SurfaceButton01"
        '
        'SurfaceComboBox01
        '
        Me.SurfaceComboBox01.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceComboBox01.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox01.TabIndex = 1
        Me.SurfaceComboBox01.Name = "SurfaceComboBox01"
        '
        'SurfaceButton02
        '
        Me.SurfaceButton02.Location = New System.Drawing.Point(8, 38)
        Me.SurfaceButton02.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton02.TabIndex = 2
        Me.SurfaceButton02.Name = "SurfaceButton02"
        '
        'SurfaceCheckBox012
        '
        Me.SurfaceCheckBox012.Location = New System.Drawing.Point(196, 38)
        Me.SurfaceCheckBox012.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox012.TabIndex = 3
        Me.SurfaceCheckBox012.Name = "SurfaceCheckBox012"
        '
        'SurfaceCheckedList
        '
        Me.SurfaceCheckedList.Location = New System.Drawing.Point(8, 70)
        Me.SurfaceCheckedList.Size = New System.Drawing.Size(364, 80)
        Me.SurfaceCheckedList.TabIndex = 4
        Me.SurfaceCheckedList.Name = "SurfaceCheckedList"
        '
        'SurfaceButton03
        '
        Me.SurfaceButton03.Location = New System.Drawing.Point(8, 156)
        Me.SurfaceButton03.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton03.TabIndex = 5
        Me.SurfaceButton03.Name = "SurfaceButton03"
        '
        'SurfaceButton04
        '
        Me.SurfaceButton04.Location = New System.Drawing.Point(196, 156)
        Me.SurfaceButton04.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton04.TabIndex = 6
        Me.SurfaceButton04.Name = "SurfaceButton04"
        '
        'SurfaceButton05
        '
        Me.SurfaceButton05.Location = New System.Drawing.Point(8, 188)
        Me.SurfaceButton05.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton05.TabIndex = 7
        Me.SurfaceButton05.Name = "SurfaceButton05"
        '
        'SurfaceButton062
        '
        Me.SurfaceButton062.Location = New System.Drawing.Point(196, 188)
        Me.SurfaceButton062.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton062.TabIndex = 8
        Me.SurfaceButton062.Name = "SurfaceButton062"
        '
        'SurfaceLabel01
        '
        Me.SurfaceLabel01.Location = New System.Drawing.Point(8, 220)
        Me.SurfaceLabel01.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel01.TabIndex = 9
        Me.SurfaceLabel01.Name = "SurfaceLabel01"
        '
        'SurfaceButton07
        '
        Me.SurfaceButton07.Location = New System.Drawing.Point(8, 392)
        Me.SurfaceButton07.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton07.TabIndex = 3
        Me.SurfaceButton07.Name = "SurfaceButton07"
        '
        'SurfaceButton082
        '
        Me.SurfaceButton082.Location = New System.Drawing.Point(196, 392)
        Me.SurfaceButton082.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton082.TabIndex = 4
        Me.SurfaceButton082.Name = "SurfaceButton082"
        '
        'SurfaceButton09
        '
        Me.SurfaceButton09.Location = New System.Drawing.Point(8, 424)
        Me.SurfaceButton09.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton09.TabIndex = 5
        Me.SurfaceButton09.Name = "SurfaceButton09"
        '
        'SurfaceButton10
        '
        Me.SurfaceButton10.Location = New System.Drawing.Point(196, 424)
        Me.SurfaceButton10.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton10.TabIndex = 6
        Me.SurfaceButton10.Name = "SurfaceButton10"
        '
        'SurfaceLabel02
        '
        Me.SurfaceLabel02.Location = New System.Drawing.Point(8, 456)
        Me.SurfaceLabel02.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel02.TabIndex = 7
        Me.SurfaceLabel02.Name = "SurfaceLabel02"
        '
        'SurfaceCheckBox022
        '
        Me.SurfaceCheckBox022.Location = New System.Drawing.Point(196, 456)
        Me.SurfaceCheckBox022.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox022.TabIndex = 8
        Me.SurfaceCheckBox022.Name = "SurfaceCheckBox022"
        '
        'SurfacePanel01
        '
        Me.SurfacePanel01.Controls.Add(Me.SurfaceHeading01)
        Me.SurfacePanel01.Controls.Add(Me.SurfaceLabel03)
        Me.SurfacePanel01.Controls.Add(Me.SurfaceButton11)
        Me.SurfacePanel01.Controls.Add(Me.SurfaceButton12)
        Me.SurfacePanel01.Location = New System.Drawing.Point(8, 484)
        Me.SurfacePanel01.Size = New System.Drawing.Size(376, 92)
        Me.SurfacePanel01.TabIndex = 9
        Me.SurfacePanel01.Name = "SurfacePanel01"
        '
        'SurfaceHeading01
        '
        Me.SurfaceHeading01.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceHeading01.Size = New System.Drawing.Size(364, 8)
        Me.SurfaceHeading01.TabIndex = 0
        Me.SurfaceHeading01.Name = "SurfaceHeading01"
        '
        'SurfaceLabel03
        '
        Me.SurfaceLabel03.Location = New System.Drawing.Point(8, 20)
        Me.SurfaceLabel03.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel03.TabIndex = 1
        Me.SurfaceLabel03.Name = "SurfaceLabel03"
        '
        'SurfaceButton11
        '
        Me.SurfaceButton11.Location = New System.Drawing.Point(196, 20)
        Me.SurfaceButton11.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton11.TabIndex = 2
        Me.SurfaceButton11.Name = "SurfaceButton11"
        '
        'SurfaceButton12
        '
        Me.SurfaceButton12.Location = New System.Drawing.Point(8, 52)
        Me.SurfaceButton12.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton12.TabIndex = 3
        Me.SurfaceButton12.Name = "SurfaceButton12"
        '
        'SurfacePanel02
        '
        Me.SurfacePanel02.Controls.Add(Me.SurfaceHeading02)
        Me.SurfacePanel02.Controls.Add(Me.SurfaceLabel04)
        Me.SurfacePanel02.Controls.Add(Me.SurfaceLabel05)
        Me.SurfacePanel02.Controls.Add(Me.SurfaceLabel06)
        Me.SurfacePanel02.Location = New System.Drawing.Point(8, 582)
        Me.SurfacePanel02.Size = New System.Drawing.Size(376, 80)
        Me.SurfacePanel02.TabIndex = 10
        Me.SurfacePanel02.Name = "SurfacePanel02"
        '
        'SurfaceHeading02
        '
        Me.SurfaceHeading02.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceHeading02.Size = New System.Drawing.Size(364, 8)
        Me.SurfaceHeading02.TabIndex = 0
        Me.SurfaceHeading02.Name = "SurfaceHeading02"
        '
        'SurfaceLabel04
        '
        Me.SurfaceLabel04.Location = New System.Drawing.Point(8, 20)
        Me.SurfaceLabel04.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel04.TabIndex = 1
        Me.SurfaceLabel04.Name = "SurfaceLabel04"
        '
        'SurfaceLabel05
        '
        Me.SurfaceLabel05.Location = New System.Drawing.Point(196, 20)
        Me.SurfaceLabel05.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel05.TabIndex = 2
        Me.SurfaceLabel05.Name = "SurfaceLabel05"
        '
        'SurfaceLabel06
        '
        Me.SurfaceLabel06.Location = New System.Drawing.Point(8, 46)
        Me.SurfaceLabel06.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel06.TabIndex = 3
        Me.SurfaceLabel06.Name = "SurfaceLabel06"
        '
        'SurfacePanel03
        '
        Me.SurfacePanel03.Controls.Add(Me.SurfaceHeading03)
        Me.SurfacePanel03.Controls.Add(Me.SurfaceButton13)
        Me.SurfacePanel03.Controls.Add(Me.SurfaceComboBox02)
        Me.SurfacePanel03.Location = New System.Drawing.Point(8, 668)
        Me.SurfacePanel03.Size = New System.Drawing.Size(376, 60)
        Me.SurfacePanel03.TabIndex = 11
        Me.SurfacePanel03.Name = "SurfacePanel03"
        '
        'SurfaceHeading03
        '
        Me.SurfaceHeading03.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceHeading03.Size = New System.Drawing.Size(364, 8)
        Me.SurfaceHeading03.TabIndex = 0
        Me.SurfaceHeading03.Name = "SurfaceHeading03"
        '
        'SurfaceButton13
        '
        Me.SurfaceButton13.Location = New System.Drawing.Point(8, 20)
        Me.SurfaceButton13.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton13.TabIndex = 1
        Me.SurfaceButton13.Name = "SurfaceButton13"
        '
        'SurfaceComboBox02
        '
        Me.SurfaceComboBox02.Location = New System.Drawing.Point(196, 20)
        Me.SurfaceComboBox02.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox02.TabIndex = 2
        Me.SurfaceComboBox02.Name = "SurfaceComboBox02"
        '
        'SurfacePanel04
        '
        Me.SurfacePanel04.Controls.Add(Me.SurfaceLabel07)
        Me.SurfacePanel04.Controls.Add(Me.SurfaceComboBox03)
        Me.SurfacePanel04.Controls.Add(Me.SurfaceComboBox04)
        Me.SurfacePanel04.Location = New System.Drawing.Point(8, 734)
        Me.SurfacePanel04.Size = New System.Drawing.Size(376, 70)
        Me.SurfacePanel04.TabIndex = 12
        Me.SurfacePanel04.Name = "SurfacePanel04"
        '
        'SurfaceLabel07
        '
        Me.SurfaceLabel07.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceLabel07.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel07.TabIndex = 0
        Me.SurfaceLabel07.Name = "SurfaceLabel07"
        '
        'SurfaceComboBox03
        '
        Me.SurfaceComboBox03.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceComboBox03.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox03.TabIndex = 1
        Me.SurfaceComboBox03.Name = "SurfaceComboBox03"
        '
        'SurfaceComboBox04
        '
        Me.SurfaceComboBox04.Location = New System.Drawing.Point(8, 34)
        Me.SurfaceComboBox04.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox04.TabIndex = 2
        Me.SurfaceComboBox04.Name = "SurfaceComboBox04"
        '
        'SurfaceLabel08
        '
        Me.SurfaceLabel08.Location = New System.Drawing.Point(8, 8)
        Me.SurfaceLabel08.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel08.TabIndex = 0
        Me.SurfaceLabel08.Name = "SurfaceLabel08"
        '
        'SurfaceLabel09
        '
        Me.SurfaceLabel09.Location = New System.Drawing.Point(196, 8)
        Me.SurfaceLabel09.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel09.TabIndex = 1
        Me.SurfaceLabel09.Name = "SurfaceLabel09"
        '
        'SurfacePanel052
        '
        Me.SurfacePanel052.Controls.Add(Me.SurfaceHeading04)
        Me.SurfacePanel052.Location = New System.Drawing.Point(8, 34)
        Me.SurfacePanel052.Size = New System.Drawing.Size(376, 40)
        Me.SurfacePanel052.TabIndex = 2
        Me.SurfacePanel052.Name = "SurfacePanel052"
        '
        'SurfaceHeading04
        '
        Me.SurfaceHeading04.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceHeading04.Size = New System.Drawing.Size(364, 8)
        Me.SurfaceHeading04.TabIndex = 0
        Me.SurfaceHeading04.Name = "SurfaceHeading04"
        '
        'SurfacePanel06
        '
        Me.SurfacePanel06.Controls.Add(Me.SurfaceHeading05)
        Me.SurfacePanel06.Controls.Add(Me.SurfaceLabel10)
        Me.SurfacePanel06.Controls.Add(Me.SurfaceComboBox05)
        Me.SurfacePanel06.Location = New System.Drawing.Point(8, 80)
        Me.SurfacePanel06.Size = New System.Drawing.Size(376, 56)
        Me.SurfacePanel06.TabIndex = 3
        Me.SurfacePanel06.Name = "SurfacePanel06"
        '
        'SurfaceHeading05
        '
        Me.SurfaceHeading05.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceHeading05.Size = New System.Drawing.Size(364, 8)
        Me.SurfaceHeading05.TabIndex = 0
        Me.SurfaceHeading05.Name = "SurfaceHeading05"
        '
        'SurfaceLabel10
        '
        Me.SurfaceLabel10.Location = New System.Drawing.Point(8, 20)
        Me.SurfaceLabel10.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel10.TabIndex = 1
        Me.SurfaceLabel10.Name = "SurfaceLabel10"
        '
        'SurfaceComboBox05
        '
        Me.SurfaceComboBox05.Location = New System.Drawing.Point(196, 20)
        Me.SurfaceComboBox05.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox05.TabIndex = 2
        Me.SurfaceComboBox05.Name = "SurfaceComboBox05"
        '
        'SurfacePanel07
        '
        Me.SurfacePanel07.Controls.Add(Me.SurfaceLabel11)
        Me.SurfacePanel07.Controls.Add(Me.SurfaceComboBox06)
        Me.SurfacePanel07.Controls.Add(Me.SurfaceComboBox072)
        Me.SurfacePanel07.Controls.Add(Me.SurfaceLabel12)
        Me.SurfacePanel07.Controls.Add(Me.SurfaceLabel13)
        Me.SurfacePanel07.Controls.Add(Me.SurfaceLabel14)
        Me.SurfacePanel07.Location = New System.Drawing.Point(8, 142)
        Me.SurfacePanel07.Size = New System.Drawing.Size(376, 96)
        Me.SurfacePanel07.TabIndex = 4
        Me.SurfacePanel07.Name = "SurfacePanel07"
        '
        'SurfaceLabel11
        '
        Me.SurfaceLabel11.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceLabel11.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel11.TabIndex = 0
        Me.SurfaceLabel11.Name = "SurfaceLabel11"
        '
        'SurfaceComboBox06
        '
        Me.SurfaceComboBox06.Location = New System.Drawing.Point(196, 6)
        Me.SurfaceComboBox06.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox06.TabIndex = 1
        Me.SurfaceComboBox06.Name = "SurfaceComboBox06"
        '
        'SurfaceComboBox072
        '
        Me.SurfaceComboBox072.Location = New System.Drawing.Point(8, 34)
        Me.SurfaceComboBox072.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox072.TabIndex = 2
        Me.SurfaceComboBox072.Name = "SurfaceComboBox072"
        '
        'SurfaceLabel12
        '
        Me.SurfaceLabel12.Location = New System.Drawing.Point(196, 34)
        Me.SurfaceLabel12.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel12.TabIndex = 3
        Me.SurfaceLabel12.Name = "SurfaceLabel12"
        '
        'SurfaceLabel13
        '
        Me.SurfaceLabel13.Location = New System.Drawing.Point(8, 62)
        Me.SurfaceLabel13.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel13.TabIndex = 4
        Me.SurfaceLabel13.Name = "SurfaceLabel13"
        '
        'SurfaceLabel14
        '
        Me.SurfaceLabel14.Location = New System.Drawing.Point(196, 62)
        Me.SurfaceLabel14.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel14.TabIndex = 5
        Me.SurfaceLabel14.Name = "SurfaceLabel14"
        '
        'SurfacePanel08
        '
        Me.SurfacePanel08.Controls.Add(Me.SurfaceButton14)
        Me.SurfacePanel08.Controls.Add(Me.SurfaceHeading06)
        Me.SurfacePanel08.Controls.Add(Me.SurfaceButton15)
        Me.SurfacePanel08.Controls.Add(Me.SurfaceButton162)
        Me.SurfacePanel08.Controls.Add(Me.SurfaceComboBox08)
        Me.SurfacePanel08.Controls.Add(Me.SurfaceComboBox092)
        Me.SurfacePanel08.Controls.Add(Me.SurfaceComboBox10)
        Me.SurfacePanel08.Controls.Add(Me.SurfaceComboBox11)
        Me.SurfacePanel08.Controls.Add(Me.SurfaceComboBox12)
        Me.SurfacePanel08.Controls.Add(Me.SurfaceComboBox13)
        Me.SurfacePanel08.Location = New System.Drawing.Point(8, 244)
        Me.SurfacePanel08.Size = New System.Drawing.Size(376, 176)
        Me.SurfacePanel08.TabIndex = 5
        Me.SurfacePanel08.Name = "SurfacePanel08"
        '
        'SurfaceButton14
        '
        Me.SurfaceButton14.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceButton14.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton14.TabIndex = 0
        Me.SurfaceButton14.Name = "SurfaceButton14"
        '
        'SurfaceHeading06
        '
        Me.SurfaceHeading06.Location = New System.Drawing.Point(8, 38)
        Me.SurfaceHeading06.Size = New System.Drawing.Size(364, 8)
        Me.SurfaceHeading06.TabIndex = 1
        Me.SurfaceHeading06.Name = "SurfaceHeading06"
        '
        'SurfaceButton15
        '
        Me.SurfaceButton15.Location = New System.Drawing.Point(8, 52)
        Me.SurfaceButton15.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton15.TabIndex = 2
        Me.SurfaceButton15.Name = "SurfaceButton15"
        '
        'SurfaceButton162
        '
        Me.SurfaceButton162.Location = New System.Drawing.Point(196, 52)
        Me.SurfaceButton162.Size = New System.Drawing.Size(90, 26)
        Me.SurfaceButton162.TabIndex = 3
        Me.SurfaceButton162.Name = "SurfaceButton162"
        '
        'SurfaceComboBox08
        '
        Me.SurfaceComboBox08.Location = New System.Drawing.Point(8, 84)
        Me.SurfaceComboBox08.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox08.TabIndex = 4
        Me.SurfaceComboBox08.Name = "SurfaceComboBox08"
        '
        'SurfaceComboBox092
        '
        Me.SurfaceComboBox092.Location = New System.Drawing.Point(196, 84)
        Me.SurfaceComboBox092.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox092.TabIndex = 5
        Me.SurfaceComboBox092.Name = "SurfaceComboBox092"
        '
        'SurfaceComboBox10
        '
        Me.SurfaceComboBox10.Location = New System.Drawing.Point(8, 112)
        Me.SurfaceComboBox10.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox10.TabIndex = 6
        Me.SurfaceComboBox10.Name = "SurfaceComboBox10"
        '
        'SurfaceComboBox11
        '
        Me.SurfaceComboBox11.Location = New System.Drawing.Point(196, 112)
        Me.SurfaceComboBox11.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox11.TabIndex = 7
        Me.SurfaceComboBox11.Name = "SurfaceComboBox11"
        '
        'SurfaceComboBox12
        '
        Me.SurfaceComboBox12.Location = New System.Drawing.Point(8, 140)
        Me.SurfaceComboBox12.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox12.TabIndex = 8
        Me.SurfaceComboBox12.Name = "SurfaceComboBox12"
        '
        'SurfaceComboBox13
        '
        Me.SurfaceComboBox13.Location = New System.Drawing.Point(196, 140)
        Me.SurfaceComboBox13.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox13.TabIndex = 9
        Me.SurfaceComboBox13.Name = "SurfaceComboBox13"
        '
        'SurfaceComboBox14
        '
        Me.SurfaceComboBox14.Location = New System.Drawing.Point(8, 426)
        Me.SurfaceComboBox14.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox14.TabIndex = 6
        Me.SurfaceComboBox14.Name = "SurfaceComboBox14"
        '
        'SurfaceComboBox15
        '
        Me.SurfaceComboBox15.Location = New System.Drawing.Point(196, 426)
        Me.SurfaceComboBox15.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox15.TabIndex = 7
        Me.SurfaceComboBox15.Name = "SurfaceComboBox15"
        '
        'SurfaceLabel15
        '
        Me.SurfaceLabel15.Location = New System.Drawing.Point(8, 454)
        Me.SurfaceLabel15.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel15.TabIndex = 8
        Me.SurfaceLabel15.Name = "SurfaceLabel15"
        '
        'SurfaceSpinBox
        '
        Me.SurfaceSpinBox.Location = New System.Drawing.Point(196, 454)
        Me.SurfaceSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.SurfaceSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SurfaceSpinBox.TabIndex = 9
        Me.SurfaceSpinBox.Name = "SurfaceSpinBox"
        '
        'SurfaceLabel16
        '
        Me.SurfaceLabel16.Location = New System.Drawing.Point(8, 482)
        Me.SurfaceLabel16.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel16.TabIndex = 10
        Me.SurfaceLabel16.Name = "SurfaceLabel16"
        '
        'SurfaceComboBox16
        '
        Me.SurfaceComboBox16.Location = New System.Drawing.Point(196, 482)
        Me.SurfaceComboBox16.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox16.TabIndex = 11
        Me.SurfaceComboBox16.Name = "SurfaceComboBox16"
        '
        'SurfaceLabel17
        '
        Me.SurfaceLabel17.Location = New System.Drawing.Point(8, 510)
        Me.SurfaceLabel17.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel17.TabIndex = 12
        Me.SurfaceLabel17.Name = "SurfaceLabel17"
        '
        'SurfaceComboBox17
        '
        Me.SurfaceComboBox17.Location = New System.Drawing.Point(196, 510)
        Me.SurfaceComboBox17.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox17.TabIndex = 13
        Me.SurfaceComboBox17.Name = "SurfaceComboBox17"
        '
        'SurfaceLabel18
        '
        Me.SurfaceLabel18.Location = New System.Drawing.Point(8, 538)
        Me.SurfaceLabel18.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel18.TabIndex = 14
        Me.SurfaceLabel18.Name = "SurfaceLabel18"
        '
        'SurfaceComboBox18
        '
        Me.SurfaceComboBox18.Location = New System.Drawing.Point(196, 538)
        Me.SurfaceComboBox18.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox18.TabIndex = 15
        Me.SurfaceComboBox18.Name = "SurfaceComboBox18"
        '
        'SurfaceLabel19
        '
        Me.SurfaceLabel19.Location = New System.Drawing.Point(8, 566)
        Me.SurfaceLabel19.Size = New System.Drawing.Size(180, 20)
        Me.SurfaceLabel19.TabIndex = 16
        Me.SurfaceLabel19.Name = "SurfaceLabel19"
        '
        'SurfaceComboBox19
        '
        Me.SurfaceComboBox19.Location = New System.Drawing.Point(196, 566)
        Me.SurfaceComboBox19.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceComboBox19.TabIndex = 17
        Me.SurfaceComboBox19.Name = "SurfaceComboBox19"
        '
        'SurfacePanel09
        '
        Me.SurfacePanel09.Controls.Add(Me.SurfaceHeading07)
        Me.SurfacePanel09.Location = New System.Drawing.Point(8, 594)
        Me.SurfacePanel09.Size = New System.Drawing.Size(376, 40)
        Me.SurfacePanel09.TabIndex = 18
        Me.SurfacePanel09.Name = "SurfacePanel09"
        '
        'SurfaceHeading07
        '
        Me.SurfaceHeading07.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceHeading07.Size = New System.Drawing.Size(364, 8)
        Me.SurfaceHeading07.TabIndex = 0
        Me.SurfaceHeading07.Name = "SurfaceHeading07"
        '
        'SurfaceSplitter
        '
        Me.SurfaceSplitter.Panel1.AutoScroll = True
        Me.SurfaceSplitter.Panel2.AutoScroll = True
        Me.SurfaceSplitter.Location = New System.Drawing.Point(8, 640)
        Me.SurfaceSplitter.Size = New System.Drawing.Size(364, 150)
        Me.SurfaceSplitter.SplitterWidth = 5
        Me.SurfaceSplitter.TabIndex = 19
        Me.SurfaceSplitter.Name = "SurfaceSplitter"
        '
        'SurfaceBorderPanel
        '
        Me.SurfaceBorderPanel.Location = New System.Drawing.Point(8, 796)
        Me.SurfaceBorderPanel.Size = New System.Drawing.Size(376, 40)
        Me.SurfaceBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SurfaceBorderPanel.TabIndex = 20
        Me.SurfaceBorderPanel.Name = "SurfaceBorderPanel"
        '
        'SurfacePanel10
        '
        Me.SurfacePanel10.Controls.Add(Me.SurfacePanel11)
        Me.SurfacePanel10.Location = New System.Drawing.Point(8, 8)
        Me.SurfacePanel10.Size = New System.Drawing.Size(376, 42)
        Me.SurfacePanel10.TabIndex = 0
        Me.SurfacePanel10.Name = "SurfacePanel10"
        '
        'SurfacePanel11
        '
        Me.SurfacePanel11.Controls.Add(Me.SurfaceCheckBox032)
        Me.SurfacePanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SurfacePanel11.TabIndex = 0
        Me.SurfacePanel11.Name = "SurfacePanel11"
        '
        'SurfaceCheckBox032
        '
        Me.SurfaceCheckBox032.Location = New System.Drawing.Point(8, 6)
        Me.SurfaceCheckBox032.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceCheckBox032.TabIndex = 0
        Me.SurfaceCheckBox032.Name = "SurfaceCheckBox032"
        '
        'SurfaceCurvedPanel
        '
        Me.SurfaceCurvedPanel.Controls.Add(Me.InputButton)
        Me.SurfaceCurvedPanel.Location = New System.Drawing.Point(8, 56)
        Me.SurfaceCurvedPanel.Size = New System.Drawing.Size(376, 46)
        Me.SurfaceCurvedPanel.TabIndex = 1
        Me.SurfaceCurvedPanel.Name = "SurfaceCurvedPanel"
        '
        'InputButton
        '
        Me.InputButton.Location = New System.Drawing.Point(8, 6)
        Me.InputButton.Size = New System.Drawing.Size(90, 26)
        Me.InputButton.TabIndex = 0
        Me.InputButton.Name = "InputButton"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.BorderPanel)
        Me.MainPanel.Location = New System.Drawing.Point(8, 108)
        Me.MainPanel.Size = New System.Drawing.Size(376, 74)
        Me.MainPanel.TabIndex = 2
        Me.MainPanel.Name = "MainPanel"
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.SidePanel)
        Me.BorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.TabIndex = 0
        Me.BorderPanel.Name = "BorderPanel"
        '
        'SidePanel
        '
        Me.SidePanel.Controls.Add(Me.ComputeButton)
        Me.SidePanel.Controls.Add(Me.TitleLabel2)
        Me.SidePanel.Controls.Add(Me.SurfaceTypeCombo)
        Me.SidePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SidePanel.TabIndex = 0
        Me.SidePanel.Name = "SidePanel"
        '
        'PlotWorker
        '
        '
        'ComputeButton
        '
        Me.ComputeButton.Location = New System.Drawing.Point(8, 6)
        Me.ComputeButton.Size = New System.Drawing.Size(90, 26)
        Me.ComputeButton.TabIndex = 0
        Me.ComputeButton.Name = "ComputeButton"
        '
        'TitleLabel2
        '
        Me.TitleLabel2.Location = New System.Drawing.Point(196, 6)
        Me.TitleLabel2.Size = New System.Drawing.Size(180, 20)
        Me.TitleLabel2.TabIndex = 1
        Me.TitleLabel2.Name = "TitleLabel2"
        '
        'SurfaceTypeCombo
        '
        Me.SurfaceTypeCombo.Location = New System.Drawing.Point(8, 38)
        Me.SurfaceTypeCombo.Size = New System.Drawing.Size(180, 22)
        Me.SurfaceTypeCombo.TabIndex = 2
        Me.SurfaceTypeCombo.Name = "SurfaceTypeCombo"
        '
        'OptionsPanel3
        '
        Me.OptionsPanel3.Controls.Add(Me.RichTextBox_Notes)
        Me.OptionsPanel3.Location = New System.Drawing.Point(8, 188)
        Me.OptionsPanel3.Size = New System.Drawing.Size(376, 100)
        Me.OptionsPanel3.TabIndex = 3
        Me.OptionsPanel3.Name = "OptionsPanel3"
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(8, 6)
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(364, 80)
        Me.RichTextBox_Notes.TabIndex = 0
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.MainMenu)
        Me.FooterPanel.Location = New System.Drawing.Point(8, 294)
        Me.FooterPanel.Size = New System.Drawing.Size(376, 44)
        Me.FooterPanel.TabIndex = 4
        Me.FooterPanel.Name = "FooterPanel"
        '
        'MainMenu
        '
        Me.MainMenu.Location = New System.Drawing.Point(8, 6)
        Me.MainMenu.Size = New System.Drawing.Size(364, 24)
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ViewMenuItem, Me.ToolsMenuItem, Me.Menu_Help})
        Me.MainMenu.TabIndex = 0
        Me.MainMenu.Name = "MainMenu"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileExportMenuItem, Me.FileSeparator, Me.FileCloseMenuItem})
        Me.FileMenu.Name = "FileMenu"
        '
        'FileExportMenuItem
        '
        Me.FileExportMenuItem.Name = "FileExportMenuItem"
        '
        'FileSeparator
        '
        Me.FileSeparator.Name = "FileSeparator"
        '
        'FileCloseMenuItem
        '
        Me.FileCloseMenuItem.Name = "FileCloseMenuItem"
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewSeparator, Me.ViewResetMenuItem})
        Me.ViewMenuItem.Name = "ViewMenuItem"
        '
        'ViewSeparator
        '
        Me.ViewSeparator.Name = "ViewSeparator"
        '
        'ViewResetMenuItem
        '
        Me.ViewResetMenuItem.Name = "ViewResetMenuItem"
        '
        'LegendPanel2
        '
        Me.LegendPanel2.Controls.Add(Me.AccentButton)
        Me.LegendPanel2.Location = New System.Drawing.Point(8, 344)
        Me.LegendPanel2.Size = New System.Drawing.Size(376, 46)
        Me.LegendPanel2.TabIndex = 5
        Me.LegendPanel2.Name = "LegendPanel2"
        '
        'ToolsMenuItem
        '
        Me.ToolsMenuItem.Name = "ToolsMenuItem"
        '
        'AccentButton
        '
        Me.AccentButton.Location = New System.Drawing.Point(8, 6)
        Me.AccentButton.Size = New System.Drawing.Size(90, 26)
        Me.AccentButton.TabIndex = 0
        Me.AccentButton.Name = "AccentButton"
        '
        'ControlsPanel
        '
        Me.ControlsPanel.Controls.Add(Me.SectionUnderline2)
        Me.ControlsPanel.Controls.Add(Me.FirstHeadingLine)
        Me.ControlsPanel.Controls.Add(Me.SecondHeadingLine)
        Me.ControlsPanel.Controls.Add(Me.ThirdHeadingLine)
        Me.ControlsPanel.Controls.Add(Me.FourthHeadingLine)
        Me.ControlsPanel.Location = New System.Drawing.Point(8, 396)
        Me.ControlsPanel.Size = New System.Drawing.Size(376, 84)
        Me.ControlsPanel.TabIndex = 6
        Me.ControlsPanel.Name = "ControlsPanel"
        '
        'SectionUnderline2
        '
        Me.SectionUnderline2.Location = New System.Drawing.Point(8, 6)
        Me.SectionUnderline2.Size = New System.Drawing.Size(364, 8)
        Me.SectionUnderline2.TabIndex = 0
        Me.SectionUnderline2.Name = "SectionUnderline2"
        '
        'FirstHeadingLine
        '
        Me.FirstHeadingLine.Location = New System.Drawing.Point(8, 20)
        Me.FirstHeadingLine.Size = New System.Drawing.Size(364, 8)
        Me.FirstHeadingLine.TabIndex = 1
        Me.FirstHeadingLine.Name = "FirstHeadingLine"
        '
        'SecondHeadingLine
        '
        Me.SecondHeadingLine.Location = New System.Drawing.Point(8, 34)
        Me.SecondHeadingLine.Size = New System.Drawing.Size(364, 8)
        Me.SecondHeadingLine.TabIndex = 2
        Me.SecondHeadingLine.Name = "SecondHeadingLine"
        '
        'ThirdHeadingLine
        '
        Me.ThirdHeadingLine.Location = New System.Drawing.Point(8, 48)
        Me.ThirdHeadingLine.Size = New System.Drawing.Size(364, 8)
        Me.ThirdHeadingLine.TabIndex = 3
        Me.ThirdHeadingLine.Name = "ThirdHeadingLine"
        '
        'FourthHeadingLine
        '
        Me.FourthHeadingLine.Location = New System.Drawing.Point(8, 62)
        Me.FourthHeadingLine.Size = New System.Drawing.Size(364, 8)
        Me.FourthHeadingLine.TabIndex = 4
        Me.FourthHeadingLine.Name = "FourthHeadingLine"
        '
        'StatusPanel
        '
        Me.StatusPanel.Controls.Add(Me.XRangeLabel)
        Me.StatusPanel.Controls.Add(Me.YRangeLabel)
        Me.StatusPanel.Controls.Add(Me.XMinSpin)
        Me.StatusPanel.Controls.Add(Me.CaptionLabel)
        Me.StatusPanel.Controls.Add(Me.FooterLabel)
        Me.StatusPanel.Controls.Add(Me.ZMinSpin)
        Me.StatusPanel.Controls.Add(Me.ZMaxSpin)
        Me.StatusPanel.Controls.Add(Me.YMaxSpin)
        Me.StatusPanel.Controls.Add(Me.AxisLabelOne)
        Me.StatusPanel.Controls.Add(Me.AxisLabelTwo)
        Me.StatusPanel.Location = New System.Drawing.Point(8, 486)
        Me.StatusPanel.Size = New System.Drawing.Size(376, 150)
        Me.StatusPanel.TabIndex = 7
        Me.StatusPanel.Name = "StatusPanel"
        '
        'Menu_Help
        '
        Me.Menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenuItem, Me.aztn, Me.azto, Me.aztp, Me.aztq, Me.aztr, Me.azts, Me.aztt, Me.aztu, Me.aztv, Me.aztl, Me.aztm, Me.aztz, Me.azua, Me.azub, Me.azuc, Me.azud, Me.azue, Me.azuf, Me.azug, Me.azuh, Me.aztx, Me.azty})
        Me.Menu_Help.Name = "Menu_Help"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        '
        'SurfaceChart
        '
        Me.SurfaceChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SurfaceChart.AutoRefresh = False
        Me.SurfaceChart.BackColor = System.Drawing.SystemColors.Control
        Me.SurfaceChart.Name = "SurfaceChart"
        '
        'XRangeLabel
        '
        Me.XRangeLabel.Location = New System.Drawing.Point(8, 6)
        Me.XRangeLabel.Size = New System.Drawing.Size(180, 20)
        Me.XRangeLabel.TabIndex = 0
        Me.XRangeLabel.Name = "XRangeLabel"
        '
        'YRangeLabel
        '
        Me.YRangeLabel.Location = New System.Drawing.Point(196, 6)
        Me.YRangeLabel.Size = New System.Drawing.Size(180, 20)
        Me.YRangeLabel.TabIndex = 1
        Me.YRangeLabel.Name = "YRangeLabel"
        '
        'XMinSpin
        '
        Me.XMinSpin.Location = New System.Drawing.Point(8, 32)
        Me.XMinSpin.Size = New System.Drawing.Size(80, 22)
        Me.XMinSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.XMinSpin.TabIndex = 2
        Me.XMinSpin.Name = "XMinSpin"
        '
        'CaptionLabel
        '
        Me.CaptionLabel.Location = New System.Drawing.Point(196, 32)
        Me.CaptionLabel.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel.TabIndex = 3
        Me.CaptionLabel.Name = "CaptionLabel"
        '
        'FooterLabel
        '
        Me.FooterLabel.Location = New System.Drawing.Point(8, 60)
        Me.FooterLabel.Size = New System.Drawing.Size(180, 20)
        Me.FooterLabel.TabIndex = 4
        Me.FooterLabel.Name = "FooterLabel"
        '
        'ZMinSpin
        '
        Me.ZMinSpin.Location = New System.Drawing.Point(196, 60)
        Me.ZMinSpin.Size = New System.Drawing.Size(80, 22)
        Me.ZMinSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ZMinSpin.TabIndex = 5
        Me.ZMinSpin.Name = "ZMinSpin"
        '
        'ZMaxSpin
        '
        Me.ZMaxSpin.Location = New System.Drawing.Point(8, 88)
        Me.ZMaxSpin.Size = New System.Drawing.Size(80, 22)
        Me.ZMaxSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ZMaxSpin.TabIndex = 6
        Me.ZMaxSpin.Name = "ZMaxSpin"
        '
        'YMaxSpin
        '
        Me.YMaxSpin.Location = New System.Drawing.Point(196, 88)
        Me.YMaxSpin.Size = New System.Drawing.Size(80, 22)
        Me.YMaxSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.YMaxSpin.TabIndex = 7
        Me.YMaxSpin.Name = "YMaxSpin"
        '
        'AxisLabelOne
        '
        Me.AxisLabelOne.Location = New System.Drawing.Point(8, 116)
        Me.AxisLabelOne.Size = New System.Drawing.Size(180, 20)
        Me.AxisLabelOne.TabIndex = 8
        Me.AxisLabelOne.Name = "AxisLabelOne"
        '
        'AxisLabelTwo
        '
        Me.AxisLabelTwo.Location = New System.Drawing.Point(196, 116)
        Me.AxisLabelTwo.Size = New System.Drawing.Size(180, 20)
        Me.AxisLabelTwo.TabIndex = 9
        Me.AxisLabelTwo.Name = "AxisLabelTwo"
        '
        'AxisLabelThree
        '
        Me.AxisLabelThree.Location = New System.Drawing.Point(8, 642)
        Me.AxisLabelThree.Size = New System.Drawing.Size(180, 20)
        Me.AxisLabelThree.TabIndex = 8
        Me.AxisLabelThree.Name = "AxisLabelThree"
        '
        'AxisLabelFour
        '
        Me.AxisLabelFour.Location = New System.Drawing.Point(196, 642)
        Me.AxisLabelFour.Size = New System.Drawing.Size(180, 20)
        Me.AxisLabelFour.TabIndex = 9
        Me.AxisLabelFour.Name = "AxisLabelFour"
        '
        'AxisLabelFive
        '
        Me.AxisLabelFive.Location = New System.Drawing.Point(8, 668)
        Me.AxisLabelFive.Size = New System.Drawing.Size(180, 20)
        Me.AxisLabelFive.TabIndex = 10
        Me.AxisLabelFive.Name = "AxisLabelFive"
        '
        'AxisLabelSix
        '
        Me.AxisLabelSix.Location = New System.Drawing.Point(196, 668)
        Me.AxisLabelSix.Size = New System.Drawing.Size(180, 20)
        Me.AxisLabelSix.TabIndex = 11
        Me.AxisLabelSix.Name = "AxisLabelSix"
        '
        'StepSpinOne
        '
        Me.StepSpinOne.Location = New System.Drawing.Point(8, 694)
        Me.StepSpinOne.Size = New System.Drawing.Size(80, 22)
        Me.StepSpinOne.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.StepSpinOne.TabIndex = 12
        Me.StepSpinOne.Name = "StepSpinOne"
        '
        'StepSpinTwo
        '
        Me.StepSpinTwo.Location = New System.Drawing.Point(196, 694)
        Me.StepSpinTwo.Size = New System.Drawing.Size(80, 22)
        Me.StepSpinTwo.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.StepSpinTwo.TabIndex = 13
        Me.StepSpinTwo.Name = "StepSpinTwo"
        '
        'StepSpinThree
        '
        Me.StepSpinThree.Location = New System.Drawing.Point(8, 722)
        Me.StepSpinThree.Size = New System.Drawing.Size(80, 22)
        Me.StepSpinThree.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.StepSpinThree.TabIndex = 14
        Me.StepSpinThree.Name = "StepSpinThree"
        '
        'StepSpinFour
        '
        Me.StepSpinFour.Location = New System.Drawing.Point(196, 722)
        Me.StepSpinFour.Size = New System.Drawing.Size(80, 22)
        Me.StepSpinFour.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.StepSpinFour.TabIndex = 15
        Me.StepSpinFour.Name = "StepSpinFour"
        '
        'StepSpinFive
        '
        Me.StepSpinFive.Location = New System.Drawing.Point(8, 8)
        Me.StepSpinFive.Size = New System.Drawing.Size(80, 22)
        Me.StepSpinFive.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.StepSpinFive.TabIndex = 0
        Me.StepSpinFive.Name = "StepSpinFive"
        '
        'UnitLabel
        '
        Me.UnitLabel.Location = New System.Drawing.Point(196, 8)
        Me.UnitLabel.Size = New System.Drawing.Size(180, 20)
        Me.UnitLabel.TabIndex = 1
        Me.UnitLabel.Name = "UnitLabel"
        '
        'DecimalsSpin
        '
        Me.DecimalsSpin.Location = New System.Drawing.Point(8, 36)
        Me.DecimalsSpin.Size = New System.Drawing.Size(80, 22)
        Me.DecimalsSpin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.DecimalsSpin.TabIndex = 2
        Me.DecimalsSpin.Name = "DecimalsSpin"
        '
        'HintLabelOne
        '
        Me.HintLabelOne.Location = New System.Drawing.Point(196, 36)
        Me.HintLabelOne.Size = New System.Drawing.Size(180, 20)
        Me.HintLabelOne.TabIndex = 3
        Me.HintLabelOne.Name = "HintLabelOne"
        '
        'HintLabelTwo
        '
        Me.HintLabelTwo.Location = New System.Drawing.Point(8, 64)
        Me.HintLabelTwo.Size = New System.Drawing.Size(180, 20)
        Me.HintLabelTwo.TabIndex = 4
        Me.HintLabelTwo.Name = "HintLabelTwo"
        '
        'HintLabelThree
        '
        Me.HintLabelThree.Location = New System.Drawing.Point(196, 64)
        Me.HintLabelThree.Size = New System.Drawing.Size(180, 20)
        Me.HintLabelThree.TabIndex = 5
        Me.HintLabelThree.Name = "HintLabelThree"
        '
        'ColorSchemeCombo
        '
        Me.ColorSchemeCombo.Location = New System.Drawing.Point(8, 90)
        Me.ColorSchemeCombo.Size = New System.Drawing.Size(180, 22)
        Me.ColorSchemeCombo.TabIndex = 6
        Me.ColorSchemeCombo.Name = "ColorSchemeCombo"
        '
        'ApplyButton4
        '
        Me.ApplyButton4.Location = New System.Drawing.Point(196, 90)
        Me.ApplyButton4.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton4.TabIndex = 7
        Me.ApplyButton4.Name = "ApplyButton4"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(8, 122)
        Me.Panel1.Size = New System.Drawing.Size(376, 88)
        Me.Panel1.TabIndex = 8
        Me.Panel1.Name = "Panel1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.SplitButton1)
        Me.Panel2.Controls.Add(Me.SpinBox1)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.Heading1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.TabIndex = 0
        Me.Panel2.Name = "Panel2"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 6)
        Me.Label1.Size = New System.Drawing.Size(180, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Name = "Label1"
        '
        'SplitButton1
        '
        Me.SplitButton1.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton1.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton1.TabIndex = 1
        Me.SplitButton1.Name = "SplitButton1"
        '
        'SpinBox1
        '
        Me.SpinBox1.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox1.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox1.TabIndex = 2
        Me.SpinBox1.Name = "SpinBox1"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox1.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Name = "CheckBox1"
        '
        'Heading1
        '
        Me.Heading1.Location = New System.Drawing.Point(8, 66)
        Me.Heading1.Size = New System.Drawing.Size(364, 8)
        Me.Heading1.TabIndex = 4
        Me.Heading1.Name = "Heading1"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.SplitButton2)
        Me.Panel3.Location = New System.Drawing.Point(8, 216)
        Me.Panel3.Size = New System.Drawing.Size(376, 46)
        Me.Panel3.TabIndex = 9
        Me.Panel3.Name = "Panel3"
        '
        'SplitButton2
        '
        Me.SplitButton2.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton2.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton2.TabIndex = 0
        Me.SplitButton2.Name = "SplitButton2"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.SpinBox2)
        Me.Panel4.Controls.Add(Me.Label216)
        Me.Panel4.Controls.Add(Me.SplitButton3)
        Me.Panel4.Controls.Add(Me.CheckBox2)
        Me.Panel4.Controls.Add(Me.CheckBox3)
        Me.Panel4.Controls.Add(Me.Heading2)
        Me.Panel4.Location = New System.Drawing.Point(8, 268)
        Me.Panel4.Size = New System.Drawing.Size(376, 116)
        Me.Panel4.TabIndex = 10
        Me.Panel4.Name = "Panel4"
        '
        'SpinBox2
        '
        Me.SpinBox2.Location = New System.Drawing.Point(8, 6)
        Me.SpinBox2.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox2.TabIndex = 0
        Me.SpinBox2.Name = "SpinBox2"
        '
        'Label216
        '
        Me.Label216.Location = New System.Drawing.Point(196, 6)
        Me.Label216.Size = New System.Drawing.Size(180, 20)
        Me.Label216.TabIndex = 1
        Me.Label216.Name = "Label216"
        '
        'SplitButton3
        '
        Me.SplitButton3.Location = New System.Drawing.Point(8, 34)
        Me.SplitButton3.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton3.TabIndex = 2
        Me.SplitButton3.Name = "SplitButton3"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(196, 34)
        Me.CheckBox2.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox2.TabIndex = 3
        Me.CheckBox2.Name = "CheckBox2"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(8, 66)
        Me.CheckBox3.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox3.TabIndex = 4
        Me.CheckBox3.Name = "CheckBox3"
        '
        'Heading2
        '
        Me.Heading2.Location = New System.Drawing.Point(8, 94)
        Me.Heading2.Size = New System.Drawing.Size(364, 8)
        Me.Heading2.TabIndex = 5
        Me.Heading2.Name = "Heading2"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.SpinBox3)
        Me.Panel5.Controls.Add(Me.SpinBox4)
        Me.Panel5.Controls.Add(Me.Heading3)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Location = New System.Drawing.Point(8, 390)
        Me.Panel5.Size = New System.Drawing.Size(376, 108)
        Me.Panel5.TabIndex = 11
        Me.Panel5.Name = "Panel5"
        '
        'SpinBox3
        '
        Me.SpinBox3.Location = New System.Drawing.Point(8, 6)
        Me.SpinBox3.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox3.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox3.TabIndex = 0
        Me.SpinBox3.Name = "SpinBox3"
        '
        'SpinBox4
        '
        Me.SpinBox4.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox4.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox4.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox4.TabIndex = 1
        Me.SpinBox4.Name = "SpinBox4"
        '
        'Heading3
        '
        Me.Heading3.Location = New System.Drawing.Point(8, 34)
        Me.Heading3.Size = New System.Drawing.Size(364, 8)
        Me.Heading3.TabIndex = 2
        Me.Heading3.Name = "Heading3"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Size = New System.Drawing.Size(180, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(196, 48)
        Me.Label4.Size = New System.Drawing.Size(180, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 74)
        Me.Label5.Size = New System.Drawing.Size(180, 20)
        Me.Label5.TabIndex = 5
        Me.Label5.Name = "Label5"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Controls.Add(Me.Label9)
        Me.Panel6.Controls.Add(Me.SpinBox5)
        Me.Panel6.Controls.Add(Me.SpinBox6)
        Me.Panel6.Controls.Add(Me.SpinBox7)
        Me.Panel6.Controls.Add(Me.SpinBox8)
        Me.Panel6.Controls.Add(Me.Heading4)
        Me.Panel6.Controls.Add(Me.ComboBox1)
        Me.Panel6.Location = New System.Drawing.Point(8, 504)
        Me.Panel6.Size = New System.Drawing.Size(376, 164)
        Me.Panel6.TabIndex = 12
        Me.Panel6.Name = "Panel6"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 6)
        Me.Label6.Size = New System.Drawing.Size(180, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(196, 6)
        Me.Label7.Size = New System.Drawing.Size(180, 20)
        Me.Label7.TabIndex = 1
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 32)
        Me.Label8.Size = New System.Drawing.Size(180, 20)
        Me.Label8.TabIndex = 2
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(196, 32)
        Me.Label9.Size = New System.Drawing.Size(180, 20)
        Me.Label9.TabIndex = 3
        Me.Label9.Name = "Label9"
        '
        'SpinBox5
        '
        Me.SpinBox5.Location = New System.Drawing.Point(8, 58)
        Me.SpinBox5.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox5.TabIndex = 4
        Me.SpinBox5.Name = "SpinBox5"
        '
        'SpinBox6
        '
        Me.SpinBox6.Location = New System.Drawing.Point(196, 58)
        Me.SpinBox6.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox6.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox6.TabIndex = 5
        Me.SpinBox6.Name = "SpinBox6"
        '
        'SpinBox7
        '
        Me.SpinBox7.Location = New System.Drawing.Point(8, 86)
        Me.SpinBox7.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox7.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox7.TabIndex = 6
        Me.SpinBox7.Name = "SpinBox7"
        '
        'SpinBox8
        '
        Me.SpinBox8.Location = New System.Drawing.Point(196, 86)
        Me.SpinBox8.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox8.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox8.TabIndex = 7
        Me.SpinBox8.Name = "SpinBox8"
        '
        'Heading4
        '
        Me.Heading4.Location = New System.Drawing.Point(8, 114)
        Me.Heading4.Size = New System.Drawing.Size(364, 8)
        Me.Heading4.TabIndex = 8
        Me.Heading4.Name = "Heading4"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(8, 128)
        Me.ComboBox1.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox1.TabIndex = 9
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Size = New System.Drawing.Size(180, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Name = "Label10"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(196, 8)
        Me.ComboBox2.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox2.TabIndex = 1
        Me.ComboBox2.Name = "ComboBox2"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 36)
        Me.Label11.Size = New System.Drawing.Size(180, 20)
        Me.Label11.TabIndex = 2
        Me.Label11.Name = "Label11"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(196, 36)
        Me.Button1.Size = New System.Drawing.Size(90, 26)
        Me.Button1.TabIndex = 3
        Me.Button1.Name = "Button1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 68)
        Me.Button2.Size = New System.Drawing.Size(90, 26)
        Me.Button2.TabIndex = 4
        Me.Button2.Name = "Button2"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(196, 68)
        Me.Label12.Size = New System.Drawing.Size(180, 20)
        Me.Label12.TabIndex = 5
        Me.Label12.Name = "Label12"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(8, 100)
        Me.CheckBox4.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox4.TabIndex = 6
        Me.CheckBox4.Name = "CheckBox4"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(196, 100)
        Me.CheckBox5.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox5.TabIndex = 7
        Me.CheckBox5.Name = "CheckBox5"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 128)
        Me.Button3.Size = New System.Drawing.Size(90, 26)
        Me.Button3.TabIndex = 8
        Me.Button3.Name = "Button3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(196, 128)
        Me.Button4.Size = New System.Drawing.Size(90, 26)
        Me.Button4.TabIndex = 9
        Me.Button4.Name = "Button4"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 160)
        Me.Label13.Size = New System.Drawing.Size(180, 20)
        Me.Label13.TabIndex = 10
        Me.Label13.Name = "Label13"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(196, 160)
        Me.CheckBox6.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox6.TabIndex = 11
        Me.CheckBox6.Name = "CheckBox6"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(8, 188)
        Me.CheckBox7.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox7.TabIndex = 12
        Me.CheckBox7.Name = "CheckBox7"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Button5)
        Me.Panel7.Controls.Add(Me.Button6)
        Me.Panel7.Controls.Add(Me.Heading5)
        Me.Panel7.Controls.Add(Me.CheckBox8)
        Me.Panel7.Location = New System.Drawing.Point(8, 216)
        Me.Panel7.Size = New System.Drawing.Size(376, 88)
        Me.Panel7.TabIndex = 13
        Me.Panel7.Name = "Panel7"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 6)
        Me.Button5.Size = New System.Drawing.Size(90, 26)
        Me.Button5.TabIndex = 0
        Me.Button5.Name = "Button5"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(196, 6)
        Me.Button6.Size = New System.Drawing.Size(90, 26)
        Me.Button6.TabIndex = 1
        Me.Button6.Name = "Button6"
        '
        'Heading5
        '
        Me.Heading5.Location = New System.Drawing.Point(8, 38)
        Me.Heading5.Size = New System.Drawing.Size(364, 8)
        Me.Heading5.TabIndex = 2
        Me.Heading5.Name = "Heading5"
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(8, 52)
        Me.CheckBox8.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox8.TabIndex = 3
        Me.CheckBox8.Name = "CheckBox8"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Button7)
        Me.Panel8.Controls.Add(Me.Button8)
        Me.Panel8.Location = New System.Drawing.Point(8, 310)
        Me.Panel8.Size = New System.Drawing.Size(376, 46)
        Me.Panel8.TabIndex = 14
        Me.Panel8.Name = "Panel8"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(8, 6)
        Me.Button7.Size = New System.Drawing.Size(90, 26)
        Me.Button7.TabIndex = 0
        Me.Button7.Name = "Button7"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(196, 6)
        Me.Button8.Size = New System.Drawing.Size(90, 26)
        Me.Button8.TabIndex = 1
        Me.Button8.Name = "Button8"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Button9)
        Me.Panel9.Controls.Add(Me.Button10)
        Me.Panel9.Controls.Add(Me.CheckBox9)
        Me.Panel9.Controls.Add(Me.Heading6)
        Me.Panel9.Controls.Add(Me.CheckBox10)
        Me.Panel9.Location = New System.Drawing.Point(8, 362)
        Me.Panel9.Size = New System.Drawing.Size(376, 116)
        Me.Panel9.TabIndex = 15
        Me.Panel9.Name = "Panel9"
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
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(8, 38)
        Me.CheckBox9.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox9.TabIndex = 2
        Me.CheckBox9.Name = "CheckBox9"
        '
        'Heading6
        '
        Me.Heading6.Location = New System.Drawing.Point(8, 66)
        Me.Heading6.Size = New System.Drawing.Size(364, 8)
        Me.Heading6.TabIndex = 3
        Me.Heading6.Name = "Heading6"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(8, 80)
        Me.CheckBox10.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox10.TabIndex = 4
        Me.CheckBox10.Name = "CheckBox10"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Heading7)
        Me.Panel10.Controls.Add(Me.CheckBox11)
        Me.Panel10.Location = New System.Drawing.Point(8, 484)
        Me.Panel10.Size = New System.Drawing.Size(376, 56)
        Me.Panel10.TabIndex = 16
        Me.Panel10.Name = "Panel10"
        '
        'Heading7
        '
        Me.Heading7.Location = New System.Drawing.Point(8, 6)
        Me.Heading7.Size = New System.Drawing.Size(364, 8)
        Me.Heading7.TabIndex = 0
        Me.Heading7.Name = "Heading7"
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox11.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox11.TabIndex = 1
        Me.CheckBox11.Name = "CheckBox11"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label14)
        Me.Panel11.Controls.Add(Me.SplitButton4)
        Me.Panel11.Controls.Add(Me.ComboBox3)
        Me.Panel11.Location = New System.Drawing.Point(8, 546)
        Me.Panel11.Size = New System.Drawing.Size(376, 74)
        Me.Panel11.TabIndex = 17
        Me.Panel11.Name = "Panel11"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 6)
        Me.Label14.Size = New System.Drawing.Size(180, 20)
        Me.Label14.TabIndex = 0
        Me.Label14.Name = "Label14"
        '
        'SplitButton4
        '
        Me.SplitButton4.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton4.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton4.TabIndex = 1
        Me.SplitButton4.Name = "SplitButton4"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox3.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox3.TabIndex = 2
        Me.ComboBox3.Name = "ComboBox3"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Heading8)
        Me.Panel12.Location = New System.Drawing.Point(8, 626)
        Me.Panel12.Size = New System.Drawing.Size(376, 40)
        Me.Panel12.TabIndex = 18
        Me.Panel12.Name = "Panel12"
        '
        'Heading8
        '
        Me.Heading8.Location = New System.Drawing.Point(8, 6)
        Me.Heading8.Size = New System.Drawing.Size(364, 8)
        Me.Heading8.TabIndex = 0
        Me.Heading8.Name = "Heading8"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Button11)
        Me.Panel13.Controls.Add(Me.ComboBox4)
        Me.Panel13.Controls.Add(Me.Button12)
        Me.Panel13.Controls.Add(Me.CheckBox12)
        Me.Panel13.Location = New System.Drawing.Point(8, 672)
        Me.Panel13.Size = New System.Drawing.Size(376, 78)
        Me.Panel13.TabIndex = 19
        Me.Panel13.Name = "Panel13"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(8, 6)
        Me.Button11.Size = New System.Drawing.Size(90, 26)
        Me.Button11.TabIndex = 0
        Me.Button11.Name = "Button11"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox4.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox4.TabIndex = 1
        Me.ComboBox4.Name = "ComboBox4"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(8, 38)
        Me.Button12.Size = New System.Drawing.Size(90, 26)
        Me.Button12.TabIndex = 2
        Me.Button12.Name = "Button12"
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox12.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox12.TabIndex = 3
        Me.CheckBox12.Name = "CheckBox12"
        '
        'Panel14
        '
        Me.Panel14.Location = New System.Drawing.Point(8, 756)
        Me.Panel14.Size = New System.Drawing.Size(376, 40)
        Me.Panel14.TabIndex = 20
        Me.Panel14.Name = "Panel14"
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(8, 8)
        Me.ComboBox5.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox5.TabIndex = 0
        Me.ComboBox5.Name = "ComboBox5"
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.Label15)
        Me.Panel15.Controls.Add(Me.ComboBox6)
        Me.Panel15.Controls.Add(Me.ComboBox7)
        Me.Panel15.Controls.Add(Me.Label16)
        Me.Panel15.Controls.Add(Me.Label01)
        Me.Panel15.Controls.Add(Me.Heading02)
        Me.Panel15.Location = New System.Drawing.Point(8, 36)
        Me.Panel15.Size = New System.Drawing.Size(376, 110)
        Me.Panel15.TabIndex = 1
        Me.Panel15.Name = "Panel15"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 6)
        Me.Label15.Size = New System.Drawing.Size(180, 20)
        Me.Label15.TabIndex = 0
        Me.Label15.Name = "Label15"
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox6.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox6.TabIndex = 1
        Me.ComboBox6.Name = "ComboBox6"
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(8, 34)
        Me.ComboBox7.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox7.TabIndex = 2
        Me.ComboBox7.Name = "ComboBox7"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(196, 34)
        Me.Label16.Size = New System.Drawing.Size(180, 20)
        Me.Label16.TabIndex = 3
        Me.Label16.Name = "Label16"
        '
        'Label01
        '
        Me.Label01.Location = New System.Drawing.Point(8, 62)
        Me.Label01.Size = New System.Drawing.Size(180, 20)
        Me.Label01.TabIndex = 4
        Me.Label01.Name = "Label01"
        '
        'Heading02
        '
        Me.Heading02.Location = New System.Drawing.Point(8, 88)
        Me.Heading02.Size = New System.Drawing.Size(364, 8)
        Me.Heading02.TabIndex = 5
        Me.Heading02.Name = "Heading02"
        '
        'Panel03
        '
        Me.Panel03.Controls.Add(Me.ComboBox04)
        Me.Panel03.Controls.Add(Me.ComboBox05)
        Me.Panel03.Controls.Add(Me.Label06)
        Me.Panel03.Controls.Add(Me.Heading07)
        Me.Panel03.Controls.Add(Me.Label08)
        Me.Panel03.Controls.Add(Me.Label09)
        Me.Panel03.Location = New System.Drawing.Point(8, 152)
        Me.Panel03.Size = New System.Drawing.Size(376, 108)
        Me.Panel03.TabIndex = 2
        Me.Panel03.Name = "Panel03"
        '
        'ComboBox04
        '
        Me.ComboBox04.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox04.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox04.TabIndex = 0
        Me.ComboBox04.Name = "ComboBox04"
        '
        'ComboBox05
        '
        Me.ComboBox05.Location = New System.Drawing.Point(196, 6)
        Me.ComboBox05.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox05.TabIndex = 1
        Me.ComboBox05.Name = "ComboBox05"
        '
        'Label06
        '
        Me.Label06.Location = New System.Drawing.Point(8, 34)
        Me.Label06.Size = New System.Drawing.Size(180, 20)
        Me.Label06.TabIndex = 2
        Me.Label06.Name = "Label06"
        '
        'Heading07
        '
        Me.Heading07.Location = New System.Drawing.Point(8, 60)
        Me.Heading07.Size = New System.Drawing.Size(364, 8)
        Me.Heading07.TabIndex = 3
        Me.Heading07.Name = "Heading07"
        '
        'Label08
        '
        Me.Label08.Location = New System.Drawing.Point(8, 74)
        Me.Label08.Size = New System.Drawing.Size(180, 20)
        Me.Label08.TabIndex = 4
        Me.Label08.Name = "Label08"
        '
        'Label09
        '
        Me.Label09.Location = New System.Drawing.Point(196, 74)
        Me.Label09.Size = New System.Drawing.Size(180, 20)
        Me.Label09.TabIndex = 5
        Me.Label09.Name = "Label09"
        '
        'Panel102
        '
        Me.Panel102.Controls.Add(Me.SplitButton11)
        Me.Panel102.Controls.Add(Me.SplitButton12)
        Me.Panel102.Controls.Add(Me.Heading13)
        Me.Panel102.Controls.Add(Me.CheckBox14)
        Me.Panel102.Controls.Add(Me.CheckBox15)
        Me.Panel102.Location = New System.Drawing.Point(8, 266)
        Me.Panel102.Size = New System.Drawing.Size(376, 88)
        Me.Panel102.TabIndex = 3
        Me.Panel102.Name = "Panel102"
        '
        'SplitButton11
        '
        Me.SplitButton11.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton11.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton11.TabIndex = 0
        Me.SplitButton11.Name = "SplitButton11"
        '
        'SplitButton12
        '
        Me.SplitButton12.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton12.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton12.TabIndex = 1
        Me.SplitButton12.Name = "SplitButton12"
        '
        'Heading13
        '
        Me.Heading13.Location = New System.Drawing.Point(8, 38)
        Me.Heading13.Size = New System.Drawing.Size(364, 8)
        Me.Heading13.TabIndex = 2
        Me.Heading13.Name = "Heading13"
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(8, 52)
        Me.CheckBox14.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox14.TabIndex = 3
        Me.CheckBox14.Name = "CheckBox14"
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(196, 52)
        Me.CheckBox15.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox15.TabIndex = 4
        Me.CheckBox15.Name = "CheckBox15"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.Panel17)
        Me.Panel16.Location = New System.Drawing.Point(8, 360)
        Me.Panel16.Size = New System.Drawing.Size(376, 132)
        Me.Panel16.TabIndex = 4
        Me.Panel16.Name = "Panel16"
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.Label18)
        Me.Panel17.Controls.Add(Me.SpinBox19)
        Me.Panel17.Controls.Add(Me.Label20)
        Me.Panel17.Controls.Add(Me.SplitButton21)
        Me.Panel17.Controls.Add(Me.Label22)
        Me.Panel17.Controls.Add(Me.SplitButton23)
        Me.Panel17.Controls.Add(Me.Label24)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.TabIndex = 0
        Me.Panel17.Name = "Panel17"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 6)
        Me.Label18.Size = New System.Drawing.Size(180, 20)
        Me.Label18.TabIndex = 0
        Me.Label18.Name = "Label18"
        '
        'SpinBox19
        '
        Me.SpinBox19.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox19.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox19.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox19.TabIndex = 1
        Me.SpinBox19.Name = "SpinBox19"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 34)
        Me.Label20.Size = New System.Drawing.Size(180, 20)
        Me.Label20.TabIndex = 2
        Me.Label20.Name = "Label20"
        '
        'SplitButton21
        '
        Me.SplitButton21.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton21.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton21.TabIndex = 3
        Me.SplitButton21.Name = "SplitButton21"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 66)
        Me.Label22.Size = New System.Drawing.Size(180, 20)
        Me.Label22.TabIndex = 4
        Me.Label22.Name = "Label22"
        '
        'SplitButton23
        '
        Me.SplitButton23.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton23.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton23.TabIndex = 5
        Me.SplitButton23.Name = "SplitButton23"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 98)
        Me.Label24.Size = New System.Drawing.Size(180, 20)
        Me.Label24.TabIndex = 6
        Me.Label24.Name = "Label24"
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.Label26)
        Me.Panel25.Controls.Add(Me.SpinBox27)
        Me.Panel25.Controls.Add(Me.Label28)
        Me.Panel25.Controls.Add(Me.SplitButton29)
        Me.Panel25.Controls.Add(Me.Label30)
        Me.Panel25.Controls.Add(Me.SplitButton31)
        Me.Panel25.Controls.Add(Me.Label32)
        Me.Panel25.Controls.Add(Me.Heading33)
        Me.Panel25.Controls.Add(Me.CheckBox34)
        Me.Panel25.Controls.Add(Me.CheckBox35)
        Me.Panel25.Location = New System.Drawing.Point(8, 498)
        Me.Panel25.Size = New System.Drawing.Size(376, 174)
        Me.Panel25.TabIndex = 5
        Me.Panel25.Name = "Panel25"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 6)
        Me.Label26.Size = New System.Drawing.Size(180, 20)
        Me.Label26.TabIndex = 0
        Me.Label26.Name = "Label26"
        '
        'SpinBox27
        '
        Me.SpinBox27.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox27.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox27.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox27.TabIndex = 1
        Me.SpinBox27.Name = "SpinBox27"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 34)
        Me.Label28.Size = New System.Drawing.Size(180, 20)
        Me.Label28.TabIndex = 2
        Me.Label28.Name = "Label28"
        '
        'SplitButton29
        '
        Me.SplitButton29.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton29.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton29.TabIndex = 3
        Me.SplitButton29.Name = "SplitButton29"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 66)
        Me.Label30.Size = New System.Drawing.Size(180, 20)
        Me.Label30.TabIndex = 4
        Me.Label30.Name = "Label30"
        '
        'SplitButton31
        '
        Me.SplitButton31.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton31.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton31.TabIndex = 5
        Me.SplitButton31.Name = "SplitButton31"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 98)
        Me.Label32.Size = New System.Drawing.Size(180, 20)
        Me.Label32.TabIndex = 6
        Me.Label32.Name = "Label32"
        '
        'Heading33
        '
        Me.Heading33.Location = New System.Drawing.Point(8, 124)
        Me.Heading33.Size = New System.Drawing.Size(364, 8)
        Me.Heading33.TabIndex = 7
        Me.Heading33.Name = "Heading33"
        '
        'CheckBox34
        '
        Me.CheckBox34.Location = New System.Drawing.Point(8, 138)
        Me.CheckBox34.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox34.TabIndex = 8
        Me.CheckBox34.Name = "CheckBox34"
        '
        'CheckBox35
        '
        Me.CheckBox35.Location = New System.Drawing.Point(196, 138)
        Me.CheckBox35.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox35.TabIndex = 9
        Me.CheckBox35.Name = "CheckBox35"
        '
        'Panel36
        '
        Me.Panel36.Location = New System.Drawing.Point(8, 678)
        Me.Panel36.Size = New System.Drawing.Size(376, 40)
        Me.Panel36.TabIndex = 6
        Me.Panel36.Name = "Panel36"
        '
        'Panel37
        '
        Me.Panel37.Controls.Add(Me.Label38)
        Me.Panel37.Controls.Add(Me.SpinBox39)
        Me.Panel37.Controls.Add(Me.Label40)
        Me.Panel37.Controls.Add(Me.SplitButton41)
        Me.Panel37.Controls.Add(Me.Label42)
        Me.Panel37.Controls.Add(Me.SplitButton43)
        Me.Panel37.Controls.Add(Me.Label44)
        Me.Panel37.Location = New System.Drawing.Point(8, 8)
        Me.Panel37.Size = New System.Drawing.Size(376, 132)
        Me.Panel37.TabIndex = 0
        Me.Panel37.Name = "Panel37"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 6)
        Me.Label38.Size = New System.Drawing.Size(180, 20)
        Me.Label38.TabIndex = 0
        Me.Label38.Name = "Label38"
        '
        'SpinBox39
        '
        Me.SpinBox39.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox39.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox39.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox39.TabIndex = 1
        Me.SpinBox39.Name = "SpinBox39"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(8, 34)
        Me.Label40.Size = New System.Drawing.Size(180, 20)
        Me.Label40.TabIndex = 2
        Me.Label40.Name = "Label40"
        '
        'SplitButton41
        '
        Me.SplitButton41.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton41.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton41.TabIndex = 3
        Me.SplitButton41.Name = "SplitButton41"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(8, 66)
        Me.Label42.Size = New System.Drawing.Size(180, 20)
        Me.Label42.TabIndex = 4
        Me.Label42.Name = "Label42"
        '
        'SplitButton43
        '
        Me.SplitButton43.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton43.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton43.TabIndex = 5
        Me.SplitButton43.Name = "SplitButton43"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(8, 98)
        Me.Label44.Size = New System.Drawing.Size(180, 20)
        Me.Label44.TabIndex = 6
        Me.Label44.Name = "Label44"
        '
        'Panel45
        '
        Me.Panel45.Controls.Add(Me.Label46)
        Me.Panel45.Controls.Add(Me.SpinBox47)
        Me.Panel45.Controls.Add(Me.Label48)
        Me.Panel45.Controls.Add(Me.SplitButton49)
        Me.Panel45.Controls.Add(Me.Label50)
        Me.Panel45.Controls.Add(Me.SplitButton51)
        Me.Panel45.Controls.Add(Me.Label52)
        Me.Panel45.Controls.Add(Me.Heading53)
        Me.Panel45.Controls.Add(Me.CheckBox54)
        Me.Panel45.Controls.Add(Me.CheckBox55)
        Me.Panel45.Location = New System.Drawing.Point(8, 146)
        Me.Panel45.Size = New System.Drawing.Size(376, 174)
        Me.Panel45.TabIndex = 1
        Me.Panel45.Name = "Panel45"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(8, 6)
        Me.Label46.Size = New System.Drawing.Size(180, 20)
        Me.Label46.TabIndex = 0
        Me.Label46.Name = "Label46"
        '
        'SpinBox47
        '
        Me.SpinBox47.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox47.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox47.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox47.TabIndex = 1
        Me.SpinBox47.Name = "SpinBox47"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(8, 34)
        Me.Label48.Size = New System.Drawing.Size(180, 20)
        Me.Label48.TabIndex = 2
        Me.Label48.Name = "Label48"
        '
        'SplitButton49
        '
        Me.SplitButton49.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton49.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton49.TabIndex = 3
        Me.SplitButton49.Name = "SplitButton49"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(8, 66)
        Me.Label50.Size = New System.Drawing.Size(180, 20)
        Me.Label50.TabIndex = 4
        Me.Label50.Name = "Label50"
        '
        'SplitButton51
        '
        Me.SplitButton51.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton51.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton51.TabIndex = 5
        Me.SplitButton51.Name = "SplitButton51"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(8, 98)
        Me.Label52.Size = New System.Drawing.Size(180, 20)
        Me.Label52.TabIndex = 6
        Me.Label52.Name = "Label52"
        '
        'Heading53
        '
        Me.Heading53.Location = New System.Drawing.Point(8, 124)
        Me.Heading53.Size = New System.Drawing.Size(364, 8)
        Me.Heading53.TabIndex = 7
        Me.Heading53.Name = "Heading53"
        '
        'CheckBox54
        '
        Me.CheckBox54.Location = New System.Drawing.Point(8, 138)
        Me.CheckBox54.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox54.TabIndex = 8
        Me.CheckBox54.Name = "CheckBox54"
        '
        'CheckBox55
        '
        Me.CheckBox55.Location = New System.Drawing.Point(196, 138)
        Me.CheckBox55.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox55.TabIndex = 9
        Me.CheckBox55.Name = "CheckBox55"
        '
        'Panel56
        '
        Me.Panel56.Controls.Add(Me.Panel57)
        Me.Panel56.Location = New System.Drawing.Point(8, 326)
        Me.Panel56.Size = New System.Drawing.Size(376, 132)
        Me.Panel56.TabIndex = 2
        Me.Panel56.Name = "Panel56"
        '
        'Panel57
        '
        Me.Panel57.Controls.Add(Me.Label58)
        Me.Panel57.Controls.Add(Me.SpinBox59)
        Me.Panel57.Controls.Add(Me.Label60)
        Me.Panel57.Controls.Add(Me.SplitButton61)
        Me.Panel57.Controls.Add(Me.Label62)
        Me.Panel57.Controls.Add(Me.SplitButton63)
        Me.Panel57.Controls.Add(Me.Label64)
        Me.Panel57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel57.TabIndex = 0
        Me.Panel57.Name = "Panel57"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(8, 6)
        Me.Label58.Size = New System.Drawing.Size(180, 20)
        Me.Label58.TabIndex = 0
        Me.Label58.Name = "Label58"
        '
        'SpinBox59
        '
        Me.SpinBox59.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox59.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox59.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox59.TabIndex = 1
        Me.SpinBox59.Name = "SpinBox59"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(8, 34)
        Me.Label60.Size = New System.Drawing.Size(180, 20)
        Me.Label60.TabIndex = 2
        Me.Label60.Name = "Label60"
        '
        'SplitButton61
        '
        Me.SplitButton61.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton61.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton61.TabIndex = 3
        Me.SplitButton61.Name = "SplitButton61"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(8, 66)
        Me.Label62.Size = New System.Drawing.Size(180, 20)
        Me.Label62.TabIndex = 4
        Me.Label62.Name = "Label62"
        '
        'SplitButton63
        '
        Me.SplitButton63.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton63.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton63.TabIndex = 5
        Me.SplitButton63.Name = "SplitButton63"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(8, 98)
        Me.Label64.Size = New System.Drawing.Size(180, 20)
        Me.Label64.TabIndex = 6
        Me.Label64.Name = "Label64"
        '
        'Panel65
        '
        Me.Panel65.Controls.Add(Me.Label66)
        Me.Panel65.Controls.Add(Me.SpinBox67)
        Me.Panel65.Controls.Add(Me.Label68)
        Me.Panel65.Controls.Add(Me.SplitButton69)
        Me.Panel65.Controls.Add(Me.Label70)
        Me.Panel65.Controls.Add(Me.SplitButton71)
        Me.Panel65.Controls.Add(Me.Label72)
        Me.Panel65.Controls.Add(Me.CheckBox73)
        Me.Panel65.Controls.Add(Me.CheckBox74)
        Me.Panel65.Controls.Add(Me.Heading75)
        Me.Panel65.Location = New System.Drawing.Point(8, 464)
        Me.Panel65.Size = New System.Drawing.Size(376, 176)
        Me.Panel65.TabIndex = 3
        Me.Panel65.Name = "Panel65"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(8, 6)
        Me.Label66.Size = New System.Drawing.Size(180, 20)
        Me.Label66.TabIndex = 0
        Me.Label66.Name = "Label66"
        '
        'SpinBox67
        '
        Me.SpinBox67.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox67.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox67.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox67.TabIndex = 1
        Me.SpinBox67.Name = "SpinBox67"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(8, 34)
        Me.Label68.Size = New System.Drawing.Size(180, 20)
        Me.Label68.TabIndex = 2
        Me.Label68.Name = "Label68"
        '
        'SplitButton69
        '
        Me.SplitButton69.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton69.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton69.TabIndex = 3
        Me.SplitButton69.Name = "SplitButton69"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(8, 66)
        Me.Label70.Size = New System.Drawing.Size(180, 20)
        Me.Label70.TabIndex = 4
        Me.Label70.Name = "Label70"
        '
        'SplitButton71
        '
        Me.SplitButton71.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton71.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton71.TabIndex = 5
        Me.SplitButton71.Name = "SplitButton71"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(8, 98)
        Me.Label72.Size = New System.Drawing.Size(180, 20)
        Me.Label72.TabIndex = 6
        Me.Label72.Name = "Label72"
        '
        'CheckBox73
        '
        Me.CheckBox73.Location = New System.Drawing.Point(196, 98)
        Me.CheckBox73.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox73.TabIndex = 7
        Me.CheckBox73.Name = "CheckBox73"
        '
        'CheckBox74
        '
        Me.CheckBox74.Location = New System.Drawing.Point(8, 126)
        Me.CheckBox74.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox74.TabIndex = 8
        Me.CheckBox74.Name = "CheckBox74"
        '
        'Heading75
        '
        Me.Heading75.Location = New System.Drawing.Point(8, 154)
        Me.Heading75.Size = New System.Drawing.Size(364, 8)
        Me.Heading75.TabIndex = 9
        Me.Heading75.Name = "Heading75"
        '
        'SpinBox76
        '
        Me.SpinBox76.Location = New System.Drawing.Point(8, 646)
        Me.SpinBox76.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox76.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox76.TabIndex = 4
        Me.SpinBox76.Name = "SpinBox76"
        '
        'SpinBox77
        '
        Me.SpinBox77.Location = New System.Drawing.Point(196, 646)
        Me.SpinBox77.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox77.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox77.TabIndex = 5
        Me.SpinBox77.Name = "SpinBox77"
        '
        'SpinBox78
        '
        Me.SpinBox78.Location = New System.Drawing.Point(8, 674)
        Me.SpinBox78.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox78.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox78.TabIndex = 6
        Me.SpinBox78.Name = "SpinBox78"
        '
        'SpinBox79
        '
        Me.SpinBox79.Location = New System.Drawing.Point(8, 8)
        Me.SpinBox79.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox79.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox79.TabIndex = 0
        Me.SpinBox79.Name = "SpinBox79"
        '
        'SpinBox80
        '
        Me.SpinBox80.Location = New System.Drawing.Point(196, 8)
        Me.SpinBox80.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox80.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox80.TabIndex = 1
        Me.SpinBox80.Name = "SpinBox80"
        '
        'SpinBox81
        '
        Me.SpinBox81.Location = New System.Drawing.Point(8, 36)
        Me.SpinBox81.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox81.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox81.TabIndex = 2
        Me.SpinBox81.Name = "SpinBox81"
        '
        'Panel82
        '
        Me.Panel82.Controls.Add(Me.SplitButton13)
        Me.Panel82.Controls.Add(Me.HeadingUnderline1)
        Me.Panel82.Controls.Add(Me.Label17)
        Me.Panel82.Controls.Add(Me.ComboBox12)
        Me.Panel82.Controls.Add(Me.CheckBox13)
        Me.Panel82.Controls.Add(Me.CheckBox22)
        Me.Panel82.Controls.Add(Me.SplitButton22)
        Me.Panel82.Controls.Add(Me.CheckBox32)
        Me.Panel82.Controls.Add(Me.CheckBox42)
        Me.Panel82.Location = New System.Drawing.Point(8, 64)
        Me.Panel82.Size = New System.Drawing.Size(376, 176)
        Me.Panel82.TabIndex = 3
        Me.Panel82.Name = "Panel82"
        '
        'SplitButton13
        '
        Me.SplitButton13.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton13.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton13.TabIndex = 0
        Me.SplitButton13.Name = "SplitButton13"
        '
        'HeadingUnderline1
        '
        Me.HeadingUnderline1.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline1.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline1.TabIndex = 1
        Me.HeadingUnderline1.Name = "HeadingUnderline1"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 52)
        Me.Label17.Size = New System.Drawing.Size(180, 20)
        Me.Label17.TabIndex = 2
        Me.Label17.Name = "Label17"
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(196, 52)
        Me.ComboBox12.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox12.TabIndex = 3
        Me.ComboBox12.Name = "ComboBox12"
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(8, 80)
        Me.CheckBox13.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox13.TabIndex = 4
        Me.CheckBox13.Name = "CheckBox13"
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(196, 80)
        Me.CheckBox22.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox22.TabIndex = 5
        Me.CheckBox22.Name = "CheckBox22"
        '
        'SplitButton22
        '
        Me.SplitButton22.Location = New System.Drawing.Point(8, 108)
        Me.SplitButton22.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton22.TabIndex = 6
        Me.SplitButton22.Name = "SplitButton22"
        '
        'CheckBox32
        '
        Me.CheckBox32.Location = New System.Drawing.Point(196, 108)
        Me.CheckBox32.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox32.TabIndex = 7
        Me.CheckBox32.Name = "CheckBox32"
        '
        'CheckBox42
        '
        Me.CheckBox42.Location = New System.Drawing.Point(8, 140)
        Me.CheckBox42.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox42.TabIndex = 8
        Me.CheckBox42.Name = "CheckBox42"
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.Label23)
        Me.Panel18.Controls.Add(Me.SpinBox12)
        Me.Panel18.Location = New System.Drawing.Point(8, 246)
        Me.Panel18.Size = New System.Drawing.Size(376, 42)
        Me.Panel18.TabIndex = 4
        Me.Panel18.Name = "Panel18"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 6)
        Me.Label23.Size = New System.Drawing.Size(180, 20)
        Me.Label23.TabIndex = 0
        Me.Label23.Name = "Label23"
        '
        'SpinBox12
        '
        Me.SpinBox12.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox12.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox12.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox12.TabIndex = 1
        Me.SpinBox12.Name = "SpinBox12"
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.SplitButton32)
        Me.Panel22.Controls.Add(Me.Label33)
        Me.Panel22.Controls.Add(Me.SpinBox22)
        Me.Panel22.Location = New System.Drawing.Point(8, 294)
        Me.Panel22.Size = New System.Drawing.Size(376, 74)
        Me.Panel22.TabIndex = 5
        Me.Panel22.Name = "Panel22"
        '
        'SplitButton32
        '
        Me.SplitButton32.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton32.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton32.TabIndex = 0
        Me.SplitButton32.Name = "SplitButton32"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(196, 6)
        Me.Label33.Size = New System.Drawing.Size(180, 20)
        Me.Label33.TabIndex = 1
        Me.Label33.Name = "Label33"
        '
        'SpinBox22
        '
        Me.SpinBox22.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox22.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox22.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox22.TabIndex = 2
        Me.SpinBox22.Name = "SpinBox22"
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.SplitButton42)
        Me.Panel32.Controls.Add(Me.Label43)
        Me.Panel32.Controls.Add(Me.SpinBox32)
        Me.Panel32.Controls.Add(Me.Label53)
        Me.Panel32.Controls.Add(Me.ComboBox22)
        Me.Panel32.Controls.Add(Me.Label63)
        Me.Panel32.Controls.Add(Me.ComboBox32)
        Me.Panel32.Controls.Add(Me.ComboBox42)
        Me.Panel32.Controls.Add(Me.Label73)
        Me.Panel32.Controls.Add(Me.ComboBox52)
        Me.Panel32.Location = New System.Drawing.Point(8, 374)
        Me.Panel32.Size = New System.Drawing.Size(376, 158)
        Me.Panel32.TabIndex = 6
        Me.Panel32.Name = "Panel32"
        '
        'SplitButton42
        '
        Me.SplitButton42.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton42.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton42.TabIndex = 0
        Me.SplitButton42.Name = "SplitButton42"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(196, 6)
        Me.Label43.Size = New System.Drawing.Size(180, 20)
        Me.Label43.TabIndex = 1
        Me.Label43.Name = "Label43"
        '
        'SpinBox32
        '
        Me.SpinBox32.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox32.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox32.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox32.TabIndex = 2
        Me.SpinBox32.Name = "SpinBox32"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(196, 38)
        Me.Label53.Size = New System.Drawing.Size(180, 20)
        Me.Label53.TabIndex = 3
        Me.Label53.Name = "Label53"
        '
        'ComboBox22
        '
        Me.ComboBox22.Location = New System.Drawing.Point(8, 66)
        Me.ComboBox22.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox22.TabIndex = 4
        Me.ComboBox22.Name = "ComboBox22"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(196, 66)
        Me.Label63.Size = New System.Drawing.Size(180, 20)
        Me.Label63.TabIndex = 5
        Me.Label63.Name = "Label63"
        '
        'ComboBox32
        '
        Me.ComboBox32.Location = New System.Drawing.Point(8, 94)
        Me.ComboBox32.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox32.TabIndex = 6
        Me.ComboBox32.Name = "ComboBox32"
        '
        'ComboBox42
        '
        Me.ComboBox42.Location = New System.Drawing.Point(196, 94)
        Me.ComboBox42.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox42.TabIndex = 7
        Me.ComboBox42.Name = "ComboBox42"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(8, 122)
        Me.Label73.Size = New System.Drawing.Size(180, 20)
        Me.Label73.TabIndex = 8
        Me.Label73.Name = "Label73"
        '
        'ComboBox52
        '
        Me.ComboBox52.Location = New System.Drawing.Point(196, 122)
        Me.ComboBox52.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox52.TabIndex = 9
        Me.ComboBox52.Name = "ComboBox52"
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(8, 538)
        Me.Label82.Size = New System.Drawing.Size(180, 20)
        Me.Label82.TabIndex = 7
        Me.Label82.Name = "Label82"
        '
        'ComboBox62
        '
        Me.ComboBox62.Location = New System.Drawing.Point(196, 538)
        Me.ComboBox62.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox62.TabIndex = 8
        Me.ComboBox62.Name = "ComboBox62"
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(8, 566)
        Me.Label92.Size = New System.Drawing.Size(180, 20)
        Me.Label92.TabIndex = 9
        Me.Label92.Name = "Label92"
        '
        'Panel42
        '
        Me.Panel42.Controls.Add(Me.Label102)
        Me.Panel42.Controls.Add(Me.Label112)
        Me.Panel42.Controls.Add(Me.Label122)
        Me.Panel42.Controls.Add(Me.Label132)
        Me.Panel42.Controls.Add(Me.HeadingUnderline2)
        Me.Panel42.Controls.Add(Me.SpinBox42)
        Me.Panel42.Controls.Add(Me.SpinBox52)
        Me.Panel42.Location = New System.Drawing.Point(8, 592)
        Me.Panel42.Size = New System.Drawing.Size(376, 108)
        Me.Panel42.TabIndex = 10
        Me.Panel42.Name = "Panel42"
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(8, 6)
        Me.Label102.Size = New System.Drawing.Size(180, 20)
        Me.Label102.TabIndex = 0
        Me.Label102.Name = "Label102"
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(196, 6)
        Me.Label112.Size = New System.Drawing.Size(180, 20)
        Me.Label112.TabIndex = 1
        Me.Label112.Name = "Label112"
        '
        'Label122
        '
        Me.Label122.Location = New System.Drawing.Point(8, 32)
        Me.Label122.Size = New System.Drawing.Size(180, 20)
        Me.Label122.TabIndex = 2
        Me.Label122.Name = "Label122"
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(196, 32)
        Me.Label132.Size = New System.Drawing.Size(180, 20)
        Me.Label132.TabIndex = 3
        Me.Label132.Name = "Label132"
        '
        'HeadingUnderline2
        '
        Me.HeadingUnderline2.Location = New System.Drawing.Point(8, 58)
        Me.HeadingUnderline2.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline2.TabIndex = 4
        Me.HeadingUnderline2.Name = "HeadingUnderline2"
        '
        'SpinBox42
        '
        Me.SpinBox42.Location = New System.Drawing.Point(8, 72)
        Me.SpinBox42.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox42.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox42.TabIndex = 5
        Me.SpinBox42.Name = "SpinBox42"
        '
        'SpinBox52
        '
        Me.SpinBox52.Location = New System.Drawing.Point(196, 72)
        Me.SpinBox52.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox52.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox52.TabIndex = 6
        Me.SpinBox52.Name = "SpinBox52"
        '
        'SpinBox62
        '
        Me.SpinBox62.Location = New System.Drawing.Point(8, 8)
        Me.SpinBox62.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox62.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox62.TabIndex = 0
        Me.SpinBox62.Name = "SpinBox62"
        '
        'SpinBox72
        '
        Me.SpinBox72.Location = New System.Drawing.Point(196, 8)
        Me.SpinBox72.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox72.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox72.TabIndex = 1
        Me.SpinBox72.Name = "SpinBox72"
        '
        'CheckBox52
        '
        Me.CheckBox52.Location = New System.Drawing.Point(8, 36)
        Me.CheckBox52.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox52.TabIndex = 2
        Me.CheckBox52.Name = "CheckBox52"
        '
        'Label142
        '
        Me.Label142.Location = New System.Drawing.Point(196, 36)
        Me.Label142.Size = New System.Drawing.Size(180, 20)
        Me.Label142.TabIndex = 3
        Me.Label142.Name = "Label142"
        '
        'SpinBox82
        '
        Me.SpinBox82.Location = New System.Drawing.Point(8, 64)
        Me.SpinBox82.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox82.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox82.TabIndex = 4
        Me.SpinBox82.Name = "SpinBox82"
        '
        'Label152
        '
        Me.Label152.Location = New System.Drawing.Point(196, 64)
        Me.Label152.Size = New System.Drawing.Size(180, 20)
        Me.Label152.TabIndex = 5
        Me.Label152.Name = "Label152"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(8, 92)
        Me.Button13.Size = New System.Drawing.Size(90, 26)
        Me.Button13.TabIndex = 6
        Me.Button13.Name = "Button13"
        '
        'ButtonOrange1
        '
        Me.ButtonOrange1.Location = New System.Drawing.Point(196, 92)
        Me.ButtonOrange1.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange1.TabIndex = 7
        Me.ButtonOrange1.Name = "ButtonOrange1"
        '
        'SettingsTab
        '
        Me.SettingsTab.Controls.Add(Me.SpinBox62)
        Me.SettingsTab.Controls.Add(Me.SpinBox72)
        Me.SettingsTab.Controls.Add(Me.CheckBox52)
        Me.SettingsTab.Controls.Add(Me.Label142)
        Me.SettingsTab.Controls.Add(Me.SpinBox82)
        Me.SettingsTab.Controls.Add(Me.Label152)
        Me.SettingsTab.Controls.Add(Me.Button13)
        Me.SettingsTab.Controls.Add(Me.ButtonOrange1)
        Me.SettingsTab.Controls.Add(Me.PanelLabelTop1)
        Me.SettingsTab.Controls.Add(Me.Panel62)
        Me.SettingsTab.Controls.Add(Me.Panel72)
        Me.SettingsTab.Controls.Add(Me.ComboBox8)
        Me.SettingsTab.Controls.Add(Me.Label262)
        Me.SettingsTab.Controls.Add(Me.ComboBox9)
        Me.SettingsTab.Controls.Add(Me.Label27)
        Me.SettingsTab.Controls.Add(Me.ComboBox10)
        Me.SettingsTab.Controls.Add(Me.Label282)
        Me.SettingsTab.Controls.Add(Me.ComboBox11)
        Me.SettingsTab.AutoScroll = True
        Me.SettingsTab.BackColor = System.Drawing.Color.White
        Me.SettingsTab.UseVisualStyleBackColor = False
        Me.SettingsTab.Name = "SettingsTab"
        '
        'PanelLabelTop1
        '
        Me.PanelLabelTop1.Controls.Add(Me.Panel52)
        Me.PanelLabelTop1.Location = New System.Drawing.Point(8, 124)
        Me.PanelLabelTop1.Size = New System.Drawing.Size(376, 92)
        Me.PanelLabelTop1.TabIndex = 8
        Me.PanelLabelTop1.Name = "PanelLabelTop1"
        '
        'Panel52
        '
        Me.Panel52.Controls.Add(Me.Button22)
        Me.Panel52.Controls.Add(Me.HeadingUnderline3)
        Me.Panel52.Controls.Add(Me.Button32)
        Me.Panel52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel52.TabIndex = 0
        Me.Panel52.Name = "Panel52"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(8, 6)
        Me.Button22.Size = New System.Drawing.Size(90, 26)
        Me.Button22.TabIndex = 0
        Me.Button22.Name = "Button22"
        '
        'HeadingUnderline3
        '
        Me.HeadingUnderline3.Location = New System.Drawing.Point(8, 38)
        Me.HeadingUnderline3.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline3.TabIndex = 1
        Me.HeadingUnderline3.Name = "HeadingUnderline3"
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(8, 52)
        Me.Button32.Size = New System.Drawing.Size(90, 26)
        Me.Button32.TabIndex = 2
        Me.Button32.Name = "Button32"
        '
        'Panel62
        '
        Me.Panel62.Controls.Add(Me.HeadingUnderline4)
        Me.Panel62.Controls.Add(Me.SpinBox9)
        Me.Panel62.Controls.Add(Me.SpinBox10)
        Me.Panel62.Controls.Add(Me.SpinBox11)
        Me.Panel62.Controls.Add(Me.Label162)
        Me.Panel62.Controls.Add(Me.Label172)
        Me.Panel62.Controls.Add(Me.Label182)
        Me.Panel62.Controls.Add(Me.Label19)
        Me.Panel62.Controls.Add(Me.Label202)
        Me.Panel62.Controls.Add(Me.Label21)
        Me.Panel62.Location = New System.Drawing.Point(8, 222)
        Me.Panel62.Size = New System.Drawing.Size(376, 162)
        Me.Panel62.TabIndex = 9
        Me.Panel62.Name = "Panel62"
        '
        'HeadingUnderline4
        '
        Me.HeadingUnderline4.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline4.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline4.TabIndex = 0
        Me.HeadingUnderline4.Name = "HeadingUnderline4"
        '
        'SpinBox9
        '
        Me.SpinBox9.Location = New System.Drawing.Point(8, 20)
        Me.SpinBox9.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox9.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox9.TabIndex = 1
        Me.SpinBox9.Name = "SpinBox9"
        '
        'SpinBox10
        '
        Me.SpinBox10.Location = New System.Drawing.Point(196, 20)
        Me.SpinBox10.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox10.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox10.TabIndex = 2
        Me.SpinBox10.Name = "SpinBox10"
        '
        'SpinBox11
        '
        Me.SpinBox11.Location = New System.Drawing.Point(8, 48)
        Me.SpinBox11.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox11.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox11.TabIndex = 3
        Me.SpinBox11.Name = "SpinBox11"
        '
        'Label162
        '
        Me.Label162.Location = New System.Drawing.Point(196, 48)
        Me.Label162.Size = New System.Drawing.Size(180, 20)
        Me.Label162.TabIndex = 4
        Me.Label162.Name = "Label162"
        '
        'Label172
        '
        Me.Label172.Location = New System.Drawing.Point(8, 76)
        Me.Label172.Size = New System.Drawing.Size(180, 20)
        Me.Label172.TabIndex = 5
        Me.Label172.Name = "Label172"
        '
        'Label182
        '
        Me.Label182.Location = New System.Drawing.Point(196, 76)
        Me.Label182.Size = New System.Drawing.Size(180, 20)
        Me.Label182.TabIndex = 6
        Me.Label182.Name = "Label182"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 102)
        Me.Label19.Size = New System.Drawing.Size(180, 20)
        Me.Label19.TabIndex = 7
        Me.Label19.Name = "Label19"
        '
        'Label202
        '
        Me.Label202.Location = New System.Drawing.Point(196, 102)
        Me.Label202.Size = New System.Drawing.Size(180, 20)
        Me.Label202.TabIndex = 8
        Me.Label202.Name = "Label202"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 128)
        Me.Label21.Size = New System.Drawing.Size(180, 20)
        Me.Label21.TabIndex = 9
        Me.Label21.Name = "Label21"
        '
        'Panel72
        '
        Me.Panel72.Controls.Add(Me.HeadingUnderline5)
        Me.Panel72.Controls.Add(Me.RadioButton1)
        Me.Panel72.Controls.Add(Me.RadioButton2)
        Me.Panel72.Controls.Add(Me.Label222)
        Me.Panel72.Controls.Add(Me.Label232)
        Me.Panel72.Controls.Add(Me.Button42)
        Me.Panel72.Controls.Add(Me.Button52)
        Me.Panel72.Controls.Add(Me.ComboBox72)
        Me.Panel72.Controls.Add(Me.Label242)
        Me.Panel72.Controls.Add(Me.Label25)
        Me.Panel72.Location = New System.Drawing.Point(8, 390)
        Me.Panel72.Size = New System.Drawing.Size(376, 168)
        Me.Panel72.TabIndex = 10
        Me.Panel72.Name = "Panel72"
        '
        'HeadingUnderline5
        '
        Me.HeadingUnderline5.Location = New System.Drawing.Point(8, 6)
        Me.HeadingUnderline5.Size = New System.Drawing.Size(364, 8)
        Me.HeadingUnderline5.TabIndex = 0
        Me.HeadingUnderline5.Name = "HeadingUnderline5"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton1.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Name = "RadioButton1"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(196, 20)
        Me.RadioButton2.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Name = "RadioButton2"
        '
        'Label222
        '
        Me.Label222.Location = New System.Drawing.Point(8, 48)
        Me.Label222.Size = New System.Drawing.Size(180, 20)
        Me.Label222.TabIndex = 3
        Me.Label222.Name = "Label222"
        '
        'Label232
        '
        Me.Label232.Location = New System.Drawing.Point(196, 48)
        Me.Label232.Size = New System.Drawing.Size(180, 20)
        Me.Label232.TabIndex = 4
        Me.Label232.Name = "Label232"
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(8, 74)
        Me.Button42.Size = New System.Drawing.Size(90, 26)
        Me.Button42.TabIndex = 5
        Me.Button42.Name = "Button42"
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(196, 74)
        Me.Button52.Size = New System.Drawing.Size(90, 26)
        Me.Button52.TabIndex = 6
        Me.Button52.Name = "Button52"
        '
        'ComboBox72
        '
        Me.ComboBox72.Location = New System.Drawing.Point(8, 106)
        Me.ComboBox72.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox72.TabIndex = 7
        Me.ComboBox72.Name = "ComboBox72"
        '
        'Label242
        '
        Me.Label242.Location = New System.Drawing.Point(196, 106)
        Me.Label242.Size = New System.Drawing.Size(180, 20)
        Me.Label242.TabIndex = 8
        Me.Label242.Name = "Label242"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 134)
        Me.Label25.Size = New System.Drawing.Size(180, 20)
        Me.Label25.TabIndex = 9
        Me.Label25.Name = "Label25"
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(8, 564)
        Me.ComboBox8.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox8.TabIndex = 11
        Me.ComboBox8.Name = "ComboBox8"
        '
        'Label262
        '
        Me.Label262.Location = New System.Drawing.Point(196, 564)
        Me.Label262.Size = New System.Drawing.Size(180, 20)
        Me.Label262.TabIndex = 12
        Me.Label262.Name = "Label262"
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(8, 592)
        Me.ComboBox9.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox9.TabIndex = 13
        Me.ComboBox9.Name = "ComboBox9"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(196, 592)
        Me.Label27.Size = New System.Drawing.Size(180, 20)
        Me.Label27.TabIndex = 14
        Me.Label27.Name = "Label27"
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(8, 620)
        Me.ComboBox10.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox10.TabIndex = 15
        Me.ComboBox10.Name = "ComboBox10"
        '
        'Label282
        '
        Me.Label282.Location = New System.Drawing.Point(196, 620)
        Me.Label282.Size = New System.Drawing.Size(180, 20)
        Me.Label282.TabIndex = 16
        Me.Label282.Name = "Label282"
        '
        'ComboBox11
        '
        Me.ComboBox11.Location = New System.Drawing.Point(8, 648)
        Me.ComboBox11.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox11.TabIndex = 17
        Me.ComboBox11.Name = "ComboBox11"
        '
        'ButtonOrange2
        '
        Me.ButtonOrange2.Location = New System.Drawing.Point(8, 8)
        Me.ButtonOrange2.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange2.TabIndex = 0
        Me.ButtonOrange2.Name = "ButtonOrange2"
        '
        'TabPage01
        '
        Me.TabPage01.Controls.Add(Me.ButtonOrange2)
        Me.TabPage01.Controls.Add(Me.LabelPanel02)
        Me.TabPage01.Controls.Add(Me.Panel08)
        Me.TabPage01.Controls.Add(Me.Panel142)
        Me.TabPage01.Controls.Add(Me.Panel252)
        Me.TabPage01.Controls.Add(Me.Panel28)
        Me.TabPage01.Controls.Add(Me.Panel30)
        Me.TabPage01.Controls.Add(Me.Panel39)
        Me.TabPage01.AutoScroll = True
        Me.TabPage01.BackColor = System.Drawing.Color.White
        Me.TabPage01.UseVisualStyleBackColor = False
        Me.TabPage01.Name = "TabPage01"
        '
        'LabelPanel02
        '
        Me.LabelPanel02.Controls.Add(Me.Panel032)
        Me.LabelPanel02.Location = New System.Drawing.Point(8, 40)
        Me.LabelPanel02.Size = New System.Drawing.Size(376, 74)
        Me.LabelPanel02.TabIndex = 1
        Me.LabelPanel02.Name = "LabelPanel02"
        '
        'Panel032
        '
        Me.Panel032.Controls.Add(Me.SplitButton04)
        Me.Panel032.Controls.Add(Me.CheckBox05)
        Me.Panel032.Controls.Add(Me.ComboBox06)
        Me.Panel032.Controls.Add(Me.CheckBox07)
        Me.Panel032.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel032.TabIndex = 0
        Me.Panel032.Name = "Panel032"
        '
        'SplitButton04
        '
        Me.SplitButton04.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton04.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton04.TabIndex = 0
        Me.SplitButton04.Name = "SplitButton04"
        '
        'CheckBox05
        '
        Me.CheckBox05.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox05.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox05.TabIndex = 1
        Me.CheckBox05.Name = "CheckBox05"
        '
        'ComboBox06
        '
        Me.ComboBox06.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox06.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox06.TabIndex = 2
        Me.ComboBox06.Name = "ComboBox06"
        '
        'CheckBox07
        '
        Me.CheckBox07.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox07.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox07.TabIndex = 3
        Me.CheckBox07.Name = "CheckBox07"
        '
        'Panel08
        '
        Me.Panel08.Controls.Add(Me.SplitButton09)
        Me.Panel08.Controls.Add(Me.CheckBox102)
        Me.Panel08.Controls.Add(Me.ComboBox112)
        Me.Panel08.Controls.Add(Me.SpinBox122)
        Me.Panel08.Controls.Add(Me.CheckBox132)
        Me.Panel08.Location = New System.Drawing.Point(8, 120)
        Me.Panel08.Size = New System.Drawing.Size(376, 102)
        Me.Panel08.TabIndex = 2
        Me.Panel08.Name = "Panel08"
        '
        'SplitButton09
        '
        Me.SplitButton09.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton09.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton09.TabIndex = 0
        Me.SplitButton09.Name = "SplitButton09"
        '
        'CheckBox102
        '
        Me.CheckBox102.Location = New System.Drawing.Point(196, 6)
        Me.CheckBox102.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox102.TabIndex = 1
        Me.CheckBox102.Name = "CheckBox102"
        '
        'ComboBox112
        '
        Me.ComboBox112.Location = New System.Drawing.Point(8, 38)
        Me.ComboBox112.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox112.TabIndex = 2
        Me.ComboBox112.Name = "ComboBox112"
        '
        'SpinBox122
        '
        Me.SpinBox122.Location = New System.Drawing.Point(196, 38)
        Me.SpinBox122.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox122.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox122.TabIndex = 3
        Me.SpinBox122.Name = "SpinBox122"
        '
        'CheckBox132
        '
        Me.CheckBox132.Location = New System.Drawing.Point(8, 66)
        Me.CheckBox132.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox132.TabIndex = 4
        Me.CheckBox132.Name = "CheckBox132"
        '
        'Panel142
        '
        Me.Panel142.Controls.Add(Me.CheckBox152)
        Me.Panel142.Controls.Add(Me.SplitButton16)
        Me.Panel142.Controls.Add(Me.SpinBox17)
        Me.Panel142.Controls.Add(Me.Label183)
        Me.Panel142.Controls.Add(Me.CheckBox19)
        Me.Panel142.Controls.Add(Me.Label203)
        Me.Panel142.Controls.Add(Me.RadioButton21)
        Me.Panel142.Controls.Add(Me.Heading22)
        Me.Panel142.Controls.Add(Me.RadioButton23)
        Me.Panel142.Controls.Add(Me.RadioButton24)
        Me.Panel142.Location = New System.Drawing.Point(8, 228)
        Me.Panel142.Size = New System.Drawing.Size(376, 172)
        Me.Panel142.TabIndex = 3
        Me.Panel142.Name = "Panel142"
        '
        'CheckBox152
        '
        Me.CheckBox152.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox152.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox152.TabIndex = 0
        Me.CheckBox152.Name = "CheckBox152"
        '
        'SplitButton16
        '
        Me.SplitButton16.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton16.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton16.TabIndex = 1
        Me.SplitButton16.Name = "SplitButton16"
        '
        'SpinBox17
        '
        Me.SpinBox17.Location = New System.Drawing.Point(8, 38)
        Me.SpinBox17.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox17.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox17.TabIndex = 2
        Me.SpinBox17.Name = "SpinBox17"
        '
        'Label183
        '
        Me.Label183.Location = New System.Drawing.Point(196, 38)
        Me.Label183.Size = New System.Drawing.Size(180, 20)
        Me.Label183.TabIndex = 3
        Me.Label183.Name = "Label183"
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(8, 66)
        Me.CheckBox19.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox19.TabIndex = 4
        Me.CheckBox19.Name = "CheckBox19"
        '
        'Label203
        '
        Me.Label203.Location = New System.Drawing.Point(196, 66)
        Me.Label203.Size = New System.Drawing.Size(180, 20)
        Me.Label203.TabIndex = 5
        Me.Label203.Name = "Label203"
        '
        'RadioButton21
        '
        Me.RadioButton21.Location = New System.Drawing.Point(8, 94)
        Me.RadioButton21.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton21.TabIndex = 6
        Me.RadioButton21.Name = "RadioButton21"
        '
        'Heading22
        '
        Me.Heading22.Location = New System.Drawing.Point(8, 122)
        Me.Heading22.Size = New System.Drawing.Size(364, 8)
        Me.Heading22.TabIndex = 7
        Me.Heading22.Name = "Heading22"
        '
        'RadioButton23
        '
        Me.RadioButton23.Location = New System.Drawing.Point(8, 136)
        Me.RadioButton23.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton23.TabIndex = 8
        Me.RadioButton23.Name = "RadioButton23"
        '
        'RadioButton24
        '
        Me.RadioButton24.Location = New System.Drawing.Point(196, 136)
        Me.RadioButton24.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton24.TabIndex = 9
        Me.RadioButton24.Name = "RadioButton24"
        '
        'Panel252
        '
        Me.Panel252.Controls.Add(Me.Heading26)
        Me.Panel252.Controls.Add(Me.CheckBox27)
        Me.Panel252.Location = New System.Drawing.Point(8, 406)
        Me.Panel252.Size = New System.Drawing.Size(376, 56)
        Me.Panel252.TabIndex = 4
        Me.Panel252.Name = "Panel252"
        '
        'Heading26
        '
        Me.Heading26.Location = New System.Drawing.Point(8, 6)
        Me.Heading26.Size = New System.Drawing.Size(364, 8)
        Me.Heading26.TabIndex = 0
        Me.Heading26.Name = "Heading26"
        '
        'CheckBox27
        '
        Me.CheckBox27.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox27.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox27.TabIndex = 1
        Me.CheckBox27.Name = "CheckBox27"
        '
        'Panel28
        '
        Me.Panel28.Controls.Add(Me.ComboBox29)
        Me.Panel28.Location = New System.Drawing.Point(8, 468)
        Me.Panel28.Size = New System.Drawing.Size(376, 42)
        Me.Panel28.TabIndex = 5
        Me.Panel28.Name = "Panel28"
        '
        'ComboBox29
        '
        Me.ComboBox29.Location = New System.Drawing.Point(8, 6)
        Me.ComboBox29.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox29.TabIndex = 0
        Me.ComboBox29.Name = "ComboBox29"
        '
        'Panel30
        '
        Me.Panel30.Controls.Add(Me.SplitButton312)
        Me.Panel30.Controls.Add(Me.SpinBox322)
        Me.Panel30.Controls.Add(Me.Label332)
        Me.Panel30.Controls.Add(Me.CheckBox342)
        Me.Panel30.Controls.Add(Me.ComboBox35)
        Me.Panel30.Controls.Add(Me.Button36)
        Me.Panel30.Location = New System.Drawing.Point(8, 516)
        Me.Panel30.Size = New System.Drawing.Size(376, 106)
        Me.Panel30.TabIndex = 6
        Me.Panel30.Name = "Panel30"
        '
        'SplitButton312
        '
        Me.SplitButton312.Location = New System.Drawing.Point(8, 6)
        Me.SplitButton312.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton312.TabIndex = 0
        Me.SplitButton312.Name = "SplitButton312"
        '
        'SpinBox322
        '
        Me.SpinBox322.Location = New System.Drawing.Point(196, 6)
        Me.SpinBox322.Size = New System.Drawing.Size(80, 22)
        Me.SpinBox322.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SpinBox322.TabIndex = 1
        Me.SpinBox322.Name = "SpinBox322"
        '
        'Label332
        '
        Me.Label332.Location = New System.Drawing.Point(8, 38)
        Me.Label332.Size = New System.Drawing.Size(180, 20)
        Me.Label332.TabIndex = 2
        Me.Label332.Name = "Label332"
        '
        'CheckBox342
        '
        Me.CheckBox342.Location = New System.Drawing.Point(196, 38)
        Me.CheckBox342.Size = New System.Drawing.Size(180, 22)
        Me.CheckBox342.TabIndex = 3
        Me.CheckBox342.Name = "CheckBox342"
        '
        'ComboBox35
        '
        Me.ComboBox35.Location = New System.Drawing.Point(8, 66)
        Me.ComboBox35.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox35.TabIndex = 4
        Me.ComboBox35.Name = "ComboBox35"
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(196, 66)
        Me.Button36.Size = New System.Drawing.Size(90, 26)
        Me.Button36.TabIndex = 5
        Me.Button36.Name = "Button36"
        '
        'TabControl37
        '
        Me.TabControl37.Controls.Add(Me.TabPage38)
        Me.TabControl37.Controls.Add(Me.TabPage81)
        Me.TabControl37.Controls.Add(Me.SurfaceTab)
        Me.TabControl37.Controls.Add(Me.PlotTabPage1)
        Me.TabControl37.Controls.Add(Me.PlotTabPage2)
        Me.TabControl37.Location = New System.Drawing.Point(8, 770)
        Me.TabControl37.Size = New System.Drawing.Size(364, 220)
        Me.TabControl37.TabIndex = 11
        Me.TabControl37.Name = "TabControl37"
        '
        'TabPage38
        '
        Me.TabPage38.Controls.Add(Me.Label45)
        Me.TabPage38.Controls.Add(Me.SplitButton46)
        Me.TabPage38.Controls.Add(Me.Label47)
        Me.TabPage38.Controls.Add(Me.Label482)
        Me.TabPage38.Controls.Add(Me.Label49)
        Me.TabPage38.Controls.Add(Me.SplitButton50)
        Me.TabPage38.Controls.Add(Me.SplitButton512)
        Me.TabPage38.Controls.Add(Me.Label522)
        Me.TabPage38.Controls.Add(Me.Label532)
        Me.TabPage38.Controls.Add(Me.SplitButton54)
        Me.TabPage38.Controls.Add(Me.Label55)
        Me.TabPage38.Controls.Add(Me.SplitButton56)
        Me.TabPage38.Controls.Add(Me.SplitButton57)
        Me.TabPage38.Controls.Add(Me.SplitButton58)
        Me.TabPage38.Controls.Add(Me.SplitButton59)
        Me.TabPage38.Controls.Add(Me.SplitButton60)
        Me.TabPage38.Controls.Add(Me.Label61)
        Me.TabPage38.Controls.Add(Me.SplitButton62)
        Me.TabPage38.Controls.Add(Me.Label632)
        Me.TabPage38.Controls.Add(Me.SplitButton64)
        Me.TabPage38.Controls.Add(Me.Label65)
        Me.TabPage38.Controls.Add(Me.SplitButton66)
        Me.TabPage38.Controls.Add(Me.Label67)
        Me.TabPage38.Controls.Add(Me.SplitButton68)
        Me.TabPage38.Controls.Add(Me.SplitButton692)
        Me.TabPage38.Controls.Add(Me.Label702)
        Me.TabPage38.Controls.Add(Me.Label71)
        Me.TabPage38.Controls.Add(Me.Label722)
        Me.TabPage38.Controls.Add(Me.SplitButton73)
        Me.TabPage38.Controls.Add(Me.SplitButton74)
        Me.TabPage38.Controls.Add(Me.Label75)
        Me.TabPage38.Controls.Add(Me.SplitButton76)
        Me.TabPage38.Controls.Add(Me.SplitButton77)
        Me.TabPage38.Controls.Add(Me.Label78)
        Me.TabPage38.Controls.Add(Me.Label79)
        Me.TabPage38.Controls.Add(Me.Label80)
        Me.TabPage38.Controls.Add(Me.Panel822)
        Me.TabPage38.AutoScroll = True
        Me.TabPage38.BackColor = System.Drawing.Color.White
        Me.TabPage38.UseVisualStyleBackColor = False
        Me.TabPage38.Name = "TabPage38"
        '
        'Panel39
        '
        Me.Panel39.Controls.Add(Me.Label402)
        Me.Panel39.Controls.Add(Me.SplitButton412)
        Me.Panel39.Controls.Add(Me.Label422)
        Me.Panel39.Controls.Add(Me.SplitButton432)
        Me.Panel39.Controls.Add(Me.Label442)
        Me.Panel39.Location = New System.Drawing.Point(8, 628)
        Me.Panel39.Size = New System.Drawing.Size(376, 104)
        Me.Panel39.TabIndex = 7
        Me.Panel39.Name = "Panel39"
        '
        'Label402
        '
        Me.Label402.Location = New System.Drawing.Point(8, 6)
        Me.Label402.Size = New System.Drawing.Size(180, 20)
        Me.Label402.TabIndex = 0
        Me.Label402.Name = "Label402"
        '
        'SplitButton412
        '
        Me.SplitButton412.Location = New System.Drawing.Point(196, 6)
        Me.SplitButton412.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton412.TabIndex = 1
        Me.SplitButton412.Name = "SplitButton412"
        '
        'Label422
        '
        Me.Label422.Location = New System.Drawing.Point(8, 38)
        Me.Label422.Size = New System.Drawing.Size(180, 20)
        Me.Label422.TabIndex = 2
        Me.Label422.Name = "Label422"
        '
        'SplitButton432
        '
        Me.SplitButton432.Location = New System.Drawing.Point(196, 38)
        Me.SplitButton432.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton432.TabIndex = 3
        Me.SplitButton432.Name = "SplitButton432"
        '
        'Label442
        '
        Me.Label442.Location = New System.Drawing.Point(8, 70)
        Me.Label442.Size = New System.Drawing.Size(180, 20)
        Me.Label442.TabIndex = 4
        Me.Label442.Name = "Label442"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(8, 8)
        Me.Label45.Size = New System.Drawing.Size(180, 20)
        Me.Label45.TabIndex = 0
        Me.Label45.Name = "Label45"
        '
        'SplitButton46
        '
        Me.SplitButton46.Location = New System.Drawing.Point(196, 8)
        Me.SplitButton46.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton46.TabIndex = 1
        Me.SplitButton46.Name = "SplitButton46"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(8, 40)
        Me.Label47.Size = New System.Drawing.Size(180, 20)
        Me.Label47.TabIndex = 2
        Me.Label47.Name = "Label47"
        '
        'Label482
        '
        Me.Label482.Location = New System.Drawing.Point(196, 40)
        Me.Label482.Size = New System.Drawing.Size(180, 20)
        Me.Label482.TabIndex = 3
        Me.Label482.Name = "Label482"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 66)
        Me.Label49.Size = New System.Drawing.Size(180, 20)
        Me.Label49.TabIndex = 4
        Me.Label49.Name = "Label49"
        '
        'SplitButton50
        '
        Me.SplitButton50.Location = New System.Drawing.Point(196, 66)
        Me.SplitButton50.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton50.TabIndex = 5
        Me.SplitButton50.Name = "SplitButton50"
        '
        'SplitButton512
        '
        Me.SplitButton512.Location = New System.Drawing.Point(8, 98)
        Me.SplitButton512.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton512.TabIndex = 6
        Me.SplitButton512.Name = "SplitButton512"
        '
        'Label522
        '
        Me.Label522.Location = New System.Drawing.Point(196, 98)
        Me.Label522.Size = New System.Drawing.Size(180, 20)
        Me.Label522.TabIndex = 7
        Me.Label522.Name = "Label522"
        '
        'Label532
        '
        Me.Label532.Location = New System.Drawing.Point(8, 130)
        Me.Label532.Size = New System.Drawing.Size(180, 20)
        Me.Label532.TabIndex = 8
        Me.Label532.Name = "Label532"
        '
        'SplitButton54
        '
        Me.SplitButton54.Location = New System.Drawing.Point(196, 130)
        Me.SplitButton54.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton54.TabIndex = 9
        Me.SplitButton54.Name = "SplitButton54"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(8, 162)
        Me.Label55.Size = New System.Drawing.Size(180, 20)
        Me.Label55.TabIndex = 10
        Me.Label55.Name = "Label55"
        '
        'SplitButton56
        '
        Me.SplitButton56.Location = New System.Drawing.Point(196, 162)
        Me.SplitButton56.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton56.TabIndex = 11
        Me.SplitButton56.Name = "SplitButton56"
        '
        'SplitButton57
        '
        Me.SplitButton57.Location = New System.Drawing.Point(8, 194)
        Me.SplitButton57.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton57.TabIndex = 12
        Me.SplitButton57.Name = "SplitButton57"
        '
        'SplitButton58
        '
        Me.SplitButton58.Location = New System.Drawing.Point(196, 194)
        Me.SplitButton58.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton58.TabIndex = 13
        Me.SplitButton58.Name = "SplitButton58"
        '
        'SplitButton59
        '
        Me.SplitButton59.Location = New System.Drawing.Point(8, 226)
        Me.SplitButton59.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton59.TabIndex = 14
        Me.SplitButton59.Name = "SplitButton59"
        '
        'SplitButton60
        '
        Me.SplitButton60.Location = New System.Drawing.Point(196, 226)
        Me.SplitButton60.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton60.TabIndex = 15
        Me.SplitButton60.Name = "SplitButton60"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(8, 258)
        Me.Label61.Size = New System.Drawing.Size(180, 20)
        Me.Label61.TabIndex = 16
        Me.Label61.Name = "Label61"
        '
        'SplitButton62
        '
        Me.SplitButton62.Location = New System.Drawing.Point(196, 258)
        Me.SplitButton62.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton62.TabIndex = 17
        Me.SplitButton62.Name = "SplitButton62"
        '
        'Label632
        '
        Me.Label632.Location = New System.Drawing.Point(8, 290)
        Me.Label632.Size = New System.Drawing.Size(180, 20)
        Me.Label632.TabIndex = 18
        Me.Label632.Name = "Label632"
        '
        'SplitButton64
        '
        Me.SplitButton64.Location = New System.Drawing.Point(196, 290)
        Me.SplitButton64.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton64.TabIndex = 19
        Me.SplitButton64.Name = "SplitButton64"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(8, 322)
        Me.Label65.Size = New System.Drawing.Size(180, 20)
        Me.Label65.TabIndex = 20
        Me.Label65.Name = "Label65"
        '
        'SplitButton66
        '
        Me.SplitButton66.Location = New System.Drawing.Point(196, 322)
        Me.SplitButton66.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton66.TabIndex = 21
        Me.SplitButton66.Name = "SplitButton66"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(8, 354)
        Me.Label67.Size = New System.Drawing.Size(180, 20)
        Me.Label67.TabIndex = 22
        Me.Label67.Name = "Label67"
        '
        'SplitButton68
        '
        Me.SplitButton68.Location = New System.Drawing.Point(196, 354)
        Me.SplitButton68.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton68.TabIndex = 23
        Me.SplitButton68.Name = "SplitButton68"
        '
        'SplitButton692
        '
        Me.SplitButton692.Location = New System.Drawing.Point(8, 386)
        Me.SplitButton692.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton692.TabIndex = 24
        Me.SplitButton692.Name = "SplitButton692"
        '
        'Label702
        '
        Me.Label702.Location = New System.Drawing.Point(196, 386)
        Me.Label702.Size = New System.Drawing.Size(180, 20)
        Me.Label702.TabIndex = 25
        Me.Label702.Name = "Label702"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(8, 418)
        Me.Label71.Size = New System.Drawing.Size(180, 20)
        Me.Label71.TabIndex = 26
        Me.Label71.Name = "Label71"
        '
        'Label722
        '
        Me.Label722.Location = New System.Drawing.Point(196, 418)
        Me.Label722.Size = New System.Drawing.Size(180, 20)
        Me.Label722.TabIndex = 27
        Me.Label722.Name = "Label722"
        '
        'SplitButton73
        '
        Me.SplitButton73.Location = New System.Drawing.Point(8, 444)
        Me.SplitButton73.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton73.TabIndex = 28
        Me.SplitButton73.Name = "SplitButton73"
        '
        'SplitButton74
        '
        Me.SplitButton74.Location = New System.Drawing.Point(196, 444)
        Me.SplitButton74.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton74.TabIndex = 29
        Me.SplitButton74.Name = "SplitButton74"
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(8, 476)
        Me.Label75.Size = New System.Drawing.Size(180, 20)
        Me.Label75.TabIndex = 30
        Me.Label75.Name = "Label75"
        '
        'SplitButton76
        '
        Me.SplitButton76.Location = New System.Drawing.Point(196, 476)
        Me.SplitButton76.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton76.TabIndex = 31
        Me.SplitButton76.Name = "SplitButton76"
        '
        'SplitButton77
        '
        Me.SplitButton77.Location = New System.Drawing.Point(8, 508)
        Me.SplitButton77.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton77.TabIndex = 32
        Me.SplitButton77.Name = "SplitButton77"
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(196, 508)
        Me.Label78.Size = New System.Drawing.Size(180, 20)
        Me.Label78.TabIndex = 33
        Me.Label78.Name = "Label78"
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(8, 540)
        Me.Label79.Size = New System.Drawing.Size(180, 20)
        Me.Label79.TabIndex = 34
        Me.Label79.Name = "Label79"
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(196, 540)
        Me.Label80.Size = New System.Drawing.Size(180, 20)
        Me.Label80.TabIndex = 35
        Me.Label80.Name = "Label80"
        '
        'TabPage81
        '
        Me.TabPage81.Controls.Add(Me.LabelNc06)
        Me.TabPage81.Controls.Add(Me.LabelNc07)
        Me.TabPage81.Controls.Add(Me.LabelNc08)
        Me.TabPage81.Controls.Add(Me.LabelNc09)
        Me.TabPage81.Controls.Add(Me.SplitButton01)
        Me.TabPage81.Controls.Add(Me.LabelNc10)
        Me.TabPage81.Controls.Add(Me.LabelNc11)
        Me.TabPage81.Controls.Add(Me.LabelNc12)
        Me.TabPage81.Controls.Add(Me.SplitButton02)
        Me.TabPage81.Controls.Add(Me.SplitButton03)
        Me.TabPage81.Controls.Add(Me.LabelNc13)
        Me.TabPage81.Controls.Add(Me.SplitButton042)
        Me.TabPage81.Controls.Add(Me.LabelNc14)
        Me.TabPage81.Controls.Add(Me.SplitButton05)
        Me.TabPage81.Controls.Add(Me.LabelNc15)
        Me.TabPage81.Controls.Add(Me.SplitButton06)
        Me.TabPage81.Controls.Add(Me.SplitButton07)
        Me.TabPage81.Controls.Add(Me.LabelNc16)
        Me.TabPage81.Controls.Add(Me.SplitButton08)
        Me.TabPage81.Controls.Add(Me.SplitButton092)
        Me.TabPage81.Controls.Add(Me.SplitButton10)
        Me.TabPage81.Controls.Add(Me.LabelNc17)
        Me.TabPage81.Controls.Add(Me.SplitButton112)
        Me.TabPage81.Controls.Add(Me.SplitButton122)
        Me.TabPage81.Controls.Add(Me.SplitButton132)
        Me.TabPage81.Controls.Add(Me.LabelNc18)
        Me.TabPage81.Controls.Add(Me.SplitButton14)
        Me.TabPage81.Controls.Add(Me.LabelNc19)
        Me.TabPage81.Controls.Add(Me.LabelNc20)
        Me.TabPage81.Controls.Add(Me.SplitButton15)
        Me.TabPage81.Controls.Add(Me.SplitButton162)
        Me.TabPage81.Controls.Add(Me.SplitButton17)
        Me.TabPage81.Controls.Add(Me.SplitButton18)
        Me.TabPage81.Controls.Add(Me.SplitButton19)
        Me.TabPage81.Controls.Add(Me.SplitButton20)
        Me.TabPage81.Controls.Add(Me.LabelNc21)
        Me.TabPage81.Controls.Add(Me.ContentPanel)
        Me.TabPage81.AutoScroll = True
        Me.TabPage81.BackColor = System.Drawing.Color.White
        Me.TabPage81.UseVisualStyleBackColor = False
        Me.TabPage81.Name = "TabPage81"
        '
        'Panel822
        '
        Me.Panel822.Controls.Add(Me.LabelNc01)
        Me.Panel822.Controls.Add(Me.LabelNc02)
        Me.Panel822.Controls.Add(Me.LabelNc03)
        Me.Panel822.Controls.Add(Me.LabelNc04)
        Me.Panel822.Controls.Add(Me.LabelNc05)
        Me.Panel822.Location = New System.Drawing.Point(8, 566)
        Me.Panel822.Size = New System.Drawing.Size(376, 92)
        Me.Panel822.TabIndex = 36
        Me.Panel822.Name = "Panel822"
        '
        'LabelNc01
        '
        Me.LabelNc01.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc01.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc01.TabIndex = 0
        Me.LabelNc01.Name = "LabelNc01"
        '
        'LabelNc02
        '
        Me.LabelNc02.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc02.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc02.TabIndex = 1
        Me.LabelNc02.Name = "LabelNc02"
        '
        'LabelNc03
        '
        Me.LabelNc03.Location = New System.Drawing.Point(8, 32)
        Me.LabelNc03.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc03.TabIndex = 2
        Me.LabelNc03.Name = "LabelNc03"
        '
        'LabelNc04
        '
        Me.LabelNc04.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc04.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc04.TabIndex = 3
        Me.LabelNc04.Name = "LabelNc04"
        '
        'LabelNc05
        '
        Me.LabelNc05.Location = New System.Drawing.Point(8, 58)
        Me.LabelNc05.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc05.TabIndex = 4
        Me.LabelNc05.Name = "LabelNc05"
        '
        'LabelNc06
        '
        Me.LabelNc06.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc06.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc06.TabIndex = 0
        Me.LabelNc06.Name = "LabelNc06"
        '
        'LabelNc07
        '
        Me.LabelNc07.Location = New System.Drawing.Point(196, 8)
        Me.LabelNc07.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc07.TabIndex = 1
        Me.LabelNc07.Name = "LabelNc07"
        '
        'LabelNc08
        '
        Me.LabelNc08.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc08.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc08.TabIndex = 2
        Me.LabelNc08.Name = "LabelNc08"
        '
        'LabelNc09
        '
        Me.LabelNc09.Location = New System.Drawing.Point(196, 34)
        Me.LabelNc09.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc09.TabIndex = 3
        Me.LabelNc09.Name = "LabelNc09"
        '
        'SplitButton01
        '
        Me.SplitButton01.Location = New System.Drawing.Point(8, 60)
        Me.SplitButton01.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton01.TabIndex = 4
        Me.SplitButton01.Name = "SplitButton01"
        '
        'LabelNc10
        '
        Me.LabelNc10.Location = New System.Drawing.Point(196, 60)
        Me.LabelNc10.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc10.TabIndex = 5
        Me.LabelNc10.Name = "LabelNc10"
        '
        'LabelNc11
        '
        Me.LabelNc11.Location = New System.Drawing.Point(8, 92)
        Me.LabelNc11.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc11.TabIndex = 6
        Me.LabelNc11.Name = "LabelNc11"
        '
        'LabelNc12
        '
        Me.LabelNc12.Location = New System.Drawing.Point(196, 92)
        Me.LabelNc12.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc12.TabIndex = 7
        Me.LabelNc12.Name = "LabelNc12"
        '
        'SplitButton02
        '
        Me.SplitButton02.Location = New System.Drawing.Point(8, 118)
        Me.SplitButton02.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton02.TabIndex = 8
        Me.SplitButton02.Name = "SplitButton02"
        '
        'SplitButton03
        '
        Me.SplitButton03.Location = New System.Drawing.Point(196, 118)
        Me.SplitButton03.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton03.TabIndex = 9
        Me.SplitButton03.Name = "SplitButton03"
        '
        'LabelNc13
        '
        Me.LabelNc13.Location = New System.Drawing.Point(8, 150)
        Me.LabelNc13.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc13.TabIndex = 10
        Me.LabelNc13.Name = "LabelNc13"
        '
        'SplitButton042
        '
        Me.SplitButton042.Location = New System.Drawing.Point(196, 150)
        Me.SplitButton042.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton042.TabIndex = 11
        Me.SplitButton042.Name = "SplitButton042"
        '
        'LabelNc14
        '
        Me.LabelNc14.Location = New System.Drawing.Point(8, 182)
        Me.LabelNc14.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc14.TabIndex = 12
        Me.LabelNc14.Name = "LabelNc14"
        '
        'SplitButton05
        '
        Me.SplitButton05.Location = New System.Drawing.Point(196, 182)
        Me.SplitButton05.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton05.TabIndex = 13
        Me.SplitButton05.Name = "SplitButton05"
        '
        'LabelNc15
        '
        Me.LabelNc15.Location = New System.Drawing.Point(8, 214)
        Me.LabelNc15.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc15.TabIndex = 14
        Me.LabelNc15.Name = "LabelNc15"
        '
        'SplitButton06
        '
        Me.SplitButton06.Location = New System.Drawing.Point(196, 214)
        Me.SplitButton06.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton06.TabIndex = 15
        Me.SplitButton06.Name = "SplitButton06"
        '
        'SplitButton07
        '
        Me.SplitButton07.Location = New System.Drawing.Point(8, 246)
        Me.SplitButton07.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton07.TabIndex = 16
        Me.SplitButton07.Name = "SplitButton07"
        '
        'LabelNc16
        '
        Me.LabelNc16.Location = New System.Drawing.Point(196, 246)
        Me.LabelNc16.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc16.TabIndex = 17
        Me.LabelNc16.Name = "LabelNc16"
        '
        'SplitButton08
        '
        Me.SplitButton08.Location = New System.Drawing.Point(8, 278)
        Me.SplitButton08.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton08.TabIndex = 18
        Me.SplitButton08.Name = "SplitButton08"
        '
        'SplitButton092
        '
        Me.SplitButton092.Location = New System.Drawing.Point(196, 278)
        Me.SplitButton092.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton092.TabIndex = 19
        Me.SplitButton092.Name = "SplitButton092"
        '
        'SplitButton10
        '
        Me.SplitButton10.Location = New System.Drawing.Point(8, 310)
        Me.SplitButton10.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton10.TabIndex = 20
        Me.SplitButton10.Name = "SplitButton10"
        '
        'LabelNc17
        '
        Me.LabelNc17.Location = New System.Drawing.Point(196, 310)
        Me.LabelNc17.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc17.TabIndex = 21
        Me.LabelNc17.Name = "LabelNc17"
        '
        'SplitButton112
        '
        Me.SplitButton112.Location = New System.Drawing.Point(8, 342)
        Me.SplitButton112.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton112.TabIndex = 22
        Me.SplitButton112.Name = "SplitButton112"
        '
        'SplitButton122
        '
        Me.SplitButton122.Location = New System.Drawing.Point(196, 342)
        Me.SplitButton122.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton122.TabIndex = 23
        Me.SplitButton122.Name = "SplitButton122"
        '
        'SplitButton132
        '
        Me.SplitButton132.Location = New System.Drawing.Point(8, 374)
        Me.SplitButton132.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton132.TabIndex = 24
        Me.SplitButton132.Name = "SplitButton132"
        '
        'LabelNc18
        '
        Me.LabelNc18.Location = New System.Drawing.Point(196, 374)
        Me.LabelNc18.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc18.TabIndex = 25
        Me.LabelNc18.Name = "LabelNc18"
        '
        'SplitButton14
        '
        Me.SplitButton14.Location = New System.Drawing.Point(8, 406)
        Me.SplitButton14.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton14.TabIndex = 26
        Me.SplitButton14.Name = "SplitButton14"
        '
        'LabelNc19
        '
        Me.LabelNc19.Location = New System.Drawing.Point(196, 406)
        Me.LabelNc19.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc19.TabIndex = 27
        Me.LabelNc19.Name = "LabelNc19"
        '
        'LabelNc20
        '
        Me.LabelNc20.Location = New System.Drawing.Point(8, 438)
        Me.LabelNc20.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc20.TabIndex = 28
        Me.LabelNc20.Name = "LabelNc20"
        '
        'SplitButton15
        '
        Me.SplitButton15.Location = New System.Drawing.Point(196, 438)
        Me.SplitButton15.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton15.TabIndex = 29
        Me.SplitButton15.Name = "SplitButton15"
        '
        'SplitButton162
        '
        Me.SplitButton162.Location = New System.Drawing.Point(8, 470)
        Me.SplitButton162.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton162.TabIndex = 30
        Me.SplitButton162.Name = "SplitButton162"
        '
        'SplitButton17
        '
        Me.SplitButton17.Location = New System.Drawing.Point(196, 470)
        Me.SplitButton17.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton17.TabIndex = 31
        Me.SplitButton17.Name = "SplitButton17"
        '
        'SplitButton18
        '
        Me.SplitButton18.Location = New System.Drawing.Point(8, 502)
        Me.SplitButton18.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton18.TabIndex = 32
        Me.SplitButton18.Name = "SplitButton18"
        '
        'SplitButton19
        '
        Me.SplitButton19.Location = New System.Drawing.Point(196, 502)
        Me.SplitButton19.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton19.TabIndex = 33
        Me.SplitButton19.Name = "SplitButton19"
        '
        'SplitButton20
        '
        Me.SplitButton20.Location = New System.Drawing.Point(8, 534)
        Me.SplitButton20.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton20.TabIndex = 34
        Me.SplitButton20.Name = "SplitButton20"
        '
        'LabelNc21
        '
        Me.LabelNc21.Location = New System.Drawing.Point(196, 534)
        Me.LabelNc21.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc21.TabIndex = 35
        Me.LabelNc21.Name = "LabelNc21"
        '
        'SurfaceTab
        '
        Me.SurfaceTab.Controls.Add(Me.LabelNc26)
        Me.SurfaceTab.Controls.Add(Me.LabelNc27)
        Me.SurfaceTab.Controls.Add(Me.LabelNc28)
        Me.SurfaceTab.Controls.Add(Me.SplitButton222)
        Me.SurfaceTab.Controls.Add(Me.LabelNc29)
        Me.SurfaceTab.Controls.Add(Me.LabelNc30)
        Me.SurfaceTab.Controls.Add(Me.SplitButton232)
        Me.SurfaceTab.Controls.Add(Me.SplitButton24)
        Me.SurfaceTab.Controls.Add(Me.SplitButton25)
        Me.SurfaceTab.Controls.Add(Me.LabelNc31)
        Me.SurfaceTab.Controls.Add(Me.LabelNc32)
        Me.SurfaceTab.Controls.Add(Me.SplitButton26)
        Me.SurfaceTab.Controls.Add(Me.SplitButton27)
        Me.SurfaceTab.Controls.Add(Me.LabelNc33)
        Me.SurfaceTab.Controls.Add(Me.SplitButton28)
        Me.SurfaceTab.Controls.Add(Me.LabelNc34)
        Me.SurfaceTab.Controls.Add(Me.SplitButton292)
        Me.SurfaceTab.Controls.Add(Me.LabelNc35)
        Me.SurfaceTab.Controls.Add(Me.LabelNc36)
        Me.SurfaceTab.Controls.Add(Me.LabelNc37)
        Me.SurfaceTab.Controls.Add(Me.SplitButton30)
        Me.SurfaceTab.Controls.Add(Me.SplitButton313)
        Me.SurfaceTab.Controls.Add(Me.LabelNc38)
        Me.SurfaceTab.Controls.Add(Me.LabelNc39)
        Me.SurfaceTab.Controls.Add(Me.SplitButton322)
        Me.SurfaceTab.Controls.Add(Me.SplitButton33)
        Me.SurfaceTab.Controls.Add(Me.SplitButton34)
        Me.SurfaceTab.Controls.Add(Me.SplitButton35)
        Me.SurfaceTab.Controls.Add(Me.LabelNc40)
        Me.SurfaceTab.Controls.Add(Me.SplitButton36)
        Me.SurfaceTab.Controls.Add(Me.LabelNc41)
        Me.SurfaceTab.Controls.Add(Me.SplitButton37)
        Me.SurfaceTab.Controls.Add(Me.LabelNc42)
        Me.SurfaceTab.Controls.Add(Me.SplitButton38)
        Me.SurfaceTab.Controls.Add(Me.SplitButton39)
        Me.SurfaceTab.Controls.Add(Me.PlotSplitButton01)
        Me.SurfaceTab.Controls.Add(Me.PlotPanel1)
        Me.SurfaceTab.AutoScroll = True
        Me.SurfaceTab.BackColor = System.Drawing.Color.White
        Me.SurfaceTab.UseVisualStyleBackColor = False
        Me.SurfaceTab.Name = "SurfaceTab"
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.LabelNc22)
        Me.ContentPanel.Controls.Add(Me.LabelNc23)
        Me.ContentPanel.Controls.Add(Me.LabelNc24)
        Me.ContentPanel.Controls.Add(Me.LabelNc25)
        Me.ContentPanel.Controls.Add(Me.SplitButton212)
        Me.ContentPanel.Location = New System.Drawing.Point(8, 566)
        Me.ContentPanel.Size = New System.Drawing.Size(376, 98)
        Me.ContentPanel.TabIndex = 36
        Me.ContentPanel.Name = "ContentPanel"
        '
        'LabelNc22
        '
        Me.LabelNc22.Location = New System.Drawing.Point(8, 6)
        Me.LabelNc22.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc22.TabIndex = 0
        Me.LabelNc22.Name = "LabelNc22"
        '
        'LabelNc23
        '
        Me.LabelNc23.Location = New System.Drawing.Point(196, 6)
        Me.LabelNc23.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc23.TabIndex = 1
        Me.LabelNc23.Name = "LabelNc23"
        '
        'LabelNc24
        '
        Me.LabelNc24.Location = New System.Drawing.Point(8, 32)
        Me.LabelNc24.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc24.TabIndex = 2
        Me.LabelNc24.Name = "LabelNc24"
        '
        'LabelNc25
        '
        Me.LabelNc25.Location = New System.Drawing.Point(196, 32)
        Me.LabelNc25.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc25.TabIndex = 3
        Me.LabelNc25.Name = "LabelNc25"
        '
        'SplitButton212
        '
        Me.SplitButton212.Location = New System.Drawing.Point(8, 58)
        Me.SplitButton212.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton212.TabIndex = 4
        Me.SplitButton212.Name = "SplitButton212"
        '
        'LabelNc26
        '
        Me.LabelNc26.Location = New System.Drawing.Point(8, 8)
        Me.LabelNc26.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc26.TabIndex = 0
        Me.LabelNc26.Name = "LabelNc26"
        '
        'LabelNc27
        '
        Me.LabelNc27.Location = New System.Drawing.Point(196, 8)
        Me.LabelNc27.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc27.TabIndex = 1
        Me.LabelNc27.Name = "LabelNc27"
        '
        'LabelNc28
        '
        Me.LabelNc28.Location = New System.Drawing.Point(8, 34)
        Me.LabelNc28.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc28.TabIndex = 2
        Me.LabelNc28.Name = "LabelNc28"
        '
        'SplitButton222
        '
        Me.SplitButton222.Location = New System.Drawing.Point(196, 34)
        Me.SplitButton222.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton222.TabIndex = 3
        Me.SplitButton222.Name = "SplitButton222"
        '
        'LabelNc29
        '
        Me.LabelNc29.Location = New System.Drawing.Point(8, 66)
        Me.LabelNc29.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc29.TabIndex = 4
        Me.LabelNc29.Name = "LabelNc29"
        '
        'LabelNc30
        '
        Me.LabelNc30.Location = New System.Drawing.Point(196, 66)
        Me.LabelNc30.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc30.TabIndex = 5
        Me.LabelNc30.Name = "LabelNc30"
        '
        'SplitButton232
        '
        Me.SplitButton232.Location = New System.Drawing.Point(8, 92)
        Me.SplitButton232.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton232.TabIndex = 6
        Me.SplitButton232.Name = "SplitButton232"
        '
        'SplitButton24
        '
        Me.SplitButton24.Location = New System.Drawing.Point(196, 92)
        Me.SplitButton24.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton24.TabIndex = 7
        Me.SplitButton24.Name = "SplitButton24"
        '
        'SplitButton25
        '
        Me.SplitButton25.Location = New System.Drawing.Point(8, 124)
        Me.SplitButton25.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton25.TabIndex = 8
        Me.SplitButton25.Name = "SplitButton25"
        '
        'LabelNc31
        '
        Me.LabelNc31.Location = New System.Drawing.Point(196, 124)
        Me.LabelNc31.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc31.TabIndex = 9
        Me.LabelNc31.Name = "LabelNc31"
        '
        'LabelNc32
        '
        Me.LabelNc32.Location = New System.Drawing.Point(8, 156)
        Me.LabelNc32.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc32.TabIndex = 10
        Me.LabelNc32.Name = "LabelNc32"
        '
        'SplitButton26
        '
        Me.SplitButton26.Location = New System.Drawing.Point(196, 156)
        Me.SplitButton26.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton26.TabIndex = 11
        Me.SplitButton26.Name = "SplitButton26"
        '
        'SplitButton27
        '
        Me.SplitButton27.Location = New System.Drawing.Point(8, 188)
        Me.SplitButton27.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton27.TabIndex = 12
        Me.SplitButton27.Name = "SplitButton27"
        '
        'LabelNc33
        '
        Me.LabelNc33.Location = New System.Drawing.Point(196, 188)
        Me.LabelNc33.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc33.TabIndex = 13
        Me.LabelNc33.Name = "LabelNc33"
        '
        'SplitButton28
        '
        Me.SplitButton28.Location = New System.Drawing.Point(8, 220)
        Me.SplitButton28.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton28.TabIndex = 14
        Me.SplitButton28.Name = "SplitButton28"
        '
        'LabelNc34
        '
        Me.LabelNc34.Location = New System.Drawing.Point(196, 220)
        Me.LabelNc34.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc34.TabIndex = 15
        Me.LabelNc34.Name = "LabelNc34"
        '
        'SplitButton292
        '
        Me.SplitButton292.Location = New System.Drawing.Point(8, 252)
        Me.SplitButton292.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton292.TabIndex = 16
        Me.SplitButton292.Name = "SplitButton292"
        '
        'LabelNc35
        '
        Me.LabelNc35.Location = New System.Drawing.Point(196, 252)
        Me.LabelNc35.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc35.TabIndex = 17
        Me.LabelNc35.Name = "LabelNc35"
        '
        'LabelNc36
        '
        Me.LabelNc36.Location = New System.Drawing.Point(8, 284)
        Me.LabelNc36.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc36.TabIndex = 18
        Me.LabelNc36.Name = "LabelNc36"
        '
        'LabelNc37
        '
        Me.LabelNc37.Location = New System.Drawing.Point(196, 284)
        Me.LabelNc37.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc37.TabIndex = 19
        Me.LabelNc37.Name = "LabelNc37"
        '
        'SplitButton30
        '
        Me.SplitButton30.Location = New System.Drawing.Point(8, 310)
        Me.SplitButton30.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton30.TabIndex = 20
        Me.SplitButton30.Name = "SplitButton30"
        '
        'SplitButton313
        '
        Me.SplitButton313.Location = New System.Drawing.Point(196, 310)
        Me.SplitButton313.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton313.TabIndex = 21
        Me.SplitButton313.Name = "SplitButton313"
        '
        'LabelNc38
        '
        Me.LabelNc38.Location = New System.Drawing.Point(8, 342)
        Me.LabelNc38.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc38.TabIndex = 22
        Me.LabelNc38.Name = "LabelNc38"
        '
        'LabelNc39
        '
        Me.LabelNc39.Location = New System.Drawing.Point(196, 342)
        Me.LabelNc39.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc39.TabIndex = 23
        Me.LabelNc39.Name = "LabelNc39"
        '
        'SplitButton322
        '
        Me.SplitButton322.Location = New System.Drawing.Point(8, 368)
        Me.SplitButton322.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton322.TabIndex = 24
        Me.SplitButton322.Name = "SplitButton322"
        '
        'SplitButton33
        '
        Me.SplitButton33.Location = New System.Drawing.Point(196, 368)
        Me.SplitButton33.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton33.TabIndex = 25
        Me.SplitButton33.Name = "SplitButton33"
        '
        'SplitButton34
        '
        Me.SplitButton34.Location = New System.Drawing.Point(8, 400)
        Me.SplitButton34.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton34.TabIndex = 26
        Me.SplitButton34.Name = "SplitButton34"
        '
        'SplitButton35
        '
        Me.SplitButton35.Location = New System.Drawing.Point(196, 400)
        Me.SplitButton35.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton35.TabIndex = 27
        Me.SplitButton35.Name = "SplitButton35"
        '
        'LabelNc40
        '
        Me.LabelNc40.Location = New System.Drawing.Point(8, 432)
        Me.LabelNc40.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc40.TabIndex = 28
        Me.LabelNc40.Name = "LabelNc40"
        '
        'SplitButton36
        '
        Me.SplitButton36.Location = New System.Drawing.Point(196, 432)
        Me.SplitButton36.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton36.TabIndex = 29
        Me.SplitButton36.Name = "SplitButton36"
        '
        'LabelNc41
        '
        Me.LabelNc41.Location = New System.Drawing.Point(8, 464)
        Me.LabelNc41.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc41.TabIndex = 30
        Me.LabelNc41.Name = "LabelNc41"
        '
        'SplitButton37
        '
        Me.SplitButton37.Location = New System.Drawing.Point(196, 464)
        Me.SplitButton37.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton37.TabIndex = 31
        Me.SplitButton37.Name = "SplitButton37"
        '
        'LabelNc42
        '
        Me.LabelNc42.Location = New System.Drawing.Point(8, 496)
        Me.LabelNc42.Size = New System.Drawing.Size(180, 20)
        Me.LabelNc42.TabIndex = 32
        Me.LabelNc42.Name = "LabelNc42"
        '
        'SplitButton38
        '
        Me.SplitButton38.Location = New System.Drawing.Point(196, 496)
        Me.SplitButton38.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton38.TabIndex = 33
        Me.SplitButton38.Name = "SplitButton38"
        '
        'SplitButton39
        '
        Me.SplitButton39.Location = New System.Drawing.Point(8, 528)
        Me.SplitButton39.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton39.TabIndex = 34
        Me.SplitButton39.Name = "SplitButton39"
        '
        'PlotSplitButton01
        '
        Me.PlotSplitButton01.Location = New System.Drawing.Point(196, 528)
        Me.PlotSplitButton01.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton01.TabIndex = 35
        Me.PlotSplitButton01.Name = "PlotSplitButton01"
        '
        'PlotTabPage1
        '
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton04)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton05)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel04)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel05)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton06)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton07)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel06)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel07)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel08)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel09)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton08)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel10)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel11)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel12)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton09)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel13)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel14)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel15)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel16)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton10)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel17)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel18)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton11)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel19)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton12)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel20)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton13)
        Me.PlotTabPage1.Controls.Add(Me.PlotLabel21)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton14)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton15)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton16)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton17)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton18)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton19)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton20)
        Me.PlotTabPage1.Controls.Add(Me.PlotSplitButton21)
        Me.PlotTabPage1.Controls.Add(Me.PlotPanel2)
        Me.PlotTabPage1.AutoScroll = True
        Me.PlotTabPage1.BackColor = System.Drawing.Color.White
        Me.PlotTabPage1.UseVisualStyleBackColor = False
        Me.PlotTabPage1.Name = "PlotTabPage1"
        '
        'PlotPanel1
        '
        Me.PlotPanel1.Controls.Add(Me.PlotLabel01)
        Me.PlotPanel1.Controls.Add(Me.PlotSplitButton02)
        Me.PlotPanel1.Controls.Add(Me.PlotLabel02)
        Me.PlotPanel1.Controls.Add(Me.PlotLabel03)
        Me.PlotPanel1.Controls.Add(Me.PlotSplitButton03)
        Me.PlotPanel1.Location = New System.Drawing.Point(8, 560)
        Me.PlotPanel1.Size = New System.Drawing.Size(376, 104)
        Me.PlotPanel1.TabIndex = 36
        Me.PlotPanel1.Name = "PlotPanel1"
        '
        'PlotLabel01
        '
        Me.PlotLabel01.Location = New System.Drawing.Point(8, 6)
        Me.PlotLabel01.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel01.TabIndex = 0
        Me.PlotLabel01.Name = "PlotLabel01"
        '
        'PlotSplitButton02
        '
        Me.PlotSplitButton02.Location = New System.Drawing.Point(196, 6)
        Me.PlotSplitButton02.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton02.TabIndex = 1
        Me.PlotSplitButton02.Name = "PlotSplitButton02"
        '
        'PlotLabel02
        '
        Me.PlotLabel02.Location = New System.Drawing.Point(8, 38)
        Me.PlotLabel02.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel02.TabIndex = 2
        Me.PlotLabel02.Name = "PlotLabel02"
        '
        'PlotLabel03
        '
        Me.PlotLabel03.Location = New System.Drawing.Point(196, 38)
        Me.PlotLabel03.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel03.TabIndex = 3
        Me.PlotLabel03.Name = "PlotLabel03"
        '
        'PlotSplitButton03
        '
        Me.PlotSplitButton03.Location = New System.Drawing.Point(8, 64)
        Me.PlotSplitButton03.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton03.TabIndex = 4
        Me.PlotSplitButton03.Name = "PlotSplitButton03"
        '
        'PlotSplitButton04
        '
        Me.PlotSplitButton04.Location = New System.Drawing.Point(8, 8)
        Me.PlotSplitButton04.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton04.TabIndex = 0
        Me.PlotSplitButton04.Name = "PlotSplitButton04"
        '
        'PlotSplitButton05
        '
        Me.PlotSplitButton05.Location = New System.Drawing.Point(196, 8)
        Me.PlotSplitButton05.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton05.TabIndex = 1
        Me.PlotSplitButton05.Name = "PlotSplitButton05"
        '
        'PlotLabel04
        '
        Me.PlotLabel04.Location = New System.Drawing.Point(8, 40)
        Me.PlotLabel04.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel04.TabIndex = 2
        Me.PlotLabel04.Name = "PlotLabel04"
        '
        'PlotLabel05
        '
        Me.PlotLabel05.Location = New System.Drawing.Point(196, 40)
        Me.PlotLabel05.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel05.TabIndex = 3
        Me.PlotLabel05.Name = "PlotLabel05"
        '
        'PlotSplitButton06
        '
        Me.PlotSplitButton06.Location = New System.Drawing.Point(8, 66)
        Me.PlotSplitButton06.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton06.TabIndex = 4
        Me.PlotSplitButton06.Name = "PlotSplitButton06"
        '
        'PlotSplitButton07
        '
        Me.PlotSplitButton07.Location = New System.Drawing.Point(196, 66)
        Me.PlotSplitButton07.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton07.TabIndex = 5
        Me.PlotSplitButton07.Name = "PlotSplitButton07"
        '
        'PlotLabel06
        '
        Me.PlotLabel06.Location = New System.Drawing.Point(8, 98)
        Me.PlotLabel06.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel06.TabIndex = 6
        Me.PlotLabel06.Name = "PlotLabel06"
        '
        'PlotLabel07
        '
        Me.PlotLabel07.Location = New System.Drawing.Point(196, 98)
        Me.PlotLabel07.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel07.TabIndex = 7
        Me.PlotLabel07.Name = "PlotLabel07"
        '
        'PlotLabel08
        '
        Me.PlotLabel08.Location = New System.Drawing.Point(8, 124)
        Me.PlotLabel08.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel08.TabIndex = 8
        Me.PlotLabel08.Name = "PlotLabel08"
        '
        'PlotLabel09
        '
        Me.PlotLabel09.Location = New System.Drawing.Point(196, 124)
        Me.PlotLabel09.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel09.TabIndex = 9
        Me.PlotLabel09.Name = "PlotLabel09"
        '
        'PlotSplitButton08
        '
        Me.PlotSplitButton08.Location = New System.Drawing.Point(8, 150)
        Me.PlotSplitButton08.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton08.TabIndex = 10
        Me.PlotSplitButton08.Name = "PlotSplitButton08"
        '
        'PlotLabel10
        '
        Me.PlotLabel10.Location = New System.Drawing.Point(196, 150)
        Me.PlotLabel10.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel10.TabIndex = 11
        Me.PlotLabel10.Name = "PlotLabel10"
        '
        'PlotLabel11
        '
        Me.PlotLabel11.Location = New System.Drawing.Point(8, 182)
        Me.PlotLabel11.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel11.TabIndex = 12
        Me.PlotLabel11.Name = "PlotLabel11"
        '
        'PlotLabel12
        '
        Me.PlotLabel12.Location = New System.Drawing.Point(196, 182)
        Me.PlotLabel12.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel12.TabIndex = 13
        Me.PlotLabel12.Name = "PlotLabel12"
        '
        'PlotSplitButton09
        '
        Me.PlotSplitButton09.Location = New System.Drawing.Point(8, 208)
        Me.PlotSplitButton09.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton09.TabIndex = 14
        Me.PlotSplitButton09.Name = "PlotSplitButton09"
        '
        'PlotLabel13
        '
        Me.PlotLabel13.Location = New System.Drawing.Point(196, 208)
        Me.PlotLabel13.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel13.TabIndex = 15
        Me.PlotLabel13.Name = "PlotLabel13"
        '
        'PlotLabel14
        '
        Me.PlotLabel14.Location = New System.Drawing.Point(8, 240)
        Me.PlotLabel14.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel14.TabIndex = 16
        Me.PlotLabel14.Name = "PlotLabel14"
        '
        'PlotLabel15
        '
        Me.PlotLabel15.Location = New System.Drawing.Point(196, 240)
        Me.PlotLabel15.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel15.TabIndex = 17
        Me.PlotLabel15.Name = "PlotLabel15"
        '
        'PlotLabel16
        '
        Me.PlotLabel16.Location = New System.Drawing.Point(8, 266)
        Me.PlotLabel16.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel16.TabIndex = 18
        Me.PlotLabel16.Name = "PlotLabel16"
        '
        'PlotSplitButton10
        '
        Me.PlotSplitButton10.Location = New System.Drawing.Point(196, 266)
        Me.PlotSplitButton10.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton10.TabIndex = 19
        Me.PlotSplitButton10.Name = "PlotSplitButton10"
        '
        'PlotLabel17
        '
        Me.PlotLabel17.Location = New System.Drawing.Point(8, 298)
        Me.PlotLabel17.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel17.TabIndex = 20
        Me.PlotLabel17.Name = "PlotLabel17"
        '
        'PlotLabel18
        '
        Me.PlotLabel18.Location = New System.Drawing.Point(196, 298)
        Me.PlotLabel18.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel18.TabIndex = 21
        Me.PlotLabel18.Name = "PlotLabel18"
        '
        'PlotSplitButton11
        '
        Me.PlotSplitButton11.Location = New System.Drawing.Point(8, 324)
        Me.PlotSplitButton11.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton11.TabIndex = 22
        Me.PlotSplitButton11.Name = "PlotSplitButton11"
        '
        'PlotLabel19
        '
        Me.PlotLabel19.Location = New System.Drawing.Point(196, 324)
        Me.PlotLabel19.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel19.TabIndex = 23
        Me.PlotLabel19.Name = "PlotLabel19"
        '
        'PlotSplitButton12
        '
        Me.PlotSplitButton12.Location = New System.Drawing.Point(8, 356)
        Me.PlotSplitButton12.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton12.TabIndex = 24
        Me.PlotSplitButton12.Name = "PlotSplitButton12"
        '
        'PlotLabel20
        '
        Me.PlotLabel20.Location = New System.Drawing.Point(196, 356)
        Me.PlotLabel20.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel20.TabIndex = 25
        Me.PlotLabel20.Name = "PlotLabel20"
        '
        'PlotSplitButton13
        '
        Me.PlotSplitButton13.Location = New System.Drawing.Point(8, 388)
        Me.PlotSplitButton13.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton13.TabIndex = 26
        Me.PlotSplitButton13.Name = "PlotSplitButton13"
        '
        'PlotLabel21
        '
        Me.PlotLabel21.Location = New System.Drawing.Point(196, 388)
        Me.PlotLabel21.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel21.TabIndex = 27
        Me.PlotLabel21.Name = "PlotLabel21"
        '
        'PlotSplitButton14
        '
        Me.PlotSplitButton14.Location = New System.Drawing.Point(8, 420)
        Me.PlotSplitButton14.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton14.TabIndex = 28
        Me.PlotSplitButton14.Name = "PlotSplitButton14"
        '
        'PlotSplitButton15
        '
        Me.PlotSplitButton15.Location = New System.Drawing.Point(196, 420)
        Me.PlotSplitButton15.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton15.TabIndex = 29
        Me.PlotSplitButton15.Name = "PlotSplitButton15"
        '
        'PlotSplitButton16
        '
        Me.PlotSplitButton16.Location = New System.Drawing.Point(8, 452)
        Me.PlotSplitButton16.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton16.TabIndex = 30
        Me.PlotSplitButton16.Name = "PlotSplitButton16"
        '
        'PlotSplitButton17
        '
        Me.PlotSplitButton17.Location = New System.Drawing.Point(196, 452)
        Me.PlotSplitButton17.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton17.TabIndex = 31
        Me.PlotSplitButton17.Name = "PlotSplitButton17"
        '
        'PlotSplitButton18
        '
        Me.PlotSplitButton18.Location = New System.Drawing.Point(8, 484)
        Me.PlotSplitButton18.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton18.TabIndex = 32
        Me.PlotSplitButton18.Name = "PlotSplitButton18"
        '
        'PlotSplitButton19
        '
        Me.PlotSplitButton19.Location = New System.Drawing.Point(196, 484)
        Me.PlotSplitButton19.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton19.TabIndex = 33
        Me.PlotSplitButton19.Name = "PlotSplitButton19"
        '
        'PlotSplitButton20
        '
        Me.PlotSplitButton20.Location = New System.Drawing.Point(8, 516)
        Me.PlotSplitButton20.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton20.TabIndex = 34
        Me.PlotSplitButton20.Name = "PlotSplitButton20"
        '
        'PlotSplitButton21
        '
        Me.PlotSplitButton21.Location = New System.Drawing.Point(196, 516)
        Me.PlotSplitButton21.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton21.TabIndex = 35
        Me.PlotSplitButton21.Name = "PlotSplitButton21"
        '
        'PlotTabPage2
        '
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel23)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton26)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel24)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton27)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton28)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton29)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel25)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton30)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel26)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton31)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton32)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton33)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton34)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton35)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel27)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel28)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton36)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel29)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel30)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton37)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel31)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel32)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton38)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton39)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton40)
        Me.PlotTabPage2.Controls.Add(Me.PlotSplitButton41)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel33)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel34)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel35)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel36)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel37)
        Me.PlotTabPage2.Controls.Add(Me.PlotLabel38)
        Me.PlotTabPage2.Controls.Add(Me.baao)
        Me.PlotTabPage2.Controls.Add(Me.baaw)
        Me.PlotTabPage2.Controls.Add(Me.ViewControl)
        Me.PlotTabPage2.AutoScroll = True
        Me.PlotTabPage2.BackColor = System.Drawing.Color.White
        Me.PlotTabPage2.UseVisualStyleBackColor = False
        Me.PlotTabPage2.Name = "PlotTabPage2"
        '
        'PlotPanel2
        '
        Me.PlotPanel2.Controls.Add(Me.PlotLabel22)
        Me.PlotPanel2.Controls.Add(Me.PlotSplitButton22)
        Me.PlotPanel2.Controls.Add(Me.PlotSplitButton23)
        Me.PlotPanel2.Controls.Add(Me.PlotSplitButton24)
        Me.PlotPanel2.Controls.Add(Me.PlotSplitButton25)
        Me.PlotPanel2.Location = New System.Drawing.Point(8, 548)
        Me.PlotPanel2.Size = New System.Drawing.Size(376, 110)
        Me.PlotPanel2.TabIndex = 36
        Me.PlotPanel2.Name = "PlotPanel2"
        '
        'PlotLabel22
        '
        Me.PlotLabel22.Location = New System.Drawing.Point(8, 6)
        Me.PlotLabel22.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel22.TabIndex = 0
        Me.PlotLabel22.Name = "PlotLabel22"
        '
        'PlotSplitButton22
        '
        Me.PlotSplitButton22.Location = New System.Drawing.Point(196, 6)
        Me.PlotSplitButton22.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton22.TabIndex = 1
        Me.PlotSplitButton22.Name = "PlotSplitButton22"
        '
        'PlotSplitButton23
        '
        Me.PlotSplitButton23.Location = New System.Drawing.Point(8, 38)
        Me.PlotSplitButton23.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton23.TabIndex = 2
        Me.PlotSplitButton23.Name = "PlotSplitButton23"
        '
        'PlotSplitButton24
        '
        Me.PlotSplitButton24.Location = New System.Drawing.Point(196, 38)
        Me.PlotSplitButton24.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton24.TabIndex = 3
        Me.PlotSplitButton24.Name = "PlotSplitButton24"
        '
        'PlotSplitButton25
        '
        Me.PlotSplitButton25.Location = New System.Drawing.Point(8, 70)
        Me.PlotSplitButton25.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton25.TabIndex = 4
        Me.PlotSplitButton25.Name = "PlotSplitButton25"
        '
        'PlotLabel23
        '
        Me.PlotLabel23.Location = New System.Drawing.Point(8, 8)
        Me.PlotLabel23.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel23.TabIndex = 0
        Me.PlotLabel23.Name = "PlotLabel23"
        '
        'PlotSplitButton26
        '
        Me.PlotSplitButton26.Location = New System.Drawing.Point(196, 8)
        Me.PlotSplitButton26.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton26.TabIndex = 1
        Me.PlotSplitButton26.Name = "PlotSplitButton26"
        '
        'PlotLabel24
        '
        Me.PlotLabel24.Location = New System.Drawing.Point(8, 40)
        Me.PlotLabel24.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel24.TabIndex = 2
        Me.PlotLabel24.Name = "PlotLabel24"
        '
        'PlotSplitButton27
        '
        Me.PlotSplitButton27.Location = New System.Drawing.Point(196, 40)
        Me.PlotSplitButton27.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton27.TabIndex = 3
        Me.PlotSplitButton27.Name = "PlotSplitButton27"
        '
        'PlotSplitButton28
        '
        Me.PlotSplitButton28.Location = New System.Drawing.Point(8, 72)
        Me.PlotSplitButton28.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton28.TabIndex = 4
        Me.PlotSplitButton28.Name = "PlotSplitButton28"
        '
        'PlotSplitButton29
        '
        Me.PlotSplitButton29.Location = New System.Drawing.Point(196, 72)
        Me.PlotSplitButton29.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton29.TabIndex = 5
        Me.PlotSplitButton29.Name = "PlotSplitButton29"
        '
        'PlotLabel25
        '
        Me.PlotLabel25.Location = New System.Drawing.Point(8, 104)
        Me.PlotLabel25.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel25.TabIndex = 6
        Me.PlotLabel25.Name = "PlotLabel25"
        '
        'PlotSplitButton30
        '
        Me.PlotSplitButton30.Location = New System.Drawing.Point(196, 104)
        Me.PlotSplitButton30.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton30.TabIndex = 7
        Me.PlotSplitButton30.Name = "PlotSplitButton30"
        '
        'PlotLabel26
        '
        Me.PlotLabel26.Location = New System.Drawing.Point(8, 136)
        Me.PlotLabel26.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel26.TabIndex = 8
        Me.PlotLabel26.Name = "PlotLabel26"
        '
        'PlotSplitButton31
        '
        Me.PlotSplitButton31.Location = New System.Drawing.Point(196, 136)
        Me.PlotSplitButton31.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton31.TabIndex = 9
        Me.PlotSplitButton31.Name = "PlotSplitButton31"
        '
        'PlotSplitButton32
        '
        Me.PlotSplitButton32.Location = New System.Drawing.Point(8, 168)
        Me.PlotSplitButton32.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton32.TabIndex = 10
        Me.PlotSplitButton32.Name = "PlotSplitButton32"
        '
        'PlotSplitButton33
        '
        Me.PlotSplitButton33.Location = New System.Drawing.Point(196, 168)
        Me.PlotSplitButton33.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton33.TabIndex = 11
        Me.PlotSplitButton33.Name = "PlotSplitButton33"
        '
        'PlotSplitButton34
        '
        Me.PlotSplitButton34.Location = New System.Drawing.Point(8, 200)
        Me.PlotSplitButton34.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton34.TabIndex = 12
        Me.PlotSplitButton34.Name = "PlotSplitButton34"
        '
        'PlotSplitButton35
        '
        Me.PlotSplitButton35.Location = New System.Drawing.Point(196, 200)
        Me.PlotSplitButton35.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton35.TabIndex = 13
        Me.PlotSplitButton35.Name = "PlotSplitButton35"
        '
        'PlotLabel27
        '
        Me.PlotLabel27.Location = New System.Drawing.Point(8, 232)
        Me.PlotLabel27.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel27.TabIndex = 14
        Me.PlotLabel27.Name = "PlotLabel27"
        '
        'PlotLabel28
        '
        Me.PlotLabel28.Location = New System.Drawing.Point(196, 232)
        Me.PlotLabel28.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel28.TabIndex = 15
        Me.PlotLabel28.Name = "PlotLabel28"
        '
        'PlotSplitButton36
        '
        Me.PlotSplitButton36.Location = New System.Drawing.Point(8, 258)
        Me.PlotSplitButton36.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton36.TabIndex = 16
        Me.PlotSplitButton36.Name = "PlotSplitButton36"
        '
        'PlotLabel29
        '
        Me.PlotLabel29.Location = New System.Drawing.Point(196, 258)
        Me.PlotLabel29.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel29.TabIndex = 17
        Me.PlotLabel29.Name = "PlotLabel29"
        '
        'PlotLabel30
        '
        Me.PlotLabel30.Location = New System.Drawing.Point(8, 290)
        Me.PlotLabel30.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel30.TabIndex = 18
        Me.PlotLabel30.Name = "PlotLabel30"
        '
        'PlotSplitButton37
        '
        Me.PlotSplitButton37.Location = New System.Drawing.Point(196, 290)
        Me.PlotSplitButton37.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton37.TabIndex = 19
        Me.PlotSplitButton37.Name = "PlotSplitButton37"
        '
        'PlotLabel31
        '
        Me.PlotLabel31.Location = New System.Drawing.Point(8, 322)
        Me.PlotLabel31.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel31.TabIndex = 20
        Me.PlotLabel31.Name = "PlotLabel31"
        '
        'PlotLabel32
        '
        Me.PlotLabel32.Location = New System.Drawing.Point(196, 322)
        Me.PlotLabel32.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel32.TabIndex = 21
        Me.PlotLabel32.Name = "PlotLabel32"
        '
        'PlotSplitButton38
        '
        Me.PlotSplitButton38.Location = New System.Drawing.Point(8, 348)
        Me.PlotSplitButton38.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton38.TabIndex = 22
        Me.PlotSplitButton38.Name = "PlotSplitButton38"
        '
        'PlotSplitButton39
        '
        Me.PlotSplitButton39.Location = New System.Drawing.Point(196, 348)
        Me.PlotSplitButton39.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton39.TabIndex = 23
        Me.PlotSplitButton39.Name = "PlotSplitButton39"
        '
        'PlotSplitButton40
        '
        Me.PlotSplitButton40.Location = New System.Drawing.Point(8, 380)
        Me.PlotSplitButton40.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton40.TabIndex = 24
        Me.PlotSplitButton40.Name = "PlotSplitButton40"
        '
        'PlotSplitButton41
        '
        Me.PlotSplitButton41.Location = New System.Drawing.Point(196, 380)
        Me.PlotSplitButton41.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton41.TabIndex = 25
        Me.PlotSplitButton41.Name = "PlotSplitButton41"
        '
        'PlotLabel33
        '
        Me.PlotLabel33.Location = New System.Drawing.Point(8, 412)
        Me.PlotLabel33.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel33.TabIndex = 26
        Me.PlotLabel33.Name = "PlotLabel33"
        '
        'PlotLabel34
        '
        Me.PlotLabel34.Location = New System.Drawing.Point(196, 412)
        Me.PlotLabel34.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel34.TabIndex = 27
        Me.PlotLabel34.Name = "PlotLabel34"
        '
        'PlotLabel35
        '
        Me.PlotLabel35.Location = New System.Drawing.Point(8, 438)
        Me.PlotLabel35.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel35.TabIndex = 28
        Me.PlotLabel35.Name = "PlotLabel35"
        '
        'PlotLabel36
        '
        Me.PlotLabel36.Location = New System.Drawing.Point(196, 438)
        Me.PlotLabel36.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel36.TabIndex = 29
        Me.PlotLabel36.Name = "PlotLabel36"
        '
        'PlotLabel37
        '
        Me.PlotLabel37.Location = New System.Drawing.Point(8, 464)
        Me.PlotLabel37.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel37.TabIndex = 30
        Me.PlotLabel37.Name = "PlotLabel37"
        '
        'PlotLabel38
        '
        Me.PlotLabel38.Location = New System.Drawing.Point(196, 464)
        Me.PlotLabel38.Size = New System.Drawing.Size(180, 20)
        Me.PlotLabel38.TabIndex = 31
        Me.PlotLabel38.Name = "PlotLabel38"
        '
        'baao
        '
        Me.baao.Location = New System.Drawing.Point(8, 490)
        Me.baao.Size = New System.Drawing.Size(90, 26)
        Me.baao.TabIndex = 32
        Me.baao.Name = "baao"
        '
        'baaw
        '
        Me.baaw.Location = New System.Drawing.Point(196, 490)
        Me.baaw.Size = New System.Drawing.Size(90, 26)
        Me.baaw.TabIndex = 33
        Me.baaw.Name = "baaw"
        '
        'aztn
        '
        Me.aztn.Name = "aztn"
        '
        'azto
        '
        Me.azto.Name = "azto"
        '
        'aztp
        '
        Me.aztp.Name = "aztp"
        '
        'aztq
        '
        Me.aztq.Name = "aztq"
        '
        'aztr
        '
        Me.aztr.Name = "aztr"
        '
        'azts
        '
        Me.azts.Name = "azts"
        '
        'aztt
        '
        Me.aztt.Name = "aztt"
        '
        'aztu
        '
        Me.aztu.Name = "aztu"
        '
        'aztv
        '
        Me.aztv.Name = "aztv"
        '
        'aztl
        '
        Me.aztl.Name = "aztl"
        '
        'aztm
        '
        Me.aztm.Name = "aztm"
        '
        'aztz
        '
        Me.aztz.Name = "aztz"
        '
        'azua
        '
        Me.azua.Name = "azua"
        '
        'azub
        '
        Me.azub.Name = "azub"
        '
        'azuc
        '
        Me.azuc.Name = "azuc"
        '
        'azud
        '
        Me.azud.Name = "azud"
        '
        'azue
        '
        Me.azue.Name = "azue"
        '
        'azuf
        '
        Me.azuf.Name = "azuf"
        '
        'azug
        '
        Me.azug.Name = "azug"
        '
        'azuh
        '
        Me.azuh.Name = "azuh"
        '
        'aztx
        '
        Me.aztx.Name = "aztx"
        '
        'azty
        '
        Me.azty.Name = "azty"
        '
        'ViewControl
        '
        Me.ViewControl.Location = New System.Drawing.Point(8, 522)
        Me.ViewControl.Size = New System.Drawing.Size(180, 22)
        Me.ViewControl.TabIndex = 34
        Me.ViewControl.Name = "ViewControl"
        '
        'SurfacePlot3DFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.Controls.Add(Me.FormBackPanel)
        Me.Controls.Add(Me.MenuStrip)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "SurfacePlot3DFrm"
        Me.PlotPanel2.ResumeLayout(False)
        Me.PlotTabPage2.ResumeLayout(False)
        Me.PlotPanel1.ResumeLayout(False)
        Me.PlotTabPage1.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.SurfaceTab.ResumeLayout(False)
        Me.Panel822.ResumeLayout(False)
        Me.TabPage81.ResumeLayout(False)
        Me.Panel39.ResumeLayout(False)
        Me.TabPage38.ResumeLayout(False)
        Me.TabControl37.ResumeLayout(False)
        CType(Me.SpinBox322, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel30.ResumeLayout(False)
        Me.Panel28.ResumeLayout(False)
        Me.Panel252.ResumeLayout(False)
        CType(Me.SpinBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel142.ResumeLayout(False)
        CType(Me.SpinBox122, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel08.ResumeLayout(False)
        Me.Panel032.ResumeLayout(False)
        Me.LabelPanel02.ResumeLayout(False)
        Me.TabPage01.ResumeLayout(False)
        Me.Panel72.ResumeLayout(False)
        CType(Me.SpinBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel62.ResumeLayout(False)
        Me.Panel52.ResumeLayout(False)
        Me.PanelLabelTop1.ResumeLayout(False)
        Me.SettingsTab.ResumeLayout(False)
        CType(Me.SpinBox82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox42, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel42.ResumeLayout(False)
        CType(Me.SpinBox32, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel32.ResumeLayout(False)
        CType(Me.SpinBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel22.ResumeLayout(False)
        CType(Me.SpinBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel82.ResumeLayout(False)
        CType(Me.SpinBox81, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox80, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox78, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox77, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox67, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel65.ResumeLayout(False)
        CType(Me.SpinBox59, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel57.ResumeLayout(False)
        Me.Panel56.ResumeLayout(False)
        CType(Me.SpinBox47, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel45.ResumeLayout(False)
        CType(Me.SpinBox39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel37.ResumeLayout(False)
        CType(Me.SpinBox27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel25.ResumeLayout(False)
        CType(Me.SpinBox19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel102.ResumeLayout(False)
        Me.Panel03.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.SpinBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.SpinBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.SpinBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.SpinBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DecimalsSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepSpinFive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepSpinFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepSpinThree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepSpinTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepSpinOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YMaxSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZMaxSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZMinSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XMinSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusPanel.ResumeLayout(False)
        Me.ControlsPanel.ResumeLayout(False)
        Me.LegendPanel2.ResumeLayout(False)
        Me.MainMenu.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.OptionsPanel3.ResumeLayout(False)
        Me.SidePanel.ResumeLayout(False)
        Me.BorderPanel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.SurfaceCurvedPanel.ResumeLayout(False)
        Me.SurfacePanel11.ResumeLayout(False)
        Me.SurfacePanel10.ResumeLayout(False)
        Me.SurfaceSplitter.Panel1.ResumeLayout(False)
        Me.SurfaceSplitter.Panel2.ResumeLayout(False)
        CType(Me.SurfaceSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SurfacePanel09.ResumeLayout(False)
        CType(Me.SurfaceSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SurfacePanel08.ResumeLayout(False)
        Me.SurfacePanel07.ResumeLayout(False)
        Me.SurfacePanel06.ResumeLayout(False)
        Me.SurfacePanel052.ResumeLayout(False)
        Me.SurfacePanel04.ResumeLayout(False)
        Me.SurfacePanel03.ResumeLayout(False)
        Me.SurfacePanel02.ResumeLayout(False)
        Me.SurfacePanel01.ResumeLayout(False)
        Me.GroupPanel13.ResumeLayout(False)
        Me.GroupPanel12.ResumeLayout(False)
        Me.GroupPanel11.ResumeLayout(False)
        Me.GroupPanel10.ResumeLayout(False)
        Me.GroupPanel9.ResumeLayout(False)
        CType(Me.RangeSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel8.ResumeLayout(False)
        Me.GroupPanel7.ResumeLayout(False)
        Me.ThirdTabPage.ResumeLayout(False)
        Me.GroupPanel6.ResumeLayout(False)
        Me.GroupPanel5.ResumeLayout(False)
        Me.GroupPanel3.ResumeLayout(False)
        Me.SecondTabPage.ResumeLayout(False)
        Me.FirstTabPage.ResumeLayout(False)
        Me.OptionsTabs2.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        CType(Me.StepSpinBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        Me.AxisContextMenu.ResumeLayout(False)
        Me.PlotContextMenu.ResumeLayout(False)
        Me.ExportPanel.ResumeLayout(False)
        CType(Me.ScaleSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LegendPanel.ResumeLayout(False)
        Me.AxesPanel.ResumeLayout(False)
        Me.ProjectionPanel.ResumeLayout(False)
        Me.ShadingPanel.ResumeLayout(False)
        Me.MeshPanel.ResumeLayout(False)
        Me.SurfacePanel.ResumeLayout(False)
        Me.StylePanel.ResumeLayout(False)
        Me.RangePanel.ResumeLayout(False)
        Me.StyleSection.ResumeLayout(False)
        Me.RangeSection.ResumeLayout(False)
        Me.AppearanceTab.ResumeLayout(False)
        Me.DataTab2.ResumeLayout(False)
        Me.ContourPanel.ResumeLayout(False)
        Me.ScalePanel.ResumeLayout(False)
        Me.LightingPanel.ResumeLayout(False)
        Me.ColorPanel.ResumeLayout(False)
        Me.XAxisPanel.ResumeLayout(False)
        Me.ChartPanel.ResumeLayout(False)
        Me.OptionsPanel2.ResumeLayout(False)
        Me.SurfacePanel80.ResumeLayout(False)
        Me.SurfacePanel77.ResumeLayout(False)
        Me.SurfacePanel74.ResumeLayout(False)
        Me.SurfacePanel70.ResumeLayout(False)
        Me.SurfacePanel66.ResumeLayout(False)
        Me.SurfacePanel51.ResumeLayout(False)
        Me.SurfacePanel50.ResumeLayout(False)
        Me.SurfacePanel49.ResumeLayout(False)
        Me.SurfacePanel42.ResumeLayout(False)
        Me.SurfaceTopLabelPanel26.ResumeLayout(False)
        Me.SurfaceTabPage25.ResumeLayout(False)
        Me.SurfaceTopLabelPanel24.ResumeLayout(False)
        Me.SurfaceTabPage22.ResumeLayout(False)
        Me.SurfacePanel13.ResumeLayout(False)
        Me.SurfacePanel05.ResumeLayout(False)
        Me.SettingsPanel2.ResumeLayout(False)
        Me.OptionsPanel4.ResumeLayout(False)
        Me.SettingsPanel.ResumeLayout(False)
        Me.ColorMapPanel.ResumeLayout(False)
        Me.TitlePanel.ResumeLayout(False)
        Me.HelpHeaderPanel.ResumeLayout(False)
        Me.HelpTab.ResumeLayout(False)
        Me.ExportTab.ResumeLayout(False)
        Me.ViewHeaderPanel.ResumeLayout(False)
        Me.ViewTab.ResumeLayout(False)
        Me.LightingHeaderPanel.ResumeLayout(False)
        Me.LightingTab.ResumeLayout(False)
        Me.AxesTab.ResumeLayout(False)
        Me.StyleHeaderPanel.ResumeLayout(False)
        Me.StyleTab.ResumeLayout(False)
        Me.DataHeaderPanel.ResumeLayout(False)
        Me.DataTab.ResumeLayout(False)
        Me.OptionsTabs.ResumeLayout(False)
        Me.PlotPanel.ResumeLayout(False)
        Me.PlotBorderPanel.ResumeLayout(False)
        Me.PlotSplitContainer.Panel1.ResumeLayout(False)
        Me.PlotSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.PlotSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FormBackPanel.ResumeLayout(False)
        Me.PanelNc112.ResumeLayout(False)
        Me.PanelNc111.ResumeLayout(False)
        Me.PanelNc110.ResumeLayout(False)
        Me.TabPage21.ResumeLayout(False)
        Me.PanelNc109.ResumeLayout(False)
        Me.TabPage20.ResumeLayout(False)
        Me.PanelNc108.ResumeLayout(False)
        Me.TabPage19.ResumeLayout(False)
        Me.PanelNc107.ResumeLayout(False)
        Me.TabPage18.ResumeLayout(False)
        Me.PanelNc106.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.TabControlNc2.ResumeLayout(False)
        CType(Me.SpinBoxNc48, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc105.ResumeLayout(False)
        Me.PanelNc104.ResumeLayout(False)
        Me.PanelNc103.ResumeLayout(False)
        CType(Me.SpinBoxNc47, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc102.ResumeLayout(False)
        CType(Me.SpinBoxNc46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc100.ResumeLayout(False)
        Me.LabelTopPanel13.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.PanelNc99.ResumeLayout(False)
        CType(Me.SpinBoxNc45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc43, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc98.ResumeLayout(False)
        Me.PanelNc97.ResumeLayout(False)
        Me.LabelTopPanel12.ResumeLayout(False)
        Me.TabPage15.ResumeLayout(False)
        CType(Me.SpinBoxNc42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc38, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc96.ResumeLayout(False)
        CType(Me.SpinBoxNc37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc95.ResumeLayout(False)
        CType(Me.SpinBoxNc36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc94.ResumeLayout(False)
        CType(Me.SpinBoxNc35, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc93.ResumeLayout(False)
        Me.PanelNc92.ResumeLayout(False)
        CType(Me.SpinBoxNc34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc91.ResumeLayout(False)
        CType(Me.SpinBoxNc27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc90.ResumeLayout(False)
        Me.PanelNc89.ResumeLayout(False)
        CType(Me.SpinBoxNc26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc88.ResumeLayout(False)
        CType(Me.SpinBoxNc25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc87.ResumeLayout(False)
        Me.PanelNc86.ResumeLayout(False)
        CType(Me.SpinBoxNc24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc85.ResumeLayout(False)
        CType(Me.SpinBoxNc23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc84.ResumeLayout(False)
        Me.PanelNc83.ResumeLayout(False)
        Me.PanelNc82.ResumeLayout(False)
        Me.PanelNc81.ResumeLayout(False)
        Me.PanelNc80.ResumeLayout(False)
        Me.PanelNc79.ResumeLayout(False)
        Me.PanelNc78.ResumeLayout(False)
        Me.PanelNc77.ResumeLayout(False)
        Me.PanelNc76.ResumeLayout(False)
        Me.PanelNc75.ResumeLayout(False)
        Me.PanelNc74.ResumeLayout(False)
        Me.PanelNc73.ResumeLayout(False)
        Me.PanelNc72.ResumeLayout(False)
        CType(Me.SpinBoxNc22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc71.ResumeLayout(False)
        CType(Me.SpinBoxNc18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc70.ResumeLayout(False)
        CType(Me.SpinBoxNc16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc69.ResumeLayout(False)
        Me.PanelNc68.ResumeLayout(False)
        CType(Me.SpinBoxNc15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc67.ResumeLayout(False)
        Me.PanelNc66.ResumeLayout(False)
        CType(Me.SpinBoxNc14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNc5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc65.ResumeLayout(False)
        Me.PanelNc64.ResumeLayout(False)
        Me.PanelNc63.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.PanelNc62.ResumeLayout(False)
        Me.PanelNc61.ResumeLayout(False)
        Me.PanelNc60.ResumeLayout(False)
        Me.PanelNc59.ResumeLayout(False)
        Me.CurvedPanel.ResumeLayout(False)
        Me.PanelNc58.ResumeLayout(False)
        Me.PanelNc57.ResumeLayout(False)
        Me.BlueBorderPanel4.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc56.ResumeLayout(False)
        CType(Me.SpinBoxNc4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc55.ResumeLayout(False)
        Me.PanelNc54.ResumeLayout(False)
        Me.PanelNc53.ResumeLayout(False)
        Me.PanelNc52.ResumeLayout(False)
        Me.PanelNc51.ResumeLayout(False)
        Me.PanelNc50.ResumeLayout(False)
        Me.PanelNc49.ResumeLayout(False)
        Me.PanelNc48.ResumeLayout(False)
        Me.PanelNc47.ResumeLayout(False)
        Me.PanelNc46.ResumeLayout(False)
        Me.PanelNc45.ResumeLayout(False)
        Me.PanelNc44.ResumeLayout(False)
        Me.PanelNc43.ResumeLayout(False)
        CType(Me.SpinBoxNc3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc42.ResumeLayout(False)
        Me.PanelNc41.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.PanelNc40.ResumeLayout(False)
        Me.PanelNc39.ResumeLayout(False)
        Me.PanelNc38.ResumeLayout(False)
        Me.PanelNc37.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabControlNc.ResumeLayout(False)
        Me.PanelNc36.ResumeLayout(False)
        CType(Me.SpinBoxNc2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc35.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.PanelNc34.ResumeLayout(False)
        CType(Me.SpinBoxNc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNc33.ResumeLayout(False)
        Me.PanelNc32.ResumeLayout(False)
        Me.PanelNc31.ResumeLayout(False)
        Me.PanelNc30.ResumeLayout(False)
        Me.PanelNc29.ResumeLayout(False)
        Me.PanelNc28.ResumeLayout(False)
        Me.PanelNc27.ResumeLayout(False)
        Me.PanelNc26.ResumeLayout(False)
        Me.LabelTopPanel11.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.PanelNc25.ResumeLayout(False)
        Me.PanelNc23.ResumeLayout(False)
        Me.PanelNc22.ResumeLayout(False)
        Me.PanelNc20.ResumeLayout(False)
        Me.PanelNc19.ResumeLayout(False)
        Me.PanelNc18.ResumeLayout(False)
        Me.PanelNc17.ResumeLayout(False)
        Me.BlueBorderPanel3.ResumeLayout(False)
        Me.PanelNc16.ResumeLayout(False)
        Me.PanelNc15.ResumeLayout(False)
        Me.PanelNc14.ResumeLayout(False)
        Me.PanelNc13.ResumeLayout(False)
        Me.PanelNc12.ResumeLayout(False)
        Me.PanelNc11.ResumeLayout(False)
        Me.PanelNc10.ResumeLayout(False)
        Me.PanelNc9.ResumeLayout(False)
        Me.PanelNc8.ResumeLayout(False)
        Me.PanelNc7.ResumeLayout(False)
        Me.LabelTopPanel9.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.LabelTopPanel8.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.PanelNc6.ResumeLayout(False)
        Me.PanelNc5.ResumeLayout(False)
        Me.PanelNc4.ResumeLayout(False)
        Me.PanelNc3.ResumeLayout(False)
        Me.BlueTopPanel.ResumeLayout(False)
        Me.LabelTopPanel7.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.LabelTopPanel5.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.LabelTopPanel4.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.LabelTopPanel2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.LabelTopPanel1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.PanelNc2.ResumeLayout(False)
        Me.BlueBorderPanel2.ResumeLayout(False)
        Me.BlueBorderPanel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FormBackPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
