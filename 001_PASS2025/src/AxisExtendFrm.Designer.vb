Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AxisExtendFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.InnerPanel = New GALVITRO2.PanelNC()
        Me.SettingsPanel = New GALVITRO2.PanelNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.ExtendXLeftLabel = New GALVITRO2.LabelNC()
        Me.ExtendXRightLabel = New GALVITRO2.LabelNC()
        Me.ExtendYTopLabel = New GALVITRO2.LabelNC()
        Me.ExtendYBottomLabel = New GALVITRO2.LabelNC()
        Me.LeftSideLabel = New GALVITRO2.LabelNC()
        Me.RightSideLabel = New GALVITRO2.LabelNC()
        Me.TopSideLabel = New GALVITRO2.LabelNC()
        Me.BottomSideLabel = New GALVITRO2.LabelNC()
        Me.ExtendYBottomCheck = New GALVITRO2.CheckBoxNC()
        Me.ExtendYTopCheck = New GALVITRO2.CheckBoxNC()
        Me.ExtendXRightCheck = New GALVITRO2.CheckBoxNC()
        Me.ExtendXLeftCheck = New GALVITRO2.CheckBoxNC()
        Me.ExtendYBottomSpin = New GALVITRO2.SpinBoxNC()
        Me.ExtendYTopSpin = New GALVITRO2.SpinBoxNC()
        Me.ExtendXRightSpin = New GALVITRO2.SpinBoxNC()
        Me.ExtendXLeftSpin = New GALVITRO2.SpinBoxNC()
        Me.DiagramContainer = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.DiagramLine106 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine107 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine108 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine73 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine74 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine75 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine76 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine77 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine78 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine79 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine80 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine81 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine82 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine83 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine84 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine85 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine86 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine87 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine88 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine89 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine90 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine91 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine92 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine93 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine94 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine95 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine96 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine97 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine98 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine99 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine100 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine101 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine102 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine103 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine104 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine105 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine66 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine67 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine68 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine69 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine70 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine71 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine72 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine60 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine61 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine62 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine63 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine64 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine65 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine53 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine54 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine55 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine56 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine57 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine58 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine59 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine50 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine51 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine52 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine44 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine45 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine46 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine47 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine48 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine49 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine41 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine42 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine43 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine38 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine39 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine40 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine31 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine32 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine33 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine34 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine35 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine36 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine37 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine29 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine30 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine23 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine24 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine25 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine26 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine27 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine28 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine17 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine18 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine20 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine21 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine22 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine14 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine15 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine16 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine13 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine08 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine09 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine03 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine04 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine05 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine06 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine07 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine01 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.DiagramLine02 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.HintLabel = New GALVITRO2.LabelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.InnerPanel.SuspendLayout()
        Me.SettingsPanel.SuspendLayout()
        CType(Me.ExtendYBottomSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtendYTopSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtendXRightSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtendXLeftSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0))
        Me.FormBackPanel.Name = StringTable.GetString(2295007)
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15), NumericConstants.ConstantHashValue(15), NumericConstants.ConstantHashValue(15), NumericConstants.ConstantHashValue(0))
        Me.FormBackPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1515), NumericConstants.ConstantHashValue(1516))
        Me.FormBackPanel.TabIndex = NumericConstants.ConstantHashValue(1517)
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.ContentPanel)
        Me.BlueBorderPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(15), NumericConstants.ConstantHashValue(15))
        Me.BlueBorderPanel.Name = StringTable.GetString(2294990)
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(1))
        Me.BlueBorderPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1518), NumericConstants.ConstantHashValue(1519))
        Me.BlueBorderPanel.TabIndex = NumericConstants.ConstantHashValue(2)
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Controls.Add(Me.InnerPanel)
        Me.ContentPanel.Dock = CType(NumericConstants.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.ContentPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1), NumericConstants.ConstantHashValue(1))
        Me.ContentPanel.Name = StringTable.GetString(2295055)
        Me.ContentPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1520), NumericConstants.ConstantHashValue(1521))
        Me.ContentPanel.TabIndex = NumericConstants.ConstantHashValue(1)
        '
        'InnerPanel
        '
        Me.InnerPanel.Controls.Add(Me.SettingsPanel)
        Me.InnerPanel.Dock = CType(NumericConstants.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.InnerPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0))
        Me.InnerPanel.Name = StringTable.GetString(2295193)
        Me.InnerPanel.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(4))
        Me.InnerPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1520), NumericConstants.ConstantHashValue(1521))
        Me.InnerPanel.TabIndex = NumericConstants.ConstantHashValue(1522)
        '
        'SettingsPanel
        '
        Me.SettingsPanel.Controls.Add(Me.TitleLabel)
        Me.SettingsPanel.Controls.Add(Me.ExtendXLeftLabel)
        Me.SettingsPanel.Controls.Add(Me.ExtendXRightLabel)
        Me.SettingsPanel.Controls.Add(Me.ExtendYTopLabel)
        Me.SettingsPanel.Controls.Add(Me.ExtendYBottomLabel)
        Me.SettingsPanel.Controls.Add(Me.LeftSideLabel)
        Me.SettingsPanel.Controls.Add(Me.RightSideLabel)
        Me.SettingsPanel.Controls.Add(Me.TopSideLabel)
        Me.SettingsPanel.Controls.Add(Me.BottomSideLabel)
        Me.SettingsPanel.Controls.Add(Me.ExtendYBottomCheck)
        Me.SettingsPanel.Controls.Add(Me.ExtendYTopCheck)
        Me.SettingsPanel.Controls.Add(Me.ExtendXRightCheck)
        Me.SettingsPanel.Controls.Add(Me.ExtendXLeftCheck)
        Me.SettingsPanel.Controls.Add(Me.ExtendYBottomSpin)
        Me.SettingsPanel.Controls.Add(Me.ExtendYTopSpin)
        Me.SettingsPanel.Controls.Add(Me.ExtendXRightSpin)
        Me.SettingsPanel.Controls.Add(Me.ExtendXLeftSpin)
        Me.SettingsPanel.Controls.Add(Me.DiagramContainer)
        Me.SettingsPanel.Controls.Add(Me.HintLabel)
        Me.SettingsPanel.Dock = CType(NumericConstants.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.SettingsPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(4))
        Me.SettingsPanel.Name = StringTable.GetString(2295321)
        Me.SettingsPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(776), NumericConstants.ConstantHashValue(989))
        Me.SettingsPanel.TabIndex = NumericConstants.ConstantHashValue(1523)
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.TitleLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(191), NumericConstants.ConstantHashValue(678))
        Me.TitleLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.TitleLabel.Name = StringTable.GetString(2295416)
        Me.TitleLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(833), NumericConstants.ConstantHashValue(26))
        Me.TitleLabel.TabIndex = NumericConstants.ConstantHashValue(18)
        Me.TitleLabel.Text = StringTable.GetString(2295396)
        '
        'ExtendXLeftLabel
        '
        Me.ExtendXLeftLabel.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.ExtendXLeftLabel.Font = New System.Drawing.Font(StringTable.GetString(2285664), NumericConstants.ConstantSingleValue(6), CType(NumericConstants.ConstantHashValue(1), System.Drawing.FontStyle), CType(NumericConstants.ConstantHashValue(12), System.Drawing.GraphicsUnit), CByte(NumericConstants.ConstantHashValue(0)))
        Me.ExtendXLeftLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1524), NumericConstants.ConstantHashValue(814))
        Me.ExtendXLeftLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.ExtendXLeftLabel.Name = StringTable.GetString(2285685)
        Me.ExtendXLeftLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(121), NumericConstants.ConstantHashValue(64))
        Me.ExtendXLeftLabel.TabIndex = NumericConstants.ConstantHashValue(48)
        Me.ExtendXLeftLabel.Text = StringTable.GetString(2285678)
        '
        'ExtendXRightLabel
        '
        Me.ExtendXRightLabel.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.ExtendXRightLabel.Font = New System.Drawing.Font(StringTable.GetString(2285664), NumericConstants.ConstantSingleValue(6), CType(NumericConstants.ConstantHashValue(1), System.Drawing.FontStyle), CType(NumericConstants.ConstantHashValue(12), System.Drawing.GraphicsUnit), CByte(NumericConstants.ConstantHashValue(0)))
        Me.ExtendXRightLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(65), NumericConstants.ConstantHashValue(814))
        Me.ExtendXRightLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.ExtendXRightLabel.Name = StringTable.GetString(2285705)
        Me.ExtendXRightLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(121), NumericConstants.ConstantHashValue(64))
        Me.ExtendXRightLabel.TabIndex = NumericConstants.ConstantHashValue(31)
        Me.ExtendXRightLabel.Text = StringTable.GetString(2285678)
        '
        'ExtendYTopLabel
        '
        Me.ExtendYTopLabel.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.ExtendYTopLabel.Font = New System.Drawing.Font(StringTable.GetString(2285664), NumericConstants.ConstantSingleValue(6), CType(NumericConstants.ConstantHashValue(1), System.Drawing.FontStyle), CType(NumericConstants.ConstantHashValue(12), System.Drawing.GraphicsUnit), CByte(NumericConstants.ConstantHashValue(0)))
        Me.ExtendYTopLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1525), NumericConstants.ConstantHashValue(648))
        Me.ExtendYTopLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.ExtendYTopLabel.Name = StringTable.GetString(2286055)
        Me.ExtendYTopLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(64), NumericConstants.ConstantHashValue(64))
        Me.ExtendYTopLabel.TabIndex = NumericConstants.ConstantHashValue(3)
        Me.ExtendYTopLabel.Text = StringTable.GetString(2286019)
        '
        'ExtendYBottomLabel
        '
        Me.ExtendYBottomLabel.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.ExtendYBottomLabel.Font = New System.Drawing.Font(StringTable.GetString(2285664), NumericConstants.ConstantSingleValue(6), CType(NumericConstants.ConstantHashValue(1), System.Drawing.FontStyle), CType(NumericConstants.ConstantHashValue(12), System.Drawing.GraphicsUnit), CByte(NumericConstants.ConstantHashValue(0)))
        Me.ExtendYBottomLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(41), NumericConstants.ConstantHashValue(648))
        Me.ExtendYBottomLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.ExtendYBottomLabel.Name = StringTable.GetString(2292282)
        Me.ExtendYBottomLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(64), NumericConstants.ConstantHashValue(64))
        Me.ExtendYBottomLabel.TabIndex = NumericConstants.ConstantHashValue(4)
        Me.ExtendYBottomLabel.Text = StringTable.GetString(2286019)
        '
        'LeftSideLabel
        '
        Me.LeftSideLabel.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.LeftSideLabel.Font = New System.Drawing.Font(StringTable.GetString(2285664), NumericConstants.ConstantSingleValue(6), CType(NumericConstants.ConstantHashValue(1), System.Drawing.FontStyle), CType(NumericConstants.ConstantHashValue(12), System.Drawing.GraphicsUnit), CByte(NumericConstants.ConstantHashValue(0)))
        Me.LeftSideLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(734), NumericConstants.ConstantHashValue(65))
        Me.LeftSideLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.LeftSideLabel.Name = StringTable.GetString(2292315)
        Me.LeftSideLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(64), NumericConstants.ConstantHashValue(64))
        Me.LeftSideLabel.TabIndex = NumericConstants.ConstantHashValue(25)
        Me.LeftSideLabel.Text = StringTable.GetString(2292293)
        '
        'RightSideLabel
        '
        Me.RightSideLabel.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.RightSideLabel.Font = New System.Drawing.Font(StringTable.GetString(2285664), NumericConstants.ConstantSingleValue(6), CType(NumericConstants.ConstantHashValue(1), System.Drawing.FontStyle), CType(NumericConstants.ConstantHashValue(12), System.Drawing.GraphicsUnit), CByte(NumericConstants.ConstantHashValue(0)))
        Me.RightSideLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(734), NumericConstants.ConstantHashValue(1526))
        Me.RightSideLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.RightSideLabel.Name = StringTable.GetString(2283569)
        Me.RightSideLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(64), NumericConstants.ConstantHashValue(64))
        Me.RightSideLabel.TabIndex = NumericConstants.ConstantHashValue(24)
        Me.RightSideLabel.Text = StringTable.GetString(2292293)
        '
        'TopSideLabel
        '
        Me.TopSideLabel.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.TopSideLabel.Font = New System.Drawing.Font(StringTable.GetString(2285664), NumericConstants.ConstantSingleValue(6), CType(NumericConstants.ConstantHashValue(1), System.Drawing.FontStyle), CType(NumericConstants.ConstantHashValue(12), System.Drawing.GraphicsUnit), CByte(NumericConstants.ConstantHashValue(0)))
        Me.TopSideLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(146), NumericConstants.ConstantHashValue(65))
        Me.TopSideLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.TopSideLabel.Name = StringTable.GetString(2283860)
        Me.TopSideLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(64), NumericConstants.ConstantHashValue(64))
        Me.TopSideLabel.TabIndex = NumericConstants.ConstantHashValue(6)
        Me.TopSideLabel.Text = StringTable.GetString(2283853)
        '
        'BottomSideLabel
        '
        Me.BottomSideLabel.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.BottomSideLabel.Font = New System.Drawing.Font(StringTable.GetString(2285664), NumericConstants.ConstantSingleValue(6), CType(NumericConstants.ConstantHashValue(1), System.Drawing.FontStyle), CType(NumericConstants.ConstantHashValue(12), System.Drawing.GraphicsUnit), CByte(NumericConstants.ConstantHashValue(0)))
        Me.BottomSideLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(146), NumericConstants.ConstantHashValue(1526))
        Me.BottomSideLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.BottomSideLabel.Name = StringTable.GetString(2283982)
        Me.BottomSideLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(64), NumericConstants.ConstantHashValue(64))
        Me.BottomSideLabel.TabIndex = NumericConstants.ConstantHashValue(8)
        Me.BottomSideLabel.Text = StringTable.GetString(2283853)
        '
        'ExtendYBottomCheck
        '
        Me.ExtendYBottomCheck.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.ExtendYBottomCheck.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(728), NumericConstants.ConstantHashValue(287))
        Me.ExtendYBottomCheck.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.ExtendYBottomCheck.Name = StringTable.GetString(2283247)
        Me.ExtendYBottomCheck.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(213), NumericConstants.ConstantHashValue(65))
        Me.ExtendYBottomCheck.TabIndex = NumericConstants.ConstantHashValue(6)
        Me.ExtendYBottomCheck.Tag = StringTable.GetString(2272779)
        Me.ExtendYBottomCheck.Text = StringTable.GetString(2283349)
        Me.ExtendYBottomCheck.UseVisualStyleBackColor = NumericConstants.ConstantHashValue(1) <> 0
        '
        'ExtendYTopCheck
        '
        Me.ExtendYTopCheck.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.ExtendYTopCheck.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(728), NumericConstants.ConstantHashValue(1527))
        Me.ExtendYTopCheck.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.ExtendYTopCheck.Name = StringTable.GetString(2303019)
        Me.ExtendYTopCheck.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(213), NumericConstants.ConstantHashValue(65))
        Me.ExtendYTopCheck.TabIndex = NumericConstants.ConstantHashValue(8)
        Me.ExtendYTopCheck.Tag = StringTable.GetString(2272779)
        Me.ExtendYTopCheck.Text = StringTable.GetString(2303069)
        Me.ExtendYTopCheck.UseVisualStyleBackColor = NumericConstants.ConstantHashValue(1) <> 0
        '
        'ExtendXRightCheck
        '
        Me.ExtendXRightCheck.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.ExtendXRightCheck.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(728), NumericConstants.ConstantHashValue(956))
        Me.ExtendXRightCheck.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.ExtendXRightCheck.Name = StringTable.GetString(2250720)
        Me.ExtendXRightCheck.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(110), NumericConstants.ConstantHashValue(65))
        Me.ExtendXRightCheck.TabIndex = NumericConstants.ConstantHashValue(15)
        Me.ExtendXRightCheck.Tag = StringTable.GetString(2272779)
        Me.ExtendXRightCheck.Text = StringTable.GetString(2272782)
        Me.ExtendXRightCheck.UseVisualStyleBackColor = NumericConstants.ConstantHashValue(1) <> 0
        '
        'ExtendXLeftCheck
        '
        Me.ExtendXLeftCheck.AutoSize = NumericConstants.ConstantHashValue(1) <> 0
        Me.ExtendXLeftCheck.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(728), NumericConstants.ConstantHashValue(1528))
        Me.ExtendXLeftCheck.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.ExtendXLeftCheck.Name = StringTable.GetString(2271309)
        Me.ExtendXLeftCheck.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(213), NumericConstants.ConstantHashValue(65))
        Me.ExtendXLeftCheck.TabIndex = NumericConstants.ConstantHashValue(7)
        Me.ExtendXLeftCheck.Tag = StringTable.GetString(2272779)
        Me.ExtendXLeftCheck.Text = StringTable.GetString(2271422)
        Me.ExtendXLeftCheck.UseVisualStyleBackColor = NumericConstants.ConstantHashValue(1) <> 0
        '
        'ExtendYBottomSpin
        '
        Me.ExtendYBottomSpin.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1184), NumericConstants.ConstantHashValue(648))
        Me.ExtendYBottomSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Dim bottomMaxBits(NumericConstants.ConstantHashValue(7) - 1) As Integer
        bottomMaxBits(NumericConstants.ConstantHashValue(0)) = NumericConstants.ConstantHashValue(44)
        Me.ExtendYBottomSpin.Maximum = New Decimal(bottomMaxBits)
        Me.ExtendYBottomSpin.Name = StringTable.GetString(2271415)
        Me.ExtendYBottomSpin.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(108), NumericConstants.ConstantHashValue(87))
        Me.ExtendYBottomSpin.TabIndex = NumericConstants.ConstantHashValue(1)
        Me.ExtendYBottomSpin.Tag = StringTable.GetString(2271390)
        '
        'ExtendYTopSpin
        '
        Me.ExtendYTopSpin.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1184), NumericConstants.ConstantHashValue(540))
        Me.ExtendYTopSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Dim topMaxBits(NumericConstants.ConstantHashValue(7) - 1) As Integer
        topMaxBits(NumericConstants.ConstantHashValue(0)) = NumericConstants.ConstantHashValue(44)
        Me.ExtendYTopSpin.Maximum = New Decimal(topMaxBits)
        Me.ExtendYTopSpin.Name = StringTable.GetString(2270045)
        Me.ExtendYTopSpin.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(108), NumericConstants.ConstantHashValue(87))
        Me.ExtendYTopSpin.TabIndex = NumericConstants.ConstantHashValue(12)
        Me.ExtendYTopSpin.Tag = StringTable.GetString(2271390)
        '
        'ExtendXRightSpin
        '
        Me.ExtendXRightSpin.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(580), NumericConstants.ConstantHashValue(1529))
        Me.ExtendXRightSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Dim rightMaxBits(NumericConstants.ConstantHashValue(7) - 1) As Integer
        rightMaxBits(NumericConstants.ConstantHashValue(0)) = NumericConstants.ConstantHashValue(44)
        Me.ExtendXRightSpin.Maximum = New Decimal(rightMaxBits)
        Me.ExtendXRightSpin.Name = StringTable.GetString(2270026)
        Me.ExtendXRightSpin.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(108), NumericConstants.ConstantHashValue(87))
        Me.ExtendXRightSpin.TabIndex = NumericConstants.ConstantHashValue(2)
        Me.ExtendXRightSpin.Tag = StringTable.GetString(2271390)
        '
        'ExtendXLeftSpin
        '
        Me.ExtendXLeftSpin.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(94), NumericConstants.ConstantHashValue(1529))
        Me.ExtendXLeftSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Dim leftMaxBits(NumericConstants.ConstantHashValue(7) - 1) As Integer
        leftMaxBits(NumericConstants.ConstantHashValue(0)) = NumericConstants.ConstantHashValue(44)
        Me.ExtendXLeftSpin.Maximum = New Decimal(leftMaxBits)
        Me.ExtendXLeftSpin.Name = StringTable.GetString(2270137)
        Me.ExtendXLeftSpin.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(108), NumericConstants.ConstantHashValue(87))
        Me.ExtendXLeftSpin.TabIndex = NumericConstants.ConstantHashValue(0)
        Me.ExtendXLeftSpin.Tag = StringTable.GetString(2271390)
        '
        'DiagramContainer
        '
        Me.DiagramContainer.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0))
        Me.DiagramContainer.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(0))
        Me.DiagramContainer.Name = StringTable.GetString(2294965)
        Dim diagramShapes(NumericConstants.ConstantHashValue(817) - 1) As Microsoft.VisualBasic.PowerPacks.Shape
        diagramShapes(NumericConstants.ConstantHashValue(0)) = Me.DiagramLine106
        diagramShapes(NumericConstants.ConstantHashValue(1)) = Me.DiagramLine107
        diagramShapes(NumericConstants.ConstantHashValue(2)) = Me.DiagramLine108
        diagramShapes(NumericConstants.ConstantHashValue(12)) = Me.DiagramLine73
        diagramShapes(NumericConstants.ConstantHashValue(7)) = Me.DiagramLine74
        diagramShapes(NumericConstants.ConstantHashValue(15)) = Me.DiagramLine75
        diagramShapes(NumericConstants.ConstantHashValue(8)) = Me.DiagramLine76
        diagramShapes(NumericConstants.ConstantHashValue(6)) = Me.DiagramLine77
        diagramShapes(NumericConstants.ConstantHashValue(24)) = Me.DiagramLine78
        diagramShapes(NumericConstants.ConstantHashValue(25)) = Me.DiagramLine79
        diagramShapes(NumericConstants.ConstantHashValue(4)) = Me.DiagramLine80
        diagramShapes(NumericConstants.ConstantHashValue(3)) = Me.DiagramLine81
        diagramShapes(NumericConstants.ConstantHashValue(31)) = Me.DiagramLine82
        diagramShapes(NumericConstants.ConstantHashValue(48)) = Me.DiagramLine83
        diagramShapes(NumericConstants.ConstantHashValue(18)) = Me.DiagramLine84
        diagramShapes(NumericConstants.ConstantHashValue(67)) = Me.DiagramLine85
        diagramShapes(NumericConstants.ConstantHashValue(26)) = Me.DiagramLine86
        diagramShapes(NumericConstants.ConstantHashValue(68)) = Me.DiagramLine87
        diagramShapes(NumericConstants.ConstantHashValue(64)) = Me.DiagramLine88
        diagramShapes(NumericConstants.ConstantHashValue(121)) = Me.DiagramLine89
        diagramShapes(NumericConstants.ConstantHashValue(65)) = Me.DiagramLine90
        diagramShapes(NumericConstants.ConstantHashValue(41)) = Me.DiagramLine91
        diagramShapes(NumericConstants.ConstantHashValue(120)) = Me.DiagramLine92
        diagramShapes(NumericConstants.ConstantHashValue(86)) = Me.DiagramLine93
        diagramShapes(NumericConstants.ConstantHashValue(87)) = Me.DiagramLine94
        diagramShapes(NumericConstants.ConstantHashValue(88)) = Me.DiagramLine95
        diagramShapes(NumericConstants.ConstantHashValue(66)) = Me.DiagramLine96
        diagramShapes(NumericConstants.ConstantHashValue(458)) = Me.DiagramLine97
        diagramShapes(NumericConstants.ConstantHashValue(30)) = Me.DiagramLine98
        diagramShapes(NumericConstants.ConstantHashValue(102)) = Me.DiagramLine99
        diagramShapes(NumericConstants.ConstantHashValue(107)) = Me.DiagramLine100
        diagramShapes(NumericConstants.ConstantHashValue(9)) = Me.DiagramLine101
        diagramShapes(NumericConstants.ConstantHashValue(112)) = Me.DiagramLine102
        diagramShapes(NumericConstants.ConstantHashValue(10)) = Me.DiagramLine103
        diagramShapes(NumericConstants.ConstantHashValue(113)) = Me.DiagramLine104
        diagramShapes(NumericConstants.ConstantHashValue(19)) = Me.DiagramLine105
        diagramShapes(NumericConstants.ConstantHashValue(20)) = Me.DiagramLine66
        diagramShapes(NumericConstants.ConstantHashValue(22)) = Me.DiagramLine67
        diagramShapes(NumericConstants.ConstantHashValue(23)) = Me.DiagramLine68
        diagramShapes(NumericConstants.ConstantHashValue(21)) = Me.DiagramLine69
        diagramShapes(NumericConstants.ConstantHashValue(147)) = Me.DiagramLine70
        diagramShapes(NumericConstants.ConstantHashValue(110)) = Me.DiagramLine71
        diagramShapes(NumericConstants.ConstantHashValue(213)) = Me.DiagramLine72
        diagramShapes(NumericConstants.ConstantHashValue(111)) = Me.DiagramLine60
        diagramShapes(NumericConstants.ConstantHashValue(118)) = Me.DiagramLine61
        diagramShapes(NumericConstants.ConstantHashValue(108)) = Me.DiagramLine62
        diagramShapes(NumericConstants.ConstantHashValue(109)) = Me.DiagramLine63
        diagramShapes(NumericConstants.ConstantHashValue(27)) = Me.DiagramLine64
        diagramShapes(NumericConstants.ConstantHashValue(114)) = Me.DiagramLine65
        diagramShapes(NumericConstants.ConstantHashValue(119)) = Me.DiagramLine53
        diagramShapes(NumericConstants.ConstantHashValue(32)) = Me.DiagramLine54
        diagramShapes(NumericConstants.ConstantHashValue(33)) = Me.DiagramLine55
        diagramShapes(NumericConstants.ConstantHashValue(94)) = Me.DiagramLine56
        diagramShapes(NumericConstants.ConstantHashValue(5)) = Me.DiagramLine57
        diagramShapes(NumericConstants.ConstantHashValue(97)) = Me.DiagramLine58
        diagramShapes(NumericConstants.ConstantHashValue(95)) = Me.DiagramLine59
        diagramShapes(NumericConstants.ConstantHashValue(258)) = Me.DiagramLine50
        diagramShapes(NumericConstants.ConstantHashValue(170)) = Me.DiagramLine51
        diagramShapes(NumericConstants.ConstantHashValue(103)) = Me.DiagramLine52
        diagramShapes(NumericConstants.ConstantHashValue(101)) = Me.DiagramLine44
        diagramShapes(NumericConstants.ConstantHashValue(206)) = Me.DiagramLine45
        diagramShapes(NumericConstants.ConstantHashValue(648)) = Me.DiagramLine46
        diagramShapes(NumericConstants.ConstantHashValue(90)) = Me.DiagramLine47
        diagramShapes(NumericConstants.ConstantHashValue(91)) = Me.DiagramLine48
        diagramShapes(NumericConstants.ConstantHashValue(92)) = Me.DiagramLine49
        diagramShapes(NumericConstants.ConstantHashValue(146)) = Me.DiagramLine41
        diagramShapes(NumericConstants.ConstantHashValue(248)) = Me.DiagramLine42
        diagramShapes(NumericConstants.ConstantHashValue(251)) = Me.DiagramLine43
        diagramShapes(NumericConstants.ConstantHashValue(214)) = Me.DiagramLine38
        diagramShapes(NumericConstants.ConstantHashValue(279)) = Me.DiagramLine39
        diagramShapes(NumericConstants.ConstantHashValue(89)) = Me.DiagramLine40
        diagramShapes(NumericConstants.ConstantHashValue(93)) = Me.DiagramLine31
        diagramShapes(NumericConstants.ConstantHashValue(96)) = Me.DiagramLine32
        diagramShapes(NumericConstants.ConstantHashValue(356)) = Me.DiagramLine33
        diagramShapes(NumericConstants.ConstantHashValue(198)) = Me.DiagramLine34
        diagramShapes(NumericConstants.ConstantHashValue(199)) = Me.DiagramLine35
        diagramShapes(NumericConstants.ConstantHashValue(221)) = Me.DiagramLine36
        diagramShapes(NumericConstants.ConstantHashValue(249)) = Me.DiagramLine37
        diagramShapes(NumericConstants.ConstantHashValue(1326)) = Me.DiagramLine29
        diagramShapes(NumericConstants.ConstantHashValue(1358)) = Me.DiagramLine30
        diagramShapes(NumericConstants.ConstantHashValue(141)) = Me.DiagramLine23
        diagramShapes(NumericConstants.ConstantHashValue(967)) = Me.DiagramLine24
        diagramShapes(NumericConstants.ConstantHashValue(1194)) = Me.DiagramLine25
        diagramShapes(NumericConstants.ConstantHashValue(252)) = Me.DiagramLine26
        diagramShapes(NumericConstants.ConstantHashValue(644)) = Me.DiagramLine27
        diagramShapes(NumericConstants.ConstantHashValue(203)) = Me.DiagramLine28
        diagramShapes(NumericConstants.ConstantHashValue(204)) = Me.DiagramLine17
        diagramShapes(NumericConstants.ConstantHashValue(821)) = Me.DiagramLine18
        diagramShapes(NumericConstants.ConstantHashValue(164)) = Me.DiagramLine19
        diagramShapes(NumericConstants.ConstantHashValue(166)) = Me.DiagramLine20
        diagramShapes(NumericConstants.ConstantHashValue(98)) = Me.DiagramLine21
        diagramShapes(NumericConstants.ConstantHashValue(45)) = Me.DiagramLine22
        diagramShapes(NumericConstants.ConstantHashValue(340)) = Me.DiagramLine14
        diagramShapes(NumericConstants.ConstantHashValue(220)) = Me.DiagramLine15
        diagramShapes(NumericConstants.ConstantHashValue(209)) = Me.DiagramLine16
        diagramShapes(NumericConstants.ConstantHashValue(212)) = Me.DiagramLine13
        diagramShapes(NumericConstants.ConstantHashValue(47)) = Me.DiagramLine12
        diagramShapes(NumericConstants.ConstantHashValue(524)) = Me.DiagramLine10
        diagramShapes(NumericConstants.ConstantHashValue(46)) = Me.DiagramLine11
        diagramShapes(NumericConstants.ConstantHashValue(44)) = Me.DiagramLine08
        diagramShapes(NumericConstants.ConstantHashValue(149)) = Me.DiagramLine09
        diagramShapes(NumericConstants.ConstantHashValue(76)) = Me.DiagramLine03
        diagramShapes(NumericConstants.ConstantHashValue(674)) = Me.DiagramLine04
        diagramShapes(NumericConstants.ConstantHashValue(767)) = Me.DiagramLine05
        diagramShapes(NumericConstants.ConstantHashValue(768)) = Me.DiagramLine06
        diagramShapes(NumericConstants.ConstantHashValue(420)) = Me.DiagramLine07
        diagramShapes(NumericConstants.ConstantHashValue(499)) = Me.DiagramLine01
        diagramShapes(NumericConstants.ConstantHashValue(816)) = Me.DiagramLine02
        Me.DiagramContainer.Shapes.AddRange(diagramShapes)
        Me.DiagramContainer.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(776), NumericConstants.ConstantHashValue(989))
        Me.DiagramContainer.TabIndex = NumericConstants.ConstantHashValue(0)
        Me.DiagramContainer.TabStop = NumericConstants.ConstantHashValue(0) <> 0
        '
        'DiagramLine106
        '
        Me.DiagramLine106.Name = StringTable.GetString(2296613)
        Me.DiagramLine106.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine106.X2 = NumericConstants.ConstantHashValue(45)
        Me.DiagramLine106.Y1 = NumericConstants.ConstantHashValue(80)
        Me.DiagramLine106.Y2 = NumericConstants.ConstantHashValue(80)
        '
        'DiagramLine107
        '
        Me.DiagramLine107.Name = StringTable.GetString(2296644)
        Me.DiagramLine107.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine107.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine107.Y1 = NumericConstants.ConstantHashValue(80)
        Me.DiagramLine107.Y2 = NumericConstants.ConstantHashValue(329)
        '
        'DiagramLine108
        '
        Me.DiagramLine108.Name = StringTable.GetString(2296691)
        Me.DiagramLine108.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine108.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine108.Y1 = NumericConstants.ConstantHashValue(80)
        Me.DiagramLine108.Y2 = NumericConstants.ConstantHashValue(36)
        '
        'DiagramLine73
        '
        Me.DiagramLine73.Name = StringTable.GetString(2296535)
        Me.DiagramLine73.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine73.X2 = NumericConstants.ConstantHashValue(45)
        Me.DiagramLine73.Y1 = NumericConstants.ConstantHashValue(58)
        Me.DiagramLine73.Y2 = NumericConstants.ConstantHashValue(58)
        '
        'DiagramLine74
        '
        Me.DiagramLine74.Name = StringTable.GetString(2296632)
        Me.DiagramLine74.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine74.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine74.Y1 = NumericConstants.ConstantHashValue(58)
        Me.DiagramLine74.Y2 = NumericConstants.ConstantHashValue(1146)
        '
        'DiagramLine75
        '
        Me.DiagramLine75.Name = StringTable.GetString(2296599)
        Me.DiagramLine75.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine75.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine75.Y1 = NumericConstants.ConstantHashValue(58)
        Me.DiagramLine75.Y2 = NumericConstants.ConstantHashValue(51)
        '
        'DiagramLine76
        '
        Me.DiagramLine76.Name = StringTable.GetString(2296757)
        Me.DiagramLine76.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine76.X2 = NumericConstants.ConstantHashValue(45)
        Me.DiagramLine76.Y1 = NumericConstants.ConstantHashValue(1530)
        Me.DiagramLine76.Y2 = NumericConstants.ConstantHashValue(1530)
        '
        'DiagramLine77
        '
        Me.DiagramLine77.Name = StringTable.GetString(2276294)
        Me.DiagramLine77.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine77.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine77.Y1 = NumericConstants.ConstantHashValue(1530)
        Me.DiagramLine77.Y2 = NumericConstants.ConstantHashValue(1531)
        '
        'DiagramLine78
        '
        Me.DiagramLine78.Name = StringTable.GetString(2274357)
        Me.DiagramLine78.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine78.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine78.Y1 = NumericConstants.ConstantHashValue(1530)
        Me.DiagramLine78.Y2 = NumericConstants.ConstantHashValue(1532)
        '
        'DiagramLine79
        '
        Me.DiagramLine79.Name = StringTable.GetString(2274324)
        Me.DiagramLine79.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine79.X2 = NumericConstants.ConstantHashValue(45)
        Me.DiagramLine79.Y1 = NumericConstants.ConstantHashValue(1533)
        Me.DiagramLine79.Y2 = NumericConstants.ConstantHashValue(1533)
        '
        'DiagramLine80
        '
        Me.DiagramLine80.Name = StringTable.GetString(2274308)
        Me.DiagramLine80.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine80.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine80.Y1 = NumericConstants.ConstantHashValue(1533)
        Me.DiagramLine80.Y2 = NumericConstants.ConstantHashValue(747)
        '
        'DiagramLine81
        '
        Me.DiagramLine81.Name = StringTable.GetString(2274397)
        Me.DiagramLine81.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine81.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine81.Y1 = NumericConstants.ConstantHashValue(1533)
        Me.DiagramLine81.Y2 = NumericConstants.ConstantHashValue(127)
        '
        'DiagramLine82
        '
        Me.DiagramLine82.Name = StringTable.GetString(2274493)
        Me.DiagramLine82.X1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine82.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine82.Y1 = NumericConstants.ConstantHashValue(1530)
        Me.DiagramLine82.Y2 = NumericConstants.ConstantHashValue(1530)
        '
        'DiagramLine83
        '
        Me.DiagramLine83.Name = StringTable.GetString(2274466)
        Me.DiagramLine83.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine83.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine83.Y1 = NumericConstants.ConstantHashValue(1531)
        Me.DiagramLine83.Y2 = NumericConstants.ConstantHashValue(1530)
        '
        'DiagramLine84
        '
        Me.DiagramLine84.Name = StringTable.GetString(2268929)
        Me.DiagramLine84.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine84.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine84.Y1 = NumericConstants.ConstantHashValue(1532)
        Me.DiagramLine84.Y2 = NumericConstants.ConstantHashValue(1530)
        '
        'DiagramLine85
        '
        Me.DiagramLine85.Name = StringTable.GetString(2302740)
        Me.DiagramLine85.X1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine85.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine85.Y1 = NumericConstants.ConstantHashValue(1533)
        Me.DiagramLine85.Y2 = NumericConstants.ConstantHashValue(1533)
        '
        'DiagramLine86
        '
        Me.DiagramLine86.Name = StringTable.GetString(2302790)
        Me.DiagramLine86.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine86.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine86.Y1 = NumericConstants.ConstantHashValue(747)
        Me.DiagramLine86.Y2 = NumericConstants.ConstantHashValue(1533)
        '
        'DiagramLine87
        '
        Me.DiagramLine87.Name = StringTable.GetString(2302944)
        Me.DiagramLine87.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine87.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine87.Y1 = NumericConstants.ConstantHashValue(127)
        Me.DiagramLine87.Y2 = NumericConstants.ConstantHashValue(1533)
        '
        'DiagramLine88
        '
        Me.DiagramLine88.Name = StringTable.GetString(2309142)
        Me.DiagramLine88.X1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine88.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine88.Y1 = NumericConstants.ConstantHashValue(80)
        Me.DiagramLine88.Y2 = NumericConstants.ConstantHashValue(80)
        '
        'DiagramLine89
        '
        Me.DiagramLine89.Name = StringTable.GetString(2309191)
        Me.DiagramLine89.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine89.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine89.Y1 = NumericConstants.ConstantHashValue(329)
        Me.DiagramLine89.Y2 = NumericConstants.ConstantHashValue(80)
        '
        'DiagramLine90
        '
        Me.DiagramLine90.Name = StringTable.GetString(2306292)
        Me.DiagramLine90.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine90.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine90.Y1 = NumericConstants.ConstantHashValue(36)
        Me.DiagramLine90.Y2 = NumericConstants.ConstantHashValue(80)
        '
        'DiagramLine91
        '
        Me.DiagramLine91.Name = StringTable.GetString(2296553)
        Me.DiagramLine91.X1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine91.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine91.Y1 = NumericConstants.ConstantHashValue(58)
        Me.DiagramLine91.Y2 = NumericConstants.ConstantHashValue(58)
        '
        'DiagramLine92
        '
        Me.DiagramLine92.Name = StringTable.GetString(2296537)
        Me.DiagramLine92.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine92.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine92.Y1 = NumericConstants.ConstantHashValue(1146)
        Me.DiagramLine92.Y2 = NumericConstants.ConstantHashValue(58)
        '
        'DiagramLine93
        '
        Me.DiagramLine93.Name = StringTable.GetString(2292443)
        Me.DiagramLine93.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine93.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine93.Y1 = NumericConstants.ConstantHashValue(51)
        Me.DiagramLine93.Y2 = NumericConstants.ConstantHashValue(58)
        '
        'DiagramLine94
        '
        Me.DiagramLine94.Name = StringTable.GetString(2292572)
        Me.DiagramLine94.X1 = NumericConstants.ConstantHashValue(1535)
        Me.DiagramLine94.X2 = NumericConstants.ConstantHashValue(1536)
        Me.DiagramLine94.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine94.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine95
        '
        Me.DiagramLine95.Name = StringTable.GetString(2292552)
        Me.DiagramLine95.X1 = NumericConstants.ConstantHashValue(1535)
        Me.DiagramLine95.X2 = NumericConstants.ConstantHashValue(1538)
        Me.DiagramLine95.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine95.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine96
        '
        Me.DiagramLine96.Name = StringTable.GetString(2291172)
        Me.DiagramLine96.X1 = NumericConstants.ConstantHashValue(1535)
        Me.DiagramLine96.X2 = NumericConstants.ConstantHashValue(1535)
        Me.DiagramLine96.Y1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine96.Y2 = NumericConstants.ConstantHashValue(1534)
        '
        'DiagramLine97
        '
        Me.DiagramLine97.Name = StringTable.GetString(2291256)
        Me.DiagramLine97.X1 = NumericConstants.ConstantHashValue(1539)
        Me.DiagramLine97.X2 = NumericConstants.ConstantHashValue(128)
        Me.DiagramLine97.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine97.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine98
        '
        Me.DiagramLine98.Name = StringTable.GetString(2291227)
        Me.DiagramLine98.X1 = NumericConstants.ConstantHashValue(1539)
        Me.DiagramLine98.X2 = NumericConstants.ConstantHashValue(805)
        Me.DiagramLine98.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine98.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine99
        '
        Me.DiagramLine99.Name = StringTable.GetString(2291294)
        Me.DiagramLine99.X1 = NumericConstants.ConstantHashValue(1539)
        Me.DiagramLine99.X2 = NumericConstants.ConstantHashValue(1539)
        Me.DiagramLine99.Y1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine99.Y2 = NumericConstants.ConstantHashValue(1534)
        '
        'DiagramLine100
        '
        Me.DiagramLine100.Name = StringTable.GetString(2291267)
        Me.DiagramLine100.X1 = NumericConstants.ConstantHashValue(81)
        Me.DiagramLine100.X2 = NumericConstants.ConstantHashValue(40)
        Me.DiagramLine100.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine100.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine101
        '
        Me.DiagramLine101.Name = StringTable.GetString(2301064)
        Me.DiagramLine101.X1 = NumericConstants.ConstantHashValue(81)
        Me.DiagramLine101.X2 = NumericConstants.ConstantHashValue(82)
        Me.DiagramLine101.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine101.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine102
        '
        Me.DiagramLine102.Name = StringTable.GetString(2301269)
        Me.DiagramLine102.X1 = NumericConstants.ConstantHashValue(81)
        Me.DiagramLine102.X2 = NumericConstants.ConstantHashValue(81)
        Me.DiagramLine102.Y1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine102.Y2 = NumericConstants.ConstantHashValue(1534)
        '
        'DiagramLine103
        '
        Me.DiagramLine103.Name = StringTable.GetString(2301332)
        Me.DiagramLine103.X1 = NumericConstants.ConstantHashValue(59)
        Me.DiagramLine103.X2 = NumericConstants.ConstantHashValue(60)
        Me.DiagramLine103.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine103.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine104
        '
        Me.DiagramLine104.Name = StringTable.GetString(2301394)
        Me.DiagramLine104.X1 = NumericConstants.ConstantHashValue(59)
        Me.DiagramLine104.X2 = NumericConstants.ConstantHashValue(525)
        Me.DiagramLine104.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine104.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine105
        '
        Me.DiagramLine105.Name = StringTable.GetString(2301549)
        Me.DiagramLine105.X1 = NumericConstants.ConstantHashValue(59)
        Me.DiagramLine105.X2 = NumericConstants.ConstantHashValue(59)
        Me.DiagramLine105.Y1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine105.Y2 = NumericConstants.ConstantHashValue(1534)
        '
        'DiagramLine66
        '
        Me.DiagramLine66.Name = StringTable.GetString(2301599)
        Me.DiagramLine66.X1 = NumericConstants.ConstantHashValue(1535)
        Me.DiagramLine66.X2 = NumericConstants.ConstantHashValue(1536)
        Me.DiagramLine66.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine66.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine67
        '
        Me.DiagramLine67.Name = StringTable.GetString(2300235)
        Me.DiagramLine67.X1 = NumericConstants.ConstantHashValue(1535)
        Me.DiagramLine67.X2 = NumericConstants.ConstantHashValue(1538)
        Me.DiagramLine67.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine67.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine68
        '
        Me.DiagramLine68.Name = StringTable.GetString(2322059)
        Me.DiagramLine68.X1 = NumericConstants.ConstantHashValue(1535)
        Me.DiagramLine68.X2 = NumericConstants.ConstantHashValue(1535)
        Me.DiagramLine68.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine68.Y2 = NumericConstants.ConstantHashValue(166)
        '
        'DiagramLine69
        '
        Me.DiagramLine69.Name = StringTable.GetString(2253488)
        Me.DiagramLine69.X1 = NumericConstants.ConstantHashValue(1539)
        Me.DiagramLine69.X2 = NumericConstants.ConstantHashValue(128)
        Me.DiagramLine69.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine69.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine70
        '
        Me.DiagramLine70.Name = StringTable.GetString(2253568)
        Me.DiagramLine70.X1 = NumericConstants.ConstantHashValue(1539)
        Me.DiagramLine70.X2 = NumericConstants.ConstantHashValue(805)
        Me.DiagramLine70.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine70.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine71
        '
        Me.DiagramLine71.Name = StringTable.GetString(2258851)
        Me.DiagramLine71.X1 = NumericConstants.ConstantHashValue(1539)
        Me.DiagramLine71.X2 = NumericConstants.ConstantHashValue(1539)
        Me.DiagramLine71.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine71.Y2 = NumericConstants.ConstantHashValue(166)
        '
        'DiagramLine72
        '
        Me.DiagramLine72.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine72.BorderColor = System.Drawing.Color.Silver
        Me.DiagramLine72.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine72.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine72.Name = StringTable.GetString(2258820)
        Me.DiagramLine72.X1 = NumericConstants.ConstantHashValue(1540)
        Me.DiagramLine72.X2 = NumericConstants.ConstantHashValue(1540)
        Me.DiagramLine72.Y1 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine72.Y2 = NumericConstants.ConstantHashValue(1540)
        '
        'DiagramLine60
        '
        Me.DiagramLine60.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine60.BorderColor = System.Drawing.Color.Silver
        Me.DiagramLine60.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine60.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine60.Name = StringTable.GetString(2257789)
        Me.DiagramLine60.X1 = NumericConstants.ConstantHashValue(118)
        Me.DiagramLine60.X2 = NumericConstants.ConstantHashValue(118)
        Me.DiagramLine60.Y1 = NumericConstants.ConstantHashValue(763)
        Me.DiagramLine60.Y2 = NumericConstants.ConstantHashValue(1541)
        '
        'DiagramLine61
        '
        Me.DiagramLine61.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine61.BorderColor = System.Drawing.Color.Silver
        Me.DiagramLine61.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine61.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine61.Name = StringTable.GetString(2245636)
        Me.DiagramLine61.X1 = NumericConstants.ConstantHashValue(118)
        Me.DiagramLine61.X2 = NumericConstants.ConstantHashValue(118)
        Me.DiagramLine61.Y1 = NumericConstants.ConstantHashValue(111)
        Me.DiagramLine61.Y2 = NumericConstants.ConstantHashValue(767)
        '
        'DiagramLine62
        '
        Me.DiagramLine62.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine62.BorderColor = System.Drawing.Color.Silver
        Me.DiagramLine62.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine62.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine62.Name = StringTable.GetString(2294712)
        Me.DiagramLine62.X1 = NumericConstants.ConstantHashValue(111)
        Me.DiagramLine62.X2 = NumericConstants.ConstantHashValue(767)
        Me.DiagramLine62.Y1 = NumericConstants.ConstantHashValue(1541)
        Me.DiagramLine62.Y2 = NumericConstants.ConstantHashValue(1541)
        '
        'DiagramLine63
        '
        Me.DiagramLine63.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine63.BorderColor = System.Drawing.Color.Silver
        Me.DiagramLine63.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine63.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine63.Name = StringTable.GetString(2300989)
        Me.DiagramLine63.X1 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine63.X2 = NumericConstants.ConstantHashValue(1540)
        Me.DiagramLine63.Y1 = NumericConstants.ConstantHashValue(1541)
        Me.DiagramLine63.Y2 = NumericConstants.ConstantHashValue(1541)
        '
        'DiagramLine64
        '
        Me.DiagramLine64.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine64.BorderColor = System.Drawing.Color.Silver
        Me.DiagramLine64.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine64.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine64.Name = StringTable.GetString(2301040)
        Me.DiagramLine64.X1 = NumericConstants.ConstantHashValue(111)
        Me.DiagramLine64.X2 = NumericConstants.ConstantHashValue(767)
        Me.DiagramLine64.Y1 = NumericConstants.ConstantHashValue(111)
        Me.DiagramLine64.Y2 = NumericConstants.ConstantHashValue(111)
        '
        'DiagramLine65
        '
        Me.DiagramLine65.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine65.BorderColor = System.Drawing.Color.Silver
        Me.DiagramLine65.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine65.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine65.Name = StringTable.GetString(2301114)
        Me.DiagramLine65.X1 = NumericConstants.ConstantHashValue(1540)
        Me.DiagramLine65.X2 = NumericConstants.ConstantHashValue(1540)
        Me.DiagramLine65.Y1 = NumericConstants.ConstantHashValue(213)
        Me.DiagramLine65.Y2 = NumericConstants.ConstantHashValue(674)
        '
        'DiagramLine53
        '
        Me.DiagramLine53.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine53.BorderColor = System.Drawing.Color.Silver
        Me.DiagramLine53.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine53.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine53.Name = StringTable.GetString(2293984)
        Me.DiagramLine53.X1 = NumericConstants.ConstantHashValue(560)
        Me.DiagramLine53.X2 = NumericConstants.ConstantHashValue(1245)
        Me.DiagramLine53.Y1 = NumericConstants.ConstantHashValue(111)
        Me.DiagramLine53.Y2 = NumericConstants.ConstantHashValue(111)
        '
        'DiagramLine54
        '
        Me.DiagramLine54.Name = StringTable.GetString(2294197)
        Me.DiagramLine54.X1 = NumericConstants.ConstantHashValue(81)
        Me.DiagramLine54.X2 = NumericConstants.ConstantHashValue(40)
        Me.DiagramLine54.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine54.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine55
        '
        Me.DiagramLine55.Name = StringTable.GetString(2294177)
        Me.DiagramLine55.X1 = NumericConstants.ConstantHashValue(81)
        Me.DiagramLine55.X2 = NumericConstants.ConstantHashValue(82)
        Me.DiagramLine55.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine55.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine56
        '
        Me.DiagramLine56.Name = StringTable.GetString(2294167)
        Me.DiagramLine56.X1 = NumericConstants.ConstantHashValue(81)
        Me.DiagramLine56.X2 = NumericConstants.ConstantHashValue(81)
        Me.DiagramLine56.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine56.Y2 = NumericConstants.ConstantHashValue(166)
        '
        'DiagramLine57
        '
        Me.DiagramLine57.Name = StringTable.GetString(2294334)
        Me.DiagramLine57.X1 = NumericConstants.ConstantHashValue(59)
        Me.DiagramLine57.X2 = NumericConstants.ConstantHashValue(59)
        Me.DiagramLine57.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine57.Y2 = NumericConstants.ConstantHashValue(166)
        '
        'DiagramLine58
        '
        Me.DiagramLine58.Name = StringTable.GetString(2294308)
        Me.DiagramLine58.X1 = NumericConstants.ConstantHashValue(59)
        Me.DiagramLine58.X2 = NumericConstants.ConstantHashValue(525)
        Me.DiagramLine58.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine58.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine59
        '
        Me.DiagramLine59.Name = StringTable.GetString(2294396)
        Me.DiagramLine59.X1 = NumericConstants.ConstantHashValue(59)
        Me.DiagramLine59.X2 = NumericConstants.ConstantHashValue(60)
        Me.DiagramLine59.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine59.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine50
        '
        Me.DiagramLine50.Name = StringTable.GetString(2294435)
        Me.DiagramLine50.X1 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine50.X2 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine50.Y1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine50.Y2 = NumericConstants.ConstantHashValue(1534)
        '
        'DiagramLine51
        '
        Me.DiagramLine51.Name = StringTable.GetString(2294517)
        Me.DiagramLine51.X1 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine51.X2 = NumericConstants.ConstantHashValue(53)
        Me.DiagramLine51.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine51.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine52
        '
        Me.DiagramLine52.Name = StringTable.GetString(2244983)
        Me.DiagramLine52.X1 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine52.X2 = NumericConstants.ConstantHashValue(637)
        Me.DiagramLine52.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine52.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine44
        '
        Me.DiagramLine44.Name = StringTable.GetString(2252348)
        Me.DiagramLine44.X1 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine44.X2 = NumericConstants.ConstantHashValue(529)
        Me.DiagramLine44.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine44.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine45
        '
        Me.DiagramLine45.Name = StringTable.GetString(2252532)
        Me.DiagramLine45.X1 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine45.X2 = NumericConstants.ConstantHashValue(748)
        Me.DiagramLine45.Y1 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine45.Y2 = NumericConstants.ConstantHashValue(1537)
        '
        'DiagramLine46
        '
        Me.DiagramLine46.Name = StringTable.GetString(2252516)
        Me.DiagramLine46.X1 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine46.X2 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine46.Y1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine46.Y2 = NumericConstants.ConstantHashValue(1534)
        '
        'DiagramLine47
        '
        Me.DiagramLine47.Name = StringTable.GetString(2252496)
        Me.DiagramLine47.X1 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine47.X2 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine47.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine47.Y2 = NumericConstants.ConstantHashValue(166)
        '
        'DiagramLine48
        '
        Me.DiagramLine48.Name = StringTable.GetString(2252492)
        Me.DiagramLine48.X1 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine48.X2 = NumericConstants.ConstantHashValue(748)
        Me.DiagramLine48.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine48.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine49
        '
        Me.DiagramLine49.Name = StringTable.GetString(2252587)
        Me.DiagramLine49.X1 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine49.X2 = NumericConstants.ConstantHashValue(529)
        Me.DiagramLine49.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine49.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine41
        '
        Me.DiagramLine41.Name = StringTable.GetString(2252571)
        Me.DiagramLine41.X1 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine41.X2 = NumericConstants.ConstantHashValue(637)
        Me.DiagramLine41.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine41.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine42
        '
        Me.DiagramLine42.Name = StringTable.GetString(2291391)
        Me.DiagramLine42.X1 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine42.X2 = NumericConstants.ConstantHashValue(53)
        Me.DiagramLine42.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine42.Y2 = NumericConstants.ConstantHashValue(146)
        '
        'DiagramLine43
        '
        Me.DiagramLine43.Name = StringTable.GetString(2291371)
        Me.DiagramLine43.X1 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine43.X2 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine43.Y1 = NumericConstants.ConstantHashValue(170)
        Me.DiagramLine43.Y2 = NumericConstants.ConstantHashValue(166)
        '
        'DiagramLine38
        '
        Me.DiagramLine38.Name = StringTable.GetString(2291345)
        Me.DiagramLine38.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine38.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine38.Y1 = NumericConstants.ConstantHashValue(522)
        Me.DiagramLine38.Y2 = NumericConstants.ConstantHashValue(562)
        '
        'DiagramLine39
        '
        Me.DiagramLine39.Name = StringTable.GetString(2291458)
        Me.DiagramLine39.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine39.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine39.Y1 = NumericConstants.ConstantHashValue(522)
        Me.DiagramLine39.Y2 = NumericConstants.ConstantHashValue(152)
        '
        'DiagramLine40
        '
        Me.DiagramLine40.Name = StringTable.GetString(2291562)
        Me.DiagramLine40.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine40.X2 = NumericConstants.ConstantHashValue(45)
        Me.DiagramLine40.Y1 = NumericConstants.ConstantHashValue(522)
        Me.DiagramLine40.Y2 = NumericConstants.ConstantHashValue(522)
        '
        'DiagramLine31
        '
        Me.DiagramLine31.Name = StringTable.GetString(2291558)
        Me.DiagramLine31.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine31.X2 = NumericConstants.ConstantHashValue(45)
        Me.DiagramLine31.Y1 = NumericConstants.ConstantHashValue(62)
        Me.DiagramLine31.Y2 = NumericConstants.ConstantHashValue(62)
        '
        'DiagramLine32
        '
        Me.DiagramLine32.Name = StringTable.GetString(2289908)
        Me.DiagramLine32.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine32.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine32.Y1 = NumericConstants.ConstantHashValue(62)
        Me.DiagramLine32.Y2 = NumericConstants.ConstantHashValue(52)
        '
        'DiagramLine33
        '
        Me.DiagramLine33.Name = StringTable.GetString(2289893)
        Me.DiagramLine33.X1 = NumericConstants.ConstantHashValue(101)
        Me.DiagramLine33.X2 = NumericConstants.ConstantHashValue(251)
        Me.DiagramLine33.Y1 = NumericConstants.ConstantHashValue(62)
        Me.DiagramLine33.Y2 = NumericConstants.ConstantHashValue(633)
        '
        'DiagramLine34
        '
        Me.DiagramLine34.Name = StringTable.GetString(2303060)
        Me.DiagramLine34.X1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine34.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine34.Y1 = NumericConstants.ConstantHashValue(522)
        Me.DiagramLine34.Y2 = NumericConstants.ConstantHashValue(522)
        '
        'DiagramLine35
        '
        Me.DiagramLine35.Name = StringTable.GetString(2303040)
        Me.DiagramLine35.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine35.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine35.Y1 = NumericConstants.ConstantHashValue(152)
        Me.DiagramLine35.Y2 = NumericConstants.ConstantHashValue(522)
        '
        'DiagramLine36
        '
        Me.DiagramLine36.Name = StringTable.GetString(2303237)
        Me.DiagramLine36.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine36.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine36.Y1 = NumericConstants.ConstantHashValue(562)
        Me.DiagramLine36.Y2 = NumericConstants.ConstantHashValue(522)
        '
        'DiagramLine37
        '
        Me.DiagramLine37.Name = StringTable.GetString(2303412)
        Me.DiagramLine37.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine37.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine37.Y1 = NumericConstants.ConstantHashValue(633)
        Me.DiagramLine37.Y2 = NumericConstants.ConstantHashValue(62)
        '
        'DiagramLine29
        '
        Me.DiagramLine29.Name = StringTable.GetString(2303425)
        Me.DiagramLine29.X1 = NumericConstants.ConstantHashValue(945)
        Me.DiagramLine29.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine29.Y1 = NumericConstants.ConstantHashValue(52)
        Me.DiagramLine29.Y2 = NumericConstants.ConstantHashValue(62)
        '
        'DiagramLine30
        '
        Me.DiagramLine30.Name = StringTable.GetString(2303854)
        Me.DiagramLine30.X1 = NumericConstants.ConstantHashValue(577)
        Me.DiagramLine30.X2 = NumericConstants.ConstantHashValue(1534)
        Me.DiagramLine30.Y1 = NumericConstants.ConstantHashValue(62)
        Me.DiagramLine30.Y2 = NumericConstants.ConstantHashValue(62)
        '
        'DiagramLine23
        '
        Me.DiagramLine23.AccessibleDescription = ""
        Me.DiagramLine23.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine23.Name = StringTable.GetString(2303819)
        Me.DiagramLine23.X1 = NumericConstants.ConstantHashValue(768)
        Me.DiagramLine23.X2 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine23.Y1 = NumericConstants.ConstantHashValue(111)
        Me.DiagramLine23.Y2 = NumericConstants.ConstantHashValue(111)
        '
        'DiagramLine24
        '
        Me.DiagramLine24.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine24.Name = StringTable.GetString(2303935)
        Me.DiagramLine24.X1 = NumericConstants.ConstantHashValue(1542)
        Me.DiagramLine24.X2 = NumericConstants.ConstantHashValue(1542)
        Me.DiagramLine24.Y1 = NumericConstants.ConstantHashValue(20)
        Me.DiagramLine24.Y2 = NumericConstants.ConstantHashValue(118)
        '
        'DiagramLine25
        '
        Me.DiagramLine25.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine25.Name = StringTable.GetString(2269042)
        Me.DiagramLine25.X1 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine25.X2 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine25.Y1 = NumericConstants.ConstantHashValue(20)
        Me.DiagramLine25.Y2 = NumericConstants.ConstantHashValue(118)
        '
        'DiagramLine26
        '
        Me.DiagramLine26.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine26.Name = StringTable.GetString(2269025)
        Me.DiagramLine26.X1 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine26.X2 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine26.Y1 = NumericConstants.ConstantHashValue(20)
        Me.DiagramLine26.Y2 = NumericConstants.ConstantHashValue(118)
        '
        'DiagramLine27
        '
        Me.DiagramLine27.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine27.Name = StringTable.GetString(2288959)
        Me.DiagramLine27.X1 = NumericConstants.ConstantHashValue(768)
        Me.DiagramLine27.X2 = NumericConstants.ConstantHashValue(768)
        Me.DiagramLine27.Y1 = NumericConstants.ConstantHashValue(20)
        Me.DiagramLine27.Y2 = NumericConstants.ConstantHashValue(118)
        '
        'DiagramLine28
        '
        Me.DiagramLine28.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine28.Name = StringTable.GetString(2288915)
        Me.DiagramLine28.X1 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine28.X2 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine28.Y1 = NumericConstants.ConstantHashValue(20)
        Me.DiagramLine28.Y2 = NumericConstants.ConstantHashValue(118)
        '
        'DiagramLine17
        '
        Me.DiagramLine17.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine17.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine17.Name = StringTable.GetString(2287372)
        Me.DiagramLine17.X1 = NumericConstants.ConstantHashValue(118)
        Me.DiagramLine17.X2 = NumericConstants.ConstantHashValue(118)
        Me.DiagramLine17.Y1 = NumericConstants.ConstantHashValue(674)
        Me.DiagramLine17.Y2 = NumericConstants.ConstantHashValue(763)
        '
        'DiagramLine18
        '
        Me.DiagramLine18.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine18.Name = StringTable.GetString(2287480)
        Me.DiagramLine18.X1 = NumericConstants.ConstantHashValue(20)
        Me.DiagramLine18.X2 = NumericConstants.ConstantHashValue(118)
        Me.DiagramLine18.Y1 = NumericConstants.ConstantHashValue(767)
        Me.DiagramLine18.Y2 = NumericConstants.ConstantHashValue(767)
        '
        'DiagramLine19
        '
        Me.DiagramLine19.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine19.Name = StringTable.GetString(2301957)
        Me.DiagramLine19.X1 = NumericConstants.ConstantHashValue(20)
        Me.DiagramLine19.X2 = NumericConstants.ConstantHashValue(118)
        Me.DiagramLine19.Y1 = NumericConstants.ConstantHashValue(62)
        Me.DiagramLine19.Y2 = NumericConstants.ConstantHashValue(62)
        '
        'DiagramLine20
        '
        Me.DiagramLine20.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine20.Name = StringTable.GetString(2302058)
        Me.DiagramLine20.X1 = NumericConstants.ConstantHashValue(20)
        Me.DiagramLine20.X2 = NumericConstants.ConstantHashValue(108)
        Me.DiagramLine20.Y1 = NumericConstants.ConstantHashValue(763)
        Me.DiagramLine20.Y2 = NumericConstants.ConstantHashValue(763)
        '
        'DiagramLine21
        '
        Me.DiagramLine21.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine21.Name = StringTable.GetString(2302038)
        Me.DiagramLine21.X1 = NumericConstants.ConstantHashValue(20)
        Me.DiagramLine21.X2 = NumericConstants.ConstantHashValue(118)
        Me.DiagramLine21.Y1 = NumericConstants.ConstantHashValue(1543)
        Me.DiagramLine21.Y2 = NumericConstants.ConstantHashValue(1543)
        '
        'DiagramLine22
        '
        Me.DiagramLine22.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine22.Name = StringTable.GetString(2302175)
        Me.DiagramLine22.X1 = NumericConstants.ConstantHashValue(20)
        Me.DiagramLine22.X2 = NumericConstants.ConstantHashValue(108)
        Me.DiagramLine22.Y1 = NumericConstants.ConstantHashValue(522)
        Me.DiagramLine22.Y2 = NumericConstants.ConstantHashValue(522)
        '
        'DiagramLine14
        '
        Me.DiagramLine14.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine14.BorderColor = System.Drawing.Color.Silver
        Me.DiagramLine14.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine14.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine14.Name = StringTable.GetString(2302154)
        Me.DiagramLine14.X1 = NumericConstants.ConstantHashValue(768)
        Me.DiagramLine14.X2 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine14.Y1 = NumericConstants.ConstantHashValue(763)
        Me.DiagramLine14.Y2 = NumericConstants.ConstantHashValue(763)
        '
        'DiagramLine15
        '
        Me.DiagramLine15.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine15.BorderColor = System.Drawing.Color.Silver
        Me.DiagramLine15.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine15.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine15.Name = StringTable.GetString(2302651)
        Me.DiagramLine15.X1 = NumericConstants.ConstantHashValue(768)
        Me.DiagramLine15.X2 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine15.Y1 = NumericConstants.ConstantHashValue(767)
        Me.DiagramLine15.Y2 = NumericConstants.ConstantHashValue(767)
        '
        'DiagramLine16
        '
        Me.DiagramLine16.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine16.BorderColor = System.Drawing.Color.Silver
        Me.DiagramLine16.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine16.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine16.Name = StringTable.GetString(2303881)
        Me.DiagramLine16.X1 = NumericConstants.ConstantHashValue(768)
        Me.DiagramLine16.X2 = NumericConstants.ConstantHashValue(768)
        Me.DiagramLine16.Y1 = NumericConstants.ConstantHashValue(767)
        Me.DiagramLine16.Y2 = NumericConstants.ConstantHashValue(763)
        '
        'DiagramLine13
        '
        Me.DiagramLine13.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine13.BorderColor = System.Drawing.Color.LightGray
        Me.DiagramLine13.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        Me.DiagramLine13.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine13.Name = StringTable.GetString(2303984)
        Me.DiagramLine13.X1 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine13.X2 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine13.Y1 = NumericConstants.ConstantHashValue(767)
        Me.DiagramLine13.Y2 = NumericConstants.ConstantHashValue(763)
        '
        'DiagramLine12
        '
        Me.DiagramLine12.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine12.Name = StringTable.GetString(2303973)
        Me.DiagramLine12.X1 = NumericConstants.ConstantHashValue(1541)
        Me.DiagramLine12.X2 = NumericConstants.ConstantHashValue(1544)
        Me.DiagramLine12.Y1 = NumericConstants.ConstantHashValue(522)
        Me.DiagramLine12.Y2 = NumericConstants.ConstantHashValue(522)
        '
        'DiagramLine10
        '
        Me.DiagramLine10.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine10.Name = StringTable.GetString(2303941)
        Me.DiagramLine10.X1 = NumericConstants.ConstantHashValue(1541)
        Me.DiagramLine10.X2 = NumericConstants.ConstantHashValue(1545)
        Me.DiagramLine10.Y1 = NumericConstants.ConstantHashValue(1543)
        Me.DiagramLine10.Y2 = NumericConstants.ConstantHashValue(1543)
        '
        'DiagramLine11
        '
        Me.DiagramLine11.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine11.Name = StringTable.GetString(2301996)
        Me.DiagramLine11.X1 = NumericConstants.ConstantHashValue(1541)
        Me.DiagramLine11.X2 = NumericConstants.ConstantHashValue(1544)
        Me.DiagramLine11.Y1 = NumericConstants.ConstantHashValue(763)
        Me.DiagramLine11.Y2 = NumericConstants.ConstantHashValue(763)
        '
        'DiagramLine08
        '
        Me.DiagramLine08.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine08.Name = StringTable.GetString(2301980)
        Me.DiagramLine08.X1 = NumericConstants.ConstantHashValue(1541)
        Me.DiagramLine08.X2 = NumericConstants.ConstantHashValue(1545)
        Me.DiagramLine08.Y1 = NumericConstants.ConstantHashValue(62)
        Me.DiagramLine08.Y2 = NumericConstants.ConstantHashValue(62)
        '
        'DiagramLine09
        '
        Me.DiagramLine09.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine09.Name = StringTable.GetString(2245940)
        Me.DiagramLine09.X1 = NumericConstants.ConstantHashValue(1541)
        Me.DiagramLine09.X2 = NumericConstants.ConstantHashValue(1545)
        Me.DiagramLine09.Y1 = NumericConstants.ConstantHashValue(767)
        Me.DiagramLine09.Y2 = NumericConstants.ConstantHashValue(767)
        '
        'DiagramLine03
        '
        Me.DiagramLine03.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine03.Name = StringTable.GetString(2245920)
        Me.DiagramLine03.X1 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine03.X2 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine03.Y1 = NumericConstants.ConstantHashValue(1546)
        Me.DiagramLine03.Y2 = NumericConstants.ConstantHashValue(1525)
        '
        'DiagramLine04
        '
        Me.DiagramLine04.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine04.Name = StringTable.GetString(2245916)
        Me.DiagramLine04.X1 = NumericConstants.ConstantHashValue(768)
        Me.DiagramLine04.X2 = NumericConstants.ConstantHashValue(768)
        Me.DiagramLine04.Y1 = NumericConstants.ConstantHashValue(1524)
        Me.DiagramLine04.Y2 = NumericConstants.ConstantHashValue(1546)
        '
        'DiagramLine05
        '
        Me.DiagramLine05.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine05.Name = StringTable.GetString(2246019)
        Me.DiagramLine05.X1 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine05.X2 = NumericConstants.ConstantHashValue(208)
        Me.DiagramLine05.Y1 = NumericConstants.ConstantHashValue(1546)
        Me.DiagramLine05.Y2 = NumericConstants.ConstantHashValue(1525)
        '
        'DiagramLine06
        '
        Me.DiagramLine06.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine06.Name = StringTable.GetString(2244754)
        Me.DiagramLine06.X1 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine06.X2 = NumericConstants.ConstantHashValue(519)
        Me.DiagramLine06.Y1 = NumericConstants.ConstantHashValue(1546)
        Me.DiagramLine06.Y2 = NumericConstants.ConstantHashValue(1525)
        '
        'DiagramLine07
        '
        Me.DiagramLine07.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine07.Name = StringTable.GetString(2244750)
        Me.DiagramLine07.X1 = NumericConstants.ConstantHashValue(1542)
        Me.DiagramLine07.X2 = NumericConstants.ConstantHashValue(1542)
        Me.DiagramLine07.Y1 = NumericConstants.ConstantHashValue(1546)
        Me.DiagramLine07.Y2 = NumericConstants.ConstantHashValue(1525)
        '
        'DiagramLine01
        '
        Me.DiagramLine01.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine01.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine01.Name = StringTable.GetString(2244848)
        Me.DiagramLine01.X1 = NumericConstants.ConstantHashValue(1540)
        Me.DiagramLine01.X2 = NumericConstants.ConstantHashValue(1540)
        Me.DiagramLine01.Y1 = NumericConstants.ConstantHashValue(767)
        Me.DiagramLine01.Y2 = NumericConstants.ConstantHashValue(763)
        '
        'DiagramLine02
        '
        Me.DiagramLine02.AccessibleDescription = StringTable.GetString(2258834)
        Me.DiagramLine02.BorderWidth = NumericConstants.ConstantHashValue(2)
        Me.DiagramLine02.Name = StringTable.GetString(2289972)
        Me.DiagramLine02.X1 = NumericConstants.ConstantHashValue(768)
        Me.DiagramLine02.X2 = NumericConstants.ConstantHashValue(559)
        Me.DiagramLine02.Y1 = NumericConstants.ConstantHashValue(1541)
        Me.DiagramLine02.Y2 = NumericConstants.ConstantHashValue(1541)
        '
        'HintLabel
        '
        Me.HintLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1547), NumericConstants.ConstantHashValue(1547))
        Me.HintLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.HintLabel.Name = StringTable.GetString(2290014)
        Me.HintLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(4))
        Me.HintLabel.TabIndex = NumericConstants.ConstantHashValue(15)
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.OkButton)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Dock = CType(NumericConstants.ConstantHashValue(2), System.Windows.Forms.DockStyle)
        Me.FooterPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(15), NumericConstants.ConstantHashValue(1548))
        Me.FooterPanel.Name = StringTable.GetString(2280936)
        Me.FooterPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1518), NumericConstants.ConstantHashValue(108))
        Me.FooterPanel.TabIndex = NumericConstants.ConstantHashValue(0)
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType(NumericConstants.ConstantHashValue(4), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(654), NumericConstants.ConstantHashValue(15))
        Me.OkButton.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.OkButton.Name = StringTable.GetString(2278891)
        Me.OkButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(149), NumericConstants.ConstantHashValue(19))
        Me.OkButton.TabIndex = NumericConstants.ConstantHashValue(24)
        Me.OkButton.Text = StringTable.GetString(2279002)
        Me.OkButton.UseVisualStyleBackColor = NumericConstants.ConstantHashValue(1) <> 0
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType(NumericConstants.ConstantHashValue(4), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1549), NumericConstants.ConstantHashValue(15))
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(15))
        Me.CancelButton.Name = StringTable.GetString(2278992)
        Me.CancelButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(149), NumericConstants.ConstantHashValue(19))
        Me.CancelButton.TabIndex = NumericConstants.ConstantHashValue(25)
        Me.CancelButton.Text = StringTable.GetString(2279210)
        Me.CancelButton.UseVisualStyleBackColor = NumericConstants.ConstantHashValue(1) <> 0
        '
        'AxisExtendFrm
        '
        Me.AutoScaleMode = CType(NumericConstants.ConstantHashValue(0), System.Windows.Forms.AutoScaleMode)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(NumericConstants.ConstantHashValue(1515), NumericConstants.ConstantHashValue(1516))
        Me.Controls.Add(Me.FormBackPanel)
        Me.FormBorderStyle = CType(NumericConstants.ConstantHashValue(12), System.Windows.Forms.FormBorderStyle)
        Me.MaximizeBox = NumericConstants.ConstantHashValue(0) <> 0
        Me.MinimizeBox = NumericConstants.ConstantHashValue(0) <> 0
        Me.Name = StringTable.GetString(2322159)
        Me.ShowInTaskbar = NumericConstants.ConstantHashValue(0) <> 0
        Me.StartPosition = CType(NumericConstants.ConstantHashValue(7), System.Windows.Forms.FormStartPosition)
        Me.Text = StringTable.GetString(2322133)
        Me.FormBackPanel.ResumeLayout(NumericConstants.ConstantHashValue(0) <> 0)
        Me.BlueBorderPanel.ResumeLayout(NumericConstants.ConstantHashValue(0) <> 0)
        Me.ContentPanel.ResumeLayout(NumericConstants.ConstantHashValue(0) <> 0)
        Me.InnerPanel.ResumeLayout(NumericConstants.ConstantHashValue(0) <> 0)
        Me.SettingsPanel.ResumeLayout(NumericConstants.ConstantHashValue(0) <> 0)
        Me.SettingsPanel.PerformLayout()
        CType(Me.ExtendYBottomSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtendYTopSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtendXRightSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtendXLeftSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(NumericConstants.ConstantHashValue(0) <> 0)
        Me.ResumeLayout(NumericConstants.ConstantHashValue(0) <> 0)
    End Sub

    Friend WithEvents FormBackPanel As PanelFormBack
    Friend WithEvents BlueBorderPanel As PanelBlueBorder
    Friend WithEvents ContentPanel As PanelNC
    Friend WithEvents InnerPanel As PanelNC
    Friend WithEvents FooterPanel As PanelNC
    Friend WithEvents OkButton As ButtonNC
    Friend WithEvents CancelButton As ButtonNC
    Friend WithEvents ExtendXRightCheck As CheckBoxNC
    Friend WithEvents ExtendXLeftCheck As CheckBoxNC
    Friend WithEvents ExtendXLeftSpin As SpinBoxNC
    Friend WithEvents ExtendXRightSpin As SpinBoxNC
    Friend WithEvents ExtendYBottomCheck As CheckBoxNC
    Friend WithEvents ExtendYTopCheck As CheckBoxNC
    Friend WithEvents ExtendYTopSpin As SpinBoxNC
    Friend WithEvents ExtendYBottomSpin As SpinBoxNC
    Friend WithEvents SettingsPanel As PanelNC
    Friend WithEvents DiagramContainer As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents DiagramLine01 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine02 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents HintLabel As LabelNC
    Friend WithEvents DiagramLine03 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine04 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine05 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine06 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine07 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine08 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine09 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine14 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine15 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine16 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine17 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine18 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine19 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine20 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine21 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine22 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine23 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine24 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine25 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine26 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine27 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine28 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine29 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine30 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine31 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine32 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine33 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine34 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine35 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine36 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine37 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine38 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine39 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine40 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine41 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine42 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine43 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine44 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine45 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine46 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine47 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine48 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine49 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine50 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine51 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine52 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine53 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine54 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine55 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine56 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine57 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine58 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine59 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine60 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine61 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine62 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine63 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine64 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine65 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine66 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine67 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine68 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine69 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine70 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine71 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine72 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine73 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine74 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine75 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine76 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine77 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine78 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine79 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine80 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine81 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine82 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine83 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine84 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine85 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine86 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine87 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine88 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine89 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine90 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine91 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine92 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine93 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine94 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine95 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine96 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine97 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine98 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine99 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine100 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine101 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine102 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine103 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine104 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine105 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine106 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine107 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DiagramLine108 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ExtendXLeftLabel As LabelNC
    Friend WithEvents ExtendXRightLabel As LabelNC
    Friend WithEvents ExtendYTopLabel As LabelNC
    Friend WithEvents ExtendYBottomLabel As LabelNC
    Friend WithEvents LeftSideLabel As LabelNC
    Friend WithEvents RightSideLabel As LabelNC
    Friend WithEvents TopSideLabel As LabelNC
    Friend WithEvents BottomSideLabel As LabelNC
    Friend WithEvents TitleLabel As LabelNC
End Class
