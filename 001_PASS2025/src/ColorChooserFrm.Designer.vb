Partial Class ColorChooserFrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Components = New System.ComponentModel.Container()
        Me.FirstSwatch = New GALVITRO2.PictureBoxNC()
        Me.FirstLabel = New GALVITRO2.LabelNC()
        Me.PreviewSwatch = New GALVITRO2.PictureBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.ThirdLabel = New GALVITRO2.LabelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.FourthLabel = New GALVITRO2.LabelNC()
        Me.PrimarySwatch = New GALVITRO2.PictureBoxNC()
        Me.SecondarySwatch = New GALVITRO2.PictureBoxNC()
        Me.RedSpinBox = New GALVITRO2.SpinBoxNC()
        Me.GreenSpinBox = New GALVITRO2.SpinBoxNC()
        Me.BlueSpinBox = New GALVITRO2.SpinBoxNC()
        Me.FifthLabel = New GALVITRO2.LabelNC()
        Me.SixthLabel = New GALVITRO2.LabelNC()
        Me.SeventhLabel = New GALVITRO2.LabelNC()
        Me.FirstRadioButton = New GALVITRO2.RadioButtonNC()
        Me.SecondRadioButton = New GALVITRO2.RadioButtonNC()
        Me.PickButton = New GALVITRO2.ButtonNC()
        Me.ColorPanel = New GALVITRO2.PanelNC()
        Me.ResultSwatch = New GALVITRO2.PictureBoxNC()
        Me.PrimaryColorBox = New GALVITRO2.PictureBoxNC()
        Me.SecondaryColorBox = New GALVITRO2.PictureBoxNC()
        Me.PreviewColorBox = New GALVITRO2.PictureBoxNC()
        Me.ColorPanel2 = New GALVITRO2.PanelNC()
        Me.OkButton2 = New GALVITRO2.ButtonNC()
        Me.ColorSampleBox = New GALVITRO2.PictureBoxNC()
        Me.CancelButton2 = New GALVITRO2.ButtonNC()
        Me.AlphaSpinBox = New GALVITRO2.SpinBoxNC()
        Me.HintLabel = New GALVITRO2.LabelNC()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.ColorSwatch1 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch2 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch3 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch4 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch5 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch6 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch7 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch8 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch9 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch10 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch11 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch12 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch13 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch14 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch15 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch16 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch17 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch18 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch19 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch20 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch21 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch22 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch23 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch24 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch25 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch26 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch27 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch28 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch29 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch30 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch31 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch32 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch33 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch34 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch35 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch36 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch37 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch38 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch110 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch210 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch39 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch42 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch52 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch62 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch72 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch82 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch92 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch102 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch112 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch122 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch132 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch142 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch152 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch162 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch172 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch182 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch192 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch202 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch212 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch222 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch232 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch242 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch252 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch262 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch272 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch282 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch292 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch302 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch312 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch322 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch332 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch342 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch352 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch362 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch372 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch382 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch392 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch40 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch41 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch422 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch43 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch44 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch45 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch46 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch47 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch48 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch49 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch50 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch51 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch522 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch53 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch54 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch55 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch56 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch57 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch58 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch59 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch60 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch61 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch622 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch63 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch64 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch65 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch66 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch67 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch68 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch69 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch70 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch71 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch722 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch73 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch74 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch75 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch76 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch77 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch78 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch79 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch80 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch111 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch211 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch310 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch410 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch510 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch610 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch710 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch83 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch93 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch103 = New GALVITRO2.PictureBoxNC()
        Me.ColorLabel1 = New GALVITRO2.LabelNC()
        Me.ColorLabel2 = New GALVITRO2.LabelNC()
        Me.ColorLabel3 = New GALVITRO2.LabelNC()
        Me.ColorTabs = New GALVITRO2.TabControlNC()
        Me.PaletteTab = New System.Windows.Forms.TabPage()
        Me.ListTab = New System.Windows.Forms.TabPage()
        Me.ColorList = New GALVITRO2.ListBoxColors()
        Me.ListLabel = New GALVITRO2.LabelNC()
        Me.SpectrumTab = New System.Windows.Forms.TabPage()
        Me.SwatchTab = New System.Windows.Forms.TabPage()
        Me.ChannelLabel1 = New GALVITRO2.LabelNC()
        Me.ChannelLabel2 = New GALVITRO2.LabelNC()
        Me.ChannelLabel3 = New GALVITRO2.LabelNC()
        Me.ChannelSpin1 = New GALVITRO2.SpinBoxNC()
        Me.ChannelSpin2 = New GALVITRO2.SpinBoxNC()
        Me.ChannelSpin3 = New GALVITRO2.SpinBoxNC()
        Me.HeaderLabel = New GALVITRO2.LabelNC()
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me.Components)
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        Me.PreviewBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.MainPanel = New GALVITRO2.PanelNC()
        Me.FormBackPanel2 = New GALVITRO2.PanelFormBack()
        Me.OuterPanel = New GALVITRO2.PanelNC()
        Me.SideBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.InnerPanel = New GALVITRO2.PanelNC()
        Me.SidePanel = New GALVITRO2.PanelNC()
        CType(Me.FirstSwatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreviewSwatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrimarySwatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondarySwatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RedSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GreenSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BlueSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ColorPanel.SuspendLayout()
        CType(Me.ResultSwatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrimaryColorBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondaryColorBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreviewColorBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ColorPanel2.SuspendLayout()
        CType(Me.ColorSampleBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlphaSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch110, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch210, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch82, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch92, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch102, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch112, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch122, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch132, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch142, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch152, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch162, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch172, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch182, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch192, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch202, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch212, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch222, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch232, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch242, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch252, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch262, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch272, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch282, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch292, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch302, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch312, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch322, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch332, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch342, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch352, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch362, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch372, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch382, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch392, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch422, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch522, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch622, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch722, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch78, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch80, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch211, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch310, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch410, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch510, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch610, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch710, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch83, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorSwatch103, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ColorTabs.SuspendLayout()
        Me.PaletteTab.SuspendLayout()
        Me.ListTab.SuspendLayout()
        Me.SpectrumTab.SuspendLayout()
        Me.SwatchTab.SuspendLayout()
        CType(Me.ChannelSpin1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChannelSpin2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChannelSpin3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PreviewPanel.SuspendLayout()
        Me.PreviewBorderPanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.FormBackPanel2.SuspendLayout()
        Me.SideBorderPanel.SuspendLayout()
        Me.InnerPanel.SuspendLayout()
        Me.SidePanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FirstSwatch
        '
        Me.FirstSwatch.Dock = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.DockStyle)
        Me.FirstSwatch.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.FirstSwatch.Name = StringTable.GetString(2385171)
        Me.FirstSwatch.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(47), ConstantTable2.ConstantHashValue(206))
        Me.FirstSwatch.TabIndex = ConstantTable2.ConstantHashValue(0)
        Me.FirstSwatch.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.FirstLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(23), ConstantTable2.ConstantHashValue(0))
        Me.FirstLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.FirstLabel.Name = StringTable.GetString(2385244)
        Me.FirstLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(10), ConstantTable2.ConstantHashValue(26))
        Me.FirstLabel.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.FirstLabel.Text = StringTable.GetString(2385378)
        '
        'PreviewSwatch
        '
        Me.PreviewSwatch.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(887), ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(2610))
        Me.PreviewSwatch.Dock = CType(ConstantTable2.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.PreviewSwatch.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.PreviewSwatch.Name = StringTable.GetString(2385444)
        Me.PreviewSwatch.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(47), ConstantTable2.ConstantHashValue(17))
        Me.PreviewSwatch.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.PreviewSwatch.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'Label2
        '
        Me.Label2.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.Label2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(102), ConstantTable2.ConstantHashValue(215))
        Me.Label2.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.Label2.Name = StringTable.GetString(2385535)
        Me.Label2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(33), ConstantTable2.ConstantHashValue(26))
        Me.Label2.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.Label2.Text = StringTable.GetString(2366922)
        '
        'ThirdLabel
        '
        Me.ThirdLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ThirdLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(3))
        Me.ThirdLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ThirdLabel.Name = StringTable.GetString(2366994)
        Me.ThirdLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(114), ConstantTable2.ConstantHashValue(26))
        Me.ThirdLabel.TabIndex = ConstantTable2.ConstantHashValue(15)
        Me.ThirdLabel.Text = StringTable.GetString(2366977)
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1858), ConstantTable2.ConstantHashValue(15))
        Me.OkButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.OkButton.Name = StringTable.GetString(2367086)
        Me.OkButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(19))
        Me.OkButton.TabIndex = ConstantTable2.ConstantHashValue(8)
        Me.OkButton.Text = StringTable.GetString(2367079)
        Me.OkButton.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = CType(ConstantTable2.ConstantHashValue(2), System.Windows.Forms.DialogResult)
        Me.CancelButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1536), ConstantTable2.ConstantHashValue(15))
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.CancelButton.Name = StringTable.GetString(2367067)
        Me.CancelButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(19))
        Me.CancelButton.TabIndex = ConstantTable2.ConstantHashValue(6)
        Me.CancelButton.Text = StringTable.GetString(2367053)
        Me.CancelButton.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'FourthLabel
        '
        Me.FourthLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.FourthLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(674))
        Me.FourthLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.FourthLabel.Name = StringTable.GetString(2367144)
        Me.FourthLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(94), ConstantTable2.ConstantHashValue(26))
        Me.FourthLabel.TabIndex = ConstantTable2.ConstantHashValue(25)
        Me.FourthLabel.Text = StringTable.GetString(2367151)
        '
        'PrimarySwatch
        '
        Me.PrimarySwatch.Cursor = System.Windows.Forms.Cursors.Cross
        Me.PrimarySwatch.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(21))
        Me.PrimarySwatch.Name = StringTable.GetString(2367212)
        Me.PrimarySwatch.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(156), ConstantTable2.ConstantHashValue(156))
        Me.PrimarySwatch.TabIndex = ConstantTable2.ConstantHashValue(203)
        Me.PrimarySwatch.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'SecondarySwatch
        '
        Me.SecondarySwatch.Cursor = System.Windows.Forms.Cursors.Cross
        Me.SecondarySwatch.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1300), ConstantTable2.ConstantHashValue(21))
        Me.SecondarySwatch.Name = StringTable.GetString(2367206)
        Me.SecondarySwatch.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(23), ConstantTable2.ConstantHashValue(156))
        Me.SecondarySwatch.TabIndex = ConstantTable2.ConstantHashValue(209)
        Me.SecondarySwatch.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'RedSpinBox
        '
        Me.RedSpinBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(2600))
        Dim redMaximumBits(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        redMaximumBits(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(156)
        Me.RedSpinBox.Maximum = New Decimal(redMaximumBits)
        Dim redMinimumBits(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        redMinimumBits(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(1)
        redMinimumBits(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(3199)
        Me.RedSpinBox.Minimum = New Decimal(redMinimumBits)
        Me.RedSpinBox.Name = StringTable.GetString(2367273)
        Me.RedSpinBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(87))
        Me.RedSpinBox.TabIndex = ConstantTable2.ConstantHashValue(212)
        '
        'GreenSpinBox
        '
        Me.GreenSpinBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(3198))
        Dim greenMaximumBits(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        greenMaximumBits(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(953)
        Me.GreenSpinBox.Maximum = New Decimal(greenMaximumBits)
        Me.GreenSpinBox.Name = StringTable.GetString(2367263)
        Me.GreenSpinBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(87))
        Me.GreenSpinBox.TabIndex = ConstantTable2.ConstantHashValue(47)
        '
        'BlueSpinBox
        '
        Me.BlueSpinBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(300))
        Dim blueMaximumBits(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        blueMaximumBits(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(953)
        Me.BlueSpinBox.Maximum = New Decimal(blueMaximumBits)
        Me.BlueSpinBox.Name = StringTable.GetString(2367350)
        Me.BlueSpinBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(87))
        Me.BlueSpinBox.TabIndex = ConstantTable2.ConstantHashValue(524)
        '
        'FifthLabel
        '
        Me.FifthLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.FifthLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(306))
        Me.FifthLabel.Name = StringTable.GetString(2367308)
        Me.FifthLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(19), ConstantTable2.ConstantHashValue(26))
        Me.FifthLabel.TabIndex = ConstantTable2.ConstantHashValue(46)
        Me.FifthLabel.Text = StringTable.GetString(2367409)
        '
        'SixthLabel
        '
        Me.SixthLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.SixthLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(160))
        Me.SixthLabel.Name = StringTable.GetString(2367393)
        Me.SixthLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(112), ConstantTable2.ConstantHashValue(26))
        Me.SixthLabel.TabIndex = ConstantTable2.ConstantHashValue(44)
        Me.SixthLabel.Text = StringTable.GetString(2367437)
        '
        'SeventhLabel
        '
        Me.SeventhLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.SeventhLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(136))
        Me.SeventhLabel.Name = StringTable.GetString(2365489)
        Me.SeventhLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(22), ConstantTable2.ConstantHashValue(26))
        Me.SeventhLabel.TabIndex = ConstantTable2.ConstantHashValue(149)
        Me.SeventhLabel.Text = StringTable.GetString(2393059)
        '
        'FirstRadioButton
        '
        Me.FirstRadioButton.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.FirstRadioButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(87), ConstantTable2.ConstantHashValue(845))
        Me.FirstRadioButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.FirstRadioButton.Name = StringTable.GetString(2419394)
        Me.FirstRadioButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(94), ConstantTable2.ConstantHashValue(65))
        Me.FirstRadioButton.TabIndex = ConstantTable2.ConstantHashValue(76)
        Me.FirstRadioButton.Text = StringTable.GetString(2419479)
        Me.FirstRadioButton.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'SecondRadioButton
        '
        Me.SecondRadioButton.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.SecondRadioButton.Checked = ConstantTable2.ConstantHashValue(1) <> 0
        Me.SecondRadioButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(87), ConstantTable2.ConstantHashValue(62))
        Me.SecondRadioButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.SecondRadioButton.Name = StringTable.GetString(2419620)
        Me.SecondRadioButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(33), ConstantTable2.ConstantHashValue(65))
        Me.SecondRadioButton.TabIndex = ConstantTable2.ConstantHashValue(674)
        Me.SecondRadioButton.TabStop = ConstantTable2.ConstantHashValue(1) <> 0
        Me.SecondRadioButton.Text = StringTable.GetString(2417673)
        Me.SecondRadioButton.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'PickButton
        '
        Me.PickButton.BackColor = System.Drawing.Color.Silver
        Me.PickButton.FlatAppearance.BorderSize = ConstantTable2.ConstantHashValue(0)
        Me.PickButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PickButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PickButton.FlatStyle = CType(ConstantTable2.ConstantHashValue(0), System.Windows.Forms.FlatStyle)
        Me.PickButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(248))
        Me.PickButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.PickButton.Name = StringTable.GetString(2417763)
        Me.PickButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(64), ConstantTable2.ConstantHashValue(64))
        Me.PickButton.TabIndex = ConstantTable2.ConstantHashValue(767)
        Me.PickButton.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorPanel
        '
        Me.ColorPanel.Controls.Add(Me.PickButton)
        Me.ColorPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(398), ConstantTable2.ConstantHashValue(102))
        Me.ColorPanel.Name = StringTable.GetString(2417730)
        Me.ColorPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(1854))
        Me.ColorPanel.TabIndex = ConstantTable2.ConstantHashValue(768)
        '
        'ResultSwatch
        '
        Me.ResultSwatch.BackColor = System.Drawing.Color.Black
        Me.ResultSwatch.BackgroundImageLayout = CType(ConstantTable2.ConstantHashValue(0), System.Windows.Forms.ImageLayout)
        Me.ResultSwatch.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1184), ConstantTable2.ConstantHashValue(18))
        Me.ResultSwatch.Name = StringTable.GetString(2417917)
        Me.ResultSwatch.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(15))
        Me.ResultSwatch.TabIndex = ConstantTable2.ConstantHashValue(420)
        Me.ResultSwatch.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'PrimaryColorBox
        '
        Me.PrimaryColorBox.BackColor = System.Drawing.Color.Black
        Me.PrimaryColorBox.BackgroundImageLayout = CType(ConstantTable2.ConstantHashValue(0), System.Windows.Forms.ImageLayout)
        Me.PrimaryColorBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1184), ConstantTable2.ConstantHashValue(30))
        Me.PrimaryColorBox.Name = StringTable.GetString(2417864)
        Me.PrimaryColorBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(15))
        Me.PrimaryColorBox.TabIndex = ConstantTable2.ConstantHashValue(499)
        Me.PrimaryColorBox.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'SecondaryColorBox
        '
        Me.SecondaryColorBox.BackColor = System.Drawing.Color.Black
        Me.SecondaryColorBox.BackgroundImageLayout = CType(ConstantTable2.ConstantHashValue(0), System.Windows.Forms.ImageLayout)
        Me.SecondaryColorBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(120))
        Me.SecondaryColorBox.Name = StringTable.GetString(2417947)
        Me.SecondaryColorBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(12))
        Me.SecondaryColorBox.TabIndex = ConstantTable2.ConstantHashValue(816)
        Me.SecondaryColorBox.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'PreviewColorBox
        '
        Me.PreviewColorBox.BackColor = System.Drawing.Color.Black
        Me.PreviewColorBox.BackgroundImageLayout = CType(ConstantTable2.ConstantHashValue(0), System.Windows.Forms.ImageLayout)
        Me.PreviewColorBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(120))
        Me.PreviewColorBox.Name = StringTable.GetString(2418111)
        Me.PreviewColorBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(12))
        Me.PreviewColorBox.TabIndex = ConstantTable2.ConstantHashValue(817)
        Me.PreviewColorBox.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorPanel2
        '
        Me.ColorPanel2.BorderStyle = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.BorderStyle)
        Me.ColorPanel2.Controls.Add(Me.FirstSwatch)
        Me.ColorPanel2.Controls.Add(Me.PreviewSwatch)
        Me.ColorPanel2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(65))
        Me.ColorPanel2.Name = StringTable.GetString(2418173)
        Me.ColorPanel2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(46), ConstantTable2.ConstantHashValue(137))
        Me.ColorPanel2.TabIndex = ConstantTable2.ConstantHashValue(1000)
        '
        'OkButton2
        '
        Me.OkButton2.BackgroundImageLayout = CType(ConstantTable2.ConstantHashValue(12), System.Windows.Forms.ImageLayout)
        Me.OkButton2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(15))
        Me.OkButton2.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.OkButton2.Name = StringTable.GetString(2381271)
        Me.OkButton2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(19))
        Me.OkButton2.TabIndex = ConstantTable2.ConstantHashValue(215)
        Me.OkButton2.Text = StringTable.GetString(2381352)
        Me.HelpToolTip.SetToolTip(Me.OkButton2, StringTable.GetString(2381424))
        Me.OkButton2.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'ColorSampleBox
        '
        Me.ColorSampleBox.Cursor = System.Windows.Forms.Cursors.Cross
        Me.ColorSampleBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(21))
        Me.ColorSampleBox.Name = StringTable.GetString(2381581)
        Me.ColorSampleBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(191))
        Me.ColorSampleBox.TabIndex = ConstantTable2.ConstantHashValue(2043)
        Me.ColorSampleBox.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'CancelButton2
        '
        Me.CancelButton2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(843), ConstantTable2.ConstantHashValue(48))
        Me.CancelButton2.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.CancelButton2.Name = StringTable.GetString(2379857)
        Me.CancelButton2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(28), ConstantTable2.ConstantHashValue(170))
        Me.CancelButton2.TabIndex = ConstantTable2.ConstantHashValue(2059)
        Me.CancelButton2.Text = StringTable.GetString(2380066)
        Me.CancelButton2.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'AlphaSpinBox
        '
        Me.AlphaSpinBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(2821))
        Dim alphaMaximumBits(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        alphaMaximumBits(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(65)
        Me.AlphaSpinBox.Maximum = New Decimal(alphaMaximumBits)
        Dim alphaMinimumBits(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        alphaMinimumBits(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(2)
        Me.AlphaSpinBox.Minimum = New Decimal(alphaMinimumBits)
        Me.AlphaSpinBox.Name = StringTable.GetString(2380571)
        Me.AlphaSpinBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(111), ConstantTable2.ConstantHashValue(87))
        Me.AlphaSpinBox.TabIndex = ConstantTable2.ConstantHashValue(2060)
        Dim alphaValueBits(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        alphaValueBits(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(8)
        Me.AlphaSpinBox.Value = New Decimal(alphaValueBits)
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.HintLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(18), ConstantTable2.ConstantHashValue(2288))
        Me.HintLabel.Name = StringTable.GetString(2380546)
        Me.HintLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(26))
        Me.HintLabel.TabIndex = ConstantTable2.ConstantHashValue(507)
        Me.HintLabel.Text = StringTable.GetString(2380654)
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(843), ConstantTable2.ConstantHashValue(956))
        Me.ResetButton.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ResetButton.Name = StringTable.GetString(2380628)
        Me.ResetButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(28), ConstantTable2.ConstantHashValue(170))
        Me.ResetButton.TabIndex = ConstantTable2.ConstantHashValue(3198)
        Me.ResetButton.Text = StringTable.GetString(2380725)
        Me.HelpToolTip.SetToolTip(Me.ResetButton, StringTable.GetString(2380788))
        Me.ResetButton.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'ColorSwatch1
        '
        Me.ColorSwatch1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch1.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(21))
        Me.ColorSwatch1.Name = StringTable.GetString(2403376)
        Me.ColorSwatch1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch1.TabIndex = ConstantTable2.ConstantHashValue(2579)
        Me.ColorSwatch1.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch2
        '
        Me.ColorSwatch2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(251))
        Me.ColorSwatch2.Name = StringTable.GetString(2403450)
        Me.ColorSwatch2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch2.TabIndex = ConstantTable2.ConstantHashValue(160)
        Me.ColorSwatch2.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch3
        '
        Me.ColorSwatch3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch3.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(329))
        Me.ColorSwatch3.Name = StringTable.GetString(2403577)
        Me.ColorSwatch3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch3.TabIndex = ConstantTable2.ConstantHashValue(159)
        Me.ColorSwatch3.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch4
        '
        Me.ColorSwatch4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch4.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(212))
        Me.ColorSwatch4.Name = StringTable.GetString(2403551)
        Me.ColorSwatch4.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch4.TabIndex = ConstantTable2.ConstantHashValue(1517)
        Me.ColorSwatch4.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch5
        '
        Me.ColorSwatch5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch5.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(507))
        Me.ColorSwatch5.Name = StringTable.GetString(2403637)
        Me.ColorSwatch5.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch5.TabIndex = ConstantTable2.ConstantHashValue(1955)
        Me.ColorSwatch5.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch6
        '
        Me.ColorSwatch6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch6.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(2402))
        Me.ColorSwatch6.Name = StringTable.GetString(2403702)
        Me.ColorSwatch6.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch6.TabIndex = ConstantTable2.ConstantHashValue(1958)
        Me.ColorSwatch6.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch7
        '
        Me.ColorSwatch7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch7.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(208))
        Me.ColorSwatch7.Name = StringTable.GetString(2403666)
        Me.ColorSwatch7.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch7.TabIndex = ConstantTable2.ConstantHashValue(1946)
        Me.ColorSwatch7.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch8
        '
        Me.ColorSwatch8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch8.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(57))
        Me.ColorSwatch8.Name = StringTable.GetString(2403756)
        Me.ColorSwatch8.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch8.TabIndex = ConstantTable2.ConstantHashValue(1527)
        Me.ColorSwatch8.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch9
        '
        Me.ColorSwatch9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch9.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(507))
        Me.ColorSwatch9.Name = StringTable.GetString(2403719)
        Me.ColorSwatch9.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch9.TabIndex = ConstantTable2.ConstantHashValue(1304)
        Me.ColorSwatch9.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch10
        '
        Me.ColorSwatch10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch10.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(2402))
        Me.ColorSwatch10.Name = StringTable.GetString(2404011)
        Me.ColorSwatch10.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch10.TabIndex = ConstantTable2.ConstantHashValue(1302)
        Me.ColorSwatch10.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch11
        '
        Me.ColorSwatch11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch11.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(208))
        Me.ColorSwatch11.Name = StringTable.GetString(2403979)
        Me.ColorSwatch11.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch11.TabIndex = ConstantTable2.ConstantHashValue(1300)
        Me.ColorSwatch11.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch12
        '
        Me.ColorSwatch12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch12.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(57))
        Me.ColorSwatch12.Name = StringTable.GetString(2404044)
        Me.ColorSwatch12.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch12.TabIndex = ConstantTable2.ConstantHashValue(3145)
        Me.ColorSwatch12.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch13
        '
        Me.ColorSwatch13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch13.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(329))
        Me.ColorSwatch13.Name = StringTable.GetString(2395459)
        Me.ColorSwatch13.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch13.TabIndex = ConstantTable2.ConstantHashValue(1290)
        Me.ColorSwatch13.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch14
        '
        Me.ColorSwatch14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch14.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(212))
        Me.ColorSwatch14.Name = StringTable.GetString(2395728)
        Me.ColorSwatch14.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch14.TabIndex = ConstantTable2.ConstantHashValue(1858)
        Me.ColorSwatch14.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch15
        '
        Me.ColorSwatch15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch15.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(251))
        Me.ColorSwatch15.Name = StringTable.GetString(2395862)
        Me.ColorSwatch15.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch15.TabIndex = ConstantTable2.ConstantHashValue(1854)
        Me.ColorSwatch15.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch16
        '
        Me.ColorSwatch16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch16.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(21))
        Me.ColorSwatch16.Name = StringTable.GetString(2396014)
        Me.ColorSwatch16.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch16.TabIndex = ConstantTable2.ConstantHashValue(1966)
        Me.ColorSwatch16.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch17
        '
        Me.ColorSwatch17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch17.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(76), ConstantTable2.ConstantHashValue(507))
        Me.ColorSwatch17.Name = StringTable.GetString(2396088)
        Me.ColorSwatch17.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch17.TabIndex = ConstantTable2.ConstantHashValue(136)
        Me.ColorSwatch17.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch18
        '
        Me.ColorSwatch18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch18.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(76), ConstantTable2.ConstantHashValue(2402))
        Me.ColorSwatch18.Name = StringTable.GetString(2396158)
        Me.ColorSwatch18.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch18.TabIndex = ConstantTable2.ConstantHashValue(106)
        Me.ColorSwatch18.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch19
        '
        Me.ColorSwatch19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch19.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(76), ConstantTable2.ConstantHashValue(208))
        Me.ColorSwatch19.Name = StringTable.GetString(2360146)
        Me.ColorSwatch19.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch19.TabIndex = ConstantTable2.ConstantHashValue(300)
        Me.ColorSwatch19.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch20
        '
        Me.ColorSwatch20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch20.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(76), ConstantTable2.ConstantHashValue(57))
        Me.ColorSwatch20.Name = StringTable.GetString(2360285)
        Me.ColorSwatch20.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch20.TabIndex = ConstantTable2.ConstantHashValue(294)
        Me.ColorSwatch20.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch21
        '
        Me.ColorSwatch21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch21.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(76), ConstantTable2.ConstantHashValue(329))
        Me.ColorSwatch21.Name = StringTable.GetString(2366508)
        Me.ColorSwatch21.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch21.TabIndex = ConstantTable2.ConstantHashValue(304)
        Me.ColorSwatch21.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch22
        '
        Me.ColorSwatch22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch22.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(76), ConstantTable2.ConstantHashValue(212))
        Me.ColorSwatch22.Name = StringTable.GetString(2366485)
        Me.ColorSwatch22.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch22.TabIndex = ConstantTable2.ConstantHashValue(268)
        Me.ColorSwatch22.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch23
        '
        Me.ColorSwatch23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch23.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(76), ConstantTable2.ConstantHashValue(251))
        Me.ColorSwatch23.Name = StringTable.GetString(2366587)
        Me.ColorSwatch23.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch23.TabIndex = ConstantTable2.ConstantHashValue(282)
        Me.ColorSwatch23.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch24
        '
        Me.ColorSwatch24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch24.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(76), ConstantTable2.ConstantHashValue(21))
        Me.ColorSwatch24.Name = StringTable.GetString(2366548)
        Me.ColorSwatch24.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch24.TabIndex = ConstantTable2.ConstantHashValue(273)
        Me.ColorSwatch24.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch25
        '
        Me.ColorSwatch25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch25.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(356), ConstantTable2.ConstantHashValue(507))
        Me.ColorSwatch25.Name = StringTable.GetString(2366679)
        Me.ColorSwatch25.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch25.TabIndex = ConstantTable2.ConstantHashValue(272)
        Me.ColorSwatch25.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch26
        '
        Me.ColorSwatch26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch26.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(356), ConstantTable2.ConstantHashValue(2402))
        Me.ColorSwatch26.Name = StringTable.GetString(2366814)
        Me.ColorSwatch26.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch26.TabIndex = ConstantTable2.ConstantHashValue(395)
        Me.ColorSwatch26.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch27
        '
        Me.ColorSwatch27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch27.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(356), ConstantTable2.ConstantHashValue(208))
        Me.ColorSwatch27.Name = StringTable.GetString(2366795)
        Me.ColorSwatch27.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch27.TabIndex = ConstantTable2.ConstantHashValue(278)
        Me.ColorSwatch27.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch28
        '
        Me.ColorSwatch28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch28.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(356), ConstantTable2.ConstantHashValue(57))
        Me.ColorSwatch28.Name = StringTable.GetString(2366904)
        Me.ColorSwatch28.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch28.TabIndex = ConstantTable2.ConstantHashValue(293)
        Me.ColorSwatch28.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch29
        '
        Me.ColorSwatch29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch29.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(356), ConstantTable2.ConstantHashValue(329))
        Me.ColorSwatch29.Name = StringTable.GetString(2366884)
        Me.ColorSwatch29.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch29.TabIndex = ConstantTable2.ConstantHashValue(292)
        Me.ColorSwatch29.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch30
        '
        Me.ColorSwatch30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch30.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(356), ConstantTable2.ConstantHashValue(212))
        Me.ColorSwatch30.Name = StringTable.GetString(2366865)
        Me.ColorSwatch30.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch30.TabIndex = ConstantTable2.ConstantHashValue(291)
        Me.ColorSwatch30.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch31
        '
        Me.ColorSwatch31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch31.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(356), ConstantTable2.ConstantHashValue(251))
        Me.ColorSwatch31.Name = StringTable.GetString(2385507)
        Me.ColorSwatch31.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch31.TabIndex = ConstantTable2.ConstantHashValue(290)
        Me.ColorSwatch31.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch32
        '
        Me.ColorSwatch32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch32.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(356), ConstantTable2.ConstantHashValue(21))
        Me.ColorSwatch32.Name = StringTable.GetString(2385547)
        Me.ColorSwatch32.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch32.TabIndex = ConstantTable2.ConstantHashValue(1309)
        Me.ColorSwatch32.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch33
        '
        Me.ColorSwatch33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch33.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(507))
        Me.ColorSwatch33.Name = StringTable.GetString(2385707)
        Me.ColorSwatch33.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch33.TabIndex = ConstantTable2.ConstantHashValue(547)
        Me.ColorSwatch33.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch34
        '
        Me.ColorSwatch34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch34.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(2402))
        Me.ColorSwatch34.Name = StringTable.GetString(2385765)
        Me.ColorSwatch34.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch34.TabIndex = ConstantTable2.ConstantHashValue(72)
        Me.ColorSwatch34.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch35
        '
        Me.ColorSwatch35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch35.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(208))
        Me.ColorSwatch35.Name = StringTable.GetString(2390544)
        Me.ColorSwatch35.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch35.TabIndex = ConstantTable2.ConstantHashValue(71)
        Me.ColorSwatch35.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch36
        '
        Me.ColorSwatch36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch36.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(57))
        Me.ColorSwatch36.Name = StringTable.GetString(2390840)
        Me.ColorSwatch36.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch36.TabIndex = ConstantTable2.ConstantHashValue(519)
        Me.ColorSwatch36.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch37
        '
        Me.ColorSwatch37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch37.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(329))
        Me.ColorSwatch37.Name = StringTable.GetString(2390798)
        Me.ColorSwatch37.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch37.TabIndex = ConstantTable2.ConstantHashValue(522)
        Me.ColorSwatch37.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch38
        '
        Me.ColorSwatch38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch38.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(212))
        Me.ColorSwatch38.Name = StringTable.GetString(2390859)
        Me.ColorSwatch38.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch38.TabIndex = ConstantTable2.ConstantHashValue(749)
        Me.ColorSwatch38.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch110
        '
        Me.ColorSwatch110.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch110.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(251))
        Me.ColorSwatch110.Name = StringTable.GetString(2389473)
        Me.ColorSwatch110.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch110.TabIndex = ConstantTable2.ConstantHashValue(654)
        Me.ColorSwatch110.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch210
        '
        Me.ColorSwatch210.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch210.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(21))
        Me.ColorSwatch210.Name = StringTable.GetString(2389590)
        Me.ColorSwatch210.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch210.TabIndex = ConstantTable2.ConstantHashValue(264)
        Me.ColorSwatch210.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch39
        '
        Me.ColorSwatch39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch39.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(507))
        Me.ColorSwatch39.Name = StringTable.GetString(2378472)
        Me.ColorSwatch39.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch39.TabIndex = ConstantTable2.ConstantHashValue(748)
        Me.ColorSwatch39.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch42
        '
        Me.ColorSwatch42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch42.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(2402))
        Me.ColorSwatch42.Name = StringTable.GetString(2378730)
        Me.ColorSwatch42.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch42.TabIndex = ConstantTable2.ConstantHashValue(152)
        Me.ColorSwatch42.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch52
        '
        Me.ColorSwatch52.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch52.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(208))
        Me.ColorSwatch52.Name = StringTable.GetString(2376708)
        Me.ColorSwatch52.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch52.TabIndex = ConstantTable2.ConstantHashValue(521)
        Me.ColorSwatch52.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch62
        '
        Me.ColorSwatch62.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch62.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(57))
        Me.ColorSwatch62.Name = StringTable.GetString(2418149)
        Me.ColorSwatch62.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch62.TabIndex = ConstantTable2.ConstantHashValue(520)
        Me.ColorSwatch62.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch72
        '
        Me.ColorSwatch72.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch72.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(329))
        Me.ColorSwatch72.Name = StringTable.GetString(2418118)
        Me.ColorSwatch72.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch72.TabIndex = ConstantTable2.ConstantHashValue(398)
        Me.ColorSwatch72.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch82
        '
        Me.ColorSwatch82.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch82.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(212))
        Me.ColorSwatch82.Name = StringTable.GetString(2418456)
        Me.ColorSwatch82.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch82.TabIndex = ConstantTable2.ConstantHashValue(746)
        Me.ColorSwatch82.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch92
        '
        Me.ColorSwatch92.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch92.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(251))
        Me.ColorSwatch92.Name = StringTable.GetString(2418439)
        Me.ColorSwatch92.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch92.TabIndex = ConstantTable2.ConstantHashValue(745)
        Me.ColorSwatch92.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch102
        '
        Me.ColorSwatch102.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch102.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(21))
        Me.ColorSwatch102.Name = StringTable.GetString(2418523)
        Me.ColorSwatch102.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch102.TabIndex = ConstantTable2.ConstantHashValue(13)
        Me.ColorSwatch102.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch112
        '
        Me.ColorSwatch112.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch112.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(55), ConstantTable2.ConstantHashValue(507))
        Me.ColorSwatch112.Name = StringTable.GetString(2418656)
        Me.ColorSwatch112.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch112.TabIndex = ConstantTable2.ConstantHashValue(738)
        Me.ColorSwatch112.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch122
        '
        Me.ColorSwatch122.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch122.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(55), ConstantTable2.ConstantHashValue(2402))
        Me.ColorSwatch122.Name = StringTable.GetString(2418631)
        Me.ColorSwatch122.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch122.TabIndex = ConstantTable2.ConstantHashValue(737)
        Me.ColorSwatch122.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch132
        '
        Me.ColorSwatch132.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch132.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(55), ConstantTable2.ConstantHashValue(208))
        Me.ColorSwatch132.Name = StringTable.GetString(2416692)
        Me.ColorSwatch132.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch132.TabIndex = ConstantTable2.ConstantHashValue(750)
        Me.ColorSwatch132.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch142
        '
        Me.ColorSwatch142.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch142.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(55), ConstantTable2.ConstantHashValue(57))
        Me.ColorSwatch142.Name = StringTable.GetString(2416677)
        Me.ColorSwatch142.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch142.TabIndex = ConstantTable2.ConstantHashValue(518)
        Me.ColorSwatch142.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch152
        '
        Me.ColorSwatch152.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch152.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(55), ConstantTable2.ConstantHashValue(329))
        Me.ColorSwatch152.Name = StringTable.GetString(2416653)
        Me.ColorSwatch152.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch152.TabIndex = ConstantTable2.ConstantHashValue(301)
        Me.ColorSwatch152.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch162
        '
        Me.ColorSwatch162.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch162.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(55), ConstantTable2.ConstantHashValue(212))
        Me.ColorSwatch162.Name = StringTable.GetString(2416759)
        Me.ColorSwatch162.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch162.TabIndex = ConstantTable2.ConstantHashValue(43)
        Me.ColorSwatch162.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch172
        '
        Me.ColorSwatch172.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch172.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(55), ConstantTable2.ConstantHashValue(251))
        Me.ColorSwatch172.Name = StringTable.GetString(2416735)
        Me.ColorSwatch172.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch172.TabIndex = ConstantTable2.ConstantHashValue(42)
        Me.ColorSwatch172.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch182
        '
        Me.ColorSwatch182.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch182.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(55), ConstantTable2.ConstantHashValue(21))
        Me.ColorSwatch182.Name = StringTable.GetString(2387495)
        Me.ColorSwatch182.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch182.TabIndex = ConstantTable2.ConstantHashValue(274)
        Me.ColorSwatch182.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch192
        '
        Me.ColorSwatch192.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch192.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(81), ConstantTable2.ConstantHashValue(507))
        Me.ColorSwatch192.Name = StringTable.GetString(2387730)
        Me.ColorSwatch192.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch192.TabIndex = ConstantTable2.ConstantHashValue(180)
        Me.ColorSwatch192.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch202
        '
        Me.ColorSwatch202.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch202.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(81), ConstantTable2.ConstantHashValue(2402))
        Me.ColorSwatch202.Name = StringTable.GetString(2387824)
        Me.ColorSwatch202.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch202.TabIndex = ConstantTable2.ConstantHashValue(299)
        Me.ColorSwatch202.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch212
        '
        Me.ColorSwatch212.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch212.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(81), ConstantTable2.ConstantHashValue(208))
        Me.ColorSwatch212.Name = StringTable.GetString(2387800)
        Me.ColorSwatch212.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch212.TabIndex = ConstantTable2.ConstantHashValue(298)
        Me.ColorSwatch212.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch222
        '
        Me.ColorSwatch222.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch222.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(81), ConstantTable2.ConstantHashValue(57))
        Me.ColorSwatch222.Name = StringTable.GetString(2387882)
        Me.ColorSwatch222.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch222.TabIndex = ConstantTable2.ConstantHashValue(297)
        Me.ColorSwatch222.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch232
        '
        Me.ColorSwatch232.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch232.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(81), ConstantTable2.ConstantHashValue(329))
        Me.ColorSwatch232.Name = StringTable.GetString(2387846)
        Me.ColorSwatch232.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch232.TabIndex = ConstantTable2.ConstantHashValue(296)
        Me.ColorSwatch232.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch242
        '
        Me.ColorSwatch242.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch242.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(81), ConstantTable2.ConstantHashValue(212))
        Me.ColorSwatch242.Name = StringTable.GetString(2387942)
        Me.ColorSwatch242.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch242.TabIndex = ConstantTable2.ConstantHashValue(287)
        Me.ColorSwatch242.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch252
        '
        Me.ColorSwatch252.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch252.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(81), ConstantTable2.ConstantHashValue(251))
        Me.ColorSwatch252.Name = StringTable.GetString(2385925)
        Me.ColorSwatch252.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch252.TabIndex = ConstantTable2.ConstantHashValue(295)
        Me.ColorSwatch252.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch262
        '
        Me.ColorSwatch262.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch262.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(81), ConstantTable2.ConstantHashValue(21))
        Me.ColorSwatch262.Name = StringTable.GetString(2386504)
        Me.ColorSwatch262.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch262.TabIndex = ConstantTable2.ConstantHashValue(307)
        Me.ColorSwatch262.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch272
        '
        Me.ColorSwatch272.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch272.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(298), ConstantTable2.ConstantHashValue(507))
        Me.ColorSwatch272.Name = StringTable.GetString(2386615)
        Me.ColorSwatch272.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch272.TabIndex = ConstantTable2.ConstantHashValue(742)
        Me.ColorSwatch272.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch282
        '
        Me.ColorSwatch282.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch282.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(298), ConstantTable2.ConstantHashValue(2402))
        Me.ColorSwatch282.Name = StringTable.GetString(2386683)
        Me.ColorSwatch282.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch282.TabIndex = ConstantTable2.ConstantHashValue(741)
        Me.ColorSwatch282.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch292
        '
        Me.ColorSwatch292.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch292.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(298), ConstantTable2.ConstantHashValue(208))
        Me.ColorSwatch292.Name = StringTable.GetString(2386648)
        Me.ColorSwatch292.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch292.TabIndex = ConstantTable2.ConstantHashValue(1539)
        Me.ColorSwatch292.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch302
        '
        Me.ColorSwatch302.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch302.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(298), ConstantTable2.ConstantHashValue(57))
        Me.ColorSwatch302.Name = StringTable.GetString(2376350)
        Me.ColorSwatch302.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch302.TabIndex = ConstantTable2.ConstantHashValue(1533)
        Me.ColorSwatch302.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch312
        '
        Me.ColorSwatch312.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch312.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(298), ConstantTable2.ConstantHashValue(329))
        Me.ColorSwatch312.Name = StringTable.GetString(2376496)
        Me.ColorSwatch312.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch312.TabIndex = ConstantTable2.ConstantHashValue(2049)
        Me.ColorSwatch312.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch322
        '
        Me.ColorSwatch322.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch322.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(298), ConstantTable2.ConstantHashValue(212))
        Me.ColorSwatch322.Name = StringTable.GetString(2382253)
        Me.ColorSwatch322.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch322.TabIndex = ConstantTable2.ConstantHashValue(806)
        Me.ColorSwatch322.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch332
        '
        Me.ColorSwatch332.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch332.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(298), ConstantTable2.ConstantHashValue(251))
        Me.ColorSwatch332.Name = StringTable.GetString(2382311)
        Me.ColorSwatch332.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch332.TabIndex = ConstantTable2.ConstantHashValue(454)
        Me.ColorSwatch332.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch342
        '
        Me.ColorSwatch342.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch342.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(298), ConstantTable2.ConstantHashValue(21))
        Me.ColorSwatch342.Name = StringTable.GetString(2382359)
        Me.ColorSwatch342.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch342.TabIndex = ConstantTable2.ConstantHashValue(805)
        Me.ColorSwatch342.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch352
        '
        Me.ColorSwatch352.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch352.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(507))
        Me.ColorSwatch352.Name = StringTable.GetString(2382483)
        Me.ColorSwatch352.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch352.TabIndex = ConstantTable2.ConstantHashValue(747)
        Me.ColorSwatch352.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch362
        '
        Me.ColorSwatch362.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch362.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(2402))
        Me.ColorSwatch362.Name = StringTable.GetString(2382738)
        Me.ColorSwatch362.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch362.TabIndex = ConstantTable2.ConstantHashValue(664)
        Me.ColorSwatch362.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch372
        '
        Me.ColorSwatch372.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch372.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(208))
        Me.ColorSwatch372.Name = StringTable.GetString(2380921)
        Me.ColorSwatch372.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch372.TabIndex = ConstantTable2.ConstantHashValue(332)
        Me.ColorSwatch372.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch382
        '
        Me.ColorSwatch382.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch382.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(57))
        Me.ColorSwatch382.Name = StringTable.GetString(2380959)
        Me.ColorSwatch382.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch382.TabIndex = ConstantTable2.ConstantHashValue(739)
        Me.ColorSwatch382.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch392
        '
        Me.ColorSwatch392.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch392.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(329))
        Me.ColorSwatch392.Name = StringTable.GetString(2381008)
        Me.ColorSwatch392.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch392.TabIndex = ConstantTable2.ConstantHashValue(773)
        Me.ColorSwatch392.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch40
        '
        Me.ColorSwatch40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch40.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(212))
        Me.ColorSwatch40.Name = StringTable.GetString(2381005)
        Me.ColorSwatch40.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch40.TabIndex = ConstantTable2.ConstantHashValue(528)
        Me.ColorSwatch40.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch41
        '
        Me.ColorSwatch41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch41.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(251))
        Me.ColorSwatch41.Name = StringTable.GetString(2381093)
        Me.ColorSwatch41.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch41.TabIndex = ConstantTable2.ConstantHashValue(448)
        Me.ColorSwatch41.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch422
        '
        Me.ColorSwatch422.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch422.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(21))
        Me.ColorSwatch422.Name = StringTable.GetString(2381057)
        Me.ColorSwatch422.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch422.TabIndex = ConstantTable2.ConstantHashValue(471)
        Me.ColorSwatch422.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch43
        '
        Me.ColorSwatch43.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch43.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(507))
        Me.ColorSwatch43.Name = StringTable.GetString(2416829)
        Me.ColorSwatch43.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch43.TabIndex = ConstantTable2.ConstantHashValue(657)
        Me.ColorSwatch43.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch44
        '
        Me.ColorSwatch44.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch44.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(2402))
        Me.ColorSwatch44.Name = StringTable.GetString(2416807)
        Me.ColorSwatch44.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch44.TabIndex = ConstantTable2.ConstantHashValue(474)
        Me.ColorSwatch44.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch45
        '
        Me.ColorSwatch45.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch45.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(208))
        Me.ColorSwatch45.Name = StringTable.GetString(2416770)
        Me.ColorSwatch45.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch45.TabIndex = ConstantTable2.ConstantHashValue(658)
        Me.ColorSwatch45.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch46
        '
        Me.ColorSwatch46.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch46.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(57))
        Me.ColorSwatch46.Name = StringTable.GetString(2416877)
        Me.ColorSwatch46.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch46.TabIndex = ConstantTable2.ConstantHashValue(563)
        Me.ColorSwatch46.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch47
        '
        Me.ColorSwatch47.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch47.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(329))
        Me.ColorSwatch47.Name = StringTable.GetString(2416848)
        Me.ColorSwatch47.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch47.TabIndex = ConstantTable2.ConstantHashValue(194)
        Me.ColorSwatch47.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch48
        '
        Me.ColorSwatch48.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch48.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(212))
        Me.ColorSwatch48.Name = StringTable.GetString(2416838)
        Me.ColorSwatch48.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch48.TabIndex = ConstantTable2.ConstantHashValue(530)
        Me.ColorSwatch48.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch49
        '
        Me.ColorSwatch49.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch49.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(251))
        Me.ColorSwatch49.Name = StringTable.GetString(2416943)
        Me.ColorSwatch49.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch49.TabIndex = ConstantTable2.ConstantHashValue(529)
        Me.ColorSwatch49.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch50
        '
        Me.ColorSwatch50.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch50.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(21))
        Me.ColorSwatch50.Name = StringTable.GetString(2416905)
        Me.ColorSwatch50.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch50.TabIndex = ConstantTable2.ConstantHashValue(562)
        Me.ColorSwatch50.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch51
        '
        Me.ColorSwatch51.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch51.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(386), ConstantTable2.ConstantHashValue(107))
        Me.ColorSwatch51.Name = StringTable.GetString(2417015)
        Me.ColorSwatch51.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch51.TabIndex = ConstantTable2.ConstantHashValue(69)
        Me.ColorSwatch51.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch522
        '
        Me.ColorSwatch522.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch522.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(732), ConstantTable2.ConstantHashValue(107))
        Me.ColorSwatch522.Name = StringTable.GetString(2416981)
        Me.ColorSwatch522.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch522.TabIndex = ConstantTable2.ConstantHashValue(124)
        Me.ColorSwatch522.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch53
        '
        Me.ColorSwatch53.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch53.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(238), ConstantTable2.ConstantHashValue(107))
        Me.ColorSwatch53.Name = StringTable.GetString(2417085)
        Me.ColorSwatch53.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch53.TabIndex = ConstantTable2.ConstantHashValue(123)
        Me.ColorSwatch53.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch54
        '
        Me.ColorSwatch54.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch54.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(39), ConstantTable2.ConstantHashValue(107))
        Me.ColorSwatch54.Name = StringTable.GetString(2417188)
        Me.ColorSwatch54.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch54.TabIndex = ConstantTable2.ConstantHashValue(122)
        Me.ColorSwatch54.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch55
        '
        Me.ColorSwatch55.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch55.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(107))
        Me.ColorSwatch55.Name = StringTable.GetString(2354859)
        Me.ColorSwatch55.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch55.TabIndex = ConstantTable2.ConstantHashValue(125)
        Me.ColorSwatch55.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch56
        '
        Me.ColorSwatch56.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch56.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1326), ConstantTable2.ConstantHashValue(107))
        Me.ColorSwatch56.Name = StringTable.GetString(2354836)
        Me.ColorSwatch56.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch56.TabIndex = ConstantTable2.ConstantHashValue(128)
        Me.ColorSwatch56.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch57
        '
        Me.ColorSwatch57.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch57.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(119), ConstantTable2.ConstantHashValue(107))
        Me.ColorSwatch57.Name = StringTable.GetString(2353414)
        Me.ColorSwatch57.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch57.TabIndex = ConstantTable2.ConstantHashValue(127)
        Me.ColorSwatch57.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch58
        '
        Me.ColorSwatch58.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch58.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(107))
        Me.ColorSwatch58.Name = StringTable.GetString(2357878)
        Me.ColorSwatch58.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch58.TabIndex = ConstantTable2.ConstantHashValue(126)
        Me.ColorSwatch58.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch59
        '
        Me.ColorSwatch59.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch59.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(238), ConstantTable2.ConstantHashValue(101))
        Me.ColorSwatch59.Name = StringTable.GetString(2357932)
        Me.ColorSwatch59.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch59.TabIndex = ConstantTable2.ConstantHashValue(2357)
        Me.ColorSwatch59.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch60
        '
        Me.ColorSwatch60.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch60.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(39), ConstantTable2.ConstantHashValue(101))
        Me.ColorSwatch60.Name = StringTable.GetString(2350365)
        Me.ColorSwatch60.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch60.TabIndex = ConstantTable2.ConstantHashValue(2036)
        Me.ColorSwatch60.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch61
        '
        Me.ColorSwatch61.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch61.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(101))
        Me.ColorSwatch61.Name = StringTable.GetString(2350348)
        Me.ColorSwatch61.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch61.TabIndex = ConstantTable2.ConstantHashValue(1031)
        Me.ColorSwatch61.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch622
        '
        Me.ColorSwatch622.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch622.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1326), ConstantTable2.ConstantHashValue(101))
        Me.ColorSwatch622.Name = StringTable.GetString(2350442)
        Me.ColorSwatch622.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch622.TabIndex = ConstantTable2.ConstantHashValue(79)
        Me.ColorSwatch622.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch63
        '
        Me.ColorSwatch63.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch63.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(119), ConstantTable2.ConstantHashValue(101))
        Me.ColorSwatch63.Name = StringTable.GetString(2350420)
        Me.ColorSwatch63.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch63.TabIndex = ConstantTable2.ConstantHashValue(78)
        Me.ColorSwatch63.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch64
        '
        Me.ColorSwatch64.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch64.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(101))
        Me.ColorSwatch64.Name = StringTable.GetString(2350401)
        Me.ColorSwatch64.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch64.TabIndex = ConstantTable2.ConstantHashValue(70)
        Me.ColorSwatch64.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch65
        '
        Me.ColorSwatch65.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch65.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(3145), ConstantTable2.ConstantHashValue(107))
        Me.ColorSwatch65.Name = StringTable.GetString(2350821)
        Me.ColorSwatch65.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch65.TabIndex = ConstantTable2.ConstantHashValue(744)
        Me.ColorSwatch65.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch66
        '
        Me.ColorSwatch66.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch66.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(2422), ConstantTable2.ConstantHashValue(107))
        Me.ColorSwatch66.Name = StringTable.GetString(2350802)
        Me.ColorSwatch66.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch66.TabIndex = ConstantTable2.ConstantHashValue(573)
        Me.ColorSwatch66.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch67
        '
        Me.ColorSwatch67.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch67.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(3145), ConstantTable2.ConstantHashValue(101))
        Me.ColorSwatch67.Name = StringTable.GetString(2386743)
        Me.ColorSwatch67.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch67.TabIndex = ConstantTable2.ConstantHashValue(2041)
        Me.ColorSwatch67.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch68
        '
        Me.ColorSwatch68.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch68.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(2422), ConstantTable2.ConstantHashValue(101))
        Me.ColorSwatch68.Name = StringTable.GetString(2386702)
        Me.ColorSwatch68.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch68.TabIndex = ConstantTable2.ConstantHashValue(1739)
        Me.ColorSwatch68.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch69
        '
        Me.ColorSwatch69.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch69.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(386), ConstantTable2.ConstantHashValue(101))
        Me.ColorSwatch69.Name = StringTable.GetString(2386815)
        Me.ColorSwatch69.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch69.TabIndex = ConstantTable2.ConstantHashValue(1538)
        Me.ColorSwatch69.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch70
        '
        Me.ColorSwatch70.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch70.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(732), ConstantTable2.ConstantHashValue(101))
        Me.ColorSwatch70.Name = StringTable.GetString(2386774)
        Me.ColorSwatch70.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch70.TabIndex = ConstantTable2.ConstantHashValue(1531)
        Me.ColorSwatch70.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch71
        '
        Me.ColorSwatch71.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch71.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(3145), ConstantTable2.ConstantHashValue(85))
        Me.ColorSwatch71.Name = StringTable.GetString(2386858)
        Me.ColorSwatch71.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch71.TabIndex = ConstantTable2.ConstantHashValue(572)
        Me.ColorSwatch71.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch722
        '
        Me.ColorSwatch722.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch722.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(2422), ConstantTable2.ConstantHashValue(85))
        Me.ColorSwatch722.Name = StringTable.GetString(2386843)
        Me.ColorSwatch722.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch722.TabIndex = ConstantTable2.ConstantHashValue(561)
        Me.ColorSwatch722.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch73
        '
        Me.ColorSwatch73.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch73.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(386), ConstantTable2.ConstantHashValue(85))
        Me.ColorSwatch73.Name = StringTable.GetString(2386936)
        Me.ColorSwatch73.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch73.TabIndex = ConstantTable2.ConstantHashValue(558)
        Me.ColorSwatch73.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch74
        '
        Me.ColorSwatch74.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch74.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(732), ConstantTable2.ConstantHashValue(85))
        Me.ColorSwatch74.Name = StringTable.GetString(2386921)
        Me.ColorSwatch74.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch74.TabIndex = ConstantTable2.ConstantHashValue(560)
        Me.ColorSwatch74.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch75
        '
        Me.ColorSwatch75.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch75.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(238), ConstantTable2.ConstantHashValue(85))
        Me.ColorSwatch75.Name = StringTable.GetString(2386901)
        Me.ColorSwatch75.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch75.TabIndex = ConstantTable2.ConstantHashValue(559)
        Me.ColorSwatch75.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch76
        '
        Me.ColorSwatch76.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch76.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(39), ConstantTable2.ConstantHashValue(85))
        Me.ColorSwatch76.Name = StringTable.GetString(2386886)
        Me.ColorSwatch76.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch76.TabIndex = ConstantTable2.ConstantHashValue(763)
        Me.ColorSwatch76.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch77
        '
        Me.ColorSwatch77.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch77.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(85))
        Me.ColorSwatch77.Name = StringTable.GetString(2384943)
        Me.ColorSwatch77.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch77.TabIndex = ConstantTable2.ConstantHashValue(761)
        Me.ColorSwatch77.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch78
        '
        Me.ColorSwatch78.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch78.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1326), ConstantTable2.ConstantHashValue(85))
        Me.ColorSwatch78.Name = StringTable.GetString(2385030)
        Me.ColorSwatch78.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch78.TabIndex = ConstantTable2.ConstantHashValue(733)
        Me.ColorSwatch78.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch79
        '
        Me.ColorSwatch79.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch79.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(119), ConstantTable2.ConstantHashValue(85))
        Me.ColorSwatch79.Name = StringTable.GetString(2385209)
        Me.ColorSwatch79.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch79.TabIndex = ConstantTable2.ConstantHashValue(735)
        Me.ColorSwatch79.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch80
        '
        Me.ColorSwatch80.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch80.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(85))
        Me.ColorSwatch80.Name = StringTable.GetString(2365453)
        Me.ColorSwatch80.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch80.TabIndex = ConstantTable2.ConstantHashValue(1565)
        Me.ColorSwatch80.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch111
        '
        Me.ColorSwatch111.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch111.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(3145), ConstantTable2.ConstantHashValue(138))
        Me.ColorSwatch111.Name = StringTable.GetString(2366093)
        Me.ColorSwatch111.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch111.TabIndex = ConstantTable2.ConstantHashValue(145)
        Me.ColorSwatch111.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch211
        '
        Me.ColorSwatch211.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch211.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(2422), ConstantTable2.ConstantHashValue(138))
        Me.ColorSwatch211.Name = StringTable.GetString(2366226)
        Me.ColorSwatch211.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch211.TabIndex = ConstantTable2.ConstantHashValue(224)
        Me.ColorSwatch211.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch310
        '
        Me.ColorSwatch310.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch310.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(386), ConstantTable2.ConstantHashValue(138))
        Me.ColorSwatch310.Name = StringTable.GetString(2366424)
        Me.ColorSwatch310.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch310.TabIndex = ConstantTable2.ConstantHashValue(3201)
        Me.ColorSwatch310.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch410
        '
        Me.ColorSwatch410.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch410.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(732), ConstantTable2.ConstantHashValue(138))
        Me.ColorSwatch410.Name = StringTable.GetString(2364444)
        Me.ColorSwatch410.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch410.TabIndex = ConstantTable2.ConstantHashValue(225)
        Me.ColorSwatch410.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch510
        '
        Me.ColorSwatch510.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch510.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(238), ConstantTable2.ConstantHashValue(138))
        Me.ColorSwatch510.Name = StringTable.GetString(2364592)
        Me.ColorSwatch510.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch510.TabIndex = ConstantTable2.ConstantHashValue(3200)
        Me.ColorSwatch510.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch610
        '
        Me.ColorSwatch610.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch610.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(39), ConstantTable2.ConstantHashValue(138))
        Me.ColorSwatch610.Name = StringTable.GetString(2387162)
        Me.ColorSwatch610.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch610.TabIndex = ConstantTable2.ConstantHashValue(2033)
        Me.ColorSwatch610.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch710
        '
        Me.ColorSwatch710.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch710.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(138))
        Me.ColorSwatch710.Name = StringTable.GetString(2387221)
        Me.ColorSwatch710.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch710.TabIndex = ConstantTable2.ConstantHashValue(1145)
        Me.ColorSwatch710.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch83
        '
        Me.ColorSwatch83.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch83.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1326), ConstantTable2.ConstantHashValue(138))
        Me.ColorSwatch83.Name = StringTable.GetString(2387202)
        Me.ColorSwatch83.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch83.TabIndex = ConstantTable2.ConstantHashValue(1144)
        Me.ColorSwatch83.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch93
        '
        Me.ColorSwatch93.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch93.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(119), ConstantTable2.ConstantHashValue(138))
        Me.ColorSwatch93.Name = StringTable.GetString(2387327)
        Me.ColorSwatch93.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch93.TabIndex = ConstantTable2.ConstantHashValue(1361)
        Me.ColorSwatch93.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorSwatch103
        '
        Me.ColorSwatch103.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorSwatch103.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(138))
        Me.ColorSwatch103.Name = StringTable.GetString(2387281)
        Me.ColorSwatch103.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(458))
        Me.ColorSwatch103.TabIndex = ConstantTable2.ConstantHashValue(3678)
        Me.ColorSwatch103.TabStop = ConstantTable2.ConstantHashValue(0) <> 0
        '
        'ColorLabel1
        '
        Me.ColorLabel1.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ColorLabel1.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(18), ConstantTable2.ConstantHashValue(26))
        Me.ColorLabel1.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ColorLabel1.Name = StringTable.GetString(2387342)
        Me.ColorLabel1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(119), ConstantTable2.ConstantHashValue(26))
        Me.ColorLabel1.TabIndex = ConstantTable2.ConstantHashValue(538)
        Me.ColorLabel1.Text = StringTable.GetString(2366862)
        '
        'ColorLabel2
        '
        Me.ColorLabel2.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ColorLabel2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(18), ConstantTable2.ConstantHashValue(26))
        Me.ColorLabel2.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ColorLabel2.Name = StringTable.GetString(2366854)
        Me.ColorLabel2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(252), ConstantTable2.ConstantHashValue(26))
        Me.ColorLabel2.TabIndex = ConstantTable2.ConstantHashValue(540)
        Me.ColorLabel2.Text = StringTable.GetString(2366973)
        '
        'ColorLabel3
        '
        Me.ColorLabel3.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ColorLabel3.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(18), ConstantTable2.ConstantHashValue(26))
        Me.ColorLabel3.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ColorLabel3.Name = StringTable.GetString(2366948)
        Me.ColorLabel3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(119), ConstantTable2.ConstantHashValue(26))
        Me.ColorLabel3.TabIndex = ConstantTable2.ConstantHashValue(812)
        Me.ColorLabel3.Text = StringTable.GetString(2366862)
        '
        'ColorTabs
        '
        Me.ColorTabs.Controls.Add(Me.PaletteTab)
        Me.ColorTabs.Controls.Add(Me.ListTab)
        Me.ColorTabs.Controls.Add(Me.SpectrumTab)
        Me.ColorTabs.Controls.Add(Me.SwatchTab)
        Me.ColorTabs.Dock = CType(ConstantTable2.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.ColorTabs.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(15))
        Me.ColorTabs.Name = StringTable.GetString(2366939)
        Me.ColorTabs.SelectedIndex = ConstantTable2.ConstantHashValue(0)
        Me.ColorTabs.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(79), ConstantTable2.ConstantHashValue(448))
        Me.ColorTabs.TabIndex = ConstantTable2.ConstantHashValue(144)
        '
        'PaletteTab
        '
        Me.PaletteTab.Controls.Add(Me.ColorLabel1)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch47)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch48)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch46)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch49)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch45)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch50)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch44)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch33)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch43)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch34)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch422)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch35)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch41)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch36)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch40)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch37)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch392)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch38)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch382)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch110)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch372)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch210)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch362)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch39)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch352)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch42)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch342)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch52)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch332)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch62)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch322)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch72)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch312)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch82)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch302)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch92)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch292)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch102)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch282)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch112)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch272)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch122)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch132)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch142)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch152)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch1)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch162)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch172)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch2)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch182)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch192)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch4)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch202)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch212)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch3)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch222)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch232)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch8)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch242)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch252)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch7)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch262)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch17)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch6)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch18)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch19)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch5)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch20)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch21)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch16)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch22)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch23)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch15)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch24)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch25)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch14)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch26)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch27)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch13)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch28)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch29)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch12)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch30)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch31)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch11)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch32)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch9)
        Me.PaletteTab.Controls.Add(Me.ColorSwatch10)
        Me.PaletteTab.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(88))
        Me.PaletteTab.Name = StringTable.GetString(2396127)
        Me.PaletteTab.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12))
        Me.PaletteTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(122), ConstantTable2.ConstantHashValue(518))
        Me.PaletteTab.TabIndex = ConstantTable2.ConstantHashValue(0)
        Me.PaletteTab.Tag = StringTable.GetString(2394122)
        Me.PaletteTab.Text = StringTable.GetString(2394238)
        Me.PaletteTab.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'ListTab
        '
        Me.ListTab.Controls.Add(Me.ColorList)
        Me.ListTab.Controls.Add(Me.ListLabel)
        Me.ListTab.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(88))
        Me.ListTab.Name = StringTable.GetString(2394192)
        Me.ListTab.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12))
        Me.ListTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(122), ConstantTable2.ConstantHashValue(518))
        Me.ListTab.TabIndex = ConstantTable2.ConstantHashValue(12)
        Me.ListTab.Text = StringTable.GetString(2394286)
        Me.ListTab.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'ColorList
        '
        Me.ColorList.ColorBarWidth = ConstantTable2.ConstantHashValue(107)
        Me.ColorList.DrawMode = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.DrawMode)
        Me.ColorList.FormattingEnabled = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ColorList.ItemHeight = ConstantTable2.ConstantHashValue(121)
        Me.ColorList.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(21))
        Me.ColorList.Name = StringTable.GetString(2394243)
        Me.ColorList.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(360), ConstantTable2.ConstantHashValue(2610))
        Me.ColorList.TabIndex = ConstantTable2.ConstantHashValue(539)
        '
        'ListLabel
        '
        Me.ListLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ListLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(18), ConstantTable2.ConstantHashValue(26))
        Me.ListLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.ListLabel.Name = StringTable.GetString(2394315)
        Me.ListLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(119), ConstantTable2.ConstantHashValue(26))
        Me.ListLabel.TabIndex = ConstantTable2.ConstantHashValue(540)
        Me.ListLabel.Text = StringTable.GetString(2366862)
        '
        'SpectrumTab
        '
        Me.SpectrumTab.Controls.Add(Me.ColorPanel)
        Me.SpectrumTab.Controls.Add(Me.SecondarySwatch)
        Me.SpectrumTab.Controls.Add(Me.PrimaryColorBox)
        Me.SpectrumTab.Controls.Add(Me.PreviewColorBox)
        Me.SpectrumTab.Controls.Add(Me.SecondaryColorBox)
        Me.SpectrumTab.Controls.Add(Me.ResultSwatch)
        Me.SpectrumTab.Controls.Add(Me.PrimarySwatch)
        Me.SpectrumTab.Controls.Add(Me.ColorLabel3)
        Me.SpectrumTab.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(88))
        Me.SpectrumTab.Name = StringTable.GetString(2373502)
        Me.SpectrumTab.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(12))
        Me.SpectrumTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(122), ConstantTable2.ConstantHashValue(518))
        Me.SpectrumTab.TabIndex = ConstantTable2.ConstantHashValue(1)
        Me.SpectrumTab.Tag = StringTable.GetString(2373563)
        Me.SpectrumTab.Text = StringTable.GetString(2373565)
        Me.SpectrumTab.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'SwatchTab
        '
        Me.SwatchTab.Controls.Add(Me.ChannelLabel1)
        Me.SwatchTab.Controls.Add(Me.ChannelLabel2)
        Me.SwatchTab.Controls.Add(Me.ChannelLabel3)
        Me.SwatchTab.Controls.Add(Me.ChannelSpin1)
        Me.SwatchTab.Controls.Add(Me.ChannelSpin2)
        Me.SwatchTab.Controls.Add(Me.ChannelSpin3)
        Me.SwatchTab.Controls.Add(Me.HeaderLabel)
        Me.SwatchTab.Controls.Add(Me.CancelButton2)
        Me.SwatchTab.Controls.Add(Me.ResetButton)
        Me.SwatchTab.Controls.Add(Me.AlphaSpinBox)
        Me.SwatchTab.Controls.Add(Me.ColorLabel2)
        Me.SwatchTab.Controls.Add(Me.HintLabel)
        Me.SwatchTab.Controls.Add(Me.ColorSampleBox)
        Me.SwatchTab.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(88))
        Me.SwatchTab.Name = StringTable.GetString(2373607)
        Me.SwatchTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(122), ConstantTable2.ConstantHashValue(518))
        Me.SwatchTab.TabIndex = ConstantTable2.ConstantHashValue(2)
        Me.SwatchTab.Tag = StringTable.GetString(2371635)
        Me.SwatchTab.Text = StringTable.GetString(2371631)
        Me.SwatchTab.UseVisualStyleBackColor = ConstantTable2.ConstantHashValue(1) <> 0
        '
        'ChannelLabel1
        '
        Me.ChannelLabel1.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ChannelLabel1.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(3173), ConstantTable2.ConstantHashValue(678))
        Me.ChannelLabel1.Name = StringTable.GetString(2373615)
        Me.ChannelLabel1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(22), ConstantTable2.ConstantHashValue(26))
        Me.ChannelLabel1.TabIndex = ConstantTable2.ConstantHashValue(736)
        Me.ChannelLabel1.Text = StringTable.GetString(2360156)
        '
        'ChannelLabel2
        '
        Me.ChannelLabel2.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ChannelLabel2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(3173), ConstantTable2.ConstantHashValue(57))
        Me.ChannelLabel2.Name = StringTable.GetString(2350904)
        Me.ChannelLabel2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(112), ConstantTable2.ConstantHashValue(26))
        Me.ChannelLabel2.TabIndex = ConstantTable2.ConstantHashValue(734)
        Me.ChannelLabel2.Text = StringTable.GetString(2350881)
        '
        'ChannelLabel3
        '
        Me.ChannelLabel3.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.ChannelLabel3.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(3173), ConstantTable2.ConstantHashValue(138))
        Me.ChannelLabel3.Name = StringTable.GetString(2373424)
        Me.ChannelLabel3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(19), ConstantTable2.ConstantHashValue(26))
        Me.ChannelLabel3.TabIndex = ConstantTable2.ConstantHashValue(144)
        Me.ChannelLabel3.Text = StringTable.GetString(2359936)
        '
        'ChannelSpin1
        '
        Me.ChannelSpin1.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1517), ConstantTable2.ConstantHashValue(208))
        Dim channel1MaximumBits(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        channel1MaximumBits(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(953)
        Me.ChannelSpin1.Maximum = New Decimal(channel1MaximumBits)
        Me.ChannelSpin1.Name = StringTable.GetString(2373514)
        Me.ChannelSpin1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(87))
        Me.ChannelSpin1.TabIndex = ConstantTable2.ConstantHashValue(814)
        '
        'ChannelSpin2
        '
        Me.ChannelSpin2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1517), ConstantTable2.ConstantHashValue(525))
        Dim channel2MaximumBits(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        channel2MaximumBits(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(953)
        Me.ChannelSpin2.Maximum = New Decimal(channel2MaximumBits)
        Me.ChannelSpin2.Name = StringTable.GetString(2373484)
        Me.ChannelSpin2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(87))
        Me.ChannelSpin2.TabIndex = ConstantTable2.ConstantHashValue(813)
        '
        'ChannelSpin3
        '
        Me.ChannelSpin3.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1517), ConstantTable2.ConstantHashValue(135))
        Dim channel3MaximumBits(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        channel3MaximumBits(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(156)
        Me.ChannelSpin3.Maximum = New Decimal(channel3MaximumBits)
        Dim channel3MinimumBits(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        channel3MinimumBits(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(1)
        channel3MinimumBits(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(3199)
        Me.ChannelSpin3.Minimum = New Decimal(channel3MinimumBits)
        Me.ChannelSpin3.Name = StringTable.GetString(2371601)
        Me.ChannelSpin3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(87))
        Me.ChannelSpin3.TabIndex = ConstantTable2.ConstantHashValue(812)
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = ConstantTable2.ConstantHashValue(1) <> 0
        Me.HeaderLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(740), ConstantTable2.ConstantHashValue(220))
        Me.HeaderLabel.Margin = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.HeaderLabel.Name = StringTable.GetString(2373556)
        Me.HeaderLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(198), ConstantTable2.ConstantHashValue(26))
        Me.HeaderLabel.TabIndex = ConstantTable2.ConstantHashValue(539)
        Me.HeaderLabel.Text = StringTable.GetString(2392688)
        '
        'PreviewPanel
        '
        Me.PreviewPanel.BackColor = System.Drawing.Color.White
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch58)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch103)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch93)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch83)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch710)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch610)
        Me.PreviewPanel.Controls.Add(Me.ThirdLabel)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch510)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch410)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch310)
        Me.PreviewPanel.Controls.Add(Me.FourthLabel)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch211)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch111)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch57)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch80)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch56)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch79)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch55)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch67)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch54)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch78)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch53)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch68)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch522)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch77)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch51)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch69)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch66)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch76)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch65)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch70)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch64)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch75)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch63)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch59)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch71)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch74)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch622)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch60)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch722)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch73)
        Me.PreviewPanel.Controls.Add(Me.ColorSwatch61)
        Me.PreviewPanel.Dock = CType(ConstantTable2.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.PreviewPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
        Me.PreviewPanel.Name = StringTable.GetString(2392754)
        Me.PreviewPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1535), ConstantTable2.ConstantHashValue(84))
        Me.PreviewPanel.TabIndex = ConstantTable2.ConstantHashValue(734)
        '
        'PreviewBorderPanel
        '
        Me.PreviewBorderPanel.Controls.Add(Me.PreviewPanel)
        Me.PreviewBorderPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(69))
        Me.PreviewBorderPanel.Name = StringTable.GetString(2392842)
        Me.PreviewBorderPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(1))
        Me.PreviewBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3273), ConstantTable2.ConstantHashValue(843))
        Me.PreviewBorderPanel.TabIndex = ConstantTable2.ConstantHashValue(736)
        '
        'MainPanel
        '
        Me.MainPanel.BackColor = System.Drawing.Color.White
        Me.MainPanel.Controls.Add(Me.ColorTabs)
        Me.MainPanel.Dock = CType(ConstantTable2.ConstantHashValue(15), System.Windows.Forms.DockStyle)
        Me.MainPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
        Me.MainPanel.Name = StringTable.GetString(2393016)
        Me.MainPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15))
        Me.MainPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1535), ConstantTable2.ConstantHashValue(2049))
        Me.MainPanel.TabIndex = ConstantTable2.ConstantHashValue(691)
        '
        'FormBackPanel2
        '
        Me.FormBackPanel2.Controls.Add(Me.PreviewBorderPanel)
        Me.FormBackPanel2.Controls.Add(Me.OuterPanel)
        Me.FormBackPanel2.Controls.Add(Me.SideBorderPanel)
        Me.FormBackPanel2.Controls.Add(Me.InnerPanel)
        Me.FormBackPanel2.Controls.Add(Me.SidePanel)
        Me.FormBackPanel2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.FormBackPanel2.Name = StringTable.GetString(2392976)
        Me.FormBackPanel2.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        Me.FormBackPanel2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2037), ConstantTable2.ConstantHashValue(1169))
        Me.FormBackPanel2.TabIndex = ConstantTable2.ConstantHashValue(1549)
        '
        'OuterPanel
        '
        Me.OuterPanel.Dock = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.DockStyle)
        Me.OuterPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(128))
        Me.OuterPanel.Name = StringTable.GetString(2377360)
        Me.OuterPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3273), ConstantTable2.ConstantHashValue(15))
        Me.OuterPanel.TabIndex = ConstantTable2.ConstantHashValue(1549)
        '
        'SideBorderPanel
        '
        Me.SideBorderPanel.Controls.Add(Me.MainPanel)
        Me.SideBorderPanel.Dock = CType(ConstantTable2.ConstantHashValue(1), System.Windows.Forms.DockStyle)
        Me.SideBorderPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(15))
        Me.SideBorderPanel.Name = StringTable.GetString(2377423)
        Me.SideBorderPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(1))
        Me.SideBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3273), ConstantTable2.ConstantHashValue(1539))
        Me.SideBorderPanel.TabIndex = ConstantTable2.ConstantHashValue(691)
        '
        'InnerPanel
        '
        Me.InnerPanel.Controls.Add(Me.FirstLabel)
        Me.InnerPanel.Controls.Add(Me.GreenSpinBox)
        Me.InnerPanel.Controls.Add(Me.SeventhLabel)
        Me.InnerPanel.Controls.Add(Me.FifthLabel)
        Me.InnerPanel.Controls.Add(Me.FirstRadioButton)
        Me.InnerPanel.Controls.Add(Me.BlueSpinBox)
        Me.InnerPanel.Controls.Add(Me.RedSpinBox)
        Me.InnerPanel.Controls.Add(Me.Label2)
        Me.InnerPanel.Controls.Add(Me.SixthLabel)
        Me.InnerPanel.Controls.Add(Me.SecondRadioButton)
        Me.InnerPanel.Controls.Add(Me.ColorPanel2)
        Me.InnerPanel.Dock = CType(ConstantTable2.ConstantHashValue(7), System.Windows.Forms.DockStyle)
        Me.InnerPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(2040), ConstantTable2.ConstantHashValue(15))
        Me.InnerPanel.Name = StringTable.GetString(2377500)
        Me.InnerPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(817), ConstantTable2.ConstantHashValue(3445))
        Me.InnerPanel.TabIndex = ConstantTable2.ConstantHashValue(1)
        '
        'SidePanel
        '
        Me.SidePanel.Controls.Add(Me.CancelButton)
        Me.SidePanel.Controls.Add(Me.OkButton)
        Me.SidePanel.Controls.Add(Me.OkButton2)
        Me.SidePanel.Dock = CType(ConstantTable2.ConstantHashValue(2), System.Windows.Forms.DockStyle)
        Me.SidePanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(4535))
        Me.SidePanel.Name = StringTable.GetString(2377579)
        Me.SidePanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3446), ConstantTable2.ConstantHashValue(108))
        Me.SidePanel.TabIndex = ConstantTable2.ConstantHashValue(0)
        '
        'ColorChooserFrm
        '
        Me.AutoScaleMode = CType(ConstantTable2.ConstantHashValue(0), System.Windows.Forms.AutoScaleMode)
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2037), ConstantTable2.ConstantHashValue(1169))
        Me.Controls.Add(Me.FormBackPanel2)
        Me.FormBorderStyle = CType(ConstantTable2.ConstantHashValue(12), System.Windows.Forms.FormBorderStyle)
        Me.MaximizeBox = ConstantTable2.ConstantHashValue(0) <> 0
        Me.MinimizeBox = ConstantTable2.ConstantHashValue(0) <> 0
        Me.Name = StringTable.GetString(2376303)
        Me.ShowIcon = ConstantTable2.ConstantHashValue(0) <> 0
        Me.ShowInTaskbar = ConstantTable2.ConstantHashValue(0) <> 0
        Me.StartPosition = CType(ConstantTable2.ConstantHashValue(7), System.Windows.Forms.FormStartPosition)
        Me.Text = StringTable.GetString(2376260)
        CType(Me.FirstSwatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreviewSwatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrimarySwatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondarySwatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RedSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GreenSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BlueSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ColorPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        CType(Me.ResultSwatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrimaryColorBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondaryColorBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreviewColorBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ColorPanel2.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        CType(Me.ColorSampleBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlphaSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch110, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch210, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch92, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch102, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch112, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch122, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch132, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch142, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch152, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch162, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch172, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch182, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch192, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch202, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch212, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch222, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch232, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch242, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch252, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch262, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch272, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch282, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch292, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch302, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch312, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch322, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch332, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch342, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch352, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch362, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch372, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch382, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch392, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch422, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch522, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch622, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch722, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch75, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch77, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch78, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch80, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch111, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch211, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch310, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch410, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch510, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch610, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch710, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch83, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorSwatch103, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ColorTabs.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.PaletteTab.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.PaletteTab.PerformLayout()
        Me.ListTab.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.ListTab.PerformLayout()
        Me.SpectrumTab.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.SpectrumTab.PerformLayout()
        Me.SwatchTab.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.SwatchTab.PerformLayout()
        CType(Me.ChannelSpin1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChannelSpin2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChannelSpin3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreviewPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.PreviewPanel.PerformLayout()
        Me.PreviewBorderPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.MainPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.FormBackPanel2.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.SideBorderPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.InnerPanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.InnerPanel.PerformLayout()
        Me.SidePanel.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)
        Me.ResumeLayout(ConstantTable2.ConstantHashValue(0) <> 0)

    End Sub
End Class
