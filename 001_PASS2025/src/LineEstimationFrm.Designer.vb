Imports GALVITRO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LineEstimationFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.TitlePanel = New GALVITRO2.PanelNC()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ToolPanel = New GALVITRO2.PanelNC()
        Me.ToolLabel = New System.Windows.Forms.Label()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.SubtitleLabel = New System.Windows.Forms.Label()
        Me.DetailPanel = New GALVITRO2.PanelNC()
        Me.DetailLabel = New System.Windows.Forms.Label()
        Me.UnitLabel = New System.Windows.Forms.Label()
        Me.UnitPanel = New GALVITRO2.PanelNC()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RateLabel = New System.Windows.Forms.Label()
        Me.RatePanel = New GALVITRO2.PanelNC()
        Me.PrimaryCombo = New GALVITRO2.ComboBoxNC()
        Me.PrimaryLabel = New System.Windows.Forms.Label()
        Me.PrimaryPanel = New GALVITRO2.PanelNC()
        Me.SecondaryLabel = New System.Windows.Forms.Label()
        Me.SecondaryPanel = New GALVITRO2.PanelNC()
        Me.SecondaryCombo = New GALVITRO2.ComboBoxNC()
        Me.SecondaryUnitLabel = New System.Windows.Forms.Label()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.FourthLabel = New System.Windows.Forms.Label()
        Me.FifthLabel = New System.Windows.Forms.Label()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ActionButton = New System.Windows.Forms.Button()
        Me.ModeCombo = New GALVITRO2.ComboBoxNC()
        Me.ModePanel = New GALVITRO2.PanelNC()
        Me.UnitCombo = New GALVITRO2.ComboBoxNC()
        Me.UnitCaptionLabel = New System.Windows.Forms.Label()
        Me.FirstSpin = New GALVITRO2.SpinBoxNC()
        Me.SecondSpin = New GALVITRO2.SpinBoxNC()
        Me.ThirdSpin = New GALVITRO2.SpinBoxNC()
        Me.FourthSpin = New GALVITRO2.SpinBoxNC()
        Me.FifthSpin = New GALVITRO2.SpinBoxNC()
        Me.SixthSpin = New GALVITRO2.SpinBoxNC()
        Me.SeventhSpin = New GALVITRO2.SpinBoxNC()
        Me.EighthSpin = New GALVITRO2.SpinBoxNC()
        Me.NinthSpin = New GALVITRO2.SpinBoxNC()
        Me.TenthSpin = New GALVITRO2.SpinBoxNC()
        Me.EleventhSpin = New GALVITRO2.SpinBoxNC()
        Me.SpinPanel = New GALVITRO2.PanelNC()
        Me.TwelfthSpin = New GALVITRO2.SpinBoxNC()
        Me.ThirteenthSpin = New GALVITRO2.SpinBoxNC()
        Me.FourteenthSpin = New GALVITRO2.SpinBoxNC()
        Me.SpinLabel1 = New System.Windows.Forms.Label()
        Me.SpinLabel2 = New System.Windows.Forms.Label()
        Me.SpinLabel3 = New System.Windows.Forms.Label()
        Me.MainSplitter = New System.Windows.Forms.SplitContainer()
        Me.BottomBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.NotesPanel = New GALVITRO2.PanelNC()
        Me.NotesHostPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.TitlePanel.SuspendLayout()
        Me.ToolPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.DetailPanel.SuspendLayout()
        Me.UnitPanel.SuspendLayout()
        Me.RatePanel.SuspendLayout()
        Me.PrimaryPanel.SuspendLayout()
        Me.SecondaryPanel.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.ModePanel.SuspendLayout()
        CType(Me.FirstSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThirdSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FourthSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FifthSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SixthSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeventhSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EighthSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NinthSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenthSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EleventhSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpinPanel.SuspendLayout()
        CType(Me.TwelfthSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThirteenthSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FourteenthSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.BottomBorderPanel.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.NotesHostPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.ButtonPanel)
        Me.FormBackPanel.Controls.Add(Me.MainSplitter)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(993, 570)
        Me.FormBackPanel.TabIndex = 0
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.CloseButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Name = "ButtonPanel"
        Me.ButtonPanel.Size = New System.Drawing.Size(973, 44)
        Me.ButtonPanel.TabIndex = 0
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(883, 9)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'MainSplitter
        '
        Me.MainSplitter.Panel1.Controls.Add(Me.BlueBorderPanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.TitlePanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.ToolPanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.HeaderPanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.DetailPanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.UnitPanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.Label2)
        Me.MainSplitter.Panel1.Controls.Add(Me.ThirdLabel)
        Me.MainSplitter.Panel1.Controls.Add(Me.FourthLabel)
        Me.MainSplitter.Panel1.Controls.Add(Me.FifthLabel)
        Me.MainSplitter.Panel1.Controls.Add(Me.ActionButton)
        Me.MainSplitter.Panel1.Controls.Add(Me.FirstSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.SecondSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.ThirdSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.FourthSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.FifthSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.SixthSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.SeventhSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.EighthSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.NinthSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.TenthSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.EleventhSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.TwelfthSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.ThirteenthSpin)
        Me.MainSplitter.Panel1.Controls.Add(Me.FourteenthSpin)
        Me.MainSplitter.Panel2.Controls.Add(Me.RatePanel)
        Me.MainSplitter.Panel2.Controls.Add(Me.PrimaryPanel)
        Me.MainSplitter.Panel2.Controls.Add(Me.SecondaryPanel)
        Me.MainSplitter.Panel2.Controls.Add(Me.ModePanel)
        Me.MainSplitter.Panel2.Controls.Add(Me.SpinPanel)
        Me.MainSplitter.Panel2.Controls.Add(Me.BottomBorderPanel)
        Me.MainSplitter.Panel2.Controls.Add(Me.NotesPanel)
        Me.MainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitter.Name = "MainSplitter"
        Me.MainSplitter.SplitterDistance = 546
        Me.MainSplitter.Size = New System.Drawing.Size(993, 570)
        Me.MainSplitter.TabIndex = 1
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.BlueBorderPanel.TabIndex = 0
        '
        'TitlePanel
        '
        Me.TitlePanel.Controls.Add(Me.TitleLabel)
        Me.TitlePanel.Controls.Add(Me.SubtitleLabel)
        Me.TitlePanel.Location = New System.Drawing.Point(10, 46)
        Me.TitlePanel.Name = "TitlePanel"
        Me.TitlePanel.Size = New System.Drawing.Size(130, 66)
        Me.TitlePanel.TabIndex = 1
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 10)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 0
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Location = New System.Drawing.Point(10, 36)
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.SubtitleLabel.TabIndex = 1
        '
        'ToolPanel
        '
        Me.ToolPanel.Controls.Add(Me.ToolLabel)
        Me.ToolPanel.Location = New System.Drawing.Point(10, 118)
        Me.ToolPanel.Name = "ToolPanel"
        Me.ToolPanel.Size = New System.Drawing.Size(130, 40)
        Me.ToolPanel.TabIndex = 2
        '
        'ToolLabel
        '
        Me.ToolLabel.Location = New System.Drawing.Point(10, 10)
        Me.ToolLabel.Name = "ToolLabel"
        Me.ToolLabel.Size = New System.Drawing.Size(110, 20)
        Me.ToolLabel.TabIndex = 0
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.HeaderLabel)
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 164)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(130, 40)
        Me.HeaderPanel.TabIndex = 3
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(10, 10)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(110, 20)
        Me.HeaderLabel.TabIndex = 0
        '
        'DetailPanel
        '
        Me.DetailPanel.Controls.Add(Me.DetailLabel)
        Me.DetailPanel.Location = New System.Drawing.Point(10, 210)
        Me.DetailPanel.Name = "DetailPanel"
        Me.DetailPanel.Size = New System.Drawing.Size(130, 40)
        Me.DetailPanel.TabIndex = 4
        '
        'DetailLabel
        '
        Me.DetailLabel.Location = New System.Drawing.Point(10, 10)
        Me.DetailLabel.Name = "DetailLabel"
        Me.DetailLabel.Size = New System.Drawing.Size(110, 20)
        Me.DetailLabel.TabIndex = 0
        '
        'UnitPanel
        '
        Me.UnitPanel.Controls.Add(Me.UnitLabel)
        Me.UnitPanel.Controls.Add(Me.UnitCombo)
        Me.UnitPanel.Controls.Add(Me.UnitCaptionLabel)
        Me.UnitPanel.Location = New System.Drawing.Point(10, 256)
        Me.UnitPanel.Name = "UnitPanel"
        Me.UnitPanel.Size = New System.Drawing.Size(286, 68)
        Me.UnitPanel.TabIndex = 5
        '
        'UnitLabel
        '
        Me.UnitLabel.Location = New System.Drawing.Point(10, 10)
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.Size = New System.Drawing.Size(110, 20)
        Me.UnitLabel.TabIndex = 0
        '
        'UnitCombo
        '
        Me.UnitCombo.FormattingEnabled = True
        Me.UnitCombo.Location = New System.Drawing.Point(126, 10)
        Me.UnitCombo.Name = "UnitCombo"
        Me.UnitCombo.Size = New System.Drawing.Size(150, 22)
        Me.UnitCombo.TabIndex = 1
        '
        'UnitCaptionLabel
        '
        Me.UnitCaptionLabel.Location = New System.Drawing.Point(10, 38)
        Me.UnitCaptionLabel.Name = "UnitCaptionLabel"
        Me.UnitCaptionLabel.Size = New System.Drawing.Size(110, 20)
        Me.UnitCaptionLabel.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 330)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 6
        '
        'ThirdLabel
        '
        Me.ThirdLabel.Location = New System.Drawing.Point(10, 356)
        Me.ThirdLabel.Name = "ThirdLabel"
        Me.ThirdLabel.Size = New System.Drawing.Size(110, 20)
        Me.ThirdLabel.TabIndex = 7
        '
        'FourthLabel
        '
        Me.FourthLabel.Location = New System.Drawing.Point(10, 384)
        Me.FourthLabel.Name = "FourthLabel"
        Me.FourthLabel.Size = New System.Drawing.Size(110, 20)
        Me.FourthLabel.TabIndex = 8
        '
        'FifthLabel
        '
        Me.FifthLabel.Location = New System.Drawing.Point(10, 412)
        Me.FifthLabel.Name = "FifthLabel"
        Me.FifthLabel.Size = New System.Drawing.Size(110, 20)
        Me.FifthLabel.TabIndex = 9
        '
        'ActionButton
        '
        Me.ActionButton.Location = New System.Drawing.Point(202, 412)
        Me.ActionButton.Name = "ActionButton"
        Me.ActionButton.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton.TabIndex = 10
        Me.ActionButton.UseVisualStyleBackColor = True
        '
        'FirstSpin
        '
        Me.FirstSpin.Location = New System.Drawing.Point(298, 412)
        Me.FirstSpin.Name = "FirstSpin"
        Me.FirstSpin.Size = New System.Drawing.Size(70, 22)
        Me.FirstSpin.TabIndex = 11
        '
        'SecondSpin
        '
        Me.SecondSpin.Location = New System.Drawing.Point(374, 412)
        Me.SecondSpin.Name = "SecondSpin"
        Me.SecondSpin.Size = New System.Drawing.Size(70, 22)
        Me.SecondSpin.TabIndex = 12
        '
        'ThirdSpin
        '
        Me.ThirdSpin.Location = New System.Drawing.Point(126, 356)
        Me.ThirdSpin.Name = "ThirdSpin"
        Me.ThirdSpin.Size = New System.Drawing.Size(70, 22)
        Me.ThirdSpin.TabIndex = 13
        '
        'FourthSpin
        '
        Me.FourthSpin.Location = New System.Drawing.Point(126, 384)
        Me.FourthSpin.Name = "FourthSpin"
        Me.FourthSpin.Size = New System.Drawing.Size(70, 22)
        Me.FourthSpin.TabIndex = 14
        '
        'FifthSpin
        '
        Me.FifthSpin.Location = New System.Drawing.Point(126, 412)
        Me.FifthSpin.Name = "FifthSpin"
        Me.FifthSpin.Size = New System.Drawing.Size(70, 22)
        Me.FifthSpin.TabIndex = 15
        '
        'SixthSpin
        '
        Me.SixthSpin.Location = New System.Drawing.Point(450, 412)
        Me.SixthSpin.Name = "SixthSpin"
        Me.SixthSpin.Size = New System.Drawing.Size(70, 22)
        Me.SixthSpin.TabIndex = 16
        '
        'SeventhSpin
        '
        Me.SeventhSpin.Location = New System.Drawing.Point(10, 444)
        Me.SeventhSpin.Name = "SeventhSpin"
        Me.SeventhSpin.Size = New System.Drawing.Size(70, 22)
        Me.SeventhSpin.TabIndex = 17
        '
        'EighthSpin
        '
        Me.EighthSpin.Location = New System.Drawing.Point(86, 444)
        Me.EighthSpin.Name = "EighthSpin"
        Me.EighthSpin.Size = New System.Drawing.Size(70, 22)
        Me.EighthSpin.TabIndex = 18
        '
        'NinthSpin
        '
        Me.NinthSpin.Location = New System.Drawing.Point(162, 444)
        Me.NinthSpin.Name = "NinthSpin"
        Me.NinthSpin.Size = New System.Drawing.Size(70, 22)
        Me.NinthSpin.TabIndex = 19
        '
        'TenthSpin
        '
        Me.TenthSpin.Location = New System.Drawing.Point(238, 444)
        Me.TenthSpin.Name = "TenthSpin"
        Me.TenthSpin.Size = New System.Drawing.Size(70, 22)
        Me.TenthSpin.TabIndex = 20
        '
        'EleventhSpin
        '
        Me.EleventhSpin.Location = New System.Drawing.Point(314, 444)
        Me.EleventhSpin.Name = "EleventhSpin"
        Me.EleventhSpin.Size = New System.Drawing.Size(70, 22)
        Me.EleventhSpin.TabIndex = 21
        '
        'TwelfthSpin
        '
        Me.TwelfthSpin.Location = New System.Drawing.Point(390, 444)
        Me.TwelfthSpin.Name = "TwelfthSpin"
        Me.TwelfthSpin.Size = New System.Drawing.Size(70, 22)
        Me.TwelfthSpin.TabIndex = 22
        '
        'ThirteenthSpin
        '
        Me.ThirteenthSpin.Location = New System.Drawing.Point(466, 444)
        Me.ThirteenthSpin.Name = "ThirteenthSpin"
        Me.ThirteenthSpin.Size = New System.Drawing.Size(70, 22)
        Me.ThirteenthSpin.TabIndex = 23
        '
        'FourteenthSpin
        '
        Me.FourteenthSpin.Location = New System.Drawing.Point(10, 472)
        Me.FourteenthSpin.Name = "FourteenthSpin"
        Me.FourteenthSpin.Size = New System.Drawing.Size(70, 22)
        Me.FourteenthSpin.TabIndex = 24
        '
        'RatePanel
        '
        Me.RatePanel.Controls.Add(Me.RateLabel)
        Me.RatePanel.Location = New System.Drawing.Point(10, 10)
        Me.RatePanel.Name = "RatePanel"
        Me.RatePanel.Size = New System.Drawing.Size(130, 40)
        Me.RatePanel.TabIndex = 0
        '
        'RateLabel
        '
        Me.RateLabel.Location = New System.Drawing.Point(10, 10)
        Me.RateLabel.Name = "RateLabel"
        Me.RateLabel.Size = New System.Drawing.Size(110, 20)
        Me.RateLabel.TabIndex = 0
        '
        'PrimaryPanel
        '
        Me.PrimaryPanel.Controls.Add(Me.PrimaryCombo)
        Me.PrimaryPanel.Controls.Add(Me.PrimaryLabel)
        Me.PrimaryPanel.Location = New System.Drawing.Point(10, 56)
        Me.PrimaryPanel.Name = "PrimaryPanel"
        Me.PrimaryPanel.Size = New System.Drawing.Size(286, 42)
        Me.PrimaryPanel.TabIndex = 1
        '
        'PrimaryCombo
        '
        Me.PrimaryCombo.FormattingEnabled = True
        Me.PrimaryCombo.Location = New System.Drawing.Point(126, 10)
        Me.PrimaryCombo.Name = "PrimaryCombo"
        Me.PrimaryCombo.Size = New System.Drawing.Size(150, 22)
        Me.PrimaryCombo.TabIndex = 0
        '
        'PrimaryLabel
        '
        Me.PrimaryLabel.Location = New System.Drawing.Point(10, 10)
        Me.PrimaryLabel.Name = "PrimaryLabel"
        Me.PrimaryLabel.Size = New System.Drawing.Size(110, 20)
        Me.PrimaryLabel.TabIndex = 1
        '
        'SecondaryPanel
        '
        Me.SecondaryPanel.Controls.Add(Me.SecondaryLabel)
        Me.SecondaryPanel.Controls.Add(Me.SecondaryCombo)
        Me.SecondaryPanel.Controls.Add(Me.SecondaryUnitLabel)
        Me.SecondaryPanel.Location = New System.Drawing.Point(10, 104)
        Me.SecondaryPanel.Name = "SecondaryPanel"
        Me.SecondaryPanel.Size = New System.Drawing.Size(286, 68)
        Me.SecondaryPanel.TabIndex = 2
        '
        'SecondaryLabel
        '
        Me.SecondaryLabel.Location = New System.Drawing.Point(10, 10)
        Me.SecondaryLabel.Name = "SecondaryLabel"
        Me.SecondaryLabel.Size = New System.Drawing.Size(110, 20)
        Me.SecondaryLabel.TabIndex = 0
        '
        'SecondaryCombo
        '
        Me.SecondaryCombo.FormattingEnabled = True
        Me.SecondaryCombo.Location = New System.Drawing.Point(126, 10)
        Me.SecondaryCombo.Name = "SecondaryCombo"
        Me.SecondaryCombo.Size = New System.Drawing.Size(150, 22)
        Me.SecondaryCombo.TabIndex = 1
        '
        'SecondaryUnitLabel
        '
        Me.SecondaryUnitLabel.Location = New System.Drawing.Point(10, 38)
        Me.SecondaryUnitLabel.Name = "SecondaryUnitLabel"
        Me.SecondaryUnitLabel.Size = New System.Drawing.Size(110, 20)
        Me.SecondaryUnitLabel.TabIndex = 2
        '
        'ModePanel
        '
        Me.ModePanel.Controls.Add(Me.ModeCombo)
        Me.ModePanel.Location = New System.Drawing.Point(10, 178)
        Me.ModePanel.Name = "ModePanel"
        Me.ModePanel.Size = New System.Drawing.Size(170, 42)
        Me.ModePanel.TabIndex = 3
        '
        'ModeCombo
        '
        Me.ModeCombo.FormattingEnabled = True
        Me.ModeCombo.Location = New System.Drawing.Point(10, 10)
        Me.ModeCombo.Name = "ModeCombo"
        Me.ModeCombo.Size = New System.Drawing.Size(150, 22)
        Me.ModeCombo.TabIndex = 0
        '
        'SpinPanel
        '
        Me.SpinPanel.Controls.Add(Me.SpinLabel1)
        Me.SpinPanel.Controls.Add(Me.SpinLabel2)
        Me.SpinPanel.Controls.Add(Me.SpinLabel3)
        Me.SpinPanel.Location = New System.Drawing.Point(10, 226)
        Me.SpinPanel.Name = "SpinPanel"
        Me.SpinPanel.Size = New System.Drawing.Size(362, 40)
        Me.SpinPanel.TabIndex = 4
        '
        'SpinLabel1
        '
        Me.SpinLabel1.Location = New System.Drawing.Point(10, 10)
        Me.SpinLabel1.Name = "SpinLabel1"
        Me.SpinLabel1.Size = New System.Drawing.Size(110, 20)
        Me.SpinLabel1.TabIndex = 0
        '
        'SpinLabel2
        '
        Me.SpinLabel2.Location = New System.Drawing.Point(126, 10)
        Me.SpinLabel2.Name = "SpinLabel2"
        Me.SpinLabel2.Size = New System.Drawing.Size(110, 20)
        Me.SpinLabel2.TabIndex = 1
        '
        'SpinLabel3
        '
        Me.SpinLabel3.Location = New System.Drawing.Point(242, 10)
        Me.SpinLabel3.Name = "SpinLabel3"
        Me.SpinLabel3.Size = New System.Drawing.Size(110, 20)
        Me.SpinLabel3.TabIndex = 2
        '
        'BottomBorderPanel
        '
        Me.BottomBorderPanel.Location = New System.Drawing.Point(10, 272)
        Me.BottomBorderPanel.Name = "BottomBorderPanel"
        Me.BottomBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BottomBorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.BottomBorderPanel.TabIndex = 5
        '
        'NotesPanel
        '
        Me.NotesPanel.Controls.Add(Me.NotesHostPanel)
        Me.NotesPanel.Controls.Add(Me.RichTextBox_Notes)
        Me.NotesPanel.Location = New System.Drawing.Point(10, 308)
        Me.NotesPanel.Name = "NotesPanel"
        Me.NotesPanel.Size = New System.Drawing.Size(320, 136)
        Me.NotesPanel.TabIndex = 6
        '
        'NotesHostPanel
        '
        Me.NotesHostPanel.Location = New System.Drawing.Point(10, 10)
        Me.NotesHostPanel.Name = "NotesHostPanel"
        Me.NotesHostPanel.Size = New System.Drawing.Size(60, 30)
        Me.NotesHostPanel.TabIndex = 0
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(10, 46)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(300, 80)
        Me.RichTextBox_Notes.TabIndex = 1
        '
        'LineEstimationFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(993, 570)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LineEstimationFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.NotesHostPanel.ResumeLayout(False)
        Me.NotesPanel.ResumeLayout(False)
        Me.BottomBorderPanel.ResumeLayout(False)
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        CType(Me.FourteenthSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThirteenthSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TwelfthSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpinPanel.ResumeLayout(False)
        CType(Me.EleventhSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenthSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NinthSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EighthSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeventhSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SixthSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FifthSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FourthSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThirdSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ModePanel.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        Me.SecondaryPanel.ResumeLayout(False)
        Me.PrimaryPanel.ResumeLayout(False)
        Me.RatePanel.ResumeLayout(False)
        Me.UnitPanel.ResumeLayout(False)
        Me.DetailPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.ToolPanel.ResumeLayout(False)
        Me.TitlePanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FormBackPanel As PanelFormBack
    Friend WithEvents BlueBorderPanel As PanelBlueBorder
    Friend WithEvents TitlePanel As PanelNC
    Friend WithEvents TitleLabel As Label
    Friend WithEvents ToolPanel As PanelNC
    Friend WithEvents ToolLabel As Label
    Friend WithEvents HeaderPanel As PanelNC
    Friend WithEvents HeaderLabel As Label
    Friend WithEvents SubtitleLabel As Label
    Friend WithEvents DetailPanel As PanelNC
    Friend WithEvents DetailLabel As Label
    Friend WithEvents UnitLabel As Label
    Friend WithEvents UnitPanel As PanelNC
    Friend WithEvents Label2 As Label
    Friend WithEvents RateLabel As Label
    Friend WithEvents RatePanel As PanelNC
    Friend WithEvents PrimaryCombo As ComboBoxNC
    Friend WithEvents PrimaryLabel As Label
    Friend WithEvents PrimaryPanel As PanelNC
    Friend WithEvents SecondaryLabel As Label
    Friend WithEvents SecondaryPanel As PanelNC
    Friend WithEvents SecondaryCombo As ComboBoxNC
    Friend WithEvents SecondaryUnitLabel As Label
    Friend WithEvents ThirdLabel As Label
    Friend WithEvents FourthLabel As Label
    Friend WithEvents FifthLabel As Label
    Friend WithEvents ButtonPanel As Panel
    Friend WithEvents CloseButton As Button
    Friend WithEvents ActionButton As Button
    Friend WithEvents ModeCombo As ComboBoxNC
    Friend WithEvents ModePanel As PanelNC
    Friend WithEvents UnitCombo As ComboBoxNC
    Friend WithEvents UnitCaptionLabel As Label
    Friend WithEvents FirstSpin As SpinBoxNC
    Friend WithEvents SecondSpin As SpinBoxNC
    Friend WithEvents ThirdSpin As SpinBoxNC
    Friend WithEvents FourthSpin As SpinBoxNC
    Friend WithEvents FifthSpin As SpinBoxNC
    Friend WithEvents SixthSpin As SpinBoxNC
    Friend WithEvents SeventhSpin As SpinBoxNC
    Friend WithEvents EighthSpin As SpinBoxNC
    Friend WithEvents NinthSpin As SpinBoxNC
    Friend WithEvents TenthSpin As SpinBoxNC
    Friend WithEvents EleventhSpin As SpinBoxNC
    Friend WithEvents SpinPanel As PanelNC
    Friend WithEvents TwelfthSpin As SpinBoxNC
    Friend WithEvents ThirteenthSpin As SpinBoxNC
    Friend WithEvents FourteenthSpin As SpinBoxNC
    Friend WithEvents SpinLabel1 As Label
    Friend WithEvents SpinLabel2 As Label
    Friend WithEvents SpinLabel3 As Label
    Friend WithEvents MainSplitter As SplitContainer
    Friend WithEvents BottomBorderPanel As PanelBlueBorder
    Friend WithEvents NotesPanel As PanelNC
    Friend WithEvents NotesHostPanel As PanelNC
    Friend WithEvents RichTextBox_Notes As RichTextBox
End Class
