<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextLayoutFrm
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
        Me.TopBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.BottomBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.ShiftVerticalBox = New GALVITRO2.SpinBoxNC()
        Me.ShiftHorizontalBox = New GALVITRO2.SpinBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.GroupPanelOne = New GALVITRO2.PanelNC()
        Me.GroupPanelTwo = New GALVITRO2.PanelNC()
        Me.GroupPanelThree = New GALVITRO2.PanelNC()
        Me.GroupPanelFour = New GALVITRO2.PanelNC()
        Me.GroupPanelFive = New GALVITRO2.PanelNC()
        Me.MarginAboveBox = New GALVITRO2.SpinBoxNC()
        Me.GroupPanelSix = New GALVITRO2.PanelNC()
        Me.HeadingUnderlineOne = New GALVITRO2.HeadingUnderline()
        Me.HeadingUnderlineTwo = New GALVITRO2.HeadingUnderline()
        Me.GroupPanelSeven = New GALVITRO2.PanelNC()
        Me.GroupPanelEight = New GALVITRO2.PanelNC()
        Me.HortAlignCombo = New GALVITRO2.ComboBoxNC()
        Me.GroupPanelNine = New GALVITRO2.PanelNC()
        Me.LabelThree = New GALVITRO2.LabelNC()
        Me.HeadingUnderlineThree = New GALVITRO2.HeadingUnderline()
        Me.GroupPanelTen = New GALVITRO2.PanelNC()
        Me.GroupPanelEleven = New GALVITRO2.PanelNC()
        Me.RotationSpinBox = New GALVITRO2.SpinBoxNC()
        Me.GroupPanelTwelve = New GALVITRO2.PanelNC()
        Me.LabelFour = New GALVITRO2.LabelNC()
        Me.HeadingUnderlineFour = New GALVITRO2.HeadingUnderline()
        Me.GroupPanelThirteen = New GALVITRO2.PanelNC()
        Me.GroupPanelFourteen = New GALVITRO2.PanelNC()
        Me.RotationComboBox = New GALVITRO2.ComboBoxNC()
        Me.GroupPanelFifteen = New GALVITRO2.PanelNC()
        Me.LabelFive = New GALVITRO2.LabelNC()
        Me.HeadingUnderlineFive = New GALVITRO2.HeadingUnderline()
        Me.GroupPanelSixteen = New GALVITRO2.PanelNC()
        Me.GroupPanelSeventeen = New GALVITRO2.PanelNC()
        Me.GroupPanelEighteen = New GALVITRO2.PanelNC()
        Me.LabelSix = New GALVITRO2.LabelNC()
        Me.LabelSeven = New GALVITRO2.LabelNC()
        Me.HeadingUnderlineSix = New GALVITRO2.HeadingUnderline()
        Me.LocationHBox = New GALVITRO2.TextBoxNC()
        Me.LocationVBox = New GALVITRO2.TextBoxNC()
        Me.LabelEight = New GALVITRO2.LabelNC()
        Me.GroupPanelNineteen = New GALVITRO2.PanelNC()
        Me.CheckBoxOne = New GALVITRO2.CheckBoxNC()
        Me.RotationUpDown = New GALVITRO2.SpinBoxNC()
        Me.LabelNine = New GALVITRO2.LabelNC()
        Me.LayoutTypeCombo = New GALVITRO2.ComboBoxNC()
        Me.LabelTen = New GALVITRO2.LabelNC()
        Me.HeadingUnderlineSeven = New GALVITRO2.HeadingUnderline()
        Me.MarginBelowBox = New GALVITRO2.SpinBoxNC()
        Me.LabelEleven = New GALVITRO2.LabelNC()
        Me.FormBackPanel.SuspendLayout()
        Me.TopBorderPanel.SuspendLayout()
        Me.BottomBorderPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        CType(Me.ShiftVerticalBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShiftHorizontalBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanelOne.SuspendLayout()
        Me.GroupPanelTwo.SuspendLayout()
        Me.GroupPanelThree.SuspendLayout()
        Me.GroupPanelFour.SuspendLayout()
        Me.GroupPanelFive.SuspendLayout()
        CType(Me.MarginAboveBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanelSix.SuspendLayout()
        Me.GroupPanelSeven.SuspendLayout()
        Me.GroupPanelEight.SuspendLayout()
        Me.GroupPanelNine.SuspendLayout()
        Me.GroupPanelTen.SuspendLayout()
        Me.GroupPanelEleven.SuspendLayout()
        CType(Me.RotationSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanelTwelve.SuspendLayout()
        Me.GroupPanelThirteen.SuspendLayout()
        Me.GroupPanelFourteen.SuspendLayout()
        Me.GroupPanelFifteen.SuspendLayout()
        Me.GroupPanelSixteen.SuspendLayout()
        Me.GroupPanelSeventeen.SuspendLayout()
        Me.GroupPanelEighteen.SuspendLayout()
        Me.GroupPanelNineteen.SuspendLayout()
        CType(Me.RotationUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarginBelowBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BottomBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.TopBorderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(464, 900)
        Me.FormBackPanel.TabIndex = 0
        '
        'BottomBorderPanel
        '
        Me.BottomBorderPanel.Controls.Add(Me.CancelButton)
        Me.BottomBorderPanel.Controls.Add(Me.OkButton)
        Me.BottomBorderPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomBorderPanel.Name = "BottomBorderPanel"
        Me.BottomBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BottomBorderPanel.Size = New System.Drawing.Size(444, 44)
        Me.BottomBorderPanel.TabIndex = 0
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(258, 9)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 0
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(354, 9)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 1
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'TopBorderPanel
        '
        Me.TopBorderPanel.BackColor = System.Drawing.Color.White
        Me.TopBorderPanel.Controls.Add(Me.HeaderPanel)
        Me.TopBorderPanel.Controls.Add(Me.TitleLabel)
        Me.TopBorderPanel.Controls.Add(Me.FooterPanel)
        Me.TopBorderPanel.Controls.Add(Me.ShiftVerticalBox)
        Me.TopBorderPanel.Controls.Add(Me.ShiftHorizontalBox)
        Me.TopBorderPanel.Controls.Add(Me.Label2)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelOne)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelTwo)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelThree)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelFour)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelFive)
        Me.TopBorderPanel.Controls.Add(Me.MarginAboveBox)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelSix)
        Me.TopBorderPanel.Controls.Add(Me.HeadingUnderlineOne)
        Me.TopBorderPanel.Controls.Add(Me.HeadingUnderlineTwo)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelSeven)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelEight)
        Me.TopBorderPanel.Controls.Add(Me.HortAlignCombo)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelNine)
        Me.TopBorderPanel.Controls.Add(Me.LabelThree)
        Me.TopBorderPanel.Controls.Add(Me.HeadingUnderlineThree)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelTen)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelEleven)
        Me.TopBorderPanel.Controls.Add(Me.RotationSpinBox)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelTwelve)
        Me.TopBorderPanel.Controls.Add(Me.LabelFour)
        Me.TopBorderPanel.Controls.Add(Me.HeadingUnderlineFour)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelThirteen)
        Me.TopBorderPanel.Controls.Add(Me.RotationComboBox)
        Me.TopBorderPanel.Controls.Add(Me.GroupPanelFifteen)
        Me.TopBorderPanel.Controls.Add(Me.LabelFive)
        Me.TopBorderPanel.Controls.Add(Me.HeadingUnderlineFive)
        Me.TopBorderPanel.Controls.Add(Me.LabelSix)
        Me.TopBorderPanel.Controls.Add(Me.LabelSeven)
        Me.TopBorderPanel.Controls.Add(Me.HeadingUnderlineSix)
        Me.TopBorderPanel.Controls.Add(Me.LocationHBox)
        Me.TopBorderPanel.Controls.Add(Me.LocationVBox)
        Me.TopBorderPanel.Controls.Add(Me.LabelEight)
        Me.TopBorderPanel.Controls.Add(Me.CheckBoxOne)
        Me.TopBorderPanel.Controls.Add(Me.RotationUpDown)
        Me.TopBorderPanel.Controls.Add(Me.LabelNine)
        Me.TopBorderPanel.Controls.Add(Me.LayoutTypeCombo)
        Me.TopBorderPanel.Controls.Add(Me.LabelTen)
        Me.TopBorderPanel.Controls.Add(Me.HeadingUnderlineSeven)
        Me.TopBorderPanel.Controls.Add(Me.MarginBelowBox)
        Me.TopBorderPanel.Controls.Add(Me.LabelEleven)
        Me.TopBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopBorderPanel.Name = "TopBorderPanel"
        Me.TopBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.TopBorderPanel.Size = New System.Drawing.Size(464, 900)
        Me.TopBorderPanel.TabIndex = 1
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 220)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(60, 30)
        Me.HeaderPanel.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 256)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 1
        '
        'FooterPanel
        '
        Me.FooterPanel.Location = New System.Drawing.Point(10, 282)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(60, 30)
        Me.FooterPanel.TabIndex = 2
        '
        'ShiftVerticalBox
        '
        Me.ShiftVerticalBox.Location = New System.Drawing.Point(10, 318)
        Me.ShiftVerticalBox.Name = "ShiftVerticalBox"
        Me.ShiftVerticalBox.Size = New System.Drawing.Size(70, 22)
        Me.ShiftVerticalBox.TabIndex = 3
        '
        'ShiftHorizontalBox
        '
        Me.ShiftHorizontalBox.Location = New System.Drawing.Point(86, 318)
        Me.ShiftHorizontalBox.Name = "ShiftHorizontalBox"
        Me.ShiftHorizontalBox.Size = New System.Drawing.Size(70, 22)
        Me.ShiftHorizontalBox.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 346)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 5
        '
        'GroupPanelOne
        '
        Me.GroupPanelOne.Location = New System.Drawing.Point(10, 372)
        Me.GroupPanelOne.Name = "GroupPanelOne"
        Me.GroupPanelOne.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelOne.TabIndex = 6
        '
        'GroupPanelTwo
        '
        Me.GroupPanelTwo.Location = New System.Drawing.Point(10, 408)
        Me.GroupPanelTwo.Name = "GroupPanelTwo"
        Me.GroupPanelTwo.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelTwo.TabIndex = 7
        '
        'GroupPanelThree
        '
        Me.GroupPanelThree.Location = New System.Drawing.Point(10, 444)
        Me.GroupPanelThree.Name = "GroupPanelThree"
        Me.GroupPanelThree.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelThree.TabIndex = 8
        '
        'GroupPanelFour
        '
        Me.GroupPanelFour.Controls.Add(Me.GroupPanelFourteen)
        Me.GroupPanelFour.Location = New System.Drawing.Point(10, 480)
        Me.GroupPanelFour.Name = "GroupPanelFour"
        Me.GroupPanelFour.Size = New System.Drawing.Size(80, 56)
        Me.GroupPanelFour.TabIndex = 9
        '
        'GroupPanelFourteen
        '
        Me.GroupPanelFourteen.Location = New System.Drawing.Point(10, 10)
        Me.GroupPanelFourteen.Name = "GroupPanelFourteen"
        Me.GroupPanelFourteen.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelFourteen.TabIndex = 0
        '
        'GroupPanelFive
        '
        Me.GroupPanelFive.Location = New System.Drawing.Point(10, 542)
        Me.GroupPanelFive.Name = "GroupPanelFive"
        Me.GroupPanelFive.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelFive.TabIndex = 10
        '
        'MarginAboveBox
        '
        Me.MarginAboveBox.Location = New System.Drawing.Point(10, 578)
        Me.MarginAboveBox.Name = "MarginAboveBox"
        Me.MarginAboveBox.Size = New System.Drawing.Size(70, 22)
        Me.MarginAboveBox.TabIndex = 11
        '
        'GroupPanelSix
        '
        Me.GroupPanelSix.Controls.Add(Me.GroupPanelSixteen)
        Me.GroupPanelSix.Location = New System.Drawing.Point(10, 606)
        Me.GroupPanelSix.Name = "GroupPanelSix"
        Me.GroupPanelSix.Size = New System.Drawing.Size(80, 56)
        Me.GroupPanelSix.TabIndex = 12
        '
        'GroupPanelSixteen
        '
        Me.GroupPanelSixteen.Location = New System.Drawing.Point(10, 10)
        Me.GroupPanelSixteen.Name = "GroupPanelSixteen"
        Me.GroupPanelSixteen.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelSixteen.TabIndex = 0
        '
        'HeadingUnderlineOne
        '
        Me.HeadingUnderlineOne.Location = New System.Drawing.Point(10, 10)
        Me.HeadingUnderlineOne.Name = "HeadingUnderlineOne"
        Me.HeadingUnderlineOne.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderlineOne.TabIndex = 13
        '
        'HeadingUnderlineTwo
        '
        Me.HeadingUnderlineTwo.Location = New System.Drawing.Point(10, 40)
        Me.HeadingUnderlineTwo.Name = "HeadingUnderlineTwo"
        Me.HeadingUnderlineTwo.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderlineTwo.TabIndex = 14
        '
        'GroupPanelSeven
        '
        Me.GroupPanelSeven.Controls.Add(Me.GroupPanelSeventeen)
        Me.GroupPanelSeven.Location = New System.Drawing.Point(10, 668)
        Me.GroupPanelSeven.Name = "GroupPanelSeven"
        Me.GroupPanelSeven.Size = New System.Drawing.Size(80, 56)
        Me.GroupPanelSeven.TabIndex = 15
        '
        'GroupPanelSeventeen
        '
        Me.GroupPanelSeventeen.Location = New System.Drawing.Point(10, 10)
        Me.GroupPanelSeventeen.Name = "GroupPanelSeventeen"
        Me.GroupPanelSeventeen.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelSeventeen.TabIndex = 0
        '
        'GroupPanelEight
        '
        Me.GroupPanelEight.Controls.Add(Me.GroupPanelEighteen)
        Me.GroupPanelEight.Location = New System.Drawing.Point(10, 730)
        Me.GroupPanelEight.Name = "GroupPanelEight"
        Me.GroupPanelEight.Size = New System.Drawing.Size(80, 56)
        Me.GroupPanelEight.TabIndex = 16
        '
        'GroupPanelEighteen
        '
        Me.GroupPanelEighteen.Location = New System.Drawing.Point(10, 10)
        Me.GroupPanelEighteen.Name = "GroupPanelEighteen"
        Me.GroupPanelEighteen.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelEighteen.TabIndex = 0
        '
        'HortAlignCombo
        '
        Me.HortAlignCombo.FormattingEnabled = True
        Me.HortAlignCombo.Location = New System.Drawing.Point(10, 792)
        Me.HortAlignCombo.Name = "HortAlignCombo"
        Me.HortAlignCombo.Size = New System.Drawing.Size(150, 22)
        Me.HortAlignCombo.TabIndex = 17
        '
        'GroupPanelNine
        '
        Me.GroupPanelNine.Controls.Add(Me.GroupPanelNineteen)
        Me.GroupPanelNine.Location = New System.Drawing.Point(10, 820)
        Me.GroupPanelNine.Name = "GroupPanelNine"
        Me.GroupPanelNine.Size = New System.Drawing.Size(80, 56)
        Me.GroupPanelNine.TabIndex = 18
        '
        'GroupPanelNineteen
        '
        Me.GroupPanelNineteen.Location = New System.Drawing.Point(10, 10)
        Me.GroupPanelNineteen.Name = "GroupPanelNineteen"
        Me.GroupPanelNineteen.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelNineteen.TabIndex = 0
        '
        'LabelThree
        '
        Me.LabelThree.Location = New System.Drawing.Point(10, 882)
        Me.LabelThree.Name = "LabelThree"
        Me.LabelThree.Size = New System.Drawing.Size(110, 20)
        Me.LabelThree.TabIndex = 19
        '
        'HeadingUnderlineThree
        '
        Me.HeadingUnderlineThree.Location = New System.Drawing.Point(10, 70)
        Me.HeadingUnderlineThree.Name = "HeadingUnderlineThree"
        Me.HeadingUnderlineThree.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderlineThree.TabIndex = 20
        '
        'GroupPanelTen
        '
        Me.GroupPanelTen.Location = New System.Drawing.Point(10, 908)
        Me.GroupPanelTen.Name = "GroupPanelTen"
        Me.GroupPanelTen.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelTen.TabIndex = 21
        '
        'GroupPanelEleven
        '
        Me.GroupPanelEleven.Location = New System.Drawing.Point(10, 944)
        Me.GroupPanelEleven.Name = "GroupPanelEleven"
        Me.GroupPanelEleven.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelEleven.TabIndex = 22
        '
        'RotationSpinBox
        '
        Me.RotationSpinBox.Location = New System.Drawing.Point(10, 980)
        Me.RotationSpinBox.Name = "RotationSpinBox"
        Me.RotationSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.RotationSpinBox.TabIndex = 23
        '
        'GroupPanelTwelve
        '
        Me.GroupPanelTwelve.Location = New System.Drawing.Point(10, 1008)
        Me.GroupPanelTwelve.Name = "GroupPanelTwelve"
        Me.GroupPanelTwelve.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelTwelve.TabIndex = 24
        '
        'LabelFour
        '
        Me.LabelFour.Location = New System.Drawing.Point(10, 1044)
        Me.LabelFour.Name = "LabelFour"
        Me.LabelFour.Size = New System.Drawing.Size(110, 20)
        Me.LabelFour.TabIndex = 25
        '
        'HeadingUnderlineFour
        '
        Me.HeadingUnderlineFour.Location = New System.Drawing.Point(10, 100)
        Me.HeadingUnderlineFour.Name = "HeadingUnderlineFour"
        Me.HeadingUnderlineFour.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderlineFour.TabIndex = 26
        '
        'GroupPanelThirteen
        '
        Me.GroupPanelThirteen.Location = New System.Drawing.Point(10, 1070)
        Me.GroupPanelThirteen.Name = "GroupPanelThirteen"
        Me.GroupPanelThirteen.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelThirteen.TabIndex = 27
        '
        'RotationComboBox
        '
        Me.RotationComboBox.FormattingEnabled = True
        Me.RotationComboBox.Location = New System.Drawing.Point(86, 980)
        Me.RotationComboBox.Name = "RotationComboBox"
        Me.RotationComboBox.Size = New System.Drawing.Size(150, 22)
        Me.RotationComboBox.TabIndex = 28
        '
        'GroupPanelFifteen
        '
        Me.GroupPanelFifteen.Location = New System.Drawing.Point(10, 1106)
        Me.GroupPanelFifteen.Name = "GroupPanelFifteen"
        Me.GroupPanelFifteen.Size = New System.Drawing.Size(60, 30)
        Me.GroupPanelFifteen.TabIndex = 29
        '
        'LabelFive
        '
        Me.LabelFive.Location = New System.Drawing.Point(10, 1142)
        Me.LabelFive.Name = "LabelFive"
        Me.LabelFive.Size = New System.Drawing.Size(110, 20)
        Me.LabelFive.TabIndex = 30
        '
        'HeadingUnderlineFive
        '
        Me.HeadingUnderlineFive.Location = New System.Drawing.Point(10, 130)
        Me.HeadingUnderlineFive.Name = "HeadingUnderlineFive"
        Me.HeadingUnderlineFive.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderlineFive.TabIndex = 31
        '
        'LabelSix
        '
        Me.LabelSix.Location = New System.Drawing.Point(10, 1168)
        Me.LabelSix.Name = "LabelSix"
        Me.LabelSix.Size = New System.Drawing.Size(110, 20)
        Me.LabelSix.TabIndex = 32
        '
        'LabelSeven
        '
        Me.LabelSeven.Location = New System.Drawing.Point(10, 1194)
        Me.LabelSeven.Name = "LabelSeven"
        Me.LabelSeven.Size = New System.Drawing.Size(110, 20)
        Me.LabelSeven.TabIndex = 33
        '
        'HeadingUnderlineSix
        '
        Me.HeadingUnderlineSix.Location = New System.Drawing.Point(10, 160)
        Me.HeadingUnderlineSix.Name = "HeadingUnderlineSix"
        Me.HeadingUnderlineSix.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderlineSix.TabIndex = 34
        '
        'LocationHBox
        '
        Me.LocationHBox.Location = New System.Drawing.Point(126, 1194)
        Me.LocationHBox.Name = "LocationHBox"
        Me.LocationHBox.Size = New System.Drawing.Size(150, 22)
        Me.LocationHBox.TabIndex = 35
        '
        'LocationVBox
        '
        Me.LocationVBox.Location = New System.Drawing.Point(282, 1194)
        Me.LocationVBox.Name = "LocationVBox"
        Me.LocationVBox.Size = New System.Drawing.Size(150, 22)
        Me.LocationVBox.TabIndex = 36
        '
        'LabelEight
        '
        Me.LabelEight.Location = New System.Drawing.Point(10, 1222)
        Me.LabelEight.Name = "LabelEight"
        Me.LabelEight.Size = New System.Drawing.Size(110, 20)
        Me.LabelEight.TabIndex = 37
        '
        'CheckBoxOne
        '
        Me.CheckBoxOne.Location = New System.Drawing.Point(126, 1222)
        Me.CheckBoxOne.Name = "CheckBoxOne"
        Me.CheckBoxOne.Size = New System.Drawing.Size(150, 22)
        Me.CheckBoxOne.TabIndex = 38
        Me.CheckBoxOne.UseVisualStyleBackColor = True
        '
        'RotationUpDown
        '
        Me.RotationUpDown.Location = New System.Drawing.Point(282, 1222)
        Me.RotationUpDown.Name = "RotationUpDown"
        Me.RotationUpDown.Size = New System.Drawing.Size(70, 22)
        Me.RotationUpDown.TabIndex = 39
        '
        'LabelNine
        '
        Me.LabelNine.Location = New System.Drawing.Point(10, 1250)
        Me.LabelNine.Name = "LabelNine"
        Me.LabelNine.Size = New System.Drawing.Size(110, 20)
        Me.LabelNine.TabIndex = 40
        '
        'LayoutTypeCombo
        '
        Me.LayoutTypeCombo.FormattingEnabled = True
        Me.LayoutTypeCombo.Location = New System.Drawing.Point(126, 1250)
        Me.LayoutTypeCombo.Name = "LayoutTypeCombo"
        Me.LayoutTypeCombo.Size = New System.Drawing.Size(150, 22)
        Me.LayoutTypeCombo.TabIndex = 41
        '
        'LabelTen
        '
        Me.LabelTen.Location = New System.Drawing.Point(10, 1278)
        Me.LabelTen.Name = "LabelTen"
        Me.LabelTen.Size = New System.Drawing.Size(110, 20)
        Me.LabelTen.TabIndex = 42
        '
        'HeadingUnderlineSeven
        '
        Me.HeadingUnderlineSeven.Location = New System.Drawing.Point(10, 190)
        Me.HeadingUnderlineSeven.Name = "HeadingUnderlineSeven"
        Me.HeadingUnderlineSeven.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderlineSeven.TabIndex = 43
        '
        'MarginBelowBox
        '
        Me.MarginBelowBox.Location = New System.Drawing.Point(126, 1278)
        Me.MarginBelowBox.Name = "MarginBelowBox"
        Me.MarginBelowBox.Size = New System.Drawing.Size(70, 22)
        Me.MarginBelowBox.TabIndex = 44
        '
        'LabelEleven
        '
        Me.LabelEleven.Location = New System.Drawing.Point(10, 1306)
        Me.LabelEleven.Name = "LabelEleven"
        Me.LabelEleven.Size = New System.Drawing.Size(110, 20)
        Me.LabelEleven.TabIndex = 45
        '
        'TextLayoutFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(464, 900)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TextLayoutFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.MarginBelowBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RotationUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanelNineteen.ResumeLayout(False)
        Me.GroupPanelEighteen.ResumeLayout(False)
        Me.GroupPanelSeventeen.ResumeLayout(False)
        Me.GroupPanelSixteen.ResumeLayout(False)
        Me.GroupPanelFifteen.ResumeLayout(False)
        Me.GroupPanelFourteen.ResumeLayout(False)
        Me.GroupPanelThirteen.ResumeLayout(False)
        Me.GroupPanelTwelve.ResumeLayout(False)
        CType(Me.RotationSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanelEleven.ResumeLayout(False)
        Me.GroupPanelTen.ResumeLayout(False)
        Me.GroupPanelNine.ResumeLayout(False)
        Me.GroupPanelEight.ResumeLayout(False)
        Me.GroupPanelSeven.ResumeLayout(False)
        Me.GroupPanelSix.ResumeLayout(False)
        CType(Me.MarginAboveBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanelFive.ResumeLayout(False)
        Me.GroupPanelFour.ResumeLayout(False)
        Me.GroupPanelThree.ResumeLayout(False)
        Me.GroupPanelTwo.ResumeLayout(False)
        Me.GroupPanelOne.ResumeLayout(False)
        CType(Me.ShiftHorizontalBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShiftVerticalBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.BottomBorderPanel.ResumeLayout(False)
        Me.TopBorderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents TopBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents BottomBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents ShiftVerticalBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ShiftHorizontalBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents GroupPanelOne As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelTwo As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelThree As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelFour As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelFive As GALVITRO2.PanelNC
    Friend WithEvents MarginAboveBox As GALVITRO2.SpinBoxNC
    Friend WithEvents GroupPanelSix As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderlineOne As GALVITRO2.HeadingUnderline
    Friend WithEvents HeadingUnderlineTwo As GALVITRO2.HeadingUnderline
    Friend WithEvents GroupPanelSeven As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelEight As GALVITRO2.PanelNC
    Friend WithEvents HortAlignCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents GroupPanelNine As GALVITRO2.PanelNC
    Friend WithEvents LabelThree As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderlineThree As GALVITRO2.HeadingUnderline
    Friend WithEvents GroupPanelTen As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelEleven As GALVITRO2.PanelNC
    Friend WithEvents RotationSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents GroupPanelTwelve As GALVITRO2.PanelNC
    Friend WithEvents LabelFour As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderlineFour As GALVITRO2.HeadingUnderline
    Friend WithEvents GroupPanelThirteen As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelFourteen As GALVITRO2.PanelNC
    Friend WithEvents RotationComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents GroupPanelFifteen As GALVITRO2.PanelNC
    Friend WithEvents LabelFive As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderlineFive As GALVITRO2.HeadingUnderline
    Friend WithEvents GroupPanelSixteen As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelSeventeen As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelEighteen As GALVITRO2.PanelNC
    Friend WithEvents LabelSix As GALVITRO2.LabelNC
    Friend WithEvents LabelSeven As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderlineSix As GALVITRO2.HeadingUnderline
    Friend WithEvents LocationHBox As GALVITRO2.TextBoxNC
    Friend WithEvents LocationVBox As GALVITRO2.TextBoxNC
    Friend WithEvents LabelEight As GALVITRO2.LabelNC
    Friend WithEvents GroupPanelNineteen As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxOne As GALVITRO2.CheckBoxNC
    Friend WithEvents RotationUpDown As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNine As GALVITRO2.LabelNC
    Friend WithEvents LayoutTypeCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelTen As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderlineSeven As GALVITRO2.HeadingUnderline
    Friend WithEvents MarginBelowBox As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelEleven As GALVITRO2.LabelNC
End Class
