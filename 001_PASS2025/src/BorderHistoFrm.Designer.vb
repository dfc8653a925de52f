Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class BorderHistoFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.TitlePanel = New GALVITRO2.PanelNC()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.ShowGridCheck = New GALVITRO2.CheckBoxNC()
        Me.TopHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.LeftSpinBox = New GALVITRO2.SpinBoxNC()
        Me.FirstLabel = New GALVITRO2.LabelNC()
        Me.RightSpinBox = New GALVITRO2.SpinBoxNC()
        Me.SecondLabel = New GALVITRO2.LabelNC()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.FirstSplitButton = New GALVITRO2.SplitButton()
        Me.ThirdLabel = New GALVITRO2.LabelNC()
        Me.EnableAutoCheck = New GALVITRO2.CheckBoxNC()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.SecondSplitButton = New GALVITRO2.SplitButton()
        Me.FourthLabel = New GALVITRO2.LabelNC()
        Me.ThirdSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ShowLabelsCheck = New GALVITRO2.CheckBoxNC()
        Me.SettingsPanel = New GALVITRO2.PanelNC()
        Me.ThirdSplitButton = New GALVITRO2.SplitButton()
        Me.InvertCheck = New GALVITRO2.CheckBoxNC()
        Me.FourthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.BottomHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.FifthLabel = New GALVITRO2.LabelNC()
        Me.ButtonsPanel = New GALVITRO2.PanelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.NumBarsComboBox = New GALVITRO2.ComboBoxNC()
        Me.ScalePanel = New GALVITRO2.PanelNC()
        Me.FourthSplitButton = New GALVITRO2.SplitButton()
        Me.SixthLabel = New GALVITRO2.LabelNC()
        Me.FifthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.SeventhLabel = New GALVITRO2.LabelNC()
        Me.MiddleHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.FillComboBox = New GALVITRO2.ComboBoxNC()
        Me.EighthLabel = New GALVITRO2.LabelNC()
        Me.LineComboBox = New GALVITRO2.ComboBoxNC()
        Me.SymbolComboBox = New GALVITRO2.ComboBoxNC()
        Me.ShowFillCheck = New GALVITRO2.CheckBoxNC()
        Me.NinthLabel = New GALVITRO2.LabelNC()
        Me.ShowLineCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowSymbolCheck = New GALVITRO2.CheckBoxNC()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.FooterBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.NotesPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.TitlePanel.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        CType(Me.LeftSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BottomPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        CType(Me.ThirdSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SettingsPanel.SuspendLayout()
        CType(Me.FourthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonsPanel.SuspendLayout()
        Me.ScalePanel.SuspendLayout()
        CType(Me.FifthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.FooterBorderPanel.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BottomPanel)
        Me.FormBackPanel.Controls.Add(Me.MainSplitContainer)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(863, 786)
        Me.FormBackPanel.TabIndex = 0
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.OkButton)
        Me.BottomPanel.Controls.Add(Me.CancelButton)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(843, 44)
        Me.BottomPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(657, 9)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 0
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(753, 9)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.BlueBorderPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TitlePanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LeftPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RightPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowGridCheck)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TopHeadingUnderline)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ContentPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FirstLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SecondLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FirstSplitButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ThirdLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.EnableAutoCheck)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.OptionsPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SecondSplitButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FourthLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ThirdSpinBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowLabelsCheck)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ThirdSplitButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.InvertCheck)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FourthSpinBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.BottomHeadingUnderline)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FifthLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.NumBarsComboBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FourthSplitButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SixthLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FifthSpinBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SeventhLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MiddleHeadingUnderline)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FillComboBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.EighthLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineComboBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SymbolComboBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowFillCheck)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.NinthLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowLineCheck)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowSymbolCheck)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SettingsPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.ButtonsPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.ScalePanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.HeaderPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.FooterBorderPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.NotesPanel)
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.Name = "MainSplitContainer"
        Me.MainSplitContainer.SplitterDistance = 458
        Me.MainSplitContainer.Size = New System.Drawing.Size(863, 786)
        Me.MainSplitContainer.TabIndex = 1
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 100)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.BlueBorderPanel.TabIndex = 0
        '
        'TitlePanel
        '
        Me.TitlePanel.Location = New System.Drawing.Point(10, 136)
        Me.TitlePanel.Name = "TitlePanel"
        Me.TitlePanel.Size = New System.Drawing.Size(60, 30)
        Me.TitlePanel.TabIndex = 1
        '
        'LeftPanel
        '
        Me.LeftPanel.Controls.Add(Me.LeftSpinBox)
        Me.LeftPanel.Location = New System.Drawing.Point(10, 172)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(90, 42)
        Me.LeftPanel.TabIndex = 2
        '
        'LeftSpinBox
        '
        Me.LeftSpinBox.Location = New System.Drawing.Point(10, 10)
        Me.LeftSpinBox.Name = "LeftSpinBox"
        Me.LeftSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.LeftSpinBox.TabIndex = 0
        '
        'RightPanel
        '
        Me.RightPanel.Controls.Add(Me.RightSpinBox)
        Me.RightPanel.Location = New System.Drawing.Point(10, 220)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(90, 42)
        Me.RightPanel.TabIndex = 3
        '
        'RightSpinBox
        '
        Me.RightSpinBox.Location = New System.Drawing.Point(10, 10)
        Me.RightSpinBox.Name = "RightSpinBox"
        Me.RightSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.RightSpinBox.TabIndex = 0
        '
        'ShowGridCheck
        '
        Me.ShowGridCheck.Location = New System.Drawing.Point(10, 268)
        Me.ShowGridCheck.Name = "ShowGridCheck"
        Me.ShowGridCheck.Size = New System.Drawing.Size(150, 22)
        Me.ShowGridCheck.TabIndex = 4
        Me.ShowGridCheck.UseVisualStyleBackColor = True
        '
        'TopHeadingUnderline
        '
        Me.TopHeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.TopHeadingUnderline.Name = "TopHeadingUnderline"
        Me.TopHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.TopHeadingUnderline.TabIndex = 5
        '
        'ContentPanel
        '
        Me.ContentPanel.Location = New System.Drawing.Point(10, 296)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(60, 30)
        Me.ContentPanel.TabIndex = 6
        '
        'FirstLabel
        '
        Me.FirstLabel.Location = New System.Drawing.Point(10, 332)
        Me.FirstLabel.Name = "FirstLabel"
        Me.FirstLabel.Size = New System.Drawing.Size(110, 20)
        Me.FirstLabel.TabIndex = 7
        '
        'SecondLabel
        '
        Me.SecondLabel.Location = New System.Drawing.Point(10, 364)
        Me.SecondLabel.Name = "SecondLabel"
        Me.SecondLabel.Size = New System.Drawing.Size(110, 20)
        Me.SecondLabel.TabIndex = 8
        '
        'FirstSplitButton
        '
        Me.FirstSplitButton.AnimationSpeed = 0
        Me.FirstSplitButton.Location = New System.Drawing.Point(126, 332)
        Me.FirstSplitButton.Name = "FirstSplitButton"
        Me.FirstSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.FirstSplitButton.TabIndex = 9
        Me.FirstSplitButton.UseVisualStyleBackColor = True
        '
        'ThirdLabel
        '
        Me.ThirdLabel.Location = New System.Drawing.Point(10, 396)
        Me.ThirdLabel.Name = "ThirdLabel"
        Me.ThirdLabel.Size = New System.Drawing.Size(110, 20)
        Me.ThirdLabel.TabIndex = 10
        '
        'EnableAutoCheck
        '
        Me.EnableAutoCheck.Location = New System.Drawing.Point(298, 396)
        Me.EnableAutoCheck.Name = "EnableAutoCheck"
        Me.EnableAutoCheck.Size = New System.Drawing.Size(150, 22)
        Me.EnableAutoCheck.TabIndex = 11
        Me.EnableAutoCheck.UseVisualStyleBackColor = True
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Location = New System.Drawing.Point(10, 428)
        Me.OptionsPanel.Name = "OptionsPanel"
        Me.OptionsPanel.Size = New System.Drawing.Size(60, 30)
        Me.OptionsPanel.TabIndex = 12
        '
        'SecondSplitButton
        '
        Me.SecondSplitButton.AnimationSpeed = 0
        Me.SecondSplitButton.Location = New System.Drawing.Point(126, 364)
        Me.SecondSplitButton.Name = "SecondSplitButton"
        Me.SecondSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.SecondSplitButton.TabIndex = 13
        Me.SecondSplitButton.UseVisualStyleBackColor = True
        '
        'FourthLabel
        '
        Me.FourthLabel.Location = New System.Drawing.Point(10, 464)
        Me.FourthLabel.Name = "FourthLabel"
        Me.FourthLabel.Size = New System.Drawing.Size(110, 20)
        Me.FourthLabel.TabIndex = 14
        '
        'ThirdSpinBox
        '
        Me.ThirdSpinBox.Location = New System.Drawing.Point(126, 396)
        Me.ThirdSpinBox.Name = "ThirdSpinBox"
        Me.ThirdSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.ThirdSpinBox.TabIndex = 15
        '
        'ShowLabelsCheck
        '
        Me.ShowLabelsCheck.Location = New System.Drawing.Point(298, 464)
        Me.ShowLabelsCheck.Name = "ShowLabelsCheck"
        Me.ShowLabelsCheck.Size = New System.Drawing.Size(150, 22)
        Me.ShowLabelsCheck.TabIndex = 16
        Me.ShowLabelsCheck.UseVisualStyleBackColor = True
        '
        'ThirdSplitButton
        '
        Me.ThirdSplitButton.AnimationSpeed = 0
        Me.ThirdSplitButton.Location = New System.Drawing.Point(202, 396)
        Me.ThirdSplitButton.Name = "ThirdSplitButton"
        Me.ThirdSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ThirdSplitButton.TabIndex = 17
        Me.ThirdSplitButton.UseVisualStyleBackColor = True
        '
        'InvertCheck
        '
        Me.InvertCheck.Location = New System.Drawing.Point(10, 496)
        Me.InvertCheck.Name = "InvertCheck"
        Me.InvertCheck.Size = New System.Drawing.Size(150, 22)
        Me.InvertCheck.TabIndex = 18
        Me.InvertCheck.UseVisualStyleBackColor = True
        '
        'FourthSpinBox
        '
        Me.FourthSpinBox.Location = New System.Drawing.Point(126, 464)
        Me.FourthSpinBox.Name = "FourthSpinBox"
        Me.FourthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.FourthSpinBox.TabIndex = 19
        '
        'BottomHeadingUnderline
        '
        Me.BottomHeadingUnderline.Location = New System.Drawing.Point(10, 40)
        Me.BottomHeadingUnderline.Name = "BottomHeadingUnderline"
        Me.BottomHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.BottomHeadingUnderline.TabIndex = 20
        '
        'FifthLabel
        '
        Me.FifthLabel.Location = New System.Drawing.Point(10, 524)
        Me.FifthLabel.Name = "FifthLabel"
        Me.FifthLabel.Size = New System.Drawing.Size(110, 20)
        Me.FifthLabel.TabIndex = 21
        '
        'NumBarsComboBox
        '
        Me.NumBarsComboBox.FormattingEnabled = True
        Me.NumBarsComboBox.Location = New System.Drawing.Point(202, 524)
        Me.NumBarsComboBox.Name = "NumBarsComboBox"
        Me.NumBarsComboBox.Size = New System.Drawing.Size(150, 22)
        Me.NumBarsComboBox.TabIndex = 22
        '
        'FourthSplitButton
        '
        Me.FourthSplitButton.AnimationSpeed = 0
        Me.FourthSplitButton.Location = New System.Drawing.Point(202, 464)
        Me.FourthSplitButton.Name = "FourthSplitButton"
        Me.FourthSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.FourthSplitButton.TabIndex = 23
        Me.FourthSplitButton.UseVisualStyleBackColor = True
        '
        'SixthLabel
        '
        Me.SixthLabel.Location = New System.Drawing.Point(10, 552)
        Me.SixthLabel.Name = "SixthLabel"
        Me.SixthLabel.Size = New System.Drawing.Size(110, 20)
        Me.SixthLabel.TabIndex = 24
        '
        'FifthSpinBox
        '
        Me.FifthSpinBox.Location = New System.Drawing.Point(126, 524)
        Me.FifthSpinBox.Name = "FifthSpinBox"
        Me.FifthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.FifthSpinBox.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 578)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 26
        '
        'SeventhLabel
        '
        Me.SeventhLabel.Location = New System.Drawing.Point(10, 604)
        Me.SeventhLabel.Name = "SeventhLabel"
        Me.SeventhLabel.Size = New System.Drawing.Size(110, 20)
        Me.SeventhLabel.TabIndex = 27
        '
        'MiddleHeadingUnderline
        '
        Me.MiddleHeadingUnderline.Location = New System.Drawing.Point(10, 70)
        Me.MiddleHeadingUnderline.Name = "MiddleHeadingUnderline"
        Me.MiddleHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.MiddleHeadingUnderline.TabIndex = 28
        '
        'FillComboBox
        '
        Me.FillComboBox.FormattingEnabled = True
        Me.FillComboBox.Location = New System.Drawing.Point(126, 604)
        Me.FillComboBox.Name = "FillComboBox"
        Me.FillComboBox.Size = New System.Drawing.Size(150, 22)
        Me.FillComboBox.TabIndex = 29
        '
        'EighthLabel
        '
        Me.EighthLabel.Location = New System.Drawing.Point(10, 632)
        Me.EighthLabel.Name = "EighthLabel"
        Me.EighthLabel.Size = New System.Drawing.Size(110, 20)
        Me.EighthLabel.TabIndex = 30
        '
        'LineComboBox
        '
        Me.LineComboBox.FormattingEnabled = True
        Me.LineComboBox.Location = New System.Drawing.Point(126, 632)
        Me.LineComboBox.Name = "LineComboBox"
        Me.LineComboBox.Size = New System.Drawing.Size(150, 22)
        Me.LineComboBox.TabIndex = 31
        '
        'SymbolComboBox
        '
        Me.SymbolComboBox.FormattingEnabled = True
        Me.SymbolComboBox.Location = New System.Drawing.Point(282, 632)
        Me.SymbolComboBox.Name = "SymbolComboBox"
        Me.SymbolComboBox.Size = New System.Drawing.Size(150, 22)
        Me.SymbolComboBox.TabIndex = 32
        '
        'ShowFillCheck
        '
        Me.ShowFillCheck.Location = New System.Drawing.Point(10, 660)
        Me.ShowFillCheck.Name = "ShowFillCheck"
        Me.ShowFillCheck.Size = New System.Drawing.Size(150, 22)
        Me.ShowFillCheck.TabIndex = 33
        Me.ShowFillCheck.UseVisualStyleBackColor = True
        '
        'NinthLabel
        '
        Me.NinthLabel.Location = New System.Drawing.Point(10, 688)
        Me.NinthLabel.Name = "NinthLabel"
        Me.NinthLabel.Size = New System.Drawing.Size(110, 20)
        Me.NinthLabel.TabIndex = 34
        '
        'ShowLineCheck
        '
        Me.ShowLineCheck.Location = New System.Drawing.Point(126, 688)
        Me.ShowLineCheck.Name = "ShowLineCheck"
        Me.ShowLineCheck.Size = New System.Drawing.Size(150, 22)
        Me.ShowLineCheck.TabIndex = 35
        Me.ShowLineCheck.UseVisualStyleBackColor = True
        '
        'ShowSymbolCheck
        '
        Me.ShowSymbolCheck.Location = New System.Drawing.Point(282, 688)
        Me.ShowSymbolCheck.Name = "ShowSymbolCheck"
        Me.ShowSymbolCheck.Size = New System.Drawing.Size(150, 22)
        Me.ShowSymbolCheck.TabIndex = 36
        Me.ShowSymbolCheck.UseVisualStyleBackColor = True
        '
        'SettingsPanel
        '
        Me.SettingsPanel.Location = New System.Drawing.Point(10, 10)
        Me.SettingsPanel.Name = "SettingsPanel"
        Me.SettingsPanel.Size = New System.Drawing.Size(60, 30)
        Me.SettingsPanel.TabIndex = 0
        '
        'ButtonsPanel
        '
        Me.ButtonsPanel.Location = New System.Drawing.Point(10, 46)
        Me.ButtonsPanel.Name = "ButtonsPanel"
        Me.ButtonsPanel.Size = New System.Drawing.Size(60, 30)
        Me.ButtonsPanel.TabIndex = 1
        '
        'ScalePanel
        '
        Me.ScalePanel.Location = New System.Drawing.Point(10, 82)
        Me.ScalePanel.Name = "ScalePanel"
        Me.ScalePanel.Size = New System.Drawing.Size(60, 30)
        Me.ScalePanel.TabIndex = 2
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 118)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(60, 30)
        Me.HeaderPanel.TabIndex = 3
        '
        'FooterBorderPanel
        '
        Me.FooterBorderPanel.Controls.Add(Me.FooterPanel)
        Me.FooterBorderPanel.Location = New System.Drawing.Point(10, 154)
        Me.FooterBorderPanel.Name = "FooterBorderPanel"
        Me.FooterBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.FooterBorderPanel.Size = New System.Drawing.Size(80, 56)
        Me.FooterBorderPanel.TabIndex = 4
        '
        'FooterPanel
        '
        Me.FooterPanel.Location = New System.Drawing.Point(10, 10)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(60, 30)
        Me.FooterPanel.TabIndex = 0
        '
        'NotesPanel
        '
        Me.NotesPanel.Controls.Add(Me.RichTextBox_Notes)
        Me.NotesPanel.Location = New System.Drawing.Point(10, 216)
        Me.NotesPanel.Name = "NotesPanel"
        Me.NotesPanel.Size = New System.Drawing.Size(320, 100)
        Me.NotesPanel.TabIndex = 5
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(10, 10)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(300, 80)
        Me.RichTextBox_Notes.TabIndex = 0
        '
        'BorderHistoFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(863, 786)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BorderHistoFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.NotesPanel.ResumeLayout(False)
        Me.FooterBorderPanel.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        CType(Me.FifthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ScalePanel.ResumeLayout(False)
        Me.ButtonsPanel.ResumeLayout(False)
        CType(Me.FourthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SettingsPanel.ResumeLayout(False)
        CType(Me.ThirdSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsPanel.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
        CType(Me.RightSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel.ResumeLayout(False)
        Me.RightPanel.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        Me.TitlePanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FormBackPanel As PanelFormBack
    Friend WithEvents BlueBorderPanel As PanelBlueBorder
    Friend WithEvents TitlePanel As PanelNC
    Friend WithEvents LeftPanel As PanelNC
    Friend WithEvents RightPanel As PanelNC
    Friend WithEvents ShowGridCheck As CheckBoxNC
    Friend WithEvents TopHeadingUnderline As HeadingUnderline
    Friend WithEvents ContentPanel As PanelNC
    Friend WithEvents LeftSpinBox As SpinBoxNC
    Friend WithEvents FirstLabel As LabelNC
    Friend WithEvents RightSpinBox As SpinBoxNC
    Friend WithEvents SecondLabel As LabelNC
    Friend WithEvents BottomPanel As PanelNC
    Friend WithEvents FirstSplitButton As SplitButton
    Friend WithEvents ThirdLabel As LabelNC
    Friend WithEvents EnableAutoCheck As CheckBoxNC
    Friend WithEvents OptionsPanel As PanelNC
    Friend WithEvents SecondSplitButton As SplitButton
    Friend WithEvents FourthLabel As LabelNC
    Friend WithEvents ThirdSpinBox As SpinBoxNC
    Friend WithEvents ShowLabelsCheck As CheckBoxNC
    Friend WithEvents SettingsPanel As PanelNC
    Friend WithEvents ThirdSplitButton As SplitButton
    Friend WithEvents InvertCheck As CheckBoxNC
    Friend WithEvents FourthSpinBox As SpinBoxNC
    Friend WithEvents BottomHeadingUnderline As HeadingUnderline
    Friend WithEvents FifthLabel As LabelNC
    Friend WithEvents ButtonsPanel As PanelNC
    Friend WithEvents OkButton As ButtonNC
    Friend Shadows WithEvents CancelButton As ButtonNC
    Friend WithEvents NumBarsComboBox As ComboBoxNC
    Friend WithEvents ScalePanel As PanelNC
    Friend WithEvents FourthSplitButton As SplitButton
    Friend WithEvents SixthLabel As LabelNC
    Friend WithEvents FifthSpinBox As SpinBoxNC
    Friend WithEvents Label2 As LabelNC
    Friend WithEvents HeaderPanel As PanelNC
    Friend WithEvents FooterPanel As PanelNC
    Friend WithEvents SeventhLabel As LabelNC
    Friend WithEvents MiddleHeadingUnderline As HeadingUnderline
    Friend WithEvents FillComboBox As ComboBoxNC
    Friend WithEvents EighthLabel As LabelNC
    Friend WithEvents LineComboBox As ComboBoxNC
    Friend WithEvents SymbolComboBox As ComboBoxNC
    Friend WithEvents ShowFillCheck As CheckBoxNC
    Friend WithEvents NinthLabel As LabelNC
    Friend WithEvents ShowLineCheck As CheckBoxNC
    Friend WithEvents ShowSymbolCheck As CheckBoxNC
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents FooterBorderPanel As PanelBlueBorder
    Friend WithEvents NotesPanel As PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
