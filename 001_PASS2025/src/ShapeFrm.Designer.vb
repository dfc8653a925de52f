Partial Class ShapeFrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ShapeButton012 = New GALVITRO2.ButtonNC()
        Me.ShapeButton022 = New GALVITRO2.ButtonNC()
        Me.ShapeButton03 = New GALVITRO2.ButtonNC()
        Me.ShapeButton042 = New GALVITRO2.ButtonNC()
        Me.ShapeButton052 = New GALVITRO2.ButtonNC()
        Me.ShapeButton062 = New GALVITRO2.ButtonNC()
        Me.ShapeButton072 = New GALVITRO2.ButtonNC()
        Me.ShapeButton082 = New GALVITRO2.ButtonNC()
        Me.ShapeButton092 = New GALVITRO2.ButtonNC()
        Me.ShapeButton102 = New GALVITRO2.ButtonNC()
        Me.ShapeButton112 = New GALVITRO2.ButtonNC()
        Me.ShapeButton122 = New GALVITRO2.ButtonNC()
        Me.ShapeButton132 = New GALVITRO2.ButtonNC()
        Me.ShapeButton142 = New GALVITRO2.ButtonNC()
        Me.ShapeButton152 = New GALVITRO2.ButtonNC()
        Me.ShapeButton162 = New GALVITRO2.ButtonNC()
        Me.ShapeButton172 = New GALVITRO2.ButtonNC()
        Me.ShapeButton182 = New GALVITRO2.ButtonNC()
        Me.ShapeButton192 = New GALVITRO2.ButtonNC()
        Me.ShapeButton202 = New GALVITRO2.ButtonNC()
        Me.ShapeButton212 = New GALVITRO2.ButtonNC()
        Me.ShapeButton222 = New GALVITRO2.ButtonNC()
        Me.ShapeButton232 = New GALVITRO2.ButtonNC()
        Me.ShapeButton242 = New GALVITRO2.ButtonNC()
        Me.ShapeButton252 = New GALVITRO2.ButtonNC()
        Me.ShapeButton262 = New GALVITRO2.ButtonNC()
        Me.ShapeButton272 = New GALVITRO2.ButtonNC()
        Me.ShapeButton282 = New GALVITRO2.ButtonNC()
        Me.ShapeSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ShapePanel = New GALVITRO2.PanelNC()
        Me.ShapeButton292 = New GALVITRO2.ButtonNC()
        Me.ShapeButton302 = New GALVITRO2.ButtonNC()
        Me.ShapeButton312 = New GALVITRO2.ButtonNC()
        Me.ShapeButton322 = New GALVITRO2.ButtonNC()
        Me.ShapeButton332 = New GALVITRO2.ButtonNC()
        Me.ShapeButton342 = New GALVITRO2.ButtonNC()
        Me.ShapeButton352 = New GALVITRO2.ButtonNC()
        Me.ShapeButton362 = New GALVITRO2.ButtonNC()
        Me.ShapeButton372 = New GALVITRO2.ButtonNC()
        Me.ShapeButton382 = New GALVITRO2.ButtonNC()
        Me.ShapeButton392 = New GALVITRO2.ButtonNC()
        Me.ShapeButton402 = New GALVITRO2.ButtonNC()
        Me.ShapeButton412 = New GALVITRO2.ButtonNC()
        Me.ShapeButton422 = New GALVITRO2.ButtonNC()
        Me.ShapeButton432 = New GALVITRO2.ButtonNC()
        Me.ShapeButton442 = New GALVITRO2.ButtonNC()
        Me.ShapeButton452 = New GALVITRO2.ButtonNC()
        Me.ShapeButton462 = New GALVITRO2.ButtonNC()
        Me.ShapeButton472 = New GALVITRO2.ButtonNC()
        Me.ShapeButton482 = New GALVITRO2.ButtonNC()
        Me.ShapeButton492 = New GALVITRO2.ButtonNC()
        Me.ShapeButton502 = New GALVITRO2.ButtonNC()
        Me.ShapeButton512 = New GALVITRO2.ButtonNC()
        Me.ShapeButton522 = New GALVITRO2.ButtonNC()
        Me.ShapeButton532 = New GALVITRO2.ButtonNC()
        Me.ShapeButton542 = New GALVITRO2.ButtonNC()
        Me.ShapeButton552 = New GALVITRO2.ButtonNC()
        Me.ShapeButton562 = New GALVITRO2.ButtonNC()
        Me.ShapeButton572 = New GALVITRO2.ButtonNC()
        Me.ShapeButton582 = New GALVITRO2.ButtonNC()
        Me.ShapeButton592 = New GALVITRO2.ButtonNC()
        Me.ShapeButton602 = New GALVITRO2.ButtonNC()
        Me.ShapeButton612 = New GALVITRO2.ButtonNC()
        Me.ShapeButton622 = New GALVITRO2.ButtonNC()
        Me.ShapeButton632 = New GALVITRO2.ButtonNC()
        Me.ShapeButton642 = New GALVITRO2.ButtonNC()
        Me.ShapeButton652 = New GALVITRO2.ButtonNC()
        Me.ShapeButton662 = New GALVITRO2.ButtonNC()
        Me.ShapeButton672 = New GALVITRO2.ButtonNC()
        Me.ShapeButton682 = New GALVITRO2.ButtonNC()
        Me.ShapeButton692 = New GALVITRO2.ButtonNC()
        Me.ShapeButton702 = New GALVITRO2.ButtonNC()
        Me.ShapeButton712 = New GALVITRO2.ButtonNC()
        Me.ShapeButton722 = New GALVITRO2.ButtonNC()
        Me.ShapeButton732 = New GALVITRO2.ButtonNC()
        Me.ShapeButton742 = New GALVITRO2.ButtonNC()
        Me.ShapeButton752 = New GALVITRO2.ButtonNC()
        Me.ShapeButton76 = New GALVITRO2.ButtonNC()
        Me.ShapeButton77 = New GALVITRO2.ButtonNC()
        Me.ShapeButton78 = New GALVITRO2.ButtonNC()
        Me.ShapeButton013 = New GALVITRO2.ButtonNC()
        Me.ShapeButton023 = New GALVITRO2.ButtonNC()
        Me.ShapeButton032 = New GALVITRO2.ButtonNC()
        Me.ShapeButton043 = New GALVITRO2.ButtonNC()
        Me.ShapeButton053 = New GALVITRO2.ButtonNC()
        Me.ShapeButton063 = New GALVITRO2.ButtonNC()
        Me.ShapeButton073 = New GALVITRO2.ButtonNC()
        Me.ShapeButton083 = New GALVITRO2.ButtonNC()
        Me.ShapeButton093 = New GALVITRO2.ButtonNC()
        Me.ShapeButton103 = New GALVITRO2.ButtonNC()
        Me.ShapeButton113 = New GALVITRO2.ButtonNC()
        Me.ShapeButton123 = New GALVITRO2.ButtonNC()
        Me.ShapeButton133 = New GALVITRO2.ButtonNC()
        Me.ShapeButton143 = New GALVITRO2.ButtonNC()
        Me.ShapeButton153 = New GALVITRO2.ButtonNC()
        Me.ShapeButton163 = New GALVITRO2.ButtonNC()
        Me.ShapeButton173 = New GALVITRO2.ButtonNC()
        Me.ShapeButton183 = New GALVITRO2.ButtonNC()
        Me.ShapeButton193 = New GALVITRO2.ButtonNC()
        Me.ShapeButton203 = New GALVITRO2.ButtonNC()
        Me.ShapeButton213 = New GALVITRO2.ButtonNC()
        Me.ShapeButton223 = New GALVITRO2.ButtonNC()
        Me.ShapeButton233 = New GALVITRO2.ButtonNC()
        Me.ShapeButton243 = New GALVITRO2.ButtonNC()
        Me.ShapeButton253 = New GALVITRO2.ButtonNC()
        Me.ShapeButton263 = New GALVITRO2.ButtonNC()
        Me.ShapeButton273 = New GALVITRO2.ButtonNC()
        Me.ShapeButton283 = New GALVITRO2.ButtonNC()
        Me.ShapeButton293 = New GALVITRO2.ButtonNC()
        Me.ShapeButton303 = New GALVITRO2.ButtonNC()
        Me.ShapeButton313 = New GALVITRO2.ButtonNC()
        Me.ShapeButton323 = New GALVITRO2.ButtonNC()
        Me.ShapeButton333 = New GALVITRO2.ButtonNC()
        Me.ShapeButton343 = New GALVITRO2.ButtonNC()
        Me.ShapeButton353 = New GALVITRO2.ButtonNC()
        Me.ShapeButton363 = New GALVITRO2.ButtonNC()
        Me.ShapeButton373 = New GALVITRO2.ButtonNC()
        Me.ShapeButton383 = New GALVITRO2.ButtonNC()
        Me.ShapeButton393 = New GALVITRO2.ButtonNC()
        Me.ShapeButton403 = New GALVITRO2.ButtonNC()
        Me.ShapeButton413 = New GALVITRO2.ButtonNC()
        Me.ShapeButton423 = New GALVITRO2.ButtonNC()
        Me.ShapeButton433 = New GALVITRO2.ButtonNC()
        Me.ShapeButton443 = New GALVITRO2.ButtonNC()
        Me.ShapeButton453 = New GALVITRO2.ButtonNC()
        Me.ShapeButton463 = New GALVITRO2.ButtonNC()
        Me.ShapeButton473 = New GALVITRO2.ButtonNC()
        Me.ShapeButton483 = New GALVITRO2.ButtonNC()
        Me.ShapeButton493 = New GALVITRO2.ButtonNC()
        Me.ShapeButton503 = New GALVITRO2.ButtonNC()
        Me.ShapeButton513 = New GALVITRO2.ButtonNC()
        Me.ShapeButton523 = New GALVITRO2.ButtonNC()
        Me.ShapeButton533 = New GALVITRO2.ButtonNC()
        Me.ShapeButton543 = New GALVITRO2.ButtonNC()
        Me.ShapeButton553 = New GALVITRO2.ButtonNC()
        Me.ShapeButton563 = New GALVITRO2.ButtonNC()
        Me.ShapeButton573 = New GALVITRO2.ButtonNC()
        Me.ShapeButton583 = New GALVITRO2.ButtonNC()
        Me.ShapeButton593 = New GALVITRO2.ButtonNC()
        Me.ShapeButton603 = New GALVITRO2.ButtonNC()
        Me.ShapeButton613 = New GALVITRO2.ButtonNC()
        Me.ShapeButton623 = New GALVITRO2.ButtonNC()
        Me.ShapeButton633 = New GALVITRO2.ButtonNC()
        Me.ShapeButton643 = New GALVITRO2.ButtonNC()
        Me.ShapeButton653 = New GALVITRO2.ButtonNC()
        Me.ShapeButton663 = New GALVITRO2.ButtonNC()
        Me.ShapeButton673 = New GALVITRO2.ButtonNC()
        Me.ShapeButton683 = New GALVITRO2.ButtonNC()
        Me.ShapeButton693 = New GALVITRO2.ButtonNC()
        Me.ShapeButton703 = New GALVITRO2.ButtonNC()
        Me.ShapeButton713 = New GALVITRO2.ButtonNC()
        Me.ShapeButton723 = New GALVITRO2.ButtonNC()
        Me.ShapeButton733 = New GALVITRO2.ButtonNC()
        Me.ShapeButton743 = New GALVITRO2.ButtonNC()
        Me.ShapeButton753 = New GALVITRO2.ButtonNC()
        Me.ShapeButton762 = New GALVITRO2.ButtonNC()
        Me.ShapeButton772 = New GALVITRO2.ButtonNC()
        Me.ShapeButton782 = New GALVITRO2.ButtonNC()
        Me.ShapeButton79 = New GALVITRO2.ButtonNC()
        Me.ShapeButton80 = New GALVITRO2.ButtonNC()
        Me.ShapeButton81 = New GALVITRO2.ButtonNC()
        Me.ncButton234 = New GALVITRO2.ButtonNC()
        Me.ncButton235 = New GALVITRO2.ButtonNC()
        Me.ncButton236 = New GALVITRO2.ButtonNC()
        Me.ncButton237 = New GALVITRO2.ButtonNC()
        Me.ncButton238 = New GALVITRO2.ButtonNC()
        Me.ncButton239 = New GALVITRO2.ButtonNC()
        Me.ncButton240 = New GALVITRO2.ButtonNC()
        Me.ncButton241 = New GALVITRO2.ButtonNC()
        Me.ncButton242 = New GALVITRO2.ButtonNC()
        Me.ncButton243 = New GALVITRO2.ButtonNC()
        Me.ncButton244 = New GALVITRO2.ButtonNC()
        Me.ncButton245 = New GALVITRO2.ButtonNC()
        Me.ncButton246 = New GALVITRO2.ButtonNC()
        Me.ncButton247 = New GALVITRO2.ButtonNC()
        Me.ncButton248 = New GALVITRO2.ButtonNC()
        Me.ncButton249 = New GALVITRO2.ButtonNC()
        Me.ncButton250 = New GALVITRO2.ButtonNC()
        Me.ncButton251 = New GALVITRO2.ButtonNC()
        Me.ncButton252 = New GALVITRO2.ButtonNC()
        Me.ncButton253 = New GALVITRO2.ButtonNC()
        Me.ncButton254 = New GALVITRO2.ButtonNC()
        Me.ncButton255 = New GALVITRO2.ButtonNC()
        Me.ncButton256 = New GALVITRO2.ButtonNC()
        Me.ncButton257 = New GALVITRO2.ButtonNC()
        Me.ncButton258 = New GALVITRO2.ButtonNC()
        Me.pictureBox1 = New GALVITRO2.PictureBoxNC()
        Me.pictureBox2 = New GALVITRO2.PictureBoxNC()
        Me.label1 = New GALVITRO2.LabelNC()
        Me.label2 = New GALVITRO2.LabelNC()
        Me.label3 = New GALVITRO2.LabelNC()
        Me.label4 = New GALVITRO2.LabelNC()
        Me.blueBorderPanel1 = New GALVITRO2.PanelBlueBorder()
        Me.comboBox2 = New GALVITRO2.ComboBoxNC()
        Me.comboBox3 = New GALVITRO2.ComboBoxNC()
        Me.label5 = New GALVITRO2.LabelNC()
        Me.splitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.blueBorderPanel2 = New GALVITRO2.PanelBlueBorder()
        Me.ncPanel3 = New GALVITRO2.PanelNC()
        Me.blueBorderPanel3 = New GALVITRO2.PanelBlueBorder()
        Me.ncPanel4 = New GALVITRO2.PanelNC()
        Me.headingUnderline1 = New GALVITRO2.HeadingUnderline()
        Me.headingUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.comboBox4 = New GALVITRO2.ComboBoxNC()
        Me.comboBox5 = New GALVITRO2.ComboBoxNC()
        Me.toolTip = New System.Windows.Forms.ToolTip()
        Me.contextMenu1 = New System.Windows.Forms.ContextMenuStrip()
        Me.menuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.textBox1 = New GALVITRO2.TextBoxNC()
        Me.ncPanel5 = New GALVITRO2.PanelNC()
        Me.SizeMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicateCBox = New GALVITRO2.ComboBoxNC()
        Me.FontListCBox = New GALVITRO2.ComboBoxNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.ShapeTextBox = New GALVITRO2.TextBoxNC()
        Me.cobTextWork = New GALVITRO2.ComboBoxNC()
        Me.cobFont = New GALVITRO2.ComboBoxNC()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.LabelTopPanel = New GALVITRO2.PanelLabelTop()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.ShapeButton01 = New GALVITRO2.ButtonNC()
        Me.ShapeButton02 = New GALVITRO2.ButtonNC()
        Me.ShapeComboBox = New GALVITRO2.ComboBoxNC()
        Me.ShapeButton04 = New GALVITRO2.ButtonNC()
        Me.ShapeButton05 = New GALVITRO2.ButtonNC()
        Me.ShapeButton06 = New GALVITRO2.ButtonNC()
        Me.ShapeButton07 = New GALVITRO2.ButtonNC()
        Me.ShapeButton08 = New GALVITRO2.ButtonNC()
        Me.ShapeButton09 = New GALVITRO2.ButtonNC()
        Me.ShapeButton10 = New GALVITRO2.ButtonNC()
        Me.ShapeButton11 = New GALVITRO2.ButtonNC()
        Me.ShapeButton12 = New GALVITRO2.ButtonNC()
        Me.ShapeButton13 = New GALVITRO2.ButtonNC()
        Me.ShapeButton14 = New GALVITRO2.ButtonNC()
        Me.ShapeButton15 = New GALVITRO2.ButtonNC()
        Me.ShapeButton16 = New GALVITRO2.ButtonNC()
        Me.ShapeButton17 = New GALVITRO2.ButtonNC()
        Me.ShapeButton18 = New GALVITRO2.ButtonNC()
        Me.ShapeButton19 = New GALVITRO2.ButtonNC()
        Me.ShapeButton20 = New GALVITRO2.ButtonNC()
        Me.ShapeButton21 = New GALVITRO2.ButtonNC()
        Me.ShapeButton22 = New GALVITRO2.ButtonNC()
        Me.ShapeButton23 = New GALVITRO2.ButtonNC()
        Me.ShapeButton24 = New GALVITRO2.ButtonNC()
        Me.ShapeButton25 = New GALVITRO2.ButtonNC()
        Me.ShapeButton26 = New GALVITRO2.ButtonNC()
        Me.ShapeButton27 = New GALVITRO2.ButtonNC()
        Me.ShapeButton28 = New GALVITRO2.ButtonNC()
        Me.ShapeButton29 = New GALVITRO2.ButtonNC()
        Me.ShapeButton30 = New GALVITRO2.ButtonNC()
        Me.ShapeButton31 = New GALVITRO2.ButtonNC()
        Me.ShapeButton32 = New GALVITRO2.ButtonNC()
        Me.ShapeButton33 = New GALVITRO2.ButtonNC()
        Me.ShapeButton34 = New GALVITRO2.ButtonNC()
        Me.ShapeButton35 = New GALVITRO2.ButtonNC()
        Me.ShapeButton36 = New GALVITRO2.ButtonNC()
        Me.ShapeButton37 = New GALVITRO2.ButtonNC()
        Me.ShapeButton38 = New GALVITRO2.ButtonNC()
        Me.ShapeButton39 = New GALVITRO2.ButtonNC()
        Me.ShapeButton40 = New GALVITRO2.ButtonNC()
        Me.ShapeButton41 = New GALVITRO2.ButtonNC()
        Me.ShapeButton42 = New GALVITRO2.ButtonNC()
        Me.ShapeButton43 = New GALVITRO2.ButtonNC()
        Me.ShapeButton44 = New GALVITRO2.ButtonNC()
        Me.ShapeButton45 = New GALVITRO2.ButtonNC()
        Me.ShapeButton46 = New GALVITRO2.ButtonNC()
        Me.ShapeButton47 = New GALVITRO2.ButtonNC()
        Me.ShapeButton48 = New GALVITRO2.ButtonNC()
        Me.ShapeButton49 = New GALVITRO2.ButtonNC()
        Me.ShapeButton50 = New GALVITRO2.ButtonNC()
        Me.ShapeButton51 = New GALVITRO2.ButtonNC()
        Me.ShapeButton52 = New GALVITRO2.ButtonNC()
        Me.ShapeButton53 = New GALVITRO2.ButtonNC()
        Me.ShapeButton54 = New GALVITRO2.ButtonNC()
        Me.ShapeButton55 = New GALVITRO2.ButtonNC()
        Me.ShapeButton56 = New GALVITRO2.ButtonNC()
        Me.ShapeButton57 = New GALVITRO2.ButtonNC()
        Me.ShapeButton58 = New GALVITRO2.ButtonNC()
        Me.ShapeButton59 = New GALVITRO2.ButtonNC()
        Me.ShapeButton60 = New GALVITRO2.ButtonNC()
        Me.ShapeButton61 = New GALVITRO2.ButtonNC()
        Me.ShapeButton62 = New GALVITRO2.ButtonNC()
        Me.ShapeButton63 = New GALVITRO2.ButtonNC()
        Me.ShapeButton64 = New GALVITRO2.ButtonNC()
        Me.ShapeButton65 = New GALVITRO2.ButtonNC()
        Me.ShapeButton66 = New GALVITRO2.ButtonNC()
        Me.ShapeButton67 = New GALVITRO2.ButtonNC()
        Me.ShapeButton68 = New GALVITRO2.ButtonNC()
        Me.ShapeButton69 = New GALVITRO2.ButtonNC()
        Me.ShapeButton70 = New GALVITRO2.ButtonNC()
        Me.ShapeButton71 = New GALVITRO2.ButtonNC()
        Me.ShapeButton72 = New GALVITRO2.ButtonNC()
        Me.ShapeButton73 = New GALVITRO2.ButtonNC()
        Me.ShapeButton74 = New GALVITRO2.ButtonNC()
        Me.ShapeButton75 = New GALVITRO2.ButtonNC()
        CType(Me.ShapeSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ShapePanel.SuspendLayout()
        Me.blueBorderPanel1.SuspendLayout()
        CType(Me.splitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitContainer1.Panel1.SuspendLayout()
        Me.splitContainer1.Panel2.SuspendLayout()
        Me.splitContainer1.SuspendLayout()
        Me.blueBorderPanel2.SuspendLayout()
        Me.ncPanel3.SuspendLayout()
        Me.blueBorderPanel3.SuspendLayout()
        Me.ncPanel4.SuspendLayout()
        Me.contextMenu1.SuspendLayout()
        Me.ncPanel5.SuspendLayout()
        Me.FormBackPanel.SuspendLayout()
        Me.LabelTopPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.splitContainer1)
        Me.FormBackPanel.Controls.Add(Me.CloseButton)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10, 10, 10, 46)
        Me.FormBackPanel.Size = New System.Drawing.Size(683, 900)
        Me.FormBackPanel.TabIndex = 0
        '
        'splitContainer1
        '
        Me.splitContainer1.Panel1.Controls.Add(Me.ShapePanel)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton234)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton235)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton236)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton237)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton238)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton239)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton240)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton241)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton242)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton243)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton244)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton245)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton246)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton247)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton248)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton249)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton250)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton251)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton252)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton253)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton254)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton255)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton256)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton257)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncButton258)
        Me.splitContainer1.Panel1.Controls.Add(Me.pictureBox1)
        Me.splitContainer1.Panel1.Controls.Add(Me.pictureBox2)
        Me.splitContainer1.Panel1.Controls.Add(Me.label1)
        Me.splitContainer1.Panel1.Controls.Add(Me.label2)
        Me.splitContainer1.Panel1.Controls.Add(Me.label3)
        Me.splitContainer1.Panel1.Controls.Add(Me.label4)
        Me.splitContainer1.Panel1.Controls.Add(Me.comboBox2)
        Me.splitContainer1.Panel1.Controls.Add(Me.comboBox3)
        Me.splitContainer1.Panel1.Controls.Add(Me.label5)
        Me.splitContainer1.Panel1.Controls.Add(Me.blueBorderPanel2)
        Me.splitContainer1.Panel1.Controls.Add(Me.ncPanel3)
        Me.splitContainer1.Panel1.Controls.Add(Me.headingUnderline1)
        Me.splitContainer1.Panel1.Controls.Add(Me.headingUnderline2)
        Me.splitContainer1.Panel1.Controls.Add(Me.comboBox4)
        Me.splitContainer1.Panel1.Controls.Add(Me.comboBox5)
        Me.splitContainer1.Panel1.Controls.Add(Me.textBox1)
        Me.splitContainer1.Panel1.Controls.Add(Me.DuplicateCBox)
        Me.splitContainer1.Panel1.Controls.Add(Me.FontListCBox)
        Me.splitContainer1.Panel1.Controls.Add(Me.cobTextWork)
        Me.splitContainer1.Panel1.Controls.Add(Me.cobFont)
        Me.splitContainer1.Panel2.Controls.Add(Me.ncPanel4)
        Me.splitContainer1.Panel2.Controls.Add(Me.ncPanel5)
        Me.splitContainer1.Panel2.Controls.Add(Me.LabelTopPanel)
        Me.splitContainer1.Panel2.Controls.Add(Me.ContentPanel)
        Me.splitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitContainer1.Name = "splitContainer1"
        Me.splitContainer1.SplitterDistance = 538
        Me.splitContainer1.Size = New System.Drawing.Size(683, 900)
        Me.splitContainer1.TabIndex = 0
        '
        'ShapePanel
        '
        Me.ShapePanel.Controls.Add(Me.ShapeButton012)
        Me.ShapePanel.Controls.Add(Me.ShapeButton022)
        Me.ShapePanel.Controls.Add(Me.ShapeButton03)
        Me.ShapePanel.Controls.Add(Me.ShapeButton042)
        Me.ShapePanel.Controls.Add(Me.ShapeButton052)
        Me.ShapePanel.Controls.Add(Me.ShapeButton062)
        Me.ShapePanel.Controls.Add(Me.ShapeButton072)
        Me.ShapePanel.Controls.Add(Me.ShapeButton082)
        Me.ShapePanel.Controls.Add(Me.ShapeButton092)
        Me.ShapePanel.Controls.Add(Me.ShapeButton102)
        Me.ShapePanel.Controls.Add(Me.ShapeButton112)
        Me.ShapePanel.Controls.Add(Me.ShapeButton122)
        Me.ShapePanel.Controls.Add(Me.ShapeButton132)
        Me.ShapePanel.Controls.Add(Me.ShapeButton142)
        Me.ShapePanel.Controls.Add(Me.ShapeButton152)
        Me.ShapePanel.Controls.Add(Me.ShapeButton162)
        Me.ShapePanel.Controls.Add(Me.ShapeButton172)
        Me.ShapePanel.Controls.Add(Me.ShapeButton182)
        Me.ShapePanel.Controls.Add(Me.ShapeButton192)
        Me.ShapePanel.Controls.Add(Me.ShapeButton202)
        Me.ShapePanel.Controls.Add(Me.ShapeButton212)
        Me.ShapePanel.Controls.Add(Me.ShapeButton222)
        Me.ShapePanel.Controls.Add(Me.ShapeButton232)
        Me.ShapePanel.Controls.Add(Me.ShapeButton242)
        Me.ShapePanel.Controls.Add(Me.ShapeButton252)
        Me.ShapePanel.Controls.Add(Me.ShapeButton262)
        Me.ShapePanel.Controls.Add(Me.ShapeButton272)
        Me.ShapePanel.Controls.Add(Me.ShapeButton282)
        Me.ShapePanel.Controls.Add(Me.ShapeSpinBox)
        Me.ShapePanel.Controls.Add(Me.ShapeButton292)
        Me.ShapePanel.Controls.Add(Me.ShapeButton302)
        Me.ShapePanel.Controls.Add(Me.ShapeButton312)
        Me.ShapePanel.Controls.Add(Me.ShapeButton322)
        Me.ShapePanel.Controls.Add(Me.ShapeButton332)
        Me.ShapePanel.Controls.Add(Me.ShapeButton342)
        Me.ShapePanel.Controls.Add(Me.ShapeButton352)
        Me.ShapePanel.Controls.Add(Me.ShapeButton362)
        Me.ShapePanel.Controls.Add(Me.ShapeButton372)
        Me.ShapePanel.Controls.Add(Me.ShapeButton382)
        Me.ShapePanel.Controls.Add(Me.ShapeButton392)
        Me.ShapePanel.Controls.Add(Me.ShapeButton402)
        Me.ShapePanel.Controls.Add(Me.ShapeButton412)
        Me.ShapePanel.Controls.Add(Me.ShapeButton422)
        Me.ShapePanel.Controls.Add(Me.ShapeButton432)
        Me.ShapePanel.Controls.Add(Me.ShapeButton442)
        Me.ShapePanel.Controls.Add(Me.ShapeButton452)
        Me.ShapePanel.Controls.Add(Me.ShapeButton462)
        Me.ShapePanel.Controls.Add(Me.ShapeButton472)
        Me.ShapePanel.Controls.Add(Me.ShapeButton482)
        Me.ShapePanel.Controls.Add(Me.ShapeButton492)
        Me.ShapePanel.Controls.Add(Me.ShapeButton502)
        Me.ShapePanel.Controls.Add(Me.ShapeButton512)
        Me.ShapePanel.Controls.Add(Me.ShapeButton522)
        Me.ShapePanel.Controls.Add(Me.ShapeButton532)
        Me.ShapePanel.Controls.Add(Me.ShapeButton542)
        Me.ShapePanel.Controls.Add(Me.ShapeButton552)
        Me.ShapePanel.Controls.Add(Me.ShapeButton562)
        Me.ShapePanel.Controls.Add(Me.ShapeButton572)
        Me.ShapePanel.Controls.Add(Me.ShapeButton582)
        Me.ShapePanel.Controls.Add(Me.ShapeButton592)
        Me.ShapePanel.Controls.Add(Me.ShapeButton602)
        Me.ShapePanel.Controls.Add(Me.ShapeButton612)
        Me.ShapePanel.Controls.Add(Me.ShapeButton622)
        Me.ShapePanel.Controls.Add(Me.ShapeButton632)
        Me.ShapePanel.Controls.Add(Me.ShapeButton642)
        Me.ShapePanel.Controls.Add(Me.ShapeButton652)
        Me.ShapePanel.Controls.Add(Me.ShapeButton662)
        Me.ShapePanel.Controls.Add(Me.ShapeButton672)
        Me.ShapePanel.Controls.Add(Me.ShapeButton682)
        Me.ShapePanel.Controls.Add(Me.ShapeButton692)
        Me.ShapePanel.Controls.Add(Me.ShapeButton702)
        Me.ShapePanel.Controls.Add(Me.ShapeButton712)
        Me.ShapePanel.Controls.Add(Me.ShapeButton722)
        Me.ShapePanel.Controls.Add(Me.ShapeButton732)
        Me.ShapePanel.Controls.Add(Me.ShapeButton742)
        Me.ShapePanel.Controls.Add(Me.ShapeButton752)
        Me.ShapePanel.Controls.Add(Me.ShapeButton76)
        Me.ShapePanel.Controls.Add(Me.ShapeButton77)
        Me.ShapePanel.Controls.Add(Me.ShapeButton78)
        Me.ShapePanel.Controls.Add(Me.ShapeButton013)
        Me.ShapePanel.Controls.Add(Me.ShapeButton023)
        Me.ShapePanel.Controls.Add(Me.ShapeButton032)
        Me.ShapePanel.Controls.Add(Me.ShapeButton043)
        Me.ShapePanel.Controls.Add(Me.ShapeButton053)
        Me.ShapePanel.Controls.Add(Me.ShapeButton063)
        Me.ShapePanel.Controls.Add(Me.ShapeButton073)
        Me.ShapePanel.Controls.Add(Me.ShapeButton083)
        Me.ShapePanel.Controls.Add(Me.ShapeButton093)
        Me.ShapePanel.Controls.Add(Me.ShapeButton103)
        Me.ShapePanel.Controls.Add(Me.ShapeButton113)
        Me.ShapePanel.Controls.Add(Me.ShapeButton123)
        Me.ShapePanel.Controls.Add(Me.ShapeButton133)
        Me.ShapePanel.Controls.Add(Me.ShapeButton143)
        Me.ShapePanel.Controls.Add(Me.ShapeButton153)
        Me.ShapePanel.Controls.Add(Me.ShapeButton163)
        Me.ShapePanel.Controls.Add(Me.ShapeButton173)
        Me.ShapePanel.Controls.Add(Me.ShapeButton183)
        Me.ShapePanel.Controls.Add(Me.ShapeButton193)
        Me.ShapePanel.Controls.Add(Me.ShapeButton203)
        Me.ShapePanel.Controls.Add(Me.ShapeButton213)
        Me.ShapePanel.Controls.Add(Me.ShapeButton223)
        Me.ShapePanel.Controls.Add(Me.ShapeButton233)
        Me.ShapePanel.Controls.Add(Me.ShapeButton243)
        Me.ShapePanel.Controls.Add(Me.ShapeButton253)
        Me.ShapePanel.Controls.Add(Me.ShapeButton263)
        Me.ShapePanel.Controls.Add(Me.ShapeButton273)
        Me.ShapePanel.Controls.Add(Me.ShapeButton283)
        Me.ShapePanel.Controls.Add(Me.ShapeButton293)
        Me.ShapePanel.Controls.Add(Me.ShapeButton303)
        Me.ShapePanel.Controls.Add(Me.ShapeButton313)
        Me.ShapePanel.Controls.Add(Me.ShapeButton323)
        Me.ShapePanel.Controls.Add(Me.ShapeButton333)
        Me.ShapePanel.Controls.Add(Me.ShapeButton343)
        Me.ShapePanel.Controls.Add(Me.ShapeButton353)
        Me.ShapePanel.Controls.Add(Me.ShapeButton363)
        Me.ShapePanel.Controls.Add(Me.ShapeButton373)
        Me.ShapePanel.Controls.Add(Me.ShapeButton383)
        Me.ShapePanel.Controls.Add(Me.ShapeButton393)
        Me.ShapePanel.Controls.Add(Me.ShapeButton403)
        Me.ShapePanel.Controls.Add(Me.ShapeButton413)
        Me.ShapePanel.Controls.Add(Me.ShapeButton423)
        Me.ShapePanel.Controls.Add(Me.ShapeButton433)
        Me.ShapePanel.Controls.Add(Me.ShapeButton443)
        Me.ShapePanel.Controls.Add(Me.ShapeButton453)
        Me.ShapePanel.Controls.Add(Me.ShapeButton463)
        Me.ShapePanel.Controls.Add(Me.ShapeButton473)
        Me.ShapePanel.Controls.Add(Me.ShapeButton483)
        Me.ShapePanel.Controls.Add(Me.ShapeButton493)
        Me.ShapePanel.Controls.Add(Me.ShapeButton503)
        Me.ShapePanel.Controls.Add(Me.ShapeButton513)
        Me.ShapePanel.Controls.Add(Me.ShapeButton523)
        Me.ShapePanel.Controls.Add(Me.ShapeButton533)
        Me.ShapePanel.Controls.Add(Me.ShapeButton543)
        Me.ShapePanel.Controls.Add(Me.ShapeButton553)
        Me.ShapePanel.Controls.Add(Me.ShapeButton563)
        Me.ShapePanel.Controls.Add(Me.ShapeButton573)
        Me.ShapePanel.Controls.Add(Me.ShapeButton583)
        Me.ShapePanel.Controls.Add(Me.ShapeButton593)
        Me.ShapePanel.Controls.Add(Me.ShapeButton603)
        Me.ShapePanel.Controls.Add(Me.ShapeButton613)
        Me.ShapePanel.Controls.Add(Me.ShapeButton623)
        Me.ShapePanel.Controls.Add(Me.ShapeButton633)
        Me.ShapePanel.Controls.Add(Me.ShapeButton643)
        Me.ShapePanel.Controls.Add(Me.ShapeButton653)
        Me.ShapePanel.Controls.Add(Me.ShapeButton663)
        Me.ShapePanel.Controls.Add(Me.ShapeButton673)
        Me.ShapePanel.Controls.Add(Me.ShapeButton683)
        Me.ShapePanel.Controls.Add(Me.ShapeButton693)
        Me.ShapePanel.Controls.Add(Me.ShapeButton703)
        Me.ShapePanel.Controls.Add(Me.ShapeButton713)
        Me.ShapePanel.Controls.Add(Me.ShapeButton723)
        Me.ShapePanel.Controls.Add(Me.ShapeButton733)
        Me.ShapePanel.Controls.Add(Me.ShapeButton743)
        Me.ShapePanel.Controls.Add(Me.ShapeButton753)
        Me.ShapePanel.Controls.Add(Me.ShapeButton762)
        Me.ShapePanel.Controls.Add(Me.ShapeButton772)
        Me.ShapePanel.Controls.Add(Me.ShapeButton782)
        Me.ShapePanel.Controls.Add(Me.ShapeButton79)
        Me.ShapePanel.Controls.Add(Me.ShapeButton80)
        Me.ShapePanel.Controls.Add(Me.ShapeButton81)
        Me.ShapePanel.Controls.Add(Me.ShapeTextBox)
        Me.ShapePanel.Controls.Add(Me.ShapeButton01)
        Me.ShapePanel.Controls.Add(Me.ShapeButton02)
        Me.ShapePanel.Controls.Add(Me.ShapeComboBox)
        Me.ShapePanel.Controls.Add(Me.ShapeButton04)
        Me.ShapePanel.Controls.Add(Me.ShapeButton05)
        Me.ShapePanel.Controls.Add(Me.ShapeButton06)
        Me.ShapePanel.Controls.Add(Me.ShapeButton07)
        Me.ShapePanel.Controls.Add(Me.ShapeButton08)
        Me.ShapePanel.Controls.Add(Me.ShapeButton09)
        Me.ShapePanel.Controls.Add(Me.ShapeButton10)
        Me.ShapePanel.Controls.Add(Me.ShapeButton11)
        Me.ShapePanel.Controls.Add(Me.ShapeButton12)
        Me.ShapePanel.Controls.Add(Me.ShapeButton13)
        Me.ShapePanel.Controls.Add(Me.ShapeButton14)
        Me.ShapePanel.Controls.Add(Me.ShapeButton15)
        Me.ShapePanel.Controls.Add(Me.ShapeButton16)
        Me.ShapePanel.Controls.Add(Me.ShapeButton17)
        Me.ShapePanel.Controls.Add(Me.ShapeButton18)
        Me.ShapePanel.Controls.Add(Me.ShapeButton19)
        Me.ShapePanel.Controls.Add(Me.ShapeButton20)
        Me.ShapePanel.Controls.Add(Me.ShapeButton21)
        Me.ShapePanel.Controls.Add(Me.ShapeButton22)
        Me.ShapePanel.Controls.Add(Me.ShapeButton23)
        Me.ShapePanel.Controls.Add(Me.ShapeButton24)
        Me.ShapePanel.Controls.Add(Me.ShapeButton25)
        Me.ShapePanel.Controls.Add(Me.ShapeButton26)
        Me.ShapePanel.Controls.Add(Me.ShapeButton27)
        Me.ShapePanel.Controls.Add(Me.ShapeButton28)
        Me.ShapePanel.Controls.Add(Me.ShapeButton29)
        Me.ShapePanel.Controls.Add(Me.ShapeButton30)
        Me.ShapePanel.Controls.Add(Me.ShapeButton31)
        Me.ShapePanel.Controls.Add(Me.ShapeButton32)
        Me.ShapePanel.Controls.Add(Me.ShapeButton33)
        Me.ShapePanel.Controls.Add(Me.ShapeButton34)
        Me.ShapePanel.Controls.Add(Me.ShapeButton35)
        Me.ShapePanel.Controls.Add(Me.ShapeButton36)
        Me.ShapePanel.Controls.Add(Me.ShapeButton37)
        Me.ShapePanel.Controls.Add(Me.ShapeButton38)
        Me.ShapePanel.Controls.Add(Me.ShapeButton39)
        Me.ShapePanel.Controls.Add(Me.ShapeButton40)
        Me.ShapePanel.Controls.Add(Me.ShapeButton41)
        Me.ShapePanel.Controls.Add(Me.ShapeButton42)
        Me.ShapePanel.Controls.Add(Me.ShapeButton43)
        Me.ShapePanel.Controls.Add(Me.ShapeButton44)
        Me.ShapePanel.Controls.Add(Me.ShapeButton45)
        Me.ShapePanel.Controls.Add(Me.ShapeButton46)
        Me.ShapePanel.Controls.Add(Me.ShapeButton47)
        Me.ShapePanel.Controls.Add(Me.ShapeButton48)
        Me.ShapePanel.Controls.Add(Me.ShapeButton49)
        Me.ShapePanel.Controls.Add(Me.ShapeButton50)
        Me.ShapePanel.Controls.Add(Me.ShapeButton51)
        Me.ShapePanel.Controls.Add(Me.ShapeButton52)
        Me.ShapePanel.Controls.Add(Me.ShapeButton53)
        Me.ShapePanel.Controls.Add(Me.ShapeButton54)
        Me.ShapePanel.Controls.Add(Me.ShapeButton55)
        Me.ShapePanel.Controls.Add(Me.ShapeButton56)
        Me.ShapePanel.Controls.Add(Me.ShapeButton57)
        Me.ShapePanel.Controls.Add(Me.ShapeButton58)
        Me.ShapePanel.Controls.Add(Me.ShapeButton59)
        Me.ShapePanel.Controls.Add(Me.ShapeButton60)
        Me.ShapePanel.Controls.Add(Me.ShapeButton61)
        Me.ShapePanel.Controls.Add(Me.ShapeButton62)
        Me.ShapePanel.Controls.Add(Me.ShapeButton63)
        Me.ShapePanel.Controls.Add(Me.ShapeButton64)
        Me.ShapePanel.Controls.Add(Me.ShapeButton65)
        Me.ShapePanel.Controls.Add(Me.ShapeButton66)
        Me.ShapePanel.Controls.Add(Me.ShapeButton67)
        Me.ShapePanel.Controls.Add(Me.ShapeButton68)
        Me.ShapePanel.Controls.Add(Me.ShapeButton69)
        Me.ShapePanel.Controls.Add(Me.ShapeButton70)
        Me.ShapePanel.Controls.Add(Me.ShapeButton71)
        Me.ShapePanel.Controls.Add(Me.ShapeButton72)
        Me.ShapePanel.Controls.Add(Me.ShapeButton73)
        Me.ShapePanel.Controls.Add(Me.ShapeButton74)
        Me.ShapePanel.Controls.Add(Me.ShapeButton75)
        Me.ShapePanel.Location = New System.Drawing.Point(10, 70)
        Me.ShapePanel.Name = "ShapePanel"
        Me.ShapePanel.Size = New System.Drawing.Size(518, 1550)
        Me.ShapePanel.TabIndex = 0
        '
        'ShapeButton012
        '
        Me.ShapeButton012.Location = New System.Drawing.Point(10, 10)
        Me.ShapeButton012.Name = "ShapeButton012"
        Me.ShapeButton012.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton012.TabIndex = 0
        Me.ShapeButton012.UseVisualStyleBackColor = True
        '
        'ShapeButton022
        '
        Me.ShapeButton022.Location = New System.Drawing.Point(106, 10)
        Me.ShapeButton022.Name = "ShapeButton022"
        Me.ShapeButton022.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton022.TabIndex = 1
        Me.ShapeButton022.UseVisualStyleBackColor = True
        '
        'ShapeButton03
        '
        Me.ShapeButton03.Location = New System.Drawing.Point(202, 10)
        Me.ShapeButton03.Name = "ShapeButton03"
        Me.ShapeButton03.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton03.TabIndex = 2
        Me.ShapeButton03.UseVisualStyleBackColor = True
        '
        'ShapeButton042
        '
        Me.ShapeButton042.Location = New System.Drawing.Point(298, 10)
        Me.ShapeButton042.Name = "ShapeButton042"
        Me.ShapeButton042.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton042.TabIndex = 3
        Me.ShapeButton042.UseVisualStyleBackColor = True
        '
        'ShapeButton052
        '
        Me.ShapeButton052.Location = New System.Drawing.Point(394, 10)
        Me.ShapeButton052.Name = "ShapeButton052"
        Me.ShapeButton052.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton052.TabIndex = 4
        Me.ShapeButton052.UseVisualStyleBackColor = True
        '
        'ShapeButton062
        '
        Me.ShapeButton062.Location = New System.Drawing.Point(10, 42)
        Me.ShapeButton062.Name = "ShapeButton062"
        Me.ShapeButton062.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton062.TabIndex = 5
        Me.ShapeButton062.UseVisualStyleBackColor = True
        '
        'ShapeButton072
        '
        Me.ShapeButton072.Location = New System.Drawing.Point(106, 42)
        Me.ShapeButton072.Name = "ShapeButton072"
        Me.ShapeButton072.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton072.TabIndex = 6
        Me.ShapeButton072.UseVisualStyleBackColor = True
        '
        'ShapeButton082
        '
        Me.ShapeButton082.Location = New System.Drawing.Point(202, 42)
        Me.ShapeButton082.Name = "ShapeButton082"
        Me.ShapeButton082.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton082.TabIndex = 7
        Me.ShapeButton082.UseVisualStyleBackColor = True
        '
        'ShapeButton092
        '
        Me.ShapeButton092.Location = New System.Drawing.Point(298, 42)
        Me.ShapeButton092.Name = "ShapeButton092"
        Me.ShapeButton092.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton092.TabIndex = 8
        Me.ShapeButton092.UseVisualStyleBackColor = True
        '
        'ShapeButton102
        '
        Me.ShapeButton102.Location = New System.Drawing.Point(394, 42)
        Me.ShapeButton102.Name = "ShapeButton102"
        Me.ShapeButton102.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton102.TabIndex = 9
        Me.ShapeButton102.UseVisualStyleBackColor = True
        '
        'ShapeButton112
        '
        Me.ShapeButton112.Location = New System.Drawing.Point(10, 74)
        Me.ShapeButton112.Name = "ShapeButton112"
        Me.ShapeButton112.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton112.TabIndex = 10
        Me.ShapeButton112.UseVisualStyleBackColor = True
        '
        'ShapeButton122
        '
        Me.ShapeButton122.Location = New System.Drawing.Point(106, 74)
        Me.ShapeButton122.Name = "ShapeButton122"
        Me.ShapeButton122.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton122.TabIndex = 11
        Me.ShapeButton122.UseVisualStyleBackColor = True
        '
        'ShapeButton132
        '
        Me.ShapeButton132.Location = New System.Drawing.Point(202, 74)
        Me.ShapeButton132.Name = "ShapeButton132"
        Me.ShapeButton132.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton132.TabIndex = 12
        Me.ShapeButton132.UseVisualStyleBackColor = True
        '
        'ShapeButton142
        '
        Me.ShapeButton142.Location = New System.Drawing.Point(298, 74)
        Me.ShapeButton142.Name = "ShapeButton142"
        Me.ShapeButton142.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton142.TabIndex = 13
        Me.ShapeButton142.UseVisualStyleBackColor = True
        '
        'ShapeButton152
        '
        Me.ShapeButton152.Location = New System.Drawing.Point(394, 74)
        Me.ShapeButton152.Name = "ShapeButton152"
        Me.ShapeButton152.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton152.TabIndex = 14
        Me.ShapeButton152.UseVisualStyleBackColor = True
        '
        'ShapeButton162
        '
        Me.ShapeButton162.Location = New System.Drawing.Point(10, 106)
        Me.ShapeButton162.Name = "ShapeButton162"
        Me.ShapeButton162.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton162.TabIndex = 15
        Me.ShapeButton162.UseVisualStyleBackColor = True
        '
        'ShapeButton172
        '
        Me.ShapeButton172.Location = New System.Drawing.Point(106, 106)
        Me.ShapeButton172.Name = "ShapeButton172"
        Me.ShapeButton172.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton172.TabIndex = 16
        Me.ShapeButton172.UseVisualStyleBackColor = True
        '
        'ShapeButton182
        '
        Me.ShapeButton182.Location = New System.Drawing.Point(202, 106)
        Me.ShapeButton182.Name = "ShapeButton182"
        Me.ShapeButton182.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton182.TabIndex = 17
        Me.ShapeButton182.UseVisualStyleBackColor = True
        '
        'ShapeButton192
        '
        Me.ShapeButton192.Location = New System.Drawing.Point(298, 106)
        Me.ShapeButton192.Name = "ShapeButton192"
        Me.ShapeButton192.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton192.TabIndex = 18
        Me.ShapeButton192.UseVisualStyleBackColor = True
        '
        'ShapeButton202
        '
        Me.ShapeButton202.Location = New System.Drawing.Point(394, 106)
        Me.ShapeButton202.Name = "ShapeButton202"
        Me.ShapeButton202.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton202.TabIndex = 19
        Me.ShapeButton202.UseVisualStyleBackColor = True
        '
        'ShapeButton212
        '
        Me.ShapeButton212.Location = New System.Drawing.Point(10, 138)
        Me.ShapeButton212.Name = "ShapeButton212"
        Me.ShapeButton212.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton212.TabIndex = 20
        Me.ShapeButton212.UseVisualStyleBackColor = True
        '
        'ShapeButton222
        '
        Me.ShapeButton222.Location = New System.Drawing.Point(106, 138)
        Me.ShapeButton222.Name = "ShapeButton222"
        Me.ShapeButton222.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton222.TabIndex = 21
        Me.ShapeButton222.UseVisualStyleBackColor = True
        '
        'ShapeButton232
        '
        Me.ShapeButton232.Location = New System.Drawing.Point(202, 138)
        Me.ShapeButton232.Name = "ShapeButton232"
        Me.ShapeButton232.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton232.TabIndex = 22
        Me.ShapeButton232.UseVisualStyleBackColor = True
        '
        'ShapeButton242
        '
        Me.ShapeButton242.Location = New System.Drawing.Point(298, 138)
        Me.ShapeButton242.Name = "ShapeButton242"
        Me.ShapeButton242.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton242.TabIndex = 23
        Me.ShapeButton242.UseVisualStyleBackColor = True
        '
        'ShapeButton252
        '
        Me.ShapeButton252.Location = New System.Drawing.Point(394, 138)
        Me.ShapeButton252.Name = "ShapeButton252"
        Me.ShapeButton252.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton252.TabIndex = 24
        Me.ShapeButton252.UseVisualStyleBackColor = True
        '
        'ShapeButton262
        '
        Me.ShapeButton262.Location = New System.Drawing.Point(10, 170)
        Me.ShapeButton262.Name = "ShapeButton262"
        Me.ShapeButton262.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton262.TabIndex = 25
        Me.ShapeButton262.UseVisualStyleBackColor = True
        '
        'ShapeButton272
        '
        Me.ShapeButton272.Location = New System.Drawing.Point(106, 170)
        Me.ShapeButton272.Name = "ShapeButton272"
        Me.ShapeButton272.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton272.TabIndex = 26
        Me.ShapeButton272.UseVisualStyleBackColor = True
        '
        'ShapeButton282
        '
        Me.ShapeButton282.Location = New System.Drawing.Point(202, 170)
        Me.ShapeButton282.Name = "ShapeButton282"
        Me.ShapeButton282.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton282.TabIndex = 27
        Me.ShapeButton282.UseVisualStyleBackColor = True
        '
        'ShapeSpinBox
        '
        Me.ShapeSpinBox.Location = New System.Drawing.Point(298, 170)
        Me.ShapeSpinBox.Name = "ShapeSpinBox"
        Me.ShapeSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.ShapeSpinBox.TabIndex = 28
        '
        'ShapeButton292
        '
        Me.ShapeButton292.Location = New System.Drawing.Point(374, 170)
        Me.ShapeButton292.Name = "ShapeButton292"
        Me.ShapeButton292.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton292.TabIndex = 29
        Me.ShapeButton292.UseVisualStyleBackColor = True
        '
        'ShapeButton302
        '
        Me.ShapeButton302.Location = New System.Drawing.Point(10, 202)
        Me.ShapeButton302.Name = "ShapeButton302"
        Me.ShapeButton302.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton302.TabIndex = 30
        Me.ShapeButton302.UseVisualStyleBackColor = True
        '
        'ShapeButton312
        '
        Me.ShapeButton312.Location = New System.Drawing.Point(106, 202)
        Me.ShapeButton312.Name = "ShapeButton312"
        Me.ShapeButton312.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton312.TabIndex = 31
        Me.ShapeButton312.UseVisualStyleBackColor = True
        '
        'ShapeButton322
        '
        Me.ShapeButton322.Location = New System.Drawing.Point(202, 202)
        Me.ShapeButton322.Name = "ShapeButton322"
        Me.ShapeButton322.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton322.TabIndex = 32
        Me.ShapeButton322.UseVisualStyleBackColor = True
        '
        'ShapeButton332
        '
        Me.ShapeButton332.Location = New System.Drawing.Point(298, 202)
        Me.ShapeButton332.Name = "ShapeButton332"
        Me.ShapeButton332.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton332.TabIndex = 33
        Me.ShapeButton332.UseVisualStyleBackColor = True
        '
        'ShapeButton342
        '
        Me.ShapeButton342.Location = New System.Drawing.Point(394, 202)
        Me.ShapeButton342.Name = "ShapeButton342"
        Me.ShapeButton342.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton342.TabIndex = 34
        Me.ShapeButton342.UseVisualStyleBackColor = True
        '
        'ShapeButton352
        '
        Me.ShapeButton352.Location = New System.Drawing.Point(10, 234)
        Me.ShapeButton352.Name = "ShapeButton352"
        Me.ShapeButton352.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton352.TabIndex = 35
        Me.ShapeButton352.UseVisualStyleBackColor = True
        '
        'ShapeButton362
        '
        Me.ShapeButton362.Location = New System.Drawing.Point(106, 234)
        Me.ShapeButton362.Name = "ShapeButton362"
        Me.ShapeButton362.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton362.TabIndex = 36
        Me.ShapeButton362.UseVisualStyleBackColor = True
        '
        'ShapeButton372
        '
        Me.ShapeButton372.Location = New System.Drawing.Point(202, 234)
        Me.ShapeButton372.Name = "ShapeButton372"
        Me.ShapeButton372.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton372.TabIndex = 37
        Me.ShapeButton372.UseVisualStyleBackColor = True
        '
        'ShapeButton382
        '
        Me.ShapeButton382.Location = New System.Drawing.Point(298, 234)
        Me.ShapeButton382.Name = "ShapeButton382"
        Me.ShapeButton382.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton382.TabIndex = 38
        Me.ShapeButton382.UseVisualStyleBackColor = True
        '
        'ShapeButton392
        '
        Me.ShapeButton392.Location = New System.Drawing.Point(394, 234)
        Me.ShapeButton392.Name = "ShapeButton392"
        Me.ShapeButton392.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton392.TabIndex = 39
        Me.ShapeButton392.UseVisualStyleBackColor = True
        '
        'ShapeButton402
        '
        Me.ShapeButton402.Location = New System.Drawing.Point(10, 266)
        Me.ShapeButton402.Name = "ShapeButton402"
        Me.ShapeButton402.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton402.TabIndex = 40
        Me.ShapeButton402.UseVisualStyleBackColor = True
        '
        'ShapeButton412
        '
        Me.ShapeButton412.Location = New System.Drawing.Point(106, 266)
        Me.ShapeButton412.Name = "ShapeButton412"
        Me.ShapeButton412.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton412.TabIndex = 41
        Me.ShapeButton412.UseVisualStyleBackColor = True
        '
        'ShapeButton422
        '
        Me.ShapeButton422.Location = New System.Drawing.Point(202, 266)
        Me.ShapeButton422.Name = "ShapeButton422"
        Me.ShapeButton422.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton422.TabIndex = 42
        Me.ShapeButton422.UseVisualStyleBackColor = True
        '
        'ShapeButton432
        '
        Me.ShapeButton432.Location = New System.Drawing.Point(298, 266)
        Me.ShapeButton432.Name = "ShapeButton432"
        Me.ShapeButton432.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton432.TabIndex = 43
        Me.ShapeButton432.UseVisualStyleBackColor = True
        '
        'ShapeButton442
        '
        Me.ShapeButton442.Location = New System.Drawing.Point(394, 266)
        Me.ShapeButton442.Name = "ShapeButton442"
        Me.ShapeButton442.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton442.TabIndex = 44
        Me.ShapeButton442.UseVisualStyleBackColor = True
        '
        'ShapeButton452
        '
        Me.ShapeButton452.Location = New System.Drawing.Point(10, 298)
        Me.ShapeButton452.Name = "ShapeButton452"
        Me.ShapeButton452.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton452.TabIndex = 45
        Me.ShapeButton452.UseVisualStyleBackColor = True
        '
        'ShapeButton462
        '
        Me.ShapeButton462.Location = New System.Drawing.Point(106, 298)
        Me.ShapeButton462.Name = "ShapeButton462"
        Me.ShapeButton462.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton462.TabIndex = 46
        Me.ShapeButton462.UseVisualStyleBackColor = True
        '
        'ShapeButton472
        '
        Me.ShapeButton472.Location = New System.Drawing.Point(202, 298)
        Me.ShapeButton472.Name = "ShapeButton472"
        Me.ShapeButton472.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton472.TabIndex = 47
        Me.ShapeButton472.UseVisualStyleBackColor = True
        '
        'ShapeButton482
        '
        Me.ShapeButton482.Location = New System.Drawing.Point(298, 298)
        Me.ShapeButton482.Name = "ShapeButton482"
        Me.ShapeButton482.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton482.TabIndex = 48
        Me.ShapeButton482.UseVisualStyleBackColor = True
        '
        'ShapeButton492
        '
        Me.ShapeButton492.Location = New System.Drawing.Point(394, 298)
        Me.ShapeButton492.Name = "ShapeButton492"
        Me.ShapeButton492.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton492.TabIndex = 49
        Me.ShapeButton492.UseVisualStyleBackColor = True
        '
        'ShapeButton502
        '
        Me.ShapeButton502.Location = New System.Drawing.Point(10, 330)
        Me.ShapeButton502.Name = "ShapeButton502"
        Me.ShapeButton502.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton502.TabIndex = 50
        Me.ShapeButton502.UseVisualStyleBackColor = True
        '
        'ShapeButton512
        '
        Me.ShapeButton512.Location = New System.Drawing.Point(106, 330)
        Me.ShapeButton512.Name = "ShapeButton512"
        Me.ShapeButton512.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton512.TabIndex = 51
        Me.ShapeButton512.UseVisualStyleBackColor = True
        '
        'ShapeButton522
        '
        Me.ShapeButton522.Location = New System.Drawing.Point(202, 330)
        Me.ShapeButton522.Name = "ShapeButton522"
        Me.ShapeButton522.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton522.TabIndex = 52
        Me.ShapeButton522.UseVisualStyleBackColor = True
        '
        'ShapeButton532
        '
        Me.ShapeButton532.Location = New System.Drawing.Point(298, 330)
        Me.ShapeButton532.Name = "ShapeButton532"
        Me.ShapeButton532.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton532.TabIndex = 53
        Me.ShapeButton532.UseVisualStyleBackColor = True
        '
        'ShapeButton542
        '
        Me.ShapeButton542.Location = New System.Drawing.Point(394, 330)
        Me.ShapeButton542.Name = "ShapeButton542"
        Me.ShapeButton542.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton542.TabIndex = 54
        Me.ShapeButton542.UseVisualStyleBackColor = True
        '
        'ShapeButton552
        '
        Me.ShapeButton552.Location = New System.Drawing.Point(10, 362)
        Me.ShapeButton552.Name = "ShapeButton552"
        Me.ShapeButton552.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton552.TabIndex = 55
        Me.ShapeButton552.UseVisualStyleBackColor = True
        '
        'ShapeButton562
        '
        Me.ShapeButton562.Location = New System.Drawing.Point(106, 362)
        Me.ShapeButton562.Name = "ShapeButton562"
        Me.ShapeButton562.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton562.TabIndex = 56
        Me.ShapeButton562.UseVisualStyleBackColor = True
        '
        'ShapeButton572
        '
        Me.ShapeButton572.Location = New System.Drawing.Point(202, 362)
        Me.ShapeButton572.Name = "ShapeButton572"
        Me.ShapeButton572.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton572.TabIndex = 57
        Me.ShapeButton572.UseVisualStyleBackColor = True
        '
        'ShapeButton582
        '
        Me.ShapeButton582.Location = New System.Drawing.Point(298, 362)
        Me.ShapeButton582.Name = "ShapeButton582"
        Me.ShapeButton582.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton582.TabIndex = 58
        Me.ShapeButton582.UseVisualStyleBackColor = True
        '
        'ShapeButton592
        '
        Me.ShapeButton592.Location = New System.Drawing.Point(394, 362)
        Me.ShapeButton592.Name = "ShapeButton592"
        Me.ShapeButton592.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton592.TabIndex = 59
        Me.ShapeButton592.UseVisualStyleBackColor = True
        '
        'ShapeButton602
        '
        Me.ShapeButton602.Location = New System.Drawing.Point(10, 394)
        Me.ShapeButton602.Name = "ShapeButton602"
        Me.ShapeButton602.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton602.TabIndex = 60
        Me.ShapeButton602.UseVisualStyleBackColor = True
        '
        'ShapeButton612
        '
        Me.ShapeButton612.Location = New System.Drawing.Point(106, 394)
        Me.ShapeButton612.Name = "ShapeButton612"
        Me.ShapeButton612.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton612.TabIndex = 61
        Me.ShapeButton612.UseVisualStyleBackColor = True
        '
        'ShapeButton622
        '
        Me.ShapeButton622.Location = New System.Drawing.Point(202, 394)
        Me.ShapeButton622.Name = "ShapeButton622"
        Me.ShapeButton622.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton622.TabIndex = 62
        Me.ShapeButton622.UseVisualStyleBackColor = True
        '
        'ShapeButton632
        '
        Me.ShapeButton632.Location = New System.Drawing.Point(298, 394)
        Me.ShapeButton632.Name = "ShapeButton632"
        Me.ShapeButton632.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton632.TabIndex = 63
        Me.ShapeButton632.UseVisualStyleBackColor = True
        '
        'ShapeButton642
        '
        Me.ShapeButton642.Location = New System.Drawing.Point(394, 394)
        Me.ShapeButton642.Name = "ShapeButton642"
        Me.ShapeButton642.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton642.TabIndex = 64
        Me.ShapeButton642.UseVisualStyleBackColor = True
        '
        'ShapeButton652
        '
        Me.ShapeButton652.Location = New System.Drawing.Point(10, 426)
        Me.ShapeButton652.Name = "ShapeButton652"
        Me.ShapeButton652.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton652.TabIndex = 65
        Me.ShapeButton652.UseVisualStyleBackColor = True
        '
        'ShapeButton662
        '
        Me.ShapeButton662.Location = New System.Drawing.Point(106, 426)
        Me.ShapeButton662.Name = "ShapeButton662"
        Me.ShapeButton662.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton662.TabIndex = 66
        Me.ShapeButton662.UseVisualStyleBackColor = True
        '
        'ShapeButton672
        '
        Me.ShapeButton672.Location = New System.Drawing.Point(202, 426)
        Me.ShapeButton672.Name = "ShapeButton672"
        Me.ShapeButton672.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton672.TabIndex = 67
        Me.ShapeButton672.UseVisualStyleBackColor = True
        '
        'ShapeButton682
        '
        Me.ShapeButton682.Location = New System.Drawing.Point(298, 426)
        Me.ShapeButton682.Name = "ShapeButton682"
        Me.ShapeButton682.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton682.TabIndex = 68
        Me.ShapeButton682.UseVisualStyleBackColor = True
        '
        'ShapeButton692
        '
        Me.ShapeButton692.Location = New System.Drawing.Point(394, 426)
        Me.ShapeButton692.Name = "ShapeButton692"
        Me.ShapeButton692.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton692.TabIndex = 69
        Me.ShapeButton692.UseVisualStyleBackColor = True
        '
        'ShapeButton702
        '
        Me.ShapeButton702.Location = New System.Drawing.Point(10, 458)
        Me.ShapeButton702.Name = "ShapeButton702"
        Me.ShapeButton702.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton702.TabIndex = 70
        Me.ShapeButton702.UseVisualStyleBackColor = True
        '
        'ShapeButton712
        '
        Me.ShapeButton712.Location = New System.Drawing.Point(106, 458)
        Me.ShapeButton712.Name = "ShapeButton712"
        Me.ShapeButton712.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton712.TabIndex = 71
        Me.ShapeButton712.UseVisualStyleBackColor = True
        '
        'ShapeButton722
        '
        Me.ShapeButton722.Location = New System.Drawing.Point(202, 458)
        Me.ShapeButton722.Name = "ShapeButton722"
        Me.ShapeButton722.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton722.TabIndex = 72
        Me.ShapeButton722.UseVisualStyleBackColor = True
        '
        'ShapeButton732
        '
        Me.ShapeButton732.Location = New System.Drawing.Point(298, 458)
        Me.ShapeButton732.Name = "ShapeButton732"
        Me.ShapeButton732.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton732.TabIndex = 73
        Me.ShapeButton732.UseVisualStyleBackColor = True
        '
        'ShapeButton742
        '
        Me.ShapeButton742.Location = New System.Drawing.Point(394, 458)
        Me.ShapeButton742.Name = "ShapeButton742"
        Me.ShapeButton742.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton742.TabIndex = 74
        Me.ShapeButton742.UseVisualStyleBackColor = True
        '
        'ShapeButton752
        '
        Me.ShapeButton752.Location = New System.Drawing.Point(10, 490)
        Me.ShapeButton752.Name = "ShapeButton752"
        Me.ShapeButton752.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton752.TabIndex = 75
        Me.ShapeButton752.UseVisualStyleBackColor = True
        '
        'ShapeButton76
        '
        Me.ShapeButton76.Location = New System.Drawing.Point(106, 490)
        Me.ShapeButton76.Name = "ShapeButton76"
        Me.ShapeButton76.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton76.TabIndex = 76
        Me.ShapeButton76.UseVisualStyleBackColor = True
        '
        'ShapeButton77
        '
        Me.ShapeButton77.Location = New System.Drawing.Point(202, 490)
        Me.ShapeButton77.Name = "ShapeButton77"
        Me.ShapeButton77.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton77.TabIndex = 77
        Me.ShapeButton77.UseVisualStyleBackColor = True
        '
        'ShapeButton78
        '
        Me.ShapeButton78.Location = New System.Drawing.Point(298, 490)
        Me.ShapeButton78.Name = "ShapeButton78"
        Me.ShapeButton78.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton78.TabIndex = 78
        Me.ShapeButton78.UseVisualStyleBackColor = True
        '
        'ShapeButton013
        '
        Me.ShapeButton013.Location = New System.Drawing.Point(394, 490)
        Me.ShapeButton013.Name = "ShapeButton013"
        Me.ShapeButton013.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton013.TabIndex = 79
        Me.ShapeButton013.UseVisualStyleBackColor = True
        '
        'ShapeButton023
        '
        Me.ShapeButton023.Location = New System.Drawing.Point(10, 522)
        Me.ShapeButton023.Name = "ShapeButton023"
        Me.ShapeButton023.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton023.TabIndex = 80
        Me.ShapeButton023.UseVisualStyleBackColor = True
        '
        'ShapeButton032
        '
        Me.ShapeButton032.Location = New System.Drawing.Point(106, 522)
        Me.ShapeButton032.Name = "ShapeButton032"
        Me.ShapeButton032.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton032.TabIndex = 81
        Me.ShapeButton032.UseVisualStyleBackColor = True
        '
        'ShapeButton043
        '
        Me.ShapeButton043.Location = New System.Drawing.Point(202, 522)
        Me.ShapeButton043.Name = "ShapeButton043"
        Me.ShapeButton043.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton043.TabIndex = 82
        Me.ShapeButton043.UseVisualStyleBackColor = True
        '
        'ShapeButton053
        '
        Me.ShapeButton053.Location = New System.Drawing.Point(298, 522)
        Me.ShapeButton053.Name = "ShapeButton053"
        Me.ShapeButton053.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton053.TabIndex = 83
        Me.ShapeButton053.UseVisualStyleBackColor = True
        '
        'ShapeButton063
        '
        Me.ShapeButton063.Location = New System.Drawing.Point(394, 522)
        Me.ShapeButton063.Name = "ShapeButton063"
        Me.ShapeButton063.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton063.TabIndex = 84
        Me.ShapeButton063.UseVisualStyleBackColor = True
        '
        'ShapeButton073
        '
        Me.ShapeButton073.Location = New System.Drawing.Point(10, 554)
        Me.ShapeButton073.Name = "ShapeButton073"
        Me.ShapeButton073.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton073.TabIndex = 85
        Me.ShapeButton073.UseVisualStyleBackColor = True
        '
        'ShapeButton083
        '
        Me.ShapeButton083.Location = New System.Drawing.Point(106, 554)
        Me.ShapeButton083.Name = "ShapeButton083"
        Me.ShapeButton083.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton083.TabIndex = 86
        Me.ShapeButton083.UseVisualStyleBackColor = True
        '
        'ShapeButton093
        '
        Me.ShapeButton093.Location = New System.Drawing.Point(202, 554)
        Me.ShapeButton093.Name = "ShapeButton093"
        Me.ShapeButton093.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton093.TabIndex = 87
        Me.ShapeButton093.UseVisualStyleBackColor = True
        '
        'ShapeButton103
        '
        Me.ShapeButton103.Location = New System.Drawing.Point(298, 554)
        Me.ShapeButton103.Name = "ShapeButton103"
        Me.ShapeButton103.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton103.TabIndex = 88
        Me.ShapeButton103.UseVisualStyleBackColor = True
        '
        'ShapeButton113
        '
        Me.ShapeButton113.Location = New System.Drawing.Point(394, 554)
        Me.ShapeButton113.Name = "ShapeButton113"
        Me.ShapeButton113.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton113.TabIndex = 89
        Me.ShapeButton113.UseVisualStyleBackColor = True
        '
        'ShapeButton123
        '
        Me.ShapeButton123.Location = New System.Drawing.Point(10, 586)
        Me.ShapeButton123.Name = "ShapeButton123"
        Me.ShapeButton123.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton123.TabIndex = 90
        Me.ShapeButton123.UseVisualStyleBackColor = True
        '
        'ShapeButton133
        '
        Me.ShapeButton133.Location = New System.Drawing.Point(106, 586)
        Me.ShapeButton133.Name = "ShapeButton133"
        Me.ShapeButton133.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton133.TabIndex = 91
        Me.ShapeButton133.UseVisualStyleBackColor = True
        '
        'ShapeButton143
        '
        Me.ShapeButton143.Location = New System.Drawing.Point(202, 586)
        Me.ShapeButton143.Name = "ShapeButton143"
        Me.ShapeButton143.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton143.TabIndex = 92
        Me.ShapeButton143.UseVisualStyleBackColor = True
        '
        'ShapeButton153
        '
        Me.ShapeButton153.Location = New System.Drawing.Point(298, 586)
        Me.ShapeButton153.Name = "ShapeButton153"
        Me.ShapeButton153.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton153.TabIndex = 93
        Me.ShapeButton153.UseVisualStyleBackColor = True
        '
        'ShapeButton163
        '
        Me.ShapeButton163.Location = New System.Drawing.Point(394, 586)
        Me.ShapeButton163.Name = "ShapeButton163"
        Me.ShapeButton163.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton163.TabIndex = 94
        Me.ShapeButton163.UseVisualStyleBackColor = True
        '
        'ShapeButton173
        '
        Me.ShapeButton173.Location = New System.Drawing.Point(10, 618)
        Me.ShapeButton173.Name = "ShapeButton173"
        Me.ShapeButton173.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton173.TabIndex = 95
        Me.ShapeButton173.UseVisualStyleBackColor = True
        '
        'ShapeButton183
        '
        Me.ShapeButton183.Location = New System.Drawing.Point(106, 618)
        Me.ShapeButton183.Name = "ShapeButton183"
        Me.ShapeButton183.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton183.TabIndex = 96
        Me.ShapeButton183.UseVisualStyleBackColor = True
        '
        'ShapeButton193
        '
        Me.ShapeButton193.Location = New System.Drawing.Point(202, 618)
        Me.ShapeButton193.Name = "ShapeButton193"
        Me.ShapeButton193.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton193.TabIndex = 97
        Me.ShapeButton193.UseVisualStyleBackColor = True
        '
        'ShapeButton203
        '
        Me.ShapeButton203.Location = New System.Drawing.Point(298, 618)
        Me.ShapeButton203.Name = "ShapeButton203"
        Me.ShapeButton203.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton203.TabIndex = 98
        Me.ShapeButton203.UseVisualStyleBackColor = True
        '
        'ShapeButton213
        '
        Me.ShapeButton213.Location = New System.Drawing.Point(394, 618)
        Me.ShapeButton213.Name = "ShapeButton213"
        Me.ShapeButton213.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton213.TabIndex = 99
        Me.ShapeButton213.UseVisualStyleBackColor = True
        '
        'ShapeButton223
        '
        Me.ShapeButton223.Location = New System.Drawing.Point(10, 650)
        Me.ShapeButton223.Name = "ShapeButton223"
        Me.ShapeButton223.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton223.TabIndex = 100
        Me.ShapeButton223.UseVisualStyleBackColor = True
        '
        'ShapeButton233
        '
        Me.ShapeButton233.Location = New System.Drawing.Point(106, 650)
        Me.ShapeButton233.Name = "ShapeButton233"
        Me.ShapeButton233.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton233.TabIndex = 101
        Me.ShapeButton233.UseVisualStyleBackColor = True
        '
        'ShapeButton243
        '
        Me.ShapeButton243.Location = New System.Drawing.Point(202, 650)
        Me.ShapeButton243.Name = "ShapeButton243"
        Me.ShapeButton243.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton243.TabIndex = 102
        Me.ShapeButton243.UseVisualStyleBackColor = True
        '
        'ShapeButton253
        '
        Me.ShapeButton253.Location = New System.Drawing.Point(298, 650)
        Me.ShapeButton253.Name = "ShapeButton253"
        Me.ShapeButton253.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton253.TabIndex = 103
        Me.ShapeButton253.UseVisualStyleBackColor = True
        '
        'ShapeButton263
        '
        Me.ShapeButton263.Location = New System.Drawing.Point(394, 650)
        Me.ShapeButton263.Name = "ShapeButton263"
        Me.ShapeButton263.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton263.TabIndex = 104
        Me.ShapeButton263.UseVisualStyleBackColor = True
        '
        'ShapeButton273
        '
        Me.ShapeButton273.Location = New System.Drawing.Point(10, 682)
        Me.ShapeButton273.Name = "ShapeButton273"
        Me.ShapeButton273.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton273.TabIndex = 105
        Me.ShapeButton273.UseVisualStyleBackColor = True
        '
        'ShapeButton283
        '
        Me.ShapeButton283.Location = New System.Drawing.Point(106, 682)
        Me.ShapeButton283.Name = "ShapeButton283"
        Me.ShapeButton283.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton283.TabIndex = 106
        Me.ShapeButton283.UseVisualStyleBackColor = True
        '
        'ShapeButton293
        '
        Me.ShapeButton293.Location = New System.Drawing.Point(202, 682)
        Me.ShapeButton293.Name = "ShapeButton293"
        Me.ShapeButton293.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton293.TabIndex = 107
        Me.ShapeButton293.UseVisualStyleBackColor = True
        '
        'ShapeButton303
        '
        Me.ShapeButton303.Location = New System.Drawing.Point(298, 682)
        Me.ShapeButton303.Name = "ShapeButton303"
        Me.ShapeButton303.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton303.TabIndex = 108
        Me.ShapeButton303.UseVisualStyleBackColor = True
        '
        'ShapeButton313
        '
        Me.ShapeButton313.Location = New System.Drawing.Point(394, 682)
        Me.ShapeButton313.Name = "ShapeButton313"
        Me.ShapeButton313.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton313.TabIndex = 109
        Me.ShapeButton313.UseVisualStyleBackColor = True
        '
        'ShapeButton323
        '
        Me.ShapeButton323.Location = New System.Drawing.Point(10, 714)
        Me.ShapeButton323.Name = "ShapeButton323"
        Me.ShapeButton323.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton323.TabIndex = 110
        Me.ShapeButton323.UseVisualStyleBackColor = True
        '
        'ShapeButton333
        '
        Me.ShapeButton333.Location = New System.Drawing.Point(106, 714)
        Me.ShapeButton333.Name = "ShapeButton333"
        Me.ShapeButton333.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton333.TabIndex = 111
        Me.ShapeButton333.UseVisualStyleBackColor = True
        '
        'ShapeButton343
        '
        Me.ShapeButton343.Location = New System.Drawing.Point(202, 714)
        Me.ShapeButton343.Name = "ShapeButton343"
        Me.ShapeButton343.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton343.TabIndex = 112
        Me.ShapeButton343.UseVisualStyleBackColor = True
        '
        'ShapeButton353
        '
        Me.ShapeButton353.Location = New System.Drawing.Point(298, 714)
        Me.ShapeButton353.Name = "ShapeButton353"
        Me.ShapeButton353.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton353.TabIndex = 113
        Me.ShapeButton353.UseVisualStyleBackColor = True
        '
        'ShapeButton363
        '
        Me.ShapeButton363.Location = New System.Drawing.Point(394, 714)
        Me.ShapeButton363.Name = "ShapeButton363"
        Me.ShapeButton363.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton363.TabIndex = 114
        Me.ShapeButton363.UseVisualStyleBackColor = True
        '
        'ShapeButton373
        '
        Me.ShapeButton373.Location = New System.Drawing.Point(10, 746)
        Me.ShapeButton373.Name = "ShapeButton373"
        Me.ShapeButton373.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton373.TabIndex = 115
        Me.ShapeButton373.UseVisualStyleBackColor = True
        '
        'ShapeButton383
        '
        Me.ShapeButton383.Location = New System.Drawing.Point(106, 746)
        Me.ShapeButton383.Name = "ShapeButton383"
        Me.ShapeButton383.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton383.TabIndex = 116
        Me.ShapeButton383.UseVisualStyleBackColor = True
        '
        'ShapeButton393
        '
        Me.ShapeButton393.Location = New System.Drawing.Point(202, 746)
        Me.ShapeButton393.Name = "ShapeButton393"
        Me.ShapeButton393.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton393.TabIndex = 117
        Me.ShapeButton393.UseVisualStyleBackColor = True
        '
        'ShapeButton403
        '
        Me.ShapeButton403.Location = New System.Drawing.Point(298, 746)
        Me.ShapeButton403.Name = "ShapeButton403"
        Me.ShapeButton403.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton403.TabIndex = 118
        Me.ShapeButton403.UseVisualStyleBackColor = True
        '
        'ShapeButton413
        '
        Me.ShapeButton413.Location = New System.Drawing.Point(394, 746)
        Me.ShapeButton413.Name = "ShapeButton413"
        Me.ShapeButton413.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton413.TabIndex = 119
        Me.ShapeButton413.UseVisualStyleBackColor = True
        '
        'ShapeButton423
        '
        Me.ShapeButton423.Location = New System.Drawing.Point(10, 778)
        Me.ShapeButton423.Name = "ShapeButton423"
        Me.ShapeButton423.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton423.TabIndex = 120
        Me.ShapeButton423.UseVisualStyleBackColor = True
        '
        'ShapeButton433
        '
        Me.ShapeButton433.Location = New System.Drawing.Point(106, 778)
        Me.ShapeButton433.Name = "ShapeButton433"
        Me.ShapeButton433.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton433.TabIndex = 121
        Me.ShapeButton433.UseVisualStyleBackColor = True
        '
        'ShapeButton443
        '
        Me.ShapeButton443.Location = New System.Drawing.Point(202, 778)
        Me.ShapeButton443.Name = "ShapeButton443"
        Me.ShapeButton443.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton443.TabIndex = 122
        Me.ShapeButton443.UseVisualStyleBackColor = True
        '
        'ShapeButton453
        '
        Me.ShapeButton453.Location = New System.Drawing.Point(298, 778)
        Me.ShapeButton453.Name = "ShapeButton453"
        Me.ShapeButton453.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton453.TabIndex = 123
        Me.ShapeButton453.UseVisualStyleBackColor = True
        '
        'ShapeButton463
        '
        Me.ShapeButton463.Location = New System.Drawing.Point(394, 778)
        Me.ShapeButton463.Name = "ShapeButton463"
        Me.ShapeButton463.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton463.TabIndex = 124
        Me.ShapeButton463.UseVisualStyleBackColor = True
        '
        'ShapeButton473
        '
        Me.ShapeButton473.Location = New System.Drawing.Point(10, 810)
        Me.ShapeButton473.Name = "ShapeButton473"
        Me.ShapeButton473.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton473.TabIndex = 125
        Me.ShapeButton473.UseVisualStyleBackColor = True
        '
        'ShapeButton483
        '
        Me.ShapeButton483.Location = New System.Drawing.Point(106, 810)
        Me.ShapeButton483.Name = "ShapeButton483"
        Me.ShapeButton483.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton483.TabIndex = 126
        Me.ShapeButton483.UseVisualStyleBackColor = True
        '
        'ShapeButton493
        '
        Me.ShapeButton493.Location = New System.Drawing.Point(202, 810)
        Me.ShapeButton493.Name = "ShapeButton493"
        Me.ShapeButton493.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton493.TabIndex = 127
        Me.ShapeButton493.UseVisualStyleBackColor = True
        '
        'ShapeButton503
        '
        Me.ShapeButton503.Location = New System.Drawing.Point(298, 810)
        Me.ShapeButton503.Name = "ShapeButton503"
        Me.ShapeButton503.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton503.TabIndex = 128
        Me.ShapeButton503.UseVisualStyleBackColor = True
        '
        'ShapeButton513
        '
        Me.ShapeButton513.Location = New System.Drawing.Point(394, 810)
        Me.ShapeButton513.Name = "ShapeButton513"
        Me.ShapeButton513.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton513.TabIndex = 129
        Me.ShapeButton513.UseVisualStyleBackColor = True
        '
        'ShapeButton523
        '
        Me.ShapeButton523.Location = New System.Drawing.Point(10, 842)
        Me.ShapeButton523.Name = "ShapeButton523"
        Me.ShapeButton523.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton523.TabIndex = 130
        Me.ShapeButton523.UseVisualStyleBackColor = True
        '
        'ShapeButton533
        '
        Me.ShapeButton533.Location = New System.Drawing.Point(106, 842)
        Me.ShapeButton533.Name = "ShapeButton533"
        Me.ShapeButton533.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton533.TabIndex = 131
        Me.ShapeButton533.UseVisualStyleBackColor = True
        '
        'ShapeButton543
        '
        Me.ShapeButton543.Location = New System.Drawing.Point(202, 842)
        Me.ShapeButton543.Name = "ShapeButton543"
        Me.ShapeButton543.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton543.TabIndex = 132
        Me.ShapeButton543.UseVisualStyleBackColor = True
        '
        'ShapeButton553
        '
        Me.ShapeButton553.Location = New System.Drawing.Point(298, 842)
        Me.ShapeButton553.Name = "ShapeButton553"
        Me.ShapeButton553.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton553.TabIndex = 133
        Me.ShapeButton553.UseVisualStyleBackColor = True
        '
        'ShapeButton563
        '
        Me.ShapeButton563.Location = New System.Drawing.Point(394, 842)
        Me.ShapeButton563.Name = "ShapeButton563"
        Me.ShapeButton563.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton563.TabIndex = 134
        Me.ShapeButton563.UseVisualStyleBackColor = True
        '
        'ShapeButton573
        '
        Me.ShapeButton573.Location = New System.Drawing.Point(10, 874)
        Me.ShapeButton573.Name = "ShapeButton573"
        Me.ShapeButton573.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton573.TabIndex = 135
        Me.ShapeButton573.UseVisualStyleBackColor = True
        '
        'ShapeButton583
        '
        Me.ShapeButton583.Location = New System.Drawing.Point(106, 874)
        Me.ShapeButton583.Name = "ShapeButton583"
        Me.ShapeButton583.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton583.TabIndex = 136
        Me.ShapeButton583.UseVisualStyleBackColor = True
        '
        'ShapeButton593
        '
        Me.ShapeButton593.Location = New System.Drawing.Point(202, 874)
        Me.ShapeButton593.Name = "ShapeButton593"
        Me.ShapeButton593.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton593.TabIndex = 137
        Me.ShapeButton593.UseVisualStyleBackColor = True
        '
        'ShapeButton603
        '
        Me.ShapeButton603.Location = New System.Drawing.Point(298, 874)
        Me.ShapeButton603.Name = "ShapeButton603"
        Me.ShapeButton603.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton603.TabIndex = 138
        Me.ShapeButton603.UseVisualStyleBackColor = True
        '
        'ShapeButton613
        '
        Me.ShapeButton613.Location = New System.Drawing.Point(394, 874)
        Me.ShapeButton613.Name = "ShapeButton613"
        Me.ShapeButton613.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton613.TabIndex = 139
        Me.ShapeButton613.UseVisualStyleBackColor = True
        '
        'ShapeButton623
        '
        Me.ShapeButton623.Location = New System.Drawing.Point(10, 906)
        Me.ShapeButton623.Name = "ShapeButton623"
        Me.ShapeButton623.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton623.TabIndex = 140
        Me.ShapeButton623.UseVisualStyleBackColor = True
        '
        'ShapeButton633
        '
        Me.ShapeButton633.Location = New System.Drawing.Point(106, 906)
        Me.ShapeButton633.Name = "ShapeButton633"
        Me.ShapeButton633.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton633.TabIndex = 141
        Me.ShapeButton633.UseVisualStyleBackColor = True
        '
        'ShapeButton643
        '
        Me.ShapeButton643.Location = New System.Drawing.Point(202, 906)
        Me.ShapeButton643.Name = "ShapeButton643"
        Me.ShapeButton643.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton643.TabIndex = 142
        Me.ShapeButton643.UseVisualStyleBackColor = True
        '
        'ShapeButton653
        '
        Me.ShapeButton653.Location = New System.Drawing.Point(298, 906)
        Me.ShapeButton653.Name = "ShapeButton653"
        Me.ShapeButton653.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton653.TabIndex = 143
        Me.ShapeButton653.UseVisualStyleBackColor = True
        '
        'ShapeButton663
        '
        Me.ShapeButton663.Location = New System.Drawing.Point(394, 906)
        Me.ShapeButton663.Name = "ShapeButton663"
        Me.ShapeButton663.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton663.TabIndex = 144
        Me.ShapeButton663.UseVisualStyleBackColor = True
        '
        'ShapeButton673
        '
        Me.ShapeButton673.Location = New System.Drawing.Point(10, 938)
        Me.ShapeButton673.Name = "ShapeButton673"
        Me.ShapeButton673.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton673.TabIndex = 145
        Me.ShapeButton673.UseVisualStyleBackColor = True
        '
        'ShapeButton683
        '
        Me.ShapeButton683.Location = New System.Drawing.Point(106, 938)
        Me.ShapeButton683.Name = "ShapeButton683"
        Me.ShapeButton683.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton683.TabIndex = 146
        Me.ShapeButton683.UseVisualStyleBackColor = True
        '
        'ShapeButton693
        '
        Me.ShapeButton693.Location = New System.Drawing.Point(202, 938)
        Me.ShapeButton693.Name = "ShapeButton693"
        Me.ShapeButton693.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton693.TabIndex = 147
        Me.ShapeButton693.UseVisualStyleBackColor = True
        '
        'ShapeButton703
        '
        Me.ShapeButton703.Location = New System.Drawing.Point(298, 938)
        Me.ShapeButton703.Name = "ShapeButton703"
        Me.ShapeButton703.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton703.TabIndex = 148
        Me.ShapeButton703.UseVisualStyleBackColor = True
        '
        'ShapeButton713
        '
        Me.ShapeButton713.Location = New System.Drawing.Point(394, 938)
        Me.ShapeButton713.Name = "ShapeButton713"
        Me.ShapeButton713.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton713.TabIndex = 149
        Me.ShapeButton713.UseVisualStyleBackColor = True
        '
        'ShapeButton723
        '
        Me.ShapeButton723.Location = New System.Drawing.Point(10, 970)
        Me.ShapeButton723.Name = "ShapeButton723"
        Me.ShapeButton723.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton723.TabIndex = 150
        Me.ShapeButton723.UseVisualStyleBackColor = True
        '
        'ShapeButton733
        '
        Me.ShapeButton733.Location = New System.Drawing.Point(106, 970)
        Me.ShapeButton733.Name = "ShapeButton733"
        Me.ShapeButton733.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton733.TabIndex = 151
        Me.ShapeButton733.UseVisualStyleBackColor = True
        '
        'ShapeButton743
        '
        Me.ShapeButton743.Location = New System.Drawing.Point(202, 970)
        Me.ShapeButton743.Name = "ShapeButton743"
        Me.ShapeButton743.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton743.TabIndex = 152
        Me.ShapeButton743.UseVisualStyleBackColor = True
        '
        'ShapeButton753
        '
        Me.ShapeButton753.Location = New System.Drawing.Point(298, 970)
        Me.ShapeButton753.Name = "ShapeButton753"
        Me.ShapeButton753.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton753.TabIndex = 153
        Me.ShapeButton753.UseVisualStyleBackColor = True
        '
        'ShapeButton762
        '
        Me.ShapeButton762.Location = New System.Drawing.Point(394, 970)
        Me.ShapeButton762.Name = "ShapeButton762"
        Me.ShapeButton762.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton762.TabIndex = 154
        Me.ShapeButton762.UseVisualStyleBackColor = True
        '
        'ShapeButton772
        '
        Me.ShapeButton772.Location = New System.Drawing.Point(10, 1002)
        Me.ShapeButton772.Name = "ShapeButton772"
        Me.ShapeButton772.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton772.TabIndex = 155
        Me.ShapeButton772.UseVisualStyleBackColor = True
        '
        'ShapeButton782
        '
        Me.ShapeButton782.Location = New System.Drawing.Point(106, 1002)
        Me.ShapeButton782.Name = "ShapeButton782"
        Me.ShapeButton782.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton782.TabIndex = 156
        Me.ShapeButton782.UseVisualStyleBackColor = True
        '
        'ShapeButton79
        '
        Me.ShapeButton79.Location = New System.Drawing.Point(202, 1002)
        Me.ShapeButton79.Name = "ShapeButton79"
        Me.ShapeButton79.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton79.TabIndex = 157
        Me.ShapeButton79.UseVisualStyleBackColor = True
        '
        'ShapeButton80
        '
        Me.ShapeButton80.Location = New System.Drawing.Point(298, 1002)
        Me.ShapeButton80.Name = "ShapeButton80"
        Me.ShapeButton80.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton80.TabIndex = 158
        Me.ShapeButton80.UseVisualStyleBackColor = True
        '
        'ShapeButton81
        '
        Me.ShapeButton81.Location = New System.Drawing.Point(394, 1002)
        Me.ShapeButton81.Name = "ShapeButton81"
        Me.ShapeButton81.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton81.TabIndex = 159
        Me.ShapeButton81.UseVisualStyleBackColor = True
        '
        'ShapeTextBox
        '
        Me.ShapeTextBox.Location = New System.Drawing.Point(10, 1034)
        Me.ShapeTextBox.Name = "ShapeTextBox"
        Me.ShapeTextBox.Size = New System.Drawing.Size(150, 22)
        Me.ShapeTextBox.TabIndex = 160
        '
        'ShapeButton01
        '
        Me.ShapeButton01.Location = New System.Drawing.Point(166, 1034)
        Me.ShapeButton01.Name = "ShapeButton01"
        Me.ShapeButton01.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton01.TabIndex = 161
        Me.ShapeButton01.UseVisualStyleBackColor = True
        '
        'ShapeButton02
        '
        Me.ShapeButton02.Location = New System.Drawing.Point(262, 1034)
        Me.ShapeButton02.Name = "ShapeButton02"
        Me.ShapeButton02.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton02.TabIndex = 162
        Me.ShapeButton02.UseVisualStyleBackColor = True
        '
        'ShapeComboBox
        '
        Me.ShapeComboBox.FormattingEnabled = True
        Me.ShapeComboBox.Location = New System.Drawing.Point(358, 1034)
        Me.ShapeComboBox.Name = "ShapeComboBox"
        Me.ShapeComboBox.Size = New System.Drawing.Size(150, 22)
        Me.ShapeComboBox.TabIndex = 163
        '
        'ShapeButton04
        '
        Me.ShapeButton04.Location = New System.Drawing.Point(10, 1066)
        Me.ShapeButton04.Name = "ShapeButton04"
        Me.ShapeButton04.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton04.TabIndex = 164
        Me.ShapeButton04.UseVisualStyleBackColor = True
        '
        'ShapeButton05
        '
        Me.ShapeButton05.Location = New System.Drawing.Point(106, 1066)
        Me.ShapeButton05.Name = "ShapeButton05"
        Me.ShapeButton05.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton05.TabIndex = 165
        Me.ShapeButton05.UseVisualStyleBackColor = True
        '
        'ShapeButton06
        '
        Me.ShapeButton06.Location = New System.Drawing.Point(202, 1066)
        Me.ShapeButton06.Name = "ShapeButton06"
        Me.ShapeButton06.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton06.TabIndex = 166
        Me.ShapeButton06.UseVisualStyleBackColor = True
        '
        'ShapeButton07
        '
        Me.ShapeButton07.Location = New System.Drawing.Point(298, 1066)
        Me.ShapeButton07.Name = "ShapeButton07"
        Me.ShapeButton07.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton07.TabIndex = 167
        Me.ShapeButton07.UseVisualStyleBackColor = True
        '
        'ShapeButton08
        '
        Me.ShapeButton08.Location = New System.Drawing.Point(394, 1066)
        Me.ShapeButton08.Name = "ShapeButton08"
        Me.ShapeButton08.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton08.TabIndex = 168
        Me.ShapeButton08.UseVisualStyleBackColor = True
        '
        'ShapeButton09
        '
        Me.ShapeButton09.Location = New System.Drawing.Point(10, 1098)
        Me.ShapeButton09.Name = "ShapeButton09"
        Me.ShapeButton09.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton09.TabIndex = 169
        Me.ShapeButton09.UseVisualStyleBackColor = True
        '
        'ShapeButton10
        '
        Me.ShapeButton10.Location = New System.Drawing.Point(106, 1098)
        Me.ShapeButton10.Name = "ShapeButton10"
        Me.ShapeButton10.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton10.TabIndex = 170
        Me.ShapeButton10.UseVisualStyleBackColor = True
        '
        'ShapeButton11
        '
        Me.ShapeButton11.Location = New System.Drawing.Point(202, 1098)
        Me.ShapeButton11.Name = "ShapeButton11"
        Me.ShapeButton11.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton11.TabIndex = 171
        Me.ShapeButton11.UseVisualStyleBackColor = True
        '
        'ShapeButton12
        '
        Me.ShapeButton12.Location = New System.Drawing.Point(298, 1098)
        Me.ShapeButton12.Name = "ShapeButton12"
        Me.ShapeButton12.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton12.TabIndex = 172
        Me.ShapeButton12.UseVisualStyleBackColor = True
        '
        'ShapeButton13
        '
        Me.ShapeButton13.Location = New System.Drawing.Point(394, 1098)
        Me.ShapeButton13.Name = "ShapeButton13"
        Me.ShapeButton13.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton13.TabIndex = 173
        Me.ShapeButton13.UseVisualStyleBackColor = True
        '
        'ShapeButton14
        '
        Me.ShapeButton14.Location = New System.Drawing.Point(10, 1130)
        Me.ShapeButton14.Name = "ShapeButton14"
        Me.ShapeButton14.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton14.TabIndex = 174
        Me.ShapeButton14.UseVisualStyleBackColor = True
        '
        'ShapeButton15
        '
        Me.ShapeButton15.Location = New System.Drawing.Point(106, 1130)
        Me.ShapeButton15.Name = "ShapeButton15"
        Me.ShapeButton15.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton15.TabIndex = 175
        Me.ShapeButton15.UseVisualStyleBackColor = True
        '
        'ShapeButton16
        '
        Me.ShapeButton16.Location = New System.Drawing.Point(202, 1130)
        Me.ShapeButton16.Name = "ShapeButton16"
        Me.ShapeButton16.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton16.TabIndex = 176
        Me.ShapeButton16.UseVisualStyleBackColor = True
        '
        'ShapeButton17
        '
        Me.ShapeButton17.Location = New System.Drawing.Point(298, 1130)
        Me.ShapeButton17.Name = "ShapeButton17"
        Me.ShapeButton17.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton17.TabIndex = 177
        Me.ShapeButton17.UseVisualStyleBackColor = True
        '
        'ShapeButton18
        '
        Me.ShapeButton18.Location = New System.Drawing.Point(394, 1130)
        Me.ShapeButton18.Name = "ShapeButton18"
        Me.ShapeButton18.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton18.TabIndex = 178
        Me.ShapeButton18.UseVisualStyleBackColor = True
        '
        'ShapeButton19
        '
        Me.ShapeButton19.Location = New System.Drawing.Point(10, 1162)
        Me.ShapeButton19.Name = "ShapeButton19"
        Me.ShapeButton19.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton19.TabIndex = 179
        Me.ShapeButton19.UseVisualStyleBackColor = True
        '
        'ShapeButton20
        '
        Me.ShapeButton20.Location = New System.Drawing.Point(106, 1162)
        Me.ShapeButton20.Name = "ShapeButton20"
        Me.ShapeButton20.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton20.TabIndex = 180
        Me.ShapeButton20.UseVisualStyleBackColor = True
        '
        'ShapeButton21
        '
        Me.ShapeButton21.Location = New System.Drawing.Point(202, 1162)
        Me.ShapeButton21.Name = "ShapeButton21"
        Me.ShapeButton21.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton21.TabIndex = 181
        Me.ShapeButton21.UseVisualStyleBackColor = True
        '
        'ShapeButton22
        '
        Me.ShapeButton22.Location = New System.Drawing.Point(298, 1162)
        Me.ShapeButton22.Name = "ShapeButton22"
        Me.ShapeButton22.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton22.TabIndex = 182
        Me.ShapeButton22.UseVisualStyleBackColor = True
        '
        'ShapeButton23
        '
        Me.ShapeButton23.Location = New System.Drawing.Point(394, 1162)
        Me.ShapeButton23.Name = "ShapeButton23"
        Me.ShapeButton23.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton23.TabIndex = 183
        Me.ShapeButton23.UseVisualStyleBackColor = True
        '
        'ShapeButton24
        '
        Me.ShapeButton24.Location = New System.Drawing.Point(10, 1194)
        Me.ShapeButton24.Name = "ShapeButton24"
        Me.ShapeButton24.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton24.TabIndex = 184
        Me.ShapeButton24.UseVisualStyleBackColor = True
        '
        'ShapeButton25
        '
        Me.ShapeButton25.Location = New System.Drawing.Point(106, 1194)
        Me.ShapeButton25.Name = "ShapeButton25"
        Me.ShapeButton25.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton25.TabIndex = 185
        Me.ShapeButton25.UseVisualStyleBackColor = True
        '
        'ShapeButton26
        '
        Me.ShapeButton26.Location = New System.Drawing.Point(202, 1194)
        Me.ShapeButton26.Name = "ShapeButton26"
        Me.ShapeButton26.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton26.TabIndex = 186
        Me.ShapeButton26.UseVisualStyleBackColor = True
        '
        'ShapeButton27
        '
        Me.ShapeButton27.Location = New System.Drawing.Point(298, 1194)
        Me.ShapeButton27.Name = "ShapeButton27"
        Me.ShapeButton27.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton27.TabIndex = 187
        Me.ShapeButton27.UseVisualStyleBackColor = True
        '
        'ShapeButton28
        '
        Me.ShapeButton28.Location = New System.Drawing.Point(394, 1194)
        Me.ShapeButton28.Name = "ShapeButton28"
        Me.ShapeButton28.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton28.TabIndex = 188
        Me.ShapeButton28.UseVisualStyleBackColor = True
        '
        'ShapeButton29
        '
        Me.ShapeButton29.Location = New System.Drawing.Point(10, 1226)
        Me.ShapeButton29.Name = "ShapeButton29"
        Me.ShapeButton29.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton29.TabIndex = 189
        Me.ShapeButton29.UseVisualStyleBackColor = True
        '
        'ShapeButton30
        '
        Me.ShapeButton30.Location = New System.Drawing.Point(106, 1226)
        Me.ShapeButton30.Name = "ShapeButton30"
        Me.ShapeButton30.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton30.TabIndex = 190
        Me.ShapeButton30.UseVisualStyleBackColor = True
        '
        'ShapeButton31
        '
        Me.ShapeButton31.Location = New System.Drawing.Point(202, 1226)
        Me.ShapeButton31.Name = "ShapeButton31"
        Me.ShapeButton31.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton31.TabIndex = 191
        Me.ShapeButton31.UseVisualStyleBackColor = True
        '
        'ShapeButton32
        '
        Me.ShapeButton32.Location = New System.Drawing.Point(298, 1226)
        Me.ShapeButton32.Name = "ShapeButton32"
        Me.ShapeButton32.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton32.TabIndex = 192
        Me.ShapeButton32.UseVisualStyleBackColor = True
        '
        'ShapeButton33
        '
        Me.ShapeButton33.Location = New System.Drawing.Point(394, 1226)
        Me.ShapeButton33.Name = "ShapeButton33"
        Me.ShapeButton33.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton33.TabIndex = 193
        Me.ShapeButton33.UseVisualStyleBackColor = True
        '
        'ShapeButton34
        '
        Me.ShapeButton34.Location = New System.Drawing.Point(10, 1258)
        Me.ShapeButton34.Name = "ShapeButton34"
        Me.ShapeButton34.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton34.TabIndex = 194
        Me.ShapeButton34.UseVisualStyleBackColor = True
        '
        'ShapeButton35
        '
        Me.ShapeButton35.Location = New System.Drawing.Point(106, 1258)
        Me.ShapeButton35.Name = "ShapeButton35"
        Me.ShapeButton35.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton35.TabIndex = 195
        Me.ShapeButton35.UseVisualStyleBackColor = True
        '
        'ShapeButton36
        '
        Me.ShapeButton36.Location = New System.Drawing.Point(202, 1258)
        Me.ShapeButton36.Name = "ShapeButton36"
        Me.ShapeButton36.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton36.TabIndex = 196
        Me.ShapeButton36.UseVisualStyleBackColor = True
        '
        'ShapeButton37
        '
        Me.ShapeButton37.Location = New System.Drawing.Point(298, 1258)
        Me.ShapeButton37.Name = "ShapeButton37"
        Me.ShapeButton37.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton37.TabIndex = 197
        Me.ShapeButton37.UseVisualStyleBackColor = True
        '
        'ShapeButton38
        '
        Me.ShapeButton38.Location = New System.Drawing.Point(394, 1258)
        Me.ShapeButton38.Name = "ShapeButton38"
        Me.ShapeButton38.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton38.TabIndex = 198
        Me.ShapeButton38.UseVisualStyleBackColor = True
        '
        'ShapeButton39
        '
        Me.ShapeButton39.Location = New System.Drawing.Point(10, 1290)
        Me.ShapeButton39.Name = "ShapeButton39"
        Me.ShapeButton39.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton39.TabIndex = 199
        Me.ShapeButton39.UseVisualStyleBackColor = True
        '
        'ShapeButton40
        '
        Me.ShapeButton40.Location = New System.Drawing.Point(106, 1290)
        Me.ShapeButton40.Name = "ShapeButton40"
        Me.ShapeButton40.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton40.TabIndex = 200
        Me.ShapeButton40.UseVisualStyleBackColor = True
        '
        'ShapeButton41
        '
        Me.ShapeButton41.Location = New System.Drawing.Point(202, 1290)
        Me.ShapeButton41.Name = "ShapeButton41"
        Me.ShapeButton41.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton41.TabIndex = 201
        Me.ShapeButton41.UseVisualStyleBackColor = True
        '
        'ShapeButton42
        '
        Me.ShapeButton42.Location = New System.Drawing.Point(298, 1290)
        Me.ShapeButton42.Name = "ShapeButton42"
        Me.ShapeButton42.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton42.TabIndex = 202
        Me.ShapeButton42.UseVisualStyleBackColor = True
        '
        'ShapeButton43
        '
        Me.ShapeButton43.Location = New System.Drawing.Point(394, 1290)
        Me.ShapeButton43.Name = "ShapeButton43"
        Me.ShapeButton43.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton43.TabIndex = 203
        Me.ShapeButton43.UseVisualStyleBackColor = True
        '
        'ShapeButton44
        '
        Me.ShapeButton44.Location = New System.Drawing.Point(10, 1322)
        Me.ShapeButton44.Name = "ShapeButton44"
        Me.ShapeButton44.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton44.TabIndex = 204
        Me.ShapeButton44.UseVisualStyleBackColor = True
        '
        'ShapeButton45
        '
        Me.ShapeButton45.Location = New System.Drawing.Point(106, 1322)
        Me.ShapeButton45.Name = "ShapeButton45"
        Me.ShapeButton45.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton45.TabIndex = 205
        Me.ShapeButton45.UseVisualStyleBackColor = True
        '
        'ShapeButton46
        '
        Me.ShapeButton46.Location = New System.Drawing.Point(202, 1322)
        Me.ShapeButton46.Name = "ShapeButton46"
        Me.ShapeButton46.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton46.TabIndex = 206
        Me.ShapeButton46.UseVisualStyleBackColor = True
        '
        'ShapeButton47
        '
        Me.ShapeButton47.Location = New System.Drawing.Point(298, 1322)
        Me.ShapeButton47.Name = "ShapeButton47"
        Me.ShapeButton47.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton47.TabIndex = 207
        Me.ShapeButton47.UseVisualStyleBackColor = True
        '
        'ShapeButton48
        '
        Me.ShapeButton48.Location = New System.Drawing.Point(394, 1322)
        Me.ShapeButton48.Name = "ShapeButton48"
        Me.ShapeButton48.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton48.TabIndex = 208
        Me.ShapeButton48.UseVisualStyleBackColor = True
        '
        'ShapeButton49
        '
        Me.ShapeButton49.Location = New System.Drawing.Point(10, 1354)
        Me.ShapeButton49.Name = "ShapeButton49"
        Me.ShapeButton49.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton49.TabIndex = 209
        Me.ShapeButton49.UseVisualStyleBackColor = True
        '
        'ShapeButton50
        '
        Me.ShapeButton50.Location = New System.Drawing.Point(106, 1354)
        Me.ShapeButton50.Name = "ShapeButton50"
        Me.ShapeButton50.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton50.TabIndex = 210
        Me.ShapeButton50.UseVisualStyleBackColor = True
        '
        'ShapeButton51
        '
        Me.ShapeButton51.Location = New System.Drawing.Point(202, 1354)
        Me.ShapeButton51.Name = "ShapeButton51"
        Me.ShapeButton51.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton51.TabIndex = 211
        Me.ShapeButton51.UseVisualStyleBackColor = True
        '
        'ShapeButton52
        '
        Me.ShapeButton52.Location = New System.Drawing.Point(298, 1354)
        Me.ShapeButton52.Name = "ShapeButton52"
        Me.ShapeButton52.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton52.TabIndex = 212
        Me.ShapeButton52.UseVisualStyleBackColor = True
        '
        'ShapeButton53
        '
        Me.ShapeButton53.Location = New System.Drawing.Point(394, 1354)
        Me.ShapeButton53.Name = "ShapeButton53"
        Me.ShapeButton53.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton53.TabIndex = 213
        Me.ShapeButton53.UseVisualStyleBackColor = True
        '
        'ShapeButton54
        '
        Me.ShapeButton54.Location = New System.Drawing.Point(10, 1386)
        Me.ShapeButton54.Name = "ShapeButton54"
        Me.ShapeButton54.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton54.TabIndex = 214
        Me.ShapeButton54.UseVisualStyleBackColor = True
        '
        'ShapeButton55
        '
        Me.ShapeButton55.Location = New System.Drawing.Point(106, 1386)
        Me.ShapeButton55.Name = "ShapeButton55"
        Me.ShapeButton55.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton55.TabIndex = 215
        Me.ShapeButton55.UseVisualStyleBackColor = True
        '
        'ShapeButton56
        '
        Me.ShapeButton56.Location = New System.Drawing.Point(202, 1386)
        Me.ShapeButton56.Name = "ShapeButton56"
        Me.ShapeButton56.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton56.TabIndex = 216
        Me.ShapeButton56.UseVisualStyleBackColor = True
        '
        'ShapeButton57
        '
        Me.ShapeButton57.Location = New System.Drawing.Point(298, 1386)
        Me.ShapeButton57.Name = "ShapeButton57"
        Me.ShapeButton57.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton57.TabIndex = 217
        Me.ShapeButton57.UseVisualStyleBackColor = True
        '
        'ShapeButton58
        '
        Me.ShapeButton58.Location = New System.Drawing.Point(394, 1386)
        Me.ShapeButton58.Name = "ShapeButton58"
        Me.ShapeButton58.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton58.TabIndex = 218
        Me.ShapeButton58.UseVisualStyleBackColor = True
        '
        'ShapeButton59
        '
        Me.ShapeButton59.Location = New System.Drawing.Point(10, 1418)
        Me.ShapeButton59.Name = "ShapeButton59"
        Me.ShapeButton59.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton59.TabIndex = 219
        Me.ShapeButton59.UseVisualStyleBackColor = True
        '
        'ShapeButton60
        '
        Me.ShapeButton60.Location = New System.Drawing.Point(106, 1418)
        Me.ShapeButton60.Name = "ShapeButton60"
        Me.ShapeButton60.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton60.TabIndex = 220
        Me.ShapeButton60.UseVisualStyleBackColor = True
        '
        'ShapeButton61
        '
        Me.ShapeButton61.Location = New System.Drawing.Point(202, 1418)
        Me.ShapeButton61.Name = "ShapeButton61"
        Me.ShapeButton61.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton61.TabIndex = 221
        Me.ShapeButton61.UseVisualStyleBackColor = True
        '
        'ShapeButton62
        '
        Me.ShapeButton62.Location = New System.Drawing.Point(298, 1418)
        Me.ShapeButton62.Name = "ShapeButton62"
        Me.ShapeButton62.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton62.TabIndex = 222
        Me.ShapeButton62.UseVisualStyleBackColor = True
        '
        'ShapeButton63
        '
        Me.ShapeButton63.Location = New System.Drawing.Point(394, 1418)
        Me.ShapeButton63.Name = "ShapeButton63"
        Me.ShapeButton63.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton63.TabIndex = 223
        Me.ShapeButton63.UseVisualStyleBackColor = True
        '
        'ShapeButton64
        '
        Me.ShapeButton64.Location = New System.Drawing.Point(10, 1450)
        Me.ShapeButton64.Name = "ShapeButton64"
        Me.ShapeButton64.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton64.TabIndex = 224
        Me.ShapeButton64.UseVisualStyleBackColor = True
        '
        'ShapeButton65
        '
        Me.ShapeButton65.Location = New System.Drawing.Point(106, 1450)
        Me.ShapeButton65.Name = "ShapeButton65"
        Me.ShapeButton65.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton65.TabIndex = 225
        Me.ShapeButton65.UseVisualStyleBackColor = True
        '
        'ShapeButton66
        '
        Me.ShapeButton66.Location = New System.Drawing.Point(202, 1450)
        Me.ShapeButton66.Name = "ShapeButton66"
        Me.ShapeButton66.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton66.TabIndex = 226
        Me.ShapeButton66.UseVisualStyleBackColor = True
        '
        'ShapeButton67
        '
        Me.ShapeButton67.Location = New System.Drawing.Point(298, 1450)
        Me.ShapeButton67.Name = "ShapeButton67"
        Me.ShapeButton67.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton67.TabIndex = 227
        Me.ShapeButton67.UseVisualStyleBackColor = True
        '
        'ShapeButton68
        '
        Me.ShapeButton68.Location = New System.Drawing.Point(394, 1450)
        Me.ShapeButton68.Name = "ShapeButton68"
        Me.ShapeButton68.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton68.TabIndex = 228
        Me.ShapeButton68.UseVisualStyleBackColor = True
        '
        'ShapeButton69
        '
        Me.ShapeButton69.Location = New System.Drawing.Point(10, 1482)
        Me.ShapeButton69.Name = "ShapeButton69"
        Me.ShapeButton69.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton69.TabIndex = 229
        Me.ShapeButton69.UseVisualStyleBackColor = True
        '
        'ShapeButton70
        '
        Me.ShapeButton70.Location = New System.Drawing.Point(106, 1482)
        Me.ShapeButton70.Name = "ShapeButton70"
        Me.ShapeButton70.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton70.TabIndex = 230
        Me.ShapeButton70.UseVisualStyleBackColor = True
        '
        'ShapeButton71
        '
        Me.ShapeButton71.Location = New System.Drawing.Point(202, 1482)
        Me.ShapeButton71.Name = "ShapeButton71"
        Me.ShapeButton71.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton71.TabIndex = 231
        Me.ShapeButton71.UseVisualStyleBackColor = True
        '
        'ShapeButton72
        '
        Me.ShapeButton72.Location = New System.Drawing.Point(298, 1482)
        Me.ShapeButton72.Name = "ShapeButton72"
        Me.ShapeButton72.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton72.TabIndex = 232
        Me.ShapeButton72.UseVisualStyleBackColor = True
        '
        'ShapeButton73
        '
        Me.ShapeButton73.Location = New System.Drawing.Point(394, 1482)
        Me.ShapeButton73.Name = "ShapeButton73"
        Me.ShapeButton73.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton73.TabIndex = 233
        Me.ShapeButton73.UseVisualStyleBackColor = True
        '
        'ShapeButton74
        '
        Me.ShapeButton74.Location = New System.Drawing.Point(10, 1514)
        Me.ShapeButton74.Name = "ShapeButton74"
        Me.ShapeButton74.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton74.TabIndex = 234
        Me.ShapeButton74.UseVisualStyleBackColor = True
        '
        'ShapeButton75
        '
        Me.ShapeButton75.Location = New System.Drawing.Point(106, 1514)
        Me.ShapeButton75.Name = "ShapeButton75"
        Me.ShapeButton75.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton75.TabIndex = 235
        Me.ShapeButton75.UseVisualStyleBackColor = True
        '
        'ncButton234
        '
        Me.ncButton234.Location = New System.Drawing.Point(10, 1626)
        Me.ncButton234.Name = "ncButton234"
        Me.ncButton234.Size = New System.Drawing.Size(90, 26)
        Me.ncButton234.TabIndex = 1
        Me.ncButton234.UseVisualStyleBackColor = True
        '
        'ncButton235
        '
        Me.ncButton235.Location = New System.Drawing.Point(106, 1626)
        Me.ncButton235.Name = "ncButton235"
        Me.ncButton235.Size = New System.Drawing.Size(90, 26)
        Me.ncButton235.TabIndex = 2
        Me.ncButton235.UseVisualStyleBackColor = True
        '
        'ncButton236
        '
        Me.ncButton236.Location = New System.Drawing.Point(202, 1626)
        Me.ncButton236.Name = "ncButton236"
        Me.ncButton236.Size = New System.Drawing.Size(90, 26)
        Me.ncButton236.TabIndex = 3
        Me.ncButton236.UseVisualStyleBackColor = True
        '
        'ncButton237
        '
        Me.ncButton237.Location = New System.Drawing.Point(298, 1626)
        Me.ncButton237.Name = "ncButton237"
        Me.ncButton237.Size = New System.Drawing.Size(90, 26)
        Me.ncButton237.TabIndex = 4
        Me.ncButton237.UseVisualStyleBackColor = True
        '
        'ncButton238
        '
        Me.ncButton238.Location = New System.Drawing.Point(394, 1626)
        Me.ncButton238.Name = "ncButton238"
        Me.ncButton238.Size = New System.Drawing.Size(90, 26)
        Me.ncButton238.TabIndex = 5
        Me.ncButton238.UseVisualStyleBackColor = True
        '
        'ncButton239
        '
        Me.ncButton239.Location = New System.Drawing.Point(10, 1658)
        Me.ncButton239.Name = "ncButton239"
        Me.ncButton239.Size = New System.Drawing.Size(90, 26)
        Me.ncButton239.TabIndex = 6
        Me.ncButton239.UseVisualStyleBackColor = True
        '
        'ncButton240
        '
        Me.ncButton240.Location = New System.Drawing.Point(106, 1658)
        Me.ncButton240.Name = "ncButton240"
        Me.ncButton240.Size = New System.Drawing.Size(90, 26)
        Me.ncButton240.TabIndex = 7
        Me.ncButton240.UseVisualStyleBackColor = True
        '
        'ncButton241
        '
        Me.ncButton241.Location = New System.Drawing.Point(202, 1658)
        Me.ncButton241.Name = "ncButton241"
        Me.ncButton241.Size = New System.Drawing.Size(90, 26)
        Me.ncButton241.TabIndex = 8
        Me.ncButton241.UseVisualStyleBackColor = True
        '
        'ncButton242
        '
        Me.ncButton242.Location = New System.Drawing.Point(298, 1658)
        Me.ncButton242.Name = "ncButton242"
        Me.ncButton242.Size = New System.Drawing.Size(90, 26)
        Me.ncButton242.TabIndex = 9
        Me.ncButton242.UseVisualStyleBackColor = True
        '
        'ncButton243
        '
        Me.ncButton243.Location = New System.Drawing.Point(394, 1658)
        Me.ncButton243.Name = "ncButton243"
        Me.ncButton243.Size = New System.Drawing.Size(90, 26)
        Me.ncButton243.TabIndex = 10
        Me.ncButton243.UseVisualStyleBackColor = True
        '
        'ncButton244
        '
        Me.ncButton244.Location = New System.Drawing.Point(10, 1690)
        Me.ncButton244.Name = "ncButton244"
        Me.ncButton244.Size = New System.Drawing.Size(90, 26)
        Me.ncButton244.TabIndex = 11
        Me.ncButton244.UseVisualStyleBackColor = True
        '
        'ncButton245
        '
        Me.ncButton245.Location = New System.Drawing.Point(106, 1690)
        Me.ncButton245.Name = "ncButton245"
        Me.ncButton245.Size = New System.Drawing.Size(90, 26)
        Me.ncButton245.TabIndex = 12
        Me.ncButton245.UseVisualStyleBackColor = True
        '
        'ncButton246
        '
        Me.ncButton246.Location = New System.Drawing.Point(202, 1690)
        Me.ncButton246.Name = "ncButton246"
        Me.ncButton246.Size = New System.Drawing.Size(90, 26)
        Me.ncButton246.TabIndex = 13
        Me.ncButton246.UseVisualStyleBackColor = True
        '
        'ncButton247
        '
        Me.ncButton247.Location = New System.Drawing.Point(298, 1690)
        Me.ncButton247.Name = "ncButton247"
        Me.ncButton247.Size = New System.Drawing.Size(90, 26)
        Me.ncButton247.TabIndex = 14
        Me.ncButton247.UseVisualStyleBackColor = True
        '
        'ncButton248
        '
        Me.ncButton248.Location = New System.Drawing.Point(394, 1690)
        Me.ncButton248.Name = "ncButton248"
        Me.ncButton248.Size = New System.Drawing.Size(90, 26)
        Me.ncButton248.TabIndex = 15
        Me.ncButton248.UseVisualStyleBackColor = True
        '
        'ncButton249
        '
        Me.ncButton249.Location = New System.Drawing.Point(10, 1722)
        Me.ncButton249.Name = "ncButton249"
        Me.ncButton249.Size = New System.Drawing.Size(90, 26)
        Me.ncButton249.TabIndex = 16
        Me.ncButton249.UseVisualStyleBackColor = True
        '
        'ncButton250
        '
        Me.ncButton250.Location = New System.Drawing.Point(106, 1722)
        Me.ncButton250.Name = "ncButton250"
        Me.ncButton250.Size = New System.Drawing.Size(90, 26)
        Me.ncButton250.TabIndex = 17
        Me.ncButton250.UseVisualStyleBackColor = True
        '
        'ncButton251
        '
        Me.ncButton251.Location = New System.Drawing.Point(202, 1722)
        Me.ncButton251.Name = "ncButton251"
        Me.ncButton251.Size = New System.Drawing.Size(90, 26)
        Me.ncButton251.TabIndex = 18
        Me.ncButton251.UseVisualStyleBackColor = True
        '
        'ncButton252
        '
        Me.ncButton252.Location = New System.Drawing.Point(298, 1722)
        Me.ncButton252.Name = "ncButton252"
        Me.ncButton252.Size = New System.Drawing.Size(90, 26)
        Me.ncButton252.TabIndex = 19
        Me.ncButton252.UseVisualStyleBackColor = True
        '
        'ncButton253
        '
        Me.ncButton253.Location = New System.Drawing.Point(394, 1722)
        Me.ncButton253.Name = "ncButton253"
        Me.ncButton253.Size = New System.Drawing.Size(90, 26)
        Me.ncButton253.TabIndex = 20
        Me.ncButton253.UseVisualStyleBackColor = True
        '
        'ncButton254
        '
        Me.ncButton254.Location = New System.Drawing.Point(10, 1754)
        Me.ncButton254.Name = "ncButton254"
        Me.ncButton254.Size = New System.Drawing.Size(90, 26)
        Me.ncButton254.TabIndex = 21
        Me.ncButton254.UseVisualStyleBackColor = True
        '
        'ncButton255
        '
        Me.ncButton255.Location = New System.Drawing.Point(106, 1754)
        Me.ncButton255.Name = "ncButton255"
        Me.ncButton255.Size = New System.Drawing.Size(90, 26)
        Me.ncButton255.TabIndex = 22
        Me.ncButton255.UseVisualStyleBackColor = True
        '
        'ncButton256
        '
        Me.ncButton256.Location = New System.Drawing.Point(202, 1754)
        Me.ncButton256.Name = "ncButton256"
        Me.ncButton256.Size = New System.Drawing.Size(90, 26)
        Me.ncButton256.TabIndex = 23
        Me.ncButton256.UseVisualStyleBackColor = True
        '
        'ncButton257
        '
        Me.ncButton257.Location = New System.Drawing.Point(298, 1754)
        Me.ncButton257.Name = "ncButton257"
        Me.ncButton257.Size = New System.Drawing.Size(90, 26)
        Me.ncButton257.TabIndex = 24
        Me.ncButton257.UseVisualStyleBackColor = True
        '
        'ncButton258
        '
        Me.ncButton258.Location = New System.Drawing.Point(394, 1754)
        Me.ncButton258.Name = "ncButton258"
        Me.ncButton258.Size = New System.Drawing.Size(90, 26)
        Me.ncButton258.TabIndex = 25
        Me.ncButton258.UseVisualStyleBackColor = True
        '
        'pictureBox1
        '
        Me.pictureBox1.Location = New System.Drawing.Point(10, 1822)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(60, 40)
        Me.pictureBox1.TabIndex = 26
        '
        'pictureBox2
        '
        Me.pictureBox2.Location = New System.Drawing.Point(76, 1822)
        Me.pictureBox2.Name = "pictureBox2"
        Me.pictureBox2.Size = New System.Drawing.Size(60, 40)
        Me.pictureBox2.TabIndex = 27
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(10, 1868)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(110, 20)
        Me.label1.TabIndex = 28
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(126, 1868)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(110, 20)
        Me.label2.TabIndex = 29
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(242, 1868)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(110, 20)
        Me.label3.TabIndex = 30
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(358, 1868)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(110, 20)
        Me.label4.TabIndex = 31
        '
        'comboBox2
        '
        Me.comboBox2.FormattingEnabled = True
        Me.comboBox2.Location = New System.Drawing.Point(126, 1894)
        Me.comboBox2.Name = "comboBox2"
        Me.comboBox2.Size = New System.Drawing.Size(150, 22)
        Me.comboBox2.TabIndex = 32
        '
        'comboBox3
        '
        Me.comboBox3.FormattingEnabled = True
        Me.comboBox3.Location = New System.Drawing.Point(282, 1894)
        Me.comboBox3.Name = "comboBox3"
        Me.comboBox3.Size = New System.Drawing.Size(150, 22)
        Me.comboBox3.TabIndex = 33
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(10, 1894)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(110, 20)
        Me.label5.TabIndex = 34
        '
        'blueBorderPanel2
        '
        Me.blueBorderPanel2.Controls.Add(Me.blueBorderPanel1)
        Me.blueBorderPanel2.Location = New System.Drawing.Point(10, 1950)
        Me.blueBorderPanel2.Name = "blueBorderPanel2"
        Me.blueBorderPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.blueBorderPanel2.Size = New System.Drawing.Size(100, 82)
        Me.blueBorderPanel2.TabIndex = 35
        '
        'blueBorderPanel1
        '
        Me.blueBorderPanel1.Controls.Add(Me.blueBorderPanel3)
        Me.blueBorderPanel1.Location = New System.Drawing.Point(10, 10)
        Me.blueBorderPanel1.Name = "blueBorderPanel1"
        Me.blueBorderPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.blueBorderPanel1.Size = New System.Drawing.Size(80, 56)
        Me.blueBorderPanel1.TabIndex = 0
        '
        'blueBorderPanel3
        '
        Me.blueBorderPanel3.Location = New System.Drawing.Point(10, 10)
        Me.blueBorderPanel3.Name = "blueBorderPanel3"
        Me.blueBorderPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.blueBorderPanel3.Size = New System.Drawing.Size(60, 30)
        Me.blueBorderPanel3.TabIndex = 0
        '
        'ncPanel3
        '
        Me.ncPanel3.Location = New System.Drawing.Point(10, 1786)
        Me.ncPanel3.Name = "ncPanel3"
        Me.ncPanel3.Size = New System.Drawing.Size(60, 30)
        Me.ncPanel3.TabIndex = 36
        '
        'headingUnderline1
        '
        Me.headingUnderline1.Location = New System.Drawing.Point(10, 10)
        Me.headingUnderline1.Name = "headingUnderline1"
        Me.headingUnderline1.Size = New System.Drawing.Size(540, 24)
        Me.headingUnderline1.TabIndex = 37
        '
        'headingUnderline2
        '
        Me.headingUnderline2.Location = New System.Drawing.Point(10, 40)
        Me.headingUnderline2.Name = "headingUnderline2"
        Me.headingUnderline2.Size = New System.Drawing.Size(540, 24)
        Me.headingUnderline2.TabIndex = 38
        '
        'comboBox4
        '
        Me.comboBox4.FormattingEnabled = True
        Me.comboBox4.Location = New System.Drawing.Point(10, 1922)
        Me.comboBox4.Name = "comboBox4"
        Me.comboBox4.Size = New System.Drawing.Size(150, 22)
        Me.comboBox4.TabIndex = 39
        '
        'comboBox5
        '
        Me.comboBox5.FormattingEnabled = True
        Me.comboBox5.Location = New System.Drawing.Point(166, 1922)
        Me.comboBox5.Name = "comboBox5"
        Me.comboBox5.Size = New System.Drawing.Size(150, 22)
        Me.comboBox5.TabIndex = 40
        '
        'textBox1
        '
        Me.textBox1.Location = New System.Drawing.Point(10, 2038)
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(150, 22)
        Me.textBox1.TabIndex = 41
        '
        'DuplicateCBox
        '
        Me.DuplicateCBox.FormattingEnabled = True
        Me.DuplicateCBox.Location = New System.Drawing.Point(166, 2038)
        Me.DuplicateCBox.Name = "DuplicateCBox"
        Me.DuplicateCBox.Size = New System.Drawing.Size(150, 22)
        Me.DuplicateCBox.TabIndex = 42
        '
        'FontListCBox
        '
        Me.FontListCBox.FormattingEnabled = True
        Me.FontListCBox.Location = New System.Drawing.Point(322, 2038)
        Me.FontListCBox.Name = "FontListCBox"
        Me.FontListCBox.Size = New System.Drawing.Size(150, 22)
        Me.FontListCBox.TabIndex = 43
        '
        'cobTextWork
        '
        Me.cobTextWork.FormattingEnabled = True
        Me.cobTextWork.Location = New System.Drawing.Point(10, 2066)
        Me.cobTextWork.Name = "cobTextWork"
        Me.cobTextWork.Size = New System.Drawing.Size(150, 22)
        Me.cobTextWork.TabIndex = 44
        '
        'cobFont
        '
        Me.cobFont.FormattingEnabled = True
        Me.cobFont.Location = New System.Drawing.Point(166, 2066)
        Me.cobFont.Name = "cobFont"
        Me.cobFont.Size = New System.Drawing.Size(150, 22)
        Me.cobFont.TabIndex = 45
        '
        'ncPanel4
        '
        Me.ncPanel4.Location = New System.Drawing.Point(10, 10)
        Me.ncPanel4.Name = "ncPanel4"
        Me.ncPanel4.Size = New System.Drawing.Size(60, 30)
        Me.ncPanel4.TabIndex = 0
        '
        'ncPanel5
        '
        Me.ncPanel5.Location = New System.Drawing.Point(10, 46)
        Me.ncPanel5.Name = "ncPanel5"
        Me.ncPanel5.Size = New System.Drawing.Size(60, 30)
        Me.ncPanel5.TabIndex = 1
        '
        'LabelTopPanel
        '
        Me.LabelTopPanel.Location = New System.Drawing.Point(10, 82)
        Me.LabelTopPanel.Name = "LabelTopPanel"
        Me.LabelTopPanel.Size = New System.Drawing.Size(60, 30)
        Me.LabelTopPanel.TabIndex = 2
        '
        'ContentPanel
        '
        Me.ContentPanel.Location = New System.Drawing.Point(10, 118)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(60, 30)
        Me.ContentPanel.TabIndex = 3
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(573, 864)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'contextMenu1
        '
        Me.contextMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuItem1, Me.menuItem2, Me.menuItem3, Me.menuItem4, Me.menuItem5, Me.menuItem6, Me.menuItem7, Me.menuItem8, Me.menuItem9, Me.menuItem10, Me.menuItem11, Me.menuItem12, Me.SizeMenuItem3, Me.SizeMenuItem4, Me.SizeMenuItem5, Me.SizeMenuItem6, Me.SizeMenuItem7, Me.SizeMenuItem8, Me.SizeMenuItem9, Me.SizeMenuItem10, Me.SizeMenuItem11, Me.SizeMenuItem12, Me.SizeMenuItem1, Me.SizeMenuItem2})
        Me.contextMenu1.Name = "contextMenu1"
        Me.contextMenu1.Size = New System.Drawing.Size(181, 26)
        '
        'menuItem1
        '
        Me.menuItem1.Name = "menuItem1"
        Me.menuItem1.Size = New System.Drawing.Size(180, 22)
        '
        'menuItem2
        '
        Me.menuItem2.Name = "menuItem2"
        Me.menuItem2.Size = New System.Drawing.Size(180, 22)
        '
        'menuItem3
        '
        Me.menuItem3.Name = "menuItem3"
        Me.menuItem3.Size = New System.Drawing.Size(180, 22)
        '
        'menuItem4
        '
        Me.menuItem4.Name = "menuItem4"
        Me.menuItem4.Size = New System.Drawing.Size(180, 22)
        '
        'menuItem5
        '
        Me.menuItem5.Name = "menuItem5"
        Me.menuItem5.Size = New System.Drawing.Size(180, 22)
        '
        'menuItem6
        '
        Me.menuItem6.Name = "menuItem6"
        Me.menuItem6.Size = New System.Drawing.Size(180, 22)
        '
        'menuItem7
        '
        Me.menuItem7.Name = "menuItem7"
        Me.menuItem7.Size = New System.Drawing.Size(180, 22)
        '
        'menuItem8
        '
        Me.menuItem8.Name = "menuItem8"
        Me.menuItem8.Size = New System.Drawing.Size(180, 22)
        '
        'menuItem9
        '
        Me.menuItem9.Name = "menuItem9"
        Me.menuItem9.Size = New System.Drawing.Size(180, 22)
        '
        'menuItem10
        '
        Me.menuItem10.Name = "menuItem10"
        Me.menuItem10.Size = New System.Drawing.Size(180, 22)
        '
        'menuItem11
        '
        Me.menuItem11.Name = "menuItem11"
        Me.menuItem11.Size = New System.Drawing.Size(180, 22)
        '
        'menuItem12
        '
        Me.menuItem12.Name = "menuItem12"
        Me.menuItem12.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem3
        '
        Me.SizeMenuItem3.Name = "SizeMenuItem3"
        Me.SizeMenuItem3.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem4
        '
        Me.SizeMenuItem4.Name = "SizeMenuItem4"
        Me.SizeMenuItem4.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem5
        '
        Me.SizeMenuItem5.Name = "SizeMenuItem5"
        Me.SizeMenuItem5.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem6
        '
        Me.SizeMenuItem6.Name = "SizeMenuItem6"
        Me.SizeMenuItem6.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem7
        '
        Me.SizeMenuItem7.Name = "SizeMenuItem7"
        Me.SizeMenuItem7.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem8
        '
        Me.SizeMenuItem8.Name = "SizeMenuItem8"
        Me.SizeMenuItem8.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem9
        '
        Me.SizeMenuItem9.Name = "SizeMenuItem9"
        Me.SizeMenuItem9.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem10
        '
        Me.SizeMenuItem10.Name = "SizeMenuItem10"
        Me.SizeMenuItem10.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem11
        '
        Me.SizeMenuItem11.Name = "SizeMenuItem11"
        Me.SizeMenuItem11.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem12
        '
        Me.SizeMenuItem12.Name = "SizeMenuItem12"
        Me.SizeMenuItem12.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem1
        '
        Me.SizeMenuItem1.Name = "SizeMenuItem1"
        Me.SizeMenuItem1.Size = New System.Drawing.Size(180, 22)
        '
        'SizeMenuItem2
        '
        Me.SizeMenuItem2.Name = "SizeMenuItem2"
        Me.SizeMenuItem2.Size = New System.Drawing.Size(180, 22)
        '
        'ShapeFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(683, 900)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShapeFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ContentPanel.ResumeLayout(False)
        Me.LabelTopPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ncPanel5.ResumeLayout(False)
        Me.contextMenu1.ResumeLayout(False)
        Me.ncPanel4.ResumeLayout(False)
        Me.blueBorderPanel3.ResumeLayout(False)
        Me.ncPanel3.ResumeLayout(False)
        Me.blueBorderPanel2.ResumeLayout(False)
        Me.splitContainer1.Panel1.ResumeLayout(False)
        Me.splitContainer1.Panel2.ResumeLayout(False)
        CType(Me.splitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitContainer1.ResumeLayout(False)
        Me.blueBorderPanel1.ResumeLayout(False)
        Me.ShapePanel.ResumeLayout(False)
        CType(Me.ShapeSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents LabelTopPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents ShapeButton01 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton02 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ShapeButton04 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton05 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton06 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton07 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton08 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton09 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton10 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton11 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton12 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton13 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton14 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton15 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton16 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton17 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton18 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton19 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton20 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton21 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton22 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton23 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton24 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton25 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton26 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton27 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton28 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton29 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton30 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton31 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton32 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton33 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton34 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton35 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton36 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton37 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton38 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton39 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton40 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton41 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton42 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton43 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton44 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton45 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton46 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton47 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton48 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton49 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton50 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton51 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton52 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton53 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton54 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton55 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton56 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton57 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton58 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton59 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton60 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton61 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton62 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton63 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton64 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton65 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton66 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton67 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton68 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton69 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton70 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton71 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton72 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton73 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton74 As GALVITRO2.ButtonNC
    Friend WithEvents ShapeButton75 As GALVITRO2.ButtonNC
End Class
