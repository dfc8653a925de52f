Partial Class ShapeFrm2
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.LabelTopPanel = New GALVITRO2.PanelLabelTop()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.ShapeButton1 = New GALVITRO2.ButtonNC()
        Me.ShapeButton2 = New GALVITRO2.ButtonNC()
        Me.ShapeComboBox = New GALVITRO2.ComboBoxNC()
        Me.ShapeButton3 = New GALVITRO2.ButtonNC()
        Me.ShapeButton4 = New GALVITRO2.ButtonNC()
        Me.ShapeButton5 = New GALVITRO2.ButtonNC()
        Me.ShapeButton6 = New GALVITRO2.ButtonNC()
        Me.ShapeButton7 = New GALVITRO2.ButtonNC()
        Me.ShapeButton8 = New GALVITRO2.ButtonNC()
        Me.ShapeButton9 = New GALVITRO2.ButtonNC()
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
        Me.ShapeButton01 = New GALVITRO2.ButtonNC()
        Me.ShapeButton02 = New GALVITRO2.ButtonNC()
        Me.ShapeButton03 = New GALVITRO2.ButtonNC()
        Me.ShapeButton04 = New GALVITRO2.ButtonNC()
        Me.ShapeButton05 = New GALVITRO2.ButtonNC()
        Me.ShapeButton06 = New GALVITRO2.ButtonNC()
        Me.ShapeButton07 = New GALVITRO2.ButtonNC()
        Me.ShapeButton08 = New GALVITRO2.ButtonNC()
        Me.ShapeButton09 = New GALVITRO2.ButtonNC()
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
        Me.ShapeButton75 = New GALVITRO2.ButtonNC()
        Me.ShapeButton76 = New GALVITRO2.ButtonNC()
        Me.ShapeButton77 = New GALVITRO2.ButtonNC()
        Me.ShapeButton78 = New GALVITRO2.ButtonNC()
        Me.ShapeButton79 = New GALVITRO2.ButtonNC()
        Me.ShapeButton80 = New GALVITRO2.ButtonNC()
        Me.ShapeButton012 = New GALVITRO2.ButtonNC()
        Me.ShapeButton022 = New GALVITRO2.ButtonNC()
        Me.ShapeButton032 = New GALVITRO2.ButtonNC()
        Me.ShapeButton042 = New GALVITRO2.ButtonNC()
        Me.ShapeButton052 = New GALVITRO2.ButtonNC()
        Me.ShapeButton062 = New GALVITRO2.ButtonNC()
        Me.ShapeButton072 = New GALVITRO2.ButtonNC()
        Me.ShapeButton082 = New GALVITRO2.ButtonNC()
        Me.ShapeButton092 = New GALVITRO2.ButtonNC()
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
        Me.ShapeButton292 = New GALVITRO2.ButtonNC()
        Me.ShapeButton302 = New GALVITRO2.ButtonNC()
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
        Me.ShapeButton752 = New GALVITRO2.ButtonNC()
        Me.ShapeButton762 = New GALVITRO2.ButtonNC()
        Me.ShapeButton772 = New GALVITRO2.ButtonNC()
        Me.ShapeButton782 = New GALVITRO2.ButtonNC()
        Me.ShapeButton792 = New GALVITRO2.ButtonNC()
        Me.ShapeButton802 = New GALVITRO2.ButtonNC()
        Me.ShapeButton81 = New GALVITRO2.ButtonNC()
        Me.ShapeButton82 = New GALVITRO2.ButtonNC()
        Me.ActionButton01 = New GALVITRO2.ButtonNC()
        Me.ActionButton02 = New GALVITRO2.ButtonNC()
        Me.ActionButton03 = New GALVITRO2.ButtonNC()
        Me.ActionButton04 = New GALVITRO2.ButtonNC()
        Me.ActionButton05 = New GALVITRO2.ButtonNC()
        Me.ActionButton06 = New GALVITRO2.ButtonNC()
        Me.ActionButton07 = New GALVITRO2.ButtonNC()
        Me.ActionButton08 = New GALVITRO2.ButtonNC()
        Me.ActionButton09 = New GALVITRO2.ButtonNC()
        Me.ActionButton10 = New GALVITRO2.ButtonNC()
        Me.ActionButton11 = New GALVITRO2.ButtonNC()
        Me.ActionButton12 = New GALVITRO2.ButtonNC()
        Me.ActionButton13 = New GALVITRO2.ButtonNC()
        Me.ActionButton14 = New GALVITRO2.ButtonNC()
        Me.ActionButton15 = New GALVITRO2.ButtonNC()
        Me.ActionButton16 = New GALVITRO2.ButtonNC()
        Me.ActionButton17 = New GALVITRO2.ButtonNC()
        Me.ActionButton18 = New GALVITRO2.ButtonNC()
        Me.ActionButton19 = New GALVITRO2.ButtonNC()
        Me.ActionButton20 = New GALVITRO2.ButtonNC()
        Me.ActionButton21 = New GALVITRO2.ButtonNC()
        Me.ActionButton22 = New GALVITRO2.ButtonNC()
        Me.ActionButton23 = New GALVITRO2.ButtonNC()
        Me.ActionButton24 = New GALVITRO2.ButtonNC()
        Me.PictureBox01 = New GALVITRO2.PictureBoxNC()
        Me.PictureBox02 = New GALVITRO2.PictureBoxNC()
        Me.Label01 = New GALVITRO2.LabelNC()
        Me.Label02 = New GALVITRO2.LabelNC()
        Me.Label03 = New GALVITRO2.LabelNC()
        Me.Label04 = New GALVITRO2.LabelNC()
        Me.BorderPanel01 = New GALVITRO2.PanelBlueBorder()
        Me.ComboBox01 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox02 = New GALVITRO2.ComboBoxNC()
        Me.Label05 = New GALVITRO2.LabelNC()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.BorderPanel02 = New GALVITRO2.PanelBlueBorder()
        Me.Panel01 = New GALVITRO2.PanelNC()
        Me.BorderPanel03 = New GALVITRO2.PanelBlueBorder()
        Me.Panel02 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline01 = New GALVITRO2.HeadingUnderline()
        Me.HeadingUnderline02 = New GALVITRO2.HeadingUnderline()
        Me.ComboBox03 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox04 = New GALVITRO2.ComboBoxNC()
        Me.TipProvider = New System.Windows.Forms.ToolTip(Me._components)
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItem01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem03 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem04 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem05 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem06 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem07 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem08 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem09 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InputTextBox = New GALVITRO2.TextBoxNC()
        Me.Panel03 = New GALVITRO2.PanelNC()
        Me.Panel04 = New GALVITRO2.PanelNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel.SuspendLayout()
        Me.LabelTopPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        CType(Me.ShapeSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ShapePanel.SuspendLayout()
        Me.BorderPanel01.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.BorderPanel02.SuspendLayout()
        Me.Panel01.SuspendLayout()
        Me.BorderPanel03.SuspendLayout()
        Me.Panel02.SuspendLayout()
        Me.ContextMenu.SuspendLayout()
        Me.Panel03.SuspendLayout()
        Me.Panel04.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.MainSplitContainer)
        Me.FormBackPanel.Controls.Add(Me.CloseButton)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10, 10, 10, 46)
        Me.FormBackPanel.Size = New System.Drawing.Size(1200, 900)
        Me.FormBackPanel.TabIndex = 0
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton01)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton02)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton03)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton04)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton05)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton06)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton07)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton08)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton09)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton10)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton11)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton12)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton13)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton14)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton15)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton16)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton17)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton18)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton19)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton20)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton21)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton22)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton23)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ActionButton24)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.PictureBox01)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.PictureBox02)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label01)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label02)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label03)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label04)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ComboBox01)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ComboBox02)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label05)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.BorderPanel02)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.HeadingUnderline01)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.HeadingUnderline02)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ComboBox03)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ComboBox04)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.InputTextBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.Panel02)
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.Name = "MainSplitContainer"
        Me.MainSplitContainer.SplitterDistance = 530
        Me.MainSplitContainer.Size = New System.Drawing.Size(1200, 900)
        Me.MainSplitContainer.TabIndex = 0
        '
        'ActionButton01
        '
        Me.ActionButton01.Location = New System.Drawing.Point(10, 70)
        Me.ActionButton01.Name = "ActionButton01"
        Me.ActionButton01.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton01.TabIndex = 0
        Me.ActionButton01.UseVisualStyleBackColor = True
        '
        'ActionButton02
        '
        Me.ActionButton02.Location = New System.Drawing.Point(106, 70)
        Me.ActionButton02.Name = "ActionButton02"
        Me.ActionButton02.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton02.TabIndex = 1
        Me.ActionButton02.UseVisualStyleBackColor = True
        '
        'ActionButton03
        '
        Me.ActionButton03.Location = New System.Drawing.Point(202, 70)
        Me.ActionButton03.Name = "ActionButton03"
        Me.ActionButton03.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton03.TabIndex = 2
        Me.ActionButton03.UseVisualStyleBackColor = True
        '
        'ActionButton04
        '
        Me.ActionButton04.Location = New System.Drawing.Point(298, 70)
        Me.ActionButton04.Name = "ActionButton04"
        Me.ActionButton04.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton04.TabIndex = 3
        Me.ActionButton04.UseVisualStyleBackColor = True
        '
        'ActionButton05
        '
        Me.ActionButton05.Location = New System.Drawing.Point(394, 70)
        Me.ActionButton05.Name = "ActionButton05"
        Me.ActionButton05.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton05.TabIndex = 4
        Me.ActionButton05.UseVisualStyleBackColor = True
        '
        'ActionButton06
        '
        Me.ActionButton06.Location = New System.Drawing.Point(10, 102)
        Me.ActionButton06.Name = "ActionButton06"
        Me.ActionButton06.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton06.TabIndex = 5
        Me.ActionButton06.UseVisualStyleBackColor = True
        '
        'ActionButton07
        '
        Me.ActionButton07.Location = New System.Drawing.Point(106, 102)
        Me.ActionButton07.Name = "ActionButton07"
        Me.ActionButton07.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton07.TabIndex = 6
        Me.ActionButton07.UseVisualStyleBackColor = True
        '
        'ActionButton08
        '
        Me.ActionButton08.Location = New System.Drawing.Point(202, 102)
        Me.ActionButton08.Name = "ActionButton08"
        Me.ActionButton08.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton08.TabIndex = 7
        Me.ActionButton08.UseVisualStyleBackColor = True
        '
        'ActionButton09
        '
        Me.ActionButton09.Location = New System.Drawing.Point(298, 102)
        Me.ActionButton09.Name = "ActionButton09"
        Me.ActionButton09.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton09.TabIndex = 8
        Me.ActionButton09.UseVisualStyleBackColor = True
        '
        'ActionButton10
        '
        Me.ActionButton10.Location = New System.Drawing.Point(394, 102)
        Me.ActionButton10.Name = "ActionButton10"
        Me.ActionButton10.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton10.TabIndex = 9
        Me.ActionButton10.UseVisualStyleBackColor = True
        '
        'ActionButton11
        '
        Me.ActionButton11.Location = New System.Drawing.Point(10, 134)
        Me.ActionButton11.Name = "ActionButton11"
        Me.ActionButton11.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton11.TabIndex = 10
        Me.ActionButton11.UseVisualStyleBackColor = True
        '
        'ActionButton12
        '
        Me.ActionButton12.Location = New System.Drawing.Point(106, 134)
        Me.ActionButton12.Name = "ActionButton12"
        Me.ActionButton12.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton12.TabIndex = 11
        Me.ActionButton12.UseVisualStyleBackColor = True
        '
        'ActionButton13
        '
        Me.ActionButton13.Location = New System.Drawing.Point(202, 134)
        Me.ActionButton13.Name = "ActionButton13"
        Me.ActionButton13.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton13.TabIndex = 12
        Me.ActionButton13.UseVisualStyleBackColor = True
        '
        'ActionButton14
        '
        Me.ActionButton14.Location = New System.Drawing.Point(298, 134)
        Me.ActionButton14.Name = "ActionButton14"
        Me.ActionButton14.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton14.TabIndex = 13
        Me.ActionButton14.UseVisualStyleBackColor = True
        '
        'ActionButton15
        '
        Me.ActionButton15.Location = New System.Drawing.Point(394, 134)
        Me.ActionButton15.Name = "ActionButton15"
        Me.ActionButton15.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton15.TabIndex = 14
        Me.ActionButton15.UseVisualStyleBackColor = True
        '
        'ActionButton16
        '
        Me.ActionButton16.Location = New System.Drawing.Point(10, 166)
        Me.ActionButton16.Name = "ActionButton16"
        Me.ActionButton16.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton16.TabIndex = 15
        Me.ActionButton16.UseVisualStyleBackColor = True
        '
        'ActionButton17
        '
        Me.ActionButton17.Location = New System.Drawing.Point(106, 166)
        Me.ActionButton17.Name = "ActionButton17"
        Me.ActionButton17.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton17.TabIndex = 16
        Me.ActionButton17.UseVisualStyleBackColor = True
        '
        'ActionButton18
        '
        Me.ActionButton18.Location = New System.Drawing.Point(202, 166)
        Me.ActionButton18.Name = "ActionButton18"
        Me.ActionButton18.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton18.TabIndex = 17
        Me.ActionButton18.UseVisualStyleBackColor = True
        '
        'ActionButton19
        '
        Me.ActionButton19.Location = New System.Drawing.Point(298, 166)
        Me.ActionButton19.Name = "ActionButton19"
        Me.ActionButton19.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton19.TabIndex = 18
        Me.ActionButton19.UseVisualStyleBackColor = True
        '
        'ActionButton20
        '
        Me.ActionButton20.Location = New System.Drawing.Point(394, 166)
        Me.ActionButton20.Name = "ActionButton20"
        Me.ActionButton20.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton20.TabIndex = 19
        Me.ActionButton20.UseVisualStyleBackColor = True
        '
        'ActionButton21
        '
        Me.ActionButton21.Location = New System.Drawing.Point(10, 198)
        Me.ActionButton21.Name = "ActionButton21"
        Me.ActionButton21.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton21.TabIndex = 20
        Me.ActionButton21.UseVisualStyleBackColor = True
        '
        'ActionButton22
        '
        Me.ActionButton22.Location = New System.Drawing.Point(106, 198)
        Me.ActionButton22.Name = "ActionButton22"
        Me.ActionButton22.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton22.TabIndex = 21
        Me.ActionButton22.UseVisualStyleBackColor = True
        '
        'ActionButton23
        '
        Me.ActionButton23.Location = New System.Drawing.Point(202, 198)
        Me.ActionButton23.Name = "ActionButton23"
        Me.ActionButton23.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton23.TabIndex = 22
        Me.ActionButton23.UseVisualStyleBackColor = True
        '
        'ActionButton24
        '
        Me.ActionButton24.Location = New System.Drawing.Point(298, 198)
        Me.ActionButton24.Name = "ActionButton24"
        Me.ActionButton24.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton24.TabIndex = 23
        Me.ActionButton24.UseVisualStyleBackColor = True
        '
        'PictureBox01
        '
        Me.PictureBox01.Location = New System.Drawing.Point(394, 198)
        Me.PictureBox01.Name = "PictureBox01"
        Me.PictureBox01.Size = New System.Drawing.Size(60, 40)
        Me.PictureBox01.TabIndex = 24
        '
        'PictureBox02
        '
        Me.PictureBox02.Location = New System.Drawing.Point(460, 198)
        Me.PictureBox02.Name = "PictureBox02"
        Me.PictureBox02.Size = New System.Drawing.Size(60, 40)
        Me.PictureBox02.TabIndex = 25
        '
        'Label01
        '
        Me.Label01.Location = New System.Drawing.Point(10, 244)
        Me.Label01.Name = "Label01"
        Me.Label01.Size = New System.Drawing.Size(110, 20)
        Me.Label01.TabIndex = 26
        '
        'Label02
        '
        Me.Label02.Location = New System.Drawing.Point(126, 244)
        Me.Label02.Name = "Label02"
        Me.Label02.Size = New System.Drawing.Size(110, 20)
        Me.Label02.TabIndex = 27
        '
        'Label03
        '
        Me.Label03.Location = New System.Drawing.Point(242, 244)
        Me.Label03.Name = "Label03"
        Me.Label03.Size = New System.Drawing.Size(110, 20)
        Me.Label03.TabIndex = 28
        '
        'Label04
        '
        Me.Label04.Location = New System.Drawing.Point(358, 244)
        Me.Label04.Name = "Label04"
        Me.Label04.Size = New System.Drawing.Size(110, 20)
        Me.Label04.TabIndex = 29
        '
        'ComboBox01
        '
        Me.ComboBox01.FormattingEnabled = True
        Me.ComboBox01.Location = New System.Drawing.Point(126, 270)
        Me.ComboBox01.Name = "ComboBox01"
        Me.ComboBox01.Size = New System.Drawing.Size(150, 22)
        Me.ComboBox01.TabIndex = 30
        '
        'ComboBox02
        '
        Me.ComboBox02.FormattingEnabled = True
        Me.ComboBox02.Location = New System.Drawing.Point(282, 270)
        Me.ComboBox02.Name = "ComboBox02"
        Me.ComboBox02.Size = New System.Drawing.Size(150, 22)
        Me.ComboBox02.TabIndex = 31
        '
        'Label05
        '
        Me.Label05.Location = New System.Drawing.Point(10, 270)
        Me.Label05.Name = "Label05"
        Me.Label05.Size = New System.Drawing.Size(110, 20)
        Me.Label05.TabIndex = 32
        '
        'BorderPanel02
        '
        Me.BorderPanel02.Controls.Add(Me.BorderPanel01)
        Me.BorderPanel02.Location = New System.Drawing.Point(10, 326)
        Me.BorderPanel02.Name = "BorderPanel02"
        Me.BorderPanel02.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel02.Size = New System.Drawing.Size(100, 82)
        Me.BorderPanel02.TabIndex = 33
        '
        'BorderPanel01
        '
        Me.BorderPanel01.Controls.Add(Me.BorderPanel03)
        Me.BorderPanel01.Location = New System.Drawing.Point(10, 10)
        Me.BorderPanel01.Name = "BorderPanel01"
        Me.BorderPanel01.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel01.Size = New System.Drawing.Size(80, 56)
        Me.BorderPanel01.TabIndex = 0
        '
        'BorderPanel03
        '
        Me.BorderPanel03.Location = New System.Drawing.Point(10, 10)
        Me.BorderPanel03.Name = "BorderPanel03"
        Me.BorderPanel03.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel03.Size = New System.Drawing.Size(60, 30)
        Me.BorderPanel03.TabIndex = 0
        '
        'HeadingUnderline01
        '
        Me.HeadingUnderline01.Location = New System.Drawing.Point(10, 10)
        Me.HeadingUnderline01.Name = "HeadingUnderline01"
        Me.HeadingUnderline01.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderline01.TabIndex = 34
        '
        'HeadingUnderline02
        '
        Me.HeadingUnderline02.Location = New System.Drawing.Point(10, 40)
        Me.HeadingUnderline02.Name = "HeadingUnderline02"
        Me.HeadingUnderline02.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderline02.TabIndex = 35
        '
        'ComboBox03
        '
        Me.ComboBox03.FormattingEnabled = True
        Me.ComboBox03.Location = New System.Drawing.Point(10, 298)
        Me.ComboBox03.Name = "ComboBox03"
        Me.ComboBox03.Size = New System.Drawing.Size(150, 22)
        Me.ComboBox03.TabIndex = 36
        '
        'ComboBox04
        '
        Me.ComboBox04.FormattingEnabled = True
        Me.ComboBox04.Location = New System.Drawing.Point(166, 298)
        Me.ComboBox04.Name = "ComboBox04"
        Me.ComboBox04.Size = New System.Drawing.Size(150, 22)
        Me.ComboBox04.TabIndex = 37
        '
        'InputTextBox
        '
        Me.InputTextBox.Location = New System.Drawing.Point(10, 414)
        Me.InputTextBox.Name = "InputTextBox"
        Me.InputTextBox.Size = New System.Drawing.Size(150, 22)
        Me.InputTextBox.TabIndex = 38
        '
        'Panel02
        '
        Me.Panel02.Controls.Add(Me.Panel01)
        Me.Panel02.Location = New System.Drawing.Point(10, 10)
        Me.Panel02.Name = "Panel02"
        Me.Panel02.Size = New System.Drawing.Size(594, 1746)
        Me.Panel02.TabIndex = 0
        '
        'Panel01
        '
        Me.Panel01.Controls.Add(Me.LabelTopPanel)
        Me.Panel01.Controls.Add(Me.ContentPanel)
        Me.Panel01.Controls.Add(Me.ShapePanel)
        Me.Panel01.Controls.Add(Me.Panel03)
        Me.Panel01.Controls.Add(Me.Panel04)
        Me.Panel01.Location = New System.Drawing.Point(10, 10)
        Me.Panel01.Name = "Panel01"
        Me.Panel01.Size = New System.Drawing.Size(574, 1720)
        Me.Panel01.TabIndex = 0
        '
        'LabelTopPanel
        '
        Me.LabelTopPanel.Location = New System.Drawing.Point(10, 10)
        Me.LabelTopPanel.Name = "LabelTopPanel"
        Me.LabelTopPanel.Size = New System.Drawing.Size(60, 30)
        Me.LabelTopPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Location = New System.Drawing.Point(10, 46)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(60, 30)
        Me.ContentPanel.TabIndex = 1
        '
        'ShapePanel
        '
        Me.ShapePanel.Controls.Add(Me.ShapeButton1)
        Me.ShapePanel.Controls.Add(Me.ShapeButton2)
        Me.ShapePanel.Controls.Add(Me.ShapeComboBox)
        Me.ShapePanel.Controls.Add(Me.ShapeButton3)
        Me.ShapePanel.Controls.Add(Me.ShapeButton4)
        Me.ShapePanel.Controls.Add(Me.ShapeButton5)
        Me.ShapePanel.Controls.Add(Me.ShapeButton6)
        Me.ShapePanel.Controls.Add(Me.ShapeButton7)
        Me.ShapePanel.Controls.Add(Me.ShapeButton8)
        Me.ShapePanel.Controls.Add(Me.ShapeButton9)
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
        Me.ShapePanel.Controls.Add(Me.ShapeButton01)
        Me.ShapePanel.Controls.Add(Me.ShapeButton02)
        Me.ShapePanel.Controls.Add(Me.ShapeButton03)
        Me.ShapePanel.Controls.Add(Me.ShapeButton04)
        Me.ShapePanel.Controls.Add(Me.ShapeButton05)
        Me.ShapePanel.Controls.Add(Me.ShapeButton06)
        Me.ShapePanel.Controls.Add(Me.ShapeButton07)
        Me.ShapePanel.Controls.Add(Me.ShapeButton08)
        Me.ShapePanel.Controls.Add(Me.ShapeButton09)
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
        Me.ShapePanel.Controls.Add(Me.ShapeButton75)
        Me.ShapePanel.Controls.Add(Me.ShapeButton76)
        Me.ShapePanel.Controls.Add(Me.ShapeButton77)
        Me.ShapePanel.Controls.Add(Me.ShapeButton78)
        Me.ShapePanel.Controls.Add(Me.ShapeButton79)
        Me.ShapePanel.Controls.Add(Me.ShapeButton80)
        Me.ShapePanel.Controls.Add(Me.ShapeButton012)
        Me.ShapePanel.Controls.Add(Me.ShapeButton022)
        Me.ShapePanel.Controls.Add(Me.ShapeButton032)
        Me.ShapePanel.Controls.Add(Me.ShapeButton042)
        Me.ShapePanel.Controls.Add(Me.ShapeButton052)
        Me.ShapePanel.Controls.Add(Me.ShapeButton062)
        Me.ShapePanel.Controls.Add(Me.ShapeButton072)
        Me.ShapePanel.Controls.Add(Me.ShapeButton082)
        Me.ShapePanel.Controls.Add(Me.ShapeButton092)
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
        Me.ShapePanel.Controls.Add(Me.ShapeButton292)
        Me.ShapePanel.Controls.Add(Me.ShapeButton302)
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
        Me.ShapePanel.Controls.Add(Me.ShapeButton752)
        Me.ShapePanel.Controls.Add(Me.ShapeButton762)
        Me.ShapePanel.Controls.Add(Me.ShapeButton772)
        Me.ShapePanel.Controls.Add(Me.ShapeButton782)
        Me.ShapePanel.Controls.Add(Me.ShapeButton792)
        Me.ShapePanel.Controls.Add(Me.ShapeButton802)
        Me.ShapePanel.Controls.Add(Me.ShapeButton81)
        Me.ShapePanel.Controls.Add(Me.ShapeButton82)
        Me.ShapePanel.Location = New System.Drawing.Point(10, 82)
        Me.ShapePanel.Name = "ShapePanel"
        Me.ShapePanel.Size = New System.Drawing.Size(554, 1550)
        Me.ShapePanel.TabIndex = 2
        '
        'ShapeButton1
        '
        Me.ShapeButton1.Location = New System.Drawing.Point(10, 10)
        Me.ShapeButton1.Name = "ShapeButton1"
        Me.ShapeButton1.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton1.TabIndex = 0
        Me.ShapeButton1.UseVisualStyleBackColor = True
        '
        'ShapeButton2
        '
        Me.ShapeButton2.Location = New System.Drawing.Point(106, 10)
        Me.ShapeButton2.Name = "ShapeButton2"
        Me.ShapeButton2.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton2.TabIndex = 1
        Me.ShapeButton2.UseVisualStyleBackColor = True
        '
        'ShapeComboBox
        '
        Me.ShapeComboBox.FormattingEnabled = True
        Me.ShapeComboBox.Location = New System.Drawing.Point(202, 10)
        Me.ShapeComboBox.Name = "ShapeComboBox"
        Me.ShapeComboBox.Size = New System.Drawing.Size(150, 22)
        Me.ShapeComboBox.TabIndex = 2
        '
        'ShapeButton3
        '
        Me.ShapeButton3.Location = New System.Drawing.Point(358, 10)
        Me.ShapeButton3.Name = "ShapeButton3"
        Me.ShapeButton3.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton3.TabIndex = 3
        Me.ShapeButton3.UseVisualStyleBackColor = True
        '
        'ShapeButton4
        '
        Me.ShapeButton4.Location = New System.Drawing.Point(454, 10)
        Me.ShapeButton4.Name = "ShapeButton4"
        Me.ShapeButton4.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton4.TabIndex = 4
        Me.ShapeButton4.UseVisualStyleBackColor = True
        '
        'ShapeButton5
        '
        Me.ShapeButton5.Location = New System.Drawing.Point(10, 42)
        Me.ShapeButton5.Name = "ShapeButton5"
        Me.ShapeButton5.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton5.TabIndex = 5
        Me.ShapeButton5.UseVisualStyleBackColor = True
        '
        'ShapeButton6
        '
        Me.ShapeButton6.Location = New System.Drawing.Point(106, 42)
        Me.ShapeButton6.Name = "ShapeButton6"
        Me.ShapeButton6.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton6.TabIndex = 6
        Me.ShapeButton6.UseVisualStyleBackColor = True
        '
        'ShapeButton7
        '
        Me.ShapeButton7.Location = New System.Drawing.Point(202, 42)
        Me.ShapeButton7.Name = "ShapeButton7"
        Me.ShapeButton7.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton7.TabIndex = 7
        Me.ShapeButton7.UseVisualStyleBackColor = True
        '
        'ShapeButton8
        '
        Me.ShapeButton8.Location = New System.Drawing.Point(298, 42)
        Me.ShapeButton8.Name = "ShapeButton8"
        Me.ShapeButton8.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton8.TabIndex = 8
        Me.ShapeButton8.UseVisualStyleBackColor = True
        '
        'ShapeButton9
        '
        Me.ShapeButton9.Location = New System.Drawing.Point(394, 42)
        Me.ShapeButton9.Name = "ShapeButton9"
        Me.ShapeButton9.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton9.TabIndex = 9
        Me.ShapeButton9.UseVisualStyleBackColor = True
        '
        'ShapeButton10
        '
        Me.ShapeButton10.Location = New System.Drawing.Point(10, 74)
        Me.ShapeButton10.Name = "ShapeButton10"
        Me.ShapeButton10.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton10.TabIndex = 10
        Me.ShapeButton10.UseVisualStyleBackColor = True
        '
        'ShapeButton11
        '
        Me.ShapeButton11.Location = New System.Drawing.Point(106, 74)
        Me.ShapeButton11.Name = "ShapeButton11"
        Me.ShapeButton11.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton11.TabIndex = 11
        Me.ShapeButton11.UseVisualStyleBackColor = True
        '
        'ShapeButton12
        '
        Me.ShapeButton12.Location = New System.Drawing.Point(202, 74)
        Me.ShapeButton12.Name = "ShapeButton12"
        Me.ShapeButton12.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton12.TabIndex = 12
        Me.ShapeButton12.UseVisualStyleBackColor = True
        '
        'ShapeButton13
        '
        Me.ShapeButton13.Location = New System.Drawing.Point(298, 74)
        Me.ShapeButton13.Name = "ShapeButton13"
        Me.ShapeButton13.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton13.TabIndex = 13
        Me.ShapeButton13.UseVisualStyleBackColor = True
        '
        'ShapeButton14
        '
        Me.ShapeButton14.Location = New System.Drawing.Point(394, 74)
        Me.ShapeButton14.Name = "ShapeButton14"
        Me.ShapeButton14.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton14.TabIndex = 14
        Me.ShapeButton14.UseVisualStyleBackColor = True
        '
        'ShapeButton15
        '
        Me.ShapeButton15.Location = New System.Drawing.Point(10, 106)
        Me.ShapeButton15.Name = "ShapeButton15"
        Me.ShapeButton15.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton15.TabIndex = 15
        Me.ShapeButton15.UseVisualStyleBackColor = True
        '
        'ShapeButton16
        '
        Me.ShapeButton16.Location = New System.Drawing.Point(106, 106)
        Me.ShapeButton16.Name = "ShapeButton16"
        Me.ShapeButton16.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton16.TabIndex = 16
        Me.ShapeButton16.UseVisualStyleBackColor = True
        '
        'ShapeButton17
        '
        Me.ShapeButton17.Location = New System.Drawing.Point(202, 106)
        Me.ShapeButton17.Name = "ShapeButton17"
        Me.ShapeButton17.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton17.TabIndex = 17
        Me.ShapeButton17.UseVisualStyleBackColor = True
        '
        'ShapeButton18
        '
        Me.ShapeButton18.Location = New System.Drawing.Point(298, 106)
        Me.ShapeButton18.Name = "ShapeButton18"
        Me.ShapeButton18.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton18.TabIndex = 18
        Me.ShapeButton18.UseVisualStyleBackColor = True
        '
        'ShapeButton19
        '
        Me.ShapeButton19.Location = New System.Drawing.Point(394, 106)
        Me.ShapeButton19.Name = "ShapeButton19"
        Me.ShapeButton19.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton19.TabIndex = 19
        Me.ShapeButton19.UseVisualStyleBackColor = True
        '
        'ShapeButton20
        '
        Me.ShapeButton20.Location = New System.Drawing.Point(10, 138)
        Me.ShapeButton20.Name = "ShapeButton20"
        Me.ShapeButton20.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton20.TabIndex = 20
        Me.ShapeButton20.UseVisualStyleBackColor = True
        '
        'ShapeButton21
        '
        Me.ShapeButton21.Location = New System.Drawing.Point(106, 138)
        Me.ShapeButton21.Name = "ShapeButton21"
        Me.ShapeButton21.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton21.TabIndex = 21
        Me.ShapeButton21.UseVisualStyleBackColor = True
        '
        'ShapeButton22
        '
        Me.ShapeButton22.Location = New System.Drawing.Point(202, 138)
        Me.ShapeButton22.Name = "ShapeButton22"
        Me.ShapeButton22.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton22.TabIndex = 22
        Me.ShapeButton22.UseVisualStyleBackColor = True
        '
        'ShapeButton23
        '
        Me.ShapeButton23.Location = New System.Drawing.Point(298, 138)
        Me.ShapeButton23.Name = "ShapeButton23"
        Me.ShapeButton23.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton23.TabIndex = 23
        Me.ShapeButton23.UseVisualStyleBackColor = True
        '
        'ShapeButton24
        '
        Me.ShapeButton24.Location = New System.Drawing.Point(394, 138)
        Me.ShapeButton24.Name = "ShapeButton24"
        Me.ShapeButton24.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton24.TabIndex = 24
        Me.ShapeButton24.UseVisualStyleBackColor = True
        '
        'ShapeButton25
        '
        Me.ShapeButton25.Location = New System.Drawing.Point(10, 170)
        Me.ShapeButton25.Name = "ShapeButton25"
        Me.ShapeButton25.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton25.TabIndex = 25
        Me.ShapeButton25.UseVisualStyleBackColor = True
        '
        'ShapeButton26
        '
        Me.ShapeButton26.Location = New System.Drawing.Point(106, 170)
        Me.ShapeButton26.Name = "ShapeButton26"
        Me.ShapeButton26.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton26.TabIndex = 26
        Me.ShapeButton26.UseVisualStyleBackColor = True
        '
        'ShapeButton27
        '
        Me.ShapeButton27.Location = New System.Drawing.Point(202, 170)
        Me.ShapeButton27.Name = "ShapeButton27"
        Me.ShapeButton27.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton27.TabIndex = 27
        Me.ShapeButton27.UseVisualStyleBackColor = True
        '
        'ShapeButton28
        '
        Me.ShapeButton28.Location = New System.Drawing.Point(298, 170)
        Me.ShapeButton28.Name = "ShapeButton28"
        Me.ShapeButton28.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton28.TabIndex = 28
        Me.ShapeButton28.UseVisualStyleBackColor = True
        '
        'ShapeButton29
        '
        Me.ShapeButton29.Location = New System.Drawing.Point(394, 170)
        Me.ShapeButton29.Name = "ShapeButton29"
        Me.ShapeButton29.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton29.TabIndex = 29
        Me.ShapeButton29.UseVisualStyleBackColor = True
        '
        'ShapeButton30
        '
        Me.ShapeButton30.Location = New System.Drawing.Point(10, 202)
        Me.ShapeButton30.Name = "ShapeButton30"
        Me.ShapeButton30.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton30.TabIndex = 30
        Me.ShapeButton30.UseVisualStyleBackColor = True
        '
        'ShapeButton31
        '
        Me.ShapeButton31.Location = New System.Drawing.Point(106, 202)
        Me.ShapeButton31.Name = "ShapeButton31"
        Me.ShapeButton31.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton31.TabIndex = 31
        Me.ShapeButton31.UseVisualStyleBackColor = True
        '
        'ShapeButton32
        '
        Me.ShapeButton32.Location = New System.Drawing.Point(202, 202)
        Me.ShapeButton32.Name = "ShapeButton32"
        Me.ShapeButton32.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton32.TabIndex = 32
        Me.ShapeButton32.UseVisualStyleBackColor = True
        '
        'ShapeButton33
        '
        Me.ShapeButton33.Location = New System.Drawing.Point(298, 202)
        Me.ShapeButton33.Name = "ShapeButton33"
        Me.ShapeButton33.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton33.TabIndex = 33
        Me.ShapeButton33.UseVisualStyleBackColor = True
        '
        'ShapeButton34
        '
        Me.ShapeButton34.Location = New System.Drawing.Point(394, 202)
        Me.ShapeButton34.Name = "ShapeButton34"
        Me.ShapeButton34.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton34.TabIndex = 34
        Me.ShapeButton34.UseVisualStyleBackColor = True
        '
        'ShapeButton35
        '
        Me.ShapeButton35.Location = New System.Drawing.Point(10, 234)
        Me.ShapeButton35.Name = "ShapeButton35"
        Me.ShapeButton35.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton35.TabIndex = 35
        Me.ShapeButton35.UseVisualStyleBackColor = True
        '
        'ShapeButton36
        '
        Me.ShapeButton36.Location = New System.Drawing.Point(106, 234)
        Me.ShapeButton36.Name = "ShapeButton36"
        Me.ShapeButton36.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton36.TabIndex = 36
        Me.ShapeButton36.UseVisualStyleBackColor = True
        '
        'ShapeButton37
        '
        Me.ShapeButton37.Location = New System.Drawing.Point(202, 234)
        Me.ShapeButton37.Name = "ShapeButton37"
        Me.ShapeButton37.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton37.TabIndex = 37
        Me.ShapeButton37.UseVisualStyleBackColor = True
        '
        'ShapeButton38
        '
        Me.ShapeButton38.Location = New System.Drawing.Point(298, 234)
        Me.ShapeButton38.Name = "ShapeButton38"
        Me.ShapeButton38.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton38.TabIndex = 38
        Me.ShapeButton38.UseVisualStyleBackColor = True
        '
        'ShapeButton39
        '
        Me.ShapeButton39.Location = New System.Drawing.Point(394, 234)
        Me.ShapeButton39.Name = "ShapeButton39"
        Me.ShapeButton39.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton39.TabIndex = 39
        Me.ShapeButton39.UseVisualStyleBackColor = True
        '
        'ShapeButton40
        '
        Me.ShapeButton40.Location = New System.Drawing.Point(10, 266)
        Me.ShapeButton40.Name = "ShapeButton40"
        Me.ShapeButton40.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton40.TabIndex = 40
        Me.ShapeButton40.UseVisualStyleBackColor = True
        '
        'ShapeButton41
        '
        Me.ShapeButton41.Location = New System.Drawing.Point(106, 266)
        Me.ShapeButton41.Name = "ShapeButton41"
        Me.ShapeButton41.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton41.TabIndex = 41
        Me.ShapeButton41.UseVisualStyleBackColor = True
        '
        'ShapeButton42
        '
        Me.ShapeButton42.Location = New System.Drawing.Point(202, 266)
        Me.ShapeButton42.Name = "ShapeButton42"
        Me.ShapeButton42.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton42.TabIndex = 42
        Me.ShapeButton42.UseVisualStyleBackColor = True
        '
        'ShapeButton43
        '
        Me.ShapeButton43.Location = New System.Drawing.Point(298, 266)
        Me.ShapeButton43.Name = "ShapeButton43"
        Me.ShapeButton43.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton43.TabIndex = 43
        Me.ShapeButton43.UseVisualStyleBackColor = True
        '
        'ShapeButton44
        '
        Me.ShapeButton44.Location = New System.Drawing.Point(394, 266)
        Me.ShapeButton44.Name = "ShapeButton44"
        Me.ShapeButton44.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton44.TabIndex = 44
        Me.ShapeButton44.UseVisualStyleBackColor = True
        '
        'ShapeButton45
        '
        Me.ShapeButton45.Location = New System.Drawing.Point(10, 298)
        Me.ShapeButton45.Name = "ShapeButton45"
        Me.ShapeButton45.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton45.TabIndex = 45
        Me.ShapeButton45.UseVisualStyleBackColor = True
        '
        'ShapeButton46
        '
        Me.ShapeButton46.Location = New System.Drawing.Point(106, 298)
        Me.ShapeButton46.Name = "ShapeButton46"
        Me.ShapeButton46.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton46.TabIndex = 46
        Me.ShapeButton46.UseVisualStyleBackColor = True
        '
        'ShapeButton47
        '
        Me.ShapeButton47.Location = New System.Drawing.Point(202, 298)
        Me.ShapeButton47.Name = "ShapeButton47"
        Me.ShapeButton47.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton47.TabIndex = 47
        Me.ShapeButton47.UseVisualStyleBackColor = True
        '
        'ShapeButton48
        '
        Me.ShapeButton48.Location = New System.Drawing.Point(298, 298)
        Me.ShapeButton48.Name = "ShapeButton48"
        Me.ShapeButton48.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton48.TabIndex = 48
        Me.ShapeButton48.UseVisualStyleBackColor = True
        '
        'ShapeButton49
        '
        Me.ShapeButton49.Location = New System.Drawing.Point(394, 298)
        Me.ShapeButton49.Name = "ShapeButton49"
        Me.ShapeButton49.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton49.TabIndex = 49
        Me.ShapeButton49.UseVisualStyleBackColor = True
        '
        'ShapeButton50
        '
        Me.ShapeButton50.Location = New System.Drawing.Point(10, 330)
        Me.ShapeButton50.Name = "ShapeButton50"
        Me.ShapeButton50.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton50.TabIndex = 50
        Me.ShapeButton50.UseVisualStyleBackColor = True
        '
        'ShapeButton51
        '
        Me.ShapeButton51.Location = New System.Drawing.Point(106, 330)
        Me.ShapeButton51.Name = "ShapeButton51"
        Me.ShapeButton51.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton51.TabIndex = 51
        Me.ShapeButton51.UseVisualStyleBackColor = True
        '
        'ShapeButton52
        '
        Me.ShapeButton52.Location = New System.Drawing.Point(202, 330)
        Me.ShapeButton52.Name = "ShapeButton52"
        Me.ShapeButton52.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton52.TabIndex = 52
        Me.ShapeButton52.UseVisualStyleBackColor = True
        '
        'ShapeButton53
        '
        Me.ShapeButton53.Location = New System.Drawing.Point(298, 330)
        Me.ShapeButton53.Name = "ShapeButton53"
        Me.ShapeButton53.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton53.TabIndex = 53
        Me.ShapeButton53.UseVisualStyleBackColor = True
        '
        'ShapeButton54
        '
        Me.ShapeButton54.Location = New System.Drawing.Point(394, 330)
        Me.ShapeButton54.Name = "ShapeButton54"
        Me.ShapeButton54.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton54.TabIndex = 54
        Me.ShapeButton54.UseVisualStyleBackColor = True
        '
        'ShapeButton55
        '
        Me.ShapeButton55.Location = New System.Drawing.Point(10, 362)
        Me.ShapeButton55.Name = "ShapeButton55"
        Me.ShapeButton55.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton55.TabIndex = 55
        Me.ShapeButton55.UseVisualStyleBackColor = True
        '
        'ShapeButton56
        '
        Me.ShapeButton56.Location = New System.Drawing.Point(106, 362)
        Me.ShapeButton56.Name = "ShapeButton56"
        Me.ShapeButton56.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton56.TabIndex = 56
        Me.ShapeButton56.UseVisualStyleBackColor = True
        '
        'ShapeButton57
        '
        Me.ShapeButton57.Location = New System.Drawing.Point(202, 362)
        Me.ShapeButton57.Name = "ShapeButton57"
        Me.ShapeButton57.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton57.TabIndex = 57
        Me.ShapeButton57.UseVisualStyleBackColor = True
        '
        'ShapeButton58
        '
        Me.ShapeButton58.Location = New System.Drawing.Point(298, 362)
        Me.ShapeButton58.Name = "ShapeButton58"
        Me.ShapeButton58.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton58.TabIndex = 58
        Me.ShapeButton58.UseVisualStyleBackColor = True
        '
        'ShapeButton59
        '
        Me.ShapeButton59.Location = New System.Drawing.Point(394, 362)
        Me.ShapeButton59.Name = "ShapeButton59"
        Me.ShapeButton59.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton59.TabIndex = 59
        Me.ShapeButton59.UseVisualStyleBackColor = True
        '
        'ShapeButton60
        '
        Me.ShapeButton60.Location = New System.Drawing.Point(10, 394)
        Me.ShapeButton60.Name = "ShapeButton60"
        Me.ShapeButton60.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton60.TabIndex = 60
        Me.ShapeButton60.UseVisualStyleBackColor = True
        '
        'ShapeButton61
        '
        Me.ShapeButton61.Location = New System.Drawing.Point(106, 394)
        Me.ShapeButton61.Name = "ShapeButton61"
        Me.ShapeButton61.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton61.TabIndex = 61
        Me.ShapeButton61.UseVisualStyleBackColor = True
        '
        'ShapeButton62
        '
        Me.ShapeButton62.Location = New System.Drawing.Point(202, 394)
        Me.ShapeButton62.Name = "ShapeButton62"
        Me.ShapeButton62.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton62.TabIndex = 62
        Me.ShapeButton62.UseVisualStyleBackColor = True
        '
        'ShapeButton63
        '
        Me.ShapeButton63.Location = New System.Drawing.Point(298, 394)
        Me.ShapeButton63.Name = "ShapeButton63"
        Me.ShapeButton63.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton63.TabIndex = 63
        Me.ShapeButton63.UseVisualStyleBackColor = True
        '
        'ShapeButton64
        '
        Me.ShapeButton64.Location = New System.Drawing.Point(394, 394)
        Me.ShapeButton64.Name = "ShapeButton64"
        Me.ShapeButton64.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton64.TabIndex = 64
        Me.ShapeButton64.UseVisualStyleBackColor = True
        '
        'ShapeButton65
        '
        Me.ShapeButton65.Location = New System.Drawing.Point(10, 426)
        Me.ShapeButton65.Name = "ShapeButton65"
        Me.ShapeButton65.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton65.TabIndex = 65
        Me.ShapeButton65.UseVisualStyleBackColor = True
        '
        'ShapeButton66
        '
        Me.ShapeButton66.Location = New System.Drawing.Point(106, 426)
        Me.ShapeButton66.Name = "ShapeButton66"
        Me.ShapeButton66.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton66.TabIndex = 66
        Me.ShapeButton66.UseVisualStyleBackColor = True
        '
        'ShapeButton67
        '
        Me.ShapeButton67.Location = New System.Drawing.Point(202, 426)
        Me.ShapeButton67.Name = "ShapeButton67"
        Me.ShapeButton67.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton67.TabIndex = 67
        Me.ShapeButton67.UseVisualStyleBackColor = True
        '
        'ShapeButton68
        '
        Me.ShapeButton68.Location = New System.Drawing.Point(298, 426)
        Me.ShapeButton68.Name = "ShapeButton68"
        Me.ShapeButton68.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton68.TabIndex = 68
        Me.ShapeButton68.UseVisualStyleBackColor = True
        '
        'ShapeButton69
        '
        Me.ShapeButton69.Location = New System.Drawing.Point(394, 426)
        Me.ShapeButton69.Name = "ShapeButton69"
        Me.ShapeButton69.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton69.TabIndex = 69
        Me.ShapeButton69.UseVisualStyleBackColor = True
        '
        'ShapeButton70
        '
        Me.ShapeButton70.Location = New System.Drawing.Point(10, 458)
        Me.ShapeButton70.Name = "ShapeButton70"
        Me.ShapeButton70.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton70.TabIndex = 70
        Me.ShapeButton70.UseVisualStyleBackColor = True
        '
        'ShapeButton71
        '
        Me.ShapeButton71.Location = New System.Drawing.Point(106, 458)
        Me.ShapeButton71.Name = "ShapeButton71"
        Me.ShapeButton71.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton71.TabIndex = 71
        Me.ShapeButton71.UseVisualStyleBackColor = True
        '
        'ShapeButton72
        '
        Me.ShapeButton72.Location = New System.Drawing.Point(202, 458)
        Me.ShapeButton72.Name = "ShapeButton72"
        Me.ShapeButton72.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton72.TabIndex = 72
        Me.ShapeButton72.UseVisualStyleBackColor = True
        '
        'ShapeButton73
        '
        Me.ShapeButton73.Location = New System.Drawing.Point(298, 458)
        Me.ShapeButton73.Name = "ShapeButton73"
        Me.ShapeButton73.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton73.TabIndex = 73
        Me.ShapeButton73.UseVisualStyleBackColor = True
        '
        'ShapeButton74
        '
        Me.ShapeButton74.Location = New System.Drawing.Point(394, 458)
        Me.ShapeButton74.Name = "ShapeButton74"
        Me.ShapeButton74.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton74.TabIndex = 74
        Me.ShapeButton74.UseVisualStyleBackColor = True
        '
        'ShapeButton01
        '
        Me.ShapeButton01.Location = New System.Drawing.Point(10, 490)
        Me.ShapeButton01.Name = "ShapeButton01"
        Me.ShapeButton01.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton01.TabIndex = 75
        Me.ShapeButton01.UseVisualStyleBackColor = True
        '
        'ShapeButton02
        '
        Me.ShapeButton02.Location = New System.Drawing.Point(106, 490)
        Me.ShapeButton02.Name = "ShapeButton02"
        Me.ShapeButton02.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton02.TabIndex = 76
        Me.ShapeButton02.UseVisualStyleBackColor = True
        '
        'ShapeButton03
        '
        Me.ShapeButton03.Location = New System.Drawing.Point(202, 490)
        Me.ShapeButton03.Name = "ShapeButton03"
        Me.ShapeButton03.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton03.TabIndex = 77
        Me.ShapeButton03.UseVisualStyleBackColor = True
        '
        'ShapeButton04
        '
        Me.ShapeButton04.Location = New System.Drawing.Point(298, 490)
        Me.ShapeButton04.Name = "ShapeButton04"
        Me.ShapeButton04.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton04.TabIndex = 78
        Me.ShapeButton04.UseVisualStyleBackColor = True
        '
        'ShapeButton05
        '
        Me.ShapeButton05.Location = New System.Drawing.Point(394, 490)
        Me.ShapeButton05.Name = "ShapeButton05"
        Me.ShapeButton05.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton05.TabIndex = 79
        Me.ShapeButton05.UseVisualStyleBackColor = True
        '
        'ShapeButton06
        '
        Me.ShapeButton06.Location = New System.Drawing.Point(10, 522)
        Me.ShapeButton06.Name = "ShapeButton06"
        Me.ShapeButton06.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton06.TabIndex = 80
        Me.ShapeButton06.UseVisualStyleBackColor = True
        '
        'ShapeButton07
        '
        Me.ShapeButton07.Location = New System.Drawing.Point(106, 522)
        Me.ShapeButton07.Name = "ShapeButton07"
        Me.ShapeButton07.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton07.TabIndex = 81
        Me.ShapeButton07.UseVisualStyleBackColor = True
        '
        'ShapeButton08
        '
        Me.ShapeButton08.Location = New System.Drawing.Point(202, 522)
        Me.ShapeButton08.Name = "ShapeButton08"
        Me.ShapeButton08.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton08.TabIndex = 82
        Me.ShapeButton08.UseVisualStyleBackColor = True
        '
        'ShapeButton09
        '
        Me.ShapeButton09.Location = New System.Drawing.Point(298, 522)
        Me.ShapeButton09.Name = "ShapeButton09"
        Me.ShapeButton09.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton09.TabIndex = 83
        Me.ShapeButton09.UseVisualStyleBackColor = True
        '
        'ShapeButton102
        '
        Me.ShapeButton102.Location = New System.Drawing.Point(394, 522)
        Me.ShapeButton102.Name = "ShapeButton102"
        Me.ShapeButton102.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton102.TabIndex = 84
        Me.ShapeButton102.UseVisualStyleBackColor = True
        '
        'ShapeButton112
        '
        Me.ShapeButton112.Location = New System.Drawing.Point(10, 554)
        Me.ShapeButton112.Name = "ShapeButton112"
        Me.ShapeButton112.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton112.TabIndex = 85
        Me.ShapeButton112.UseVisualStyleBackColor = True
        '
        'ShapeButton122
        '
        Me.ShapeButton122.Location = New System.Drawing.Point(106, 554)
        Me.ShapeButton122.Name = "ShapeButton122"
        Me.ShapeButton122.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton122.TabIndex = 86
        Me.ShapeButton122.UseVisualStyleBackColor = True
        '
        'ShapeButton132
        '
        Me.ShapeButton132.Location = New System.Drawing.Point(202, 554)
        Me.ShapeButton132.Name = "ShapeButton132"
        Me.ShapeButton132.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton132.TabIndex = 87
        Me.ShapeButton132.UseVisualStyleBackColor = True
        '
        'ShapeButton142
        '
        Me.ShapeButton142.Location = New System.Drawing.Point(298, 554)
        Me.ShapeButton142.Name = "ShapeButton142"
        Me.ShapeButton142.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton142.TabIndex = 88
        Me.ShapeButton142.UseVisualStyleBackColor = True
        '
        'ShapeButton152
        '
        Me.ShapeButton152.Location = New System.Drawing.Point(394, 554)
        Me.ShapeButton152.Name = "ShapeButton152"
        Me.ShapeButton152.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton152.TabIndex = 89
        Me.ShapeButton152.UseVisualStyleBackColor = True
        '
        'ShapeButton162
        '
        Me.ShapeButton162.Location = New System.Drawing.Point(10, 586)
        Me.ShapeButton162.Name = "ShapeButton162"
        Me.ShapeButton162.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton162.TabIndex = 90
        Me.ShapeButton162.UseVisualStyleBackColor = True
        '
        'ShapeButton172
        '
        Me.ShapeButton172.Location = New System.Drawing.Point(106, 586)
        Me.ShapeButton172.Name = "ShapeButton172"
        Me.ShapeButton172.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton172.TabIndex = 91
        Me.ShapeButton172.UseVisualStyleBackColor = True
        '
        'ShapeButton182
        '
        Me.ShapeButton182.Location = New System.Drawing.Point(202, 586)
        Me.ShapeButton182.Name = "ShapeButton182"
        Me.ShapeButton182.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton182.TabIndex = 92
        Me.ShapeButton182.UseVisualStyleBackColor = True
        '
        'ShapeButton192
        '
        Me.ShapeButton192.Location = New System.Drawing.Point(298, 586)
        Me.ShapeButton192.Name = "ShapeButton192"
        Me.ShapeButton192.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton192.TabIndex = 93
        Me.ShapeButton192.UseVisualStyleBackColor = True
        '
        'ShapeButton202
        '
        Me.ShapeButton202.Location = New System.Drawing.Point(394, 586)
        Me.ShapeButton202.Name = "ShapeButton202"
        Me.ShapeButton202.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton202.TabIndex = 94
        Me.ShapeButton202.UseVisualStyleBackColor = True
        '
        'ShapeButton212
        '
        Me.ShapeButton212.Location = New System.Drawing.Point(10, 618)
        Me.ShapeButton212.Name = "ShapeButton212"
        Me.ShapeButton212.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton212.TabIndex = 95
        Me.ShapeButton212.UseVisualStyleBackColor = True
        '
        'ShapeButton222
        '
        Me.ShapeButton222.Location = New System.Drawing.Point(106, 618)
        Me.ShapeButton222.Name = "ShapeButton222"
        Me.ShapeButton222.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton222.TabIndex = 96
        Me.ShapeButton222.UseVisualStyleBackColor = True
        '
        'ShapeButton232
        '
        Me.ShapeButton232.Location = New System.Drawing.Point(202, 618)
        Me.ShapeButton232.Name = "ShapeButton232"
        Me.ShapeButton232.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton232.TabIndex = 97
        Me.ShapeButton232.UseVisualStyleBackColor = True
        '
        'ShapeButton242
        '
        Me.ShapeButton242.Location = New System.Drawing.Point(298, 618)
        Me.ShapeButton242.Name = "ShapeButton242"
        Me.ShapeButton242.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton242.TabIndex = 98
        Me.ShapeButton242.UseVisualStyleBackColor = True
        '
        'ShapeButton252
        '
        Me.ShapeButton252.Location = New System.Drawing.Point(394, 618)
        Me.ShapeButton252.Name = "ShapeButton252"
        Me.ShapeButton252.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton252.TabIndex = 99
        Me.ShapeButton252.UseVisualStyleBackColor = True
        '
        'ShapeButton262
        '
        Me.ShapeButton262.Location = New System.Drawing.Point(10, 650)
        Me.ShapeButton262.Name = "ShapeButton262"
        Me.ShapeButton262.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton262.TabIndex = 100
        Me.ShapeButton262.UseVisualStyleBackColor = True
        '
        'ShapeButton272
        '
        Me.ShapeButton272.Location = New System.Drawing.Point(106, 650)
        Me.ShapeButton272.Name = "ShapeButton272"
        Me.ShapeButton272.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton272.TabIndex = 101
        Me.ShapeButton272.UseVisualStyleBackColor = True
        '
        'ShapeButton282
        '
        Me.ShapeButton282.Location = New System.Drawing.Point(202, 650)
        Me.ShapeButton282.Name = "ShapeButton282"
        Me.ShapeButton282.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton282.TabIndex = 102
        Me.ShapeButton282.UseVisualStyleBackColor = True
        '
        'ShapeSpinBox
        '
        Me.ShapeSpinBox.Location = New System.Drawing.Point(298, 650)
        Me.ShapeSpinBox.Name = "ShapeSpinBox"
        Me.ShapeSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.ShapeSpinBox.TabIndex = 103
        '
        'ShapeButton312
        '
        Me.ShapeButton312.Location = New System.Drawing.Point(374, 650)
        Me.ShapeButton312.Name = "ShapeButton312"
        Me.ShapeButton312.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton312.TabIndex = 104
        Me.ShapeButton312.UseVisualStyleBackColor = True
        '
        'ShapeButton322
        '
        Me.ShapeButton322.Location = New System.Drawing.Point(10, 682)
        Me.ShapeButton322.Name = "ShapeButton322"
        Me.ShapeButton322.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton322.TabIndex = 105
        Me.ShapeButton322.UseVisualStyleBackColor = True
        '
        'ShapeButton332
        '
        Me.ShapeButton332.Location = New System.Drawing.Point(106, 682)
        Me.ShapeButton332.Name = "ShapeButton332"
        Me.ShapeButton332.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton332.TabIndex = 106
        Me.ShapeButton332.UseVisualStyleBackColor = True
        '
        'ShapeButton342
        '
        Me.ShapeButton342.Location = New System.Drawing.Point(202, 682)
        Me.ShapeButton342.Name = "ShapeButton342"
        Me.ShapeButton342.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton342.TabIndex = 107
        Me.ShapeButton342.UseVisualStyleBackColor = True
        '
        'ShapeButton352
        '
        Me.ShapeButton352.Location = New System.Drawing.Point(298, 682)
        Me.ShapeButton352.Name = "ShapeButton352"
        Me.ShapeButton352.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton352.TabIndex = 108
        Me.ShapeButton352.UseVisualStyleBackColor = True
        '
        'ShapeButton362
        '
        Me.ShapeButton362.Location = New System.Drawing.Point(394, 682)
        Me.ShapeButton362.Name = "ShapeButton362"
        Me.ShapeButton362.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton362.TabIndex = 109
        Me.ShapeButton362.UseVisualStyleBackColor = True
        '
        'ShapeButton372
        '
        Me.ShapeButton372.Location = New System.Drawing.Point(10, 714)
        Me.ShapeButton372.Name = "ShapeButton372"
        Me.ShapeButton372.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton372.TabIndex = 110
        Me.ShapeButton372.UseVisualStyleBackColor = True
        '
        'ShapeButton382
        '
        Me.ShapeButton382.Location = New System.Drawing.Point(106, 714)
        Me.ShapeButton382.Name = "ShapeButton382"
        Me.ShapeButton382.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton382.TabIndex = 111
        Me.ShapeButton382.UseVisualStyleBackColor = True
        '
        'ShapeButton392
        '
        Me.ShapeButton392.Location = New System.Drawing.Point(202, 714)
        Me.ShapeButton392.Name = "ShapeButton392"
        Me.ShapeButton392.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton392.TabIndex = 112
        Me.ShapeButton392.UseVisualStyleBackColor = True
        '
        'ShapeButton402
        '
        Me.ShapeButton402.Location = New System.Drawing.Point(298, 714)
        Me.ShapeButton402.Name = "ShapeButton402"
        Me.ShapeButton402.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton402.TabIndex = 113
        Me.ShapeButton402.UseVisualStyleBackColor = True
        '
        'ShapeButton412
        '
        Me.ShapeButton412.Location = New System.Drawing.Point(394, 714)
        Me.ShapeButton412.Name = "ShapeButton412"
        Me.ShapeButton412.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton412.TabIndex = 114
        Me.ShapeButton412.UseVisualStyleBackColor = True
        '
        'ShapeButton422
        '
        Me.ShapeButton422.Location = New System.Drawing.Point(10, 746)
        Me.ShapeButton422.Name = "ShapeButton422"
        Me.ShapeButton422.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton422.TabIndex = 115
        Me.ShapeButton422.UseVisualStyleBackColor = True
        '
        'ShapeButton432
        '
        Me.ShapeButton432.Location = New System.Drawing.Point(106, 746)
        Me.ShapeButton432.Name = "ShapeButton432"
        Me.ShapeButton432.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton432.TabIndex = 116
        Me.ShapeButton432.UseVisualStyleBackColor = True
        '
        'ShapeButton442
        '
        Me.ShapeButton442.Location = New System.Drawing.Point(202, 746)
        Me.ShapeButton442.Name = "ShapeButton442"
        Me.ShapeButton442.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton442.TabIndex = 117
        Me.ShapeButton442.UseVisualStyleBackColor = True
        '
        'ShapeButton452
        '
        Me.ShapeButton452.Location = New System.Drawing.Point(298, 746)
        Me.ShapeButton452.Name = "ShapeButton452"
        Me.ShapeButton452.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton452.TabIndex = 118
        Me.ShapeButton452.UseVisualStyleBackColor = True
        '
        'ShapeButton462
        '
        Me.ShapeButton462.Location = New System.Drawing.Point(394, 746)
        Me.ShapeButton462.Name = "ShapeButton462"
        Me.ShapeButton462.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton462.TabIndex = 119
        Me.ShapeButton462.UseVisualStyleBackColor = True
        '
        'ShapeButton472
        '
        Me.ShapeButton472.Location = New System.Drawing.Point(10, 778)
        Me.ShapeButton472.Name = "ShapeButton472"
        Me.ShapeButton472.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton472.TabIndex = 120
        Me.ShapeButton472.UseVisualStyleBackColor = True
        '
        'ShapeButton482
        '
        Me.ShapeButton482.Location = New System.Drawing.Point(106, 778)
        Me.ShapeButton482.Name = "ShapeButton482"
        Me.ShapeButton482.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton482.TabIndex = 121
        Me.ShapeButton482.UseVisualStyleBackColor = True
        '
        'ShapeButton492
        '
        Me.ShapeButton492.Location = New System.Drawing.Point(202, 778)
        Me.ShapeButton492.Name = "ShapeButton492"
        Me.ShapeButton492.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton492.TabIndex = 122
        Me.ShapeButton492.UseVisualStyleBackColor = True
        '
        'ShapeButton502
        '
        Me.ShapeButton502.Location = New System.Drawing.Point(298, 778)
        Me.ShapeButton502.Name = "ShapeButton502"
        Me.ShapeButton502.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton502.TabIndex = 123
        Me.ShapeButton502.UseVisualStyleBackColor = True
        '
        'ShapeButton512
        '
        Me.ShapeButton512.Location = New System.Drawing.Point(394, 778)
        Me.ShapeButton512.Name = "ShapeButton512"
        Me.ShapeButton512.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton512.TabIndex = 124
        Me.ShapeButton512.UseVisualStyleBackColor = True
        '
        'ShapeButton522
        '
        Me.ShapeButton522.Location = New System.Drawing.Point(10, 810)
        Me.ShapeButton522.Name = "ShapeButton522"
        Me.ShapeButton522.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton522.TabIndex = 125
        Me.ShapeButton522.UseVisualStyleBackColor = True
        '
        'ShapeButton532
        '
        Me.ShapeButton532.Location = New System.Drawing.Point(106, 810)
        Me.ShapeButton532.Name = "ShapeButton532"
        Me.ShapeButton532.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton532.TabIndex = 126
        Me.ShapeButton532.UseVisualStyleBackColor = True
        '
        'ShapeButton542
        '
        Me.ShapeButton542.Location = New System.Drawing.Point(202, 810)
        Me.ShapeButton542.Name = "ShapeButton542"
        Me.ShapeButton542.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton542.TabIndex = 127
        Me.ShapeButton542.UseVisualStyleBackColor = True
        '
        'ShapeButton552
        '
        Me.ShapeButton552.Location = New System.Drawing.Point(298, 810)
        Me.ShapeButton552.Name = "ShapeButton552"
        Me.ShapeButton552.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton552.TabIndex = 128
        Me.ShapeButton552.UseVisualStyleBackColor = True
        '
        'ShapeButton562
        '
        Me.ShapeButton562.Location = New System.Drawing.Point(394, 810)
        Me.ShapeButton562.Name = "ShapeButton562"
        Me.ShapeButton562.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton562.TabIndex = 129
        Me.ShapeButton562.UseVisualStyleBackColor = True
        '
        'ShapeButton572
        '
        Me.ShapeButton572.Location = New System.Drawing.Point(10, 842)
        Me.ShapeButton572.Name = "ShapeButton572"
        Me.ShapeButton572.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton572.TabIndex = 130
        Me.ShapeButton572.UseVisualStyleBackColor = True
        '
        'ShapeButton582
        '
        Me.ShapeButton582.Location = New System.Drawing.Point(106, 842)
        Me.ShapeButton582.Name = "ShapeButton582"
        Me.ShapeButton582.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton582.TabIndex = 131
        Me.ShapeButton582.UseVisualStyleBackColor = True
        '
        'ShapeButton592
        '
        Me.ShapeButton592.Location = New System.Drawing.Point(202, 842)
        Me.ShapeButton592.Name = "ShapeButton592"
        Me.ShapeButton592.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton592.TabIndex = 132
        Me.ShapeButton592.UseVisualStyleBackColor = True
        '
        'ShapeButton602
        '
        Me.ShapeButton602.Location = New System.Drawing.Point(298, 842)
        Me.ShapeButton602.Name = "ShapeButton602"
        Me.ShapeButton602.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton602.TabIndex = 133
        Me.ShapeButton602.UseVisualStyleBackColor = True
        '
        'ShapeButton612
        '
        Me.ShapeButton612.Location = New System.Drawing.Point(394, 842)
        Me.ShapeButton612.Name = "ShapeButton612"
        Me.ShapeButton612.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton612.TabIndex = 134
        Me.ShapeButton612.UseVisualStyleBackColor = True
        '
        'ShapeButton622
        '
        Me.ShapeButton622.Location = New System.Drawing.Point(10, 874)
        Me.ShapeButton622.Name = "ShapeButton622"
        Me.ShapeButton622.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton622.TabIndex = 135
        Me.ShapeButton622.UseVisualStyleBackColor = True
        '
        'ShapeButton632
        '
        Me.ShapeButton632.Location = New System.Drawing.Point(106, 874)
        Me.ShapeButton632.Name = "ShapeButton632"
        Me.ShapeButton632.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton632.TabIndex = 136
        Me.ShapeButton632.UseVisualStyleBackColor = True
        '
        'ShapeButton642
        '
        Me.ShapeButton642.Location = New System.Drawing.Point(202, 874)
        Me.ShapeButton642.Name = "ShapeButton642"
        Me.ShapeButton642.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton642.TabIndex = 137
        Me.ShapeButton642.UseVisualStyleBackColor = True
        '
        'ShapeButton652
        '
        Me.ShapeButton652.Location = New System.Drawing.Point(298, 874)
        Me.ShapeButton652.Name = "ShapeButton652"
        Me.ShapeButton652.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton652.TabIndex = 138
        Me.ShapeButton652.UseVisualStyleBackColor = True
        '
        'ShapeButton662
        '
        Me.ShapeButton662.Location = New System.Drawing.Point(394, 874)
        Me.ShapeButton662.Name = "ShapeButton662"
        Me.ShapeButton662.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton662.TabIndex = 139
        Me.ShapeButton662.UseVisualStyleBackColor = True
        '
        'ShapeButton672
        '
        Me.ShapeButton672.Location = New System.Drawing.Point(10, 906)
        Me.ShapeButton672.Name = "ShapeButton672"
        Me.ShapeButton672.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton672.TabIndex = 140
        Me.ShapeButton672.UseVisualStyleBackColor = True
        '
        'ShapeButton682
        '
        Me.ShapeButton682.Location = New System.Drawing.Point(106, 906)
        Me.ShapeButton682.Name = "ShapeButton682"
        Me.ShapeButton682.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton682.TabIndex = 141
        Me.ShapeButton682.UseVisualStyleBackColor = True
        '
        'ShapeButton692
        '
        Me.ShapeButton692.Location = New System.Drawing.Point(202, 906)
        Me.ShapeButton692.Name = "ShapeButton692"
        Me.ShapeButton692.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton692.TabIndex = 142
        Me.ShapeButton692.UseVisualStyleBackColor = True
        '
        'ShapeButton702
        '
        Me.ShapeButton702.Location = New System.Drawing.Point(298, 906)
        Me.ShapeButton702.Name = "ShapeButton702"
        Me.ShapeButton702.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton702.TabIndex = 143
        Me.ShapeButton702.UseVisualStyleBackColor = True
        '
        'ShapeButton712
        '
        Me.ShapeButton712.Location = New System.Drawing.Point(394, 906)
        Me.ShapeButton712.Name = "ShapeButton712"
        Me.ShapeButton712.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton712.TabIndex = 144
        Me.ShapeButton712.UseVisualStyleBackColor = True
        '
        'ShapeButton722
        '
        Me.ShapeButton722.Location = New System.Drawing.Point(10, 938)
        Me.ShapeButton722.Name = "ShapeButton722"
        Me.ShapeButton722.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton722.TabIndex = 145
        Me.ShapeButton722.UseVisualStyleBackColor = True
        '
        'ShapeButton732
        '
        Me.ShapeButton732.Location = New System.Drawing.Point(106, 938)
        Me.ShapeButton732.Name = "ShapeButton732"
        Me.ShapeButton732.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton732.TabIndex = 146
        Me.ShapeButton732.UseVisualStyleBackColor = True
        '
        'ShapeButton742
        '
        Me.ShapeButton742.Location = New System.Drawing.Point(202, 938)
        Me.ShapeButton742.Name = "ShapeButton742"
        Me.ShapeButton742.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton742.TabIndex = 147
        Me.ShapeButton742.UseVisualStyleBackColor = True
        '
        'ShapeButton75
        '
        Me.ShapeButton75.Location = New System.Drawing.Point(298, 938)
        Me.ShapeButton75.Name = "ShapeButton75"
        Me.ShapeButton75.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton75.TabIndex = 148
        Me.ShapeButton75.UseVisualStyleBackColor = True
        '
        'ShapeButton76
        '
        Me.ShapeButton76.Location = New System.Drawing.Point(394, 938)
        Me.ShapeButton76.Name = "ShapeButton76"
        Me.ShapeButton76.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton76.TabIndex = 149
        Me.ShapeButton76.UseVisualStyleBackColor = True
        '
        'ShapeButton77
        '
        Me.ShapeButton77.Location = New System.Drawing.Point(10, 970)
        Me.ShapeButton77.Name = "ShapeButton77"
        Me.ShapeButton77.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton77.TabIndex = 150
        Me.ShapeButton77.UseVisualStyleBackColor = True
        '
        'ShapeButton78
        '
        Me.ShapeButton78.Location = New System.Drawing.Point(106, 970)
        Me.ShapeButton78.Name = "ShapeButton78"
        Me.ShapeButton78.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton78.TabIndex = 151
        Me.ShapeButton78.UseVisualStyleBackColor = True
        '
        'ShapeButton79
        '
        Me.ShapeButton79.Location = New System.Drawing.Point(202, 970)
        Me.ShapeButton79.Name = "ShapeButton79"
        Me.ShapeButton79.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton79.TabIndex = 152
        Me.ShapeButton79.UseVisualStyleBackColor = True
        '
        'ShapeButton80
        '
        Me.ShapeButton80.Location = New System.Drawing.Point(298, 970)
        Me.ShapeButton80.Name = "ShapeButton80"
        Me.ShapeButton80.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton80.TabIndex = 153
        Me.ShapeButton80.UseVisualStyleBackColor = True
        '
        'ShapeButton012
        '
        Me.ShapeButton012.Location = New System.Drawing.Point(394, 970)
        Me.ShapeButton012.Name = "ShapeButton012"
        Me.ShapeButton012.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton012.TabIndex = 154
        Me.ShapeButton012.UseVisualStyleBackColor = True
        '
        'ShapeButton022
        '
        Me.ShapeButton022.Location = New System.Drawing.Point(10, 1002)
        Me.ShapeButton022.Name = "ShapeButton022"
        Me.ShapeButton022.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton022.TabIndex = 155
        Me.ShapeButton022.UseVisualStyleBackColor = True
        '
        'ShapeButton032
        '
        Me.ShapeButton032.Location = New System.Drawing.Point(106, 1002)
        Me.ShapeButton032.Name = "ShapeButton032"
        Me.ShapeButton032.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton032.TabIndex = 156
        Me.ShapeButton032.UseVisualStyleBackColor = True
        '
        'ShapeButton042
        '
        Me.ShapeButton042.Location = New System.Drawing.Point(202, 1002)
        Me.ShapeButton042.Name = "ShapeButton042"
        Me.ShapeButton042.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton042.TabIndex = 157
        Me.ShapeButton042.UseVisualStyleBackColor = True
        '
        'ShapeButton052
        '
        Me.ShapeButton052.Location = New System.Drawing.Point(298, 1002)
        Me.ShapeButton052.Name = "ShapeButton052"
        Me.ShapeButton052.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton052.TabIndex = 158
        Me.ShapeButton052.UseVisualStyleBackColor = True
        '
        'ShapeButton062
        '
        Me.ShapeButton062.Location = New System.Drawing.Point(394, 1002)
        Me.ShapeButton062.Name = "ShapeButton062"
        Me.ShapeButton062.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton062.TabIndex = 159
        Me.ShapeButton062.UseVisualStyleBackColor = True
        '
        'ShapeButton072
        '
        Me.ShapeButton072.Location = New System.Drawing.Point(10, 1034)
        Me.ShapeButton072.Name = "ShapeButton072"
        Me.ShapeButton072.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton072.TabIndex = 160
        Me.ShapeButton072.UseVisualStyleBackColor = True
        '
        'ShapeButton082
        '
        Me.ShapeButton082.Location = New System.Drawing.Point(106, 1034)
        Me.ShapeButton082.Name = "ShapeButton082"
        Me.ShapeButton082.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton082.TabIndex = 161
        Me.ShapeButton082.UseVisualStyleBackColor = True
        '
        'ShapeButton092
        '
        Me.ShapeButton092.Location = New System.Drawing.Point(202, 1034)
        Me.ShapeButton092.Name = "ShapeButton092"
        Me.ShapeButton092.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton092.TabIndex = 162
        Me.ShapeButton092.UseVisualStyleBackColor = True
        '
        'ShapeButton103
        '
        Me.ShapeButton103.Location = New System.Drawing.Point(298, 1034)
        Me.ShapeButton103.Name = "ShapeButton103"
        Me.ShapeButton103.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton103.TabIndex = 163
        Me.ShapeButton103.UseVisualStyleBackColor = True
        '
        'ShapeButton113
        '
        Me.ShapeButton113.Location = New System.Drawing.Point(394, 1034)
        Me.ShapeButton113.Name = "ShapeButton113"
        Me.ShapeButton113.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton113.TabIndex = 164
        Me.ShapeButton113.UseVisualStyleBackColor = True
        '
        'ShapeButton123
        '
        Me.ShapeButton123.Location = New System.Drawing.Point(10, 1066)
        Me.ShapeButton123.Name = "ShapeButton123"
        Me.ShapeButton123.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton123.TabIndex = 165
        Me.ShapeButton123.UseVisualStyleBackColor = True
        '
        'ShapeButton133
        '
        Me.ShapeButton133.Location = New System.Drawing.Point(106, 1066)
        Me.ShapeButton133.Name = "ShapeButton133"
        Me.ShapeButton133.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton133.TabIndex = 166
        Me.ShapeButton133.UseVisualStyleBackColor = True
        '
        'ShapeButton143
        '
        Me.ShapeButton143.Location = New System.Drawing.Point(202, 1066)
        Me.ShapeButton143.Name = "ShapeButton143"
        Me.ShapeButton143.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton143.TabIndex = 167
        Me.ShapeButton143.UseVisualStyleBackColor = True
        '
        'ShapeButton153
        '
        Me.ShapeButton153.Location = New System.Drawing.Point(298, 1066)
        Me.ShapeButton153.Name = "ShapeButton153"
        Me.ShapeButton153.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton153.TabIndex = 168
        Me.ShapeButton153.UseVisualStyleBackColor = True
        '
        'ShapeButton163
        '
        Me.ShapeButton163.Location = New System.Drawing.Point(394, 1066)
        Me.ShapeButton163.Name = "ShapeButton163"
        Me.ShapeButton163.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton163.TabIndex = 169
        Me.ShapeButton163.UseVisualStyleBackColor = True
        '
        'ShapeButton173
        '
        Me.ShapeButton173.Location = New System.Drawing.Point(10, 1098)
        Me.ShapeButton173.Name = "ShapeButton173"
        Me.ShapeButton173.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton173.TabIndex = 170
        Me.ShapeButton173.UseVisualStyleBackColor = True
        '
        'ShapeButton183
        '
        Me.ShapeButton183.Location = New System.Drawing.Point(106, 1098)
        Me.ShapeButton183.Name = "ShapeButton183"
        Me.ShapeButton183.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton183.TabIndex = 171
        Me.ShapeButton183.UseVisualStyleBackColor = True
        '
        'ShapeButton193
        '
        Me.ShapeButton193.Location = New System.Drawing.Point(202, 1098)
        Me.ShapeButton193.Name = "ShapeButton193"
        Me.ShapeButton193.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton193.TabIndex = 172
        Me.ShapeButton193.UseVisualStyleBackColor = True
        '
        'ShapeButton203
        '
        Me.ShapeButton203.Location = New System.Drawing.Point(298, 1098)
        Me.ShapeButton203.Name = "ShapeButton203"
        Me.ShapeButton203.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton203.TabIndex = 173
        Me.ShapeButton203.UseVisualStyleBackColor = True
        '
        'ShapeButton213
        '
        Me.ShapeButton213.Location = New System.Drawing.Point(394, 1098)
        Me.ShapeButton213.Name = "ShapeButton213"
        Me.ShapeButton213.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton213.TabIndex = 174
        Me.ShapeButton213.UseVisualStyleBackColor = True
        '
        'ShapeButton223
        '
        Me.ShapeButton223.Location = New System.Drawing.Point(10, 1130)
        Me.ShapeButton223.Name = "ShapeButton223"
        Me.ShapeButton223.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton223.TabIndex = 175
        Me.ShapeButton223.UseVisualStyleBackColor = True
        '
        'ShapeButton233
        '
        Me.ShapeButton233.Location = New System.Drawing.Point(106, 1130)
        Me.ShapeButton233.Name = "ShapeButton233"
        Me.ShapeButton233.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton233.TabIndex = 176
        Me.ShapeButton233.UseVisualStyleBackColor = True
        '
        'ShapeButton243
        '
        Me.ShapeButton243.Location = New System.Drawing.Point(202, 1130)
        Me.ShapeButton243.Name = "ShapeButton243"
        Me.ShapeButton243.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton243.TabIndex = 177
        Me.ShapeButton243.UseVisualStyleBackColor = True
        '
        'ShapeButton253
        '
        Me.ShapeButton253.Location = New System.Drawing.Point(298, 1130)
        Me.ShapeButton253.Name = "ShapeButton253"
        Me.ShapeButton253.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton253.TabIndex = 178
        Me.ShapeButton253.UseVisualStyleBackColor = True
        '
        'ShapeButton263
        '
        Me.ShapeButton263.Location = New System.Drawing.Point(394, 1130)
        Me.ShapeButton263.Name = "ShapeButton263"
        Me.ShapeButton263.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton263.TabIndex = 179
        Me.ShapeButton263.UseVisualStyleBackColor = True
        '
        'ShapeButton273
        '
        Me.ShapeButton273.Location = New System.Drawing.Point(10, 1162)
        Me.ShapeButton273.Name = "ShapeButton273"
        Me.ShapeButton273.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton273.TabIndex = 180
        Me.ShapeButton273.UseVisualStyleBackColor = True
        '
        'ShapeButton283
        '
        Me.ShapeButton283.Location = New System.Drawing.Point(106, 1162)
        Me.ShapeButton283.Name = "ShapeButton283"
        Me.ShapeButton283.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton283.TabIndex = 181
        Me.ShapeButton283.UseVisualStyleBackColor = True
        '
        'ShapeButton292
        '
        Me.ShapeButton292.Location = New System.Drawing.Point(202, 1162)
        Me.ShapeButton292.Name = "ShapeButton292"
        Me.ShapeButton292.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton292.TabIndex = 182
        Me.ShapeButton292.UseVisualStyleBackColor = True
        '
        'ShapeButton302
        '
        Me.ShapeButton302.Location = New System.Drawing.Point(298, 1162)
        Me.ShapeButton302.Name = "ShapeButton302"
        Me.ShapeButton302.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton302.TabIndex = 183
        Me.ShapeButton302.UseVisualStyleBackColor = True
        '
        'ShapeButton313
        '
        Me.ShapeButton313.Location = New System.Drawing.Point(394, 1162)
        Me.ShapeButton313.Name = "ShapeButton313"
        Me.ShapeButton313.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton313.TabIndex = 184
        Me.ShapeButton313.UseVisualStyleBackColor = True
        '
        'ShapeButton323
        '
        Me.ShapeButton323.Location = New System.Drawing.Point(10, 1194)
        Me.ShapeButton323.Name = "ShapeButton323"
        Me.ShapeButton323.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton323.TabIndex = 185
        Me.ShapeButton323.UseVisualStyleBackColor = True
        '
        'ShapeButton333
        '
        Me.ShapeButton333.Location = New System.Drawing.Point(106, 1194)
        Me.ShapeButton333.Name = "ShapeButton333"
        Me.ShapeButton333.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton333.TabIndex = 186
        Me.ShapeButton333.UseVisualStyleBackColor = True
        '
        'ShapeButton343
        '
        Me.ShapeButton343.Location = New System.Drawing.Point(202, 1194)
        Me.ShapeButton343.Name = "ShapeButton343"
        Me.ShapeButton343.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton343.TabIndex = 187
        Me.ShapeButton343.UseVisualStyleBackColor = True
        '
        'ShapeButton353
        '
        Me.ShapeButton353.Location = New System.Drawing.Point(298, 1194)
        Me.ShapeButton353.Name = "ShapeButton353"
        Me.ShapeButton353.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton353.TabIndex = 188
        Me.ShapeButton353.UseVisualStyleBackColor = True
        '
        'ShapeButton363
        '
        Me.ShapeButton363.Location = New System.Drawing.Point(394, 1194)
        Me.ShapeButton363.Name = "ShapeButton363"
        Me.ShapeButton363.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton363.TabIndex = 189
        Me.ShapeButton363.UseVisualStyleBackColor = True
        '
        'ShapeButton373
        '
        Me.ShapeButton373.Location = New System.Drawing.Point(10, 1226)
        Me.ShapeButton373.Name = "ShapeButton373"
        Me.ShapeButton373.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton373.TabIndex = 190
        Me.ShapeButton373.UseVisualStyleBackColor = True
        '
        'ShapeButton383
        '
        Me.ShapeButton383.Location = New System.Drawing.Point(106, 1226)
        Me.ShapeButton383.Name = "ShapeButton383"
        Me.ShapeButton383.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton383.TabIndex = 191
        Me.ShapeButton383.UseVisualStyleBackColor = True
        '
        'ShapeButton393
        '
        Me.ShapeButton393.Location = New System.Drawing.Point(202, 1226)
        Me.ShapeButton393.Name = "ShapeButton393"
        Me.ShapeButton393.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton393.TabIndex = 192
        Me.ShapeButton393.UseVisualStyleBackColor = True
        '
        'ShapeButton403
        '
        Me.ShapeButton403.Location = New System.Drawing.Point(298, 1226)
        Me.ShapeButton403.Name = "ShapeButton403"
        Me.ShapeButton403.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton403.TabIndex = 193
        Me.ShapeButton403.UseVisualStyleBackColor = True
        '
        'ShapeButton413
        '
        Me.ShapeButton413.Location = New System.Drawing.Point(394, 1226)
        Me.ShapeButton413.Name = "ShapeButton413"
        Me.ShapeButton413.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton413.TabIndex = 194
        Me.ShapeButton413.UseVisualStyleBackColor = True
        '
        'ShapeButton423
        '
        Me.ShapeButton423.Location = New System.Drawing.Point(10, 1258)
        Me.ShapeButton423.Name = "ShapeButton423"
        Me.ShapeButton423.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton423.TabIndex = 195
        Me.ShapeButton423.UseVisualStyleBackColor = True
        '
        'ShapeButton433
        '
        Me.ShapeButton433.Location = New System.Drawing.Point(106, 1258)
        Me.ShapeButton433.Name = "ShapeButton433"
        Me.ShapeButton433.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton433.TabIndex = 196
        Me.ShapeButton433.UseVisualStyleBackColor = True
        '
        'ShapeButton443
        '
        Me.ShapeButton443.Location = New System.Drawing.Point(202, 1258)
        Me.ShapeButton443.Name = "ShapeButton443"
        Me.ShapeButton443.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton443.TabIndex = 197
        Me.ShapeButton443.UseVisualStyleBackColor = True
        '
        'ShapeButton453
        '
        Me.ShapeButton453.Location = New System.Drawing.Point(298, 1258)
        Me.ShapeButton453.Name = "ShapeButton453"
        Me.ShapeButton453.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton453.TabIndex = 198
        Me.ShapeButton453.UseVisualStyleBackColor = True
        '
        'ShapeButton463
        '
        Me.ShapeButton463.Location = New System.Drawing.Point(394, 1258)
        Me.ShapeButton463.Name = "ShapeButton463"
        Me.ShapeButton463.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton463.TabIndex = 199
        Me.ShapeButton463.UseVisualStyleBackColor = True
        '
        'ShapeButton473
        '
        Me.ShapeButton473.Location = New System.Drawing.Point(10, 1290)
        Me.ShapeButton473.Name = "ShapeButton473"
        Me.ShapeButton473.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton473.TabIndex = 200
        Me.ShapeButton473.UseVisualStyleBackColor = True
        '
        'ShapeButton483
        '
        Me.ShapeButton483.Location = New System.Drawing.Point(106, 1290)
        Me.ShapeButton483.Name = "ShapeButton483"
        Me.ShapeButton483.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton483.TabIndex = 201
        Me.ShapeButton483.UseVisualStyleBackColor = True
        '
        'ShapeButton493
        '
        Me.ShapeButton493.Location = New System.Drawing.Point(202, 1290)
        Me.ShapeButton493.Name = "ShapeButton493"
        Me.ShapeButton493.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton493.TabIndex = 202
        Me.ShapeButton493.UseVisualStyleBackColor = True
        '
        'ShapeButton503
        '
        Me.ShapeButton503.Location = New System.Drawing.Point(298, 1290)
        Me.ShapeButton503.Name = "ShapeButton503"
        Me.ShapeButton503.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton503.TabIndex = 203
        Me.ShapeButton503.UseVisualStyleBackColor = True
        '
        'ShapeButton513
        '
        Me.ShapeButton513.Location = New System.Drawing.Point(394, 1290)
        Me.ShapeButton513.Name = "ShapeButton513"
        Me.ShapeButton513.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton513.TabIndex = 204
        Me.ShapeButton513.UseVisualStyleBackColor = True
        '
        'ShapeButton523
        '
        Me.ShapeButton523.Location = New System.Drawing.Point(10, 1322)
        Me.ShapeButton523.Name = "ShapeButton523"
        Me.ShapeButton523.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton523.TabIndex = 205
        Me.ShapeButton523.UseVisualStyleBackColor = True
        '
        'ShapeButton533
        '
        Me.ShapeButton533.Location = New System.Drawing.Point(106, 1322)
        Me.ShapeButton533.Name = "ShapeButton533"
        Me.ShapeButton533.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton533.TabIndex = 206
        Me.ShapeButton533.UseVisualStyleBackColor = True
        '
        'ShapeButton543
        '
        Me.ShapeButton543.Location = New System.Drawing.Point(202, 1322)
        Me.ShapeButton543.Name = "ShapeButton543"
        Me.ShapeButton543.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton543.TabIndex = 207
        Me.ShapeButton543.UseVisualStyleBackColor = True
        '
        'ShapeButton553
        '
        Me.ShapeButton553.Location = New System.Drawing.Point(298, 1322)
        Me.ShapeButton553.Name = "ShapeButton553"
        Me.ShapeButton553.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton553.TabIndex = 208
        Me.ShapeButton553.UseVisualStyleBackColor = True
        '
        'ShapeButton563
        '
        Me.ShapeButton563.Location = New System.Drawing.Point(394, 1322)
        Me.ShapeButton563.Name = "ShapeButton563"
        Me.ShapeButton563.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton563.TabIndex = 209
        Me.ShapeButton563.UseVisualStyleBackColor = True
        '
        'ShapeButton573
        '
        Me.ShapeButton573.Location = New System.Drawing.Point(10, 1354)
        Me.ShapeButton573.Name = "ShapeButton573"
        Me.ShapeButton573.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton573.TabIndex = 210
        Me.ShapeButton573.UseVisualStyleBackColor = True
        '
        'ShapeButton583
        '
        Me.ShapeButton583.Location = New System.Drawing.Point(106, 1354)
        Me.ShapeButton583.Name = "ShapeButton583"
        Me.ShapeButton583.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton583.TabIndex = 211
        Me.ShapeButton583.UseVisualStyleBackColor = True
        '
        'ShapeButton593
        '
        Me.ShapeButton593.Location = New System.Drawing.Point(202, 1354)
        Me.ShapeButton593.Name = "ShapeButton593"
        Me.ShapeButton593.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton593.TabIndex = 212
        Me.ShapeButton593.UseVisualStyleBackColor = True
        '
        'ShapeButton603
        '
        Me.ShapeButton603.Location = New System.Drawing.Point(298, 1354)
        Me.ShapeButton603.Name = "ShapeButton603"
        Me.ShapeButton603.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton603.TabIndex = 213
        Me.ShapeButton603.UseVisualStyleBackColor = True
        '
        'ShapeButton613
        '
        Me.ShapeButton613.Location = New System.Drawing.Point(394, 1354)
        Me.ShapeButton613.Name = "ShapeButton613"
        Me.ShapeButton613.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton613.TabIndex = 214
        Me.ShapeButton613.UseVisualStyleBackColor = True
        '
        'ShapeButton623
        '
        Me.ShapeButton623.Location = New System.Drawing.Point(10, 1386)
        Me.ShapeButton623.Name = "ShapeButton623"
        Me.ShapeButton623.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton623.TabIndex = 215
        Me.ShapeButton623.UseVisualStyleBackColor = True
        '
        'ShapeButton633
        '
        Me.ShapeButton633.Location = New System.Drawing.Point(106, 1386)
        Me.ShapeButton633.Name = "ShapeButton633"
        Me.ShapeButton633.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton633.TabIndex = 216
        Me.ShapeButton633.UseVisualStyleBackColor = True
        '
        'ShapeButton643
        '
        Me.ShapeButton643.Location = New System.Drawing.Point(202, 1386)
        Me.ShapeButton643.Name = "ShapeButton643"
        Me.ShapeButton643.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton643.TabIndex = 217
        Me.ShapeButton643.UseVisualStyleBackColor = True
        '
        'ShapeButton653
        '
        Me.ShapeButton653.Location = New System.Drawing.Point(298, 1386)
        Me.ShapeButton653.Name = "ShapeButton653"
        Me.ShapeButton653.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton653.TabIndex = 218
        Me.ShapeButton653.UseVisualStyleBackColor = True
        '
        'ShapeButton663
        '
        Me.ShapeButton663.Location = New System.Drawing.Point(394, 1386)
        Me.ShapeButton663.Name = "ShapeButton663"
        Me.ShapeButton663.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton663.TabIndex = 219
        Me.ShapeButton663.UseVisualStyleBackColor = True
        '
        'ShapeButton673
        '
        Me.ShapeButton673.Location = New System.Drawing.Point(10, 1418)
        Me.ShapeButton673.Name = "ShapeButton673"
        Me.ShapeButton673.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton673.TabIndex = 220
        Me.ShapeButton673.UseVisualStyleBackColor = True
        '
        'ShapeButton683
        '
        Me.ShapeButton683.Location = New System.Drawing.Point(106, 1418)
        Me.ShapeButton683.Name = "ShapeButton683"
        Me.ShapeButton683.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton683.TabIndex = 221
        Me.ShapeButton683.UseVisualStyleBackColor = True
        '
        'ShapeButton693
        '
        Me.ShapeButton693.Location = New System.Drawing.Point(202, 1418)
        Me.ShapeButton693.Name = "ShapeButton693"
        Me.ShapeButton693.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton693.TabIndex = 222
        Me.ShapeButton693.UseVisualStyleBackColor = True
        '
        'ShapeButton703
        '
        Me.ShapeButton703.Location = New System.Drawing.Point(298, 1418)
        Me.ShapeButton703.Name = "ShapeButton703"
        Me.ShapeButton703.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton703.TabIndex = 223
        Me.ShapeButton703.UseVisualStyleBackColor = True
        '
        'ShapeButton713
        '
        Me.ShapeButton713.Location = New System.Drawing.Point(394, 1418)
        Me.ShapeButton713.Name = "ShapeButton713"
        Me.ShapeButton713.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton713.TabIndex = 224
        Me.ShapeButton713.UseVisualStyleBackColor = True
        '
        'ShapeButton723
        '
        Me.ShapeButton723.Location = New System.Drawing.Point(10, 1450)
        Me.ShapeButton723.Name = "ShapeButton723"
        Me.ShapeButton723.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton723.TabIndex = 225
        Me.ShapeButton723.UseVisualStyleBackColor = True
        '
        'ShapeButton733
        '
        Me.ShapeButton733.Location = New System.Drawing.Point(106, 1450)
        Me.ShapeButton733.Name = "ShapeButton733"
        Me.ShapeButton733.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton733.TabIndex = 226
        Me.ShapeButton733.UseVisualStyleBackColor = True
        '
        'ShapeButton743
        '
        Me.ShapeButton743.Location = New System.Drawing.Point(202, 1450)
        Me.ShapeButton743.Name = "ShapeButton743"
        Me.ShapeButton743.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton743.TabIndex = 227
        Me.ShapeButton743.UseVisualStyleBackColor = True
        '
        'ShapeButton752
        '
        Me.ShapeButton752.Location = New System.Drawing.Point(298, 1450)
        Me.ShapeButton752.Name = "ShapeButton752"
        Me.ShapeButton752.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton752.TabIndex = 228
        Me.ShapeButton752.UseVisualStyleBackColor = True
        '
        'ShapeButton762
        '
        Me.ShapeButton762.Location = New System.Drawing.Point(394, 1450)
        Me.ShapeButton762.Name = "ShapeButton762"
        Me.ShapeButton762.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton762.TabIndex = 229
        Me.ShapeButton762.UseVisualStyleBackColor = True
        '
        'ShapeButton772
        '
        Me.ShapeButton772.Location = New System.Drawing.Point(10, 1482)
        Me.ShapeButton772.Name = "ShapeButton772"
        Me.ShapeButton772.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton772.TabIndex = 230
        Me.ShapeButton772.UseVisualStyleBackColor = True
        '
        'ShapeButton782
        '
        Me.ShapeButton782.Location = New System.Drawing.Point(106, 1482)
        Me.ShapeButton782.Name = "ShapeButton782"
        Me.ShapeButton782.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton782.TabIndex = 231
        Me.ShapeButton782.UseVisualStyleBackColor = True
        '
        'ShapeButton792
        '
        Me.ShapeButton792.Location = New System.Drawing.Point(202, 1482)
        Me.ShapeButton792.Name = "ShapeButton792"
        Me.ShapeButton792.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton792.TabIndex = 232
        Me.ShapeButton792.UseVisualStyleBackColor = True
        '
        'ShapeButton802
        '
        Me.ShapeButton802.Location = New System.Drawing.Point(298, 1482)
        Me.ShapeButton802.Name = "ShapeButton802"
        Me.ShapeButton802.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton802.TabIndex = 233
        Me.ShapeButton802.UseVisualStyleBackColor = True
        '
        'ShapeButton81
        '
        Me.ShapeButton81.Location = New System.Drawing.Point(394, 1482)
        Me.ShapeButton81.Name = "ShapeButton81"
        Me.ShapeButton81.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton81.TabIndex = 234
        Me.ShapeButton81.UseVisualStyleBackColor = True
        '
        'ShapeButton82
        '
        Me.ShapeButton82.Location = New System.Drawing.Point(10, 1514)
        Me.ShapeButton82.Name = "ShapeButton82"
        Me.ShapeButton82.Size = New System.Drawing.Size(90, 26)
        Me.ShapeButton82.TabIndex = 235
        Me.ShapeButton82.UseVisualStyleBackColor = True
        '
        'Panel03
        '
        Me.Panel03.Location = New System.Drawing.Point(10, 1638)
        Me.Panel03.Name = "Panel03"
        Me.Panel03.Size = New System.Drawing.Size(60, 30)
        Me.Panel03.TabIndex = 3
        '
        'Panel04
        '
        Me.Panel04.Location = New System.Drawing.Point(10, 1674)
        Me.Panel04.Name = "Panel04"
        Me.Panel04.Size = New System.Drawing.Size(60, 30)
        Me.Panel04.TabIndex = 4
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(1090, 864)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem01, Me.MenuItem02, Me.MenuItem03, Me.MenuItem04, Me.MenuItem05, Me.MenuItem06, Me.MenuItem07, Me.MenuItem08, Me.MenuItem09, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12})
        Me.ContextMenu.Name = "ContextMenu"
        Me.ContextMenu.Size = New System.Drawing.Size(181, 26)
        '
        'MenuItem01
        '
        Me.MenuItem01.Name = "MenuItem01"
        Me.MenuItem01.Size = New System.Drawing.Size(180, 22)
        '
        'MenuItem02
        '
        Me.MenuItem02.Name = "MenuItem02"
        Me.MenuItem02.Size = New System.Drawing.Size(180, 22)
        '
        'MenuItem03
        '
        Me.MenuItem03.Name = "MenuItem03"
        Me.MenuItem03.Size = New System.Drawing.Size(180, 22)
        '
        'MenuItem04
        '
        Me.MenuItem04.Name = "MenuItem04"
        Me.MenuItem04.Size = New System.Drawing.Size(180, 22)
        '
        'MenuItem05
        '
        Me.MenuItem05.Name = "MenuItem05"
        Me.MenuItem05.Size = New System.Drawing.Size(180, 22)
        '
        'MenuItem06
        '
        Me.MenuItem06.Name = "MenuItem06"
        Me.MenuItem06.Size = New System.Drawing.Size(180, 22)
        '
        'MenuItem07
        '
        Me.MenuItem07.Name = "MenuItem07"
        Me.MenuItem07.Size = New System.Drawing.Size(180, 22)
        '
        'MenuItem08
        '
        Me.MenuItem08.Name = "MenuItem08"
        Me.MenuItem08.Size = New System.Drawing.Size(180, 22)
        '
        'MenuItem09
        '
        Me.MenuItem09.Name = "MenuItem09"
        Me.MenuItem09.Size = New System.Drawing.Size(180, 22)
        '
        'MenuItem10
        '
        Me.MenuItem10.Name = "MenuItem10"
        Me.MenuItem10.Size = New System.Drawing.Size(180, 22)
        '
        'MenuItem11
        '
        Me.MenuItem11.Name = "MenuItem11"
        Me.MenuItem11.Size = New System.Drawing.Size(180, 22)
        '
        'MenuItem12
        '
        Me.MenuItem12.Name = "MenuItem12"
        Me.MenuItem12.Size = New System.Drawing.Size(180, 22)
        '
        'ShapeFrm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1200, 900)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShapeFrm2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel04.ResumeLayout(False)
        Me.Panel03.ResumeLayout(False)
        Me.ContextMenu.ResumeLayout(False)
        Me.Panel02.ResumeLayout(False)
        Me.BorderPanel03.ResumeLayout(False)
        Me.Panel01.ResumeLayout(False)
        Me.BorderPanel02.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        Me.BorderPanel01.ResumeLayout(False)
        Me.ShapePanel.ResumeLayout(False)
        CType(Me.ShapeSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel.ResumeLayout(False)
        Me.LabelTopPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
