Option Strict Off

Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderBoxFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ScrollHostPanel = New GALVITRO2.PanelNC()
        Me.ScrollContentPanel = New GALVITRO2.PanelNC()
        Me.MarkerPanel = New GALVITRO2.PanelNC()
        Me.MarkerCheck = New GALVITRO2.CheckBoxNC()
        Me.MarkerSizePanel = New GALVITRO2.PanelNC()
        Me.MarkerSizeSpin = New GALVITRO2.SpinBoxNC()
        Me.MarkerSizeLabel = New GALVITRO2.LabelNC()
        Me.MarkerStyleSplit = New GALVITRO2.SplitButton()
        Me.MarkerStyleSpin = New GALVITRO2.SpinBoxNC()
        Me.MarkerStyleLabel = New GALVITRO2.LabelNC()
        Me.MarkerHeading = New GALVITRO2.HeadingUnderline()
        Me.AxisDetailPanel = New GALVITRO2.PanelNC()
        Me.MarkerMinSpin = New GALVITRO2.SpinBoxNC()
        Me.MarkerMinLabel = New GALVITRO2.LabelNC()
        Me.MarkerSplit = New GALVITRO2.SplitButton()
        Me.MarkerMaxSpin = New GALVITRO2.SpinBoxNC()
        Me.MarkerMaxLabel = New GALVITRO2.LabelNC()
        Me.DetailCheckBox = New GALVITRO2.CheckBoxNC()
        Me.LowerSectionPanel = New GALVITRO2.PanelNC()
        Me.LeftSectionPanel = New GALVITRO2.PanelNC()
        Me.SectionCaption = New GALVITRO2.LabelNC()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.AxisLabel = New GALVITRO2.LabelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.AxisLimitSpinBox = New GALVITRO2.SpinBoxNC()
        Me.AxisSpinBox = New GALVITRO2.SpinBoxNC()
        Me.OptionCheckB = New GALVITRO2.CheckBoxNC()
        Me.ExtraSubSpin = New GALVITRO2.SpinBoxNC()
        Me.ButtonRowPanel = New GALVITRO2.PanelNC()
        Me.BottomOptionBox = New GALVITRO2.CheckBoxNC()
        Me.ButtonRowSplit = New GALVITRO2.SplitButton()
        Me.TopOptionPanel = New GALVITRO2.PanelNC()
        Me.TopOptionBox = New GALVITRO2.CheckBoxNC()
        Me.TopOptionSplit = New GALVITRO2.SplitButton()
        Me.SideCheckBoxA = New GALVITRO2.CheckBoxNC()
        Me.TopOptionCheck = New GALVITRO2.CheckBoxNC()
        Me.OptionCheckC = New GALVITRO2.CheckBoxNC()
        Me.ExtraOptionsPanel = New GALVITRO2.PanelNC()
        Me.ExtraOptionBox = New GALVITRO2.CheckBoxNC()
        Me.ExtraSubPanel = New GALVITRO2.PanelNC()
        Me.ExtraSplitButton = New GALVITRO2.SplitButton()
        Me.ExtraLabel = New GALVITRO2.LabelNC()
        Me.ExtraSpinBox = New GALVITRO2.SpinBoxNC()
        Me.LowerButtonPanel = New GALVITRO2.PanelNC()
        Me.LowerOptionBox = New GALVITRO2.CheckBoxNC()
        Me.LowerSplitButton = New GALVITRO2.SplitButton()
        Me.ComboSectionPanel = New GALVITRO2.PanelNC()
        Me.SeriesCombo = New GALVITRO2.ComboBoxNC()
        Me.SeriesLabel = New GALVITRO2.LabelNC()
        Me.SectionHeading = New GALVITRO2.HeadingUnderline()
        Me.StylePanel = New GALVITRO2.PanelNC()
        Me.StyleInnerPanel = New GALVITRO2.PanelNC()
        Me.StyleSplit = New GALVITRO2.SplitButton()
        Me.StyleLabel = New GALVITRO2.LabelNC()
        Me.StyleSpin = New GALVITRO2.SpinBoxNC()
        Me.StyleCheck = New GALVITRO2.CheckBoxNC()
        Me.StyleButtonPanel = New GALVITRO2.PanelNC()
        Me.StyleButtonSplit = New GALVITRO2.SplitButton()
        Me.StyleCheckB = New GALVITRO2.CheckBoxNC()
        Me.StyleHeading = New GALVITRO2.HeadingUnderline()
        Me.MainContentPanel = New GALVITRO2.PanelNC()
        Me.StyleComboLabel = New GALVITRO2.LabelNC()
        Me.StyleCombo = New GALVITRO2.ComboBoxNC()
        Me.ColorLabel = New GALVITRO2.LabelNC()
        Me.MarkerSpinBox = New GALVITRO2.SpinBoxNC()
        Me.MarkerLabel = New GALVITRO2.LabelNC()
        Me.ColorHeading = New GALVITRO2.HeadingUnderline()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.DepthLabel = New GALVITRO2.LabelNC()
        Me.SizeSpinBox = New GALVITRO2.SpinBoxNC()
        Me.WidthLabel = New GALVITRO2.LabelNC()
        Me.BlueBorderBody = New GALVITRO2.PanelBlueBorder()
        Me.NotesPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.BottomButtonOne = New GALVITRO2.ButtonNC()
        Me.BottomButtonTwo = New GALVITRO2.ButtonNC()
        Me.FormBackPanel.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.ScrollHostPanel.SuspendLayout()
        Me.ScrollContentPanel.SuspendLayout()
        Me.MarkerPanel.SuspendLayout()
        Me.MarkerSizePanel.SuspendLayout()
        CType(Me.MarkerSizeSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarkerStyleSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AxisDetailPanel.SuspendLayout()
        CType(Me.MarkerMinSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarkerMaxSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LowerSectionPanel.SuspendLayout()
        Me.LeftSectionPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        CType(Me.AxisLimitSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxisSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtraSubSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonRowPanel.SuspendLayout()
        Me.TopOptionPanel.SuspendLayout()
        Me.ExtraOptionsPanel.SuspendLayout()
        Me.ExtraSubPanel.SuspendLayout()
        CType(Me.ExtraSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LowerButtonPanel.SuspendLayout()
        Me.ComboSectionPanel.SuspendLayout()
        Me.StylePanel.SuspendLayout()
        Me.StyleInnerPanel.SuspendLayout()
        CType(Me.StyleSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StyleButtonPanel.SuspendLayout()
        Me.MainContentPanel.SuspendLayout()
        CType(Me.MarkerSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BlueBorderBody.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.MainSplitContainer)
        Me.FormBackPanel.Controls.Add(Me.BottomPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.FormBackPanel.Name = StringTable.GetText(2259829)
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(0))
        Me.FormBackPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3171), ConstantTable2.ConstantHashValue(1008))
        Me.FormBackPanel.TabIndex = ConstantTable2.ConstantHashValue(0)
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Dock = CType(ConstantTable2.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.MainSplitContainer.FixedPanel = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.FixedPanel)
        Me.MainSplitContainer.IsSplitterFixed = ConstantTable2.ConstantHashValue(1) <> 0
        Me.MainSplitContainer.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(15))
        Me.MainSplitContainer.Name = StringTable.GetText(2259793)
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.AutoScroll = ConstantTable2.ConstantHashValue(1) <> 0
        Me.MainSplitContainer.Panel1.Controls.Add(Me.BlueBorderPanel)
        Me.MainSplitContainer.Panel1MinSize = ConstantTable2.ConstantHashValue(0)
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.Controls.Add(Me.BlueBorderBody)
        Me.MainSplitContainer.Panel2MinSize = ConstantTable2.ConstantHashValue(0)
        Me.MainSplitContainer.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3172), ConstantTable2.ConstantHashValue(3172))
        Me.MainSplitContainer.SplitterDistance = ConstantTable2.ConstantHashValue(2319)
        Me.MainSplitContainer.SplitterWidth = ConstantTable2.ConstantHashValue(15)
        Me.MainSplitContainer.TabIndex = ConstantTable2.ConstantHashValue(0)
        Me.MainSplitContainer.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.ScrollHostPanel)
        Me.BlueBorderPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.BlueBorderPanel.Name = StringTable.GetText(2258062)
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(1))
        Me.BlueBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2319), ConstantTable2.ConstantHashValue(3172))
        Me.BlueBorderPanel.TabIndex = ConstantTable2.ConstantHashValue(2)
        '
        'ScrollHostPanel
        '
        Me.ScrollHostPanel.AutoScroll = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ScrollHostPanel.BackColor = System.Drawing.Color.White
        Me.ScrollHostPanel.Controls.Add(Me.ScrollContentPanel)
        Me.ScrollHostPanel.Dock = CType(ConstantTable2.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.ScrollHostPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
        Me.ScrollHostPanel.Name = StringTable.GetText(2257187)
        Me.ScrollHostPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(140), ConstantTable2.ConstantHashValue(2602))
        Me.ScrollHostPanel.TabIndex = ConstantTable2.ConstantHashValue(1)
        '
        'ScrollContentPanel
        '
        Me.ScrollContentPanel.AutoScroll = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ScrollContentPanel.Controls.Add(Me.MarkerPanel)
        Me.ScrollContentPanel.Controls.Add(Me.LowerSectionPanel)
        Me.ScrollContentPanel.Controls.Add(Me.StylePanel)
        Me.ScrollContentPanel.Controls.Add(Me.MainContentPanel)
        Me.ScrollContentPanel.Dock = CType(ConstantTable2.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.ScrollContentPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.ScrollContentPanel.Name = StringTable.GetText(2257227)
        Me.ScrollContentPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(67), ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(67), ConstantTable2.ConstantHashValue(0))
        Me.ScrollContentPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(140), ConstantTable2.ConstantHashValue(2602))
        Me.ScrollContentPanel.TabIndex = ConstantTable2.ConstantHashValue(0)
        '
        'MarkerPanel
        '
        Me.MarkerPanel.Controls.Add(Me.MarkerCheck)
        Me.MarkerPanel.Controls.Add(Me.MarkerSizePanel)
        Me.MarkerPanel.Controls.Add(Me.MarkerHeading)
        Me.MarkerPanel.Controls.Add(Me.AxisDetailPanel)
        Me.MarkerPanel.Controls.Add(Me.DetailCheckBox)
        Me.MarkerPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(1252))
        Me.MarkerPanel.Name = StringTable.GetText(2257392)
        Me.MarkerPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(810))
        Me.MarkerPanel.TabIndex = ConstantTable2.ConstantHashValue(7)
        '
        'MarkerCheck
        '
        Me.MarkerCheck.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.MarkerCheck.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(1194))
        Me.MarkerCheck.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.MarkerCheck.Name = StringTable.GetText(2257373)
        Me.MarkerCheck.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(65))
        Me.MarkerCheck.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.MarkerCheck.Tag = StringTable.GetText(2257359)
        Me.MarkerCheck.Text = StringTable.GetText(2247001)
        Me.MarkerCheck.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'MarkerSizePanel
        '
        Me.MarkerSizePanel.AutoSizeMode = CType(ConstantTable2.ConstantHashValue(0), System.Windows.Forms.AutoSizeMode)
        Me.MarkerSizePanel.Controls.Add(Me.MarkerSizeSpin)
        Me.MarkerSizePanel.Controls.Add(Me.MarkerSizeLabel)
        Me.MarkerSizePanel.Controls.Add(Me.MarkerStyleSplit)
        Me.MarkerSizePanel.Controls.Add(Me.MarkerStyleSpin)
        Me.MarkerSizePanel.Controls.Add(Me.MarkerStyleLabel)
        Me.MarkerSizePanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(164), ConstantTable2.ConstantHashValue(96))
        Me.MarkerSizePanel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.MarkerSizePanel.Name = StringTable.GetText(2246998)
        Me.MarkerSizePanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(147))
        Me.MarkerSizePanel.TabIndex = ConstantTable2.ConstantHashValue(7)
        '
        'MarkerSizeSpin
        '
        Me.MarkerSizeSpin.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1955), ConstantTable2.ConstantHashValue(25))
        Me.MarkerSizeSpin.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerSizeSpin.Maximum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(32), 0, 0, 0})
        Me.MarkerSizeSpin.Minimum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(1), 0, 0, 0})
        Me.MarkerSizeSpin.Name = StringTable.GetText(2247091)
        Me.MarkerSizeSpin.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(21), ConstantTable2.ConstantHashValue(87))
        Me.MarkerSizeSpin.TabIndex = ConstantTable2.ConstantHashValue(15)
        Me.MarkerSizeSpin.Tag = StringTable.GetText(2258775)
        Me.MarkerSizeSpin.Value = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(4), 0, 0, 0})
        '
        'MarkerSizeLabel
        '
        Me.MarkerSizeLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.MarkerSizeLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(356), ConstantTable2.ConstantHashValue(3))
        Me.MarkerSizeLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerSizeLabel.Name = StringTable.GetText(2247063)
        Me.MarkerSizeLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(45), ConstantTable2.ConstantHashValue(26))
        Me.MarkerSizeLabel.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.MarkerSizeLabel.Text = StringTable.GetText(2247404)
        '
        'MarkerStyleSplit
        '
        Me.MarkerStyleSplit.AnimationSpeed = ConstantTable2.ConstantHashValue(0)
        Me.MarkerStyleSplit.ButtonCount = ConstantTable2.ConstantHashValue(20)
        Me.MarkerStyleSplit.ButtonHeight = ConstantTable2.ConstantHashValue(107)
        Me.MarkerStyleSplit.ButtonTextColor = System.Drawing.Color.Red
        Me.MarkerStyleSplit.ButtonTextFont = New System.Drawing.Font(StringTable.GetText(2247570), ConstantTable2.ConstantSingleValue(6), CType(ConstantTable2.ConstantHashValue(1), System.Drawing.FontStyle))
        Me.MarkerStyleSplit.ButtonWidth = ConstantTable2.ConstantHashValue(107)
        Me.MarkerStyleSplit.ColumnCount = ConstantTable2.ConstantHashValue(25)
        Me.MarkerStyleSplit.CustomButtonHeight = ConstantTable2.ConstantHashValue(107)
        Me.MarkerStyleSplit.CustomButtonShow = ConstantTable2.ConstantHashValue(1) <> 0
        Me.MarkerStyleSplit.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1))
        Me.MarkerStyleSplit.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerStyleSplit.Name = StringTable.GetText(2247563)
        Me.MarkerStyleSplit.popupHelper = Nothing
        Me.MarkerStyleSplit.SeparatorColor = System.Drawing.Color.Black
        Me.MarkerStyleSplit.SeparatorHeight = ConstantTable2.ConstantHashValue(2)
        Me.MarkerStyleSplit.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(258), ConstantTable2.ConstantHashValue(20))
        Me.MarkerStyleSplit.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.MarkerStyleSplit.Tag = StringTable.GetText(2247624)
        Me.MarkerStyleSplit.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'MarkerStyleSpin
        '
        Me.MarkerStyleSpin.BorderStyle = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.BorderStyle)
        Me.MarkerStyleSpin.Increment = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, 0})
        Me.MarkerStyleSpin.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(25))
        Me.MarkerStyleSpin.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerStyleSpin.Name = StringTable.GetText(2247627)
        Me.MarkerStyleSpin.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(87))
        Me.MarkerStyleSpin.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.MarkerStyleSpin.Tag = StringTable.GetText(2258442)
        '
        'MarkerStyleLabel
        '
        Me.MarkerStyleLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.MarkerStyleLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(2059), ConstantTable2.ConstantHashValue(3))
        Me.MarkerStyleLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerStyleLabel.Name = StringTable.GetText(2245739)
        Me.MarkerStyleLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(22), ConstantTable2.ConstantHashValue(26))
        Me.MarkerStyleLabel.TabIndex = ConstantTable2.ConstantHashValue(7)
        Me.MarkerStyleLabel.Text = StringTable.GetText(2245950)
        '
        'MarkerHeading
        '
        Me.MarkerHeading.Dock = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.DockStyle)
        Me.MarkerHeading.LabelText = StringTable.GetText(2248805)
        Me.MarkerHeading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.MarkerHeading.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.MarkerHeading.Name = StringTable.GetText(2248848)
        Me.MarkerHeading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(41))
        Me.MarkerHeading.TabIndex = ConstantTable2.ConstantHashValue(0)
        '
        'AxisDetailPanel
        '
        Me.AxisDetailPanel.AutoSizeMode = CType(ConstantTable2.ConstantHashValue(0), System.Windows.Forms.AutoSizeMode)
        Me.AxisDetailPanel.Controls.Add(Me.MarkerMinSpin)
        Me.AxisDetailPanel.Controls.Add(Me.MarkerMinLabel)
        Me.AxisDetailPanel.Controls.Add(Me.MarkerSplit)
        Me.AxisDetailPanel.Controls.Add(Me.MarkerMaxSpin)
        Me.AxisDetailPanel.Controls.Add(Me.MarkerMaxLabel)
        Me.AxisDetailPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(164), ConstantTable2.ConstantHashValue(30))
        Me.AxisDetailPanel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.AxisDetailPanel.Name = StringTable.GetText(2248946)
        Me.AxisDetailPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(147))
        Me.AxisDetailPanel.TabIndex = ConstantTable2.ConstantHashValue(2)
        '
        'MarkerMinSpin
        '
        Me.MarkerMinSpin.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1955), ConstantTable2.ConstantHashValue(25))
        Me.MarkerMinSpin.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerMinSpin.Maximum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(32), 0, 0, 0})
        Me.MarkerMinSpin.Minimum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(1), 0, 0, 0})
        Me.MarkerMinSpin.Name = StringTable.GetText(2300742)
        Me.MarkerMinSpin.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(21), ConstantTable2.ConstantHashValue(87))
        Me.MarkerMinSpin.TabIndex = ConstantTable2.ConstantHashValue(15)
        Me.MarkerMinSpin.Tag = StringTable.GetText(2258775)
        Me.MarkerMinSpin.Value = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(4), 0, 0, 0})
        '
        'MarkerMinLabel
        '
        Me.MarkerMinLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.MarkerMinLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(93), ConstantTable2.ConstantHashValue(3))
        Me.MarkerMinLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerMinLabel.Name = StringTable.GetText(2300828)
        Me.MarkerMinLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(45), ConstantTable2.ConstantHashValue(26))
        Me.MarkerMinLabel.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.MarkerMinLabel.Text = StringTable.GetText(2247404)
        '
        'MarkerSplit
        '
        Me.MarkerSplit.AnimationSpeed = ConstantTable2.ConstantHashValue(0)
        Me.MarkerSplit.ButtonCount = ConstantTable2.ConstantHashValue(20)
        Me.MarkerSplit.ButtonHeight = ConstantTable2.ConstantHashValue(107)
        Me.MarkerSplit.ButtonTextColor = System.Drawing.Color.Red
        Me.MarkerSplit.ButtonTextFont = New System.Drawing.Font(StringTable.GetText(2247570), ConstantTable2.ConstantSingleValue(6), CType(ConstantTable2.ConstantHashValue(1), System.Drawing.FontStyle))
        Me.MarkerSplit.ButtonWidth = ConstantTable2.ConstantHashValue(107)
        Me.MarkerSplit.ColumnCount = ConstantTable2.ConstantHashValue(25)
        Me.MarkerSplit.CustomButtonHeight = ConstantTable2.ConstantHashValue(107)
        Me.MarkerSplit.CustomButtonShow = ConstantTable2.ConstantHashValue(1) <> 0
        Me.MarkerSplit.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1))
        Me.MarkerSplit.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerSplit.Name = StringTable.GetText(2300914)
        Me.MarkerSplit.popupHelper = Nothing
        Me.MarkerSplit.SeparatorColor = System.Drawing.Color.Black
        Me.MarkerSplit.SeparatorHeight = ConstantTable2.ConstantHashValue(2)
        Me.MarkerSplit.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(258), ConstantTable2.ConstantHashValue(20))
        Me.MarkerSplit.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.MarkerSplit.Tag = StringTable.GetText(2247624)
        Me.MarkerSplit.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'MarkerMaxSpin
        '
        Me.MarkerMaxSpin.BorderStyle = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.BorderStyle)
        Me.MarkerMaxSpin.Increment = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, 0})
        Me.MarkerMaxSpin.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(25))
        Me.MarkerMaxSpin.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerMaxSpin.Name = StringTable.GetText(2300903)
        Me.MarkerMaxSpin.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(87))
        Me.MarkerMaxSpin.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.MarkerMaxSpin.Tag = StringTable.GetText(2258442)
        '
        'MarkerMaxLabel
        '
        Me.MarkerMaxLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.MarkerMaxLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(2059), ConstantTable2.ConstantHashValue(3))
        Me.MarkerMaxLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerMaxLabel.Name = StringTable.GetText(2286629)
        Me.MarkerMaxLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(22), ConstantTable2.ConstantHashValue(26))
        Me.MarkerMaxLabel.TabIndex = ConstantTable2.ConstantHashValue(7)
        Me.MarkerMaxLabel.Text = StringTable.GetText(2245950)
        '
        'DetailCheckBox
        '
        Me.DetailCheckBox.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.DetailCheckBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(23))
        Me.DetailCheckBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.DetailCheckBox.Name = StringTable.GetText(2286790)
        Me.DetailCheckBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(5), ConstantTable2.ConstantHashValue(65))
        Me.DetailCheckBox.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.DetailCheckBox.Tag = StringTable.GetText(2286901)
        Me.DetailCheckBox.Text = StringTable.GetText(2286515)
        Me.DetailCheckBox.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'LowerSectionPanel
        '
        Me.LowerSectionPanel.Controls.Add(Me.LeftSectionPanel)
        Me.LowerSectionPanel.Controls.Add(Me.ComboSectionPanel)
        Me.LowerSectionPanel.Controls.Add(Me.SectionHeading)
        Me.LowerSectionPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(2422))
        Me.LowerSectionPanel.Name = StringTable.GetText(2286471)
        Me.LowerSectionPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(3145))
        Me.LowerSectionPanel.TabIndex = ConstantTable2.ConstantHashValue(12)
        '
        'LeftSectionPanel
        '
        Me.LeftSectionPanel.Controls.Add(Me.SectionCaption)
        Me.LeftSectionPanel.Controls.Add(Me.RightPanel)
        Me.LeftSectionPanel.Controls.Add(Me.OptionCheckB)
        Me.LeftSectionPanel.Controls.Add(Me.ExtraSubSpin)
        Me.LeftSectionPanel.Controls.Add(Me.ButtonRowPanel)
        Me.LeftSectionPanel.Controls.Add(Me.TopOptionPanel)
        Me.LeftSectionPanel.Controls.Add(Me.SideCheckBoxA)
        Me.LeftSectionPanel.Controls.Add(Me.TopOptionCheck)
        Me.LeftSectionPanel.Controls.Add(Me.OptionCheckC)
        Me.LeftSectionPanel.Controls.Add(Me.ExtraOptionsPanel)
        Me.LeftSectionPanel.Controls.Add(Me.LowerButtonPanel)
        Me.LeftSectionPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(648))
        Me.LeftSectionPanel.Name = StringTable.GetText(2286582)
        Me.LeftSectionPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(316))
        Me.LeftSectionPanel.TabIndex = ConstantTable2.ConstantHashValue(1)
        '
        'SectionCaption
        '
        Me.SectionCaption.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.SectionCaption.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(15))
        Me.SectionCaption.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.SectionCaption.Name = StringTable.GetText(2307891)
        Me.SectionCaption.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(38), ConstantTable2.ConstantHashValue(26))
        Me.SectionCaption.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.SectionCaption.Text = StringTable.GetText(2295711)
        '
        'RightPanel
        '
        Me.RightPanel.Controls.Add(Me.AxisLabel)
        Me.RightPanel.Controls.Add(Me.Label2)
        Me.RightPanel.Controls.Add(Me.AxisLimitSpinBox)
        Me.RightPanel.Controls.Add(Me.AxisSpinBox)
        Me.RightPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(1880))
        Me.RightPanel.Name = StringTable.GetText(2294173)
        Me.RightPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(107))
        Me.RightPanel.TabIndex = ConstantTable2.ConstantHashValue(48)
        '
        'AxisLabel
        '
        Me.AxisLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.AxisLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(8))
        Me.AxisLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.AxisLabel.Name = StringTable.GetText(2294147)
        Me.AxisLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(678), ConstantTable2.ConstantHashValue(26))
        Me.AxisLabel.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.AxisLabel.Text = StringTable.GetText(2294362)
        '
        'Label2
        '
        Me.Label2.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.Label2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(8))
        Me.Label2.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.Label2.Name = StringTable.GetText(2294458)
        Me.Label2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(252), ConstantTable2.ConstantHashValue(26))
        Me.Label2.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.Label2.Text = StringTable.GetText(2294449)
        '
        'AxisLimitSpinBox
        '
        Me.AxisLimitSpinBox.DecimalPlaces = ConstantTable2.ConstantHashValue(1)
        Me.AxisLimitSpinBox.Increment = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, ConstantTable2.ConstantHashValue(3174)})
        Me.AxisLimitSpinBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(658), ConstantTable2.ConstantHashValue(7))
        Me.AxisLimitSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.AxisLimitSpinBox.Maximum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, 0})
        Me.AxisLimitSpinBox.Minimum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, ConstantTable2.ConstantHashValue(3174)})
        Me.AxisLimitSpinBox.Name = StringTable.GetText(2294431)
        Me.AxisLimitSpinBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(258), ConstantTable2.ConstantHashValue(87))
        Me.AxisLimitSpinBox.TabIndex = ConstantTable2.ConstantHashValue(7)
        Me.AxisLimitSpinBox.Tag = StringTable.GetText(2298921)
        Me.AxisLimitSpinBox.Value = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(67), 0, 0, ConstantTable2.ConstantHashValue(3174)})
        '
        'AxisSpinBox
        '
        Me.AxisSpinBox.DecimalPlaces = ConstantTable2.ConstantHashValue(1)
        Me.AxisSpinBox.Increment = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, ConstantTable2.ConstantHashValue(3174)})
        Me.AxisSpinBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(7))
        Me.AxisSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.AxisSpinBox.Maximum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, 0})
        Me.AxisSpinBox.Minimum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, ConstantTable2.ConstantHashValue(3174)})
        Me.AxisSpinBox.Name = StringTable.GetText(2298897)
        Me.AxisSpinBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(258), ConstantTable2.ConstantHashValue(87))
        Me.AxisSpinBox.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.AxisSpinBox.Tag = StringTable.GetText(2298881)
        Me.AxisSpinBox.Value = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(67), 0, 0, ConstantTable2.ConstantHashValue(3174)})
        '
        'OptionCheckB
        '
        Me.OptionCheckB.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.OptionCheckB.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(204))
        Me.OptionCheckB.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.OptionCheckB.Name = StringTable.GetText(2298886)
        Me.OptionCheckB.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(251), ConstantTable2.ConstantHashValue(65))
        Me.OptionCheckB.TabIndex = ConstantTable2.ConstantHashValue(6)
        Me.OptionCheckB.Tag = StringTable.GetText(2258757)
        Me.OptionCheckB.Text = StringTable.GetText(2255627)
        Me.OptionCheckB.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'ExtraSubSpin
        '
        Me.ExtraSubSpin.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(57), ConstantTable2.ConstantHashValue(12))
        Me.ExtraSubSpin.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ExtraSubSpin.Maximum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(158), 0, 0, 0})
        Me.ExtraSubSpin.Name = StringTable.GetText(2299107)
        Me.ExtraSubSpin.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(109), ConstantTable2.ConstantHashValue(87))
        Me.ExtraSubSpin.TabIndex = ConstantTable2.ConstantHashValue(7)
        Me.ExtraSubSpin.Tag = StringTable.GetText(2299084)
        Me.ExtraSubSpin.Value = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, 0})
        '
        'ButtonRowPanel
        '
        Me.ButtonRowPanel.Controls.Add(Me.BottomOptionBox)
        Me.ButtonRowPanel.Controls.Add(Me.ButtonRowSplit)
        Me.ButtonRowPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(967))
        Me.ButtonRowPanel.Name = StringTable.GetText(2299185)
        Me.ButtonRowPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(9))
        Me.ButtonRowPanel.TabIndex = ConstantTable2.ConstantHashValue(24)
        '
        'BottomOptionBox
        '
        Me.BottomOptionBox.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.BottomOptionBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(15))
        Me.BottomOptionBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.BottomOptionBox.Name = StringTable.GetText(2299170)
        Me.BottomOptionBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1000), ConstantTable2.ConstantHashValue(65))
        Me.BottomOptionBox.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.BottomOptionBox.Tag = StringTable.GetText(2260505)
        Me.BottomOptionBox.Text = StringTable.GetText(2260511)
        Me.BottomOptionBox.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'ButtonRowSplit
        '
        Me.ButtonRowSplit.AnimationSpeed = ConstantTable2.ConstantHashValue(0)
        Me.ButtonRowSplit.ButtonCount = ConstantTable2.ConstantHashValue(206)
        Me.ButtonRowSplit.ButtonHeight = ConstantTable2.ConstantHashValue(0)
        Me.ButtonRowSplit.ButtonTextColor = System.Drawing.Color.DarkBlue
        Me.ButtonRowSplit.ButtonWidth = ConstantTable2.ConstantHashValue(0)
        Me.ButtonRowSplit.ColumnCount = ConstantTable2.ConstantHashValue(4)
        Me.ButtonRowSplit.CustomButtonShow = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ButtonRowSplit.CustomButtonText = StringTable.GetText(2260482)
        Me.ButtonRowSplit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(845), ConstantTable2.ConstantHashValue(166))
        Me.ButtonRowSplit.ImageAlign = CType(ConstantTable2.ConstantHashValue(26), System.Drawing.ContentAlignment)
        Me.ButtonRowSplit.LabelBackgroundColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(887), ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(2610))
        Me.ButtonRowSplit.LabelForeColor = System.Drawing.Color.DarkBlue
        Me.ButtonRowSplit.LabelLayoutString = StringTable.GetText(2260584)
        Me.ButtonRowSplit.LabelTextString = StringTable.GetText(2260588)
        Me.ButtonRowSplit.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.ButtonRowSplit.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ButtonRowSplit.Name = StringTable.GetText(2299320)
        Me.ButtonRowSplit.popupHelper = Nothing
        Me.ButtonRowSplit.SeparatorColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(887), ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(2610))
        Me.ButtonRowSplit.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(30))
        Me.ButtonRowSplit.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.ButtonRowSplit.Tag = StringTable.GetText(2259723)
        Me.ButtonRowSplit.TextAlign = CType(ConstantTable2.ConstantHashValue(92), System.Drawing.ContentAlignment)
        Me.ButtonRowSplit.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'TopOptionPanel
        '
        Me.TopOptionPanel.Controls.Add(Me.TopOptionBox)
        Me.TopOptionPanel.Controls.Add(Me.TopOptionSplit)
        Me.TopOptionPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(57))
        Me.TopOptionPanel.Name = StringTable.GetText(2299342)
        Me.TopOptionPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(107))
        Me.TopOptionPanel.TabIndex = ConstantTable2.ConstantHashValue(31)
        '
        'TopOptionBox
        '
        Me.TopOptionBox.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.TopOptionBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(15))
        Me.TopOptionBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.TopOptionBox.Name = StringTable.GetText(2260529)
        Me.TopOptionBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1000), ConstantTable2.ConstantHashValue(65))
        Me.TopOptionBox.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.TopOptionBox.Tag = StringTable.GetText(2260505)
        Me.TopOptionBox.Text = StringTable.GetText(2260511)
        Me.TopOptionBox.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'TopOptionSplit
        '
        Me.TopOptionSplit.AnimationSpeed = ConstantTable2.ConstantHashValue(0)
        Me.TopOptionSplit.ButtonCount = ConstantTable2.ConstantHashValue(206)
        Me.TopOptionSplit.ButtonHeight = ConstantTable2.ConstantHashValue(0)
        Me.TopOptionSplit.ButtonTextColor = System.Drawing.Color.DarkBlue
        Me.TopOptionSplit.ButtonWidth = ConstantTable2.ConstantHashValue(0)
        Me.TopOptionSplit.ColumnCount = ConstantTable2.ConstantHashValue(4)
        Me.TopOptionSplit.CustomButtonShow = ConstantTable2.ConstantHashValue(1) <> 0
        Me.TopOptionSplit.CustomButtonText = StringTable.GetText(2260482)
        Me.TopOptionSplit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(845), ConstantTable2.ConstantHashValue(166))
        Me.TopOptionSplit.ImageAlign = CType(ConstantTable2.ConstantHashValue(26), System.Drawing.ContentAlignment)
        Me.TopOptionSplit.LabelBackgroundColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(887), ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(2610))
        Me.TopOptionSplit.LabelForeColor = System.Drawing.Color.DarkBlue
        Me.TopOptionSplit.LabelLayoutString = StringTable.GetText(2260584)
        Me.TopOptionSplit.LabelTextString = StringTable.GetText(2260588)
        Me.TopOptionSplit.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.TopOptionSplit.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.TopOptionSplit.Name = StringTable.GetText(2259704)
        Me.TopOptionSplit.popupHelper = Nothing
        Me.TopOptionSplit.SeparatorColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(887), ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(2610))
        Me.TopOptionSplit.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(30))
        Me.TopOptionSplit.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.TopOptionSplit.Tag = StringTable.GetText(2259723)
        Me.TopOptionSplit.TextAlign = CType(ConstantTable2.ConstantHashValue(92), System.Drawing.ContentAlignment)
        Me.TopOptionSplit.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'SideCheckBoxA
        '
        Me.SideCheckBoxA.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.SideCheckBoxA.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(110))
        Me.SideCheckBoxA.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.SideCheckBoxA.Name = StringTable.GetText(2259719)
        Me.SideCheckBoxA.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(109), ConstantTable2.ConstantHashValue(65))
        Me.SideCheckBoxA.TabIndex = ConstantTable2.ConstantHashValue(15)
        Me.SideCheckBoxA.Tag = StringTable.GetText(2293391)
        Me.SideCheckBoxA.Text = StringTable.GetText(2293497)
        Me.SideCheckBoxA.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'TopOptionCheck
        '
        Me.TopOptionCheck.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.TopOptionCheck.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(54))
        Me.TopOptionCheck.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.TopOptionCheck.Name = StringTable.GetText(2293475)
        Me.TopOptionCheck.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(65))
        Me.TopOptionCheck.TabIndex = ConstantTable2.ConstantHashValue(3)
        Me.TopOptionCheck.Tag = StringTable.GetText(2293447)
        Me.TopOptionCheck.Text = StringTable.GetText(2293565)
        Me.TopOptionCheck.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'OptionCheckC
        '
        Me.OptionCheckC.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.OptionCheckC.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(138))
        Me.OptionCheckC.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.OptionCheckC.Name = StringTable.GetText(2292275)
        Me.OptionCheckC.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(93), ConstantTable2.ConstantHashValue(65))
        Me.OptionCheckC.TabIndex = ConstantTable2.ConstantHashValue(25)
        Me.OptionCheckC.Tag = StringTable.GetText(2292312)
        Me.OptionCheckC.Text = StringTable.GetText(2290892)
        Me.OptionCheckC.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'ExtraOptionsPanel
        '
        Me.ExtraOptionsPanel.Controls.Add(Me.ExtraOptionBox)
        Me.ExtraOptionsPanel.Controls.Add(Me.ExtraSubPanel)
        Me.ExtraOptionsPanel.Controls.Add(Me.ExtraLabel)
        Me.ExtraOptionsPanel.Controls.Add(Me.ExtraSpinBox)
        Me.ExtraOptionsPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1194), ConstantTable2.ConstantHashValue(9))
        Me.ExtraOptionsPanel.Name = StringTable.GetText(2290988)
        Me.ExtraOptionsPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(529), ConstantTable2.ConstantHashValue(109))
        Me.ExtraOptionsPanel.TabIndex = ConstantTable2.ConstantHashValue(8)
        '
        'ExtraOptionBox
        '
        Me.ExtraOptionBox.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ExtraOptionBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(4))
        Me.ExtraOptionBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.ExtraOptionBox.Name = StringTable.GetText(2304174)
        Me.ExtraOptionBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1000), ConstantTable2.ConstantHashValue(65))
        Me.ExtraOptionBox.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.ExtraOptionBox.Tag = StringTable.GetText(2304247)
        Me.ExtraOptionBox.Text = StringTable.GetText(2260511)
        Me.ExtraOptionBox.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'ExtraSubPanel
        '
        Me.ExtraSubPanel.Controls.Add(Me.ExtraSplitButton)
        Me.ExtraSubPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(12))
        Me.ExtraSubPanel.Name = StringTable.GetText(2289489)
        Me.ExtraSubPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(103), ConstantTable2.ConstantHashValue(23))
        Me.ExtraSubPanel.TabIndex = ConstantTable2.ConstantHashValue(2)
        '
        'ExtraSplitButton
        '
        Me.ExtraSplitButton.AnimationSpeed = ConstantTable2.ConstantHashValue(0)
        Me.ExtraSplitButton.ButtonCount = ConstantTable2.ConstantHashValue(20)
        Me.ExtraSplitButton.ButtonHeight = ConstantTable2.ConstantHashValue(107)
        Me.ExtraSplitButton.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.ExtraSplitButton.ButtonWidth = ConstantTable2.ConstantHashValue(107)
        Me.ExtraSplitButton.ColumnCount = ConstantTable2.ConstantHashValue(25)
        Me.ExtraSplitButton.CustomButtonShow = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ExtraSplitButton.CustomButtonText = StringTable.GetText(2287653)
        Me.ExtraSplitButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.ExtraSplitButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ExtraSplitButton.Name = StringTable.GetText(2287635)
        Me.ExtraSplitButton.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(0))
        Me.ExtraSplitButton.popupHelper = Nothing
        Me.ExtraSplitButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(258), ConstantTable2.ConstantHashValue(20))
        Me.ExtraSplitButton.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.ExtraSplitButton.Tag = StringTable.GetText(2258440)
        Me.ExtraSplitButton.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'ExtraLabel
        '
        Me.ExtraLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ExtraLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(614), ConstantTable2.ConstantHashValue(3))
        Me.ExtraLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ExtraLabel.Name = StringTable.GetText(2288096)
        Me.ExtraLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(45), ConstantTable2.ConstantHashValue(26))
        Me.ExtraLabel.TabIndex = ConstantTable2.ConstantHashValue(7)
        Me.ExtraLabel.Text = StringTable.GetText(2247404)
        '
        'ExtraSpinBox
        '
        Me.ExtraSpinBox.Increment = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, 0})
        Me.ExtraSpinBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1304), ConstantTable2.ConstantHashValue(25))
        Me.ExtraSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ExtraSpinBox.Name = StringTable.GetText(2288249)
        Me.ExtraSpinBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(87))
        Me.ExtraSpinBox.TabIndex = ConstantTable2.ConstantHashValue(15)
        Me.ExtraSpinBox.Tag = StringTable.GetText(2258442)
        '
        'LowerButtonPanel
        '
        Me.LowerButtonPanel.Controls.Add(Me.LowerOptionBox)
        Me.LowerButtonPanel.Controls.Add(Me.LowerSplitButton)
        Me.LowerButtonPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(810))
        Me.LowerButtonPanel.Name = StringTable.GetText(2273176)
        Me.LowerButtonPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(107))
        Me.LowerButtonPanel.TabIndex = ConstantTable2.ConstantHashValue(4)
        '
        'LowerOptionBox
        '
        Me.LowerOptionBox.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.LowerOptionBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(15))
        Me.LowerOptionBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.LowerOptionBox.Name = StringTable.GetText(2270280)
        Me.LowerOptionBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1000), ConstantTable2.ConstantHashValue(65))
        Me.LowerOptionBox.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.LowerOptionBox.Tag = StringTable.GetText(2260505)
        Me.LowerOptionBox.Text = StringTable.GetText(2260511)
        Me.LowerOptionBox.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'LowerSplitButton
        '
        Me.LowerSplitButton.AnimationSpeed = ConstantTable2.ConstantHashValue(0)
        Me.LowerSplitButton.ButtonCount = ConstantTable2.ConstantHashValue(206)
        Me.LowerSplitButton.ButtonHeight = ConstantTable2.ConstantHashValue(0)
        Me.LowerSplitButton.ButtonTextColor = System.Drawing.Color.DarkBlue
        Me.LowerSplitButton.ButtonWidth = ConstantTable2.ConstantHashValue(0)
        Me.LowerSplitButton.ColumnCount = ConstantTable2.ConstantHashValue(4)
        Me.LowerSplitButton.CustomButtonShow = ConstantTable2.ConstantHashValue(1) <> 0
        Me.LowerSplitButton.CustomButtonText = StringTable.GetText(2260482)
        Me.LowerSplitButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(845), ConstantTable2.ConstantHashValue(166))
        Me.LowerSplitButton.ImageAlign = CType(ConstantTable2.ConstantHashValue(26), System.Drawing.ContentAlignment)
        Me.LowerSplitButton.LabelBackgroundColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(887), ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(2610))
        Me.LowerSplitButton.LabelForeColor = System.Drawing.Color.DarkBlue
        Me.LowerSplitButton.LabelLayoutString = StringTable.GetText(2260584)
        Me.LowerSplitButton.LabelTextString = StringTable.GetText(2260588)
        Me.LowerSplitButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.LowerSplitButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.LowerSplitButton.Name = StringTable.GetText(2269856)
        Me.LowerSplitButton.popupHelper = Nothing
        Me.LowerSplitButton.SeparatorColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(887), ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(2610))
        Me.LowerSplitButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(30))
        Me.LowerSplitButton.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.LowerSplitButton.Tag = StringTable.GetText(2259723)
        Me.LowerSplitButton.TextAlign = CType(ConstantTable2.ConstantHashValue(92), System.Drawing.ContentAlignment)
        Me.LowerSplitButton.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'ComboSectionPanel
        '
        Me.ComboSectionPanel.Controls.Add(Me.SeriesCombo)
        Me.ComboSectionPanel.Controls.Add(Me.SeriesLabel)
        Me.ComboSectionPanel.Dock = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.DockStyle)
        Me.ComboSectionPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(41))
        Me.ComboSectionPanel.Name = StringTable.GetText(2258317)
        Me.ComboSectionPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(147))
        Me.ComboSectionPanel.TabIndex = ConstantTable2.ConstantHashValue(0)
        '
        'SeriesCombo
        '
        Me.SeriesCombo.DropDownStyle = CType(ConstantTable2.ConstantHashValue(2), System.Windows.Forms.ComboBoxStyle)
        Me.SeriesCombo.FormattingEnabled = ConstantTable2.ConstantHashValue(1) <> 0
        Me.SeriesCombo.Items.AddRange(New Object() {StringTable.GetText(2258311), StringTable.GetText(2258422), StringTable.GetText(2255527), StringTable.GetText(2235853), StringTable.GetText(2258489), StringTable.GetText(2258486), StringTable.GetText(2258440), StringTable.GetText(2258442), StringTable.GetText(2255652), StringTable.GetText(2258436), StringTable.GetText(2258531), StringTable.GetText(2258676), StringTable.GetText(2258775), StringTable.GetText(2258757), StringTable.GetText(2258848), StringTable.GetText(2258847), StringTable.GetText(2258817), StringTable.GetText(2258929)})
        Me.SeriesCombo.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(204), ConstantTable2.ConstantHashValue(24))
        Me.SeriesCombo.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.SeriesCombo.Name = StringTable.GetText(2258905)
        Me.SeriesCombo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(87))
        Me.SeriesCombo.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.SeriesCombo.Tag = StringTable.GetText(2258489)
        '
        'SeriesLabel
        '
        Me.SeriesLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.SeriesLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(3))
        Me.SeriesLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.SeriesLabel.Name = StringTable.GetText(2256944)
        Me.SeriesLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(5), ConstantTable2.ConstantHashValue(26))
        Me.SeriesLabel.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.SeriesLabel.Text = StringTable.GetText(2256969)
        '
        'SectionHeading
        '
        Me.SectionHeading.Dock = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.DockStyle)
        Me.SectionHeading.LabelText = StringTable.GetText(2257066)
        Me.SectionHeading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.SectionHeading.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.SectionHeading.Name = StringTable.GetText(2257042)
        Me.SectionHeading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(41))
        Me.SectionHeading.TabIndex = ConstantTable2.ConstantHashValue(0)
        '
        'StylePanel
        '
        Me.StylePanel.Controls.Add(Me.StyleInnerPanel)
        Me.StylePanel.Controls.Add(Me.StyleCheck)
        Me.StylePanel.Controls.Add(Me.StyleButtonPanel)
        Me.StylePanel.Controls.Add(Me.StyleCheckB)
        Me.StylePanel.Controls.Add(Me.StyleHeading)
        Me.StylePanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(39))
        Me.StylePanel.Name = StringTable.GetText(2257193)
        Me.StylePanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(810))
        Me.StylePanel.TabIndex = ConstantTable2.ConstantHashValue(2)
        '
        'StyleInnerPanel
        '
        Me.StyleInnerPanel.Controls.Add(Me.StyleSplit)
        Me.StyleInnerPanel.Controls.Add(Me.StyleLabel)
        Me.StyleInnerPanel.Controls.Add(Me.StyleSpin)
        Me.StyleInnerPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(107))
        Me.StyleInnerPanel.Name = StringTable.GetText(2307694)
        Me.StyleInnerPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3197), ConstantTable2.ConstantHashValue(21))
        Me.StyleInnerPanel.TabIndex = ConstantTable2.ConstantHashValue(2)
        '
        'StyleSplit
        '
        Me.StyleSplit.AnimationSpeed = ConstantTable2.ConstantHashValue(0)
        Me.StyleSplit.ButtonCount = ConstantTable2.ConstantHashValue(20)
        Me.StyleSplit.ButtonHeight = ConstantTable2.ConstantHashValue(107)
        Me.StyleSplit.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.StyleSplit.ButtonWidth = ConstantTable2.ConstantHashValue(107)
        Me.StyleSplit.ColumnCount = ConstantTable2.ConstantHashValue(25)
        Me.StyleSplit.CustomButtonShow = ConstantTable2.ConstantHashValue(1) <> 0
        Me.StyleSplit.CustomButtonText = StringTable.GetText(2287653)
        Me.StyleSplit.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.StyleSplit.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.StyleSplit.Name = StringTable.GetText(2307741)
        Me.StyleSplit.popupHelper = Nothing
        Me.StyleSplit.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(258), ConstantTable2.ConstantHashValue(20))
        Me.StyleSplit.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.StyleSplit.Tag = StringTable.GetText(2258440)
        Me.StyleSplit.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'StyleLabel
        '
        Me.StyleLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.StyleLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(248), ConstantTable2.ConstantHashValue(25))
        Me.StyleLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.StyleLabel.Name = StringTable.GetText(2307714)
        Me.StyleLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(45), ConstantTable2.ConstantHashValue(26))
        Me.StyleLabel.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.StyleLabel.Text = StringTable.GetText(2247404)
        '
        'StyleSpin
        '
        Me.StyleSpin.Increment = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, 0})
        Me.StyleSpin.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(6))
        Me.StyleSpin.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.StyleSpin.Name = StringTable.GetText(2307829)
        Me.StyleSpin.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(87))
        Me.StyleSpin.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.StyleSpin.Tag = StringTable.GetText(2258442)
        '
        'StyleCheck
        '
        Me.StyleCheck.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.StyleCheck.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(21))
        Me.StyleCheck.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.StyleCheck.Name = StringTable.GetText(2294406)
        Me.StyleCheck.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(109), ConstantTable2.ConstantHashValue(65))
        Me.StyleCheck.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.StyleCheck.Tag = StringTable.GetText(2258486)
        Me.StyleCheck.Text = StringTable.GetText(2293497)
        Me.StyleCheck.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'StyleButtonPanel
        '
        Me.StyleButtonPanel.Controls.Add(Me.StyleButtonSplit)
        Me.StyleButtonPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(199))
        Me.StyleButtonPanel.Name = StringTable.GetText(2294650)
        Me.StyleButtonPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(76), ConstantTable2.ConstantHashValue(107))
        Me.StyleButtonPanel.TabIndex = ConstantTable2.ConstantHashValue(7)
        '
        'StyleButtonSplit
        '
        Me.StyleButtonSplit.AnimationSpeed = ConstantTable2.ConstantHashValue(0)
        Me.StyleButtonSplit.ButtonCount = ConstantTable2.ConstantHashValue(206)
        Me.StyleButtonSplit.ButtonHeight = ConstantTable2.ConstantHashValue(0)
        Me.StyleButtonSplit.ButtonTextColor = System.Drawing.Color.DarkBlue
        Me.StyleButtonSplit.ButtonWidth = ConstantTable2.ConstantHashValue(0)
        Me.StyleButtonSplit.ColumnCount = ConstantTable2.ConstantHashValue(4)
        Me.StyleButtonSplit.CustomButtonShow = ConstantTable2.ConstantHashValue(1) <> 0
        Me.StyleButtonSplit.CustomButtonText = StringTable.GetText(2260482)
        Me.StyleButtonSplit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(845), ConstantTable2.ConstantHashValue(166))
        Me.StyleButtonSplit.ImageAlign = CType(ConstantTable2.ConstantHashValue(26), System.Drawing.ContentAlignment)
        Me.StyleButtonSplit.LabelBackgroundColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(887), ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(2610))
        Me.StyleButtonSplit.LabelForeColor = System.Drawing.Color.DarkBlue
        Me.StyleButtonSplit.LabelLayoutString = StringTable.GetText(2260584)
        Me.StyleButtonSplit.LabelTextString = StringTable.GetText(2260588)
        Me.StyleButtonSplit.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.StyleButtonSplit.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.StyleButtonSplit.Name = StringTable.GetText(2300378)
        Me.StyleButtonSplit.popupHelper = Nothing
        Me.StyleButtonSplit.SeparatorColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(887), ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(2610))
        Me.StyleButtonSplit.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(30))
        Me.StyleButtonSplit.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.StyleButtonSplit.Tag = StringTable.GetText(2258436)
        Me.StyleButtonSplit.TextAlign = CType(ConstantTable2.ConstantHashValue(92), System.Drawing.ContentAlignment)
        Me.StyleButtonSplit.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'StyleCheckB
        '
        Me.StyleCheckB.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.StyleCheckB.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(141))
        Me.StyleCheckB.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.StyleCheckB.Name = StringTable.GetText(2255668)
        Me.StyleCheckB.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(251), ConstantTable2.ConstantHashValue(65))
        Me.StyleCheckB.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.StyleCheckB.Tag = StringTable.GetText(2255652)
        Me.StyleCheckB.Text = StringTable.GetText(2255627)
        Me.StyleCheckB.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'StyleHeading
        '
        Me.StyleHeading.Dock = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.DockStyle)
        Me.StyleHeading.LabelText = StringTable.GetText(2255723)
        Me.StyleHeading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.StyleHeading.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.StyleHeading.Name = StringTable.GetText(2255698)
        Me.StyleHeading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(41))
        Me.StyleHeading.TabIndex = ConstantTable2.ConstantHashValue(0)
        '
        'MainContentPanel
        '
        Me.MainContentPanel.Controls.Add(Me.StyleComboLabel)
        Me.MainContentPanel.Controls.Add(Me.StyleCombo)
        Me.MainContentPanel.Controls.Add(Me.ColorLabel)
        Me.MainContentPanel.Controls.Add(Me.MarkerSpinBox)
        Me.MainContentPanel.Controls.Add(Me.MarkerLabel)
        Me.MainContentPanel.Controls.Add(Me.ColorHeading)
        Me.MainContentPanel.Controls.Add(Me.WidthSpinBox)
        Me.MainContentPanel.Controls.Add(Me.DepthLabel)
        Me.MainContentPanel.Controls.Add(Me.SizeSpinBox)
        Me.MainContentPanel.Controls.Add(Me.WidthLabel)
        Me.MainContentPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.MainContentPanel.Name = StringTable.GetText(2254056)
        Me.MainContentPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(335))
        Me.MainContentPanel.TabIndex = ConstantTable2.ConstantHashValue(1)
        '
        'StyleComboLabel
        '
        Me.StyleComboLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.StyleComboLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(956), ConstantTable2.ConstantHashValue(46))
        Me.StyleComboLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.StyleComboLabel.Name = StringTable.GetText(2254241)
        Me.StyleComboLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(5), ConstantTable2.ConstantHashValue(26))
        Me.StyleComboLabel.TabIndex = ConstantTable2.ConstantHashValue(24)
        Me.StyleComboLabel.Text = StringTable.GetText(2260425)
        '
        'StyleCombo
        '
        Me.StyleCombo.DropDownStyle = CType(ConstantTable2.ConstantHashValue(2), System.Windows.Forms.ComboBoxStyle)
        Me.StyleCombo.FormattingEnabled = ConstantTable2.ConstantHashValue(1) <> 0
        Me.StyleCombo.Items.AddRange(New Object() {StringTable.GetText(2258311), StringTable.GetText(2258422), StringTable.GetText(2255527), StringTable.GetText(2235853), StringTable.GetText(2258489), StringTable.GetText(2258486), StringTable.GetText(2258440), StringTable.GetText(2258442), StringTable.GetText(2255652), StringTable.GetText(2258436), StringTable.GetText(2258531), StringTable.GetText(2258676), StringTable.GetText(2258775), StringTable.GetText(2258757), StringTable.GetText(2258848), StringTable.GetText(2258847), StringTable.GetText(2258817), StringTable.GetText(2258929)})
        Me.StyleCombo.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(164), ConstantTable2.ConstantHashValue(102))
        Me.StyleCombo.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.StyleCombo.Name = StringTable.GetText(2289312)
        Me.StyleCombo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(221), ConstantTable2.ConstantHashValue(87))
        Me.StyleCombo.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.StyleCombo.Tag = StringTable.GetText(2258422)
        '
        'ColorLabel
        '
        Me.ColorLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ColorLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(112))
        Me.ColorLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ColorLabel.Name = StringTable.GetText(2289525)
        Me.ColorLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(170), ConstantTable2.ConstantHashValue(26))
        Me.ColorLabel.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.ColorLabel.Text = StringTable.GetText(2289282)
        '
        'MarkerSpinBox
        '
        Me.MarkerSpinBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(50), ConstantTable2.ConstantHashValue(47))
        Me.MarkerSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerSpinBox.Maximum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(158), 0, 0, 0})
        Me.MarkerSpinBox.Name = StringTable.GetText(2289225)
        Me.MarkerSpinBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(109), ConstantTable2.ConstantHashValue(87))
        Me.MarkerSpinBox.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.MarkerSpinBox.Tag = StringTable.GetText(2235853)
        Me.MarkerSpinBox.Value = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, 0})
        '
        'MarkerLabel
        '
        Me.MarkerLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.MarkerLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(37), ConstantTable2.ConstantHashValue(46))
        Me.MarkerLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MarkerLabel.Name = StringTable.GetText(2289354)
        Me.MarkerLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(113), ConstantTable2.ConstantHashValue(26))
        Me.MarkerLabel.TabIndex = ConstantTable2.ConstantHashValue(8)
        Me.MarkerLabel.Text = StringTable.GetText(2289369)
        '
        'ColorHeading
        '
        Me.ColorHeading.Dock = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.DockStyle)
        Me.ColorHeading.LabelText = StringTable.GetText(2289270)
        Me.ColorHeading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.ColorHeading.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2))
        Me.ColorHeading.Name = StringTable.GetText(2289399)
        Me.ColorHeading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(41))
        Me.ColorHeading.TabIndex = ConstantTable2.ConstantHashValue(0)
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(307), ConstantTable2.ConstantHashValue(47))
        Me.WidthSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.WidthSpinBox.Maximum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(158), 0, 0, 0})
        Me.WidthSpinBox.Name = StringTable.GetText(2237042)
        Me.WidthSpinBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(109), ConstantTable2.ConstantHashValue(87))
        Me.WidthSpinBox.TabIndex = ConstantTable2.ConstantHashValue(7)
        Me.WidthSpinBox.Tag = StringTable.GetText(2235853)
        Me.WidthSpinBox.Value = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(15), 0, 0, 0})
        '
        'DepthLabel
        '
        Me.DepthLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.DepthLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(146))
        Me.DepthLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.DepthLabel.Name = StringTable.GetText(2235917)
        Me.DepthLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(26))
        Me.DepthLabel.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.DepthLabel.Text = StringTable.GetText(2255432)
        '
        'SizeSpinBox
        '
        Me.SizeSpinBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(821), ConstantTable2.ConstantHashValue(91))
        Me.SizeSpinBox.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.SizeSpinBox.Maximum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(158), 0, 0, 0})
        Me.SizeSpinBox.Minimum = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(4), 0, 0, 0})
        Me.SizeSpinBox.Name = StringTable.GetText(2255548)
        Me.SizeSpinBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(258), ConstantTable2.ConstantHashValue(87))
        Me.SizeSpinBox.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.SizeSpinBox.Tag = StringTable.GetText(2255527)
        Me.SizeSpinBox.Value = New Decimal(New Integer() {ConstantTable2.ConstantHashValue(89), 0, 0, 0})
        '
        'WidthLabel
        '
        Me.WidthLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.WidthLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(46))
        Me.WidthLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.WidthLabel.Name = StringTable.GetText(2255500)
        Me.WidthLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(82), ConstantTable2.ConstantHashValue(26))
        Me.WidthLabel.TabIndex = ConstantTable2.ConstantHashValue(15)
        Me.WidthLabel.Text = StringTable.GetText(2255606)
        '
        'BlueBorderBody
        '
        Me.BlueBorderBody.Controls.Add(Me.NotesPanel)
        Me.BlueBorderBody.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.BlueBorderBody.Name = StringTable.GetText(2255571)
        Me.BlueBorderBody.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(1))
        Me.BlueBorderBody.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1495), ConstantTable2.ConstantHashValue(3172))
        Me.BlueBorderBody.TabIndex = ConstantTable2.ConstantHashValue(12)
        '
        'NotesPanel
        '
        Me.NotesPanel.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(2610), ConstantTable2.ConstantHashValue(2610), ConstantTable2.ConstantHashValue(2610))
        Me.NotesPanel.Controls.Add(Me.RichTextBox_Notes)
        Me.NotesPanel.Dock = CType(ConstantTable2.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.NotesPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
        Me.NotesPanel.Name = StringTable.GetText(2264381)
        Me.NotesPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.NotesPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(984), ConstantTable2.ConstantHashValue(2602))
        Me.NotesPanel.TabIndex = ConstantTable2.ConstantHashValue(1)
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(2610), ConstantTable2.ConstantHashValue(2610), ConstantTable2.ConstantHashValue(2610))
        Me.RichTextBox_Notes.BorderStyle = CType(ConstantTable2.ConstantHashValue(0), System.Windows.Forms.BorderStyle)
        Me.RichTextBox_Notes.DetectUrls = ConstantTable2.ConstantHashValue(0) <> 0
        Me.RichTextBox_Notes.Dock = CType(ConstantTable2.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(15))
        Me.RichTextBox_Notes.Name = StringTable.GetText(2288896)
        Me.RichTextBox_Notes.ReadOnly = ConstantTable2.ConstantHashValue(1) <> 0
        Me.RichTextBox_Notes.ScrollBars = CType(ConstantTable2.ConstantHashValue(2), System.Windows.Forms.RichTextBoxScrollBars)
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(732), ConstantTable2.ConstantHashValue(3176))
        Me.RichTextBox_Notes.TabIndex = ConstantTable2.ConstantHashValue(0)
        Me.RichTextBox_Notes.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        Me.RichTextBox_Notes.Text = ""
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.BottomButtonOne)
        Me.BottomPanel.Controls.Add(Me.BottomButtonTwo)
        Me.BottomPanel.Dock = CType(ConstantTable2.ConstantHashValue(2), System.Windows.Forms.DockStyle)
        Me.BottomPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(3177))
        Me.BottomPanel.Name = StringTable.GetText(2289000)
        Me.BottomPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3172), ConstantTable2.ConstantHashValue(108))
        Me.BottomPanel.TabIndex = ConstantTable2.ConstantHashValue(1)
        '
        'BottomButtonOne
        '
        Me.BottomButtonOne.Anchor = CType(ConstantTable2.ConstantHashValue(4), System.Windows.Forms.AnchorStyles)
        Me.BottomButtonOne.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(3178), ConstantTable2.ConstantHashValue(15))
        Me.BottomButtonOne.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.BottomButtonOne.Name = StringTable.GetText(2288977)
        Me.BottomButtonOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(19))
        Me.BottomButtonOne.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.BottomButtonOne.Text = StringTable.GetText(2289140)
        Me.BottomButtonOne.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'BottomButtonTwo
        '
        Me.BottomButtonTwo.Anchor = CType(ConstantTable2.ConstantHashValue(4), System.Windows.Forms.AnchorStyles)
        Me.BottomButtonTwo.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(3179), ConstantTable2.ConstantHashValue(15))
        Me.BottomButtonTwo.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.BottomButtonTwo.Name = StringTable.GetText(2289276)
        Me.BottomButtonTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(19))
        Me.BottomButtonTwo.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.BottomButtonTwo.Text = StringTable.GetText(2258299)
        Me.BottomButtonTwo.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'BorderBoxFrm
        '
        Me.AutoScaleMode = CType(ConstantTable2.ConstantHashValue(0), System.Windows.Forms.AutoScaleMode)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3171), ConstantTable2.ConstantHashValue(1008))
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = ConstantTable2.ConstantHashValue(0) <> 0
        Me.MinimizeBox = ConstantTable2.ConstantHashValue(0) <> 0
        Me.Name = StringTable.GetText(2258331)
        Me.ShowIcon = ConstantTable2.ConstantHashValue(0) <> 0
        Me.ShowInTaskbar = ConstantTable2.ConstantHashValue(0) <> 0
        Me.StartPosition = CType(ConstantTable2.ConstantHashValue(7), System.Windows.Forms.FormStartPosition)
        Me.Text = StringTable.GetText(2258331)
        Me.FormBackPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.MainSplitContainer.Panel1.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.MainSplitContainer.Panel2.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.BlueBorderPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.ScrollHostPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.ScrollContentPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.MarkerPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.MarkerPanel.PerformLayout()
        Me.MarkerSizePanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.MarkerSizePanel.PerformLayout()
        CType(Me.MarkerSizeSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarkerStyleSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AxisDetailPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.AxisDetailPanel.PerformLayout()
        CType(Me.MarkerMinSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarkerMaxSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LowerSectionPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.LeftSectionPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.LeftSectionPanel.PerformLayout()
        Me.RightPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.RightPanel.PerformLayout()
        CType(Me.AxisLimitSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxisSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtraSubSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ButtonRowPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.ButtonRowPanel.PerformLayout()
        Me.TopOptionPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.TopOptionPanel.PerformLayout()
        Me.ExtraOptionsPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.ExtraOptionsPanel.PerformLayout()
        Me.ExtraSubPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        CType(Me.ExtraSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LowerButtonPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.LowerButtonPanel.PerformLayout()
        Me.ComboSectionPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.ComboSectionPanel.PerformLayout()
        Me.StylePanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.StylePanel.PerformLayout()
        Me.StyleInnerPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.StyleInnerPanel.PerformLayout()
        CType(Me.StyleSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StyleButtonPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.MainContentPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.MainContentPanel.PerformLayout()
        CType(Me.MarkerSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BlueBorderBody.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.NotesPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.BottomPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)

    End Sub

    Friend WithEvents FormBackPanel As PanelFormBack
    Friend WithEvents BlueBorderPanel As PanelBlueBorder
    Friend WithEvents ScrollHostPanel As PanelNC
    Friend WithEvents ScrollContentPanel As PanelNC
    Friend WithEvents BottomPanel As PanelNC
    Friend WithEvents BottomButtonOne As ButtonNC
    Friend WithEvents BottomButtonTwo As ButtonNC
    Friend WithEvents LowerSectionPanel As PanelNC
    Friend WithEvents SizeSpinBox As SpinBoxNC
    Friend WithEvents SectionHeading As HeadingUnderline
    Friend WithEvents DepthLabel As LabelNC
    Friend WithEvents ExtraOptionsPanel As PanelNC
    Friend WithEvents ExtraSplitButton As SplitButton
    Friend WithEvents ExtraLabel As LabelNC
    Friend WithEvents ExtraSpinBox As SpinBoxNC
    Friend WithEvents SideCheckBoxA As CheckBoxNC
    Friend WithEvents ButtonRowPanel As PanelNC
    Friend WithEvents ButtonRowSplit As SplitButton
    Friend WithEvents OptionCheckB As CheckBoxNC
    Friend WithEvents LowerButtonPanel As PanelNC
    Friend WithEvents LowerSplitButton As SplitButton
    Friend WithEvents OptionCheckC As CheckBoxNC
    Friend WithEvents AxisLabel As LabelNC
    Friend WithEvents AxisSpinBox As SpinBoxNC
    Friend WithEvents Label2 As LabelNC
    Friend WithEvents AxisLimitSpinBox As SpinBoxNC
    Friend WithEvents AxisDetailPanel As PanelNC
    Friend WithEvents DetailCheckBox As CheckBoxNC
    Friend WithEvents TopOptionPanel As PanelNC
    Friend WithEvents TopOptionSplit As SplitButton
    Friend WithEvents TopOptionCheck As CheckBoxNC
    Friend WithEvents WidthSpinBox As SpinBoxNC
    Friend WithEvents WidthLabel As LabelNC
    Friend WithEvents MarkerSpinBox As SpinBoxNC
    Friend WithEvents MarkerLabel As LabelNC
    Friend WithEvents MarkerPanel As PanelNC
    Friend WithEvents MarkerHeading As HeadingUnderline
    Friend WithEvents MarkerMinSpin As SpinBoxNC
    Friend WithEvents MarkerMinLabel As LabelNC
    Friend WithEvents MarkerMaxLabel As LabelNC
    Friend WithEvents MarkerSplit As SplitButton
    Friend WithEvents MarkerMaxSpin As SpinBoxNC
    Friend WithEvents MarkerCheck As CheckBoxNC
    Friend WithEvents MarkerSizePanel As PanelNC
    Friend WithEvents MarkerSizeSpin As SpinBoxNC
    Friend WithEvents MarkerSizeLabel As LabelNC
    Friend WithEvents MarkerStyleLabel As LabelNC
    Friend WithEvents MarkerStyleSplit As SplitButton
    Friend WithEvents MarkerStyleSpin As SpinBoxNC
    Friend WithEvents ExtraSubPanel As PanelNC
    Friend WithEvents ExtraSubSpin As SpinBoxNC
    Friend WithEvents SectionCaption As LabelNC
    Friend WithEvents MainContentPanel As PanelNC
    Friend WithEvents ColorLabel As LabelNC
    Friend WithEvents ColorHeading As HeadingUnderline
    Friend WithEvents StylePanel As PanelNC
    Friend WithEvents StyleInnerPanel As PanelNC
    Friend WithEvents StyleSplit As SplitButton
    Friend WithEvents StyleLabel As LabelNC
    Friend WithEvents StyleSpin As SpinBoxNC
    Friend WithEvents StyleCheck As CheckBoxNC
    Friend WithEvents StyleButtonPanel As PanelNC
    Friend WithEvents StyleButtonSplit As SplitButton
    Friend WithEvents StyleCheckB As CheckBoxNC
    Friend WithEvents StyleHeading As HeadingUnderline
    Friend WithEvents RightPanel As PanelNC
    Friend WithEvents StyleCombo As ComboBoxNC
    Friend WithEvents StyleComboLabel As LabelNC
    Friend WithEvents TopOptionBox As CheckBoxNC
    Friend WithEvents LowerOptionBox As CheckBoxNC
    Friend WithEvents ExtraOptionBox As CheckBoxNC
    Friend WithEvents BottomOptionBox As CheckBoxNC
    Friend WithEvents SeriesCombo As ComboBoxNC
    Friend WithEvents SeriesLabel As LabelNC
    Friend WithEvents BlueBorderBody As PanelBlueBorder
    Friend WithEvents RichTextBox_Notes As RichTextBox
    Friend WithEvents MainSplitContainer As SplitContainer
    Friend WithEvents LeftSectionPanel As PanelNC
    Friend WithEvents ComboSectionPanel As PanelNC
    Friend WithEvents NotesPanel As PanelNC
End Class
