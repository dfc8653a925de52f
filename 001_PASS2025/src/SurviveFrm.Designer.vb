Partial Class SurviveFrm
    Inherits Form

    Friend WithEvents MainBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents ActionButton As GALVITRO2.ButtonNC
    Friend WithEvents ContentSplitter As SplitContainer
    Friend WithEvents ListBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ListPanel As GALVITRO2.PanelNC
    Friend WithEvents DetailPanel As GALVITRO2.PanelNC
    Friend WithEvents DetailBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SettingsTabs As GALVITRO2.TabControlNC
    Friend WithEvents SettingsTabPanel As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As RichTextBox
    Friend WithEvents NotesPanel As GALVITRO2.PanelNC
    Friend WithEvents SaveButton As GALVITRO2.ButtonOrange
    Friend WithEvents CancelButton As GALVITRO2.ButtonOrange
    Friend WithEvents HintToolTip As GALVITRO2.ToolTipNC
    Friend WithEvents GeneralTab As TabPage
    Friend WithEvents GeneralBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents GeneralPanel As GALVITRO2.PanelNC
    Friend WithEvents GeneralHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents GeneralHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents ChoicesHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents OptionOneRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents OptionTwoRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents OptionThreeRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents OptionFourRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents OptionsBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents OptionsHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents OptionsHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents OptionsCaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents TitleTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ValueTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ValueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ValuePanel As GALVITRO2.PanelNC
    Friend WithEvents ValueHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ValueHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents ValueInputBox As GALVITRO2.TextBoxNC
    Friend WithEvents TitleCaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents ValueCaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents LeftInputBox As GALVITRO2.TextBoxNC
    Friend WithEvents RightInputBox As GALVITRO2.TextBoxNC
    Friend WithEvents SecondTab As TabPage
    Friend WithEvents SecondBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SecondPanel As GALVITRO2.PanelNC
    Friend WithEvents SecondHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents SecondHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondFirstBox As GALVITRO2.TextBoxNC
    Friend WithEvents SecondFirstLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondSecondLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondSecondBox As GALVITRO2.TextBoxNC
    Friend WithEvents SecondThirdBox As GALVITRO2.TextBoxNC
    Friend WithEvents SecondFooterBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SecondFooterPanel As GALVITRO2.PanelNC
    Friend WithEvents SecondFooterHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents SecondFooterLabelOne As GALVITRO2.LabelNC
    Friend WithEvents SecondFooterLabelTwo As GALVITRO2.LabelNC
    Friend WithEvents SecondFooterBoxOne As GALVITRO2.TextBoxNC
    Friend WithEvents SecondFooterBoxTwo As GALVITRO2.TextBoxNC
    Friend WithEvents ThirdBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ThirdPanel As GALVITRO2.PanelNC
    Friend WithEvents ThirdHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ThirdHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents ThirdSecondHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.PanelBlueBorder_Outside = New GALVITRO2.PanelBlueBorder()
        Me.TabControlNC_Middle = New GALVITRO2.TabControlNC()
        Me.panelTabBody = New GALVITRO2.PanelNC()
        Me.PanelNC_NotesPanel = New GALVITRO2.PanelNC()
        Me.ButtonOrange_SaveNote = New GALVITRO2.ButtonOrange()
        Me.buttonOrangeCancel = New GALVITRO2.ButtonOrange()
        Me.TabPage_zPowerByN1 = New System.Windows.Forms.TabPage()
        Me.LabelNC_zSamples = New GALVITRO2.LabelNC()
        Me.PanelHeadingUnderlineTop_zAllocation = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.RadioButtonNC_Equal11 = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNC_Fixed = New GALVITRO2.RadioButtonNC()
        Me.RadioButtonNC_DesiredPower = New GALVITRO2.RadioButtonNC()
        Me.PanelNC_zAlpha_and_Test = New GALVITRO2.PanelNC()
        Me.PanelHeadingUnderlineTop_zPrimary_Parameters = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.LabelNC_zAlpha = New GALVITRO2.LabelNC()
        Me.labelSurveyQuestion2 = New GALVITRO2.LabelNC()
        Me.TextBoxNC_zAlpha = New GALVITRO2.TextBoxNC()
        Me.textBoxSurveyAnswer2 = New GALVITRO2.TextBoxNC()
        Me.PanelBlueBorder_zNullDatazWithOrWithout = New GALVITRO2.PanelBlueBorder()
        Me.PanelNC_zNullDatazWithOrWithout = New GALVITRO2.PanelNC()
        Me.headingUnderlineSection3Top = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.labelSection3Title = New GALVITRO2.LabelNC()
        Me.textBoxSection3Value = New GALVITRO2.TextBoxNC()
        Me.labelSection3Field1 = New GALVITRO2.LabelNC()
        Me.labelSection3Field2 = New GALVITRO2.LabelNC()
        Me.panelBlueBorderSection4 = New GALVITRO2.PanelBlueBorder()
        Me.panelSection4Content = New GALVITRO2.PanelNC()
        Me.headingUnderlineSection4Top = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.labelSection4Title = New GALVITRO2.LabelNC()
        Me.labelSection4Field1 = New GALVITRO2.LabelNC()
        Me.labelSection4Field2 = New GALVITRO2.LabelNC()
        Me.panelBlueBorderSection5 = New GALVITRO2.PanelBlueBorder()
        Me.panelSection5Content = New GALVITRO2.PanelNC()
        Me.headingUnderlineSection5Top = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.labelSection5Title = New GALVITRO2.LabelNC()
        Me.labelSection5Subtitle = New GALVITRO2.LabelNC()
        Me.panelBlueBorderSection6 = New GALVITRO2.PanelBlueBorder()
        Me.panelSection6Content = New GALVITRO2.PanelNC()
        Me.headingUnderlineSection6Top = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.labelSection6Title = New GALVITRO2.LabelNC()
        Me.headingUnderlineSection6Bottom = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.headingUnderlineSection7Top = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.headingUnderlineSection7Bottom = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.headingUnderlineSection7Middle = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.headingUnderlineSection8Top = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.headingUnderlineSection8Bottom = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.headingUnderlineSection8Middle = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.MainBackPanel = New GALVITRO2.PanelFormBack()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.ActionButton = New GALVITRO2.ButtonNC()
        Me.ContentSplitter = New System.Windows.Forms.SplitContainer()
        Me.ListBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ListPanel = New GALVITRO2.PanelNC()
        Me.DetailPanel = New GALVITRO2.PanelNC()
        Me.DetailBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SettingsTabs = New GALVITRO2.TabControlNC()
        Me.SettingsTabPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.NotesPanel = New GALVITRO2.PanelNC()
        Me.SaveButton = New GALVITRO2.ButtonOrange()
        Me.CancelButton = New GALVITRO2.ButtonOrange()
        Me.HintToolTip = New GALVITRO2.ToolTipNC()
        Me.GeneralTab = New System.Windows.Forms.TabPage()
        Me.GeneralBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.GeneralPanel = New GALVITRO2.PanelNC()
        Me.GeneralHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.GeneralHeadingLabel = New GALVITRO2.LabelNC()
        Me.ChoicesHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.OptionOneRadio = New GALVITRO2.RadioButtonNC()
        Me.OptionTwoRadio = New GALVITRO2.RadioButtonNC()
        Me.OptionThreeRadio = New GALVITRO2.RadioButtonNC()
        Me.OptionFourRadio = New GALVITRO2.RadioButtonNC()
        Me.OptionsBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.OptionsHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.OptionsHeadingLabel = New GALVITRO2.LabelNC()
        Me.OptionsCaptionLabel = New GALVITRO2.LabelNC()
        Me.TitleTextBox = New GALVITRO2.TextBoxNC()
        Me.ValueTextBox = New GALVITRO2.TextBoxNC()
        Me.ValueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ValuePanel = New GALVITRO2.PanelNC()
        Me.ValueHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ValueHeadingLabel = New GALVITRO2.LabelNC()
        Me.ValueInputBox = New GALVITRO2.TextBoxNC()
        Me.TitleCaptionLabel = New GALVITRO2.LabelNC()
        Me.ValueCaptionLabel = New GALVITRO2.LabelNC()
        Me.LeftInputBox = New GALVITRO2.TextBoxNC()
        Me.RightInputBox = New GALVITRO2.TextBoxNC()
        Me.SecondTab = New System.Windows.Forms.TabPage()
        Me.SecondBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SecondPanel = New GALVITRO2.PanelNC()
        Me.SecondHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.SecondHeadingLabel = New GALVITRO2.LabelNC()
        Me.SecondFirstBox = New GALVITRO2.TextBoxNC()
        Me.SecondFirstLabel = New GALVITRO2.LabelNC()
        Me.SecondSecondLabel = New GALVITRO2.LabelNC()
        Me.SecondSecondBox = New GALVITRO2.TextBoxNC()
        Me.SecondThirdBox = New GALVITRO2.TextBoxNC()
        Me.SecondFooterBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SecondFooterPanel = New GALVITRO2.PanelNC()
        Me.SecondFooterHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.SecondFooterLabelOne = New GALVITRO2.LabelNC()
        Me.SecondFooterLabelTwo = New GALVITRO2.LabelNC()
        Me.SecondFooterBoxOne = New GALVITRO2.TextBoxNC()
        Me.SecondFooterBoxTwo = New GALVITRO2.TextBoxNC()
        Me.ThirdBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ThirdPanel = New GALVITRO2.PanelNC()
        Me.ThirdHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ThirdHeadingLabel = New GALVITRO2.LabelNC()
        Me.ThirdSecondHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Option1 = New GALVITRO2.RadioButtonNC()
        Me.Option2 = New GALVITRO2.RadioButtonNC()
        Me.Option3 = New GALVITRO2.RadioButtonNC()
        Me.Option4 = New GALVITRO2.RadioButtonNC()
        Me.Label1 = New GALVITRO2.LabelNC()
        Me.Input1 = New GALVITRO2.TextBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.Input2 = New GALVITRO2.TextBoxNC()
        Me.Label3 = New GALVITRO2.LabelNC()
        Me.Input3 = New GALVITRO2.TextBoxNC()
        Me.Label4 = New GALVITRO2.LabelNC()
        Me.Label5 = New GALVITRO2.LabelNC()
        Me.Input4 = New GALVITRO2.TextBoxNC()
        Me.Input5 = New GALVITRO2.TextBoxNC()
        Me.Label6 = New GALVITRO2.LabelNC()
        Me.Input6 = New GALVITRO2.TextBoxNC()
        Me.Heading1 = New GALVITRO2.HeadingLine()
        Me.Label7 = New GALVITRO2.LabelNC()
        Me.Heading2 = New GALVITRO2.HeadingLine()
        Me.Page = New System.Windows.Forms.TabPage()
        Me.BluePanel1 = New GALVITRO2.PanelBlueBorder()
        Me.Panel1 = New GALVITRO2.PanelNC()
        Me.UnderlinePanel1 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label8 = New GALVITRO2.LabelNC()
        Me.Input7 = New GALVITRO2.TextBoxNC()
        Me.UnderlinePanel2 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label9 = New GALVITRO2.LabelNC()
        Me.Label10 = New GALVITRO2.LabelNC()
        Me.Input8 = New GALVITRO2.TextBoxNC()
        Me.Input9 = New GALVITRO2.TextBoxNC()
        Me.UnderlinePanel3 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Option5 = New GALVITRO2.RadioButtonNC()
        Me.Option6 = New GALVITRO2.RadioButtonNC()
        Me.ActionButton2 = New GALVITRO2.ButtonNC()
        Me.BluePanel2 = New GALVITRO2.PanelBlueBorder()
        Me.Panel2 = New GALVITRO2.PanelNC()
        Me.UnderlinePanel4 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label11 = New GALVITRO2.LabelNC()
        Me.Input10 = New GALVITRO2.TextBoxNC()
        Me.UnderlinePanel5 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label12 = New GALVITRO2.LabelNC()
        Me.Label13 = New GALVITRO2.LabelNC()
        Me.Input11 = New GALVITRO2.TextBoxNC()
        Me.Input12 = New GALVITRO2.TextBoxNC()
        Me.UnderlinePanel6 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Option7 = New GALVITRO2.RadioButtonNC()
        Me.Option8 = New GALVITRO2.RadioButtonNC()
        Me.Option9 = New GALVITRO2.RadioButtonNC()
        Me.Option10 = New GALVITRO2.RadioButtonNC()
        Me.Option11 = New GALVITRO2.RadioButtonNC()
        Me.Option12 = New GALVITRO2.RadioButtonNC()
        Me.ButtonClose = New GALVITRO2.ButtonOrange()
        Me.ButtonWorksheet = New GALVITRO2.ButtonOrange()
        Me.ButtonHelp = New GALVITRO2.ButtonOrange()
        Me.bhgx = New GALVITRO2.ButtonNC()
        Me.PanelBlueBorder_Outside.SuspendLayout()
        Me.TabControlNC_Middle.SuspendLayout()
        Me.panelTabBody.SuspendLayout()
        Me.PanelNC_NotesPanel.SuspendLayout()
        Me.TabPage_zPowerByN1.SuspendLayout()
        Me.PanelHeadingUnderlineTop_zAllocation.SuspendLayout()
        Me.PanelNC_zAlpha_and_Test.SuspendLayout()
        Me.PanelHeadingUnderlineTop_zPrimary_Parameters.SuspendLayout()
        Me.PanelBlueBorder_zNullDatazWithOrWithout.SuspendLayout()
        Me.PanelNC_zNullDatazWithOrWithout.SuspendLayout()
        Me.headingUnderlineSection3Top.SuspendLayout()
        Me.panelBlueBorderSection4.SuspendLayout()
        Me.panelSection4Content.SuspendLayout()
        Me.headingUnderlineSection4Top.SuspendLayout()
        Me.panelBlueBorderSection5.SuspendLayout()
        Me.panelSection5Content.SuspendLayout()
        Me.headingUnderlineSection5Top.SuspendLayout()
        Me.panelBlueBorderSection6.SuspendLayout()
        Me.panelSection6Content.SuspendLayout()
        Me.headingUnderlineSection6Top.SuspendLayout()
        Me.headingUnderlineSection7Top.SuspendLayout()
        Me.headingUnderlineSection7Bottom.SuspendLayout()
        Me.headingUnderlineSection8Top.SuspendLayout()
        Me.headingUnderlineSection8Bottom.SuspendLayout()
        Me.headingUnderlineSection8Middle.SuspendLayout()
        Me.MainBackPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        CType(Me.ContentSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentSplitter.Panel1.SuspendLayout()
        Me.ContentSplitter.Panel2.SuspendLayout()
        Me.ListBorderPanel.SuspendLayout()
        Me.ListPanel.SuspendLayout()
        Me.DetailBorderPanel.SuspendLayout()
        Me.SettingsTabs.SuspendLayout()
        Me.SettingsTabPanel.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        Me.GeneralBorderPanel.SuspendLayout()
        Me.GeneralPanel.SuspendLayout()
        Me.GeneralHeadingPanel.SuspendLayout()
        Me.ChoicesHeadingPanel.SuspendLayout()
        Me.OptionsBorderPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.OptionsHeadingPanel.SuspendLayout()
        Me.ValueBorderPanel.SuspendLayout()
        Me.ValuePanel.SuspendLayout()
        Me.ValueHeadingPanel.SuspendLayout()
        Me.SecondTab.SuspendLayout()
        Me.SecondBorderPanel.SuspendLayout()
        Me.SecondPanel.SuspendLayout()
        Me.SecondHeadingPanel.SuspendLayout()
        Me.SecondFooterBorderPanel.SuspendLayout()
        Me.SecondFooterPanel.SuspendLayout()
        Me.SecondFooterHeadingPanel.SuspendLayout()
        Me.ThirdBorderPanel.SuspendLayout()
        Me.ThirdPanel.SuspendLayout()
        Me.ThirdHeadingPanel.SuspendLayout()
        Me.ThirdSecondHeadingPanel.SuspendLayout()
        Me.Page.SuspendLayout()
        Me.BluePanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.UnderlinePanel1.SuspendLayout()
        Me.UnderlinePanel2.SuspendLayout()
        Me.UnderlinePanel3.SuspendLayout()
        Me.BluePanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.UnderlinePanel4.SuspendLayout()
        Me.UnderlinePanel5.SuspendLayout()
        Me.UnderlinePanel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBlueBorder_Outside
        '
        Me.PanelBlueBorder_Outside.Controls.Add(Me.panelTabBody)
        Me.PanelBlueBorder_Outside.Location = New System.Drawing.Point(8, 8)
        Me.PanelBlueBorder_Outside.Size = New System.Drawing.Size(376, 40)
        Me.PanelBlueBorder_Outside.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelBlueBorder_Outside.TabIndex = 0
        Me.PanelBlueBorder_Outside.Name = "PanelBlueBorder_Outside"
        '
        'TabControlNC_Middle
        '
        Me.TabControlNC_Middle.Controls.Add(Me.TabPage_zPowerByN1)
        Me.TabControlNC_Middle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlNC_Middle.Name = "TabControlNC_Middle"
        '
        'panelTabBody
        '
        Me.panelTabBody.Controls.Add(Me.PanelNC_NotesPanel)
        Me.panelTabBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelTabBody.TabIndex = 0
        Me.panelTabBody.Name = "panelTabBody"
        '
        'PanelNC_NotesPanel
        '
        Me.PanelNC_NotesPanel.Controls.Add(Me.LabelNC_zSamples)
        Me.PanelNC_NotesPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNC_NotesPanel.TabIndex = 0
        Me.PanelNC_NotesPanel.Name = "PanelNC_NotesPanel"
        '
        'ButtonOrange_SaveNote
        '
        Me.ButtonOrange_SaveNote.Location = New System.Drawing.Point(4, 4)
        Me.ButtonOrange_SaveNote.Size = New System.Drawing.Size(90, 26)
        Me.ButtonOrange_SaveNote.Name = "ButtonOrange_SaveNote"
        '
        'buttonOrangeCancel
        '
        Me.buttonOrangeCancel.Location = New System.Drawing.Point(98, 4)
        Me.buttonOrangeCancel.Size = New System.Drawing.Size(90, 26)
        Me.buttonOrangeCancel.Name = "buttonOrangeCancel"
        '
        'TabPage_zPowerByN1
        '
        Me.TabPage_zPowerByN1.Controls.Add(Me.SettingsTabs)
        Me.TabPage_zPowerByN1.Controls.Add(Me.PanelBlueBorder_Outside)
        Me.TabPage_zPowerByN1.Controls.Add(Me.PanelHeadingUnderlineTop_zAllocation)
        Me.TabPage_zPowerByN1.Controls.Add(Me.PanelNC_zAlpha_and_Test)
        Me.TabPage_zPowerByN1.Controls.Add(Me.PanelBlueBorder_zNullDatazWithOrWithout)
        Me.TabPage_zPowerByN1.Controls.Add(Me.panelBlueBorderSection4)
        Me.TabPage_zPowerByN1.Controls.Add(Me.panelBlueBorderSection5)
        Me.TabPage_zPowerByN1.Controls.Add(Me.panelBlueBorderSection6)
        Me.TabPage_zPowerByN1.Controls.Add(Me.headingUnderlineSection6Bottom)
        Me.TabPage_zPowerByN1.AutoScroll = True
        Me.TabPage_zPowerByN1.BackColor = System.Drawing.Color.White
        Me.TabPage_zPowerByN1.UseVisualStyleBackColor = False
        Me.TabPage_zPowerByN1.Name = "TabPage_zPowerByN1"
        '
        'LabelNC_zSamples
        '
        Me.LabelNC_zSamples.Location = New System.Drawing.Point(8, 6)
        Me.LabelNC_zSamples.Size = New System.Drawing.Size(180, 20)
        Me.LabelNC_zSamples.TabIndex = 0
        Me.LabelNC_zSamples.Name = "LabelNC_zSamples"
        '
        'PanelHeadingUnderlineTop_zAllocation
        '
        Me.PanelHeadingUnderlineTop_zAllocation.Controls.Add(Me.RadioButtonNC_Equal11)
        Me.PanelHeadingUnderlineTop_zAllocation.Controls.Add(Me.RadioButtonNC_Fixed)
        Me.PanelHeadingUnderlineTop_zAllocation.Controls.Add(Me.RadioButtonNC_DesiredPower)
        Me.PanelHeadingUnderlineTop_zAllocation.Location = New System.Drawing.Point(8, 54)
        Me.PanelHeadingUnderlineTop_zAllocation.Size = New System.Drawing.Size(376, 88)
        Me.PanelHeadingUnderlineTop_zAllocation.TabIndex = 1
        Me.PanelHeadingUnderlineTop_zAllocation.Name = "PanelHeadingUnderlineTop_zAllocation"
        '
        'RadioButtonNC_Equal11
        '
        Me.RadioButtonNC_Equal11.Location = New System.Drawing.Point(8, 24)
        Me.RadioButtonNC_Equal11.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNC_Equal11.TabIndex = 0
        Me.RadioButtonNC_Equal11.Name = "RadioButtonNC_Equal11"
        '
        'RadioButtonNC_Fixed
        '
        Me.RadioButtonNC_Fixed.Location = New System.Drawing.Point(196, 24)
        Me.RadioButtonNC_Fixed.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNC_Fixed.TabIndex = 1
        Me.RadioButtonNC_Fixed.Name = "RadioButtonNC_Fixed"
        '
        'RadioButtonNC_DesiredPower
        '
        Me.RadioButtonNC_DesiredPower.Location = New System.Drawing.Point(8, 52)
        Me.RadioButtonNC_DesiredPower.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonNC_DesiredPower.TabIndex = 2
        Me.RadioButtonNC_DesiredPower.Name = "RadioButtonNC_DesiredPower"
        '
        'PanelNC_zAlpha_and_Test
        '
        Me.PanelNC_zAlpha_and_Test.Controls.Add(Me.PanelHeadingUnderlineTop_zPrimary_Parameters)
        Me.PanelNC_zAlpha_and_Test.Location = New System.Drawing.Point(8, 148)
        Me.PanelNC_zAlpha_and_Test.Size = New System.Drawing.Size(376, 86)
        Me.PanelNC_zAlpha_and_Test.TabIndex = 2
        Me.PanelNC_zAlpha_and_Test.Name = "PanelNC_zAlpha_and_Test"
        '
        'PanelHeadingUnderlineTop_zPrimary_Parameters
        '
        Me.PanelHeadingUnderlineTop_zPrimary_Parameters.Controls.Add(Me.LabelNC_zAlpha)
        Me.PanelHeadingUnderlineTop_zPrimary_Parameters.Controls.Add(Me.labelSurveyQuestion2)
        Me.PanelHeadingUnderlineTop_zPrimary_Parameters.Controls.Add(Me.TextBoxNC_zAlpha)
        Me.PanelHeadingUnderlineTop_zPrimary_Parameters.Controls.Add(Me.textBoxSurveyAnswer2)
        Me.PanelHeadingUnderlineTop_zPrimary_Parameters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelHeadingUnderlineTop_zPrimary_Parameters.TabIndex = 0
        Me.PanelHeadingUnderlineTop_zPrimary_Parameters.Name = "PanelHeadingUnderlineTop_zPrimary_Parameters"
        '
        'LabelNC_zAlpha
        '
        Me.LabelNC_zAlpha.Location = New System.Drawing.Point(8, 24)
        Me.LabelNC_zAlpha.Size = New System.Drawing.Size(180, 20)
        Me.LabelNC_zAlpha.TabIndex = 0
        Me.LabelNC_zAlpha.Name = "LabelNC_zAlpha"
        '
        'labelSurveyQuestion2
        '
        Me.labelSurveyQuestion2.Location = New System.Drawing.Point(196, 24)
        Me.labelSurveyQuestion2.Size = New System.Drawing.Size(180, 20)
        Me.labelSurveyQuestion2.TabIndex = 1
        Me.labelSurveyQuestion2.Name = "labelSurveyQuestion2"
        '
        'TextBoxNC_zAlpha
        '
        Me.TextBoxNC_zAlpha.Location = New System.Drawing.Point(8, 50)
        Me.TextBoxNC_zAlpha.Size = New System.Drawing.Size(180, 22)
        Me.TextBoxNC_zAlpha.TabIndex = 2
        Me.TextBoxNC_zAlpha.Name = "TextBoxNC_zAlpha"
        '
        'textBoxSurveyAnswer2
        '
        Me.textBoxSurveyAnswer2.Location = New System.Drawing.Point(196, 50)
        Me.textBoxSurveyAnswer2.Size = New System.Drawing.Size(180, 22)
        Me.textBoxSurveyAnswer2.TabIndex = 3
        Me.textBoxSurveyAnswer2.Name = "textBoxSurveyAnswer2"
        '
        'PanelBlueBorder_zNullDatazWithOrWithout
        '
        Me.PanelBlueBorder_zNullDatazWithOrWithout.Controls.Add(Me.PanelNC_zNullDatazWithOrWithout)
        Me.PanelBlueBorder_zNullDatazWithOrWithout.Location = New System.Drawing.Point(8, 240)
        Me.PanelBlueBorder_zNullDatazWithOrWithout.Size = New System.Drawing.Size(376, 86)
        Me.PanelBlueBorder_zNullDatazWithOrWithout.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelBlueBorder_zNullDatazWithOrWithout.TabIndex = 3
        Me.PanelBlueBorder_zNullDatazWithOrWithout.Name = "PanelBlueBorder_zNullDatazWithOrWithout"
        '
        'PanelNC_zNullDatazWithOrWithout
        '
        Me.PanelNC_zNullDatazWithOrWithout.Controls.Add(Me.headingUnderlineSection3Top)
        Me.PanelNC_zNullDatazWithOrWithout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNC_zNullDatazWithOrWithout.TabIndex = 0
        Me.PanelNC_zNullDatazWithOrWithout.Name = "PanelNC_zNullDatazWithOrWithout"
        '
        'headingUnderlineSection3Top
        '
        Me.headingUnderlineSection3Top.Controls.Add(Me.labelSection3Title)
        Me.headingUnderlineSection3Top.Controls.Add(Me.textBoxSection3Value)
        Me.headingUnderlineSection3Top.Controls.Add(Me.labelSection3Field1)
        Me.headingUnderlineSection3Top.Controls.Add(Me.labelSection3Field2)
        Me.headingUnderlineSection3Top.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headingUnderlineSection3Top.TabIndex = 0
        Me.headingUnderlineSection3Top.Name = "headingUnderlineSection3Top"
        '
        'labelSection3Title
        '
        Me.labelSection3Title.Location = New System.Drawing.Point(8, 24)
        Me.labelSection3Title.Size = New System.Drawing.Size(180, 20)
        Me.labelSection3Title.TabIndex = 0
        Me.labelSection3Title.Name = "labelSection3Title"
        '
        'textBoxSection3Value
        '
        Me.textBoxSection3Value.Location = New System.Drawing.Point(196, 24)
        Me.textBoxSection3Value.Size = New System.Drawing.Size(180, 22)
        Me.textBoxSection3Value.TabIndex = 1
        Me.textBoxSection3Value.Name = "textBoxSection3Value"
        '
        'labelSection3Field1
        '
        Me.labelSection3Field1.Location = New System.Drawing.Point(8, 52)
        Me.labelSection3Field1.Size = New System.Drawing.Size(180, 20)
        Me.labelSection3Field1.TabIndex = 2
        Me.labelSection3Field1.Name = "labelSection3Field1"
        '
        'labelSection3Field2
        '
        Me.labelSection3Field2.Location = New System.Drawing.Point(196, 52)
        Me.labelSection3Field2.Size = New System.Drawing.Size(180, 20)
        Me.labelSection3Field2.TabIndex = 3
        Me.labelSection3Field2.Name = "labelSection3Field2"
        '
        'panelBlueBorderSection4
        '
        Me.panelBlueBorderSection4.Controls.Add(Me.panelSection4Content)
        Me.panelBlueBorderSection4.Location = New System.Drawing.Point(8, 332)
        Me.panelBlueBorderSection4.Size = New System.Drawing.Size(376, 84)
        Me.panelBlueBorderSection4.Padding = New System.Windows.Forms.Padding(1)
        Me.panelBlueBorderSection4.TabIndex = 4
        Me.panelBlueBorderSection4.Name = "panelBlueBorderSection4"
        '
        'panelSection4Content
        '
        Me.panelSection4Content.Controls.Add(Me.headingUnderlineSection4Top)
        Me.panelSection4Content.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSection4Content.TabIndex = 0
        Me.panelSection4Content.Name = "panelSection4Content"
        '
        'headingUnderlineSection4Top
        '
        Me.headingUnderlineSection4Top.Controls.Add(Me.labelSection4Title)
        Me.headingUnderlineSection4Top.Controls.Add(Me.labelSection4Field1)
        Me.headingUnderlineSection4Top.Controls.Add(Me.labelSection4Field2)
        Me.headingUnderlineSection4Top.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headingUnderlineSection4Top.TabIndex = 0
        Me.headingUnderlineSection4Top.Name = "headingUnderlineSection4Top"
        '
        'labelSection4Title
        '
        Me.labelSection4Title.Location = New System.Drawing.Point(8, 24)
        Me.labelSection4Title.Size = New System.Drawing.Size(180, 20)
        Me.labelSection4Title.TabIndex = 0
        Me.labelSection4Title.Name = "labelSection4Title"
        '
        'labelSection4Field1
        '
        Me.labelSection4Field1.Location = New System.Drawing.Point(196, 24)
        Me.labelSection4Field1.Size = New System.Drawing.Size(180, 20)
        Me.labelSection4Field1.TabIndex = 1
        Me.labelSection4Field1.Name = "labelSection4Field1"
        '
        'labelSection4Field2
        '
        Me.labelSection4Field2.Location = New System.Drawing.Point(8, 50)
        Me.labelSection4Field2.Size = New System.Drawing.Size(180, 20)
        Me.labelSection4Field2.TabIndex = 2
        Me.labelSection4Field2.Name = "labelSection4Field2"
        '
        'panelBlueBorderSection5
        '
        Me.panelBlueBorderSection5.Controls.Add(Me.panelSection5Content)
        Me.panelBlueBorderSection5.Location = New System.Drawing.Point(8, 422)
        Me.panelBlueBorderSection5.Size = New System.Drawing.Size(376, 58)
        Me.panelBlueBorderSection5.Padding = New System.Windows.Forms.Padding(1)
        Me.panelBlueBorderSection5.TabIndex = 5
        Me.panelBlueBorderSection5.Name = "panelBlueBorderSection5"
        '
        'panelSection5Content
        '
        Me.panelSection5Content.Controls.Add(Me.headingUnderlineSection5Top)
        Me.panelSection5Content.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSection5Content.TabIndex = 0
        Me.panelSection5Content.Name = "panelSection5Content"
        '
        'headingUnderlineSection5Top
        '
        Me.headingUnderlineSection5Top.Controls.Add(Me.labelSection5Title)
        Me.headingUnderlineSection5Top.Controls.Add(Me.labelSection5Subtitle)
        Me.headingUnderlineSection5Top.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headingUnderlineSection5Top.TabIndex = 0
        Me.headingUnderlineSection5Top.Name = "headingUnderlineSection5Top"
        '
        'labelSection5Title
        '
        Me.labelSection5Title.Location = New System.Drawing.Point(8, 24)
        Me.labelSection5Title.Size = New System.Drawing.Size(180, 20)
        Me.labelSection5Title.TabIndex = 0
        Me.labelSection5Title.Name = "labelSection5Title"
        '
        'labelSection5Subtitle
        '
        Me.labelSection5Subtitle.Location = New System.Drawing.Point(196, 24)
        Me.labelSection5Subtitle.Size = New System.Drawing.Size(180, 20)
        Me.labelSection5Subtitle.TabIndex = 1
        Me.labelSection5Subtitle.Name = "labelSection5Subtitle"
        '
        'panelBlueBorderSection6
        '
        Me.panelBlueBorderSection6.Controls.Add(Me.panelSection6Content)
        Me.panelBlueBorderSection6.Location = New System.Drawing.Point(8, 486)
        Me.panelBlueBorderSection6.Size = New System.Drawing.Size(376, 58)
        Me.panelBlueBorderSection6.Padding = New System.Windows.Forms.Padding(1)
        Me.panelBlueBorderSection6.TabIndex = 6
        Me.panelBlueBorderSection6.Name = "panelBlueBorderSection6"
        '
        'panelSection6Content
        '
        Me.panelSection6Content.Controls.Add(Me.headingUnderlineSection6Top)
        Me.panelSection6Content.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSection6Content.TabIndex = 0
        Me.panelSection6Content.Name = "panelSection6Content"
        '
        'headingUnderlineSection6Top
        '
        Me.headingUnderlineSection6Top.Controls.Add(Me.labelSection6Title)
        Me.headingUnderlineSection6Top.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headingUnderlineSection6Top.TabIndex = 0
        Me.headingUnderlineSection6Top.Name = "headingUnderlineSection6Top"
        '
        'labelSection6Title
        '
        Me.labelSection6Title.Location = New System.Drawing.Point(8, 24)
        Me.labelSection6Title.Size = New System.Drawing.Size(180, 20)
        Me.labelSection6Title.TabIndex = 0
        Me.labelSection6Title.Name = "labelSection6Title"
        '
        'headingUnderlineSection6Bottom
        '
        Me.headingUnderlineSection6Bottom.Location = New System.Drawing.Point(8, 550)
        Me.headingUnderlineSection6Bottom.Size = New System.Drawing.Size(376, 40)
        Me.headingUnderlineSection6Bottom.TabIndex = 7
        Me.headingUnderlineSection6Bottom.Name = "headingUnderlineSection6Bottom"
        '
        'headingUnderlineSection7Top
        '
        Me.headingUnderlineSection7Top.Controls.Add(Me.headingUnderlineSection7Bottom)
        Me.headingUnderlineSection7Top.Location = New System.Drawing.Point(8, 8)
        Me.headingUnderlineSection7Top.Size = New System.Drawing.Size(376, 40)
        Me.headingUnderlineSection7Top.TabIndex = 0
        Me.headingUnderlineSection7Top.Name = "headingUnderlineSection7Top"
        '
        'headingUnderlineSection7Bottom
        '
        Me.headingUnderlineSection7Bottom.Controls.Add(Me.headingUnderlineSection7Middle)
        Me.headingUnderlineSection7Bottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headingUnderlineSection7Bottom.TabIndex = 0
        Me.headingUnderlineSection7Bottom.Name = "headingUnderlineSection7Bottom"
        '
        'headingUnderlineSection7Middle
        '
        Me.headingUnderlineSection7Middle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headingUnderlineSection7Middle.TabIndex = 0
        Me.headingUnderlineSection7Middle.Name = "headingUnderlineSection7Middle"
        '
        'headingUnderlineSection8Top
        '
        Me.headingUnderlineSection8Top.Controls.Add(Me.headingUnderlineSection8Bottom)
        Me.headingUnderlineSection8Top.Location = New System.Drawing.Point(8, 54)
        Me.headingUnderlineSection8Top.Size = New System.Drawing.Size(376, 64)
        Me.headingUnderlineSection8Top.TabIndex = 1
        Me.headingUnderlineSection8Top.Name = "headingUnderlineSection8Top"
        '
        'headingUnderlineSection8Bottom
        '
        Me.headingUnderlineSection8Bottom.Controls.Add(Me.headingUnderlineSection8Middle)
        Me.headingUnderlineSection8Bottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headingUnderlineSection8Bottom.TabIndex = 0
        Me.headingUnderlineSection8Bottom.Name = "headingUnderlineSection8Bottom"
        '
        'headingUnderlineSection8Middle
        '
        Me.headingUnderlineSection8Middle.Controls.Add(Me.ActionButton)
        Me.headingUnderlineSection8Middle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headingUnderlineSection8Middle.TabIndex = 0
        Me.headingUnderlineSection8Middle.Name = "headingUnderlineSection8Middle"
        '
        'MainBackPanel
        '
        Me.MainBackPanel.Controls.Add(Me.ContentSplitter)
        Me.MainBackPanel.Controls.Add(Me.HeaderPanel)
        Me.MainBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainBackPanel.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.MainBackPanel.Name = "MainBackPanel"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.ButtonOrange_SaveNote)
        Me.HeaderPanel.Controls.Add(Me.buttonOrangeCancel)
        Me.HeaderPanel.Controls.Add(Me.SaveButton)
        Me.HeaderPanel.Controls.Add(Me.CancelButton)
        Me.HeaderPanel.Controls.Add(Me.ButtonClose)
        Me.HeaderPanel.Controls.Add(Me.ButtonWorksheet)
        Me.HeaderPanel.Controls.Add(Me.ButtonHelp)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Size = New System.Drawing.Size(1190, 34)
        Me.HeaderPanel.Name = "HeaderPanel"
        '
        'ActionButton
        '
        Me.ActionButton.Location = New System.Drawing.Point(8, 24)
        Me.ActionButton.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton.TabIndex = 0
        Me.ActionButton.Name = "ActionButton"
        '
        'ContentSplitter
        '
        Me.ContentSplitter.Panel1.Controls.Add(Me.TabControlNC_Middle)
        Me.ContentSplitter.Panel1.AutoScroll = True
        Me.ContentSplitter.Panel2.Controls.Add(Me.RichTextBox_Notes)
        Me.ContentSplitter.Panel2.AutoScroll = True
        Me.ContentSplitter.Location = New System.Drawing.Point(0, 0)
        Me.ContentSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentSplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.ContentSplitter.Size = New System.Drawing.Size(990, 660)
        Me.ContentSplitter.SplitterDistance = 420
        Me.ContentSplitter.SplitterWidth = 5
        Me.ContentSplitter.Name = "ContentSplitter"
        '
        'ListBorderPanel
        '
        Me.ListBorderPanel.Controls.Add(Me.ListPanel)
        Me.ListBorderPanel.Location = New System.Drawing.Point(8, 124)
        Me.ListBorderPanel.Size = New System.Drawing.Size(376, 40)
        Me.ListBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ListBorderPanel.TabIndex = 2
        Me.ListBorderPanel.Name = "ListBorderPanel"
        '
        'ListPanel
        '
        Me.ListPanel.Controls.Add(Me.DetailPanel)
        Me.ListPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListPanel.TabIndex = 0
        Me.ListPanel.Name = "ListPanel"
        '
        'DetailPanel
        '
        Me.DetailPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailPanel.TabIndex = 0
        Me.DetailPanel.Name = "DetailPanel"
        '
        'DetailBorderPanel
        '
        Me.DetailBorderPanel.Controls.Add(Me.SettingsTabPanel)
        Me.DetailBorderPanel.Location = New System.Drawing.Point(8, 170)
        Me.DetailBorderPanel.Size = New System.Drawing.Size(376, 40)
        Me.DetailBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.DetailBorderPanel.TabIndex = 3
        Me.DetailBorderPanel.Name = "DetailBorderPanel"
        '
        'SettingsTabs
        '
        Me.SettingsTabs.Controls.Add(Me.GeneralTab)
        Me.SettingsTabs.Controls.Add(Me.SecondTab)
        Me.SettingsTabs.Controls.Add(Me.Page)
        Me.SettingsTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SettingsTabs.TabIndex = 8
        Me.SettingsTabs.Name = "SettingsTabs"
        '
        'SettingsTabPanel
        '
        Me.SettingsTabPanel.Controls.Add(Me.NotesPanel)
        Me.SettingsTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SettingsTabPanel.TabIndex = 0
        Me.SettingsTabPanel.Name = "SettingsTabPanel"
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        '
        'NotesPanel
        '
        Me.NotesPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NotesPanel.TabIndex = 0
        Me.NotesPanel.Name = "NotesPanel"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(192, 4)
        Me.SaveButton.Size = New System.Drawing.Size(90, 26)
        Me.SaveButton.Name = "SaveButton"
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(286, 4)
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.Name = "CancelButton"
        '
        'HintToolTip
        '
        '
        'GeneralTab
        '
        Me.GeneralTab.Controls.Add(Me.headingUnderlineSection7Top)
        Me.GeneralTab.Controls.Add(Me.headingUnderlineSection8Top)
        Me.GeneralTab.Controls.Add(Me.ListBorderPanel)
        Me.GeneralTab.Controls.Add(Me.DetailBorderPanel)
        Me.GeneralTab.Controls.Add(Me.GeneralBorderPanel)
        Me.GeneralTab.Controls.Add(Me.ChoicesHeadingPanel)
        Me.GeneralTab.Controls.Add(Me.OptionsBorderPanel)
        Me.GeneralTab.Controls.Add(Me.ValueBorderPanel)
        Me.GeneralTab.AutoScroll = True
        Me.GeneralTab.BackColor = System.Drawing.Color.White
        Me.GeneralTab.UseVisualStyleBackColor = False
        Me.GeneralTab.Name = "GeneralTab"
        '
        'GeneralBorderPanel
        '
        Me.GeneralBorderPanel.Controls.Add(Me.GeneralPanel)
        Me.GeneralBorderPanel.Location = New System.Drawing.Point(8, 216)
        Me.GeneralBorderPanel.Size = New System.Drawing.Size(376, 58)
        Me.GeneralBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.GeneralBorderPanel.TabIndex = 4
        Me.GeneralBorderPanel.Name = "GeneralBorderPanel"
        '
        'GeneralPanel
        '
        Me.GeneralPanel.Controls.Add(Me.GeneralHeadingPanel)
        Me.GeneralPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GeneralPanel.TabIndex = 0
        Me.GeneralPanel.Name = "GeneralPanel"
        '
        'GeneralHeadingPanel
        '
        Me.GeneralHeadingPanel.Controls.Add(Me.GeneralHeadingLabel)
        Me.GeneralHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GeneralHeadingPanel.TabIndex = 0
        Me.GeneralHeadingPanel.Name = "GeneralHeadingPanel"
        '
        'GeneralHeadingLabel
        '
        Me.GeneralHeadingLabel.Location = New System.Drawing.Point(8, 24)
        Me.GeneralHeadingLabel.Size = New System.Drawing.Size(180, 20)
        Me.GeneralHeadingLabel.TabIndex = 0
        Me.GeneralHeadingLabel.Name = "GeneralHeadingLabel"
        '
        'ChoicesHeadingPanel
        '
        Me.ChoicesHeadingPanel.Controls.Add(Me.OptionOneRadio)
        Me.ChoicesHeadingPanel.Controls.Add(Me.OptionTwoRadio)
        Me.ChoicesHeadingPanel.Controls.Add(Me.OptionThreeRadio)
        Me.ChoicesHeadingPanel.Controls.Add(Me.OptionFourRadio)
        Me.ChoicesHeadingPanel.Location = New System.Drawing.Point(8, 280)
        Me.ChoicesHeadingPanel.Size = New System.Drawing.Size(376, 88)
        Me.ChoicesHeadingPanel.TabIndex = 5
        Me.ChoicesHeadingPanel.Name = "ChoicesHeadingPanel"
        '
        'OptionOneRadio
        '
        Me.OptionOneRadio.Location = New System.Drawing.Point(8, 24)
        Me.OptionOneRadio.Size = New System.Drawing.Size(180, 22)
        Me.OptionOneRadio.TabIndex = 0
        Me.OptionOneRadio.Name = "OptionOneRadio"
        '
        'OptionTwoRadio
        '
        Me.OptionTwoRadio.Location = New System.Drawing.Point(196, 24)
        Me.OptionTwoRadio.Size = New System.Drawing.Size(180, 22)
        Me.OptionTwoRadio.TabIndex = 1
        Me.OptionTwoRadio.Name = "OptionTwoRadio"
        '
        'OptionThreeRadio
        '
        Me.OptionThreeRadio.Location = New System.Drawing.Point(8, 52)
        Me.OptionThreeRadio.Size = New System.Drawing.Size(180, 22)
        Me.OptionThreeRadio.TabIndex = 2
        Me.OptionThreeRadio.Name = "OptionThreeRadio"
        '
        'OptionFourRadio
        '
        Me.OptionFourRadio.Location = New System.Drawing.Point(196, 52)
        Me.OptionFourRadio.Size = New System.Drawing.Size(180, 22)
        Me.OptionFourRadio.TabIndex = 3
        Me.OptionFourRadio.Name = "OptionFourRadio"
        '
        'OptionsBorderPanel
        '
        Me.OptionsBorderPanel.Controls.Add(Me.OptionsPanel)
        Me.OptionsBorderPanel.Location = New System.Drawing.Point(8, 374)
        Me.OptionsBorderPanel.Size = New System.Drawing.Size(376, 86)
        Me.OptionsBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.OptionsBorderPanel.TabIndex = 6
        Me.OptionsBorderPanel.Name = "OptionsBorderPanel"
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Controls.Add(Me.OptionsHeadingPanel)
        Me.OptionsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptionsPanel.TabIndex = 0
        Me.OptionsPanel.Name = "OptionsPanel"
        '
        'OptionsHeadingPanel
        '
        Me.OptionsHeadingPanel.Controls.Add(Me.OptionsHeadingLabel)
        Me.OptionsHeadingPanel.Controls.Add(Me.OptionsCaptionLabel)
        Me.OptionsHeadingPanel.Controls.Add(Me.TitleTextBox)
        Me.OptionsHeadingPanel.Controls.Add(Me.ValueTextBox)
        Me.OptionsHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptionsHeadingPanel.TabIndex = 0
        Me.OptionsHeadingPanel.Name = "OptionsHeadingPanel"
        '
        'OptionsHeadingLabel
        '
        Me.OptionsHeadingLabel.Location = New System.Drawing.Point(8, 24)
        Me.OptionsHeadingLabel.Size = New System.Drawing.Size(180, 20)
        Me.OptionsHeadingLabel.TabIndex = 0
        Me.OptionsHeadingLabel.Name = "OptionsHeadingLabel"
        '
        'OptionsCaptionLabel
        '
        Me.OptionsCaptionLabel.Location = New System.Drawing.Point(196, 24)
        Me.OptionsCaptionLabel.Size = New System.Drawing.Size(180, 20)
        Me.OptionsCaptionLabel.TabIndex = 1
        Me.OptionsCaptionLabel.Name = "OptionsCaptionLabel"
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Location = New System.Drawing.Point(8, 50)
        Me.TitleTextBox.Size = New System.Drawing.Size(180, 22)
        Me.TitleTextBox.TabIndex = 2
        Me.TitleTextBox.Name = "TitleTextBox"
        '
        'ValueTextBox
        '
        Me.ValueTextBox.Location = New System.Drawing.Point(196, 50)
        Me.ValueTextBox.Size = New System.Drawing.Size(180, 22)
        Me.ValueTextBox.TabIndex = 3
        Me.ValueTextBox.Name = "ValueTextBox"
        '
        'ValueBorderPanel
        '
        Me.ValueBorderPanel.Controls.Add(Me.ValuePanel)
        Me.ValueBorderPanel.Location = New System.Drawing.Point(8, 466)
        Me.ValueBorderPanel.Size = New System.Drawing.Size(376, 114)
        Me.ValueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ValueBorderPanel.TabIndex = 7
        Me.ValueBorderPanel.Name = "ValueBorderPanel"
        '
        'ValuePanel
        '
        Me.ValuePanel.Controls.Add(Me.ValueHeadingPanel)
        Me.ValuePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ValuePanel.TabIndex = 0
        Me.ValuePanel.Name = "ValuePanel"
        '
        'ValueHeadingPanel
        '
        Me.ValueHeadingPanel.Controls.Add(Me.ValueHeadingLabel)
        Me.ValueHeadingPanel.Controls.Add(Me.ValueInputBox)
        Me.ValueHeadingPanel.Controls.Add(Me.TitleCaptionLabel)
        Me.ValueHeadingPanel.Controls.Add(Me.ValueCaptionLabel)
        Me.ValueHeadingPanel.Controls.Add(Me.LeftInputBox)
        Me.ValueHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ValueHeadingPanel.TabIndex = 0
        Me.ValueHeadingPanel.Name = "ValueHeadingPanel"
        '
        'ValueHeadingLabel
        '
        Me.ValueHeadingLabel.Location = New System.Drawing.Point(8, 24)
        Me.ValueHeadingLabel.Size = New System.Drawing.Size(180, 20)
        Me.ValueHeadingLabel.TabIndex = 0
        Me.ValueHeadingLabel.Name = "ValueHeadingLabel"
        '
        'ValueInputBox
        '
        Me.ValueInputBox.Location = New System.Drawing.Point(196, 24)
        Me.ValueInputBox.Size = New System.Drawing.Size(180, 22)
        Me.ValueInputBox.TabIndex = 1
        Me.ValueInputBox.Name = "ValueInputBox"
        '
        'TitleCaptionLabel
        '
        Me.TitleCaptionLabel.Location = New System.Drawing.Point(8, 52)
        Me.TitleCaptionLabel.Size = New System.Drawing.Size(180, 20)
        Me.TitleCaptionLabel.TabIndex = 2
        Me.TitleCaptionLabel.Name = "TitleCaptionLabel"
        '
        'ValueCaptionLabel
        '
        Me.ValueCaptionLabel.Location = New System.Drawing.Point(196, 52)
        Me.ValueCaptionLabel.Size = New System.Drawing.Size(180, 20)
        Me.ValueCaptionLabel.TabIndex = 3
        Me.ValueCaptionLabel.Name = "ValueCaptionLabel"
        '
        'LeftInputBox
        '
        Me.LeftInputBox.Location = New System.Drawing.Point(8, 78)
        Me.LeftInputBox.Size = New System.Drawing.Size(180, 22)
        Me.LeftInputBox.TabIndex = 4
        Me.LeftInputBox.Name = "LeftInputBox"
        '
        'RightInputBox
        '
        Me.RightInputBox.Location = New System.Drawing.Point(8, 8)
        Me.RightInputBox.Size = New System.Drawing.Size(180, 22)
        Me.RightInputBox.TabIndex = 0
        Me.RightInputBox.Name = "RightInputBox"
        '
        'SecondTab
        '
        Me.SecondTab.Controls.Add(Me.RightInputBox)
        Me.SecondTab.Controls.Add(Me.SecondBorderPanel)
        Me.SecondTab.Controls.Add(Me.SecondFooterBorderPanel)
        Me.SecondTab.Controls.Add(Me.ThirdBorderPanel)
        Me.SecondTab.Controls.Add(Me.ThirdSecondHeadingPanel)
        Me.SecondTab.Controls.Add(Me.Label4)
        Me.SecondTab.Controls.Add(Me.Label5)
        Me.SecondTab.Controls.Add(Me.Input4)
        Me.SecondTab.Controls.Add(Me.Input5)
        Me.SecondTab.Controls.Add(Me.Label6)
        Me.SecondTab.AutoScroll = True
        Me.SecondTab.BackColor = System.Drawing.Color.White
        Me.SecondTab.UseVisualStyleBackColor = False
        Me.SecondTab.Name = "SecondTab"
        '
        'SecondBorderPanel
        '
        Me.SecondBorderPanel.Controls.Add(Me.SecondPanel)
        Me.SecondBorderPanel.Location = New System.Drawing.Point(8, 36)
        Me.SecondBorderPanel.Size = New System.Drawing.Size(376, 114)
        Me.SecondBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SecondBorderPanel.TabIndex = 1
        Me.SecondBorderPanel.Name = "SecondBorderPanel"
        '
        'SecondPanel
        '
        Me.SecondPanel.Controls.Add(Me.SecondHeadingPanel)
        Me.SecondPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondPanel.TabIndex = 0
        Me.SecondPanel.Name = "SecondPanel"
        '
        'SecondHeadingPanel
        '
        Me.SecondHeadingPanel.Controls.Add(Me.SecondHeadingLabel)
        Me.SecondHeadingPanel.Controls.Add(Me.SecondFirstBox)
        Me.SecondHeadingPanel.Controls.Add(Me.SecondFirstLabel)
        Me.SecondHeadingPanel.Controls.Add(Me.SecondSecondLabel)
        Me.SecondHeadingPanel.Controls.Add(Me.SecondSecondBox)
        Me.SecondHeadingPanel.Controls.Add(Me.SecondThirdBox)
        Me.SecondHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondHeadingPanel.TabIndex = 0
        Me.SecondHeadingPanel.Name = "SecondHeadingPanel"
        '
        'SecondHeadingLabel
        '
        Me.SecondHeadingLabel.Location = New System.Drawing.Point(8, 24)
        Me.SecondHeadingLabel.Size = New System.Drawing.Size(180, 20)
        Me.SecondHeadingLabel.TabIndex = 0
        Me.SecondHeadingLabel.Name = "SecondHeadingLabel"
        '
        'SecondFirstBox
        '
        Me.SecondFirstBox.Location = New System.Drawing.Point(196, 24)
        Me.SecondFirstBox.Size = New System.Drawing.Size(180, 22)
        Me.SecondFirstBox.TabIndex = 1
        Me.SecondFirstBox.Name = "SecondFirstBox"
        '
        'SecondFirstLabel
        '
        Me.SecondFirstLabel.Location = New System.Drawing.Point(8, 52)
        Me.SecondFirstLabel.Size = New System.Drawing.Size(180, 20)
        Me.SecondFirstLabel.TabIndex = 2
        Me.SecondFirstLabel.Name = "SecondFirstLabel"
        '
        'SecondSecondLabel
        '
        Me.SecondSecondLabel.Location = New System.Drawing.Point(196, 52)
        Me.SecondSecondLabel.Size = New System.Drawing.Size(180, 20)
        Me.SecondSecondLabel.TabIndex = 3
        Me.SecondSecondLabel.Name = "SecondSecondLabel"
        '
        'SecondSecondBox
        '
        Me.SecondSecondBox.Location = New System.Drawing.Point(8, 78)
        Me.SecondSecondBox.Size = New System.Drawing.Size(180, 22)
        Me.SecondSecondBox.TabIndex = 4
        Me.SecondSecondBox.Name = "SecondSecondBox"
        '
        'SecondThirdBox
        '
        Me.SecondThirdBox.Location = New System.Drawing.Point(196, 78)
        Me.SecondThirdBox.Size = New System.Drawing.Size(180, 22)
        Me.SecondThirdBox.TabIndex = 5
        Me.SecondThirdBox.Name = "SecondThirdBox"
        '
        'SecondFooterBorderPanel
        '
        Me.SecondFooterBorderPanel.Controls.Add(Me.SecondFooterPanel)
        Me.SecondFooterBorderPanel.Location = New System.Drawing.Point(8, 156)
        Me.SecondFooterBorderPanel.Size = New System.Drawing.Size(376, 86)
        Me.SecondFooterBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SecondFooterBorderPanel.TabIndex = 2
        Me.SecondFooterBorderPanel.Name = "SecondFooterBorderPanel"
        '
        'SecondFooterPanel
        '
        Me.SecondFooterPanel.Controls.Add(Me.SecondFooterHeadingPanel)
        Me.SecondFooterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondFooterPanel.TabIndex = 0
        Me.SecondFooterPanel.Name = "SecondFooterPanel"
        '
        'SecondFooterHeadingPanel
        '
        Me.SecondFooterHeadingPanel.Controls.Add(Me.SecondFooterLabelOne)
        Me.SecondFooterHeadingPanel.Controls.Add(Me.SecondFooterLabelTwo)
        Me.SecondFooterHeadingPanel.Controls.Add(Me.SecondFooterBoxOne)
        Me.SecondFooterHeadingPanel.Controls.Add(Me.SecondFooterBoxTwo)
        Me.SecondFooterHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondFooterHeadingPanel.TabIndex = 0
        Me.SecondFooterHeadingPanel.Name = "SecondFooterHeadingPanel"
        '
        'SecondFooterLabelOne
        '
        Me.SecondFooterLabelOne.Location = New System.Drawing.Point(8, 24)
        Me.SecondFooterLabelOne.Size = New System.Drawing.Size(180, 20)
        Me.SecondFooterLabelOne.TabIndex = 0
        Me.SecondFooterLabelOne.Name = "SecondFooterLabelOne"
        '
        'SecondFooterLabelTwo
        '
        Me.SecondFooterLabelTwo.Location = New System.Drawing.Point(196, 24)
        Me.SecondFooterLabelTwo.Size = New System.Drawing.Size(180, 20)
        Me.SecondFooterLabelTwo.TabIndex = 1
        Me.SecondFooterLabelTwo.Name = "SecondFooterLabelTwo"
        '
        'SecondFooterBoxOne
        '
        Me.SecondFooterBoxOne.Location = New System.Drawing.Point(8, 50)
        Me.SecondFooterBoxOne.Size = New System.Drawing.Size(180, 22)
        Me.SecondFooterBoxOne.TabIndex = 2
        Me.SecondFooterBoxOne.Name = "SecondFooterBoxOne"
        '
        'SecondFooterBoxTwo
        '
        Me.SecondFooterBoxTwo.Location = New System.Drawing.Point(196, 50)
        Me.SecondFooterBoxTwo.Size = New System.Drawing.Size(180, 22)
        Me.SecondFooterBoxTwo.TabIndex = 3
        Me.SecondFooterBoxTwo.Name = "SecondFooterBoxTwo"
        '
        'ThirdBorderPanel
        '
        Me.ThirdBorderPanel.Controls.Add(Me.ThirdPanel)
        Me.ThirdBorderPanel.Location = New System.Drawing.Point(8, 248)
        Me.ThirdBorderPanel.Size = New System.Drawing.Size(376, 58)
        Me.ThirdBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ThirdBorderPanel.TabIndex = 3
        Me.ThirdBorderPanel.Name = "ThirdBorderPanel"
        '
        'ThirdPanel
        '
        Me.ThirdPanel.Controls.Add(Me.ThirdHeadingPanel)
        Me.ThirdPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThirdPanel.TabIndex = 0
        Me.ThirdPanel.Name = "ThirdPanel"
        '
        'ThirdHeadingPanel
        '
        Me.ThirdHeadingPanel.Controls.Add(Me.ThirdHeadingLabel)
        Me.ThirdHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThirdHeadingPanel.TabIndex = 0
        Me.ThirdHeadingPanel.Name = "ThirdHeadingPanel"
        '
        'ThirdHeadingLabel
        '
        Me.ThirdHeadingLabel.Location = New System.Drawing.Point(8, 24)
        Me.ThirdHeadingLabel.Size = New System.Drawing.Size(180, 20)
        Me.ThirdHeadingLabel.TabIndex = 0
        Me.ThirdHeadingLabel.Name = "ThirdHeadingLabel"
        '
        'ThirdSecondHeadingPanel
        '
        Me.ThirdSecondHeadingPanel.Controls.Add(Me.Option1)
        Me.ThirdSecondHeadingPanel.Controls.Add(Me.Option2)
        Me.ThirdSecondHeadingPanel.Controls.Add(Me.Option3)
        Me.ThirdSecondHeadingPanel.Controls.Add(Me.Option4)
        Me.ThirdSecondHeadingPanel.Controls.Add(Me.Label1)
        Me.ThirdSecondHeadingPanel.Controls.Add(Me.Input1)
        Me.ThirdSecondHeadingPanel.Controls.Add(Me.Label2)
        Me.ThirdSecondHeadingPanel.Controls.Add(Me.Input2)
        Me.ThirdSecondHeadingPanel.Controls.Add(Me.Label3)
        Me.ThirdSecondHeadingPanel.Controls.Add(Me.Input3)
        Me.ThirdSecondHeadingPanel.Location = New System.Drawing.Point(8, 312)
        Me.ThirdSecondHeadingPanel.Size = New System.Drawing.Size(376, 172)
        Me.ThirdSecondHeadingPanel.TabIndex = 4
        Me.ThirdSecondHeadingPanel.Name = "ThirdSecondHeadingPanel"
        '
        'Option1
        '
        Me.Option1.Location = New System.Drawing.Point(8, 24)
        Me.Option1.Size = New System.Drawing.Size(180, 22)
        Me.Option1.TabIndex = 0
        Me.Option1.Name = "Option1"
        '
        'Option2
        '
        Me.Option2.Location = New System.Drawing.Point(196, 24)
        Me.Option2.Size = New System.Drawing.Size(180, 22)
        Me.Option2.TabIndex = 1
        Me.Option2.Name = "Option2"
        '
        'Option3
        '
        Me.Option3.Location = New System.Drawing.Point(8, 52)
        Me.Option3.Size = New System.Drawing.Size(180, 22)
        Me.Option3.TabIndex = 2
        Me.Option3.Name = "Option3"
        '
        'Option4
        '
        Me.Option4.Location = New System.Drawing.Point(196, 52)
        Me.Option4.Size = New System.Drawing.Size(180, 22)
        Me.Option4.TabIndex = 3
        Me.Option4.Name = "Option4"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 80)
        Me.Label1.Size = New System.Drawing.Size(180, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Name = "Label1"
        '
        'Input1
        '
        Me.Input1.Location = New System.Drawing.Point(196, 80)
        Me.Input1.Size = New System.Drawing.Size(180, 22)
        Me.Input1.TabIndex = 5
        Me.Input1.Name = "Input1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 108)
        Me.Label2.Size = New System.Drawing.Size(180, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Name = "Label2"
        '
        'Input2
        '
        Me.Input2.Location = New System.Drawing.Point(196, 108)
        Me.Input2.Size = New System.Drawing.Size(180, 22)
        Me.Input2.TabIndex = 7
        Me.Input2.Name = "Input2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 136)
        Me.Label3.Size = New System.Drawing.Size(180, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Name = "Label3"
        '
        'Input3
        '
        Me.Input3.Location = New System.Drawing.Point(196, 136)
        Me.Input3.Size = New System.Drawing.Size(180, 22)
        Me.Input3.TabIndex = 9
        Me.Input3.Name = "Input3"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 490)
        Me.Label4.Size = New System.Drawing.Size(180, 20)
        Me.Label4.TabIndex = 5
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(196, 490)
        Me.Label5.Size = New System.Drawing.Size(180, 20)
        Me.Label5.TabIndex = 6
        Me.Label5.Name = "Label5"
        '
        'Input4
        '
        Me.Input4.Location = New System.Drawing.Point(8, 516)
        Me.Input4.Size = New System.Drawing.Size(180, 22)
        Me.Input4.TabIndex = 7
        Me.Input4.Name = "Input4"
        '
        'Input5
        '
        Me.Input5.Location = New System.Drawing.Point(196, 516)
        Me.Input5.Size = New System.Drawing.Size(180, 22)
        Me.Input5.TabIndex = 8
        Me.Input5.Name = "Input5"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 544)
        Me.Label6.Size = New System.Drawing.Size(180, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.Name = "Label6"
        '
        'Input6
        '
        Me.Input6.Location = New System.Drawing.Point(8, 8)
        Me.Input6.Size = New System.Drawing.Size(180, 22)
        Me.Input6.TabIndex = 0
        Me.Input6.Name = "Input6"
        '
        'Heading1
        '
        Me.Heading1.Location = New System.Drawing.Point(8, 36)
        Me.Heading1.Size = New System.Drawing.Size(364, 8)
        Me.Heading1.TabIndex = 1
        Me.Heading1.Name = "Heading1"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 50)
        Me.Label7.Size = New System.Drawing.Size(180, 20)
        Me.Label7.TabIndex = 2
        Me.Label7.Name = "Label7"
        '
        'Heading2
        '
        Me.Heading2.Location = New System.Drawing.Point(8, 76)
        Me.Heading2.Size = New System.Drawing.Size(364, 8)
        Me.Heading2.TabIndex = 3
        Me.Heading2.Name = "Heading2"
        '
        'Page
        '
        Me.Page.Controls.Add(Me.Input6)
        Me.Page.Controls.Add(Me.Heading1)
        Me.Page.Controls.Add(Me.Label7)
        Me.Page.Controls.Add(Me.Heading2)
        Me.Page.Controls.Add(Me.BluePanel1)
        Me.Page.Controls.Add(Me.UnderlinePanel2)
        Me.Page.Controls.Add(Me.UnderlinePanel3)
        Me.Page.Controls.Add(Me.BluePanel2)
        Me.Page.Controls.Add(Me.UnderlinePanel5)
        Me.Page.Controls.Add(Me.UnderlinePanel6)
        Me.Page.AutoScroll = True
        Me.Page.BackColor = System.Drawing.Color.White
        Me.Page.UseVisualStyleBackColor = False
        Me.Page.Name = "Page"
        '
        'BluePanel1
        '
        Me.BluePanel1.Controls.Add(Me.Panel1)
        Me.BluePanel1.Location = New System.Drawing.Point(8, 90)
        Me.BluePanel1.Size = New System.Drawing.Size(376, 60)
        Me.BluePanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.BluePanel1.TabIndex = 4
        Me.BluePanel1.Name = "BluePanel1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UnderlinePanel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.TabIndex = 0
        Me.Panel1.Name = "Panel1"
        '
        'UnderlinePanel1
        '
        Me.UnderlinePanel1.Controls.Add(Me.Label8)
        Me.UnderlinePanel1.Controls.Add(Me.Input7)
        Me.UnderlinePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UnderlinePanel1.TabIndex = 0
        Me.UnderlinePanel1.Name = "UnderlinePanel1"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 24)
        Me.Label8.Size = New System.Drawing.Size(180, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Name = "Label8"
        '
        'Input7
        '
        Me.Input7.Location = New System.Drawing.Point(196, 24)
        Me.Input7.Size = New System.Drawing.Size(180, 22)
        Me.Input7.TabIndex = 1
        Me.Input7.Name = "Input7"
        '
        'UnderlinePanel2
        '
        Me.UnderlinePanel2.Controls.Add(Me.Label9)
        Me.UnderlinePanel2.Controls.Add(Me.Label10)
        Me.UnderlinePanel2.Controls.Add(Me.Input8)
        Me.UnderlinePanel2.Controls.Add(Me.Input9)
        Me.UnderlinePanel2.Location = New System.Drawing.Point(8, 156)
        Me.UnderlinePanel2.Size = New System.Drawing.Size(376, 86)
        Me.UnderlinePanel2.TabIndex = 5
        Me.UnderlinePanel2.Name = "UnderlinePanel2"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 24)
        Me.Label9.Size = New System.Drawing.Size(180, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(196, 24)
        Me.Label10.Size = New System.Drawing.Size(180, 20)
        Me.Label10.TabIndex = 1
        Me.Label10.Name = "Label10"
        '
        'Input8
        '
        Me.Input8.Location = New System.Drawing.Point(8, 50)
        Me.Input8.Size = New System.Drawing.Size(180, 22)
        Me.Input8.TabIndex = 2
        Me.Input8.Name = "Input8"
        '
        'Input9
        '
        Me.Input9.Location = New System.Drawing.Point(196, 50)
        Me.Input9.Size = New System.Drawing.Size(180, 22)
        Me.Input9.TabIndex = 3
        Me.Input9.Name = "Input9"
        '
        'UnderlinePanel3
        '
        Me.UnderlinePanel3.Controls.Add(Me.Option5)
        Me.UnderlinePanel3.Controls.Add(Me.Option6)
        Me.UnderlinePanel3.Controls.Add(Me.ActionButton2)
        Me.UnderlinePanel3.Location = New System.Drawing.Point(8, 248)
        Me.UnderlinePanel3.Size = New System.Drawing.Size(376, 92)
        Me.UnderlinePanel3.TabIndex = 6
        Me.UnderlinePanel3.Name = "UnderlinePanel3"
        '
        'Option5
        '
        Me.Option5.Location = New System.Drawing.Point(8, 24)
        Me.Option5.Size = New System.Drawing.Size(180, 22)
        Me.Option5.TabIndex = 0
        Me.Option5.Name = "Option5"
        '
        'Option6
        '
        Me.Option6.Location = New System.Drawing.Point(196, 24)
        Me.Option6.Size = New System.Drawing.Size(180, 22)
        Me.Option6.TabIndex = 1
        Me.Option6.Name = "Option6"
        '
        'ActionButton2
        '
        Me.ActionButton2.Location = New System.Drawing.Point(8, 52)
        Me.ActionButton2.Size = New System.Drawing.Size(90, 26)
        Me.ActionButton2.TabIndex = 2
        Me.ActionButton2.Name = "ActionButton2"
        '
        'BluePanel2
        '
        Me.BluePanel2.Controls.Add(Me.Panel2)
        Me.BluePanel2.Location = New System.Drawing.Point(8, 346)
        Me.BluePanel2.Size = New System.Drawing.Size(376, 60)
        Me.BluePanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.BluePanel2.TabIndex = 7
        Me.BluePanel2.Name = "BluePanel2"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UnderlinePanel4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.TabIndex = 0
        Me.Panel2.Name = "Panel2"
        '
        'UnderlinePanel4
        '
        Me.UnderlinePanel4.Controls.Add(Me.Label11)
        Me.UnderlinePanel4.Controls.Add(Me.Input10)
        Me.UnderlinePanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UnderlinePanel4.TabIndex = 0
        Me.UnderlinePanel4.Name = "UnderlinePanel4"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 24)
        Me.Label11.Size = New System.Drawing.Size(180, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Name = "Label11"
        '
        'Input10
        '
        Me.Input10.Location = New System.Drawing.Point(196, 24)
        Me.Input10.Size = New System.Drawing.Size(180, 22)
        Me.Input10.TabIndex = 1
        Me.Input10.Name = "Input10"
        '
        'UnderlinePanel5
        '
        Me.UnderlinePanel5.Controls.Add(Me.Label12)
        Me.UnderlinePanel5.Controls.Add(Me.Label13)
        Me.UnderlinePanel5.Controls.Add(Me.Input11)
        Me.UnderlinePanel5.Controls.Add(Me.Input12)
        Me.UnderlinePanel5.Location = New System.Drawing.Point(8, 412)
        Me.UnderlinePanel5.Size = New System.Drawing.Size(376, 86)
        Me.UnderlinePanel5.TabIndex = 8
        Me.UnderlinePanel5.Name = "UnderlinePanel5"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 24)
        Me.Label12.Size = New System.Drawing.Size(180, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(196, 24)
        Me.Label13.Size = New System.Drawing.Size(180, 20)
        Me.Label13.TabIndex = 1
        Me.Label13.Name = "Label13"
        '
        'Input11
        '
        Me.Input11.Location = New System.Drawing.Point(8, 50)
        Me.Input11.Size = New System.Drawing.Size(180, 22)
        Me.Input11.TabIndex = 2
        Me.Input11.Name = "Input11"
        '
        'Input12
        '
        Me.Input12.Location = New System.Drawing.Point(196, 50)
        Me.Input12.Size = New System.Drawing.Size(180, 22)
        Me.Input12.TabIndex = 3
        Me.Input12.Name = "Input12"
        '
        'UnderlinePanel6
        '
        Me.UnderlinePanel6.Controls.Add(Me.Option7)
        Me.UnderlinePanel6.Controls.Add(Me.Option8)
        Me.UnderlinePanel6.Controls.Add(Me.Option9)
        Me.UnderlinePanel6.Controls.Add(Me.Option10)
        Me.UnderlinePanel6.Controls.Add(Me.Option11)
        Me.UnderlinePanel6.Controls.Add(Me.Option12)
        Me.UnderlinePanel6.Controls.Add(Me.bhgx)
        Me.UnderlinePanel6.Location = New System.Drawing.Point(8, 504)
        Me.UnderlinePanel6.Size = New System.Drawing.Size(376, 148)
        Me.UnderlinePanel6.TabIndex = 9
        Me.UnderlinePanel6.Name = "UnderlinePanel6"
        '
        'Option7
        '
        Me.Option7.Location = New System.Drawing.Point(8, 24)
        Me.Option7.Size = New System.Drawing.Size(180, 22)
        Me.Option7.TabIndex = 0
        Me.Option7.Name = "Option7"
        '
        'Option8
        '
        Me.Option8.Location = New System.Drawing.Point(196, 24)
        Me.Option8.Size = New System.Drawing.Size(180, 22)
        Me.Option8.TabIndex = 1
        Me.Option8.Name = "Option8"
        '
        'Option9
        '
        Me.Option9.Location = New System.Drawing.Point(8, 52)
        Me.Option9.Size = New System.Drawing.Size(180, 22)
        Me.Option9.TabIndex = 2
        Me.Option9.Name = "Option9"
        '
        'Option10
        '
        Me.Option10.Location = New System.Drawing.Point(196, 52)
        Me.Option10.Size = New System.Drawing.Size(180, 22)
        Me.Option10.TabIndex = 3
        Me.Option10.Name = "Option10"
        '
        'Option11
        '
        Me.Option11.Location = New System.Drawing.Point(8, 80)
        Me.Option11.Size = New System.Drawing.Size(180, 22)
        Me.Option11.TabIndex = 4
        Me.Option11.Name = "Option11"
        '
        'Option12
        '
        Me.Option12.Location = New System.Drawing.Point(196, 80)
        Me.Option12.Size = New System.Drawing.Size(180, 22)
        Me.Option12.TabIndex = 5
        Me.Option12.Name = "Option12"
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(380, 4)
        Me.ButtonClose.Size = New System.Drawing.Size(90, 26)
        Me.ButtonClose.Name = "ButtonClose"
        '
        'ButtonWorksheet
        '
        Me.ButtonWorksheet.Location = New System.Drawing.Point(474, 4)
        Me.ButtonWorksheet.Size = New System.Drawing.Size(90, 26)
        Me.ButtonWorksheet.Name = "ButtonWorksheet"
        '
        'ButtonHelp
        '
        Me.ButtonHelp.Location = New System.Drawing.Point(568, 4)
        Me.ButtonHelp.Size = New System.Drawing.Size(90, 26)
        Me.ButtonHelp.Name = "ButtonHelp"
        '
        'bhgx
        '
        Me.bhgx.Location = New System.Drawing.Point(8, 108)
        Me.bhgx.Size = New System.Drawing.Size(90, 26)
        Me.bhgx.TabIndex = 6
        Me.bhgx.Name = "bhgx"
        '
        'SurviveFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.MainBackPanel)
        MyBase.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SurviveFrm"
        Me.UnderlinePanel6.ResumeLayout(False)
        Me.UnderlinePanel5.ResumeLayout(False)
        Me.UnderlinePanel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.BluePanel2.ResumeLayout(False)
        Me.UnderlinePanel3.ResumeLayout(False)
        Me.UnderlinePanel2.ResumeLayout(False)
        Me.UnderlinePanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.BluePanel1.ResumeLayout(False)
        Me.Page.ResumeLayout(False)
        Me.ThirdSecondHeadingPanel.ResumeLayout(False)
        Me.ThirdHeadingPanel.ResumeLayout(False)
        Me.ThirdPanel.ResumeLayout(False)
        Me.ThirdBorderPanel.ResumeLayout(False)
        Me.SecondFooterHeadingPanel.ResumeLayout(False)
        Me.SecondFooterPanel.ResumeLayout(False)
        Me.SecondFooterBorderPanel.ResumeLayout(False)
        Me.SecondHeadingPanel.ResumeLayout(False)
        Me.SecondPanel.ResumeLayout(False)
        Me.SecondBorderPanel.ResumeLayout(False)
        Me.SecondTab.ResumeLayout(False)
        Me.ValueHeadingPanel.ResumeLayout(False)
        Me.ValuePanel.ResumeLayout(False)
        Me.ValueBorderPanel.ResumeLayout(False)
        Me.OptionsHeadingPanel.ResumeLayout(False)
        Me.OptionsPanel.ResumeLayout(False)
        Me.OptionsBorderPanel.ResumeLayout(False)
        Me.ChoicesHeadingPanel.ResumeLayout(False)
        Me.GeneralHeadingPanel.ResumeLayout(False)
        Me.GeneralPanel.ResumeLayout(False)
        Me.GeneralBorderPanel.ResumeLayout(False)
        Me.GeneralTab.ResumeLayout(False)
        Me.SettingsTabPanel.ResumeLayout(False)
        Me.SettingsTabs.ResumeLayout(False)
        Me.DetailBorderPanel.ResumeLayout(False)
        Me.ListPanel.ResumeLayout(False)
        Me.ListBorderPanel.ResumeLayout(False)
        Me.ContentSplitter.Panel1.ResumeLayout(False)
        Me.ContentSplitter.Panel2.ResumeLayout(False)
        CType(Me.ContentSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel.ResumeLayout(False)
        Me.MainBackPanel.ResumeLayout(False)
        Me.headingUnderlineSection8Middle.ResumeLayout(False)
        Me.headingUnderlineSection8Bottom.ResumeLayout(False)
        Me.headingUnderlineSection8Top.ResumeLayout(False)
        Me.headingUnderlineSection7Bottom.ResumeLayout(False)
        Me.headingUnderlineSection7Top.ResumeLayout(False)
        Me.headingUnderlineSection6Top.ResumeLayout(False)
        Me.panelSection6Content.ResumeLayout(False)
        Me.panelBlueBorderSection6.ResumeLayout(False)
        Me.headingUnderlineSection5Top.ResumeLayout(False)
        Me.panelSection5Content.ResumeLayout(False)
        Me.panelBlueBorderSection5.ResumeLayout(False)
        Me.headingUnderlineSection4Top.ResumeLayout(False)
        Me.panelSection4Content.ResumeLayout(False)
        Me.panelBlueBorderSection4.ResumeLayout(False)
        Me.headingUnderlineSection3Top.ResumeLayout(False)
        Me.PanelNC_zNullDatazWithOrWithout.ResumeLayout(False)
        Me.PanelBlueBorder_zNullDatazWithOrWithout.ResumeLayout(False)
        Me.PanelHeadingUnderlineTop_zPrimary_Parameters.ResumeLayout(False)
        Me.PanelNC_zAlpha_and_Test.ResumeLayout(False)
        Me.PanelHeadingUnderlineTop_zAllocation.ResumeLayout(False)
        Me.TabPage_zPowerByN1.ResumeLayout(False)
        Me.PanelNC_NotesPanel.ResumeLayout(False)
        Me.panelTabBody.ResumeLayout(False)
        Me.TabControlNC_Middle.ResumeLayout(False)
        Me.PanelBlueBorder_Outside.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
