<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class BorderBoxFrm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.MainSplit = New System.Windows.Forms.SplitContainer()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.ScrollPanel = New GALVITRO2.PanelNC()
        Me.SubPanel = New GALVITRO2.PanelNC()
        Me.SubCheckBox = New GALVITRO2.CheckBoxNC()
        Me.SubPanelLeft = New GALVITRO2.PanelNC()
        Me.LeftSpinBox = New GALVITRO2.SpinBoxNC()
        Me.LeftLabel = New GALVITRO2.LabelNC()
        Me.LeftSplitButton = New GALVITRO2.SplitButton()
        Me.SubSpinBox = New GALVITRO2.SpinBoxNC()
        Me.SubLabel = New GALVITRO2.LabelNC()
        Me.SubHeading = New GALVITRO2.HeadingUnderline()
        Me.PanelSpinRow = New GALVITRO2.PanelNC()
        Me.MinSpinBox = New GALVITRO2.SpinBoxNC()
        Me.MinLabel = New GALVITRO2.LabelNC()
        Me.MinSplitButton = New GALVITRO2.SplitButton()
        Me.MinSpinBoxNarrow = New GALVITRO2.SpinBoxNC()
        Me.EndLabel = New GALVITRO2.LabelNC()
        Me.SmallCheckBox = New GALVITRO2.CheckBoxNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.ControlsPanel = New GALVITRO2.PanelNC()
        Me.FirstSpinBox = New GALVITRO2.SpinBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.OptionLabel = New GALVITRO2.LabelNC()
        Me.PrefixLabel = New GALVITRO2.LabelNC()
        Me.SecondSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ResetCheckBox = New GALVITRO2.CheckBoxNC()
        Me.RightSpinBox = New GALVITRO2.SpinBoxNC()
        Me.SettingsPanel = New GALVITRO2.PanelNC()
        Me.SettingsSplitButton = New GALVITRO2.SplitButton()
        Me.SettingsCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ModePanel = New GALVITRO2.PanelNC()
        Me.ModeSplitButton = New GALVITRO2.SplitButton()
        Me.ModeCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ActionCheckBox = New GALVITRO2.CheckBoxNC()
        Me.TopCheckBox = New GALVITRO2.CheckBoxNC()
        Me.OptionCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ButtonStripPanel = New GALVITRO2.PanelNC()
        Me.ButtonStripSplit = New GALVITRO2.SplitButton()
        Me.StripCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ButtonStripLabel = New GALVITRO2.LabelNC()
        Me.ButtonStripSpinBox = New GALVITRO2.SpinBoxNC()
        Me.LayoutPanel = New GALVITRO2.PanelNC()
        Me.LayoutSplitButton = New GALVITRO2.SplitButton()
        Me.ButtonCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ComboPanel = New GALVITRO2.PanelNC()
        Me.ComboBox = New GALVITRO2.ComboBoxNC()
        Me.ComboLabel = New GALVITRO2.LabelNC()
        Me.LowerHeading = New GALVITRO2.HeadingUnderline()
        Me.LowerPanel = New GALVITRO2.PanelNC()
        Me.LowerSplitButton = New GALVITRO2.SplitButton()
        Me.UpperPanel = New GALVITRO2.PanelNC()
        Me.UpperSplitButton = New GALVITRO2.SplitButton()
        Me.UpperLabel = New GALVITRO2.LabelNC()
        Me.UpperSpinBox = New GALVITRO2.SpinBoxNC()
        Me.UpperCheckBox = New GALVITRO2.CheckBoxNC()
        Me.LowerCheckBox = New GALVITRO2.CheckBoxNC()
        Me.SecondHeading = New GALVITRO2.HeadingUnderline()
        Me.ListPanel = New GALVITRO2.PanelNC()
        Me.ListCaptionLabel = New GALVITRO2.LabelNC()
        Me.ListComboBox = New GALVITRO2.ComboBoxNC()
        Me.ListLabel = New GALVITRO2.LabelNC()
        Me.ModeSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ModeLabel = New GALVITRO2.LabelNC()
        Me.ListHeading = New GALVITRO2.HeadingUnderline()
        Me.MaxSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ThresholdLabel = New GALVITRO2.LabelNC()
        Me.ThresholdSpinBox = New GALVITRO2.SpinBoxNC()
        Me.RowLabel = New GALVITRO2.LabelNC()
        Me.LeftBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.NotesPanelHost = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.NotesPanel = New GALVITRO2.PanelNC()
        Me.FirstButton = New GALVITRO2.ButtonNC()
        Me.SecondButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel.SuspendLayout()
        Me.MainSplit.Panel1.SuspendLayout()
        Me.MainSplit.Panel2.SuspendLayout()
        Me.MainSplit.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.ScrollPanel.SuspendLayout()
        Me.SubPanel.SuspendLayout()
        Me.SubPanelLeft.SuspendLayout()
        CType(Me.LeftSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSpinRow.SuspendLayout()
        CType(Me.MinSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinSpinBoxNarrow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel.SuspendLayout()
        Me.ControlsPanel.SuspendLayout()
        CType(Me.FirstSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SettingsPanel.SuspendLayout()
        Me.ModePanel.SuspendLayout()
        Me.ButtonStripPanel.SuspendLayout()
        CType(Me.ButtonStripSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutPanel.SuspendLayout()
        Me.ComboPanel.SuspendLayout()
        Me.LowerPanel.SuspendLayout()
        Me.UpperPanel.SuspendLayout()
        CType(Me.UpperSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ListPanel.SuspendLayout()
        CType(Me.ModeSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThresholdSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LeftBorderPanel.SuspendLayout()
        Me.NotesPanelHost.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.MainSplit)
        Me.FormBackPanel.Controls.Add(Me.NotesPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.FormBackPanel.Name = StringTable.GetText(1405461)
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15), ConstantTable2.GetValue(15), ConstantTable2.GetValue(15), ConstantTable2.GetValue(0))
        Me.FormBackPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(3171), ConstantTable2.GetValue(1008))
        Me.FormBackPanel.TabIndex = ConstantTable2.GetValue(0)
        '
        'MainSplit
        '
        Me.MainSplit.Dock = CType(ConstantTable2.GetValue(15), System.Windows.Forms.DockStyle)
        Me.MainSplit.FixedPanel = CType(ConstantTable2.GetValue(1), System.Windows.Forms.FixedPanel)
        Me.MainSplit.IsSplitterFixed = ConstantTable2.GetValue(1) <> 0
        Me.MainSplit.Location = New System.Drawing.Point(ConstantTable2.GetValue(15), ConstantTable2.GetValue(15))
        Me.MainSplit.Name = StringTable.GetText(1405601)
        Me.MainSplit.Panel1.AutoScroll = ConstantTable2.GetValue(1) <> 0
        Me.MainSplit.Panel1.Controls.Add(Me.BlueBorderPanel)
        Me.MainSplit.Panel1MinSize = ConstantTable2.GetValue(0)
        Me.MainSplit.Panel2.Controls.Add(Me.LeftBorderPanel)
        Me.MainSplit.Panel2MinSize = ConstantTable2.GetValue(0)
        Me.MainSplit.Size = New System.Drawing.Size(ConstantTable2.GetValue(3172), ConstantTable2.GetValue(3172))
        Me.MainSplit.SplitterDistance = ConstantTable2.GetValue(2319)
        Me.MainSplit.SplitterWidth = ConstantTable2.GetValue(15)
        Me.MainSplit.TabIndex = ConstantTable2.GetValue(0)
        Me.MainSplit.TabStop = ConstantTable2.GetValue(0) <> 0
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.ContentPanel)
        Me.BlueBorderPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.BlueBorderPanel.Name = StringTable.GetText(1405823)
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(1))
        Me.BlueBorderPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(2319), ConstantTable2.GetValue(3172))
        Me.BlueBorderPanel.TabIndex = ConstantTable2.GetValue(2)
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = ConstantTable2.GetValue(1) <> 0
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Controls.Add(Me.ScrollPanel)
        Me.ContentPanel.Dock = CType(ConstantTable2.GetValue(15), System.Windows.Forms.DockStyle)
        Me.ContentPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(1), ConstantTable2.GetValue(1))
        Me.ContentPanel.Name = StringTable.GetText(1405851)
        Me.ContentPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(140), ConstantTable2.GetValue(2602))
        Me.ContentPanel.TabIndex = ConstantTable2.GetValue(1)
        '
        'ScrollPanel
        '
        Me.ScrollPanel.AutoScroll = ConstantTable2.GetValue(1) <> 0
        Me.ScrollPanel.Controls.Add(Me.SubPanel)
        Me.ScrollPanel.Controls.Add(Me.FooterPanel)
        Me.ScrollPanel.Controls.Add(Me.LowerPanel)
        Me.ScrollPanel.Controls.Add(Me.ListPanel)
        Me.ScrollPanel.Dock = CType(ConstantTable2.GetValue(15), System.Windows.Forms.DockStyle)
        Me.ScrollPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.ScrollPanel.Name = StringTable.GetText(1367833)
        Me.ScrollPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(67), ConstantTable2.GetValue(65), ConstantTable2.GetValue(67), ConstantTable2.GetValue(0))
        Me.ScrollPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(140), ConstantTable2.GetValue(2602))
        Me.ScrollPanel.TabIndex = ConstantTable2.GetValue(0)
        '
        'SubPanel
        '
        Me.SubPanel.Controls.Add(Me.SubCheckBox)
        Me.SubPanel.Controls.Add(Me.SubPanelLeft)
        Me.SubPanel.Controls.Add(Me.SubHeading)
        Me.SubPanel.Controls.Add(Me.PanelSpinRow)
        Me.SubPanel.Controls.Add(Me.SmallCheckBox)
        Me.SubPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(4), ConstantTable2.GetValue(1252))
        Me.SubPanel.Name = StringTable.GetText(1367829)
        Me.SubPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(814), ConstantTable2.GetValue(810))
        Me.SubPanel.TabIndex = ConstantTable2.GetValue(7)
        '
        'SubCheckBox
        '
        Me.SubCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.SubCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(24), ConstantTable2.GetValue(1194))
        Me.SubCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.SubCheckBox.Name = StringTable.GetText(1367822)
        Me.SubCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(89), ConstantTable2.GetValue(65))
        Me.SubCheckBox.TabIndex = ConstantTable2.GetValue(12)
        Me.SubCheckBox.Tag = StringTable.GetText(1367913)
        Me.SubCheckBox.Text = StringTable.GetText(1367948)
        Me.SubCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'SubPanelLeft
        '
        Me.SubPanelLeft.AutoSizeMode = CType(ConstantTable2.GetValue(0), System.Windows.Forms.AutoSizeMode)
        Me.SubPanelLeft.Controls.Add(Me.LeftSpinBox)
        Me.SubPanelLeft.Controls.Add(Me.LeftLabel)
        Me.SubPanelLeft.Controls.Add(Me.LeftSplitButton)
        Me.SubPanelLeft.Controls.Add(Me.SubSpinBox)
        Me.SubPanelLeft.Controls.Add(Me.SubLabel)
        Me.SubPanelLeft.Location = New System.Drawing.Point(ConstantTable2.GetValue(340), ConstantTable2.GetValue(96))
        Me.SubPanelLeft.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.SubPanelLeft.Name = StringTable.GetText(1421802)
        Me.SubPanelLeft.Size = New System.Drawing.Size(ConstantTable2.GetValue(71), ConstantTable2.GetValue(147))
        Me.SubPanelLeft.TabIndex = ConstantTable2.GetValue(7)
        '
        'LeftSpinBox
        '
        Me.LeftSpinBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(159), ConstantTable2.GetValue(25))
        Me.LeftSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Dim leftSpinMaximum(ConstantTable2.GetValue(7) - 1) As Integer
        leftSpinMaximum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(32)
        Me.LeftSpinBox.Maximum = New Decimal(leftSpinMaximum)
        Dim leftSpinMinimum(ConstantTable2.GetValue(7) - 1) As Integer
        leftSpinMinimum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(1)
        Me.LeftSpinBox.Minimum = New Decimal(leftSpinMinimum)
        Me.LeftSpinBox.Name = StringTable.GetText(1421781)
        Me.LeftSpinBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(21), ConstantTable2.GetValue(87))
        Me.LeftSpinBox.TabIndex = ConstantTable2.GetValue(15)
        Me.LeftSpinBox.Tag = StringTable.GetText(1390881)
        Dim leftSpinValue(ConstantTable2.GetValue(7) - 1) As Integer
        leftSpinValue(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(4)
        Me.LeftSpinBox.Value = New Decimal(leftSpinValue)
        '
        'LeftLabel
        '
        Me.LeftLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.LeftLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(279), ConstantTable2.GetValue(3))
        Me.LeftLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.LeftLabel.Name = StringTable.GetText(1421856)
        Me.LeftLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(45), ConstantTable2.GetValue(26))
        Me.LeftLabel.TabIndex = ConstantTable2.GetValue(2)
        Me.LeftLabel.Text = StringTable.GetText(1383242)
        '
        'LeftSplitButton
        '
        Me.LeftSplitButton.ButtonCount = ConstantTable2.GetValue(20)
        Me.LeftSplitButton.ButtonHeight = ConstantTable2.GetValue(107)
        Me.LeftSplitButton.ButtonTextColor = System.Drawing.Color.Red
        Me.LeftSplitButton.ButtonTextFont = New System.Drawing.Font(StringTable.GetText(1381784), ConstantTable2.GetSingle(6), CType(ConstantTable2.GetValue(1), System.Drawing.FontStyle))
        Me.LeftSplitButton.ButtonWidth = ConstantTable2.GetValue(107)
        Me.LeftSplitButton.ColumnCount = ConstantTable2.GetValue(25)
        Me.LeftSplitButton.CustomButtonHeight = ConstantTable2.GetValue(107)
        Me.LeftSplitButton.CustomButtonShow = ConstantTable2.GetValue(1) <> 0
        Me.LeftSplitButton.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(1))
        Me.LeftSplitButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.LeftSplitButton.Name = StringTable.GetText(1409377)
        Me.LeftSplitButton.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(0))
        Me.LeftSplitButton.popupHelper = Nothing
        Me.LeftSplitButton.SeparatorColor = System.Drawing.Color.Black
        Me.LeftSplitButton.SeparatorHeight = ConstantTable2.GetValue(2)
        Me.LeftSplitButton.Size = New System.Drawing.Size(ConstantTable2.GetValue(258), ConstantTable2.GetValue(20))
        Me.LeftSplitButton.TabIndex = ConstantTable2.GetValue(1)
        Me.LeftSplitButton.Tag = StringTable.GetText(1381917)
        Me.LeftSplitButton.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'SubSpinBox
        '
        Me.SubSpinBox.BorderStyle = CType(ConstantTable2.GetValue(1), System.Windows.Forms.BorderStyle)
        Dim subSpinIncrement(ConstantTable2.GetValue(7) - 1) As Integer
        subSpinIncrement(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        Me.SubSpinBox.Increment = New Decimal(subSpinIncrement)
        Me.SubSpinBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(261), ConstantTable2.GetValue(25))
        Me.SubSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.SubSpinBox.Name = StringTable.GetText(1410003)
        Me.SubSpinBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(27), ConstantTable2.GetValue(87))
        Me.SubSpinBox.TabIndex = ConstantTable2.GetValue(12)
        Me.SubSpinBox.Tag = StringTable.GetText(1390764)
        '
        'SubLabel
        '
        Me.SubLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.SubLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(3173), ConstantTable2.GetValue(3))
        Me.SubLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.SubLabel.Name = StringTable.GetText(1416395)
        Me.SubLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(22), ConstantTable2.GetValue(26))
        Me.SubLabel.TabIndex = ConstantTable2.GetValue(7)
        Me.SubLabel.Text = StringTable.GetText(1397288)
        '
        'SubHeading
        '
        Me.SubHeading.Dock = CType(ConstantTable2.GetValue(1), System.Windows.Forms.DockStyle)
        Me.SubHeading.LabelText = StringTable.GetText(1416568)
        Me.SubHeading.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.SubHeading.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.SubHeading.Name = StringTable.GetText(1416557)
        Me.SubHeading.Size = New System.Drawing.Size(ConstantTable2.GetValue(814), ConstantTable2.GetValue(41))
        Me.SubHeading.TabIndex = ConstantTable2.GetValue(0)
        '
        'PanelSpinRow
        '
        Me.PanelSpinRow.AutoSizeMode = CType(ConstantTable2.GetValue(0), System.Windows.Forms.AutoSizeMode)
        Me.PanelSpinRow.Controls.Add(Me.MinSpinBox)
        Me.PanelSpinRow.Controls.Add(Me.MinLabel)
        Me.PanelSpinRow.Controls.Add(Me.MinSplitButton)
        Me.PanelSpinRow.Controls.Add(Me.MinSpinBoxNarrow)
        Me.PanelSpinRow.Controls.Add(Me.EndLabel)
        Me.PanelSpinRow.Location = New System.Drawing.Point(ConstantTable2.GetValue(340), ConstantTable2.GetValue(30))
        Me.PanelSpinRow.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.PanelSpinRow.Name = StringTable.GetText(1417006)
        Me.PanelSpinRow.Size = New System.Drawing.Size(ConstantTable2.GetValue(71), ConstantTable2.GetValue(147))
        Me.PanelSpinRow.TabIndex = ConstantTable2.GetValue(2)
        '
        'MinSpinBox
        '
        Me.MinSpinBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(159), ConstantTable2.GetValue(25))
        Me.MinSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Dim minSpinMaximum(ConstantTable2.GetValue(7) - 1) As Integer
        minSpinMaximum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(32)
        Me.MinSpinBox.Maximum = New Decimal(minSpinMaximum)
        Dim minSpinMinimum(ConstantTable2.GetValue(7) - 1) As Integer
        minSpinMinimum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(1)
        Me.MinSpinBox.Minimum = New Decimal(minSpinMinimum)
        Me.MinSpinBox.Name = StringTable.GetText(1381731)
        Me.MinSpinBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(21), ConstantTable2.GetValue(87))
        Me.MinSpinBox.TabIndex = ConstantTable2.GetValue(15)
        Me.MinSpinBox.Tag = StringTable.GetText(1390881)
        Dim minSpinValue(ConstantTable2.GetValue(7) - 1) As Integer
        minSpinValue(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(4)
        Me.MinSpinBox.Value = New Decimal(minSpinValue)
        '
        'MinLabel
        '
        Me.MinLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.MinLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(251), ConstantTable2.GetValue(3))
        Me.MinLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.MinLabel.Name = StringTable.GetText(1381800)
        Me.MinLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(45), ConstantTable2.GetValue(26))
        Me.MinLabel.TabIndex = ConstantTable2.GetValue(2)
        Me.MinLabel.Text = StringTable.GetText(1383242)
        '
        'MinSplitButton
        '
        Me.MinSplitButton.ButtonCount = ConstantTable2.GetValue(20)
        Me.MinSplitButton.ButtonHeight = ConstantTable2.GetValue(107)
        Me.MinSplitButton.ButtonTextColor = System.Drawing.Color.Red
        Me.MinSplitButton.ButtonTextFont = New System.Drawing.Font(StringTable.GetText(1381784), ConstantTable2.GetSingle(6), CType(ConstantTable2.GetValue(1), System.Drawing.FontStyle))
        Me.MinSplitButton.ButtonWidth = ConstantTable2.GetValue(107)
        Me.MinSplitButton.ColumnCount = ConstantTable2.GetValue(25)
        Me.MinSplitButton.CustomButtonHeight = ConstantTable2.GetValue(107)
        Me.MinSplitButton.CustomButtonShow = ConstantTable2.GetValue(1) <> 0
        Me.MinSplitButton.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(1))
        Me.MinSplitButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.MinSplitButton.Name = StringTable.GetText(1381874)
        Me.MinSplitButton.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(0))
        Me.MinSplitButton.popupHelper = Nothing
        Me.MinSplitButton.SeparatorColor = System.Drawing.Color.Black
        Me.MinSplitButton.SeparatorHeight = ConstantTable2.GetValue(2)
        Me.MinSplitButton.Size = New System.Drawing.Size(ConstantTable2.GetValue(258), ConstantTable2.GetValue(20))
        Me.MinSplitButton.TabIndex = ConstantTable2.GetValue(1)
        Me.MinSplitButton.Tag = StringTable.GetText(1381917)
        Me.MinSplitButton.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'MinSpinBoxNarrow
        '
        Me.MinSpinBoxNarrow.BorderStyle = CType(ConstantTable2.GetValue(1), System.Windows.Forms.BorderStyle)
        Dim minNarrowIncrement(ConstantTable2.GetValue(7) - 1) As Integer
        minNarrowIncrement(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        Me.MinSpinBoxNarrow.Increment = New Decimal(minNarrowIncrement)
        Me.MinSpinBoxNarrow.Location = New System.Drawing.Point(ConstantTable2.GetValue(261), ConstantTable2.GetValue(25))
        Me.MinSpinBoxNarrow.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.MinSpinBoxNarrow.Name = StringTable.GetText(1381900)
        Me.MinSpinBoxNarrow.Size = New System.Drawing.Size(ConstantTable2.GetValue(27), ConstantTable2.GetValue(87))
        Me.MinSpinBoxNarrow.TabIndex = ConstantTable2.GetValue(12)
        Me.MinSpinBoxNarrow.Tag = StringTable.GetText(1390764)
        '
        'EndLabel
        '
        Me.EndLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.EndLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(3173), ConstantTable2.GetValue(3))
        Me.EndLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.EndLabel.Name = StringTable.GetText(1400644)
        Me.EndLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(22), ConstantTable2.GetValue(26))
        Me.EndLabel.TabIndex = ConstantTable2.GetValue(7)
        Me.EndLabel.Text = StringTable.GetText(1397288)
        '
        'SmallCheckBox
        '
        Me.SmallCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.SmallCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(24), ConstantTable2.GetValue(23))
        Me.SmallCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.SmallCheckBox.Name = StringTable.GetText(1397259)
        Me.SmallCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(5), ConstantTable2.GetValue(65))
        Me.SmallCheckBox.TabIndex = ConstantTable2.GetValue(1)
        Me.SmallCheckBox.Tag = StringTable.GetText(1397367)
        Me.SmallCheckBox.Text = StringTable.GetText(1417643)
        Me.SmallCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.ControlsPanel)
        Me.FooterPanel.Controls.Add(Me.ComboPanel)
        Me.FooterPanel.Controls.Add(Me.LowerHeading)
        Me.FooterPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(4), ConstantTable2.GetValue(2422))
        Me.FooterPanel.Name = StringTable.GetText(1417716)
        Me.FooterPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(814), ConstantTable2.GetValue(3145))
        Me.FooterPanel.TabIndex = ConstantTable2.GetValue(12)
        '
        'ControlsPanel
        '
        Me.ControlsPanel.Controls.Add(Me.FirstSpinBox)
        Me.ControlsPanel.Controls.Add(Me.Label2)
        Me.ControlsPanel.Controls.Add(Me.OptionLabel)
        Me.ControlsPanel.Controls.Add(Me.PrefixLabel)
        Me.ControlsPanel.Controls.Add(Me.SecondSpinBox)
        Me.ControlsPanel.Controls.Add(Me.ResetCheckBox)
        Me.ControlsPanel.Controls.Add(Me.RightSpinBox)
        Me.ControlsPanel.Controls.Add(Me.SettingsPanel)
        Me.ControlsPanel.Controls.Add(Me.ModePanel)
        Me.ControlsPanel.Controls.Add(Me.ActionCheckBox)
        Me.ControlsPanel.Controls.Add(Me.TopCheckBox)
        Me.ControlsPanel.Controls.Add(Me.OptionCheckBox)
        Me.ControlsPanel.Controls.Add(Me.ButtonStripPanel)
        Me.ControlsPanel.Controls.Add(Me.LayoutPanel)
        Me.ControlsPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(648))
        Me.ControlsPanel.Name = StringTable.GetText(1361993)
        Me.ControlsPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(814), ConstantTable2.GetValue(316))
        Me.ControlsPanel.TabIndex = ConstantTable2.GetValue(1)
        '
        'FirstSpinBox
        '
        Me.FirstSpinBox.DecimalPlaces = ConstantTable2.GetValue(1)
        Dim firstSpinIncrement(ConstantTable2.GetValue(7) - 1) As Integer
        firstSpinIncrement(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        firstSpinIncrement(ConstantTable2.GetValue(12)) = ConstantTable2.GetValue(3174)
        Me.FirstSpinBox.Increment = New Decimal(firstSpinIncrement)
        Me.FirstSpinBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(563), ConstantTable2.GetValue(728))
        Me.FirstSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Dim firstSpinMaximum(ConstantTable2.GetValue(7) - 1) As Integer
        firstSpinMaximum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        Me.FirstSpinBox.Maximum = New Decimal(firstSpinMaximum)
        Dim firstSpinMinimum(ConstantTable2.GetValue(7) - 1) As Integer
        firstSpinMinimum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        firstSpinMinimum(ConstantTable2.GetValue(12)) = ConstantTable2.GetValue(3174)
        Me.FirstSpinBox.Minimum = New Decimal(firstSpinMinimum)
        Me.FirstSpinBox.Name = StringTable.GetText(1361991)
        Me.FirstSpinBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(258), ConstantTable2.GetValue(87))
        Me.FirstSpinBox.TabIndex = ConstantTable2.GetValue(18)
        Me.FirstSpinBox.Tag = StringTable.GetText(1360759)
        Dim firstSpinValue(ConstantTable2.GetValue(7) - 1) As Integer
        firstSpinValue(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(67)
        firstSpinValue(ConstantTable2.GetValue(12)) = ConstantTable2.GetValue(3174)
        Me.FirstSpinBox.Value = New Decimal(firstSpinValue)
        '
        'Label2
        '
        Me.Label2.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.Label2.Location = New System.Drawing.Point(ConstantTable2.GetValue(1854), ConstantTable2.GetValue(730))
        Me.Label2.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.Label2.Name = StringTable.GetText(1367425)
        Me.Label2.Size = New System.Drawing.Size(ConstantTable2.GetValue(5), ConstantTable2.GetValue(26))
        Me.Label2.TabIndex = ConstantTable2.GetValue(12)
        Me.Label2.Text = StringTable.GetText(1367778)
        '
        'OptionLabel
        '
        Me.OptionLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.OptionLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(8), ConstantTable2.GetValue(730))
        Me.OptionLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.OptionLabel.Name = StringTable.GetText(1367770)
        Me.OptionLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(208), ConstantTable2.GetValue(26))
        Me.OptionLabel.TabIndex = ConstantTable2.GetValue(1)
        Me.OptionLabel.Text = StringTable.GetText(1367744)
        '
        'PrefixLabel
        '
        Me.PrefixLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.PrefixLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(15), ConstantTable2.GetValue(15))
        Me.PrefixLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.PrefixLabel.Name = StringTable.GetText(1367841)
        Me.PrefixLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(38), ConstantTable2.GetValue(26))
        Me.PrefixLabel.TabIndex = ConstantTable2.GetValue(12)
        Me.PrefixLabel.Text = StringTable.GetText(1381990)
        '
        'SecondSpinBox
        '
        Me.SecondSpinBox.DecimalPlaces = ConstantTable2.GetValue(1)
        Dim secondSpinIncrement(ConstantTable2.GetValue(7) - 1) As Integer
        secondSpinIncrement(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        secondSpinIncrement(ConstantTable2.GetValue(12)) = ConstantTable2.GetValue(3174)
        Me.SecondSpinBox.Increment = New Decimal(secondSpinIncrement)
        Me.SecondSpinBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(732), ConstantTable2.GetValue(728))
        Me.SecondSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Dim secondSpinMaximum(ConstantTable2.GetValue(7) - 1) As Integer
        secondSpinMaximum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        Me.SecondSpinBox.Maximum = New Decimal(secondSpinMaximum)
        Dim secondSpinMinimum(ConstantTable2.GetValue(7) - 1) As Integer
        secondSpinMinimum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        secondSpinMinimum(ConstantTable2.GetValue(12)) = ConstantTable2.GetValue(3174)
        Me.SecondSpinBox.Minimum = New Decimal(secondSpinMinimum)
        Me.SecondSpinBox.Name = StringTable.GetText(1381963)
        Me.SecondSpinBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(258), ConstantTable2.GetValue(87))
        Me.SecondSpinBox.TabIndex = ConstantTable2.GetValue(48)
        Me.SecondSpinBox.Tag = StringTable.GetText(1382064)
        Dim secondSpinValue(ConstantTable2.GetValue(7) - 1) As Integer
        secondSpinValue(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(67)
        secondSpinValue(ConstantTable2.GetValue(12)) = ConstantTable2.GetValue(3174)
        Me.SecondSpinBox.Value = New Decimal(secondSpinValue)
        '
        'ResetCheckBox
        '
        Me.ResetCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.ResetCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(24), ConstantTable2.GetValue(204))
        Me.ResetCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.ResetCheckBox.Name = StringTable.GetText(1404612)
        Me.ResetCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(251), ConstantTable2.GetValue(65))
        Me.ResetCheckBox.TabIndex = ConstantTable2.GetValue(6)
        Me.ResetCheckBox.Tag = StringTable.GetText(1390953)
        Me.ResetCheckBox.Text = StringTable.GetText(1404723)
        Me.ResetCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'RightSpinBox
        '
        Me.RightSpinBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(57), ConstantTable2.GetValue(12))
        Me.RightSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Dim rightSpinMaximum(ConstantTable2.GetValue(7) - 1) As Integer
        rightSpinMaximum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(158)
        Me.RightSpinBox.Maximum = New Decimal(rightSpinMaximum)
        Me.RightSpinBox.Name = StringTable.GetText(1404752)
        Me.RightSpinBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(109), ConstantTable2.GetValue(87))
        Me.RightSpinBox.TabIndex = ConstantTable2.GetValue(7)
        Me.RightSpinBox.Tag = StringTable.GetText(1404739)
        Dim rightSpinValue(ConstantTable2.GetValue(7) - 1) As Integer
        rightSpinValue(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        Me.RightSpinBox.Value = New Decimal(rightSpinValue)
        '
        'SettingsPanel
        '
        Me.SettingsPanel.Controls.Add(Me.SettingsSplitButton)
        Me.SettingsPanel.Controls.Add(Me.SettingsCheckBox)
        Me.SettingsPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(340), ConstantTable2.GetValue(967))
        Me.SettingsPanel.Name = StringTable.GetText(1404877)
        Me.SettingsPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(1884), ConstantTable2.GetValue(9))
        Me.SettingsPanel.TabIndex = ConstantTable2.GetValue(24)
        '
        'SettingsSplitButton
        '
        Me.SettingsSplitButton.ButtonCount = ConstantTable2.GetValue(206)
        Me.SettingsSplitButton.ButtonHeight = ConstantTable2.GetValue(0)
        Me.SettingsSplitButton.ButtonTextColor = System.Drawing.Color.DarkBlue
        Me.SettingsSplitButton.ButtonWidth = ConstantTable2.GetValue(0)
        Me.SettingsSplitButton.ColumnCount = ConstantTable2.GetValue(4)
        Me.SettingsSplitButton.CustomButtonShow = ConstantTable2.GetValue(1) <> 0
        Me.SettingsSplitButton.CustomButtonText = StringTable.GetText(1403587)
        Me.SettingsSplitButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(953), ConstantTable2.GetValue(845), ConstantTable2.GetValue(166))
        Me.SettingsSplitButton.ImageAlign = CType(ConstantTable2.GetValue(26), System.Drawing.ContentAlignment)
        Me.SettingsSplitButton.LabelBackgroundColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(887), ConstantTable2.GetValue(3175), ConstantTable2.GetValue(2610))
        Me.SettingsSplitButton.LabelForeColor = System.Drawing.Color.DarkBlue
        Me.SettingsSplitButton.LabelLayoutString = StringTable.GetText(1409013)
        Me.SettingsSplitButton.LabelTextString = StringTable.GetText(1407227)
        Me.SettingsSplitButton.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.SettingsSplitButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.SettingsSplitButton.Name = StringTable.GetText(1396097)
        Me.SettingsSplitButton.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0), ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.SettingsSplitButton.popupHelper = Nothing
        Me.SettingsSplitButton.SeparatorColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(887), ConstantTable2.GetValue(3175), ConstantTable2.GetValue(2610))
        Me.SettingsSplitButton.Size = New System.Drawing.Size(ConstantTable2.GetValue(149), ConstantTable2.GetValue(30))
        Me.SettingsSplitButton.TabIndex = ConstantTable2.GetValue(1)
        Me.SettingsSplitButton.Tag = StringTable.GetText(1396467)
        Me.SettingsSplitButton.TextAlign = CType(ConstantTable2.GetValue(92), System.Drawing.ContentAlignment)
        Me.SettingsSplitButton.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'SettingsCheckBox
        '
        Me.SettingsCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.SettingsCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(135), ConstantTable2.GetValue(15))
        Me.SettingsCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.SettingsCheckBox.Name = StringTable.GetText(1400370)
        Me.SettingsCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(173), ConstantTable2.GetValue(65))
        Me.SettingsCheckBox.TabIndex = ConstantTable2.GetValue(7)
        Me.SettingsCheckBox.Tag = StringTable.GetText(1400600)
        Me.SettingsCheckBox.Text = StringTable.GetText(1383287)
        Me.SettingsCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'ModePanel
        '
        Me.ModePanel.Controls.Add(Me.ModeSplitButton)
        Me.ModePanel.Controls.Add(Me.ModeCheckBox)
        Me.ModePanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(340), ConstantTable2.GetValue(57))
        Me.ModePanel.Name = StringTable.GetText(1400703)
        Me.ModePanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(1884), ConstantTable2.GetValue(107))
        Me.ModePanel.TabIndex = ConstantTable2.GetValue(31)
        '
        'ModeSplitButton
        '
        Me.ModeSplitButton.ButtonCount = ConstantTable2.GetValue(206)
        Me.ModeSplitButton.ButtonHeight = ConstantTable2.GetValue(0)
        Me.ModeSplitButton.ButtonTextColor = System.Drawing.Color.DarkBlue
        Me.ModeSplitButton.ButtonWidth = ConstantTable2.GetValue(0)
        Me.ModeSplitButton.ColumnCount = ConstantTable2.GetValue(4)
        Me.ModeSplitButton.CustomButtonShow = ConstantTable2.GetValue(1) <> 0
        Me.ModeSplitButton.CustomButtonText = StringTable.GetText(1403587)
        Me.ModeSplitButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(953), ConstantTable2.GetValue(845), ConstantTable2.GetValue(166))
        Me.ModeSplitButton.ImageAlign = CType(ConstantTable2.GetValue(26), System.Drawing.ContentAlignment)
        Me.ModeSplitButton.LabelBackgroundColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(887), ConstantTable2.GetValue(3175), ConstantTable2.GetValue(2610))
        Me.ModeSplitButton.LabelForeColor = System.Drawing.Color.DarkBlue
        Me.ModeSplitButton.LabelLayoutString = StringTable.GetText(1409013)
        Me.ModeSplitButton.LabelTextString = StringTable.GetText(1407227)
        Me.ModeSplitButton.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.ModeSplitButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.ModeSplitButton.Name = StringTable.GetText(1423348)
        Me.ModeSplitButton.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0), ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.ModeSplitButton.popupHelper = Nothing
        Me.ModeSplitButton.SeparatorColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(887), ConstantTable2.GetValue(3175), ConstantTable2.GetValue(2610))
        Me.ModeSplitButton.Size = New System.Drawing.Size(ConstantTable2.GetValue(149), ConstantTable2.GetValue(30))
        Me.ModeSplitButton.TabIndex = ConstantTable2.GetValue(1)
        Me.ModeSplitButton.Tag = StringTable.GetText(1396467)
        Me.ModeSplitButton.TextAlign = CType(ConstantTable2.GetValue(92), System.Drawing.ContentAlignment)
        Me.ModeSplitButton.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'ModeCheckBox
        '
        Me.ModeCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.ModeCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(135), ConstantTable2.GetValue(15))
        Me.ModeCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.ModeCheckBox.Name = StringTable.GetText(1421528)
        Me.ModeCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(173), ConstantTable2.GetValue(65))
        Me.ModeCheckBox.TabIndex = ConstantTable2.GetValue(8)
        Me.ModeCheckBox.Tag = StringTable.GetText(1400600)
        Me.ModeCheckBox.Text = StringTable.GetText(1383287)
        Me.ModeCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'ActionCheckBox
        '
        Me.ActionCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.ActionCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(24), ConstantTable2.GetValue(111))
        Me.ActionCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.ActionCheckBox.Name = StringTable.GetText(1367939)
        Me.ActionCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(109), ConstantTable2.GetValue(65))
        Me.ActionCheckBox.TabIndex = ConstantTable2.GetValue(15)
        Me.ActionCheckBox.Tag = StringTable.GetText(1368051)
        Me.ActionCheckBox.Text = StringTable.GetText(1368054)
        Me.ActionCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'TopCheckBox
        '
        Me.TopCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.TopCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(24), ConstantTable2.GetValue(54))
        Me.TopCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.TopCheckBox.Name = StringTable.GetText(1368043)
        Me.TopCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(1194), ConstantTable2.GetValue(65))
        Me.TopCheckBox.TabIndex = ConstantTable2.GetValue(3)
        Me.TopCheckBox.Tag = StringTable.GetText(1364212)
        Me.TopCheckBox.Text = StringTable.GetText(1364188)
        Me.TopCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'OptionCheckBox
        '
        Me.OptionCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.OptionCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(24), ConstantTable2.GetValue(138))
        Me.OptionCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.OptionCheckBox.Name = StringTable.GetText(1364181)
        Me.OptionCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(93), ConstantTable2.GetValue(65))
        Me.OptionCheckBox.TabIndex = ConstantTable2.GetValue(25)
        Me.OptionCheckBox.Tag = StringTable.GetText(1364238)
        Me.OptionCheckBox.Text = StringTable.GetText(1364329)
        Me.OptionCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'ButtonStripPanel
        '
        Me.ButtonStripPanel.Controls.Add(Me.ButtonStripSplit)
        Me.ButtonStripPanel.Controls.Add(Me.StripCheckBox)
        Me.ButtonStripPanel.Controls.Add(Me.ButtonStripLabel)
        Me.ButtonStripPanel.Controls.Add(Me.ButtonStripSpinBox)
        Me.ButtonStripPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(220), ConstantTable2.GetValue(9))
        Me.ButtonStripPanel.Name = StringTable.GetText(1364320)
        Me.ButtonStripPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(562), ConstantTable2.GetValue(109))
        Me.ButtonStripPanel.TabIndex = ConstantTable2.GetValue(8)
        '
        'ButtonStripSplit
        '
        Me.ButtonStripSplit.ButtonCount = ConstantTable2.GetValue(20)
        Me.ButtonStripSplit.ButtonHeight = ConstantTable2.GetValue(107)
        Me.ButtonStripSplit.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.ButtonStripSplit.ButtonWidth = ConstantTable2.GetValue(107)
        Me.ButtonStripSplit.ColumnCount = ConstantTable2.GetValue(25)
        Me.ButtonStripSplit.CustomButtonShow = ConstantTable2.GetValue(1) <> 0
        Me.ButtonStripSplit.CustomButtonText = StringTable.GetText(1376390)
        Me.ButtonStripSplit.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(12))
        Me.ButtonStripSplit.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.ButtonStripSplit.Name = StringTable.GetText(1376483)
        Me.ButtonStripSplit.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(0))
        Me.ButtonStripSplit.popupHelper = Nothing
        Me.ButtonStripSplit.Size = New System.Drawing.Size(ConstantTable2.GetValue(258), ConstantTable2.GetValue(20))
        Me.ButtonStripSplit.TabIndex = ConstantTable2.GetValue(12)
        Me.ButtonStripSplit.Tag = StringTable.GetText(1390670)
        Me.ButtonStripSplit.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'StripCheckBox
        '
        Me.StripCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.StripCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(248), ConstantTable2.GetValue(31))
        Me.StripCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.StripCheckBox.Name = StringTable.GetText(1376470)
        Me.StripCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(173), ConstantTable2.GetValue(65))
        Me.StripCheckBox.TabIndex = ConstantTable2.GetValue(1)
        Me.StripCheckBox.Tag = StringTable.GetText(1383216)
        Me.StripCheckBox.Text = StringTable.GetText(1383287)
        Me.StripCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'ButtonStripLabel
        '
        Me.ButtonStripLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.ButtonStripLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(614), ConstantTable2.GetValue(48))
        Me.ButtonStripLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.ButtonStripLabel.Name = StringTable.GetText(1383271)
        Me.ButtonStripLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(45), ConstantTable2.GetValue(26))
        Me.ButtonStripLabel.TabIndex = ConstantTable2.GetValue(7)
        Me.ButtonStripLabel.Text = StringTable.GetText(1383242)
        '
        'ButtonStripSpinBox
        '
        Dim stripSpinIncrement(ConstantTable2.GetValue(7) - 1) As Integer
        stripSpinIncrement(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        Me.ButtonStripSpinBox.Increment = New Decimal(stripSpinIncrement)
        Me.ButtonStripSpinBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(3145), ConstantTable2.GetValue(3))
        Me.ButtonStripSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.ButtonStripSpinBox.Name = StringTable.GetText(1383339)
        Me.ButtonStripSpinBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(27), ConstantTable2.GetValue(87))
        Me.ButtonStripSpinBox.TabIndex = ConstantTable2.GetValue(15)
        Me.ButtonStripSpinBox.Tag = StringTable.GetText(1390764)
        '
        'LayoutPanel
        '
        Me.LayoutPanel.Controls.Add(Me.LayoutSplitButton)
        Me.LayoutPanel.Controls.Add(Me.ButtonCheckBox)
        Me.LayoutPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(340), ConstantTable2.GetValue(810))
        Me.LayoutPanel.Name = StringTable.GetText(1409442)
        Me.LayoutPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(1884), ConstantTable2.GetValue(107))
        Me.LayoutPanel.TabIndex = ConstantTable2.GetValue(4)
        '
        'LayoutSplitButton
        '
        Me.LayoutSplitButton.ButtonCount = ConstantTable2.GetValue(206)
        Me.LayoutSplitButton.ButtonHeight = ConstantTable2.GetValue(0)
        Me.LayoutSplitButton.ButtonTextColor = System.Drawing.Color.DarkBlue
        Me.LayoutSplitButton.ButtonWidth = ConstantTable2.GetValue(0)
        Me.LayoutSplitButton.ColumnCount = ConstantTable2.GetValue(4)
        Me.LayoutSplitButton.CustomButtonShow = ConstantTable2.GetValue(1) <> 0
        Me.LayoutSplitButton.CustomButtonText = StringTable.GetText(1403587)
        Me.LayoutSplitButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(953), ConstantTable2.GetValue(845), ConstantTable2.GetValue(166))
        Me.LayoutSplitButton.ImageAlign = CType(ConstantTable2.GetValue(26), System.Drawing.ContentAlignment)
        Me.LayoutSplitButton.LabelBackgroundColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(887), ConstantTable2.GetValue(3175), ConstantTable2.GetValue(2610))
        Me.LayoutSplitButton.LabelForeColor = System.Drawing.Color.DarkBlue
        Me.LayoutSplitButton.LabelLayoutString = StringTable.GetText(1409013)
        Me.LayoutSplitButton.LabelTextString = StringTable.GetText(1407227)
        Me.LayoutSplitButton.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.LayoutSplitButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.LayoutSplitButton.Name = StringTable.GetText(1409675)
        Me.LayoutSplitButton.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0), ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.LayoutSplitButton.popupHelper = Nothing
        Me.LayoutSplitButton.SeparatorColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(887), ConstantTable2.GetValue(3175), ConstantTable2.GetValue(2610))
        Me.LayoutSplitButton.Size = New System.Drawing.Size(ConstantTable2.GetValue(149), ConstantTable2.GetValue(30))
        Me.LayoutSplitButton.TabIndex = ConstantTable2.GetValue(1)
        Me.LayoutSplitButton.Tag = StringTable.GetText(1396467)
        Me.LayoutSplitButton.TextAlign = CType(ConstantTable2.GetValue(92), System.Drawing.ContentAlignment)
        Me.LayoutSplitButton.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'ButtonCheckBox
        '
        Me.ButtonCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.ButtonCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(135), ConstantTable2.GetValue(15))
        Me.ButtonCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.ButtonCheckBox.Name = StringTable.GetText(1409739)
        Me.ButtonCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(173), ConstantTable2.GetValue(65))
        Me.ButtonCheckBox.TabIndex = ConstantTable2.GetValue(15)
        Me.ButtonCheckBox.Tag = StringTable.GetText(1400600)
        Me.ButtonCheckBox.Text = StringTable.GetText(1383287)
        Me.ButtonCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'ComboPanel
        '
        Me.ComboPanel.Controls.Add(Me.ComboBox)
        Me.ComboPanel.Controls.Add(Me.ComboLabel)
        Me.ComboPanel.Dock = CType(ConstantTable2.GetValue(1), System.Windows.Forms.DockStyle)
        Me.ComboPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(41))
        Me.ComboPanel.Name = StringTable.GetText(1417667)
        Me.ComboPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(814), ConstantTable2.GetValue(147))
        Me.ComboPanel.TabIndex = ConstantTable2.GetValue(0)
        '
        'ComboBox
        '
        Me.ComboBox.DropDownStyle = CType(ConstantTable2.GetValue(2), System.Windows.Forms.ComboBoxStyle)
        Me.ComboBox.FormattingEnabled = ConstantTable2.GetValue(1) <> 0
        Dim comboItems(ConstantTable2.GetValue(64) - 1) As Object
        comboItems(ConstantTable2.GetValue(0)) = StringTable.GetText(1392314)
        comboItems(ConstantTable2.GetValue(1)) = StringTable.GetText(1392359)
        comboItems(ConstantTable2.GetValue(2)) = StringTable.GetText(1385508)
        comboItems(ConstantTable2.GetValue(12)) = StringTable.GetText(1387351)
        comboItems(ConstantTable2.GetValue(7)) = StringTable.GetText(1392546)
        comboItems(ConstantTable2.GetValue(15)) = StringTable.GetText(1390693)
        comboItems(ConstantTable2.GetValue(8)) = StringTable.GetText(1390670)
        comboItems(ConstantTable2.GetValue(6)) = StringTable.GetText(1390764)
        comboItems(ConstantTable2.GetValue(24)) = StringTable.GetText(1390736)
        comboItems(ConstantTable2.GetValue(25)) = StringTable.GetText(1390731)
        comboItems(ConstantTable2.GetValue(4)) = StringTable.GetText(1390835)
        comboItems(ConstantTable2.GetValue(3)) = StringTable.GetText(1390910)
        comboItems(ConstantTable2.GetValue(31)) = StringTable.GetText(1390881)
        comboItems(ConstantTable2.GetValue(48)) = StringTable.GetText(1390953)
        comboItems(ConstantTable2.GetValue(18)) = StringTable.GetText(1390937)
        comboItems(ConstantTable2.GetValue(67)) = StringTable.GetText(1390940)
        comboItems(ConstantTable2.GetValue(26)) = StringTable.GetText(1391074)
        comboItems(ConstantTable2.GetValue(68)) = StringTable.GetText(1391125)
        Me.ComboBox.Items.AddRange(comboItems)
        Me.ComboBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(220), ConstantTable2.GetValue(24))
        Me.ComboBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.ComboBox.Name = StringTable.GetText(1423653)
        Me.ComboBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(169), ConstantTable2.GetValue(87))
        Me.ComboBox.TabIndex = ConstantTable2.GetValue(1)
        Me.ComboBox.Tag = StringTable.GetText(1392546)
        '
        'ComboLabel
        '
        Me.ComboLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.ComboLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(15), ConstantTable2.GetValue(3))
        Me.ComboLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.ComboLabel.Name = StringTable.GetText(1422370)
        Me.ComboLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(5), ConstantTable2.GetValue(26))
        Me.ComboLabel.TabIndex = ConstantTable2.GetValue(1)
        Me.ComboLabel.Text = StringTable.GetText(1422347)
        '
        'LowerHeading
        '
        Me.LowerHeading.Dock = CType(ConstantTable2.GetValue(1), System.Windows.Forms.DockStyle)
        Me.LowerHeading.LabelText = StringTable.GetText(1422453)
        Me.LowerHeading.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.LowerHeading.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.LowerHeading.Name = StringTable.GetText(1422429)
        Me.LowerHeading.Size = New System.Drawing.Size(ConstantTable2.GetValue(814), ConstantTable2.GetValue(41))
        Me.LowerHeading.TabIndex = ConstantTable2.GetValue(0)
        '
        'LowerPanel
        '
        Me.LowerPanel.Controls.Add(Me.LowerSplitButton)
        Me.LowerPanel.Controls.Add(Me.UpperPanel)
        Me.LowerPanel.Controls.Add(Me.UpperCheckBox)
        Me.LowerPanel.Controls.Add(Me.LowerCheckBox)
        Me.LowerPanel.Controls.Add(Me.SecondHeading)
        Me.LowerPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(4), ConstantTable2.GetValue(39))
        Me.LowerPanel.Name = StringTable.GetText(1422777)
        Me.LowerPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(814), ConstantTable2.GetValue(810))
        Me.LowerPanel.TabIndex = ConstantTable2.GetValue(2)
        '
        'LowerSplitButton
        '
        Me.LowerSplitButton.ButtonCount = ConstantTable2.GetValue(206)
        Me.LowerSplitButton.ButtonHeight = ConstantTable2.GetValue(0)
        Me.LowerSplitButton.ButtonTextColor = System.Drawing.Color.DarkBlue
        Me.LowerSplitButton.ButtonWidth = ConstantTable2.GetValue(0)
        Me.LowerSplitButton.ColumnCount = ConstantTable2.GetValue(4)
        Me.LowerSplitButton.CustomButtonShow = ConstantTable2.GetValue(1) <> 0
        Me.LowerSplitButton.CustomButtonText = StringTable.GetText(1403587)
        Me.LowerSplitButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(953), ConstantTable2.GetValue(845), ConstantTable2.GetValue(166))
        Me.LowerSplitButton.ImageAlign = CType(ConstantTable2.GetValue(26), System.Drawing.ContentAlignment)
        Me.LowerSplitButton.LabelBackgroundColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(887), ConstantTable2.GetValue(3175), ConstantTable2.GetValue(2610))
        Me.LowerSplitButton.LabelForeColor = System.Drawing.Color.DarkBlue
        Me.LowerSplitButton.LabelLayoutString = StringTable.GetText(1409013)
        Me.LowerSplitButton.LabelTextString = StringTable.GetText(1407227)
        Me.LowerSplitButton.Location = New System.Drawing.Point(ConstantTable2.GetValue(340), ConstantTable2.GetValue(199))
        Me.LowerSplitButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.LowerSplitButton.Name = StringTable.GetText(1407532)
        Me.LowerSplitButton.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0), ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.LowerSplitButton.popupHelper = Nothing
        Me.LowerSplitButton.SeparatorColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(887), ConstantTable2.GetValue(3175), ConstantTable2.GetValue(2610))
        Me.LowerSplitButton.Size = New System.Drawing.Size(ConstantTable2.GetValue(149), ConstantTable2.GetValue(30))
        Me.LowerSplitButton.TabIndex = ConstantTable2.GetValue(7)
        Me.LowerSplitButton.Tag = StringTable.GetText(1390731)
        Me.LowerSplitButton.TextAlign = CType(ConstantTable2.GetValue(92), System.Drawing.ContentAlignment)
        Me.LowerSplitButton.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'UpperPanel
        '
        Me.UpperPanel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.UpperPanel.AutoSizeMode = CType(ConstantTable2.GetValue(0), System.Windows.Forms.AutoSizeMode)
        Me.UpperPanel.Controls.Add(Me.UpperSplitButton)
        Me.UpperPanel.Controls.Add(Me.UpperLabel)
        Me.UpperPanel.Controls.Add(Me.UpperSpinBox)
        Me.UpperPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(340), ConstantTable2.GetValue(107))
        Me.UpperPanel.Name = StringTable.GetText(1405467)
        Me.UpperPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(1550), ConstantTable2.GetValue(110))
        Me.UpperPanel.TabIndex = ConstantTable2.GetValue(2)
        '
        'UpperSplitButton
        '
        Me.UpperSplitButton.ButtonCount = ConstantTable2.GetValue(20)
        Me.UpperSplitButton.ButtonHeight = ConstantTable2.GetValue(107)
        Me.UpperSplitButton.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.UpperSplitButton.ButtonWidth = ConstantTable2.GetValue(107)
        Me.UpperSplitButton.ColumnCount = ConstantTable2.GetValue(25)
        Me.UpperSplitButton.CustomButtonShow = ConstantTable2.GetValue(1) <> 0
        Me.UpperSplitButton.CustomButtonText = StringTable.GetText(1376390)
        Me.UpperSplitButton.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.UpperSplitButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.UpperSplitButton.Name = StringTable.GetText(1422786)
        Me.UpperSplitButton.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(0))
        Me.UpperSplitButton.popupHelper = Nothing
        Me.UpperSplitButton.Size = New System.Drawing.Size(ConstantTable2.GetValue(258), ConstantTable2.GetValue(20))
        Me.UpperSplitButton.TabIndex = ConstantTable2.GetValue(1)
        Me.UpperSplitButton.Tag = StringTable.GetText(1390670)
        Me.UpperSplitButton.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'UpperLabel
        '
        Me.UpperLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.UpperLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(248), ConstantTable2.GetValue(25))
        Me.UpperLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.UpperLabel.Name = StringTable.GetText(1423029)
        Me.UpperLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(45), ConstantTable2.GetValue(26))
        Me.UpperLabel.TabIndex = ConstantTable2.GetValue(2)
        Me.UpperLabel.Text = StringTable.GetText(1383242)
        '
        'UpperSpinBox
        '
        Dim upperSpinIncrement(ConstantTable2.GetValue(7) - 1) As Integer
        upperSpinIncrement(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        Me.UpperSpinBox.Increment = New Decimal(upperSpinIncrement)
        Me.UpperSpinBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(117), ConstantTable2.GetValue(6))
        Me.UpperSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.UpperSpinBox.Name = StringTable.GetText(1423087)
        Me.UpperSpinBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(27), ConstantTable2.GetValue(87))
        Me.UpperSpinBox.TabIndex = ConstantTable2.GetValue(12)
        Me.UpperSpinBox.Tag = StringTable.GetText(1390764)
        '
        'UpperCheckBox
        '
        Me.UpperCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.UpperCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(24), ConstantTable2.GetValue(21))
        Me.UpperCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.UpperCheckBox.Name = StringTable.GetText(1423225)
        Me.UpperCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(109), ConstantTable2.GetValue(65))
        Me.UpperCheckBox.TabIndex = ConstantTable2.GetValue(1)
        Me.UpperCheckBox.Tag = StringTable.GetText(1390693)
        Me.UpperCheckBox.Text = StringTable.GetText(1368054)
        Me.UpperCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'LowerCheckBox
        '
        Me.LowerCheckBox.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.LowerCheckBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(24), ConstantTable2.GetValue(141))
        Me.LowerCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.LowerCheckBox.Name = StringTable.GetText(1437683)
        Me.LowerCheckBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(251), ConstantTable2.GetValue(65))
        Me.LowerCheckBox.TabIndex = ConstantTable2.GetValue(12)
        Me.LowerCheckBox.Tag = StringTable.GetText(1390736)
        Me.LowerCheckBox.Text = StringTable.GetText(1404723)
        Me.LowerCheckBox.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'SecondHeading
        '
        Me.SecondHeading.Dock = CType(ConstantTable2.GetValue(1), System.Windows.Forms.DockStyle)
        Me.SecondHeading.LabelText = StringTable.GetText(1437634)
        Me.SecondHeading.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.SecondHeading.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.SecondHeading.Name = StringTable.GetText(1435695)
        Me.SecondHeading.Size = New System.Drawing.Size(ConstantTable2.GetValue(814), ConstantTable2.GetValue(41))
        Me.SecondHeading.TabIndex = ConstantTable2.GetValue(0)
        '
        'ListPanel
        '
        Me.ListPanel.Controls.Add(Me.ListCaptionLabel)
        Me.ListPanel.Controls.Add(Me.ListComboBox)
        Me.ListPanel.Controls.Add(Me.ListLabel)
        Me.ListPanel.Controls.Add(Me.ModeSpinBox)
        Me.ListPanel.Controls.Add(Me.ModeLabel)
        Me.ListPanel.Controls.Add(Me.ListHeading)
        Me.ListPanel.Controls.Add(Me.MaxSpinBox)
        Me.ListPanel.Controls.Add(Me.ThresholdLabel)
        Me.ListPanel.Controls.Add(Me.ThresholdSpinBox)
        Me.ListPanel.Controls.Add(Me.RowLabel)
        Me.ListPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(4), ConstantTable2.GetValue(4))
        Me.ListPanel.Name = StringTable.GetText(1435745)
        Me.ListPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(814), ConstantTable2.GetValue(335))
        Me.ListPanel.TabIndex = ConstantTable2.GetValue(1)
        '
        'ListCaptionLabel
        '
        Me.ListCaptionLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.ListCaptionLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(956), ConstantTable2.GetValue(46))
        Me.ListCaptionLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.ListCaptionLabel.Name = StringTable.GetText(1441487)
        Me.ListCaptionLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(5), ConstantTable2.GetValue(26))
        Me.ListCaptionLabel.TabIndex = ConstantTable2.GetValue(24)
        Me.ListCaptionLabel.Text = StringTable.GetText(1441637)
        '
        'ListComboBox
        '
        Me.ListComboBox.DropDownStyle = CType(ConstantTable2.GetValue(2), System.Windows.Forms.ComboBoxStyle)
        Me.ListComboBox.FormattingEnabled = ConstantTable2.GetValue(1) <> 0
        Dim listItems(ConstantTable2.GetValue(64) - 1) As Object
        listItems(ConstantTable2.GetValue(0)) = StringTable.GetText(1392314)
        listItems(ConstantTable2.GetValue(1)) = StringTable.GetText(1392359)
        listItems(ConstantTable2.GetValue(2)) = StringTable.GetText(1385508)
        listItems(ConstantTable2.GetValue(12)) = StringTable.GetText(1387351)
        listItems(ConstantTable2.GetValue(7)) = StringTable.GetText(1392546)
        listItems(ConstantTable2.GetValue(15)) = StringTable.GetText(1390693)
        listItems(ConstantTable2.GetValue(8)) = StringTable.GetText(1390670)
        listItems(ConstantTable2.GetValue(6)) = StringTable.GetText(1390764)
        listItems(ConstantTable2.GetValue(24)) = StringTable.GetText(1390736)
        listItems(ConstantTable2.GetValue(25)) = StringTable.GetText(1390731)
        listItems(ConstantTable2.GetValue(4)) = StringTable.GetText(1390835)
        listItems(ConstantTable2.GetValue(3)) = StringTable.GetText(1390910)
        listItems(ConstantTable2.GetValue(31)) = StringTable.GetText(1390881)
        listItems(ConstantTable2.GetValue(48)) = StringTable.GetText(1390953)
        listItems(ConstantTable2.GetValue(18)) = StringTable.GetText(1390937)
        listItems(ConstantTable2.GetValue(67)) = StringTable.GetText(1390940)
        listItems(ConstantTable2.GetValue(26)) = StringTable.GetText(1391074)
        listItems(ConstantTable2.GetValue(68)) = StringTable.GetText(1391125)
        Me.ListComboBox.Items.AddRange(listItems)
        Me.ListComboBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(220), ConstantTable2.GetValue(30))
        Me.ListComboBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.ListComboBox.Name = StringTable.GetText(1377807)
        Me.ListComboBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(221), ConstantTable2.GetValue(87))
        Me.ListComboBox.TabIndex = ConstantTable2.GetValue(1)
        Me.ListComboBox.Tag = StringTable.GetText(1392359)
        '
        'ListLabel
        '
        Me.ListLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.ListLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(15), ConstantTable2.GetValue(112))
        Me.ListLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.ListLabel.Name = StringTable.GetText(1391116)
        Me.ListLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(170), ConstantTable2.GetValue(26))
        Me.ListLabel.TabIndex = ConstantTable2.GetValue(1)
        Me.ListLabel.Text = StringTable.GetText(1392095)
        '
        'ModeSpinBox
        '
        Me.ModeSpinBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(50), ConstantTable2.GetValue(47))
        Me.ModeSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Dim modeSpinMaximum(ConstantTable2.GetValue(7) - 1) As Integer
        modeSpinMaximum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(158)
        Me.ModeSpinBox.Maximum = New Decimal(modeSpinMaximum)
        Me.ModeSpinBox.Name = StringTable.GetText(1377839)
        Me.ModeSpinBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(109), ConstantTable2.GetValue(87))
        Me.ModeSpinBox.TabIndex = ConstantTable2.GetValue(12)
        Me.ModeSpinBox.Tag = StringTable.GetText(1387351)
        Dim modeSpinValue(ConstantTable2.GetValue(7) - 1) As Integer
        modeSpinValue(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        Me.ModeSpinBox.Value = New Decimal(modeSpinValue)
        '
        'ModeLabel
        '
        Me.ModeLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.ModeLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(37), ConstantTable2.GetValue(46))
        Me.ModeLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.ModeLabel.Name = StringTable.GetText(1377809)
        Me.ModeLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(113), ConstantTable2.GetValue(26))
        Me.ModeLabel.TabIndex = ConstantTable2.GetValue(8)
        Me.ModeLabel.Text = StringTable.GetText(1391225)
        '
        'ListHeading
        '
        Me.ListHeading.Dock = CType(ConstantTable2.GetValue(1), System.Windows.Forms.DockStyle)
        Me.ListHeading.LabelText = StringTable.GetText(1392200)
        Me.ListHeading.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.ListHeading.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(12), ConstantTable2.GetValue(2), ConstantTable2.GetValue(12), ConstantTable2.GetValue(2))
        Me.ListHeading.Name = StringTable.GetText(1376404)
        Me.ListHeading.Size = New System.Drawing.Size(ConstantTable2.GetValue(814), ConstantTable2.GetValue(41))
        Me.ListHeading.TabIndex = ConstantTable2.GetValue(0)
        '
        'MaxSpinBox
        '
        Me.MaxSpinBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(307), ConstantTable2.GetValue(47))
        Me.MaxSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Dim maxSpinMaximum(ConstantTable2.GetValue(7) - 1) As Integer
        maxSpinMaximum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(158)
        Me.MaxSpinBox.Maximum = New Decimal(maxSpinMaximum)
        Me.MaxSpinBox.Name = StringTable.GetText(1387271)
        Me.MaxSpinBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(109), ConstantTable2.GetValue(87))
        Me.MaxSpinBox.TabIndex = ConstantTable2.GetValue(7)
        Me.MaxSpinBox.Tag = StringTable.GetText(1387351)
        Dim maxSpinValue(ConstantTable2.GetValue(7) - 1) As Integer
        maxSpinValue(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(15)
        Me.MaxSpinBox.Value = New Decimal(maxSpinValue)
        '
        'ThresholdLabel
        '
        Me.ThresholdLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.ThresholdLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(15), ConstantTable2.GetValue(146))
        Me.ThresholdLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.ThresholdLabel.Name = StringTable.GetText(1387431)
        Me.ThresholdLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(89), ConstantTable2.GetValue(26))
        Me.ThresholdLabel.TabIndex = ConstantTable2.GetValue(12)
        Me.ThresholdLabel.Text = StringTable.GetText(1387411)
        '
        'ThresholdSpinBox
        '
        Me.ThresholdSpinBox.Location = New System.Drawing.Point(ConstantTable2.GetValue(220), ConstantTable2.GetValue(91))
        Me.ThresholdSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Dim thresholdSpinMaximum(ConstantTable2.GetValue(7) - 1) As Integer
        thresholdSpinMaximum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(158)
        Me.ThresholdSpinBox.Maximum = New Decimal(thresholdSpinMaximum)
        Dim thresholdSpinMinimum(ConstantTable2.GetValue(7) - 1) As Integer
        thresholdSpinMinimum(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(4)
        Me.ThresholdSpinBox.Minimum = New Decimal(thresholdSpinMinimum)
        Me.ThresholdSpinBox.Name = StringTable.GetText(1385526)
        Me.ThresholdSpinBox.Size = New System.Drawing.Size(ConstantTable2.GetValue(258), ConstantTable2.GetValue(87))
        Me.ThresholdSpinBox.TabIndex = ConstantTable2.GetValue(2)
        Me.ThresholdSpinBox.Tag = StringTable.GetText(1385508)
        Dim thresholdSpinValue(ConstantTable2.GetValue(7) - 1) As Integer
        thresholdSpinValue(ConstantTable2.GetValue(0)) = ConstantTable2.GetValue(89)
        Me.ThresholdSpinBox.Value = New Decimal(thresholdSpinValue)
        '
        'RowLabel
        '
        Me.RowLabel.AutoSize = ConstantTable2.GetValue(1) <> 0
        Me.RowLabel.Location = New System.Drawing.Point(ConstantTable2.GetValue(15), ConstantTable2.GetValue(46))
        Me.RowLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.RowLabel.Name = StringTable.GetText(1385474)
        Me.RowLabel.Size = New System.Drawing.Size(ConstantTable2.GetValue(82), ConstantTable2.GetValue(26))
        Me.RowLabel.TabIndex = ConstantTable2.GetValue(15)
        Me.RowLabel.Text = StringTable.GetText(1385596)
        '
        'LeftBorderPanel
        '
        Me.LeftBorderPanel.Controls.Add(Me.NotesPanelHost)
        Me.LeftBorderPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(0), ConstantTable2.GetValue(0))
        Me.LeftBorderPanel.Name = StringTable.GetText(1391813)
        Me.LeftBorderPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(1))
        Me.LeftBorderPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(1495), ConstantTable2.GetValue(3172))
        Me.LeftBorderPanel.TabIndex = ConstantTable2.GetValue(12)
        '
        'NotesPanelHost
        '
        Me.NotesPanelHost.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(2610), ConstantTable2.GetValue(2610), ConstantTable2.GetValue(2610))
        Me.NotesPanelHost.Controls.Add(Me.RichTextBox_Notes)
        Me.NotesPanelHost.Dock = CType(ConstantTable2.GetValue(15), System.Windows.Forms.DockStyle)
        Me.NotesPanelHost.Location = New System.Drawing.Point(ConstantTable2.GetValue(1), ConstantTable2.GetValue(1))
        Me.NotesPanelHost.Name = StringTable.GetText(1383319)
        Me.NotesPanelHost.Padding = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.NotesPanelHost.Size = New System.Drawing.Size(ConstantTable2.GetValue(984), ConstantTable2.GetValue(2602))
        Me.NotesPanelHost.TabIndex = ConstantTable2.GetValue(1)
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.GetValue(2610), ConstantTable2.GetValue(2610), ConstantTable2.GetValue(2610))
        Me.RichTextBox_Notes.BorderStyle = CType(ConstantTable2.GetValue(0), System.Windows.Forms.BorderStyle)
        Me.RichTextBox_Notes.DetectUrls = ConstantTable2.GetValue(0) <> 0
        Me.RichTextBox_Notes.Dock = CType(ConstantTable2.GetValue(15), System.Windows.Forms.DockStyle)
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(ConstantTable2.GetValue(15), ConstantTable2.GetValue(15))
        Me.RichTextBox_Notes.Name = StringTable.GetText(1383397)
        Me.RichTextBox_Notes.ReadOnly = ConstantTable2.GetValue(1) <> 0
        Me.RichTextBox_Notes.ScrollBars = CType(ConstantTable2.GetValue(2), System.Windows.Forms.RichTextBoxScrollBars)
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(ConstantTable2.GetValue(732), ConstantTable2.GetValue(3176))
        Me.RichTextBox_Notes.TabIndex = ConstantTable2.GetValue(0)
        Me.RichTextBox_Notes.TabStop = ConstantTable2.GetValue(0) <> 0
        Me.RichTextBox_Notes.Text = ""
        '
        'NotesPanel
        '
        Me.NotesPanel.Controls.Add(Me.FirstButton)
        Me.NotesPanel.Controls.Add(Me.SecondButton)
        Me.NotesPanel.Dock = CType(ConstantTable2.GetValue(2), System.Windows.Forms.DockStyle)
        Me.NotesPanel.Location = New System.Drawing.Point(ConstantTable2.GetValue(15), ConstantTable2.GetValue(3177))
        Me.NotesPanel.Name = StringTable.GetText(1381407)
        Me.NotesPanel.Size = New System.Drawing.Size(ConstantTable2.GetValue(3172), ConstantTable2.GetValue(108))
        Me.NotesPanel.TabIndex = ConstantTable2.GetValue(1)
        '
        'FirstButton
        '
        Me.FirstButton.Anchor = CType(ConstantTable2.GetValue(4), System.Windows.Forms.AnchorStyles)
        Me.FirstButton.Location = New System.Drawing.Point(ConstantTable2.GetValue(3178), ConstantTable2.GetValue(15))
        Me.FirstButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.FirstButton.Name = StringTable.GetText(1381376)
        Me.FirstButton.Size = New System.Drawing.Size(ConstantTable2.GetValue(149), ConstantTable2.GetValue(19))
        Me.FirstButton.TabIndex = ConstantTable2.GetValue(1)
        Me.FirstButton.Text = StringTable.GetText(1381464)
        Me.FirstButton.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'SecondButton
        '
        Me.SecondButton.Anchor = CType(ConstantTable2.GetValue(4), System.Windows.Forms.AnchorStyles)
        Me.SecondButton.Location = New System.Drawing.Point(ConstantTable2.GetValue(3179), ConstantTable2.GetValue(15))
        Me.SecondButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.GetValue(15))
        Me.SecondButton.Name = StringTable.GetText(1402913)
        Me.SecondButton.Size = New System.Drawing.Size(ConstantTable2.GetValue(149), ConstantTable2.GetValue(19))
        Me.SecondButton.TabIndex = ConstantTable2.GetValue(2)
        Me.SecondButton.Text = StringTable.GetText(1402999)
        Me.SecondButton.UseVisualStyleBackColor = ConstantTable2.GetValue(1) <> 0
        '
        'BorderBoxFrm2
        '
        Me.AutoScaleMode = CType(ConstantTable2.GetValue(0), System.Windows.Forms.AutoScaleMode)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(ConstantTable2.GetValue(3171), ConstantTable2.GetValue(1008))
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = ConstantTable2.GetValue(0) <> 0
        Me.MinimizeBox = ConstantTable2.GetValue(0) <> 0
        Me.Name = StringTable.GetText(1403642)
        Me.ShowIcon = ConstantTable2.GetValue(0) <> 0
        Me.ShowInTaskbar = ConstantTable2.GetValue(0) <> 0
        Me.StartPosition = CType(ConstantTable2.GetValue(7), System.Windows.Forms.FormStartPosition)
        Me.Text = StringTable.GetText(1403642)
        Me.FormBackPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.MainSplit.Panel1.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.MainSplit.Panel2.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.MainSplit.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.BlueBorderPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.ContentPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.ScrollPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.SubPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.SubPanel.PerformLayout()
        Me.SubPanelLeft.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.SubPanelLeft.PerformLayout()
        CType(Me.LeftSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSpinRow.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.PanelSpinRow.PerformLayout()
        CType(Me.MinSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinSpinBoxNarrow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.ControlsPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.ControlsPanel.PerformLayout()
        CType(Me.FirstSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SettingsPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.SettingsPanel.PerformLayout()
        Me.ModePanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.ModePanel.PerformLayout()
        Me.ButtonStripPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.ButtonStripPanel.PerformLayout()
        CType(Me.ButtonStripSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.LayoutPanel.PerformLayout()
        Me.ComboPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.ComboPanel.PerformLayout()
        Me.LowerPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.LowerPanel.PerformLayout()
        Me.UpperPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.UpperPanel.PerformLayout()
        CType(Me.UpperSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ListPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.ListPanel.PerformLayout()
        CType(Me.ModeSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThresholdSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LeftBorderPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.NotesPanelHost.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.NotesPanel.ResumeLayout(ConstantTable2.GetValue(0) <> 0)
        Me.ResumeLayout(ConstantTable2.GetValue(0) <> 0)

    End Sub

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents ScrollPanel As GALVITRO2.PanelNC
    Friend WithEvents NotesPanel As GALVITRO2.PanelNC
    Friend WithEvents FirstButton As GALVITRO2.ButtonNC
    Friend WithEvents SecondButton As GALVITRO2.ButtonNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents ThresholdSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents LowerHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents ThresholdLabel As GALVITRO2.LabelNC
    Friend WithEvents ButtonStripPanel As GALVITRO2.PanelNC
    Friend WithEvents ButtonStripSplit As GALVITRO2.SplitButton
    Friend WithEvents ButtonStripLabel As GALVITRO2.LabelNC
    Friend WithEvents ButtonStripSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ActionCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents SettingsPanel As GALVITRO2.PanelNC
    Friend WithEvents SettingsSplitButton As GALVITRO2.SplitButton
    Friend WithEvents ResetCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LayoutPanel As GALVITRO2.PanelNC
    Friend WithEvents LayoutSplitButton As GALVITRO2.SplitButton
    Friend WithEvents OptionCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents OptionLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents FirstSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents PanelSpinRow As GALVITRO2.PanelNC
    Friend WithEvents SmallCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ModePanel As GALVITRO2.PanelNC
    Friend WithEvents ModeSplitButton As GALVITRO2.SplitButton
    Friend WithEvents TopCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents MaxSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents RowLabel As GALVITRO2.LabelNC
    Friend WithEvents ModeSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ModeLabel As GALVITRO2.LabelNC
    Friend WithEvents SubPanel As GALVITRO2.PanelNC
    Friend WithEvents SubHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents MinSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents MinLabel As GALVITRO2.LabelNC
    Friend WithEvents EndLabel As GALVITRO2.LabelNC
    Friend WithEvents MinSplitButton As GALVITRO2.SplitButton
    Friend WithEvents MinSpinBoxNarrow As GALVITRO2.SpinBoxNC
    Friend WithEvents SubCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents SubPanelLeft As GALVITRO2.PanelNC
    Friend WithEvents LeftSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents LeftLabel As GALVITRO2.LabelNC
    Friend WithEvents SubLabel As GALVITRO2.LabelNC
    Friend WithEvents LeftSplitButton As GALVITRO2.SplitButton
    Friend WithEvents SubSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents RightSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents PrefixLabel As GALVITRO2.LabelNC
    Friend WithEvents ListPanel As GALVITRO2.PanelNC
    Friend WithEvents ListLabel As GALVITRO2.LabelNC
    Friend WithEvents ListHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents LowerPanel As GALVITRO2.PanelNC
    Friend WithEvents UpperPanel As GALVITRO2.PanelNC
    Friend WithEvents UpperSplitButton As GALVITRO2.SplitButton
    Friend WithEvents UpperLabel As GALVITRO2.LabelNC
    Friend WithEvents UpperSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents UpperCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LowerSplitButton As GALVITRO2.SplitButton
    Friend WithEvents LowerCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents SecondHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents ListComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ListCaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents ModeCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ButtonCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents StripCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents SettingsCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboLabel As GALVITRO2.LabelNC
    Friend WithEvents LeftBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents MainSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents ControlsPanel As GALVITRO2.PanelNC
    Friend WithEvents ComboPanel As GALVITRO2.PanelNC
    Friend WithEvents NotesPanelHost As GALVITRO2.PanelNC

End Class
